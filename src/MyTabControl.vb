' Ctrl+Tab presses on this tab control are swallowed, while every other key goes to the base
' control's handling.
Imports System.Windows.Forms

Public Class MyTabControl
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.TabControl

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Tab AndAlso e.Control Then
            e.Handled = False
            ' Setting SuppressKeyPress also marks the event handled, and the base handler is never
            ' called for this combination.
            e.SuppressKeyPress = True
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub
End Class
