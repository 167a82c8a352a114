' Stands in for Microsoft Excel (Office interop assembly): a block of cells of a worksheet, with Excel's way of
' reading a value written as text (a number, a date or a formula, unless the cell is formatted as text "@").
Imports System.Globalization
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel
    Public Class Range
        Friend ReadOnly Ws As Worksheet
        Friend ReadOnly R1, C1, R2, C2 As Integer

        Friend Sub New(ws As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            Me.Ws = ws
            Me.R1 = r1
            Me.C1 = c1
            Me.R2 = r2
            Me.C2 = c2
        End Sub

        Private ReadOnly Property X As IXLRange
            Get
                Ws.Book.Changed = True
                Return Ws.Sheet.Range(R1, C1, R2, C2)
            End Get
        End Property

        ''' <summary>Whole columns take the style as column style, so cells written later get it too.</summary>
        Friend ReadOnly Property Style As IXLStyle
            Get
                If R1 = 1 AndAlso R2 = XLHelper.MaxRowNumber Then
                    Ws.Book.Changed = True
                    Return Ws.Sheet.Columns(C1, C2).Style
                End If
                Return X.Style
            End Get
        End Property

        ''' <summary>Item(row, column) counts from this range's first cell (column as number or letters);
        ''' Item("A:A") is a range of the sheet by address. Setting it sets the cell's value.</summary>
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                If TypeOf RowIndex Is String Then Return Ws.Range(RowIndex)
                ' A lone number counts down the first column here, so Cells(2) is the cell below
                ' the first one. Excel counts a lone index across the range's columns and then
                ' down, so there Cells(2) is the second cell of the first row.
                Dim c = If(ColumnIndex Is Nothing OrElse TypeOf ColumnIndex Is System.Reflection.Missing, 1,
                           If(TypeOf ColumnIndex Is String OrElse TypeOf ColumnIndex Is Char,
                              XLHelper.GetColumnNumberFromLetter(CStr(ColumnIndex)), CInt(ColumnIndex)))
                Return New Range(Ws, R1 + CInt(RowIndex) - 1, C1 + c - 1, R1 + CInt(RowIndex) - 1, C1 + c - 1)
            End Get
            Set(value As Object)
                DirectCast(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                ' Returns the range itself, so Columns(n) gives the cell n rows down in the first
                ' column, as Item(n) does, where Excel's Columns(n) gives the n-th column.
                Return Me
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Ws, 1, C1, XLHelper.MaxRowNumber, C2)
            End Get
        End Property

        ''' <summary>The first cell's value; setting it writes every cell, or only the first of a merged range.</summary>
        Public Property Value As Object
            Get
                ' Only the first cell is read, even for a block of cells, where Excel returns a
                ' two-dimensional array of all the values of a multi-cell range.
                Dim v = Ws.Sheet.Cell(R1, C1).Value
                Select Case v.Type
                    Case XLDataType.Blank : Return Nothing
                    Case XLDataType.Number : Return v.GetNumber()
                    Case XLDataType.DateTime : Return v.GetDateTime()
                    Case XLDataType.Boolean : Return v.GetBoolean()
                    Case Else : Return v.ToString()
                End Select
            End Get
            Set(value As Object)
                If TypeOf value Is Range Then value = DirectCast(value, Range).Value
                Dim merged = Ws.Sheet.Cell(R1, C1).IsMerged()
                For r = R1 To If(merged, R1, R2)
                    For c = C1 To If(merged, C1, C2)
                        Put(Ws.Sheet.Cell(r, c), value)
                    Next
                Next
                Ws.Book.Changed = True
            End Set
        End Property

        Private Shared Sub Put(cell As IXLCell, v As Object)
            If v Is Nothing OrElse IsDBNull(v) OrElse TypeOf v Is System.Reflection.Missing Then
                cell.Value = Blank.Value
            ElseIf TypeOf v Is String Then
                Dim s As String = v, d As Double, t As Date, ts As TimeSpan
                If cell.Style.NumberFormat.Format = "@" Then
                    cell.Value = s
                ElseIf s.Length > 1 AndAlso s(0) = "=" Then
                    cell.FormulaA1 = s.Substring(1)
                ElseIf Double.TryParse(s, NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint Or NumberStyles.AllowThousands Or NumberStyles.AllowExponent,
                                       CultureInfo.CurrentCulture, d) Then
                    cell.Value = d
                ElseIf s.Contains(":") AndAlso Not s.Contains("/") AndAlso Not s.Contains("-") AndAlso TimeSpan.TryParse(s, CultureInfo.CurrentCulture, ts) Then
                    cell.Value = ts
                ElseIf (s.Contains("/") OrElse s.Contains("-") OrElse s.Contains(":")) AndAlso Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, t) Then
                    cell.Value = t
                Else
                    cell.Value = s
                End If
            ElseIf TypeOf v Is Date Then
                cell.Value = CDate(v)
                If cell.Style.NumberFormat.Format = "@" Then cell.Style.NumberFormat.NumberFormatId = 14
            ElseIf TypeOf v Is TimeSpan Then
                cell.Value = CType(v, TimeSpan)
            ElseIf TypeOf v Is Boolean Then
                cell.Value = CBool(v)
            ElseIf Type.GetTypeCode(v.GetType()) >= TypeCode.SByte AndAlso Type.GetTypeCode(v.GetType()) <= TypeCode.Decimal Then
                cell.Value = CDbl(v)
            Else
                cell.Value = v.ToString()
            End If
        End Sub

        Public Property NumberFormat As Object
            Get
                Return Ws.Sheet.Cell(R1, C1).Style.NumberFormat.Format
            End Get
            Set(value As Object)
                Style.NumberFormat.Format = value
            End Set
        End Property

        ''' <summary>Excel's alignment constants: -4108 center, -4131 left, -4152 right, 1 general.</summary>
        Public Property HorizontalAlignment As Object
            Get
                Return Aligns.FirstOrDefault(Function(p) p.Value = Ws.Sheet.Cell(R1, C1).Style.Alignment.Horizontal).Key
            End Get
            Set(value As Object)
                ' Only the four constants in Aligns are known. Any other Excel alignment constant,
                ' such as justify, throws KeyNotFoundException here, where Excel accepts it.
                Style.Alignment.Horizontal = Aligns(CInt(value))
            End Set
        End Property

        Private Shared ReadOnly Aligns As New Dictionary(Of Integer, XLAlignmentHorizontalValues) From {
            {-4108, XLAlignmentHorizontalValues.Center}, {-4131, XLAlignmentHorizontalValues.Left},
            {-4152, XLAlignmentHorizontalValues.Right}, {1, XLAlignmentHorizontalValues.General}}

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public Sub Merge()
            X.Merge()
        End Sub

        Public Sub [Select]()
            Ws.Activate()
            Ws.Selected = Me
        End Sub

        ''' <summary>Fits the widths of the range's columns to the cells of its rows (all used rows for whole columns).</summary>
        Public Sub AutoFit()
            Dim lastCol = Ws.Sheet.LastColumnUsed()
            If lastCol Is Nothing Then Return
            Dim cols = Ws.Sheet.Columns(C1, Math.Min(C2, lastCol.ColumnNumber()))
            If R1 = 1 AndAlso R2 = XLHelper.MaxRowNumber Then cols.AdjustToContents() Else cols.AdjustToContents(R1, R2)
            Ws.Book.Changed = True
        End Sub

        ''' <summary>Turns on the filter buttons over the range (first row as header); no criteria are given by the callers.</summary>
        Public Sub AutoFilter(Optional Field As Object = Nothing, Optional Criteria1 As Object = Nothing,
                              Optional [Operator] As XlAutoFilterOperator = XlAutoFilterOperator.xlAnd,
                              Optional Criteria2 As Object = Nothing, Optional VisibleDropDown As Object = Nothing)
            ' Field, the criteria, the operator and VisibleDropDown are all ignored, so no rows
            ' are hidden, where Excel would filter by them.
            X.SetAutoFilter()
        End Sub

        ''' <summary>A list look: bold header row, thin borders, fitted widths; False for Font, Border or Width leaves that part.</summary>
        Public Sub AutoFormat(Optional Format As Object = Nothing, Optional Number As Object = Nothing, Optional Font As Object = Nothing,
                              Optional Alignment As Object = Nothing, Optional Border As Object = Nothing,
                              Optional Pattern As Object = Nothing, Optional Width As Object = Nothing)
            ' Format, Number, Alignment and Pattern are ignored, where Excel applies the chosen
            ' predefined table format.
            If Not Off(Font) Then X.FirstRow().Style.Font.Bold = True
            If Not Off(Border) Then
                X.Style.Border.OutsideBorder = XLBorderStyleValues.Thin
                X.FirstRow().Style.Border.BottomBorder = XLBorderStyleValues.Thin
            End If
            If Not Off(Width) Then AutoFit()
        End Sub

        Private Shared Function Off(flag As Object) As Boolean
            Return TypeOf flag Is Boolean AndAlso Not CBool(flag)
        End Function

        Public Sub BorderAround(Optional LineStyle As Object = Nothing, Optional Weight As XlBorderWeight = XlBorderWeight.xlThin,
                                Optional ColorIndex As XlColorIndex = XlColorIndex.xlColorIndexAutomatic, Optional Color As Object = Nothing)
            ' LineStyle, ColorIndex and Color are ignored. Every weight other than thin, hairline
            ' and thick included, draws a medium border.
            X.Style.Border.OutsideBorder = If(Weight = XlBorderWeight.xlThin, XLBorderStyleValues.Thin, XLBorderStyleValues.Medium)
        End Sub
    End Class

    Public Class Font
        Private ReadOnly r As Range

        Friend Sub New(r As Range)
            Me.r = r
        End Sub

        Public Property Bold As Boolean
            Get
                Return r.Style.Font.Bold
            End Get
            Set(value As Boolean)
                r.Style.Font.Bold = value
            End Set
        End Property

        Public Property Italic As Boolean
            Get
                Return r.Style.Font.Italic
            End Get
            Set(value As Boolean)
                r.Style.Font.Italic = value
            End Set
        End Property

        Public Property Size As Double
            Get
                Return r.Style.Font.FontSize
            End Get
            Set(value As Double)
                r.Style.Font.FontSize = value
            End Set
        End Property
    End Class
End Namespace
