' Stand-in for the SourceGrid grid control: Grid and Cell with the properties the designer sets
' and the members the program calls, on a DataGridView. Row 0 and column 0 are the fixed rows
' and columns of the grid, not DataGridView headers. Cells hold text, which an edit can replace
' with any text.
Namespace SourceGrid

    <Flags()> Public Enum ContextMenuStyle
        None = 0
    End Enum

    <Flags()> Public Enum GridSpecialKeys
        None = 0
    End Enum

    Public Class Cell
        Private ReadOnly m_Grid As Grid
        Public ReadOnly Row As Integer
        Public ReadOnly Column As Integer

        Public Sub New(ByVal grid As Grid, ByVal row As Integer, ByVal column As Integer)
            m_Grid = grid
            Me.Row = row
            Me.Column = column
        End Sub

        Public Property Value() As Object
            Get
                Return m_Grid.GetCell(Row, Column).Value
            End Get
            Set(ByVal v As Object)
                m_Grid.GetCell(Row, Column).Value = If(v Is Nothing, Nothing, CStr(v))
            End Set
        End Property
    End Class

    Public Class Grid
        Inherits DataGridView

        Private m_FixedRows As Integer
        Private m_FixedCols As Integer

        Public Sub New()
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            ColumnHeadersVisible = False
            RowHeadersVisible = False
            SelectionMode = DataGridViewSelectionMode.CellSelect
            ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable
        End Sub

        ''' <summary>
        ''' These designer properties are only stored here, and none of them changes sizing,
        ''' stretching, scrolling, spans or painting. SourceGrid's own Grid acts on them; for
        ''' example, Redraw set to False holds back its painting.
        ''' </summary>
        Public Property AutoSizeMinHeight As Integer
        Public Property AutoSizeMinWidth As Integer
        Public Property AutoStretchColumnsToFitWidth As Boolean
        Public Property CellsContainerToolTipText As String
        Public Property ContextMenuStyle As ContextMenuStyle
        Public Property CustomScrollArea As Size
        Public Property CustomScrollPosition As Point
        Public Property EnableRowColSpan As Boolean
        Public Property GridScrollPosition As Point
        Public Property Redraw As Boolean
        Public Property SpecialKeys As GridSpecialKeys

        Public Property CellsContainerCursor() As Cursor
            Get
                Return Cursor
            End Get
            Set(ByVal value As Cursor)
                Cursor = value
            End Set
        End Property

        Public Property ToolTipActive() As Boolean
            Get
                Return ShowCellToolTips
            End Get
            Set(ByVal value As Boolean)
                ShowCellToolTips = value
            End Set
        End Property

        Public Shadows Property Rows() As Integer
            Get
                Return RowCount
            End Get
            Set(ByVal value As Integer)
                If ColumnCount = 0 AndAlso value > 0 Then ColumnCount = 1
                RowCount = value
                ApplyFixed()
            End Set
        End Property

        Public Property Cols() As Integer
            Get
                Return ColumnCount
            End Get
            Set(ByVal value As Integer)
                ColumnCount = value
                For Each col As DataGridViewColumn In Columns
                    col.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                ApplyFixed()
            End Set
        End Property

        Public Property FixedRows() As Integer
            Get
                Return m_FixedRows
            End Get
            Set(ByVal value As Integer)
                m_FixedRows = value
                ApplyFixed()
            End Set
        End Property

        Public Property FixedCols() As Integer
            Get
                Return m_FixedCols
            End Get
            Set(ByVal value As Integer)
                m_FixedCols = value
                ApplyFixed()
            End Set
        End Property

        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer) As Cell
            Get
                Return New Cell(Me, row, column)
            End Get
        End Property

        Friend Function GetCell(ByVal row As Integer, ByVal column As Integer) As DataGridViewCell
            Return MyBase.Rows(row).Cells(column)
        End Function

        ''' <summary>The cell that has the focus, Nothing when the grid has none.</summary>
        Public ReadOnly Property FocusCell() As Cell
            Get
                If CurrentCell Is Nothing Then Return Nothing
                Return New Cell(Me, CurrentCell.RowIndex, CurrentCell.ColumnIndex)
            End Get
        End Property

        ''' <summary>The selected cells, each once.</summary>
        Public Function GetSelectedCells() As List(Of Cell)
            Dim res As New List(Of Cell)
            For Each c As DataGridViewCell In SelectedCells
                res.Add(New Cell(Me, c.RowIndex, c.ColumnIndex))
            Next
            Return res
        End Function

        Public Sub SetColumnWidth(ByVal width As Integer)
            For Each col As DataGridViewColumn In Columns
                col.Width = width
            Next
        End Sub

        ''' <summary>A right-click only ends an open edit and leaves the selection to the context menu.</summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Right Then
                EndEdit()
            Else
                MyBase.OnMouseDown(e)
            End If
        End Sub

        ''' <summary>A shortcut of the context menu ends an open edit before the menu acts.</summary>
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If ContextMenu IsNot Nothing AndAlso ContextMenu.MenuItems.Cast(Of MenuItem).Any(Function(m) CInt(m.Shortcut) = CInt(keyData)) Then EndEdit()
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        ''' <summary>Mono's grid loses the keyboard when Escape cancels an edit; it takes it back.</summary>
        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            Dim res As Boolean = MyBase.ProcessDialogKey(keyData)
            If keyData = Keys.Escape AndAlso Not ContainsFocus Then Focus()
            Return res
        End Function

        Private Sub ApplyFixed()
            Dim r, c As Integer
            For r = 0 To RowCount - 1
                Dim fixedRow As Boolean = r < m_FixedRows
                MyBase.Rows(r).ReadOnly = fixedRow
                For c = 0 To ColumnCount - 1
                    Dim isFixed As Boolean = fixedRow OrElse c < m_FixedCols
                    Dim cell As DataGridViewCell = MyBase.Rows(r).Cells(c)
                    cell.ReadOnly = isFixed
                    cell.Style.BackColor = If(isFixed, SystemColors.Control, BackColor)
                Next
            Next
            For c = 0 To ColumnCount - 1
                Columns(c).Frozen = c < m_FixedCols
            Next
            For r = 0 To Math.Min(m_FixedRows, RowCount) - 1
                MyBase.Rows(r).Frozen = True
            Next
        End Sub
    End Class

End Namespace
