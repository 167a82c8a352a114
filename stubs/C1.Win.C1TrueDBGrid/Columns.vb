' Stands in for ComponentOne True DBGrid (C1.Win.C1TrueDBGrid): columns, splits, styles and the selected rows.
Imports System.Drawing
Imports System.Windows.Forms

Namespace C1.Win.C1TrueDBGrid

    ' A data column: the values of one field, read from the grid's rows.
    Public Class C1DataColumn
        Friend ReadOnly Grid As C1TrueDBGrid
        Friend Col As DataGridViewColumn
        Friend ReadOnly Display As C1DisplayColumn
        Private mFormat As String = ""
        Private mFilter As String = ""

        Public ReadOnly Property GroupInfo As New GroupInfo

        Friend Sub New(grid As C1TrueDBGrid, col As DataGridViewColumn)
            Me.Grid = grid
            Me.Col = col
            Display = New C1DisplayColumn(Me)
        End Sub

        Public Function CellValue(row As Integer) As Object
            Return Grid.Rows(row).Cells(Col.Index).Value
        End Function

        ' The value in the current row.
        Public Property Value As Object
            Get
                Dim r = Grid.Row
                Return If(r < 0, Nothing, CellValue(r))
            End Get
            Set(value As Object)
                Dim r = Grid.Row
                If r >= 0 Then Grid.Rows(r).Cells(Col.Index).Value = value
            End Set
        End Property

        ' The current row's value as the grid shows it.
        Public ReadOnly Property Text As String
            Get
                Return Format(Value)
            End Get
        End Property

        ' A .NET format string, or "Currency"; "@" shows the value as it is.
        Public Property NumberFormat As String
            Get
                Return mFormat
            End Get
            Set(value As String)
                mFormat = If(value, "")
                Grid.InvalidateColumn(Col.Index)
            End Set
        End Property

        ' Text typed in the filter bar: rows whose value contains it are shown.
        Public Property FilterText As String
            Get
                Return mFilter
            End Get
            Set(value As String)
                If If(value, "") = mFilter Then Return
                mFilter = If(value, "")
                Grid.FilterChanged(Me)
            End Set
        End Property

        Friend Function Format(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Dim f = TryCast(v, IFormattable)
            If f Is Nothing OrElse mFormat = "" OrElse mFormat = "@" Then Return v.ToString()
            ' Only the named format Currency is translated to .NET's "C" here. The real grid also
            ' accepts named formats such as Percent or Standard; this stub passes those to
            ' ToString as if they were custom .NET format strings.
            Return f.ToString(If(mFormat.Equals("Currency", StringComparison.OrdinalIgnoreCase), "C", mFormat), Nothing)
        End Function
    End Class

    Public Class C1DataColumnCollection
        Private ReadOnly mGrid As C1TrueDBGrid

        Friend Sub New(grid As C1TrueDBGrid)
            mGrid = grid
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return DirectCast(mGrid, DataGridView).Columns.Count
            End Get
        End Property

        ' By position, or by field name or caption.
        Default Public ReadOnly Property Item(index As Object) As C1DataColumn
            Get
                Return mGrid.DataColumnOf(index)
            End Get
        End Property
    End Class

    ' How a column is shown.
    Public Class C1DisplayColumn
        Private ReadOnly mData As C1DataColumn
        Private mFetch As Boolean

        Public ReadOnly Property Style As Style

        Friend Sub New(data As C1DataColumn)
            mData = data
            mFetch = data.Grid.LayoutFetchStyle
            Style = New Style(data.Col.DefaultCellStyle)
        End Sub

        Public ReadOnly Property DataColumn As C1DataColumn
            Get
                Return mData
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return mData.Col.HeaderText
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return mData.Col.Visible
            End Get
            Set(value As Boolean)
                mData.Col.Visible = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mData.Col.Width
            End Get
            Set(value As Integer)
                mData.Col.Width = Math.Max(value, mData.Col.MinimumWidth)
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return mData.Col.ReadOnly
            End Get
            Set(value As Boolean)
                mData.Col.ReadOnly = value
            End Set
        End Property

        ' Raise FetchCellStyle for the cells of this column.
        Public Property FetchStyle As Boolean
            Get
                Return mFetch
            End Get
            Set(value As Boolean)
                mFetch = value
                mData.Grid.InvalidateColumn(mData.Col.Index)
            End Set
        End Property

        ' Fits the width to the caption and the text of the first rows.
        Public Sub AutoSize()
            Dim g = mData.Grid
            Dim w = TextRenderer.MeasureText(Name, If(g.ColumnHeadersDefaultCellStyle.Font, g.Font)).Width + 20
            For r = 0 To Math.Min(g.Rows.Count, 200) - 1
                w = Math.Max(w, TextRenderer.MeasureText(mData.Format(mData.CellValue(r)), g.Font).Width + 10)
            Next
            Width = w
        End Sub
    End Class

    Public Class C1DisplayColumnCollection
        Implements IEnumerable

        Private ReadOnly mGrid As C1TrueDBGrid

        Friend Sub New(grid As C1TrueDBGrid)
            mGrid = grid
        End Sub

        Default Public ReadOnly Property Item(index As Object) As C1DisplayColumn
            Get
                Return mGrid.DataColumnOf(index).Display
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim list As New List(Of C1DisplayColumn)
            For i = 0 To mGrid.Columns.Count - 1
                list.Add(Item(i))
            Next
            Return list.GetEnumerator()
        End Function
    End Class

    ' The grid has one split, holding all its columns.
    Public Class Split
        Public ReadOnly Property DisplayColumns As C1DisplayColumnCollection

        Friend Sub New(grid As C1TrueDBGrid)
            DisplayColumns = New C1DisplayColumnCollection(grid)
        End Sub
    End Class

    Public Class SplitCollection
        Private ReadOnly mSplit As Split

        Friend Sub New(grid As C1TrueDBGrid)
            mSplit = New Split(grid)
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Split
            Get
                ' Only split 0 exists in this stub, and any other index throws. The real grid can
                ' be divided into several splits.
                If index <> 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
                Return mSplit
            End Get
        End Property
    End Class

    ' Colours and alignment of a column, or of one cell while FetchCellStyle runs.
    Public Class Style
        Private ReadOnly mStyle As DataGridViewCellStyle

        Friend Sub New(style As DataGridViewCellStyle)
            mStyle = style
        End Sub

        Public Property ForeColor As Color
            Get
                Return mStyle.ForeColor
            End Get
            Set(value As Color)
                mStyle.ForeColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return mStyle.BackColor
            End Get
            Set(value As Color)
                mStyle.BackColor = value
            End Set
        End Property

        Public Property VerticalAlignment As AlignVertEnum
            Get
                Dim a = CInt(mStyle.Alignment)
                Return If(a >= 256, AlignVertEnum.Bottom, If(a >= 16 OrElse a = 0, AlignVertEnum.Center, AlignVertEnum.Top))
            End Get
            Set(value As AlignVertEnum)
                Dim a = CInt(mStyle.Alignment)
                Dim horizontal = If(a = 0, 1, If(a >= 256, a >> 8, If(a >= 16, a >> 4, a)))
                mStyle.Alignment = CType(horizontal << (4 * value), DataGridViewContentAlignment)
            End Set
        End Property
    End Class

    Public Class GroupInfo
        ''' <summary>
        ''' This value is only stored. Nothing in this stub reads it, so it never shows or hides a
        ''' grouped column as the real grid's GroupInfo does.
        ''' </summary>
        Public Property ColumnVisible As Boolean = True
    End Class

    ' The rows the user selected through their row headers, as row numbers in ascending order.
    Public Class SelectedRowCollection
        Private ReadOnly mGrid As DataGridView

        Friend Sub New(grid As DataGridView)
            mGrid = grid
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mGrid.SelectedRows.Count
            End Get
        End Property

        Public Function IndexOf(row As Integer) As Integer
            Return mGrid.SelectedRows.Cast(Of DataGridViewRow)().Select(Function(r) r.Index).OrderBy(Function(i) i).ToList().IndexOf(row)
        End Function
    End Class

End Namespace
