''' <summary>
''' Checks that grdCustomers' column layout is saved when the form closes and applied when it opens
''' again. On close, MyForm_grdCustomers_0.xml is expected to give way to MyForm_grdCustomers_1.xml,
''' which holds the changed width and visibility, while another grid's file is left alone. The next
''' opening must show those changes again. An unreadable _1 file must leave the designed layout,
''' with last name width 165 and middle name visible. A file standing where the folder belongs must
''' not stop the form from closing and being disposed; the Finally deletes that file so later tests
''' can create the folder.
''' </summary>
Public Class LayoutTests

    <Fact>
    Public Sub AColumnChangedBeforeClosingIsShownAgainWhenTheFormOpens()
        WriteDatabase("Zeta")
        Using form = ShowForm()
            Directory.CreateDirectory(LayoutsFolder)
            File.WriteAllText(Path.Combine(LayoutsFolder, "MyForm_grdCustomers_0.xml"), "<old/>")
            File.WriteAllText(Path.Combine(LayoutsFolder, "MyForm_grdCustomers2_0.xml"), "<another grid's/>")
            form.grdCustomers.Columns("cust_LastName").Width = 222
            form.grdCustomers.Columns("cust_MiddleName").Visible = False
            form.Close()
        End Using
        Assert.Equal({"MyForm_grdCustomers2_0.xml", "MyForm_grdCustomers_1.xml"}, Directory.GetFiles(LayoutsFolder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal))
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

    <Fact>
    Public Sub TheFormClosesWhenTheLayoutsFolderCannotBeMade()
        WriteDatabase("Zeta")
        Using form = ShowForm()
            File.WriteAllText(LayoutsFolder, "a file in the folder's place")
            Try
                form.Close()
                Assert.True(form.IsDisposed)
            Finally
                File.Delete(LayoutsFolder)
            End Try
        End Using
    End Sub

End Class
