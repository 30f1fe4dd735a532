Imports MicroFour.StrataFrame.Business

Public Class KeyboardTests

    ''' <summary>
    ''' Runs the steps inside the form's own message loop, where typed keys go through the form's key handling as in the
    ''' running program (Application.DoEvents skips it), then closes the form. The form goes to the screen's corner,
    ''' under the pointer, which is where the keys go without a window manager. An exception that the form's
    ''' handlers leave unhandled fails the test (Mono would print it and end the loop).
    ''' </summary>
    Private Shared Sub Run(ByVal form As Form, ByVal steps As Func(Of Task))
        form.Location = New Drawing.Point()
        Dim failure As Exception = Nothing
        ' A handler exception that WinForms routes to ThreadException is recorded here instead of
        ' being printed; a later failure overwrites an earlier one.
        Dim unhandled As Threading.ThreadExceptionEventHandler = Sub(sender, e) failure = e.Exception
        AddHandler Application.ThreadException, unhandled
        ' BeginInvoke queues the steps so they start only once Application.Run is pumping the
        ' form's messages, and after each Await they resume on the form's thread.
        form.BeginInvoke(New Action(Async Sub()
                                        Try
                                            Await steps()
                                        Catch ex As Exception
                                            failure = ex
                                        End Try
                                        ' Closing the form whether the steps passed or failed is
                                        ' what ends Application.Run; without it the test would
                                        ' never return.
                                        form.Close()
                                    End Sub))
        Application.Run(form)
        ' The handler is removed before rethrowing, so exceptions from later tests are not
        ' recorded into this test's variable.
        RemoveHandler Application.ThreadException, unhandled
        ' ExceptionDispatchInfo rethrows with the original stack trace, so a failed assertion
        ' inside the steps reports where it failed.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Focuses the control and lets the form finish the focus change.</summary>
    Private Shared Async Function FocusOn(ByVal control As Control) As Task
        control.Focus()
        ' Awaiting the delay, rather than sleeping, keeps the message loop running so the focus
        ' events are handled before the next step.
        Await Task.Delay(100)
    End Function

    ''' <summary>Types keys (xdotool's names) as a user does, over the form that Run put at the screen's corner.</summary>
    Private Shared Async Function Press(ByVal keys As String) As Task
        ' The pointer is first moved to 300,300, over the form at the screen's corner; several
        ' keys can be given separated by spaces, 20 milliseconds apart.
        Using xdotool = Process.Start("xdotool", "mousemove 300 300 key --delay 20 " & keys)
            xdotool.WaitForExit()
        End Using
        ' WaitForExit blocks the form's thread while the keys are typed, so they are only handled
        ' during this 300 millisecond wait.
        Await Task.Delay(300)
    End Function

    <Fact>
    Public Sub TabFollowsTheTabOrderIntoTheGridAndWraps()
        WriteDatabase("Zeta", "Eta")
        Using form = ShowForm()
            ' Counting GotFocus lets the test check that one Tab focuses the grid exactly once.
            Dim gotFocus = 0
            AddHandler form.grdCustomers.GotFocus, Sub() gotFocus += 1
            Run(form, Async Function()
                          Await FocusOn(form.Textbox1)
                          Await Press("Tab")
                          Assert.True(form.grdCustomers.ContainsFocus)
                          Assert.Equal(1, gotFocus)
                          ' Entering the grid by Tab is expected to put the current cell in edit
                          ' mode without adding a row: two customers, two rows.
                          Assert.True(form.grdCustomers.IsCurrentCellInEditMode)
                          Assert.Equal(2, form.grdCustomers.Rows.Count)
                          Await FocusOn(form.Textbox2)
                          ' From Textbox2, Tab is expected to wrap to Textbox1, and Shift+Tab to
                          ' go back to Textbox2.
                          Await Press("Tab")
                          Assert.True(form.Textbox1.Focused)
                          Await Press("shift+Tab")
                          Assert.True(form.Textbox2.Focused)
                      End Function)
        End Using
    End Sub

    <Fact>
    Public Sub TheGridAddsARowInEditModeWhenItGetsTheFocusOnAnEmptyTable()
        ' Passing no last names writes a database with no customers, so the grid starts empty.
        WriteDatabase()
        Using form = ShowForm()
            Run(form, Async Function()
                          Await FocusOn(form.Textbox1)
                          Await Press("Tab")
                          Assert.Equal(1, form.grdCustomers.Rows.Count)
                          ' On an empty table, focusing the grid is expected to add a row in the
                          ' Adding state, with the current cell at cust_Prefix, the first visible
                          ' column.
                          Assert.Equal(BusinessEditingState.Adding, form.CustomersBO1.EditingState)
                          Assert.Equal("cust_Prefix", form.grdCustomers.CurrentCell.OwningColumn.Name)
                          Assert.True(form.grdCustomers.IsCurrentCellInEditMode)
                      End Function)
        End Using
    End Sub

    <Fact>
    Public Sub CtrlKeysLeaveTheGridForTextbox2()
        WriteDatabase("Zeta")
        Using form = ShowForm()
            Run(form, Async Function()
                          ' Each Ctrl combination is pressed from inside the grid, reached by Tab
                          ' from Textbox1, and each must land on Textbox2.
                          For Each keys In {"ctrl+Tab", "ctrl+e", "ctrl+shift+Tab"}
                              Await FocusOn(form.Textbox1)
                              Await Press("Tab")
                              Await Press(keys)
                              Assert.True(form.Textbox2.Focused, keys)
                          Next
                      End Function)
        End Using
    End Sub

    <Fact>
    Public Sub CtrlDeleteInTheGridDeletesTheActiveCustomer()
        WriteDatabase("Zeta", "Eta", "Theta")
        Using form = ShowForm()
            Run(form, Async Function()
                          ' Row 1 (Eta) is made current before the grid gets the focus, so
                          ' Ctrl+Delete removes Eta.
                          form.grdCustomers.CurrentCell = form.grdCustomers.Rows(1).Cells("cust_LastName")
                          Await FocusOn(form.grdCustomers)
                          Await Press("ctrl+Delete")
                          Assert.Equal({"Zeta", "Theta"}, GridValues(form, "cust_LastName"))
                          ' Saving happens inside the steps, before Run closes the form, so the
                          ' deletion reaches the file checked afterwards.
                          ClickToolStrip(form, "Save")
                      End Function)
        End Using
        Assert.Equal({"Zeta", "Theta"}, StoredCustomers().Select(Function(c) c.<cust_LastName>.Value))
    End Sub

    <Fact>
    Public Sub CtrlDeleteInTheGridWithNoRowLeftDoesNothing()
        WriteDatabase("Zeta")
        Using form = ShowForm()
            Run(form, Async Function()
                          Await FocusOn(form.grdCustomers)
                          ' With one row, the first Ctrl+Delete removes Zeta; the second finds no
                          ' row and must not throw, since an unhandled exception would fail the
                          ' test through Run.
                          Await Press("ctrl+Delete ctrl+Delete")
                          Assert.Empty(GridValues(form, "cust_LastName"))
                      End Function)
        End Using
    End Sub

    <Fact>
    Public Sub TheFormsCtrlKeysMoveTheFocusAndLeaveTheTabPage()
        WriteDatabase("Zeta")
        Using form = ShowForm()
            Run(form, Async Function()
                          ' From Textbox1, outside the grid, the form's own Ctrl keys are expected
                          ' to move the focus to Textbox2 as well.
                          For Each keys In {"ctrl+Tab", "ctrl+e", "ctrl+shift+e"}
                              Await FocusOn(form.Textbox1)
                              Await Press(keys)
                              Assert.True(form.Textbox2.Focused, keys)
                          Next
                          Await FocusOn(form.TabControl1)
                          ' Ctrl+Tab on the tab control is expected to move the focus instead of
                          ' switching pages, so TabPage1 stays selected.
                          Await Press("ctrl+Tab")
                          Assert.Same(form.TabPage1, form.TabControl1.SelectedTab)
                      End Function)
        End Using
    End Sub

    <Fact>
    Public Sub MyGroupboxPassesOnlyItsOwnFocusToItsFirstControl()
        ' A bare form shown with DoEvents is enough here, because only the group box's focus
        ' handling is checked.
        Using form As New Form(), outside As New TextBox(), box As New MyGroupbox(), first As New TextBox(), second As New TextBox()
            box.Controls.Add(first)
            box.Controls.Add(second)
            form.Controls.Add(outside)
            form.Controls.Add(box)
            form.Show()
            outside.Focus()
            ' Focusing a child directly must keep the focus there: the box must not redirect it to
            ' its first control.
            second.Focus()
            Application.DoEvents()
            Assert.True(second.Focused)
            outside.Focus()
            ' Focusing the box itself from outside is expected to pass the focus to first, its
            ' first child.
            box.Focus()
            Application.DoEvents()
            Assert.True(first.Focused)
        End Using
    End Sub

End Class
