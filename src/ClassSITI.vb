' Builds the semicolon-delimited SITI text files for the inusuales, relevantes and preocupantes
' reports from the report tables. Each method reads row 0 of ParamRep for the institution and
' organism ids and the output folder. It builds a file name from a leading record-type digit, the
' six-digit institution id and the period, recreates that file, then fetches report rows through
' clsComplejo.fdtDataSet and writes one uppercased line per row. ArchivoInusuales and ArchivoPre
' share one row layout and numbering scheme, ReporteRelevantes writes a shorter monthly layout,
' and ReporteRelevantesFrac runs its own query per product. Most methods then set the alarm status
' of each written row through UPDATE statements; failures are shown in a message box and recorded
' with ClassMyUtils.RT_Auditoria.
Imports System.IO
Imports ADODB

''' <summary>
''' The class holds no fields, so every method is self-contained: each one creates its own
''' clsComplejo query objects and re-reads ParamRep, and the methods can be called in any order or
''' repeatedly without sharing state.
''' </summary>
Public Class ClassSITI
    ''' <summary>
    ''' Writes the inusuales file for the range fInicio to fFinal. Both dates go to the stored
    ''' procedure, and b24H becomes its third argument as 1 or 0. fFinal alone sets the file name
    ''' and the date column written on every line. On success the file sits in the ParamRep
    ''' rutainusuales folder, every written row has its alarm status set to 5 in both status tables,
    ''' and an audit record is stored.
    ''' </summary>
    Public Sub ArchivoInusuales(ByVal fInicio As Date, ByVal fFinal As Date, ByVal b24H As Boolean)

        ' sp_ReportesCNBV_INUSUALES

        Dim strSQL As String
        Dim operA As New clsComplejo
        Dim rsConsulta As ADODB.Recordset
        Dim drR, drT, drA As DataRow
        Dim dtR, dtT, dta As DataTable
        Dim varArchivo, varNombreArchivo As String
        Dim varArchivoTXT As String
        Dim oFile As FileStream
        Dim sw As StreamWriter
        Dim moper As New clsComplejo
        Dim ope As New ClassSITI
        Dim strLinea As String
        Dim cOper As New clsComplejo
        Dim cPatron As String
        Dim drTn As DataRow
        Dim varPlaza, varSucursal, varCanalesClientes, varCanales, varProductos As String
        Dim ut As New ClassMyUtils
        Dim varCuenta As String
        Dim op = New clsComplejo
        ' bm is True for an ordinary operation row and False for a related-person row; only True
        ' rows advance the report sequence number.
        Dim bm As Boolean = True
        ' Counts related-person rows under the current operation. It is reset to 0 by each
        ' operation row, so every operation starts its related list at 01.
        Dim i As Integer = 0
        ' Sequence number written in the third column of every line. Related-person rows reuse the
        ' number of the operation row that precedes them.
        Dim numRep24H As Long

        Try

            '---genera numero de oficio y fecha
            operA.fdtDataSet("SELECT * FROM ParamRep")

            ' Everything in this block depends on ParamRep having at least one row. Only row 0 is
            ' used, for idinstitucionFinanciera, idorganismointernacional and rutainusuales.
            If operA.ds.Tables(0).Rows.Count <> 0 Then
                drR = operA.ds.Tables(0).Rows(0)
                ' Hyphens are stripped before CLng, so an id stored as 12-345 becomes 12345 and is
                ' padded to 012345. With fFinal in a year ending 24, month 3, day 7, the name is
                ' 2012345240307.002. A non-numeric id makes CLng throw, and the outer Catch
                ' handles it.
                varArchivoTXT = "2" +
                                Format(CLng(drR("idinstitucionFinanciera").ToString.Replace("-", "")), "000000") +
                                Right(CStr(Year(fFinal)), 2) +
                                Format(Month(fFinal), "00") +
                                Format(DateAndTime.Day(fFinal), "00") +
                                ".002"

                ' The file name is joined to the configured folder with a backslash, so
                ' rutainusuales is expected to be a bare folder path.
                varNombreArchivo = operA.ds.Tables(0).Rows(0)("rutainusuales") + "\" + varArchivoTXT

                'todo este bloque de operaciones con archivos: crea el directorio, archivo, directorio y el streamwriter
                Try
                    'crea el directorio
                    If System.IO.Directory.Exists(operA.ds.Tables(0).Rows(0)("rutainusuales")) = False Then
                        ' CreateDirectory also creates any missing parent folders, so a deep
                        ' rutainusuales path works on the first run.
                        System.IO.Directory.CreateDirectory(operA.ds.Tables(0).Rows(0)("rutainusuales"))
                    End If
                    'si el archivo existe lo borro
                    If System.IO.File.Exists(varNombreArchivo) Then
                        ' The delete is needed because the FileStream below uses OpenOrCreate,
                        ' which does not truncate. Without it, a new report shorter than the
                        ' previous one would keep the old file's trailing bytes.
                        System.IO.File.Delete(varNombreArchivo)
                    End If
                    'crea el archivo
                    oFile = New FileStream(varNombreArchivo, FileMode.OpenOrCreate, FileAccess.Write)
                    sw = New StreamWriter(oFile)
                Catch ex As Exception
                    ' Any failure in creating the folder, deleting the old file or opening the
                    ' stream ends the method here. This happens before any query or status update
                    ' runs, and no audit record is written.
                    MsgBox("Hubo un problema al intentar crear el archivo " + varNombreArchivo + " verifique o cambie el subdirectorio en la opción de parametros.", MsgBoxStyle.Information, Application.ProductName)
                    Exit Sub
                End Try
                'fin del bloque de crear archivos 

                numRep24H = 1

                'aqui tengo un recordset de todos los productos.
                strSQL = "SELECT producto,idproducto FROM cat_PRODUCTO WHERE activo = 1 "
                operA = New clsComplejo
                ' The active-product list only decides whether the stored procedure is called at
                ' all. An empty catalogue leaves the file empty but still reaches the success
                ' message.
                operA.fdtDataSet(strSQL)

                If operA.ds.Tables(0).Rows.Count <> 0 Then
                    drA = operA.ds.Tables(0).Rows(0)  'me quedo con el primer producto
                    strSQL = ""
                    ' Builds the procedure call with quoted dates. The / in the pattern is the
                    ' current culture's date separator. With b24H True the call ends in ,1 and
                    ' with False in ,0.
                    strSQL = "sp_ReportesCNBV_INUSUALES '" + fInicio.ToString("yyyy/MM/dd") + "','" + fFinal.ToString("yyyy/MM/dd") + "'," + IIf(b24H, "1", "0")

                    moper = New clsComplejo
                    moper.fdtDataSet(strSQL)

                    'aqui aplica la logica para crear los renglones, my query and TXT here
                    If moper.ds.Tables(0).Rows.Count <> 0 Then
                        ' Numbering trace for rows arriving as operation, related, related,
                        ' operation: the sequence goes 1, 1, 1, 2 and i goes -, 1, 2, then resets.
                        ' If the very first row is related, it gets sequence 1 and the next
                        ' operation row gets 2.
                        numRep24H = 0
                        i = 0
                        For Each drT In moper.ds.Tables(0).Rows
                            ' A Boolean column converts to the text True. DBNull converts to an
                            ' empty string, so a null flag is treated as an ordinary operation
                            ' row.
                            If drT("B_ESPERSONAREL").ToString = "True" Then
                                bm = False

                                If numRep24H = 0 Then
                                    numRep24H = 1
                                End If
                            Else
                                i = 0
                                bm = True
                            End If

                            If bm Then
                                numRep24H = numRep24H + 1
                            End If

                            'insert the lines here
                            varArchivo = ""
                            strLinea = ""
                            ' Every line starts with the same five columns: record type 2, the
                            ' fFinal date as yyyyMMdd, the six-digit sequence, and the organism
                            ' and institution ids. Both ids are normalised the same way as in the
                            ' file name.
                            varArchivo = varArchivo + "2" + ";"
                            varArchivo = varArchivo + CStr(Year(fFinal)) + Format(Month(fFinal), "00") + Format(DateAndTime.Day(fFinal), "00") + ";"   'alertas correspondientes a las últimas 24 horas 
                            varArchivo = varArchivo + Format(numRep24H, "000000") + ";"
                            varArchivo = varArchivo + Format(CLng(drR("idorganismointernacional").ToString.Replace("-", "")), "000000") + ";"
                            varArchivo = varArchivo + Format(CLng(drR("idinstitucionfinanciera").ToString.Replace("-", "")), "000000") + ";"
                            strLinea = varArchivo

                            If drT("B_ESPERSONAREL").ToString = "True" Then
                                ' Related-person lines leave the whole operation and customer
                                ' block as a run of empty fields. Their consecutive number,
                                ' account, key and name fields therefore land after those
                                ' positions.
                                varArchivo = varArchivo + ";;;;;;;;;;;;;;;;;;;;;;;;;;;;"

                                i = i + 1
                                ' Format pads to two digits, so the third related person is
                                ' written as 03. A 100th would be written as 100, not cut off.
                                varArchivo = varArchivo + Format(i, "00") + ";"   ' número consecutivo de relevantes
                                varArchivo = varArchivo + drT("NOCUENTAREL").ToString + ";"  ' número
                                varArchivo = varArchivo + drT("CLAVECNBVREL").ToString + ";"  '  número
                                varArchivo = varArchivo + drT("NOMBREREL").ToString + ";"  ' Nombre
                                varArchivo = varArchivo + drT("PATERNOREL").ToString + ";"  ' Paterno
                                varArchivo = varArchivo + drT("MATERNOREL").ToString + ";" '' fin de operación con personas relevantes
                            Else
                                ' The plaza code is forced to eight digits, so 9010 becomes
                                ' 00009010. A null or non-numeric plaza makes CLng throw into the
                                ' outer Catch.
                                varArchivo = varArchivo + Format(CLng(drT("plaza")), "00000000") + ";"
                                varArchivo = varArchivo + drT("ALIAS") + ";"   ' cambio de nombreproducto a alias
                                ' The operation type and instrument are padded to two digits, so a
                                ' value of 1 is written as 01.
                                varArchivo = varArchivo + Format(drT("IDTIPOOPERACION"), "00") + ";"
                                varArchivo = varArchivo + Format(drT("instrumento"), "00") + ";"
                                varArchivo = varArchivo + drT("NOCUENTA") + ";"

                                'aqui validamos si es un evento 99 para tomar el monto@pesos.
                                If drT("idpatron") = 99 Then
                                    ' The pattern forces at least one integer digit, exactly two
                                    ' decimals and no group separators. For example, 1234.5 is
                                    ' written as 1234.50 and 0.5 as 0.50.
                                    varArchivo = varArchivo + Format(drT("montopesosF"), "#############0.00") + ";"
                                Else
                                    varArchivo = varArchivo + Format(drT("monto"), "#############0.00") + ";"
                                End If

                                varArchivo = varArchivo + drT("idmoneda") + ";"

                                ' The operation date and the detection date are each written as
                                ' yyyyMMdd with zero padding, so month 3 day 7 yields 0307 after
                                ' the year.
                                varArchivo = varArchivo + Format(Year(drT("fecha")), "0000") + Format(Month(drT("fecha")), "00") + Format(DateAndTime.Day(drT("fecha")), "00") + ";"
                                varArchivo = varArchivo + Format(Year(drT("fechadeteccion")), "0000") + Format(Month(drT("fechadeteccion")), "00") + Format(DateAndTime.Day(drT("fechadeteccion")), "00") + ";"
                                varArchivo = varArchivo + drT("nacionalidad") + ";"  ' el pais
                                ' Rows whose tipopersona is 2 or 4 get person type 1; any other
                                ' value gets 2. The same test picks the name layout below.
                                If drT("tipopersona") <> 2 And drT("tipopersona") <> 4 Then
                                    varArchivo = varArchivo + "2" + ";"
                                Else
                                    varArchivo = varArchivo + "1" + ";"
                                End If

                                ' Type-2 rows put the whole name in the first of four name
                                ' columns. Rows of type 2 or 4 leave that column empty and put
                                ' given name, paternal and maternal surname in the next three.
                                If drT("tipopersona") <> 2 And drT("tipopersona") <> 4 Then
                                    varArchivo = varArchivo + drT("NOMBREORAZONS") + ";"  'Nombre persona moral 
                                    varArchivo = varArchivo + ";"  'apellido paterno
                                    varArchivo = varArchivo + ";"  'apellido materno
                                    varArchivo = varArchivo + ";"  'sexo
                                Else
                                    varArchivo = varArchivo + ";"
                                    varArchivo = varArchivo + Trim(drT("NOMBREORAZONS").ToString) + ";"
                                    varArchivo = varArchivo + Trim(drT("APaterno").ToString) + ";"
                                    varArchivo = varArchivo + Trim(drT("AMaterno").ToString) + ";"
                                End If


                                varArchivo = varArchivo + drT("rfc") + ";"
                                ' A null CURP becomes an empty field instead of failing the
                                ' concatenation.
                                varArchivo = varArchivo + IIf(IsDBNull(drT("curp")), "", drT("curp")) + ";"
                                ' A null birth date leaves the field empty; otherwise
                                ' clsComplejo.ObtenFecha formats it with the given pattern and the
                                ' result is trimmed.
                                If IsDBNull(drT("fnacimiento")) Then
                                    varArchivo = varArchivo + ";"
                                Else
                                    varArchivo = varArchivo + operA.ObtenFecha(drT("fnacimiento"), "yyyymmdd").ToString.Trim + ";"
                                End If

                                ' Street, exterior number, interior number and postal code are
                                ' joined by single spaces, and empty parts keep their spaces. For
                                ' example, A, 10, empty and 5 give A 10  5 with two spaces in the
                                ' middle.
                                varArchivo = varArchivo + drT("CALLE").ToString.Trim + " " +
                                             IIf(drT("NUMEROEXT").ToString.Length > 0, drT("NUMEROEXT").ToString, "") + " " +
                                             IIf(drT("NUMEROINT").ToString.Length > 0, drT("NUMEROINT").ToString, "") + " " +
                                             IIf(drT("CP").ToString.Length > 0, drT("CP").ToString, "") + ";"
                                ' A blank or whitespace-only colonia is written as 0, not as an
                                ' empty field.
                                If drT("colonia").ToString.Trim = "" Then
                                    varArchivo = varArchivo + "0" + ";"  'se tomará 0 (cero) cuando no se tenga la colonia
                                Else
                                    varArchivo = varArchivo + drT("colonia").ToString.Trim + ";"
                                End If
                                varArchivo = varArchivo + Format(CLng(drT("PLAZACLI")), "00000000") + ";"
                                varArchivo = varArchivo + drT("telefono") + ";"
                                varArchivo = varArchivo + drT("IDACTIVIDADECONOMICA") + ";"

                                ' Fixed filler after the customer block: five empty fields, the
                                ' literal 00, then six more empty fields. This keeps the note and
                                ' reason at the end of the line.
                                varArchivo = varArchivo + ";" + ";" + ";" ''apoderados 
                                varArchivo = varArchivo + ";" + ";"
                                varArchivo = varArchivo + "00" + ";" ''fecha pep cuando esta en listas
                                varArchivo = varArchivo + ";" ''fecha reporte de opinión
                                varArchivo = varArchivo + ";" ''Hechos y motivos reporte de opinión
                                varArchivo = varArchivo + ";" ''comentarios 
                                varArchivo = varArchivo + ";" ''importancia relativa
                                varArchivo = varArchivo + ";" ''involucrados 
                                varArchivo = varArchivo + ";" ''incremento o disminución 

                                'colocamos las notas
                                If drT("nota") <> "" Then
                                    varArchivo = varArchivo + drT("nota").replace(";", " ") + ";"
                                Else
                                    varArchivo = varArchivo + ";"
                                End If

                                ' The reason is the last field and gets no trailing separator. A
                                ' null or empty reason leaves the line ending with the note's
                                ' semicolon.
                                If Not IsDBNull(drT("razon")) Then
                                    If drT("razon") <> "" Then
                                        varArchivo = varArchivo + drT("razon").replace(";", " ")
                                    Else
                                        varArchivo = varArchivo & ""
                                    End If
                                Else
                                    varArchivo = varArchivo & ""
                                End If
                            End If

                            ' The entire line is uppercased, names and notes included, and
                            ' WriteLine adds the line terminator.
                            sw.WriteLine(varArchivo.ToUpper())  'la linea no tiene vueltas de carro en el String
                            'actualizamos el status de la transacción de interes:
                            cOper = New clsComplejo
                            cPatron = ""
                            ' The four key values are trimmed and concatenated without quotes, so
                            ' they must be numeric text for the statement to parse. For example,
                            ' 15, 99, 2 and 3 give where idtransaccion = 15 and idpatron = 99 and
                            ' idtipoalarma = 2 and idproducto = 3.
                            cPatron = "UPDATE transaccionreporte SET idestatusalarma = 5 where idtransaccion = " + drT("idtransaccion").ToString.Trim +
                                      " and idpatron = " + drT("idpatron").ToString.Trim +
                                      " and idtipoalarma = " + drT("IDTIPOALARMA").ToString.Trim +
                                      " and idproducto = " + drT("idproducto").ToString.Trim
                            cOper.sbInserta(cPatron)

                            'actualizamos el status de la transacción no transacciones de interes:
                            cPatron = "UPDATE OperacionesSinTran SET idestatustransaccion = 5 where idSinTransaccion = " + drT("idtransaccion").ToString.Trim +
                                      " and idpatron = " + drT("idpatron").ToString.Trim +
                                      " and idalarma = " + drT("IDTIPOALARMA").ToString.Trim +
                                      " and idproducto = " + drT("idproducto").ToString.Trim
                            ' The updates run per row right after each line is written, so a
                            ' failure partway through leaves the earlier rows already marked.
                            cOper.sbInserta(cPatron)

                        Next
                    End If  ' si no hay movimientos para productos que se van actualizando
                End If


            End If

            ' Closing the writer flushes the buffered lines and closes the FileStream beneath it;
            ' the file is complete only after this call.
            sw.Close()
            MsgBox("El archivo " + varNombreArchivo + " se creó satisfactoriamente. ", MsgBoxStyle.Information, Application.ProductName)
            Dim varDescripcion As String
            varDescripcion = "Reporte de inusuales SITI, periodo del " & fInicio.Date & " al " & fFinal.Date
            ' The audit entry records the current user from clsVaribles.varUsuario and the two
            ' period dates.
            ut.RT_Auditoria(clsVaribles.varUsuario, 116, 1, varDescripcion)
        Catch ex As Exception
            ' The error is both shown and written to the audit log with the exception text. Rows
            ' updated before the failure stay updated.
            MessageBox.Show("Error en la generación del reporte inusuales " + ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dim ClaseUtileria As New ClassMyUtils
            ClaseUtileria.RT_Auditoria(clsVaribles.varUsuario, 116, 1, "Inusuales: error al generar reporte " + ex.Message)

            ' The writer is closed only when the output path exists, which releases the partly
            ' written file.
            If System.IO.File.Exists(varNombreArchivo) Then
                sw.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Returns ValorReemplazo when ValorOriginal is DBNull and the original value otherwise. The
    ''' untyped parameters and result let it pass any column value through unchanged.
    ''' </summary>
    Public Function Reemplaza_DBNULL(ByVal ValorOriginal, ByVal ValorReemplazo)
        If IsDBNull(ValorOriginal) Then
            Reemplaza_DBNULL = ValorReemplazo
        Else
            Reemplaza_DBNULL = ValorOriginal
        End If
    End Function


    ''' <summary>
    ''' Writes the monthly relevantes file for fInicio to fFinal into the ParamRep rutarelevantes
    ''' folder. Each row from sp_ReportesCNBV_Relevantes gets one line and its transaccionreporte
    ''' alarm status is set to 5. Success is confirmed with a message and an audit record.
    ''' </summary>
    Public Sub ReporteRelevantes(ByVal fInicio As Date, ByVal fFinal As Date)

        Dim moper As New clsComplejo

        ' agregar parámetro fechas
        Dim strSQL As String
        Dim nomArchivo As String = Nothing
        Dim W_book As Stream = Nothing
        Dim w_sheet As StreamWriter = Nothing
        Dim varArchivo As String = Nothing
        Dim f1 As String
        Dim f2 As String
        Dim fecha As String = ""
        Dim strMes As String = ""
        Dim operA As New clsComplejo
        Dim rsConsulta As ADODB.Recordset
        Dim varNombreArchivo As String
        Dim varArchivoTxt As String
        Dim drR As DataRow
        Dim dtR As DataTable
        Dim varFecha As String
        Dim varP_cat_pais As String
        Dim drT As DataRow
        Dim numProc As Long
        Dim ClaseUtileria As New ClassMyUtils
        Dim dtn As DataTable
        Dim drn As DataRow
        Dim cOper As New clsComplejo
        Dim strLinea As String
        Dim cPatron As String

        Try

            '  aqui los datos correspondientes a los reportes de inusuales, relevantes y preocupantes dada la institución financiera

            operA.fdtDataSet("SELECT * FROM ParamRep")

            If operA.ds.Tables(0).Rows.Count <> 0 Then
                drR = operA.ds.Tables(0).Rows(0)
                ' The period part is only yyMM, so a run for month 4 of a year ending 24 with
                ' institution 012345 produces 1012345 followed by 2404 and .002. Two runs in the
                ' same month overwrite each other.
                varArchivoTxt = "1" +
                               Format(CLng(operA.ds.Tables(0).Rows(0)("IdInstitucionFinanciera").ToString.Replace("-", "")), "000000") + Format(fFinal, "yyMM") +
                               ".002"

                varNombreArchivo = operA.ds.Tables(0).Rows(0)("rutarelevantes") + "\" + varArchivoTxt
                varFecha = operA.ObtenFecha(fFinal, "YYMM")

                'todo este bloque de operaciones con archivos: crea el directorio, archivo, directorio y el streamwriter
                Try
                    'crea el directorio
                    If System.IO.Directory.Exists(operA.ds.Tables(0).Rows(0)("rutarelevantes")) = False Then
                        ' The folder is created when missing, and any old file for the same month
                        ' is deleted before File.Create opens a fresh one.
                        System.IO.Directory.CreateDirectory(operA.ds.Tables(0).Rows(0)("rutarelevantes"))
                    End If
                    'si el archivo existe lo borro
                    If System.IO.File.Exists(varNombreArchivo) Then
                        System.IO.File.Delete(varNombreArchivo)
                    End If
                    'crea el archivo
                    W_book = File.Create(varNombreArchivo)
                Catch ex As Exception
                    ' A failure here returns before the writer is built, so no query, update or
                    ' audit happens.
                    MsgBox("Hubo un problema al intentar crear el archivo " + varNombreArchivo + " verifique o cambie el subdirectorio en la opción de parametros.", MsgBoxStyle.Information, Application.ProductName)
                    Exit Sub
                End Try
                'fin del bloque de crear archivos 
            End If

            ' This writer uses Encoding.Default, while the StreamWriter(FileStream) form used by
            ' ArchivoInusuales and ArchivoPre writes UTF-8. The character encoding of the files
            ' therefore differs between report types.
            w_sheet = New StreamWriter(W_book, System.Text.Encoding.Default)

            drT = operA.ds.Tables(0).Rows(0)

            strSQL = ""
            ' Only the two dates are passed; this procedure takes no 24-hour flag.
            strSQL = "sp_ReportesCNBV_Relevantes '" + fInicio.ToString("yyyy/MM/dd") + "','" + fFinal.ToString("yyyy/MM/dd") + "'"

            'aqui aplica la logica para crear los renglones, my query and TXT here
            moper = New clsComplejo
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            moper.fdtDataSet(strSQL)

            If moper.ds.Tables(0).Rows.Count <> 0 Then
                ' The sequence starts at 1 and is increased after each line, so the third row
                ' carries 000003. Unlike the inusuales numbering, every row gets its own number.
                numProc = 1
                For Each drn In moper.ds.Tables(0).Rows
                    'insert the lines here
                    strLinea = ""
                    strLinea = strLinea + "1" + ";"
                    ' The second column is the fFinal period as yyyyMM, with no day.
                    strLinea = strLinea + CStr(Year(fFinal)) + Format(Month(fFinal), "00") + ";"   'alertas correspondientes a las últimas 24 horas 
                    strLinea = strLinea + Format(numProc, "000000") + ";" ' & secuencial del informe por cada periodo que reporta 
                    strLinea = strLinea + Format(CLng(drR("idorganismointernacional").ToString.Replace("-", "")), "000000") + ";" ' id organismointernacional
                    strLinea = strLinea + Format(CLng(drR("idinstitucionfinanciera").ToString.Replace("-", "")), "000000") + ";" ' institución financiera, dato tomado de parametros para reportes  
                    ' The operation columns match ArchivoInusuales, with the plaza padded to eight
                    ' digits and the 99 pattern choosing montopesosF.
                    strLinea = strLinea + Format(CLng(drn("plaza")), "00000000") + ";" 'plaza o estado
                    strLinea = strLinea + drn("ALIAS") + ";" ' nombre del producto
                    strLinea = strLinea + Format(drn("IDTIPOOPERACION"), "00") + ";" ' tipo de operación producto 
                    strLinea = strLinea + Format(drn("instrumento"), "00") + ";" ' tipo de instrumento monetario  
                    strLinea = strLinea + drn("NOCUENTA") + ";" ' folio núemero de la ciuenta del producto 

                    'aqui validamos si es un evento 99 para tomar el monto@pesos.
                    If drn("idpatron") = 99 Then
                        strLinea = strLinea + Format(drn("montopesosF"), "#############0.00") + ";"
                    Else
                        strLinea = strLinea + Format(drn("monto"), "#############0.00") + ";" ' monto en la operación 
                    End If


                    strLinea = strLinea + drn("idmoneda") + ";" ' tipo de moneda usada para operación 

                    strLinea = strLinea + Format(Year(drn("fecha")), "0000") + Format(Month(drn("fecha")), "00") + Format(DateAndTime.Day(drn("fecha")), "00") + ";" ' fecha de la operación 
                    ' An empty field stands where the inusuales layout writes the detection date,
                    ' keeping the nationality and customer columns in the same positions.
                    strLinea = strLinea + ";"
                    strLinea = strLinea + drn("nacionalidad") + ";"  ' el pais
                    ' Tipopersona 2 or 4 selects person type 1 and the split-name layout; any
                    ' other value selects type 2 with the full name in the first column.
                    If drn("tipopersona") <> 2 And drn("tipopersona") <> 4 Then
                        strLinea = strLinea + "2" + ";"
                    Else
                        strLinea = strLinea + "1" + ";"
                    End If

                    If drn("tipopersona") <> 2 And drn("tipopersona") <> 4 Then
                        strLinea = strLinea + drn("NOMBREORAZONS") + ";"  'Nombre persona moral 
                        strLinea = strLinea + ";"  'apellido paterno
                        strLinea = strLinea + ";"  'apellido materno
                        strLinea = strLinea + ";"  'sexo
                    Else
                        strLinea = strLinea + ";"
                        strLinea = strLinea + Trim(drn("NOMBREORAZONS").ToString) + ";"
                        strLinea = strLinea + Trim(drn("APaterno").ToString) + ";"
                        strLinea = strLinea + Trim(drn("AMaterno").ToString) + ";"
                    End If

                    strLinea = strLinea + drn("rfc") + ";" ' Registro federal de contribuyentes 
                    strLinea = strLinea + IIf(IsDBNull(drn("curp")), "", drn("curp")) + ";" ' clave única de registro de población 
                    If IsDBNull(drn("fnacimiento")) Then
                        strLinea = strLinea + ";" ' fecha de nacimiento o constitución 
                    Else
                        strLinea = strLinea + operA.ObtenFecha(drn("fnacimiento"), "yyyymmdd").ToString.Trim + ";" ' fecha de nacimiento o constitución 
                    End If
                    ' The address is composed exactly as in ArchivoInusuales, with empty parts
                    ' still separated by spaces.
                    strLinea = strLinea + drn("CALLE").ToString.Trim + " " +
                                                 IIf(drn("NUMEROEXT").ToString.Length > 0, drn("NUMEROEXT").ToString, "") + " " +
                                                 IIf(drn("NUMEROINT").ToString.Length > 0, drn("NUMEROINT").ToString, "") + " " +
                                                 IIf(drn("CP").ToString.Length > 0, drn("CP").ToString, "") + ";" ' dirección del cliente 

                    ' A blank colonia is written as 0.
                    If drn("colonia").ToString.Trim = "" Then
                        strLinea = strLinea + "0" + ";"  'se tomará 0 (cero) cuando no se tenga la colonia
                    Else
                        strLinea = strLinea + drn("colonia").ToString.Trim + ";" ' colonia del cliente 
                    End If

                    strLinea = strLinea + Format(CLng(drn("PLAZACLI")), "00000000") + ";" ' plaza del cliente 
                    strLinea = strLinea + drn("telefono") + ";" ' telefono del cliente 
                    strLinea = strLinea + drn("IDACTIVIDADECONOMICA") + ";" ' actividad económica

                    ' The line closes with twelve empty fields. There is no 00 filler and no note
                    ' or reason, so every line ends with a semicolon.
                    strLinea = strLinea + ";" + ";" + ";"
                    strLinea = strLinea + ";" + ";"
                    strLinea = strLinea + ";"
                    strLinea = strLinea + ";"
                    strLinea = strLinea + ";"
                    strLinea = strLinea + ";"
                    strLinea = strLinea + ";"
                    strLinea = strLinea + ";"
                    strLinea = strLinea + ";"

                    strLinea = strLinea
                    ' Each line is uppercased before being written, and the sequence advances only
                    ' after a successful write.
                    w_sheet.WriteLine(strLinea.ToUpper())  ' Write Sepimport Line
                    numProc = numProc + 1
                    ''actualiza alarmas
                    Dim cPatron2 As String
                    cPatron2 = ""
                    ' Only transaccionreporte is updated here; this report does not touch
                    ' OperacionesSinTran. A new clsComplejo is created for each row's update.
                    cPatron2 = "UPDATE transaccionreporte SET idestatusalarma = 5 where idtransaccion = " + drn("idtransaccion").ToString.Trim +
                              " and idpatron = " + drn("idpatron").ToString.Trim +
                              " and idtipoalarma = " + drn("IDTIPOALARMA").ToString.Trim +
                              " and idproducto = " + drn("idproducto").ToString.Trim
                    Dim coper2 As New clsComplejo
                    coper2.sbInserta(cPatron2)

                Next
            End If

            ' Closing the writer also closes W_book, which completes the file before the success
            ' message.
            w_sheet.Close()
            MsgBox("El archivo " + varNombreArchivo + " se creó satisfactoriamente ", MsgBoxStyle.Information, Application.ProductName)
            Dim varDescripcion As String
            varDescripcion = "Reporte de relevantes SITI, periodo del " & fInicio.Date & " al " & fFinal.Date
            ClaseUtileria.RT_Auditoria(clsVaribles.varUsuario, 116, 1, varDescripcion)

        Catch ex As Exception
            ' The exception text is shown and audited. Lines and status updates made before the
            ' failure remain.
            MessageBox.Show("Error en la generación del reporte relevantes " + ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dim ClaseUtileriaError As New ClassMyUtils
            ClaseUtileriaError.RT_Auditoria(clsVaribles.varUsuario, 116, 1, "Relevantes: error al generar reporte " + ex.Message)

            ' The writer is closed only when the output file exists, releasing the partial file.
            If System.IO.File.Exists(varNombreArchivo) Then
                w_sheet.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Builds a relevantes file dated to the day from its own per-product query instead of a stored
    ''' procedure. The file goes to the rutainusuales folder, and the method writes neither status
    ''' updates nor a success message or audit record.
    ''' </summary>
    Public Sub ReporteRelevantesFrac(ByVal fInicio As Date, ByVal fFinal As Date)

        ' agregar parámetro fechas
        Dim strSQL As String
        Dim nomArchivo As String = Nothing
        Dim W_book As Stream = Nothing
        Dim w_sheet As StreamWriter = Nothing
        Dim varArchivo As String = Nothing
        Dim f1 As String
        Dim f2 As String
        Dim fecha As String = ""
        Dim strMes As String = ""
        Dim operA As New clsComplejo
        Dim rsConsulta As ADODB.Recordset
        Dim varNombreArchivo As String
        Dim varArchivoTxt As String
        Dim drR As DataRow
        Dim dtR As DataTable
        Dim varFecha As String
        Dim varP_cat_pais As String
        Dim drT As DataRow
        Dim numProc As Long

        Try

            '  aqui los datos correspondientes a los reportes de inusuales, relevantes y preocupantes dada la institución financiera

            operA.fdtDataSet("SELECT * FROM ParamRep")

            If operA.ds.Tables(0).Rows.Count <> 0 Then
                drR = operA.ds.Tables(0).Rows(0)
                ' This method reads id_institucionfin rather than idinstitucionFinanciera and pads
                ' it with PadLeft. 123 becomes 000123, and a longer id is kept whole. With a date
                ' in month 3, day 7 of a year ending 24, the name ends in 240307.002.
                varArchivoTxt = "1" + operA.ds.Tables(0).Rows(0)("id_institucionfin").ToString.PadLeft(6, "0") + Format(fFinal, "yyMMdd") + ".002"
                varNombreArchivo = operA.ds.Tables(0).Rows(0)("rutainusuales") + "\" + varArchivoTxt

                ' There is no separate guard around folder and file creation, so any failure here
                ' goes straight to the outer Catch.
                If System.IO.Directory.Exists(operA.ds.Tables(0).Rows(0)("rutainusuales")) = False Then
                    System.IO.Directory.CreateDirectory(operA.ds.Tables(0).Rows(0)("rutainusuales"))
                End If

                If System.IO.File.Exists(varNombreArchivo) = True Then
                    System.IO.File.Delete(varNombreArchivo)
                End If

                W_book = File.Create(varNombreArchivo)
            End If

            ' Unlike the other methods, every active product drives its own query and its own
            ' block of lines.
            strSQL = "SELECT producto,idproducto FROM cat_PRODUCTO WHERE activo = 1"

            operA = New clsComplejo
            operA.fdtDataSet(strSQL)
            If operA.ds.Tables(0).Rows.Count <> 0 Then
                Dim drA As DataRow

                For Each drA In operA.ds.Tables(0).Rows
                    ' Selects that product's rows with alarm id_alarma 4 in the date range. It
                    ' sums monto per account, date and customer group, so several operations of
                    ' one customer on one day become a single line.
                    strSQL = "SELECT suc.id_plaza Plaza,prod.id_sucursal sucursal,prod.id_tipooperacion tipooperacion,"
                    strSQL = strSQL + "  prod.id_insmonetario Instrumento,prod.no_cuenta cuenta,sum(prod.monto) monto ,prod.idmoneda,prod.fecha,"
                    strSQL = strSQL + "  Cat_p_ISO as nacionalidad,"
                    strSQL = strSQL + "cli.tipopersona, cli.telefono, cli.colonia, cli.clientenom, cli.apaterno, cli.amaterno, cli.rfc, cli.curp, "
                    strSQL = strSQL + "    cli.domicilio,ISNULL(trans.nota,'Sin Notas') nota, isnull(cli.id_actividad,'0000000') id_actividad,"
                    strSQL = strSQL + "    ISNULL(trans.razon,'Sin Razon') razon"
                    ' The product name is inserted as a table name, so each active producto must
                    ' name an existing table with the prod columns used here.
                    strSQL = strSQL + "   FROM " + drA("producto") + " Prod, TransaccionReporte Trans, sucursal suc,cliente cli,cuenta ct, cat_pais"
                    strSQL = strSQL + "    WHERE trans.idproducto =  " + drA("idproducto").ToString
                    strSQL = strSQL + "     AND trans.id_alarma = 4 "
                    strSQL = strSQL + "      AND prod.idtransaccion = trans.idtransaccion "
                    strSQL = strSQL + "       AND prod.id_sucursal = suc.id_sucursal "
                    strSQL = strSQL + "       AND prod.no_cuenta = ct.no_cuenta "
                    strSQL = strSQL + "      AND ct.idcliente = cli.idcliente "
                    strSQL = strSQL + " AND cli.idpaisnacionalidad = cat_pais.idpais "
                    ' Both dates are sent as yyyyMMdd text and converted with style 112, which
                    ' reads exactly that form, so the range does not depend on the server's date
                    ' format.
                    strSQL = strSQL + "       AND prod.fecha BETWEEN convert(datetime,'" + Format(fInicio, "yyyyMMdd") + "',112) AND convert(datetime,'" + Format(fFinal, "yyyyMMdd") + "' ,112) "
                    strSQL = strSQL + " GROUP BY [prod].Fecha,[ct].idcliente,[prod].No_Cuenta,suc.id_plaza,prod.id_sucursal,prod.id_tipooperacion,"
                    strSQL = strSQL + " prod.id_insmonetario,prod.idmoneda,cli.nacionalidad,cli.tipopersona,cli.telefono,cli.colonia,cli.clientenom,"
                    strSQL = strSQL + " cli.apaterno, cli.amaterno, cli.rfc,cli.curp, cli.domicilio,trans.nota,cli.id_actividad,trans.razon"

                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    Dim operX As New clsComplejo
                    Dim strProducto As New System.Text.StringBuilder
                    Dim drX As DataRow
                    operX.fdtDataSet(strSQL)

                    ' A new writer wraps the shared W_book for each product. Closing a
                    ' StreamWriter also closes the stream it wraps.
                    w_sheet = New StreamWriter(W_book, System.Text.Encoding.Default)

                    If operX.ds.Tables(0).Rows.Count <> 0 Then
                        For Each drX In operX.ds.Tables(0).Rows
                            ' numProc starts at 0 and is increased before each line, so the first
                            ' line carries 000001 and the count continues across products.
                            numProc = numProc + 1
                            strProducto = New System.Text.StringBuilder
                            With strProducto
                                ' Record type 1, the yyyyMM period of fFinal, the sequence and the
                                ' organism id taken as stored, with no hyphen stripping or
                                ' padding.
                                .Append("1;" + CStr(Year(fFinal)) + Format(Month(fFinal), "00") + ";" + Format(numProc, "000000") + ";" + drR("id_organismo") + ";") 'inserta registro de control, secuencial y codigo de organismo internacional
                                .Append(drR("id_institucionFin") + ";" + drX("plaza") + ";") ' institución financiera, dato tomado de parametros para reportes, y plaza
                                ' sucursal, dato tomado de la transaccion.
                                If drX("sucursal") = 0 Then
                                    .Append("01" + ";")
                                Else
                                    .Append(drX("sucursal") + ";") ' sucursal o casa de bolsa 
                                End If
                                ' PadLeft gives two digits, so 3 becomes 03, while longer values
                                ' stay whole.
                                .Append(drX("tipooperacion").ToString.PadLeft(2, "0") + ";") 'tipo de operación 
                                .Append(drX("instrumento").ToString.PadLeft(2, "0") + ";") 'tipo de instrumentos monetario
                                .Append(drX("cuenta") + ";") ' DAC folio cuenta
                                ' This amount pattern allows one more integer digit than the other
                                ' reports and still forces two decimals, so 250 is written as
                                ' 250.00.
                                .Append(Format(drX("monto"), "##############0.00") + ";") ' monto en la operacion
                                .Append(drX("idmoneda") + ";") ' tipo de moneda usada para operación
                                .Append(Format(Year(drX("fecha")), "0000") + Format(Month(drX("fecha")), "00") + Format(DateAndTime.Day(drX("fecha")), "00") + ";") ' fecha de operación 
                                ' The operation date is written twice, because the query returns
                                ' no separate detection date.
                                .Append(Format(Year(drX("fecha")), "0000") + Format(Month(drX("fecha")), "00") + Format(DateAndTime.Day(drX("fecha")), "00") + ";") ' fecha de detección 
                                .Append(drX("nacionalidad") + ";")  ' el pais
                                ' The raw tipopersona value is written here, not the 1 or 2
                                ' mapping used in the other reports.
                                .Append(drX("tipopersona") + ";")
                                ' Values other than 2 and 4 put clientenom in the first name
                                ' column and close three empty columns after it. Types 2 and 4
                                ' fill the three split-name columns instead.
                                If drX("tipopersona") <> 2 And drX("tipopersona") <> 4 Then
                                    .Append(drX("clientenom") + ";;;")
                                Else
                                    .Append(";" + drX("clienteNom").ToString.Trim + ";" + drX("APaterno").ToString.Trim + ";" + drX("AMaterno").ToString.Trim + ";") ' nombre apellido paterno y materno 
                                End If
                                .Append(drX("rfc") + ";") ' RFC
                                ' Reemplaza_DBNULL turns a null CURP into an empty field.
                                .Append(Reemplaza_DBNULL(drX("curp"), "") + ";") ' CURP
                                ' The birth-date column is always left empty in this report.
                                .Append(";")
                                ' The customer's domicilio column is written as one field instead
                                ' of the street and number composition used elsewhere.
                                .Append(drX("domicilio").ToString.Trim + ";")
                                .Append(drX("colonia").ToString.Trim + ";")
                                ' The same plaza value fills both the operation plaza and the
                                ' customer plaza columns.
                                .Append(drX("plaza") + ";")
                                .Append(drX("telefono") + ";")
                                .Append(drX("id_actividad") + ";")
                                ' Fixed filler: five empty fields, the literal 00, then five more
                                ' empty fields before the note.
                                .Append(";;;;;")  ' cinco apoderados en donde los ultimos 3 son: nombre, apellido paterno y materno.
                                .Append("00;")
                                .Append(";")
                                .Append(";")
                                .Append(";")
                                .Append(";")
                                .Append(";")
                                ' The query has already replaced null notes and reasons with
                                ' placeholder text. Semicolons inside them are not removed here,
                                ' and the line ends with a semicolon after the reason.
                                .Append(drX("nota") + ";")  ' Nota descriptiva
                                .Append(drX("razon") + ";")
                            End With

                            ' The whole line is uppercased before being written.
                            w_sheet.WriteLine(strProducto.ToString.ToUpper())  ' Write Separte Line
                        Next
                        ' The writer is closed only when the product returned rows, which also
                        ' closes W_book.
                        w_sheet.Close()
                    End If
                Next
            End If
        Catch ex As Exception
            ' This is the only point where this method writes an audit record, and only on
            ' failure.
            MessageBox.Show("Error en la Generacion Reporte Relevantes " + ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dim ClaseUtileria As New ClassMyUtils
            ClaseUtileria.RT_Auditoria(clsVaribles.varUsuario, 116, 1, "Relevantes: Error al generar Reporte " + ex.Message)

            ' The extra Nothing check covers a failure that happens before any writer was built.
            If System.IO.File.Exists(varNombreArchivo) AndAlso w_sheet IsNot Nothing Then
                w_sheet.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Writes the preocupantes file with record type 3 for fInicio to fFinal into the ParamRep
    ''' rutapreocupantes folder. It uses the same row layout, related-person numbering and two
    ''' status updates per row as ArchivoInusuales, with rows from sp_ReportesCNBV_PREOCUPANTES.
    ''' </summary>
    Public Sub ArchivoPre(ByVal fInicio As Date, ByVal fFinal As Date)
        Dim strSQL As String
        Dim operA As New clsComplejo
        Dim rsConsulta As ADODB.Recordset
        Dim drR, drT, drA As DataRow
        Dim dtR, dtT, dta As DataTable
        Dim varArchivo, varNombreArchivo As String
        Dim varArchivoTXT As String
        Dim oFile As FileStream
        Dim sw As StreamWriter
        Dim moper As New clsComplejo
        Dim ope As New ClassSITI
        Dim strLinea As String
        Dim cOper As New clsComplejo
        Dim cPatron As String
        Dim drTn As DataRow
        Dim varPlaza, varSucursal, varCanalesClientes, varCanales, varProductos As String
        Dim varCuenta As String
        Dim op = New clsComplejo
        Dim bm As Boolean = True
        Dim i As Integer = 0

        Try
            'aqui tengo un recordset de todos los productos
            operA.fdtDataSet("SELECT * FROM ParamRep")

            If operA.ds.Tables(0).Rows.Count <> 0 Then
                drR = operA.ds.Tables(0).Rows(0)
                ' The year and day in the name come from Now, while the month comes from fFinal. A
                ' run on day 9 of a year ending 25 with fFinal in month 4 and institution 012345
                ' gives 3012345250409.002.
                varArchivoTXT = "3" + Format(CLng(drR("idinstitucionFinanciera").ToString.Replace("-", "")), "000000") + Right(CStr(Year(Now)), 2) + Format(Month(fFinal), "00") + Format(DateAndTime.Day(Now), "00") + ".002"
                varNombreArchivo = operA.ds.Tables(0).Rows(0)("rutapreocupantes") + "\" + varArchivoTXT

                'todo este bloque de operaciones con archivos: crea el directorio, archivo, directorio y el streamwriter
                Try
                    'crea el directorio
                    If System.IO.Directory.Exists(operA.ds.Tables(0).Rows(0)("rutapreocupantes")) = False Then
                        System.IO.Directory.CreateDirectory(operA.ds.Tables(0).Rows(0)("rutapreocupantes"))
                    End If
                    'si el archivo existe lo borro
                    If System.IO.File.Exists(varNombreArchivo) Then
                        ' The old file is removed because OpenOrCreate would otherwise keep any
                        ' bytes past the end of the new content.
                        System.IO.File.Delete(varNombreArchivo)
                    End If
                    'crea el archivo
                    oFile = New FileStream(varNombreArchivo, FileMode.OpenOrCreate, FileAccess.Write)
                    sw = New StreamWriter(oFile)
                Catch ex As Exception
                    ' A failure to prepare the file ends the method before any query or update,
                    ' and no audit record is written.
                    MsgBox("Hubo un problema al intentar crear el archivo " + varNombreArchivo + " verifique o cambie el subdirectorio en la opción de parametros.", MsgBoxStyle.Information, Application.ProductName)
                    Exit Sub
                End Try
                'fin del bloque de crear archivos 


                Dim numRep24H As Long = 1

                'aqui tengo un recordset de todos los productos.
                strSQL = "SELECT case producto when 'Daños' then 'Danos' else  producto end as producto,idproducto FROM cat_PRODUCTO WHERE activo = 1 "
                operA = New clsComplejo
                operA.fdtDataSet(strSQL)

                If operA.ds.Tables(0).Rows.Count <> 0 Then
                    Dim indice As Integer = 0
                    drA = operA.ds.Tables(0).Rows(indice)
                    ' Only the two quoted dates are passed, formatted as yyyy/MM/dd with the
                    ' culture's date separator.
                    strSQL = "sp_ReportesCNBV_PREOCUPANTES '" + fInicio.ToString("yyyy/MM/dd") + "','" + fFinal.ToString("yyyy/MM/dd") + "'"

                    moper = New clsComplejo
                    moper.fdtDataSet(strSQL)

                    'aqui aplica la logica para crear los renglones, my query and TXT here
                    If moper.ds.Tables(0).Rows.Count <> 0 Then
                        ' The numbering works as in ArchivoInusuales: operation rows advance the
                        ' sequence, related-person rows reuse it and count upward in i from 01.
                        numRep24H = 0
                        i = 0
                        For Each drT In moper.ds.Tables(0).Rows
                            If drT("B_ESPERSONAREL").ToString = "True" Then
                                bm = False
                                If numRep24H = 0 Then
                                    numRep24H = 1
                                End If
                            Else
                                i = 0
                                bm = True
                            End If
                            If bm Then
                                numRep24H = numRep24H + 1
                            End If

                            'insert the lines here
                            varArchivo = ""
                            strLinea = ""
                            ' Same five leading columns as the inusuales file, but with record
                            ' type 3 and the fFinal date as yyyyMMdd.
                            varArchivo = varArchivo + "3" + ";"
                            varArchivo = varArchivo + CStr(Year(fFinal)) + Format(Month(fFinal), "00") + Format(DateAndTime.Day(fFinal), "00") + ";"   'alertas correspondientes a las últimas 24 horas
                            varArchivo = varArchivo + Format(numRep24H, "000000") + ";"
                            varArchivo = varArchivo + Format(CLng(drR("idorganismointernacional").ToString.Replace("-", "")), "000000") + ";"
                            varArchivo = varArchivo + Format(CLng(drR("idinstitucionfinanciera").ToString.Replace("-", "")), "000000") + ";"
                            strLinea = varArchivo
                            ' Related-person lines skip the operation block with empty fields,
                            ' then add the two-digit consecutive number, account, key and names.
                            If drT("B_ESPERSONAREL").ToString = "True" Then
                                varArchivo = varArchivo + ";;;;;;;;;;;;;;;;;;;;;;;;;;;;"

                                i = i + 1
                                varArchivo = varArchivo + Format(i, "00") + ";"   ' número consecutivo de relevantes
                                varArchivo = varArchivo + drT("NOCUENTAREL").ToString + ";"  ' número
                                varArchivo = varArchivo + drT("CLAVECNBVREL").ToString + ";"  '  número
                                varArchivo = varArchivo + drT("NOMBREREL").ToString + ";"  ' Nombre
                                varArchivo = varArchivo + drT("PATERNOREL").ToString + ";"  ' Paterno
                                varArchivo = varArchivo + drT("MATERNOREL").ToString + ";" '' fin de operación con personas relevantes
                            Else
                                ' Operation lines use the same column order, padding and
                                ' 99-pattern amount choice as ArchivoInusuales.
                                varArchivo = varArchivo + Format(CLng(drT("plaza")), "00000000") + ";"
                                varArchivo = varArchivo + drT("ALIAS") + ";"   ' cambio de nombreproducto a alias
                                varArchivo = varArchivo + Format(drT("IDTIPOOPERACION"), "00") + ";"
                                varArchivo = varArchivo + Format(drT("instrumento"), "00") + ";"
                                varArchivo = varArchivo + drT("NOCUENTA") + ";"


                                ''aqui validamos si es un evento 99 para tomar el monto@pesos.
                                If drT("idpatron") = 99 Then
                                    varArchivo = varArchivo + Format(drT("montopesosF"), "#############0.00") + ";"
                                Else
                                    varArchivo = varArchivo + Format(drT("monto"), "#############0.00") + ";"
                                End If

                                varArchivo = varArchivo + drT("idmoneda") + ";"

                                varArchivo = varArchivo + Format(Year(drT("fecha")), "0000") + Format(Month(drT("fecha")), "00") + Format(DateAndTime.Day(drT("fecha")), "00") + ";"
                                varArchivo = varArchivo + Format(Year(drT("fechadeteccion")), "0000") + Format(Month(drT("fechadeteccion")), "00") + Format(DateAndTime.Day(drT("fechadeteccion")), "00") + ";"
                                varArchivo = varArchivo + drT("nacionalidad") + ";"  ' el pais
                                ' Tipopersona 2 or 4 gives type 1 and the split-name columns;
                                ' every other value gives type 2 and the full name first.
                                If drT("tipopersona") <> 2 And drT("tipopersona") <> 4 Then
                                    varArchivo = varArchivo + "2" + ";"
                                Else
                                    varArchivo = varArchivo + "1" + ";"
                                End If

                                If drT("tipopersona") <> 2 And drT("tipopersona") <> 4 Then
                                    varArchivo = varArchivo + drT("NOMBREORAZONS") + ";"  'Nombre persona moral
                                    varArchivo = varArchivo + ";"  'apellido paterno
                                    varArchivo = varArchivo + ";"  'apellido materno
                                    varArchivo = varArchivo + ";"  'sexo
                                Else
                                    varArchivo = varArchivo + ";"
                                    varArchivo = varArchivo + Trim(drT("NOMBREORAZONS").ToString) + ";"
                                    varArchivo = varArchivo + Trim(drT("APaterno").ToString) + ";"
                                    varArchivo = varArchivo + Trim(drT("AMaterno").ToString) + ";"
                                End If


                                varArchivo = varArchivo + drT("rfc") + ";"
                                varArchivo = varArchivo + IIf(IsDBNull(drT("curp")), "", drT("curp")) + ";"
                                If IsDBNull(drT("fnacimiento")) Then
                                    varArchivo = varArchivo + ";"
                                Else
                                    varArchivo = varArchivo + operA.ObtenFecha(drT("fnacimiento"), "yyyymmdd").ToString.Trim + ";"
                                End If

                                ' The address parts are joined with single spaces even when a part
                                ' is empty.
                                varArchivo = varArchivo + drT("CALLE").ToString.Trim + " " +
                                             IIf(drT("NUMEROEXT").ToString.Length > 0, drT("NUMEROEXT").ToString, "") + " " +
                                             IIf(drT("NUMEROINT").ToString.Length > 0, drT("NUMEROINT").ToString, "") + " " +
                                             IIf(drT("CP").ToString.Length > 0, drT("CP").ToString, "") + ";"
                                If drT("colonia").ToString.Trim = "" Then
                                    varArchivo = varArchivo + "0" + ";"  'se tomará 0 (cero) cuando no se tenga la colonia
                                Else
                                    varArchivo = varArchivo + drT("colonia").ToString.Trim + ";"
                                End If
                                varArchivo = varArchivo + Format(CLng(drT("PLAZACLI")), "00000000") + ";"
                                varArchivo = varArchivo + drT("telefono") + ";"
                                varArchivo = varArchivo + drT("IDACTIVIDADECONOMICA") + ";"

                                ' Five empty fields, the literal 00 and six empty fields keep note
                                ' and reason as the last two columns.
                                varArchivo = varArchivo + ";" + ";" + ";" ''apoderados
                                varArchivo = varArchivo + ";" + ";"
                                varArchivo = varArchivo + "00" + ";" ''fecha pep cuando esta en listas
                                varArchivo = varArchivo + ";" ''fecha reporte de opinión
                                varArchivo = varArchivo + ";" ''Hechos y motivos reporte de opinión
                                varArchivo = varArchivo + ";" ''comentarios
                                varArchivo = varArchivo + ";" ''importancia relativa
                                varArchivo = varArchivo + ";" ''involucrados
                                varArchivo = varArchivo + ";" ''incremento o disminución

                                'colocamos las notas
                                If drT("nota") <> "" Then
                                    varArchivo = varArchivo + drT("nota").replace(";", " ") + ";"
                                Else
                                    varArchivo = varArchivo + ";"
                                End If

                                If Not IsDBNull(drT("razon")) Then
                                    If drT("razon") <> "" Then
                                        varArchivo = varArchivo + drT("razon").replace(";", " ")
                                    Else
                                        varArchivo = varArchivo & ""
                                    End If
                                Else
                                    varArchivo = varArchivo & ""
                                End If

                            End If

                            ' The line is uppercased and written before its status is changed.
                            sw.WriteLine(varArchivo.ToUpper())  'la linea no tiene vueltas de carro en el String
                            'actualizamos el status de la transacción de interes:
                            Dim cPatron2 As String
                            cPatron2 = ""
                            ' The key values are concatenated unquoted, so they must be numeric
                            ' text. The statement is sent through moper, the same clsComplejo
                            ' whose result table is being looped over.
                            cPatron2 = "UPDATE transaccionreporte SET idestatusalarma = 5 where idtransaccion = " + drT("idtransaccion").ToString.Trim +
                                      " and idpatron = " + drT("idpatron").ToString.Trim +
                                      " and idtipoalarma = " + drT("IDTIPOALARMA").ToString.Trim +
                                      " and idproducto = " + drT("idproducto").ToString.Trim
                            moper.sbInserta(cPatron2)
                            'actualizamos el status de la transacción transacciones de interes:
                            cPatron2 = "UPDATE OperacionesSinTran SET idestatustransaccion = 5 where idSinTransaccion = " + drT("idtransaccion").ToString.Trim +
                                      " and idpatron = " + drT("idpatron").ToString.Trim +
                                      " and idalarma = " + drT("IDTIPOALARMA").ToString.Trim +
                                      " and idproducto = " + drT("idproducto").ToString.Trim
                            moper.sbInserta(cPatron2)
                        Next
                    End If  ' si no hay movimientos para productos que se van actualizando
                End If  ''tabla de productos
            End If  ''tabla paramReps
            ' Closing the writer flushes the lines and closes the file before the success message
            ' and audit entry.
            sw.Close()

            MsgBox("El archivo " + varNombreArchivo + " se creó satisfactoriamente ", MsgBoxStyle.Information, Application.ProductName)
            Dim ClaseUtileria As New ClassMyUtils
            Dim varDescripcion As String
            varDescripcion = "Reporte de preocupantes SITI, periodo del " & fInicio.Date & " al " & fFinal.Date
            ClaseUtileria.RT_Auditoria(clsVaribles.varUsuario, 116, 1, varDescripcion)
        Catch ex As Exception
            ' Rows marked before the failure keep their new status, and the exception text goes to
            ' both the message box and the audit log.
            MessageBox.Show("Error generación reporte preocupantes " + ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dim ClaseUtileria As New ClassMyUtils
            ClaseUtileria.RT_Auditoria(clsVaribles.varUsuario, 116, 1, "Preocupantes: error al generar reporte " + ex.Message)

            ' The writer is closed only when the output file exists, which releases the partly
            ' written file.
            If System.IO.File.Exists(varNombreArchivo) Then
                sw.Close()
            End If
        End Try
    End Sub
End Class
