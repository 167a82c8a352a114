' Stands in for the MSFlexGrid ActiveX wrapper (AxInterop.MSFlexGridLib.dll): AxMSFlexGrid, a grid of text cells on a
' DataGridView. Row 0 is the fixed row, shown as the column headers; rows 1 and on are the grid's rows. Widths are in
' twips, as the ActiveX control took them (15 twips to a pixel at 96 dpi); a width of 0 hides the column.
Imports System.Drawing
Imports System.Windows.Forms

Namespace AxMSFlexGridLib

    Public Class AxMSFlexGrid
        Inherits UserControl
        Private Const TwipsPerPixel As Integer = 15
        Private ReadOnly _grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .AllowUserToResizeRows = False, .RowHeadersVisible = False, .MultiSelect = False,
            .SelectionMode = DataGridViewSelectionMode.CellSelect}
        Private _row, _col, _fixedCols As Integer

        ''' <summary>Raised on a double-click; the click before it has already set Row and Col to the cell.</summary>
        Public Event DblClick As EventHandler

        Public Sub New()
            Controls.Add(_grid)
            AddHandler _grid.CellMouseDown, Sub(s, e)
                                                 If e.RowIndex >= -1 Then _row = e.RowIndex + 1
                                                 If e.ColumnIndex >= 0 Then _col = e.ColumnIndex
                                             End Sub
            AddHandler _grid.DoubleClick, Sub(s, e) RaiseEvent DblClick(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Number of rows, the fixed row included.</summary>
        Public Property Rows As Integer
            Get
                Return _grid.RowCount + 1
            End Get
            Set(value As Integer)
                If value <= 1 Then _grid.Rows.Clear() Else _grid.RowCount = value - 1
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return _grid.ColumnCount
            End Get
            Set(value As Integer)
                _grid.ColumnCount = value
                For Each c As DataGridViewColumn In _grid.Columns
                    c.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                FixedCols = _fixedCols
            End Set
        End Property

        ''' <summary>The first FixedCols columns stay in place when scrolling and are shaded.</summary>
        Public Property FixedCols As Integer
            Get
                Return _fixedCols
            End Get
            Set(value As Integer)
                _fixedCols = value
                For Each c As DataGridViewColumn In _grid.Columns
                    c.Frozen = c.Index < value
                    c.DefaultCellStyle.BackColor = If(c.Frozen, SystemColors.Control, Color.Empty)
                Next
            End Set
        End Property

        ''' <summary>Row of the current cell (0 is the fixed row).</summary>
        Public Property Row As Integer
            Get
                Return _row
            End Get
            Set(value As Integer)
                _row = value
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return _col
            End Get
            Set(value As Integer)
                _col = value
            End Set
        End Property

        ''' <summary>Text of the current cell (Row, Col).</summary>
        Public Shadows Property Text As String
            Get
                If _row = 0 Then Return _grid.Columns(_col).HeaderText
                Return CStr(If(_grid.Rows(_row - 1).Cells(_col).Value, ""))
            End Get
            Set(value As String)
                If _row = 0 Then _grid.Columns(_col).HeaderText = value Else _grid.Rows(_row - 1).Cells(_col).Value = value
            End Set
        End Property

        ''' <summary>Width of a column in twips.</summary>
        Public Property ColWidth(index As Integer) As Integer
            Get
                Dim c = _grid.Columns(index)
                Return If(c.Visible, c.Width * TwipsPerPixel, 0)
            End Get
            Set(value As Integer)
                Dim c = _grid.Columns(index)
                c.Visible = value > 0
                If value > 0 Then c.Width = Math.Max(c.MinimumWidth, value \ TwipsPerPixel)
            End Set
        End Property
    End Class

End Namespace
