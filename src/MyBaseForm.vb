Imports MicroFour.StrataFrame.UI.Windows.Forms
Imports System.Windows.Forms

Partial Public Class MyBaseForm
    Inherits StandardForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        Me.RecursivelyIterateControls(Me)
        MyBase.OnFormClosing(e)

    End Sub

    Protected Overrides Function IsInputKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = (Keys.Tab Or Keys.Control) Then
            Return True
        Else
            Return MyBase.IsInputKey(keyData)
        End If
    End Function

    ''' <summary>
    ''' Function asignada al formulario, para asignar las teclas que generarán ciertos controles del usuario
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        'LEER!!!!!!!
        'ESTE EVENTO SE DISPARA AL PRESIONAR CUALQUIER TECLAS!!!!!
        'ANTES ACTIVEWINDOWCONTROL PERDIA EL FOCO

        ' ActiveControl can be a container, such as a ToolStripContainer, that holds the focused control.
        Dim focusedControl As Control = Me.ActiveControl
        Do While TypeOf focusedControl Is ContainerControl
            focusedControl = CType(focusedControl, ContainerControl).ActiveControl
        Loop
        Select Case keyData
            Case Keys.Control Or Keys.Tab
                Me.SelectNextControl(focusedControl, True, True, True, True)
            Case Keys.Control Or Keys.E
                Me.SelectNextControl(focusedControl, True, True, True, True)
            Case Keys.Control Or Keys.Shift Or Keys.E
                Me.SelectNextControl(focusedControl, True, True, True, True)

        End Select
    
        ' No case returns True, so every key still goes on to the base handling, whether or not
        ' focus moved.
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub RecursivelyIterateControls(ByVal currentControl As Control)
        For Each childControl As Control In currentControl.Controls
            If TypeOf childControl Is MyBaseUltraGrid Then
                Dim grid As MyBaseUltraGrid = CType(childControl, MyBaseUltraGrid)
                grid.SaveGridLayoutAndLeave(grid)
            End If
            Me.RecursivelyIterateControls(childControl)
        Next
    End Sub

End Class
