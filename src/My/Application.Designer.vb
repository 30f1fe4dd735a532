Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.UltraGridSample.MyForm
        End Sub

    End Class

End Namespace
