' Stand-in for the UltraWinGrid library's layout types: the band and column settings that UltraGrid applies to its
' DataGridView columns, the layout file, and plain stored display settings.

Namespace Infragistics.Win.UltraWinGrid

    Public Enum PropertyCategories
        All
    End Enum

    Public Enum UltraGridAction
        FirstCellInRow
        EnterEditMode
    End Enum

    Public Enum CellClickAction
        EditAndSelectText
    End Enum

    Public Enum HeaderClickAction
        SortMulti
    End Enum

    Public Enum ScrollBounds
        ScrollToFill
    End Enum

    Public Enum ScrollStyle
        Immediate
    End Enum

    Public Enum ViewStyleBand
        OutlookGroupBy
    End Enum

    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
    End Class

    Public Class UltraGridLayout
        Private ReadOnly _grid As UltraGrid

        Public Sub New(ByVal grid As UltraGrid)
            _grid = grid
            Bands = New BandsCollection(grid)
        End Sub

        Public ReadOnly Property Bands As BandsCollection
        Public ReadOnly Property Override As New UltraGridOverride
        Public ReadOnly Property GroupByBox As New GroupByBox
        Public Property Appearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionVisible As DefaultableBoolean
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand

        Public ReadOnly Property BandsSerializer As BandsCollection
            Get
                Return Bands
            End Get
        End Property

        ''' <summary>Writes each column's key, width, visible position and hidden state, as the grid shows them.</summary>
        Public Sub SaveAsXml(ByVal fileName As String, ByVal categories As PropertyCategories)
            ' The categories argument is ignored and only four values per column are written,
            ' unlike the library's SaveAsXml, which writes the layout's properties of the chosen
            ' categories in its own format.
            Dim layout As New XElement("Layout")
            For Each column As DataGridViewColumn In _grid.Columns
                layout.Add(New XElement("Column", New XAttribute("Key", column.Name), New XAttribute("Width", column.Width),
                                        New XAttribute("VisiblePosition", column.DisplayIndex), New XAttribute("Hidden", Not column.Visible)))
            Next
            layout.Save(fileName)
        End Sub

        ''' <summary>Reads a file that SaveAsXml wrote and applies it; a missing or unreadable file throws.</summary>
        Public Sub LoadFromXml(ByVal fileName As String)
            Dim columns = XElement.Load(fileName).Elements("Column").
                Where(Function(c) _grid.Columns.Contains(CStr(c.@Key))).
                OrderBy(Function(c) CInt(c.@VisiblePosition)).ToList()
            For Each c In columns
                Dim column = _grid.Columns(c.@Key)
                column.Width = CInt(c.@Width)
                column.Visible = Not CBool(c.@Hidden)
            Next
            _grid.OrderColumns(columns.Select(Function(c) _grid.Columns(c.@Key)))
        End Sub
    End Class

    Public Class UltraGridOverride
        Public Property AllowUpdate As DefaultableBoolean
        Public Property ActiveCellAppearance As Appearance
        Public Property ActiveRowAppearance As Appearance
        Public Property CardAreaAppearance As Appearance
        Public Property CellAppearance As Appearance
        Public Property GroupByRowAppearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Property RowAppearance As Appearance
        Public Property TemplateAddRowAppearance As Appearance
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property RowSelectors As DefaultableBoolean
    End Class

    Public Class GroupByBox
        Public Property Appearance As Appearance
        Public Property BandLabelAppearance As Appearance
        Public Property PromptAppearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
    End Class

    Public Class BandsCollection
        Inherits ObjectModel.Collection(Of UltraGridBand)
        Private ReadOnly _grid As UltraGrid

        Friend Sub New(ByVal grid As UltraGrid)
            _grid = grid
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal band As UltraGridBand)
            band.Grid = _grid
            MyBase.InsertItem(index, band)
        End Sub
    End Class

    Public Class UltraGridBand
        ''' <summary>
        ''' Both arguments are dropped in this stub, so a band here has no key, unlike the library's
        ''' band, which keeps the key it was given.
        ''' </summary>
        Public Sub New(ByVal key As String, ByVal parentIndex As Integer)
        End Sub

        Public ReadOnly Property Columns As New ColumnsCollection
        Friend Property Grid As UltraGrid

        ''' <summary>Adds a row through the grid's data source and makes it the active row.</summary>
        Public Sub AddNew()
            Grid.AddNewRow()
        End Sub
    End Class

    Public Class ColumnsCollection
        Inherits List(Of UltraGridColumn)

        Public Overloads Sub AddRange(ByVal columns As Object())
            MyBase.AddRange(columns.Cast(Of UltraGridColumn)())
        End Sub
    End Class

    Public Class UltraGridColumn
        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String
        Public ReadOnly Property Header As New ColumnHeader
        Public Property Hidden As Boolean
        Public Property Width As Integer
        Public Property AutoCompleteMode As AutoCompleteMode
    End Class

    Public Class ColumnHeader
        Public Property Caption As String
        Public Property VisiblePosition As Integer
    End Class

    Public Class UltraGridRow
        Private ReadOnly _grid As UltraGrid
        Private ReadOnly _index As Integer

        Friend Sub New(ByVal grid As UltraGrid, ByVal index As Integer)
            _grid = grid
            _index = index
        End Sub

        ''' <summary>Ends a cell edit in progress, then removes the row from the grid's data source.</summary>
        Public Sub Delete()
            _grid.EndEdit()
            _grid.CurrencyManager.RemoveAt(_index)
        End Sub
    End Class

End Namespace
