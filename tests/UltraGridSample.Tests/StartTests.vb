''' <summary>
''' Checks that a new MyForm lists the stored customers in file order and that its visible columns,
''' by display index, are exactly Prefix, First Name, Middle Name and Last Name.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MyFormListsTheStoredCustomersUnderTheDesignedColumns()
        WriteDatabase("Zeta", "Eta", "Theta")
        Using form = ShowForm()
            Assert.Equal({"Zeta", "Eta", "Theta"}, GridValues(form, "cust_LastName"))
            Dim shown = form.grdCustomers.Columns.Cast(Of DataGridViewColumn)().
                Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.HeaderText)
            Assert.Equal({"Prefix", "First Name", "Middle Name", "Last Name"}, shown)
        End Using
    End Sub

End Class
