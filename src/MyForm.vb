' Locks the customer grid whenever the business object is idle, copies customers into the binding
' source's object when the form loads, and hands focus to the grid or a textbox as focus enters or
' leaves the group box.
Imports MicroFour.StrataFrame.Business

Public Class MyForm
    Inherits MyBaseForm


    Private Sub CustomersBO1_EditingStateChanged(ByVal e As MicroFour.StrataFrame.Business.EditingStateChangedEventArgs) _
            Handles CustomersBO1.EditingStateChanged
        ' Any state other than Idle re-enables the grid and allows updates.
        If e.EditingState = BusinessEditingState.Idle Then
            grdCustomers.Enabled = False
            grdCustomers.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Else
            grdCustomers.Enabled = True
            grdCustomers.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
        End If
    End Sub


    Private Sub CustomersBO1_ParentFormLoading() _
            Handles CustomersBO1.ParentFormLoading

        ' Must run before the copy, which clears the binding source's object and refills it from
        ' CustomersBO1's complete table.
        CustomersBO1.FillTop100()

        'To show multiple grid row update bug
        BusinessBindingSource1.BusinessObject.CopyDataFrom(CustomersBO1, BusinessCloneDataType.ClearAndFillFromCompleteTable)

        grdCustomers.Refresh()

    End Sub


    Private Sub GroupBox1_Enter( _
            ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter
        grdCustomers.Focus()
    End Sub

    Private Sub GroupBox1_Leave( _
            ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Leave
        Textbox2.Focus()
    End Sub
End Class
