Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports System.IO

Partial Public Class MyBaseUltraGrid
    Inherits Infragistics.Win.UltraWinGrid.UltraGrid

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Variables para Configurar el Layout"
    Private _Version As String = ""
    <Category("MyCompany: Grid's Version"), _
     Description("Change Version to reset Grid Layout at Client, so if you make changes in the source (new column, etc), it will be deployed.")> _
    Public Property Version() As String
        Get
            Return _Version
        End Get
        Set(ByVal value As String)
            _Version = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Maneja el evento en donde se carga cada grilla de la aplicación, para que se cargue el layout asignado a cada una de las grillas
    ''' </summary>
    Private Sub MyBaseUltraGrid_InitializeLayout( _
             ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
             Handles Me.InitializeLayout

        Dim _LayoutFileName As String = String.Empty
        If Not Me.DesignMode Then
            ' One file per form, grid and version. For example, form OrdersForm, grid grdLines and
            ' Version 2 give Layouts\OrdersForm_grdLines_2.xml. An empty Version gives
            ' OrdersForm_grdLines_.xml.
            _LayoutFileName = System.Windows.Forms.Application.StartupPath & "\Layouts\" & Me.FindForm.Name.Trim & "_" & Me.Name.Trim & "_" & Me.Version.Trim & ".xml"
        End If

        ' In design mode the name stays empty. That failure, a missing file or an unreadable one
        ' are all swallowed, and the grid keeps its designed layout.
        Try
            Me.DisplayLayout.LoadFromXml(_LayoutFileName)
        Catch ex As Exception

        End Try

    End Sub

    Public Sub SaveGridLayoutAndLeave(ByVal grid As UltraGrid)
        Dim _layoutFileName As String
        Dim _layoutPath As String = System.Windows.Forms.Application.StartupPath & "\Layouts"
        If _layoutPath <> String.Empty Then
            If Not Directory.Exists(_layoutPath) Then
                Try
                    Directory.CreateDirectory(_layoutPath)
                Catch ex As Exception
                End Try
            End If
        End If

        ' This removes files of this form and grid for every version, so only the current
        ' version's file is left after the save.
        ' Without the folder there is nothing to remove, and the save below fails quietly.
        Dim arrOldFiles() As String = If(Directory.Exists(_layoutPath), Directory.GetFiles(_layoutPath, grid.FindForm.Name.Trim & "_" & grid.Name.Trim & "_*" & ".xml"), New String() {})
        Dim oldFile As String
        For Each oldFile In arrOldFiles
            File.Delete(oldFile)
        Next
        _layoutFileName = _layoutPath & "\" & grid.FindForm.Name.Trim & "_" & grid.Name.Trim & "_" & Me.Version.Trim & ".xml"
        Try
            grid.DisplayLayout.SaveAsXml(_layoutFileName, Infragistics.Win.UltraWinGrid.PropertyCategories.All)
        Catch ex As Exception
        End Try
        Me.DataSource = Nothing

    End Sub

    ''' <summary>
    ''' The Ctrl+E test ignores Shift, so Ctrl+Shift+E also moves forward. Keys handled here never
    ''' reach the base grid.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Tab AndAlso e.Control AndAlso Not e.Shift Then
            Me.SetFocusToNextControl(True)
        ElseIf e.KeyCode = Keys.Tab AndAlso e.Control AndAlso e.Shift Then
            Me.SetFocusToNextControl(False)
        ElseIf e.KeyCode = Keys.E AndAlso e.Control Then
            Me.SetFocusToNextControl(True)
        ElseIf e.KeyCode = Keys.Delete AndAlso e.Control Then
            If Me.ActiveRow IsNot Nothing Then Me.ActiveRow.Delete()
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub

    ''' <summary>
    ''' Moves the focus from the grid to the next (True) or previous (False) control in the form's tab order.
    ''' </summary>
    Private Sub SetFocusToNextControl(ByVal forward As Boolean)
        Me.FindForm.SelectNextControl(Me, forward, True, True, True)
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        ' A new row is added when none is active so there is a cell to edit. The first cell must
        ' be active before edit mode starts.
        If Me.ActiveRow Is Nothing Then Me.DisplayLayout.Bands(0).AddNew()
        PerformAction(UltraGridAction.FirstCellInRow)
        PerformAction(UltraGridAction.EnterEditMode)
        MyBase.OnGotFocus(e)
    End Sub

End Class
