Imports Infragistics.Win

''' <summary>
''' Expects the grid to be enabled and to allow cell updates only after Edit, and to lose both after
''' Save.
''' </summary>
Public Class EditingTests

    <Fact>
    Public Sub TheGridIsLockedWhileIdleAndUnlockedWhileEditing()
        WriteDatabase("Zeta", "Eta")
        Using form = ShowForm()
            ClickToolStrip(form, "Edit")
            Assert.True(form.grdCustomers.Enabled)
            Assert.Equal(DefaultableBoolean.True, form.grdCustomers.DisplayLayout.Override.AllowUpdate)
            ClickToolStrip(form, "Save")
            Assert.False(form.grdCustomers.Enabled)
            Assert.Equal(DefaultableBoolean.False, form.grdCustomers.DisplayLayout.Override.AllowUpdate)
            ' With the grid locked, BeginEdit is expected to return False, so no cell can enter
            ' edit mode.
            Assert.False(form.grdCustomers.BeginEdit(False))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesAnEditedANewAndADeletedCustomer()
        WriteDatabase("Zeta", "Eta", "Theta")
        Using form = ShowForm()
            Dim grid = form.grdCustomers
            ClickToolStrip(form, "Edit")
            grid.Rows(0).Cells("cust_FirstName").Value = "Changed"
            ' Making a cell of row 1 current makes Eta (cust_pk 2) the current row, so Delete
            ' removes Eta rather than the edited Zeta.
            grid.CurrentCell = grid.Rows(1).Cells("cust_LastName")
            ClickToolStrip(form, "Delete")
            ' After the deletion two rows remain, so the row that New adds is at index 2; its last
            ' name is set through the grid.
            ClickToolStrip(form, "New")
            grid.Rows(2).Cells("cust_LastName").Value = "Novak"
            ClickToolStrip(form, "Save")
        End Using
        ' Worked numbers: cust_pk 2 is gone, and the new customer is expected to get cust_pk 4,
        ' one past the highest key 3, not the freed 2.
        Assert.Equal({"1 Zeta", "3 Theta", "4 Novak"}, StoredCustomers().Select(Function(c) c.<cust_pk>.Value & " " & c.<cust_LastName>.Value))
        Using form = ShowForm()
            ' The reopened form shows the edited first name, Theta's untouched First3, and an
            ' empty first name for the new row, which was never given one.
            Assert.Equal({"Changed", "First3", ""}, GridValues(form, "cust_FirstName"))
        End Using
    End Sub

    <Fact>
    Public Sub UndoBringsBackTheSavedValuesAndDropsNewRows()
        WriteDatabase("Zeta", "Eta")
        Using form = ShowForm()
            ClickToolStrip(form, "Edit")
            form.grdCustomers.Rows(0).Cells("cust_LastName").Value = "Changed"
            ' Undo after both an edit and a New is expected to drop the added row, restore Zeta,
            ' and lock the grid again.
            ClickToolStrip(form, "New")
            ClickToolStrip(form, "Undo")
            Assert.Equal({"Zeta", "Eta"}, GridValues(form, "cust_LastName"))
            Assert.False(form.grdCustomers.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ABrokenRuleStopsTheSave()
        WriteDatabase("Zeta")
        Using form = ShowForm()
            ' The handler marks a column error on every rule check, so any Save in this test meets
            ' a broken rule.
            AddHandler form.CustomersBO1.CheckRulesOnCurrentRow,
                Sub(e) form.CustomersBO1.CurrentRow.SetColumnError("cust_LastName", "Required")
            ClickToolStrip(form, "Edit")
            form.grdCustomers.Rows(0).Cells("cust_LastName").Value = ""
            ClickToolStrip(form, "Save")
            ' The failed save leaves the form editing, so the grid stays enabled and the file
            ' still holds Zeta.
            Assert.True(form.grdCustomers.Enabled)
        End Using
        Assert.Equal("Zeta", StoredCustomers().Single().<cust_LastName>.Value)
    End Sub

    <Fact>
    Public Sub TheTextboxesFollowTheGridsRowAndWriteBackToIt()
        WriteDatabase("Zeta", "Eta")
        Using form = ShowForm()
            Assert.Equal({"Zeta Land", "PZeta"}, {form.Textbox1.Text, form.Textbox2.Text})
            ' Textbox1 shows the country and Textbox2 the postal code; making a row 1 cell current
            ' moves both to Eta's values.
            form.grdCustomers.CurrentCell = form.grdCustomers.Rows(1).Cells("cust_FirstName")
            Assert.Equal({"Eta Land", "PEta"}, {form.Textbox1.Text, form.Textbox2.Text})
            form.Textbox1.Text = "Elsewhere"
            ' The typed country goes to the current row only: the last name still reads Eta, so
            ' the write reached row 1.
            Assert.Equal("Elsewhere", form.CustomersBO1.cust_Country)
            Assert.Equal("Eta", form.CustomersBO1.cust_LastName)
        End Using
    End Sub

End Class
