' Writes a DataTable into a new Excel workbook through late-bound COM automation while a progress
' form tracks the work. The title goes in the first cell, row two stays blank, column names fill
' row three and data rows start at row four. Every twenty sheet rows, pending window messages are
' processed so the form's cancel flag can be read and the bar updated. On success Excel is made
' visible and True is returned. On an exception the message goes to sError and Excel is quit.
Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Public Class ClassTablaAExcel
    ''' <summary>
    ''' Holds the row total of the last table passed in.
    ''' </summary>
    Public Count As Integer
    Dim frmBarra As New ExcProgreso
    Public Function ExportaExcel(ByVal sNombreArchivo As String, ByVal ExportDataTable As DataTable, ByRef sError As String) As Boolean
        Dim oExcel As Object = Nothing
        Try
            Dim oBook As Object
            Dim oSheet As Object
            Dim item As DataColumn
            Dim fila As DataRow

            sError = ""
            ExportaExcel = False

            'Start Excel and get Application object.
            oExcel = CreateObject("Excel.Application")
            oBook = oExcel.Workbooks.Add

            'Get the first worksheet of the new workbook.
            oSheet = oBook.Worksheets(1)
            'Add table headers going cell by cell.
            Dim dt As DataTable = ExportDataTable
            Dim conta1 As Integer = 0
            Dim conta2 As Integer = 1

            ' The bar range has room for the three lead rows. With 10 rows, data fills sheet rows
            ' 4 to 13 and conta2 ends at 14, which matches Maximum (10 + 4).
            Count = dt.Rows.Count

            frmBarra.pbrAvance.Maximum = Count + 4
            frmBarra.pbExportCancel = False
            frmBarra.Show()

            oExcel.Cells(conta2, 1) = sNombreArchivo
            conta2 += 1
            oExcel.Cells(conta2, 1) = ""
            conta2 += 1

            For Each item In dt.Columns
                conta1 += 1
                oExcel.Cells(conta2, conta1) = item.ColumnName
            Next

            conta2 += 1

            'Add all the data to the Excel spreadsheet.
            For Each fila In dt.Rows
                conta1 = 0
                For Each item In dt.Columns
                    conta1 += 1
                    oExcel.Cells(conta2, conta1) = fila.Item(item.ColumnName)
                Next
                conta2 += 1

                ' conta2 already points at the next row here, so this fires after sheet rows 19,
                ' 39 and so on.
                If conta2 Mod 20 = 0 Then

                    Application.DoEvents()
                    If frmBarra.pbExportCancel Then
                        ' Answering Yes leaves the loop early, but the partial sheet is still
                        ' autofitted and shown, and True is returned.
                        If MessageBox.Show("¿Desea cancelar la exportación?", "Zenlerio", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Exit For
                        frmBarra.pbExportCancel = False
                    End If

                    frmBarra.pbrAvance.Value = conta2
                    frmBarra.Text = "Exportando a Excel:  " & CInt((conta2 * 100) / frmBarra.pbrAvance.Maximum) & " %"
                End If

            Next
            oSheet.Columns.AutoFit()

            Application.DoEvents()
            frmBarra.Close()

            oExcel.Visible = True
            ExportaExcel = True

            ExportDataTable.Dispose()
            ExportDataTable = Nothing

        Catch ex As Exception
            sError = "Error: " & ex.Message & "" & _
                     "Stored Procedure Running Process " & CStr(0)
            ' The result stays False, as set at the start of the Try.
            frmBarra.Close()
            If oExcel IsNot Nothing Then
                Try
                    oExcel.DisplayAlerts = False
                    oExcel.Quit()
                Catch
                End Try
            End If
        End Try

    End Function

End Class
