' Exports DataSet contents to a new Excel workbook through Office interop, by two independent
' routes. ExportDataset writes every table to its own sheet by calling Export, which fills a title
' row, a header row and the data rows while driving the shared frmBarra progress form and the
' Count field. Afterwards it shows Excel and calls ClassMyUtils.RT_Auditoria with Titulo, which
' should therefore be set first. ExcelExport writes only the first table under the en-US culture,
' below a pasted logo and a merged title, then adds a filter, an autoformat and a record count.
' LetraColumna turns a zero-based column index into Excel column letters.
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Drawing

Public Class aExcel
    Public Count As Integer
    ''' <summary>
    ''' A single progress form shared by every Export call on this instance; ExportDataset closes it
    ''' once all tables are written.
    ''' </summary>
    Dim frmBarra As ExcProgreso = New ExcProgreso
    Public Titulo As String = ""
    Public excelApp As Excel.Application
    Function ExportDataset(ByVal Ds As DataSet)
        'Para las cadenas de caracteres que llegan con números, se tiene 
        ' que modificar la propiedad numberformat a text: ws.Columns(String.Concat(letra, ":", letra), System.Type.Missing).NumberFormat = "@"
        Dim intColumnas, intFilas, intRenglones As Integer
        Dim blnValida As Boolean
        Dim varTexto As String
        Dim intDatos(), intCountCol As Integer
        Dim rdataReader As SqlClient.SqlDataReader
        Dim intCuentaCampos As Integer
        Dim intCountFila As Integer
        Dim letra As String
        Dim intCampo As Integer = 1 'En que campo comienza
        Dim intCuentaHoja As Integer = 1
        Dim xlWorkBook As Excel.Workbook
        Dim xlWorkSheet As Excel.Worksheet
        Dim miDtTable As DataTable
        Dim swrEscribe As TextWriter
        Dim strLinea As String
        Try
            ' The thread culture becomes es-MX before any cell is written, so it governs how dates
            ' and numbers are converted. The method never sets it back.
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("es-MX")
            excelApp = New Excel.ApplicationClass
            ' xlWBATWorksheet creates a workbook with exactly one sheet, and that sheet receives
            ' the first table.
            xlWorkBook = excelApp.Workbooks.Add(Excel.XlWBATemplate.xlWBATWorksheet)
        Catch ex As Exception
            MessageBox.Show("aExcel; ExportDataset: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        xlWorkSheet = xlWorkBook.Worksheets(intCuentaHoja)


        ' Each table after the first gets a new sheet inserted after the previous one, which keeps
        ' the sheet order the same as the table order.
        For Each miDtTable In Ds.Tables
            If intCuentaHoja > 1 Then
                xlWorkSheet = xlWorkBook.Worksheets.Add(, xlWorkSheet)
            End If
            Export(miDtTable, xlWorkSheet)
            intCuentaHoja = intCuentaHoja + 1
        Next
        MessageBox.Show("Exportación completa", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        frmBarra.Close()
        ' Only the first sheet is selected and autofitted once the export ends.
        excelApp.Sheets(1).Select()
        excelApp.Sheets(1).Columns.AutoFit()
        excelApp.Visible = True
        xlWorkSheet.Cells(1, 1).select()
        Dim aud As New ClassMyUtils
        Dim elta As String = "Exporta a Excel " & Titulo
        aud.RT_Auditoria(clsVaribles.varUsuario, 118, 1, elta)
    End Function

    Private Function Export(ByVal Tbl As DataTable, ByVal ws As Excel.Worksheet)
        ' Variables que utilizaremos en la exportación
        Dim Letra As String


        Dim row As DataRow
        Dim d, dma As Excel.Range
        Dim cht As Excel.Chart
        Dim n As Integer
        Dim cont2 As Integer

        Dim col, ren As Integer
        Dim Fila As Integer = 1
        Dim Columna As Integer = 1
        Count = Tbl.Rows.Count
        frmBarra.pbrAvance.Maximum = Count

        ' The first sheet is named ZENLERIO and later ones add their index, e.g. ZENLERIO2 for the
        ' second.
        ws.Name = If(ws.Index = 1, "ZENLERIO", "ZENLERIO" & ws.Index.ToString)

        ' Color el primer elemento de la hoja
        ws.Cells(Fila, 1) = Titulo
        d = ws.Cells(Fila, 1)
        d.Font.Bold = True
        ' The title goes in row 1 and row 2 stays blank, so the headers land in row 3.
        Fila = Fila + 2


        ' Agregamos los títulos de las hojas

        For Col = 0 To Tbl.Columns.Count - 1
            ws.Cells(Fila, Columna) = Tbl.Columns(Col).Caption
            ' String columns get the text format "@" so Excel keeps their values as typed text
            ' instead of converting them.
            If Tbl.Columns(Col).DataType.ToString.ToUpper = "SYSTEM.STRING" Then
                ' The column letter comes from character code 65 + Col. For example, Col 27 gives
                ' n = 92, which falls in 91 to 116, so the letter is "A" & Chr(66), i.e. "AB". The
                ' cases reach up to n = 194, which is "DZ".
                n = 65 + Col
                Select Case n
                    Case 65 To 90
                        letra = Chr(n).ToString
                    Case 91 To 116
                        letra = "A" & Chr(n - 26).ToString
                    Case 117 To 142
                        letra = "B" & Chr(n - 52).ToString
                    Case 143 To 168
                        letra = "C" & Chr(n - 78).ToString
                   Case 169 To 194
                        letra = "D" & Chr(n - 104).ToString
                End Select
                ws.Columns(String.Concat(letra, ":", letra), System.Type.Missing).Select()
                ws.Columns(String.Concat(letra, ":", letra), System.Type.Missing).NumberFormat = "@"
            End If
            Columna = Columna + 1
        Next

        'Ahora creamos las columnas 
        n = Columna - 1
        ' Header cells in row 3, from column 1 to the last column written, are made bold and given
        ' a thin border.
        For Col = 1 To n
            d = ws.Cells(Fila, Col)
            d.Font.Bold = True
            d.Cells.BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, )
        Next
        Fila = Fila + 1
        Columna = 1
        Dim contador As Integer = 1
        ' Exportação e atribuição dos Dados
        Try
            frmBarra.pbExportCancel = False
            frmBarra.Show()
            For Each row In Tbl.Rows
                For Col = 0 To Tbl.Columns.Count - 1
                    ' Strings that parse as dates and contain "/" or "-" are written as DateTime
                    ' so that Excel stores a real date. TimeSpan values are written as their
                    ' string form.
                    If IsDate(row(Col)) And row(Col).GetType.ToString.ToUpper = "SYSTEM.STRING" And (row(Col).ToString.Contains("/") Or row(Col).ToString.Contains("-")) Then
                        ws.Cells(Fila, Columna) = DateTime.Parse(row(Col))
                    ElseIf row(Col).GetType.ToString.ToUpper = "SYSTEM.TIMESPAN" Then
                        ws.Cells(Fila, Columna) = row(Col).ToString
                    Else
                        ws.Cells(Fila, Columna) = row(Col)


                    End If
                    ' Any value whose text begins with "01/01/1900" is overwritten with that
                    ' literal text.
                    If Left(row(Col).ToString, 10) = "01/01/1900" Then
                        ws.Cells(Fila, Columna) = "01/01/1900"
                    End If
                    Columna = Columna + 1
                Next
                Columna = 1
                Fila = Fila + 1
                frmBarra.pbrAvance.Value += 1
                ' The percentage is rows done over Count; for example, row 50 of 200 shows 25 %.
                frmBarra.Text = String.Concat("Exportando a Excel:  ", CInt((contador * 100) / Count), " %")
                contador = contador + 1
                ' The check runs on the sheet row Fila, not on the data row count. Fila is 4
                ' before the first row, so the first check comes after the 96th row. DoEvents lets
                ' the progress form repaint and set pbExportCancel. Answering Yes ends this table,
                ' and No clears the flag and continues.
                If Fila Mod 100 = 0 Then
                    System.Windows.Forms.Application.DoEvents()

                    If frmBarra.pbExportCancel Then

                        If MessageBox.Show("¿Desea cancelar la exportación?", "Zenlerio", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            Exit For
                        Else
                            frmBarra.pbExportCancel = False
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' A failure ends only the current table. ExportDataset then goes on with the next one.
            MessageBox.Show("Hubo un problema en la exportación " & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Function

    ''' <summary>
    ''' Only Tables(0) is exported. A DataSet with no tables ends the method with a message before
    ''' any workbook is added.
    ''' </summary>
    Public Sub ExcelExport(ByVal Ds As DataSet, ByVal lstitulo As String)
        Dim xlsApp As Excel.Application
        Dim DsComplejo As clsComplejo
        Dim varPath, vTexto, logo As String
        Dim xlWorkBook As Excel.Workbook
        Dim xlWorkSheet As Excel.Worksheet
        Dim band As Boolean
        Dim vTitulo As String
        ' The culture is captured before anything changes, so the Finally block restores it even
        ' when an error occurs.
        Dim culturaPrevia = Threading.Thread.CurrentThread.CurrentCulture
        Try
            xlsApp = New Excel.ApplicationClass
            DsComplejo = New clsComplejo
            DsComplejo.ds = Ds
            If DsComplejo.ds.Tables.Count = 0 Then
                MsgBox("Se ha realizado la búsqueda y no hay registros para mostrar. Revise su perfil, posiblemente no tenga acceso a ellos", MsgBoxStyle.Information)
                Exit Sub
            End If
            xlsApp = New Excel.ApplicationClass
            xlsApp.Visible = True
            '_______________________________________________________________
            Dim culture = Threading.Thread.CurrentThread.CurrentCulture
            'esto es lo raro
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            '__________________________________________________________________
            xlWorkBook = xlsApp.Workbooks.Add(Type.Missing)
            xlWorkSheet = xlWorkBook.Worksheets(1)
            xlWorkSheet.Visible = Excel.XlSheetVisibility.xlSheetVisible
            xlWorkSheet.Activate()

            ' The logo is expected as logo1.jpg in the executable's folder. If it is missing,
            ' Image.FromFile throws and the Catch reports the error.
            varPath = System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName
            'Eliminamos el nombre del ejecutable de la ruta 
            vTexto = Path.GetDirectoryName(varPath)

            logo = Path.Combine(vTexto, "logo1.jpg")

            Dim ms = New MemoryStream()
            Dim bmp = Image.FromFile(logo)

            ' Copying the image into a memory stream lets the file-backed image be disposed while
            ' the Bitmap rebuilt from the stream stays usable.
            bmp.Save(ms, bmp.RawFormat)
            bmp.Dispose()
            Dim arrImage() As Byte = ms.GetBuffer()
            ms.Position = 0
            Dim bm As Bitmap = Bitmap.FromStream(ms)
            ' The logo goes through the clipboard, replacing its contents, and is pasted at A1.
            System.Windows.Forms.Clipboard.SetDataObject(bm)
            Dim vas As Excel.Range = xlWorkSheet.Range(xlWorkSheet.Cells(1, 1), xlWorkSheet.Cells(1, 1))
            vas.Select()
            xlWorkSheet.Paste()
            Dim columnas = DsComplejo.ds.Tables(0).Columns.Count
            Dim cell As String
            ' LetraColumna(columnas) is one column past the last data column. With 3 columns the range
            ' is "A1:D1".
            xlWorkSheet.Range("A1:" + LetraColumna(columnas) + "1").Merge()
            xlWorkSheet.Range("A1:" + LetraColumna(columnas) + "1").Value = lstitulo 'Nombre de la compañía
            xlWorkSheet.Range("A1:" + LetraColumna(columnas) + "1").Font.Bold = True
            xlWorkSheet.Range("A1:" + LetraColumna(columnas) + "1").Font.Size = 15
            ' -4108 is Excel's xlCenter value, which centers the title across the merged range.
            xlWorkSheet.Range("A1:" + LetraColumna(columnas) + "1").HorizontalAlignment = -4108
            ' Row 2 is always merged across A to G, whatever the column count, and left empty.
            xlWorkSheet.Range("A2:g2").Merge()
            xlWorkSheet.Range("A2:g2").Value = ""
            xlWorkSheet.Range("A2:g2").Font.Italic = True
            xlWorkSheet.Range("A2:g2").Font.Size = 13
            '________________________________________________________________
            Dim ind = 65
            Dim headers As String
            ' Headers go in row 4. Because ind starts at 65, ind - 65 is the zero-based column
            ' index, so column 0 maps to "A". Each header column is autofitted as it is written.
            For columns = 0 To columnas - 1
                headers = DsComplejo.ds.Tables(0).Columns(columns).Caption
                With xlWorkSheet.Range(LetraColumna(ind - 65) & "4")
                    .Value = headers
                    .EntireColumn.AutoFit()
                End With
                ind = ind + 1
            Next
            Dim renglon = 6
            Dim col = 6
            vTexto = ""
            Dim intCtlDatos As Integer
            Dim FilRecibi As SqlClient.SqlDataReader
            Dim Swap As Object
            Dim j As Integer
            Dim v As Integer
            Dim parcial, temporal As String
            ' Data starts at row 6, leaving row 5 blank. Null cells get an empty value. The value
            ' written through Cells is then overwritten inside the With block. Numbers use format
            ' "0", which displays them without decimals. Dates become short-date text in the en-US
            ' culture. Any other text gets a leading space, so "ABC" is stored as " ABC".
            For intFila = 0 To DsComplejo.ds.Tables(0).Rows.Count - 1
                ind = 65
                For columns = 0 To columnas - 1
                    If IsDBNull(DsComplejo.ds.Tables(0).Rows(intFila).Item(columns)) Then
                        With xlWorkSheet.Range(LetraColumna(ind - 65) + renglon.ToString)
                            .Value = ""
                        End With
                    Else
                        xlWorkSheet.Cells(renglon, LetraColumna(ind - 65)) = DsComplejo.ds.Tables(0).Rows(intFila).Item(columns)
                        With xlWorkSheet.Range(LetraColumna(ind - 65) + renglon.ToString)
                            If IsNumeric(DsComplejo.ds.Tables(0).Rows(intFila).Item(columns)) Then
                                .Value = String.Format("{0:G}", DsComplejo.ds.Tables(0).Rows(intFila).Item(columns))
                                .NumberFormat = "0"
                            ElseIf IsDate(DsComplejo.ds.Tables(0).Rows(intFila).Item(columns)) Then
                                .Value = String.Format("{0:d}", DsComplejo.ds.Tables(0).Rows(intFila).Item(columns))
                            Else
                                .Value = " " + DsComplejo.ds.Tables(0).Rows(intFila).Item(columns).ToString
                            End If
                        End With
                    End If
                    ind = ind + 1
                Next
                renglon = renglon + 1
            Next
            ' After the loop, renglon is one past the last data row, and this step adds one more
            ' blank row. With 3 data rows in rows 6 to 8, the range is A4 to one column past the
            ' last, down to row 9, and the totals go in row 10.
            renglon = renglon + 1
            Dim cellRange As Excel.Range
            cellRange = xlWorkSheet.Range("A4:" + LetraColumna(columnas) + (renglon - 1).ToString, System.Type.Missing)
            cellRange.Select()
            cellRange.Columns.AutoFit()
            ' Only VisibleDropDown is given, so filter buttons appear without any criteria being
            ' applied.
            cellRange.AutoFilter(1, , Excel.XlAutoFilterOperator.xlAnd, , True)
            cellRange.AutoFormat(18, , , False, , , )

            ' The totals row is styled across columns A to Z, whatever the column count.
            cellRange = xlWorkSheet.Range("A" + renglon.ToString + ":z" + renglon.ToString, System.Type.Missing)
            cellRange.Select()
            cellRange.Font.Bold = True
            cellRange.Font.Italic = True
            xlWorkSheet.Cells(renglon, 1) = "Total de Registros "
            ' COUNTA counts non-empty cells in column A from row 6 through the empty row.
            xlWorkSheet.Cells(renglon, 3) = "=counta(A6:a" + (renglon - 1).ToString + ")"

            xlWorkSheet = Nothing
            xlWorkBook = Nothing
            Threading.Thread.CurrentThread.CurrentCulture = culture
        Catch ex As Exception
            MessageBox.Show("Problemas al exportar " & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' This restores the culture captured at entry, which also covers errors raised while
            ' en-US was active.
            Threading.Thread.CurrentThread.CurrentCulture = culturaPrevia
        End Try
    End Sub

    ''' <summary>
    ''' Converts a zero-based index to bijective base-26 letters. For example, index 27 gives n =
    ''' 28: (27 Mod 26) = 1 gives "B", then n = 27 \ 26 = 1 adds "A", producing "AB". Index 0 gives
    ''' "A" and index 25 gives "Z".
    ''' </summary>
    Private Function LetraColumna(ByVal indice As Integer) As String
        Dim s As String = ""
        Dim n As Integer = indice + 1
        Do While n > 0
            s = Chr(65 + ((n - 1) Mod 26)) & s
            n = (n - 1) \ 26
        Loop
        Return s
    End Function
End Class
