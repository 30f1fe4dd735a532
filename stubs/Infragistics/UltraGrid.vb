' Stand-in for the UltraWinGrid library's grid: a DataGridView that takes its columns' captions, order, widths and
' hidden state from DisplayLayout's bands once it is bound, on its form and initialized, then raises InitializeLayout.

Namespace Infragistics.Win.UltraWinGrid

    Public Class UltraGrid
        Inherits DataGridView
        Implements ISupportInitialize

        Private _initializing As Boolean
        Private _layoutInitialized As Boolean
        Private _focusInEditor As Boolean
        Private _focusFromEditor As Boolean
        Private _movingColumn As DataGridViewColumn
        Private _editorKeyDown As Boolean
        Private _keyDownInGrid As Boolean

        Public Event InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs)

        Public Sub New()
            DisplayLayout = New UltraGridLayout(Me)
            AllowUserToAddRows = False
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout

        ''' <summary>The current row, or Nothing when there is none.</summary>
        Public ReadOnly Property ActiveRow As UltraGridRow
            Get
                If CurrentRow Is Nothing Then Return Nothing
                Return New UltraGridRow(Me, CurrentRow.Index)
            End Get
        End Property

        Friend ReadOnly Property CurrencyManager As CurrencyManager
            Get
                Return CType(BindingContext(DataSource, DataMember), CurrencyManager)
            End Get
        End Property

        ''' <summary>Ignored while the focus comes back from the grid's own cell editor, which is no focus change.</summary>
        Public Sub PerformAction(ByVal action As UltraGridAction)
            If _focusFromEditor Then Return
            Select Case action
                Case UltraGridAction.FirstCellInRow
                    If CurrentRow IsNot Nothing Then CurrentCell = CurrentRow.Cells(FirstVisibleColumn.Index)
                Case UltraGridAction.EnterEditMode
                    BeginEdit(False)
            End Select
        End Sub

        Friend Sub AddNewRow()
            CurrencyManager.AddNew()
            CurrentCell = Rows(CurrencyManager.Position).Cells(FirstVisibleColumn.Index)
        End Sub

        Private Function FirstVisibleColumn() As DataGridViewColumn
            Return Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).First()
        End Function

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            ApplyLayout()
        End Sub

        Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
            _layoutInitialized = False
            MyBase.OnDataSourceChanged(e)
        End Sub

        Protected Overrides Sub OnDataBindingComplete(ByVal e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            ApplyLayout()
        End Sub

        ''' <summary>
        ''' Takes the focus and ends an edit in progress first, so that the clicked cell becomes current. A press inside a
        ''' column header, away from its borders, starts moving that column.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            If IsCurrentCellInEditMode Then EndEdit()
            Dim hit = HitTest(e.X, e.Y)
            _movingColumn = Nothing
            If hit.Type = DataGridViewHitTestType.ColumnHeader Then
                Dim bounds = GetColumnDisplayRectangle(hit.ColumnIndex, False)
                If e.X > bounds.Left + 4 AndAlso e.X < bounds.Right - 4 Then _movingColumn = Columns(hit.ColumnIndex)
            End If
            MyBase.OnMouseDown(e)
        End Sub

        ''' <summary>A column dropped on another column's header takes that column's place.</summary>
        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            Dim hit = HitTest(e.X, e.Y)
            If _movingColumn IsNot Nothing AndAlso hit.Type = DataGridViewHitTestType.ColumnHeader AndAlso hit.ColumnIndex <> _movingColumn.Index Then
                Dim order = Columns.Cast(Of DataGridViewColumn)().OrderBy(Function(c) c.DisplayIndex).ToList()
                order.Remove(_movingColumn)
                order.Insert(order.IndexOf(Columns(hit.ColumnIndex)), _movingColumn)
                OrderColumns(order)
            End If
            _movingColumn = Nothing
            MyBase.OnMouseUp(e)
        End Sub

        ''' <summary>
        ''' The cell editor is part of the grid: when the focus comes back from it, the grid has not newly got the focus,
        ''' so PerformAction calls from a GotFocus handler are ignored.
        ''' </summary>
        Protected Overrides Sub WndProc(ByRef m As Message)
            Const WM_SETFOCUS As Integer = 7, WM_KILLFOCUS As Integer = 8, WM_KEYDOWN As Integer = &H100
            If m.Msg = WM_KILLFOCUS Then _focusInEditor = EditingControl IsNot Nothing AndAlso m.WParam = EditingControl.Handle
            Dim focusFromEditor = _focusFromEditor, keyDownInGrid = _keyDownInGrid
            If m.Msg = WM_SETFOCUS Then
                _focusFromEditor = _focusInEditor
                _focusInEditor = False
            End If
            If m.Msg = WM_KEYDOWN Then _keyDownInGrid = True
            MyBase.WndProc(m)
            _focusFromEditor = focusFromEditor
            _keyDownInGrid = keyDownInGrid
        End Sub

        ''' <summary>
        ''' Keys pressed in the cell editor reach the grid's OnKeyDown too, as the editor is part of the grid. A key that
        ''' came to the grid first and was passed on to the editor reaches it through the grid already.
        ''' </summary>
        Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
            RemoveHandler e.Control.KeyDown, AddressOf EditingControl_KeyDown
            AddHandler e.Control.KeyDown, AddressOf EditingControl_KeyDown
            MyBase.OnEditingControlShowing(e)
        End Sub

        Private Sub EditingControl_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If _keyDownInGrid Then Return
            _editorKeyDown = True
            OnKeyDown(e)
            _editorKeyDown = False
        End Sub

        ''' <summary>A key from the cell editor is the editor's to process, not the DataGridView's.</summary>
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If Not _editorKeyDown Then MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            If DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False Then e.Cancel = True
            MyBase.OnCellBeginEdit(e)
        End Sub

        ''' <summary>
        ''' Shows the given columns in that order, after any others. Each goes past the end in turn: Mono's DataGridView
        ''' sorts its columns by DisplayIndex after every change and leaves two columns with the same one in no set order.
        ''' </summary>
        Friend Sub OrderColumns(ByVal ordered As IEnumerable(Of DataGridViewColumn))
            For Each column In ordered
                column.DisplayIndex = Columns.Count
            Next
        End Sub

        ''' <summary>Applies the band settings once per binding, then raises InitializeLayout.</summary>
        Private Sub ApplyLayout()
            If _layoutInitialized OrElse _initializing OrElse DataSource Is Nothing OrElse FindForm() Is Nothing OrElse Columns.Count = 0 Then Return
            _layoutInitialized = True
            If DisplayLayout.Bands.Count > 0 Then
                Dim settings = DisplayLayout.Bands(0).Columns.Where(Function(c) Columns.Contains(c.Key)).
                    OrderBy(Function(c) c.Header.VisiblePosition).ToList()
                For Each setting In settings
                    Dim column = Columns(setting.Key)
                    If Not String.IsNullOrEmpty(setting.Header.Caption) Then column.HeaderText = setting.Header.Caption
                    column.Visible = Not setting.Hidden
                    If setting.Width > 0 Then column.Width = setting.Width
                Next
                OrderColumns(settings.Select(Function(c) Columns(c.Key)))
            End If
            RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs())
        End Sub

    End Class

End Namespace
