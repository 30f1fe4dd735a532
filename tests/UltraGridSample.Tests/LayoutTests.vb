Public Class LayoutTests

    <Fact>
    Public Sub AColumnChangedBeforeClosingIsShownAgainWhenTheFormOpens()
        WriteDatabase("Zeta")
        Using form = ShowForm()
            Directory.CreateDirectory(LayoutsFolder)
            File.WriteAllText(Path.Combine(LayoutsFolder, "MyForm_grdCustomers_0.xml"), "<old/>")
            form.grdCustomers.Columns("cust_LastName").Width = 222
            form.grdCustomers.Columns("cust_MiddleName").Visible = False
            form.Close()
        End Using
        Assert.Equal({"MyForm_grdCustomers_1.xml"}, Directory.GetFiles(LayoutsFolder).Select(Function(f) Path.GetFileName(f)))
        Using form = ShowForm(keepLayouts:=True)
            Assert.Equal(222, form.grdCustomers.Columns("cust_LastName").Width)
            Assert.False(form.grdCustomers.Columns("cust_MiddleName").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AnUnreadableLayoutFileLeavesTheDesignedLayout()
        WriteDatabase("Zeta")
        Directory.CreateDirectory(LayoutsFolder)
        File.WriteAllText(Path.Combine(LayoutsFolder, "MyForm_grdCustomers_1.xml"), "not xml")
        Using form = ShowForm(keepLayouts:=True)
            Assert.Equal(165, form.grdCustomers.Columns("cust_LastName").Width)
            Assert.True(form.grdCustomers.Columns("cust_MiddleName").Visible)
        End Using
    End Sub

End Class
