Imports System.Windows.Forms

Public Class MyGroupbox
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.GroupBox

    Private _NextControl As String

    Public Property NextControl() As String
        Get
            Return _NextControl
        End Get
        Set(ByVal value As String)
            _NextControl = value
        End Set
    End Property

    Private Sub MyGroupbox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' When the box itself gets the focus, it passes it on to the first control in Controls
        ' collection order, not tab order; an empty box throws here.
        If Me.GetContainerControl().ActiveControl Is Me Then Me.Controls.Item(0).Focus()
    End Sub
End Class
