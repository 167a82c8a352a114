' Stands in for Microsoft Excel (Office interop assembly): an application that keeps its workbooks in memory
' and, when shown to the user (Visible = True), writes each changed workbook as a real .xlsx file.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel
    ''' <summary>Found by CreateObject("Excel.Application") through its ProgId.</summary>
    <ProgId("Excel.Application")>
    Public Class Application
        Private Shared ReadOnly shown As New List(Of Application)
        Private Shared lastPath As String
        Private mVisible As Boolean
        Friend ActiveWorkbook As Workbook

        Public ReadOnly Property Workbooks As New Workbooks(Me)

        Public ReadOnly Property Sheets As Sheets
            Get
                Return ActiveWorkbook.Worksheets
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return ActiveWorkbook.ActiveSheet.Cells
            End Get
        End Property

        ''' <summary>Showing the application hands its workbooks to the user: each one is written to a file now,
        ''' and one filled after that is written when the program next goes idle or LastFile is read.</summary>
        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                SyncLock shown
                    If value AndAlso Not shown.Contains(Me) Then
                        If shown.Count = 0 Then AddHandler System.Windows.Forms.Application.Idle, Sub() WriteShown()
                        shown.Add(Me)
                    End If
                End SyncLock
                WriteShown()
            End Set
        End Property

        ''' <summary>Path of the last .xlsx written, after writing what changed in the shown workbooks.</summary>
        Public Shared ReadOnly Property LastFile As String
            Get
                WriteShown()
                Return lastPath
            End Get
        End Property

        Private Shared Sub WriteShown()
            SyncLock shown
                For Each app In shown
                    If app.mVisible Then
                        For Each wb In app.Workbooks.List
                            If wb.Changed Then lastPath = wb.Write()
                        Next
                    End If
                Next
            End SyncLock
        End Sub

        ''' <summary>A new file Libro&lt;n&gt;.xlsx in EXCEL_OUTPUT_DIR, or in the temp folder when it is not set.</summary>
        Friend Shared Function NewPath() As String
            Dim dir = Environment.GetEnvironmentVariable("EXCEL_OUTPUT_DIR")
            If String.IsNullOrEmpty(dir) Then dir = Path.GetTempPath()
            Directory.CreateDirectory(dir)
            Dim n = 1
            Do While File.Exists(Path.Combine(dir, "Libro" & n & ".xlsx"))
                n += 1
            Loop
            Return Path.Combine(dir, "Libro" & n & ".xlsx")
        End Function
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly app As Application
        Friend ReadOnly List As New List(Of Workbook)

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        ''' <summary>Every template gives a workbook of one empty sheet.</summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim wb As New Workbook()
            List.Add(wb)
            app.ActiveWorkbook = wb
            Return wb
        End Function
    End Class
End Namespace
