Imports System.Data.SqlClient
Imports System.Globalization
Namespace SenteciasSQL
''' <summary>
''' Holds a shared SqlCommand, SqlDataAdapter and DataSet that its query methods reuse, along with
''' helpers that build INSERT and UPDATE text from form controls and that check or load values for
''' the user interface. Several methods create a fresh ClassSQL so that their parameters and results
''' do not mix with those of the calling instance.
''' </summary>
Public Class ClassSQL

    ''' <summary>
    ''' Used only by BuscaValores, which calls its sbCierraCn.
    ''' </summary>
    Public cn2 As New ExecConexion.ClassCon
    Public cm As New SqlCommand
    Public dr As SqlDataReader
    ''' <summary>
    ''' Target of every adapter Fill in this class; callers read results from Tables(0) after a
    ''' query method returns.
    ''' </summary>
    Public ds As New DataSet
    Public ad As New SqlDataAdapter
    Public dt As New DataTable

    ''' <summary>
    ''' Stores a file's bytes in tbl_Evidencias, opening and closing Conexion around the insert.
    ''' Returns True on success; on any exception it closes the connection, shows an error box and
    ''' returns False.
    ''' </summary>
    Public Function IngresaArchivoAlarma(ByVal IdProducto As String, ByVal IdPatron As String, ByVal IdTransaccion As String, ByVal NombreArchivo As String, ByVal Bytes() As Byte) As Boolean

        Dim SQL As String

        Try

            SQL = "INSERT INTO tbl_Evidencias(IdProducto, IdPatron, IdTransaccion, NombreArchivo, Bytes)" +
                                                " VALUES(@IdProducto, @IdPatron, @IdTransaccion, @NombreArchivo, @Bytes)"

            ' A new command is created so that the five parameters below are not appended to
            ' parameters left on cm by an earlier call, where the same names would otherwise be
            ' added twice.
            cm = New SqlCommand
            Conexion.Open()
            cm.Connection = Conexion
            cm.CommandText = SQL
            ' The id arguments arrive as strings and are assigned to Int parameters. The
            ' conversion happens when the command runs, so text such as "12" works, while
            ' non-numeric text fails in ExecuteNonQuery and ends in the Catch with False.
            cm.Parameters.Add("@IdProducto", SqlDbType.Int).Value = IdProducto
            cm.Parameters.Add("@IdPatron", SqlDbType.Int).Value = IdPatron
            cm.Parameters.Add("@IdTransaccion", SqlDbType.Int).Value = IdTransaccion
            cm.Parameters.Add("@NombreArchivo", SqlDbType.VarChar).Value = NombreArchivo
            ' VarBinary with no size set, so the parameter takes its length from the array passed
            ' in.
            cm.Parameters.Add("@Bytes", SqlDbType.VarBinary).Value = Bytes
            cm.ExecuteNonQuery()

        Catch ex As Exception
            Conexion.Close()
            MessageBox.Show("Error en ClassSQL; IngresaArchivoAlarma: ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

        ' Reached only on success, so the connection is closed on both paths.
        Conexion.Close()

        Return True


    End Function


    ''' <summary>
    ''' Runs SQL through the shared cm and ad, fills the shared ds and returns that same DataSet.
    ''' The adapter opens and closes the connection itself when it is closed at the time of Fill. ds
    ''' is not cleared here, so a second call on the same instance adds to the earlier rows; the
    ''' methods in this class that use it call it on a new ClassSQL. On error it shows a message and
    ''' returns Nothing.
    ''' </summary>
    Public Function fdtDataSet(ByVal SQL As String) As DataSet
        Try
            cm.Connection = Conexion
            cm.CommandText = SQL
            ad.SelectCommand = cm
            ad.Fill(ds)
            Return ds

        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; fdtDataSet: ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function
    ''' <summary>
    ''' Returns True when SQL yields at least one row. It clears ds before filling so the count
    ''' reflects only this query; on an error it shows a message and falls through, returning False.
    ''' </summary>
    Public Function BuscaDatos(ByVal SQL As String) As Boolean
        Dim bolEncontrado As Boolean
        Dim cn3 As New ExecConexion.ClassCon


        Try

            bolEncontrado = False

            cm.Connection = Conexion
            cm.CommandText = SQL
            ad.SelectCommand = cm
            ds.Clear()
            ad.Fill(ds)

            If ds.Tables(0).Rows.Count <> 0 Then

                bolEncontrado = True
            End If

            Return bolEncontrado

        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; fdtDataSet: ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The Try returns directly, so this close call is reached only after an exception has been
        ' handled.
        cn3.sbCierraCn()
    End Function

    ''' <summary>
    ''' Like fdtDataSet, but it clears ds first and fills a table named "Tabla", so results can be
    ''' read as ds.Tables("Tabla"). Its error message also includes the exception text.
    ''' </summary>
    Public Function fdtDataSetTabla(ByVal SQL As String) As DataSet
        Try
            cm.Connection = Conexion
            cm.CommandText = SQL
            ad.SelectCommand = cm
            ds.Clear()
            ad.Fill(ds, "Tabla")
            Return ds

        Catch ex As Exception
            MessageBox.Show("error en ClsComplejo; fdtDataSetTabla: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Checks whether any row of ListaRestringida matches Nombre with LIKE. Nombre is the whole
    ''' pattern, so a caller that wants partial matches must include % wildcards itself; without
    ''' them it acts as an exact match, apart from other LIKE symbols such as _.
    ''' </summary>
    Public Function VerificaLIstas(ByVal Nombre As String) As Boolean
        Dim SQL As String
        ' A separate instance gives a clean command and DataSet. The parameter must be added to
        ' its cm before fdtDataSet runs, because fdtDataSet only sets CommandText on that same
        ' command.
        Dim obj As New ClassSQL
        Dim bolEncontrado As Boolean

        bolEncontrado = False

        SQL = "SELECT * FROM ListaRestringida "
        SQL = SQL & " WHERE Nombre LIKE @Nombre"
        obj.cm.Parameters.AddWithValue("@Nombre", Nombre)
        obj.fdtDataSet(SQL)
        ' If fdtDataSet failed, obj.ds has no table, and Tables(0) raises an exception that this
        ' method does not catch.
        If obj.ds.Tables(0).Rows.Count <> 0 Then
            bolEncontrado = True
        End If

        Return bolEncontrado

    End Function

    ''' <summary>
    ''' Builds an INSERT statement for Tabla without running it. Its parts come from two sources:
    ''' first the "|"-separated Campo=Valor pairs in Exception, then the controls inside each
    ''' GroupBox or Panel that sits directly in Panel. A control counts when the first four
    ''' characters of its trimmed name equal the matching prefix, and the column name is the rest of
    ''' the name. On error it shows a message and returns Nothing.
    ''' </summary>
    Public Function ProcesoInsert2(ByRef PrefijoTexto As String, ByVal PrefijoCombo As String, ByVal Kyc_Respuestaopciones As String, ByVal PrefijoDatePicker As String,
                                 ByVal Tabla As String, ByVal Panel As Panel, ByVal Exception As String, ByVal Prefijolabel As String) As String

        Dim obj As New clsComplejo
        Dim Campos As String
        Dim Valores As String
        Dim c As Object
        Dim strSQLInsert As String
        Dim Combo As String
        Dim arrayExcepciones() As String
        Dim arrayExce2() As String
        Dim d As Object
        Dim i As Integer
        Try
            arrayExcepciones = Nothing

            'La variable Exception trae la sentencia del campo y su valor Es decir, Campo(xxxx) = Valor(xxxx) y tienen diferentes valores, apesar de tener el mismo prefijo(txt)
            'Hace un array para separarlos en campos y valores individuales y poderl nejarlos en los llles Campos y Valores
            ' en el siguiente ejemplo NClientePLD = txtPLD
            'Caso contrario va blanco el campo exception "Nclientepld = txtPLD"

            Campos = ""
            Valores = ""

            If Exception <> "" Then

                ' Example: "NClientePLD=15|Estatus='A'" gives columns NClientePLD and Estatus with
                ' values 15 and 'A'. The value side is copied into the SQL unchanged, so it must
                ' already be a valid SQL literal or expression. A piece without "=", including an
                ' empty piece left by a trailing "|", makes arrayExce2(1) raise an index error
                ' that ends in the Catch.
                arrayExcepciones = Split(Exception, "|")

                'Inserta Excepciones: si trae
                If arrayExcepciones.Length <> 0 Then
                    For i = 0 To arrayExcepciones.Length - 1
                        arrayExce2 = Nothing
                        arrayExce2 = Split(arrayExcepciones(i), "=") ' Separa el campo de la tabla y el valor del control

                        ' Whichever item comes first, an exception pair or a control, opens the
                        ' statement with "INSERT INTO Tabla (" and " VALUES ( "; later items only
                        ' add a comma and their own part. The test Campos = "" is what tells the
                        ' first item apart.
                        If Campos = "" Then
                            Campos = Campos & "INSERT INTO " & Tabla
                            Campos = Campos & " (" & arrayExce2(0)

                        Else

                            Campos = Campos & "," & arrayExce2(0)

                        End If


                        If Valores = "" Then

                            Valores = Valores & " VALUES ( "
                            Valores = Valores & arrayExce2(1)

                        Else

                            Valores = Valores & "," & arrayExce2(1)

                        End If

                    Next
                End If
            End If


            ' Only one level of nesting is walked. Controls placed straight on Panel that are not
            ' a GroupBox or Panel are skipped, and so are controls nested two containers deep.
            For Each c In Panel.Controls

                If TypeOf (c) Is GroupBox Or TypeOf (c) Is Panel Then

                    For Each d In c.Controls

                        If TypeOf (d) Is TextBox Then

                            If Mid(Trim(d.Name), 1, 4) = PrefijoTexto Then
                                If Campos = "" Then

                                    Campos = Campos & "INSERT INTO " & Tabla
                                    ' Example: with PrefijoTexto "txtP", a TextBox named
                                    ' "txtPNombre" gives the column "Nombre". Len of the untrimmed
                                    ' name is at least the remaining length, so Mid takes
                                    ' everything from the fifth character on.
                                    Campos = Campos & " (" & Mid(Trim(d.Name), 5, Len(d.Name))
                                    Valores = Valores & " VALUES ( "


                                    ' Text is classified in this order: date, number, empty,
                                    ' other. A date becomes CONVERT(DATETIME,'...',112), where
                                    ' style 112 reads the yyyymmdd text produced by ObtenFecha. A
                                    ' number is written through CDec with the invariant culture,
                                    ' so the decimal separator is always a dot, as in 12.5. Empty
                                    ' text becomes NULL, and any other text is quoted.
                                    If IsDate(d.Text) Then

                                        Valores = Valores & " CONVERT(DATETIME,'" & obj.ObtenFecha(d.Text, "YYYYMMDD") & "',112)"

                                    ElseIf IsNumeric(d.text) Then

                                        Valores = Valores & CDec(d.text).ToString(CultureInfo.InvariantCulture)

                                    ElseIf IsDate(d.Text) Then

                                        Valores = Valores & " CONVERT(DATETIME,'" & obj.ObtenFecha(d.Text, "YYYYMMDD") & "',112)"

                                    ElseIf d.text = "" Then

                                        Valores = Valores & " NULL"

                                    Else
                                        ' Single quotes inside the text are doubled so the literal
                                        ' stays closed; for example, O'Neil is written as
                                        ' 'O''Neil'.
                                        Valores = Valores & " '" & Replace(Trim(d.Text), "'", "''") & "'"

                                    End If
                                Else

                                    Campos = Campos & " ," & Mid(Trim(d.Name), 5, Len(d.Name))

                                    If IsDate(d.Text) Then

                                        Valores = Valores & ",CONVERT(DATETIME,'" & obj.ObtenFecha(d.Text, "YYYYMMDD") & "',112)"

                                    ElseIf IsNumeric(d.Text) Then

                                        Valores = Valores & "," & CDec(d.Text).ToString(CultureInfo.InvariantCulture)

                                    ElseIf IsDate(d.Text) Then

                                        Valores = Valores & ",CONVERT(DATETIME,'" & obj.ObtenFecha(d.Text, "YYYYMMDD") & "',112)"

                                    ElseIf d.Text = "" Then

                                        Valores = Valores & ", NULL"

                                    Else
                                        Valores = Valores & ", '" & Replace(Trim(d.Text), "'", "''") & "'"
                                    End If


                                End If

                            End If

                        ElseIf TypeOf (d) Is ComboBox Then

                            ' The second combo prefix is "Cbo" plus the fourth character of
                            ' PrefijoCombo, so PrefijoCombo "cmbA" gives "CboA". Combos matching
                            ' PrefijoCombo produce a numeric value, while combos matching this
                            ' second prefix produce their quoted text.
                            Combo = "Cbo" & Mid(PrefijoCombo, 4, 1)

                            If Mid(Trim(d.name), 1, 4) = PrefijoCombo Then

                                If Campos = "" Then

                                    Campos = Campos & "INSERT INTO " & Tabla
                                    Campos = Campos & " (" & Mid(Trim(d.Name), 5, Len(d.Name))
                                    Valores = Valores & " VALUES ( "

                                    ' An empty Text gives NULL. When there is no SelectedValue,
                                    ' the position is stored counting from 1, so the first item
                                    ' gives 1. Otherwise SelectedValue is written unquoted and so
                                    ' is expected to be numeric.
                                    If d.text = "" Then

                                        Valores = Valores & " NULL"

                                    ElseIf d.selectedvalue = Nothing Then

                                        Valores = Valores & d.selectedindex + 1

                                    Else

                                        Valores = Valores & d.selectedvalue

                                    End If

                                Else
                                    Campos = Campos & " ," & Mid(Trim(d.Name), 5, Len(d.Name))

                                    If d.Text = "" Then
                                        Valores = Valores & ", NULL"

                                    ElseIf d.selectedvalue = Nothing Then

                                        Valores = Valores & "," & d.selectedindex + 1

                                    Else

                                        Valores = Valores & "," & d.selectedvalue
                                    End If


                                End If
                            ElseIf Mid(Trim(d.name), 1, 4) = Combo Then
                                If Campos = "" Then
                                    Campos = Campos & "INSERT INTO " & Tabla
                                    Campos = Campos & " (" & Mid(Trim(d.Name), 5, Len(d.Name))
                                    Valores = Valores & " VALUES ( "

                                    If d.text = "" Then

                                        Valores = Valores & " NULL"
                                    Else
                                        ' The displayed text is stored as a quoted literal, with
                                        ' single quotes doubled.
                                        Valores = Valores & " '" & Replace(d.Text, "'", "''") & "'"
                                    End If
                                Else
                                    Campos = Campos & " ," & Mid(Trim(d.Name), 5, Len(d.Name))

                                    If d.text = "" Then
                                        Valores = Valores & ", NULL"
                                    Else
                                        Valores = Valores & ",'" & Replace(d.text, "'", "''") & "'"
                                    End If
                                End If


                            End If

                        ElseIf TypeOf (d) Is CheckBox Then

                            ' CheckBoxes and RadioButtons are both matched with Prefijolabel here.
                            ' CheckState is written as its number: 0 for unchecked, 1 for checked,
                            ' 2 for indeterminate.
                            If Mid(Trim(d.name), 1, 4) = Prefijolabel Then

                                If Campos = "" Then

                                    Campos = Campos & "INSERT INTO " & Tabla
                                    Campos = Campos & " (" & Mid(Trim(d.Name), 5, Len(d.Name))
                                    Valores = Valores & " VALUES ( "
                                    Valores = Valores & d.CheckState
                                Else
                                    Campos = Campos & " ," & Mid(Trim(d.Name), 5, Len(d.Name))
                                    Valores = Valores & "," & d.CheckState
                                End If

                            End If

                        ElseIf TypeOf (d) Is RadioButton Then
                            'Linea de actualizacion para anilisis

                            If Mid(Trim(d.name), 1, 4) = Prefijolabel Then

                                If Campos = "" Then

                                    Campos = Campos & "INSERT INTO " & Tabla
                                    Campos = Campos & " (" & Mid(Trim(d.name), 5, Len(d.name))
                                    Valores = Valores & " VALUES ( "

                                    ' A RadioButton gives 1 when checked and 0 otherwise.
                                    Valores = Valores & IIf(d.Checked = True, 1, 0)

                                Else

                                    Campos = Campos & " ," & Mid(Trim(d.name), 5, Len(d.name))
                                    Valores = Valores & "," & IIf(d.Checked = True, 1, 0)

                                End If

                            End If


                        ElseIf TypeOf (d) Is DateTimePicker Then
                            If Mid(Trim(d.Name), 1, 4) = PrefijoDatePicker Then
                                If Campos = "" Then
                                    Campos = Campos & "INSERT INTO " & Tabla
                                    Campos = Campos & " (" & Mid(Trim(d.Name), 5, Len(d.Name))
                                    Valores = Valores & " VALUES ( "
                                    ' Value.Date drops the time of day, and the date is sent as
                                    ' yyyymmdd text converted with style 112.
                                    Valores = Valores & " CONVERT(DATETIME,'" & obj.ObtenFecha(d.Value.Date, "YYYYMMDD") & "',112)"
                                Else
                                    Campos = Campos & " ," & Mid(Trim(d.Name), 5, Len(d.Name))
                                    Valores = Valores & ", CONVERT(DATETIME,'" & obj.ObtenFecha(d.Value.Date, "YYYYMMDD") & "',112)"
                                End If
                            End If


                        End If

                    Next
                End If
            Next


            ' Closes both the column list and the value list. If no exception pair and no control
            ' contributed, Campos and Valores are still empty, and the result is only the closing
            ' parentheses rather than a usable statement.
            strSQLInsert = Campos & ") " + Valores + ") "
            Return strSQLInsert


        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaCombo: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function


    ''' <summary>
    ''' Returns the first column of the first row of SELECT SqlSELECT FROM SqlFROM, with WHERE
    ''' SqlWHERE added when it is not empty, or "" when that cell is DBNull. The pieces are joined
    ''' as given, so SqlWHERE must be complete condition text. The return type is Object, so a
    ''' numeric cell comes back as its own type.
    ''' </summary>
    Public Function BuscaValores(ByVal SqlSELECT As String, ByVal SqlFROM As String, ByVal SqlWHERE As String)
        Dim strSQL As String
        Dim obj As New clsComplejo

        Try

            strSQL = "SELECT " & SqlSELECT & "  FROM " & SqlFROM

            If SqlWHERE <> "" Then

                strSQL = strSQL & " WHERE " & SqlWHERE

            End If

            ' The query runs on a new clsComplejo, and the result is read from that object's ds.
            obj.fdtDataSet(strSQL)

            ' With no rows the If is skipped, and execution reaches sbCierraCn, after which the
            ' function returns Nothing.
            If obj.ds.Tables(0).Rows.Count <> 0 Then

                If IsDBNull(obj.ds.Tables(0).Rows(0)(0)) Then

                    Return ""
                Else
                    Return obj.ds.Tables(0).Rows(0)(0)
                End If

            End If

        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; fdtDataSet: ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function

        End Try

        ' Reached only when no row came back, since both returns above leave earlier and the Catch
        ' exits the function.
        cn2.sbCierraCn()

    End Function


    ''' <summary>
    ''' Builds an UPDATE for Tabla without running it, in the same way ProcesoInsert2 builds an
    ''' INSERT. Campo=Valor pairs from Exception come first, then matching controls one container
    ''' deep inside Panel, each written as "column = value". Unlike the insert, CheckBoxes use
    ''' PrefijoCheckBox and RadioButtons use PrefijoRadio. On error it shows a message and returns
    ''' Nothing.
    ''' </summary>
    Public Function ProcesoUpdate2(ByRef PrefijoTexto As String, ByVal PrefijoCombo As String, ByVal PrefijoCheckBox As String, ByVal PrefijoDatePicker As String,
                             ByVal Tabla As String, ByVal Panel As Panel, ByVal SentenciaWHERE As String, ByVal Exception As String, ByVal PrefijoRadio As String) As String

        Dim obj As New clsComplejo
        Dim ControlLlave As String
        Dim SQLupdate As String
        Dim strSQLUpdate As String
        Dim Combo As String
        Dim c As Object
        Dim ArrayExcepciones() As String
        Dim d As Object
        Dim i As Integer
        Dim arrExce2() As String
        Try

            SQLupdate = ""
            ArrayExcepciones = Nothing
            SQLupdate = ""

            ControlLlave = ""
            If Exception <> "" Then

                ' Example: "NClientePLD=15|Estatus='A'" becomes "UPDATE Tabla SET NClientePLD =
                ' 15,Estatus = 'A'". The right side goes into the SQL as it stands, so it must
                ' already be valid SQL.
                ArrayExcepciones = Split(Exception, "|")

                If ArrayExcepciones.Length <> 0 Then ' Si trae excepciones
                    For i = 0 To ArrayExcepciones.Length - 1
                        arrExce2 = Nothing
                        arrExce2 = Split(ArrayExcepciones(i), "=") ' Separa el campo de la tabla y el valor del control
                        ' a esto con la variable array y se hace la llaveS
                        If SQLupdate = "" Then

                            ' The first item, whether a pair or a control, starts the text with
                            ' UPDATE and SET; every later one adds ", column = value".
                            SQLupdate = SQLupdate & "UPDATE " & Tabla & " SET "
                            SQLupdate = SQLupdate & arrExce2(0) & " = " & arrExce2(1)

                        Else
                            SQLupdate = SQLupdate & "," & arrExce2(0) & " = " & arrExce2(1)

                        End If

                    Next
                End If
            End If


            For Each c In Panel.Controls
                If TypeOf (c) Is GroupBox Or TypeOf (c) Is Panel Then

                    For Each d In c.Controls

                        If TypeOf (d) Is TextBox Then

                            If Mid(Trim(d.name), 1, 4) = PrefijoTexto Then

                                If SQLupdate = "" Then

                                    SQLupdate = SQLupdate & "UPDATE " & Tabla
                                    SQLupdate = SQLupdate & " SET " & Mid(Trim(d.name), 5, Len(d.name))
                                    ' Here numbers are tested before dates, the reverse of
                                    ' ProcesoInsert2. Text accepted by both IsNumeric and IsDate
                                    ' is therefore written as a number in an UPDATE but as a date
                                    ' in an INSERT.
                                    If IsNumeric(d.Text) Then

                                        SQLupdate = SQLupdate & "=" & CDec(d.Text).ToString(CultureInfo.InvariantCulture)

                                    ElseIf IsDate(d.Text) Then
                                        SQLupdate = SQLupdate & " = CONVERT(DATETIME,'" & obj.ObtenFecha(d.Text, "YYYYMMDD") & "',112)"
                                    ElseIf d.Text = "" Then
                                        SQLupdate = SQLupdate & " = NULL"
                                    Else
                                        SQLupdate = SQLupdate & "= '" & Replace(Trim(d.Text), "'", "''") & "'"
                                    End If
                                Else
                                    SQLupdate = SQLupdate & " ," & Mid(Trim(d.name), 5, Len(d.name))

                                    If IsNumeric(d.Text) Then
                                        SQLupdate = SQLupdate & " = " & CDec(d.Text).ToString(CultureInfo.InvariantCulture)

                                    ElseIf IsDate(d.Text) Then
                                        SQLupdate = SQLupdate & " = CONVERT(DATETIME,'" & obj.ObtenFecha(d.text, "YYYYMMDD") & "',112)"
                                    ElseIf d.Text = "" Then
                                        SQLupdate = SQLupdate & " =  NULL"
                                    Else
                                        SQLupdate = SQLupdate & " =  '" & Replace(Trim(d.Text), "'", "''") & "'"
                                    End If
                                End If

                            End If

                        ElseIf TypeOf (d) Is ComboBox Then


                            ' Same second-prefix rule as in ProcesoInsert2: "Cbo" plus the fourth
                            ' character of PrefijoCombo.
                            Combo = "Cbo" & Mid(PrefijoCombo, 4, 1)
                            If Mid(Trim(d.name), 1, 4) = PrefijoCombo Then
                                If SQLupdate = "" Then
                                    SQLupdate = SQLupdate & "UPDATE  " & Tabla
                                    SQLupdate = SQLupdate & " SET " & Mid(Trim(d.name), 5, Len(d.name))

                                    ' An empty Text gives NULL, a missing SelectedValue gives the
                                    ' 1-based position, and otherwise SelectedValue is written
                                    ' unquoted.
                                    If d.text = "" Then
                                        SQLupdate = SQLupdate & " =  NULL"

                                    ElseIf d.selectedvalue = Nothing Then

                                        SQLupdate = SQLupdate & " = " & d.selectedindex + 1

                                    Else

                                        SQLupdate = SQLupdate & " = " & d.selectedvalue

                                    End If

                                Else

                                    SQLupdate = SQLupdate & " ," & Mid(Trim(d.name), 5, Len(d.name))

                                    If d.Text = "" Then

                                        SQLupdate = SQLupdate & " =  NULL"

                                    ElseIf d.selectedvalue = Nothing Then

                                        SQLupdate = SQLupdate & " = " & d.selectedindex + 1

                                    Else

                                        SQLupdate = SQLupdate & " = " & d.selectedvalue

                                    End If

                                End If

                            ElseIf Mid(Trim(d.name), 1, 4) = Combo Then
                                If SQLupdate = "" Then
                                    SQLupdate = SQLupdate & "UPDATE  " & Tabla
                                    SQLupdate = SQLupdate & " SET " & Mid(Trim(d.name), 5, Len(d.name))
                                    If d.text = "" Then
                                        SQLupdate = SQLupdate & " =  NULL"
                                    Else
                                        SQLupdate = SQLupdate & " = '" & Replace(d.text, "'", "''") & "'"
                                    End If

                                Else
                                    SQLupdate = SQLupdate & " ," & Mid(Trim(d.name), 5, Len(d.name))
                                    If d.Text = "" Then
                                        SQLupdate = SQLupdate & " =  NULL"
                                    Else
                                        SQLupdate = SQLupdate & " = '" & Replace(d.text, "'", "''") & "'"
                                    End If

                                End If

                            End If
                        ElseIf TypeOf (d) Is CheckBox Then

                            If Mid(Trim(d.name), 1, 4) = PrefijoCheckBox Then

                                If SQLupdate = "" Then

                                    SQLupdate = SQLupdate & "UPDATE " & Tabla
                                    SQLupdate = SQLupdate & " SET " & Mid(Trim(d.name), 5, Len(d.name))
                                    ' CheckState goes in as its number: 0, 1 or 2.
                                    SQLupdate = SQLupdate & " = " & d.CheckState
                                Else
                                    SQLupdate = SQLupdate & ", " & Mid(Trim(d.name), 5, Len(d.name))
                                    SQLupdate = SQLupdate & " = " & d.CheckState
                                End If


                            End If

                        ElseIf TypeOf d Is RadioButton Then

                            If Mid(Trim(d.name), 1, 4) = PrefijoRadio Then

                                If SQLupdate = "" Then

                                    SQLupdate = SQLupdate & "UPDATE " & Tabla
                                    SQLupdate = SQLupdate & " SET " & Mid(Trim(d.name), 5, Len(d.name))
                                    '03 entra el estado del check
                                    SQLupdate = SQLupdate & " = " & IIf(d.checked = True, 1, 0)

                                Else

                                    SQLupdate = SQLupdate & ", " & Mid(Trim(d.name), 5, Len(d.name))
                                    '04 entra el estado del check
                                    SQLupdate = SQLupdate & " = " & IIf(d.checked = True, 1, 0)

                                End If

                            End If

                        ElseIf TypeOf (d) Is DateTimePicker Then

                            If Mid(Trim(d.name), 1, 4) = PrefijoDatePicker Then

                                If SQLupdate = "" Then

                                    SQLupdate = SQLupdate & "UPDATE  " & Tabla
                                    SQLupdate = SQLupdate & " SET " & Mid(Trim(d.name), 5, Len(d.name))
                                    ' Only the date part of the picker's value is sent, as
                                    ' yyyymmdd text read back with style 112.
                                    SQLupdate = SQLupdate & " =  CONVERT(DATETIME,'" & obj.ObtenFecha(d.Value.Date, "YYYYMMDD") & "',112)"
                                Else
                                    SQLupdate = SQLupdate & " ," & Mid(Trim(d.name), 5, Len(d.name))
                                    SQLupdate = SQLupdate & " =  CONVERT(DATETIME,'" & obj.ObtenFecha(d.Value.Date, "YYYYMMDD") & "',112)"
                                End If

                            End If


                        End If
                    Next

                End If
            Next

            ' SentenciaWHERE is appended as given after " WHERE ". When it is empty no WHERE is
            ' added, and the UPDATE then applies to every row of Tabla.
            If SentenciaWHERE = "" Then
                strSQLUpdate = SQLupdate

            Else
                strSQLUpdate = SQLupdate & " WHERE " & SentenciaWHERE
            End If

            Return strSQLUpdate

        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaCombo: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function

    ''' <summary>
    ''' Sets RadioButtons one container deep in Panel from the first row returned by SQL. A button
    ''' whose name starts with PrefijoRDB is checked when the column named by the rest of its name
    ''' holds 1. It is unchecked when that column holds any other value or DBNull.
    ''' </summary>
    Public Sub LLenaModelo(ByVal Panel As Panel, ByVal PrefijoRDB As String, ByVal SQL As String)
        Dim control As String
        Dim Obj As New ClassSQL
        Dim dtpaises As DataRow
        Dim Activa As Object
        Dim ActivaOBJ As Object
        Try
            ' A new ClassSQL keeps this query's rows apart from the caller's ds. If the query
            ' returns no rows, Rows(0) raises an exception, the Catch shows a message and no
            ' button is changed.
            Obj.fdtDataSet(SQL)

            dtpaises = Obj.ds.Tables(0).Rows(0)

            For Each ActivaOBJ In Panel.Controls

                If TypeOf (ActivaOBJ) Is GroupBox Or TypeOf (ActivaOBJ) Is Panel Then
                    For Each Activa In ActivaOBJ.Controls
                        If TypeOf (Activa) Is RadioButton Then
                            If Mid(Trim(Activa.Name), 1, 4) = PrefijoRDB Then
                                control = Mid(Trim(Activa.Name), 5, Len(Activa.Name))
                                ' Example: a button named "rdbXActivo" with PrefijoRDB "rdbX"
                                ' reads column "Activo". A suffix that is not a column of the
                                ' result raises an exception, which stops the loop at that button
                                ' and leaves later buttons as they were.
                                If Not IsDBNull(dtpaises(Trim(control))) Then
                                    If dtpaises(Trim(control)) = 1 Then
                                        Activa.checked = True
                                    Else
                                        Activa.checked = False
                                    End If

                                Else
                                    Activa.checked = False

                                End If
                            End If
                        End If

                    Next
                End If
            Next

        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaCombo: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same lookup as VerificaLIstas, limited to rows with id_organismo = 9. Nombre is again the
    ''' whole LIKE pattern and must be added to obj.cm before fdtDataSet runs.
    ''' </summary>
    Public Function VerificaPPE(ByVal Nombre As String) As Boolean
        Dim SQL As String
        Dim obj As New ClassSQL
        Dim bolEncontrado As Boolean

        bolEncontrado = False

        SQL = "SELECT * FROM ListaRestringida "
        SQL = SQL & " WHERE Nombre LIKE @Nombre"
        SQL = SQL & " AND id_organismo = 9 "
        obj.cm.Parameters.AddWithValue("@Nombre", Nombre)
        obj.fdtDataSet(SQL)
        If obj.ds.Tables(0).Rows.Count <> 0 Then
            bolEncontrado = True
        End If

        Return bolEncontrado

    End Function

    ''' <summary>
    ''' Checks the layout of VarRFC only when Varnacionalidad is 0. Any other nationality returns
    ''' True without checking, and so does a Vartipopersona of 2 or any value other than 0 or 1. The
    ''' result starts as False, so an exception also gives False after its message.
    ''' </summary>
    Public Function ValidaRFC(ByVal Varnacionalidad As Integer, ByVal Vartipopersona As Integer, ByVal VarRFC As String) As Boolean
        Dim ValorCaracter As Integer
        Dim Fecha As String
        Dim i As Integer
        Try
            ' Nota: Esta función é válida para el primer caso dentro de tipo de persona.
            ValidaRFC = False

            If Varnacionalidad = 0 Then

                Select Case Vartipopersona
                    Case 0
                        ' Type 0 needs at least 10 characters, with the first four between A and Z
                        ' by character code, so lowercase letters and digits fail. Characters 5 to
                        ' 10 must form a date.
                        If Len(VarRFC) < 10 Then ValidaRFC = False : Exit Function
                        'Validamos las primeras 4 letras
                        For i = 1 To 4
                            ValorCaracter = Asc(Mid$(VarRFC, i, 1))
                            If ValorCaracter < Asc("A") Then ValidaRFC = False : Exit Function
                            If ValorCaracter > Asc("Z") Then ValidaRFC = False : Exit Function
                        Next

                        ' The six characters are read as YYMMDD and rearranged to DD/MM/YY.
                        ' Example: "ABCD850312" gives "12/03/85", which IsDate accepts or rejects
                        ' according to the current culture's date format. The length test uses the
                        ' untrimmed value, while the date is read from the trimmed one.
                        Fecha = Mid(Trim(VarRFC), 9, 2) & "/" & Mid(Trim(VarRFC), 7, 2) & "/" & Mid(Trim(VarRFC), 5, 2)

                        If Not IsDate(Fecha) Then ValidaRFC = False : Exit Function

                    Case 1
                        ' Type 1 needs at least 12 characters and three leading letters from A to
                        ' Z. The date sits at characters 4 to 9 when the length is 12 and at
                        ' characters 5 to 10 when it is 13; "ABC850312XX1" gives "12/03/85".
                        If Len(VarRFC) < 12 Then ValidaRFC = False : Exit Function
                        'Validamos las primeras 3 letras
                        For i = 1 To 3
                            ValorCaracter = Asc(Mid$(VarRFC, i, 1))
                            If ValorCaracter < Asc("A") Then ValidaRFC = False : Exit Function
                            If ValorCaracter > Asc("Z") Then ValidaRFC = False : Exit Function
                        Next

                        If Len(VarRFC) = 12 Then
                            Fecha = Mid(Trim(VarRFC), 8, 2) & "/" & Mid(Trim(VarRFC), 6, 2) & "/" & Mid(Trim(VarRFC), 4, 2)
                        ElseIf Len(VarRFC) = 13 Then
                            Fecha = Mid(Trim(VarRFC), 9, 2) & "/" & Mid(Trim(VarRFC), 7, 2) & "/" & Mid(Trim(VarRFC), 5, 2)
                        End If

                        ' For a length above 13 neither branch assigns Fecha, so it stays Nothing,
                        ' IsDate fails and the function returns False.
                        If Not IsDate(Fecha) Then ValidaRFC = False : Exit Function

                    Case 2
                End Select
            End If

            ValidaRFC = True
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaCombo: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Only strParam "NUMEROS" is handled, in any letter case through UCase. strCHAR is returned
    ''' when its first character is a digit and Nothing when it is not. An empty strCHAR is returned
    ''' unchanged, because InStr with an empty search string returns 1. Any other strParam ends the
    ''' function without a Return, giving Nothing.
    ''' </summary>
    Public Function ValidaCampos(ByVal strParam As String, ByVal strCHAR As String) As String
        Dim strValor As String

        strValor = UCase(strParam)

        Select Case strValor
            Case "NUMEROS"
                If InStr("0123456789", Mid(strCHAR, 1, 1).ToString, CompareMethod.Text) = 0 Then
                    Return Nothing
                Else
                    Return strCHAR
                End If
        End Select


    End Function

    ''' <summary>
    ''' Returns varValorReturn when varComodin is DBNull.Value and varComodin otherwise. A Nothing
    ''' argument is not DBNull, so it comes back as Nothing.
    ''' </summary>
    Public Function Isnull(ByVal varComodin As Object, ByVal varValorReturn As Object) As Object

        If IsDBNull(varComodin) Then
            Return varValorReturn
        Else
            Return varComodin
        End If

    End Function

    ''' <summary>
    ''' Replaces the DetLista rows of a client. It first deletes all of that client's rows, then
    ''' inserts one row for each of ARR3, ARR4, ARR1 and ARR2 that is not Nothing. Each row carries
    ''' a fixed lista name and the array joined by ObtieneCadena. Deleting first keeps a second save
    ''' from doubling the rows.
    ''' </summary>
    Public Sub GuardaValoresLista(ByVal lngIDCliente As Long)
        Dim strSQL As String
        Dim cplj As New clsComplejo
        Dim csql As New SenteciasSQL.ClassSQL

        cplj.sbInserta("delete from DetLista where id_cliente = " & lngIDCliente)

        If Not ARR3 Is Nothing Then
            strSQL = "INSERT INTO DetLista (id_cliente,lista,strmenu) "
            ' The joined text has its single quotes doubled before it is placed between quotes.
            ' Example: client 7 with ARR3 {"1","4"} gives VALUES (7,'ChkPaisNacionalidad','1|4').
            strSQL = strSQL & " VALUES (" & lngIDCliente & ",'ChkPaisNacionalidad','" & Replace(csql.ObtieneCadena(ARR3), "'", "''") & "')"
            cplj = New clsComplejo
            cplj.sbInserta(strSQL)
        End If

        If Not ARR4 Is Nothing Then
            strSQL = "INSERT INTO DetLista (id_cliente,lista,strmenu) "
            strSQL = strSQL & " VALUES (" & lngIDCliente & ",'CHKPaisRes','" & Replace(csql.ObtieneCadena(ARR4), "'", "''") & "')"
            cplj = New clsComplejo
            cplj.sbInserta(strSQL)
        End If


        If Not ARR1 Is Nothing Then
            strSQL = "INSERT INTO DetLista (id_cliente,lista,strmenu) "
            strSQL = strSQL & " VALUES (" & lngIDCliente & ",'CHKProductos','" & Replace(csql.ObtieneCadena(ARR1), "'", "''") & "')"
            cplj = New clsComplejo
            cplj.sbInserta(strSQL)
        End If

        If Not ARR2 Is Nothing Then
            strSQL = "INSERT INTO DetLista (id_cliente,lista,strmenu) "
            strSQL = strSQL & " VALUES (" & lngIDCliente & ",'CHKGiro','" & Replace(csql.ObtieneCadena(ARR2), "'", "''") & "')"
            cplj = New clsComplejo
            cplj.sbInserta(strSQL)
        End If
    End Sub

    ''' <summary>
    ''' Joins the elements of arr with "|" and drops the final separator, so {"A","B","C"} gives
    ''' "A|B|C". An empty array leaves strCadena as Nothing, and strCadena.Length then raises an
    ''' exception that is not caught here.
    ''' </summary>
    Public Function ObtieneCadena(ByVal arr As Array) As String
        Dim strCadena As String
        Dim i As Integer

        For i = 0 To UBound(arr)
            strCadena = strCadena & arr(i) + "|"
        Next

        strCadena = Mid(strCadena, 1, strCadena.Length - 1)

        Return strCadena

    End Function
    ''' <summary>
    ''' Checks items of Listas from the answers stored for a client. Each row's orden minus 1 is the
    ''' zero-based index of the item to check. Nothing is unchecked, so items already checked stay
    ''' checked.
    ''' </summary>
    Public Sub LlenaLista(ByRef Listas As CheckedListBox, ByVal varIDCliente As Long, ByVal strNombre As String)
        Dim obj As New ClassSQL
        Dim varOrden As String
        Dim i As Integer
        Dim dtPreguntas As DataRow
        Dim strSQL As String

        strSQL = "SELECT p.orden " _
               & " FROM Kyc_Respuestaopciones r inner join Kyc_PreguntaOpciones p on r.Id_PreguntaOpcion = p.Id_PreguntaOpcion "
        ' The client id is placed in the text directly, while the alias goes in as @Alias, which
        ' is added to obj.cm before fdtDataSet runs the command.
        strSQL = strSQL + "WHERE r.id_cliente = " & varIDCliente & "and alias =  @Alias"
        obj.cm.Parameters.AddWithValue("@Alias", strNombre)

        obj.fdtDataSet(strSQL)

        For i = 0 To obj.ds.Tables(0).Rows.Count - 1
            dtPreguntas = obj.ds.Tables(0).Rows(i)
            ' Example: orden 3 checks the third item, at index 2. An orden below 1 or beyond the
            ' item count makes SetItemChecked raise an exception that this method does not catch.
            varOrden = dtPreguntas.Item("orden") - 1
            Listas.SetItemChecked(varOrden, True)
        Next

    End Sub

    ''' <summary>
    ''' Same query and checking rule as LlenaLista.
    ''' </summary>
    Public Sub LlenaLista2(ByRef Listas As CheckedListBox, ByVal varIDCliente As Long, ByVal strNombre As String)
        Dim obj As New ClassSQL
        Dim varOrden As String
        Dim i As Integer
        Dim dtPreguntas As DataRow
        Dim strSQL As String

        strSQL = "SELECT p.orden " _
               & " FROM Kyc_Respuestaopciones r inner join Kyc_PreguntaOpciones p on r.Id_PreguntaOpcion = p.Id_PreguntaOpcion "
        strSQL = strSQL + "WHERE r.id_cliente = " & varIDCliente & "and alias =  @Alias"
        obj.cm.Parameters.AddWithValue("@Alias", strNombre)

        obj.fdtDataSet(strSQL)

        For i = 0 To obj.ds.Tables(0).Rows.Count - 1
            dtPreguntas = obj.ds.Tables(0).Rows(i)
            varOrden = dtPreguntas.Item("orden") - 1
            Listas.SetItemChecked(varOrden, True)
        Next

    End Sub

    ''' <summary>
    ''' Reads the bytes column of the tbl_evidencias row whose idarchivo equals IdArchivo, opening
    ''' and closing Conexion around the call. When no row matches, ExecuteScalar returns Nothing and
    ''' so does this method. A DBNull value cannot be cast to a byte array, so it ends in the Catch,
    ''' which also returns Nothing.
    ''' </summary>
    Public Function ObtenerArchivoAlarma(ByVal IdArchivo As String) As Byte()

        Dim SQL As String
        Dim Bytes() As Byte

        Try

            SQL = "Select bytes from tbl_evidencias where idarchivo = @IdArchivo"
            Conexion.Open()
            cm.Connection = Conexion
            cm.CommandText = SQL
            ' cm is the shared command, so parameters left by an earlier call are removed before
            ' @IdArchivo is added.
            cm.Parameters.Clear()
            cm.Parameters.AddWithValue("@IdArchivo", IdArchivo)
            Bytes = cm.ExecuteScalar

        Catch ex As Exception
            Conexion.Close()
            MessageBox.Show("Error en ClassSQL; ObtenerArchivoAlarma: ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing

        End Try

        Conexion.Close()

        Return Bytes

    End Function

End Class
End Namespace
