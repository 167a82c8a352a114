' Stands in for Microsoft Excel (Office interop assembly): workbook and worksheets, held in a ClosedXML workbook.
Imports System.IO
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel
    Public Class Workbook
        Friend ReadOnly Book As New XLWorkbook()
        Friend Changed As Boolean
        Friend ActiveSheet As Worksheet
        Private file As String

        Public ReadOnly Property Worksheets As Sheets

        Friend Sub New()
            Worksheets = New Sheets(Me)
            Worksheets.Add()
        End Sub

        ''' <summary>Writes the workbook to its file, taking a new one the first time.</summary>
        Friend Function Write() As String
            If file Is Nothing Then file = Application.NewPath()
            Book.SaveAs(file)
            Changed = False
            Return file
        End Function
    End Class

    Public Class Sheets
        Private ReadOnly wb As Workbook
        Private ReadOnly list As New List(Of Worksheet)
        Private made As Integer

        Friend Sub New(wb As Workbook)
            Me.wb = wb
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                ' Only a 1-based number works here; a sheet name, which Excel accepts as an index,
                ' fails in CInt.
                Return list(CInt(Index) - 1)
            End Get
        End Property

        ''' <summary>Adds a sheet HojaN before Before, after After, or else before the active sheet, and activates it.</summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing) As Object
            Dim at As Integer
            If After IsNot Nothing AndAlso Not TypeOf After Is System.Reflection.Missing Then
                at = list.IndexOf(After) + 1
            ElseIf Before IsNot Nothing AndAlso Not TypeOf Before Is System.Reflection.Missing Then
                at = list.IndexOf(Before)
            ElseIf wb.ActiveSheet IsNot Nothing Then
                at = list.IndexOf(wb.ActiveSheet)
            End If
            made += 1
            Dim ws As New Worksheet(wb, wb.Book.Worksheets.Add("Hoja" & made, at + 1))
            list.Insert(at, ws)
            ws.Activate()
            wb.Changed = True
            Return ws
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Book As Workbook
        Friend ReadOnly Sheet As IXLWorksheet
        Friend Selected As Range

        Friend Sub New(book As Workbook, sheet As IXLWorksheet)
            Me.Book = book
            Me.Sheet = sheet
        End Sub

        Public Property Name As String
            Get
                Return Sheet.Name
            End Get
            Set(value As String)
                Sheet.Name = value
                Book.Changed = True
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return Sheet.Position
            End Get
        End Property

        Public Property Visible As XlSheetVisibility
            Get
                Return If(Sheet.Visibility = XLWorksheetVisibility.Visible, XlSheetVisibility.xlSheetVisible, 0)
            End Get
            Set(value As XlSheetVisibility)
                ' Any value other than visible, Excel's very-hidden value included, only hides the
                ' sheet, and the getter then reads 0 where Excel would give 2 for a very-hidden
                ' sheet.
                Sheet.Visibility = If(value = XlSheetVisibility.xlSheetVisible, XLWorksheetVisibility.Visible, XLWorksheetVisibility.Hidden)
                Book.Changed = True
            End Set
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                ' Same as Cells, so Columns(n) indexes down the first column as Cells(n) does,
                ' where Excel's Columns(n) is the n-th column of the sheet.
                Return Cells
            End Get
        End Property

        ''' <summary>The range of an address ("A1:D1", "A:A") or the block spanned by two cells.</summary>
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim a = Corner(Cell1), b = If(Corner(Cell2), a)
                Return New Range(Me, Math.Min(a.R1, b.R1), Math.Min(a.C1, b.C1), Math.Max(a.R2, b.R2), Math.Max(a.C2, b.C2))
            End Get
        End Property

        Private Function Corner(cell As Object) As Range
            If TypeOf cell Is Range Then Return cell
            If TypeOf cell Is String Then
                Dim a = Sheet.Range(CStr(cell)).RangeAddress
                Return New Range(Me, a.FirstAddress.RowNumber, a.FirstAddress.ColumnNumber, a.LastAddress.RowNumber, a.LastAddress.ColumnNumber)
            End If
            Return Nothing
        End Function

        Public Sub Activate()
            Book.ActiveSheet = Me
            Sheet.SetTabActive()
        End Sub

        Public Sub [Select]()
            Activate()
        End Sub

        ''' <summary>Pastes a picture from the clipboard at the selected cell; anything else, or no clipboard, pastes nothing.</summary>
        Public Sub Paste()
            Dim img As System.Drawing.Image = Nothing
            Try
                img = System.Windows.Forms.Clipboard.GetImage()
            Catch ex As Exception
            End Try
            If img Is Nothing Then Return
            Dim at = If(Selected, Cells)
            Using ms As New MemoryStream()
                img.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                ms.Position = 0
                Sheet.AddPicture(ms).MoveTo(Sheet.Cell(at.R1, at.C1))
            End Using
            Book.Changed = True
        End Sub
    End Class
End Namespace
