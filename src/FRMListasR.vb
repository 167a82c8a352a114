Imports System.Data.SqlClient
Imports C1.Win.C1TrueDBGrid
''' <summary>
''' Search form for the restricted lists. Loading fills the organism and country combos and checks
''' whether full-text search is available. The search button builds one stored-procedure call from
''' the selected match option and binds its result to the grid. That call is kept in
''' clsVaribles.strSQL so the export button can run it again. The string helpers and
''' VerificacionListasRestringidasRiesgo form a separate name-scoring routine that does not depend
''' on the form's controls.
''' </summary>
Public Class FRMListasR

    ''' <summary>
    ''' Set by ValidateFullTextIndex. It ends True only when both the server-level and the
    ''' database-level full-text checks return 1. Load reads it to decide whether opt_Free
    ''' (approximate search) can be used.
    ''' </summary>
    Public lbFullTextIndex As Boolean

    ''' <summary>
    ''' ValidateFullTextIndex must run before lbFullTextIndex is read below, because the field is
    ''' only meaningful once that check has run. Any exception in the steps here is shown in a
    ''' critical message box and the remaining defaults are not applied.
    ''' </summary>
    Private Sub FRMListasR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cls As New clsComplejo
        Try
            cls.sbLlenaCombo("sp_ConsultarOrgInternacionales ", cmbOrganismo)
            cls = New clsComplejo
            cls.sbLlenaCombo("sp_ConsultarPais ", cmbPaises)
            ' Clearing both selections means no organism or country filter is applied until the
            ' user picks one. CmdBusqueda sends NULL when SelectedIndex is -1.
            cmbOrganismo.SelectedIndex = -1
            cmbPaises.SelectedIndex = -1
            ValidateFullTextIndex()
            ' Both branches leave Exact as the default choice. The only difference is whether the
            ' approximate (free-text) option can be chosen.
            If lbFullTextIndex = False Then
                opt_Free.Enabled = False     'Aproximada
                opt_Contents.Enabled = True   'Porcentaje
                opt_Exact.Checked = True         'Exacta
            Else
                opt_Free.Enabled = True    'Aproximada
                opt_Contents.Enabled = True  'Porcentaje
                opt_Exact.Checked = True         'Exacta
            End If
            ' Field0 and Field3 are the checkboxes whose states are passed to every search
            ' procedure, so these are the ones turned on by default.
            chk_Field0.Checked = True
            chk_Field3.Checked = True
            opt_EstatusTodos.Checked = True
            Me.Text = "Búsqueda en Listas Restringidas"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Zenlerio")
        End Try
    End Sub

    ''' <summary>
    ''' Starts from True, and any missing row, NULL, or value other than 1 turns the flag False. The
    ''' database-level query only runs if the server-level one passed. Exceptions are swallowed: the
    ''' flag keeps whatever value it had when the failure happened, and no message is shown.
    ''' </summary>
    Public Sub ValidateFullTextIndex()
        Dim sqlstatement As String
        Dim cls As New clsComplejo
        Try

            lbFullTextIndex = True

            ' FULLTEXTSERVICEPROPERTY returns 1 when the full-text component is installed on the
            ' SQL Server instance, 0 when it is not, and NULL for an unknown property.
            sqlstatement = "Select FULLTEXTSERVICEPROPERTY('IsFullTextInstalled ')"
            cls.fdtDataSet(sqlstatement)
            If cls.ds.Tables(0).Rows.Count = 0 Then
                lbFullTextIndex = False
            ElseIf cls.ds.Tables(0).Rows.Count = 1 Then
                If IsDBNull(cls.ds.Tables(0).Rows(0).Item(0)) OrElse Convert.ToInt32(cls.ds.Tables(0).Rows(0).Item(0)) <> 1 Then
                    lbFullTextIndex = False
                End If
            Else
                lbFullTextIndex = False
            End If

            If lbFullTextIndex = False Then
                MsgBox("No se ha instalado el servicio 'Full Text Index' en el servidor de base de datos." & vbCrLf & _
                 "Las opciones de búsqueda avanzada no estarán disponibles.", MsgBoxStyle.Information, "Zenlerio")
            Else
                ' The current connection's database name is concatenated into the literal.
                ' DATABASEPROPERTYEX then reports whether full-text indexing is enabled for that
                ' specific database.
                sqlstatement = "Select DATABASEPROPERTYEX('" & cls.cn.Database & "','IsFulltextEnabled')"
                ' Drops the first query's result before running the second, so the Tables(0)
                ' checked below is not left pointing at the server-level answer.
                cls.ds.Tables.Clear()
                cls.fdtDataSet(sqlstatement)
                If cls.ds.Tables(0).Rows.Count = 0 Then
                    lbFullTextIndex = False
                ElseIf IsDBNull(cls.ds.Tables(0).Rows(0).Item(0)) OrElse Convert.ToInt32(cls.ds.Tables(0).Rows(0).Item(0)) <> 1 Then
                    lbFullTextIndex = False
                End If
                If lbFullTextIndex = False Then
                    MsgBox("El servicio 'Full Text Index' está instalado, pero no se ha habilitado para la base de datos de Zenlerio." & vbCrLf & _
                     "Las opciones de búsqueda avanzada no estarán disponibles.", MsgBoxStyle.Information, "Zenlerio")
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Trims the input, then replaces every character of the chosen set with a space rather than
    ''' deleting it, so words on either side stay apart. For example, with the set "*." the input
    ''' "S.A." becomes "S A ". Leading spaces created by a replacement are not trimmed again.
    ''' </summary>
    Public Function My_CleanStr(strTheString As String, Optional strTheChars As String = "", Optional blnIncluded As Boolean = False) As String
        'Eliminar caracteres especiales
        Dim i As Integer
        Dim Lon As Integer
        Dim temp As String
        Dim CaracteresEspeciales As String = ""

        temp = Trim(strTheString)
        ' Blank or all-space input returns an empty string straight away.
        If temp = "" Then
            My_CleanStr = temp
            Exit Function
        End If

        ' With no extra characters given, the set is the double quote, the apostrophe, the pipe
        ' and the semicolon. With extra characters, blnIncluded decides whether they are added to
        ' that default set or used instead of it. VerificacionListasRestringidasRiesgo passes "*."
        ' without blnIncluded, so only asterisks and periods are replaced there.
        If Trim(strTheChars) = "" Then
            CaracteresEspeciales = ControlChars.Quote & "'|;"
        Else
            If blnIncluded Then
                CaracteresEspeciales = ControlChars.Quote & "'|;" & Trim(strTheChars)
            ElseIf Not (blnIncluded) Then
                CaracteresEspeciales = Trim(strTheChars)
            End If
        End If
        Lon = Len(CaracteresEspeciales)

        For i = 1 To Lon
            temp = Replace(temp, Mid(CaracteresEspeciales, i, 1), " ")
        Next
        My_CleanStr = temp
    End Function

    ''' <summary>
    ''' Each entry in this list carries a space on both sides, so it only matches a whole word or
    ''' word pair. It is overwritten with the same number of spaces, which keeps the string length
    ''' and the separation between words. Entries are tried in list order.
    ''' </summary>
    Public Function My_ExtractFix(strTheString As String) As String
        'Extraer palabras que pueden obviarse en las búsquedas
        Dim strTemp As String = " AC ; A C ; CV ; C V ; DE ; DEL ; INC ; LA ; LAS ; OF ; S A ; SA ; SC ; S C ; SRL "
        Dim strList() As String
        Dim strTheTemp As String
        Dim j As Integer, i As Integer

        strList = Strings.Split(strTemp, ";")
        ' The two extra spaces let a filler word at the very end still find its trailing space.
        ' For example, "ACME S A DE C V" loses " C V ", then " DE ", then " S A ", leaving "ACME"
        ' plus spaces.
        strTheTemp = strTheString & "  "
        For i = 0 To UBound(strList)
            j = InStr(1, strTheTemp, strList(i))
            If j > 0 Then
                strTheTemp = Replace(strTheTemp, strList(i), Space(Len(strList(i))))
            End If
        Next i

        My_ExtractFix = strTheTemp
    End Function

    ''' <summary>
    ''' Copies characters one at a time. j records whether the last kept character was not a space,
    ''' so only the first space of a run is kept and leading spaces are skipped. For example, "  A
    ''' B  " becomes "A B". Only the space character is handled; tabs are left as they are.
    ''' </summary>
    Public Function My_OnlyOneSpc(ByVal strTheString As String) As String
        'Quitar espacios internos dejando uno solo
        Dim i As Integer
        Dim Lon As Integer
        Dim temp As String
        Dim temp2 As String
        Dim j As Boolean

        temp = Trim(strTheString)
        temp2 = ""
        Lon = Len(temp)
        For i = 1 To Lon
            If Mid(temp, i, 1) = " " Then
                If j Then
                    temp2 = temp2 & " "
                    j = False
                Else
                    GoTo SigProc
                End If
            Else
                temp2 = temp2 & Mid(temp, i, 1)
                j = True
            End If
SigProc:
        Next
        My_OnlyOneSpc = Trim(temp2)
    End Function

    ''' <summary>
    ''' Normalizes the search text and fetches active list entries whose name contains any of its
    ''' words. It then scores each entry from 0 to 100 against those words. The function returns
    ''' True if at least one entry scores 95 or more; database errors are rethrown.
    ''' </summary>
    Public Function VerificacionListasRestringidasRiesgo(ByVal cadenaSql As String, ByVal Tipo As Integer, ByVal Porcentaje As Long, ByVal Proceso As String, ByVal FiguraFin As String, ByVal strNIC As String, ByVal strProceso As String, ByVal strWHERE As String) As Boolean
        'Tipo = 0 ----Aproximativa
        'Tipo =-1----Porcentaje
        'Tipo= 1 ----Exacta
        Dim blnRetorno As Boolean
        Try
            blnRetorno = False
            Dim i As Long, TI As Long, sql As String, Lon As Long, j As Long
            Dim TT As Integer, TT1 As Integer, TT2 As Integer, TCad As Double, TCadComp As Integer
            Dim Per As Double, PerPal As Double, PerPals As Double, Campos As Object
            Dim Field As Object, CadComp As String
            Per = 0
            PerPal = 0
            Dim CadTemp As String


            sql = "SELECT MIN(id_ListaRestringida), nombre FROM listasRestringidas WHERE nombre is NOT NULL GROUP BY nombre "

            '*************************03/07/2007 3:06 p.m.**********************
            If strWHERE <> "" Then
                sql = sql & " AND " & strWHERE
            End If
            ' The order of steps matters: periods and asterisks become spaces, filler words such
            ' as SA or DE are blanked, runs of spaces collapse, and only then is the text
            ' uppercased. Stored names go through the same chain, so both sides compare alike.
            cadenaSql = My_OnlyOneSpc(My_ExtractFix(My_CleanStr(cadenaSql & " ", "*.")))
            cadenaSql = UCase(cadenaSql)
            '*************************03/07/2007 3:06 p.m.**********************
            Campos = Strings.Split(cadenaSql, " ")
            TT = UBound(Campos)
            CadTemp = ""
            ' The LIKE filter is only built for two or more words. For example, "JUAN PEREZ" gives
            ' " AND (nombre like '%JUAN%' OR nombre like '%PEREZ%'", and the closing parenthesis
            ' is added when the SQL is assembled. With a single word, no name filter is applied at
            ' all.
            If TT > 0 Then


                For j = 0 To TT
                    If j <> 0 Then
                        ' Apostrophes are doubled so each word stays inside its SQL string
                        ' literal.
                        CadTemp = CadTemp & " OR nombre like '%" & Replace(Campos(j), "'", "''") & "%'"
                    Else
                        CadTemp = CadTemp & " AND (nombre like '%" & Replace(Campos(j), "'", "''") & "%'"
                    End If
                Next


            Else

            End If
            '******************************************************************

            sql = "SELECT id_listarestringida, nombre "
            sql = sql & "FROM ListaRestringida"
            sql = sql & " WHERE nombre is not null "
            If TT > 0 Then
                sql = sql & CadTemp & ") "
            End If
            ' Entries with estatus 0 are never scored.
            sql = sql & " AND estatus <> 0 "
            If strWHERE <> "" Then
                sql = sql & " AND " & strWHERE
            End If
            Dim Expediente As New SenteciasSQL.ClassSQL
            Expediente.fdtDataSet(sql)

            If Expediente.ds.Tables(0).Rows.Count <> 0 Then

                Lon = Expediente.ds.Tables(0).Rows.Count

                Dim aCoincidencias(1, -1) As Object

                'recorrer todas las expedientes invocados
                For j = 0 To Lon - 1

                    TI = Expediente.ds.Tables(0).Rows(j).Item(0)
                    ' The record's name goes through the same cleaning chain as the search text,
                    ' so substring tests below compare like with like.
                    CadComp = My_OnlyOneSpc(My_ExtractFix(My_CleanStr(Expediente.ds.Tables(0).Rows(j).Item(1) & " ", "*.")))
                    CadComp = UCase(CadComp)
                    Field = Strings.Split(Trim(CadComp), " ")
                    TCadComp = UBound(Field)
                    Per = 0

                    ' recorrer SOLO las palabras del expediente que cumplan con la lista
                    If TT > -1 Then
                        'El porcentaje que abarca cada palabra con respecto al total
                        PerPal = 100 / (TT + 1)
                        PerPals = PerPal / 5
                        PerPal = PerPal - PerPals

                        For i = 0 To TT
                            If InStr(1, CadComp, Campos(i)) <> 0 Then
                                Per = Per + PerPal
                            End If
                            ' TCad is a Double, so an odd length gives a .5 value that is rounded
                            ' half-to-even when Mid takes it as an Integer. PEREZ (5 letters)
                            ' gives 3.5, which becomes 4 and tests "PERE". ANA (3 letters) gives
                            ' 2.5, which becomes 2 and tests "AN". Even lengths give exactly half
                            ' the word.
                            TCad = Len(Campos(i)) / 2 + IIf(Len(Campos(i)) Mod 2 = 0, 0, 1)
                            CadTemp = (Mid(Campos(i), 1, TCad))
                            If InStr(1, CadComp, CadTemp) <> 0 Then
                                Per = Per + PerPals
                            End If
                        Next i
                        ' TT1 and TT2 are the word counts of the search text and of the record
                        ' name.
                        TT1 = UBound(Strings.Split(Trim(cadenaSql), " ")) + 1
                        TT2 = UBound(Strings.Split(CadComp, " ")) + 1

                        ' A record with more words is scaled by 1 - 1/(its word count). Otherwise
                        ' the texts are compared by character length and scaled by 1 - 1/(the
                        ' longer length) when the lengths differ. For example, "JUAN PEREZ"
                        ' against "JUAN PEREZ LOPEZ" gives 100 × 2/3 ≈ 66.7. Against "JUANA PEREZ"
                        ' it gives 100 × 10/11 ≈ 90.9. Only an equal-length match such as "JUAN
                        ' PEREZ" keeps 100.
                        If TT2 > TT1 And Per > 0 Then
                            Per = Per * (1 - (1 / IIf(TT2 > TT1, TT2, TT1)))
                        Else
                            TT1 = Len(Trim(cadenaSql))
                            TT2 = Len(Trim(CadComp))
                            If TT2 <> TT1 And Per > 0 Then
                                Per = Per * (1 - (1 / IIf(TT2 > TT1, TT2, TT1)))
                            End If
                        End If
                    End If

                    ' Guards against a sum slightly above 100 caused by floating-point fractions,
                    ' such as thirds.
                    If Per > 100 Then
                        Per = 99
                    End If

                    ' Once any record reaches 95 the result stays True; later records cannot reset
                    ' it.
                    If Per >= 95 Then
                        blnRetorno = True
                    End If
                Next j

                Per = 0
                PerPal = 0
                PerPals = 0
            End If
        Catch ex As Exception
            Throw
        End Try
        Return blnRetorno
    End Function

    ''' <summary>
    ''' Validates the input, then builds one of three stored-procedure calls from the match option,
    ''' the combos, the status options and the Field0/Field3 checkboxes. It saves that call for
    ''' export, runs it and binds the grid. On any failure the grid and the record count are hidden.
    ''' </summary>
    Private Sub CmdBusqueda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBusqueda.Click
        Dim SqlStatement As String
        Dim strTexto As String, lOrganismo As Integer, lPais As Integer
        Dim lRecords As Long
        Try
            Dim cls As New clsComplejo
            strTexto = Trim(Text_Busqueda.Text)
            ' The empty test uses the trimmed text, but the approximate and exact branches below
            ' send Text_Busqueda.Text untrimmed.
            If strTexto = "" Then
                MsgBox("Suministre un texto a buscar.", MsgBoxStyle.Information)
                Exit Sub
            End If
            'At least one of the options to select from what fields to search in must be selected
            If chk_Field0.CheckState = CheckState.Unchecked And _
               chk_Field1.CheckState = CheckState.Unchecked And _
               chk_Field2.CheckState = CheckState.Unchecked And _
               chk_Field3.CheckState = CheckState.Unchecked Then
                MsgBox("Debe seleccionar en qué campo desea buscar.", MsgBoxStyle.Information)
                chk_Field0.Focus()
                Exit Sub
            End If

            lOrganismo = -1
            lPais = -1
            If cmbOrganismo.SelectedIndex <> -1 Then
                lOrganismo = cmbOrganismo.SelectedValue
            End If

            If cmbPaises.SelectedIndex <> -1 Then
                lPais = cmbPaises.SelectedValue
            End If

            Dim sCampos As String = ""
            If sCampos <> "" And chk_Field0.CheckState = CheckState.Checked Then sCampos = sCampos & ","
            If chk_Field0.CheckState = CheckState.Checked Then sCampos = sCampos & chk_Field0.Tag
            If sCampos <> "" And chk_Field1.CheckState = CheckState.Checked Then sCampos = sCampos & ","
            If chk_Field1.CheckState = CheckState.Checked Then sCampos = sCampos & chk_Field1.Tag
            If sCampos <> "" And chk_Field2.CheckState = CheckState.Checked Then sCampos = sCampos & ","
            If chk_Field2.CheckState = CheckState.Checked Then sCampos = sCampos & chk_Field2.Tag
            If sCampos <> "" And chk_Field3.CheckState = CheckState.Checked Then sCampos = sCampos & ","
            If chk_Field3.CheckState = CheckState.Checked Then sCampos = sCampos & chk_Field3.Tag

            ' Approximate search arguments, in order: organism id or NULL, a literal NULL, the
            ' country text from txtpais (quoted) or NULL, the search text, and the Field0 and
            ' Field3 CheckState values (0 unchecked, 1 checked). Last comes status 1 or 0; no
            ' status argument is sent when "all" is selected.
            If opt_Free.Checked Then
                ' With nothing selected, SelectedValue is Nothing, the comparison is false, and
                ' the word NULL is sent instead of an id.
                SqlStatement = "sp_ConsultarLRBuscarAproximada " & IIf(cmbOrganismo.SelectedValue <> Nothing, cmbOrganismo.SelectedValue, "NULL")
                SqlStatement = SqlStatement & ",NULL," & IIf(txtpais.Text.Trim.Length = 0, "NULL", "'" & Replace(txtpais.Text.Trim, "'", "''") & "'")
                SqlStatement = SqlStatement & ",'" & Replace(Text_Busqueda.Text, "'", "''") & "'"
                SqlStatement = SqlStatement & "," & chk_Field0.CheckState
                SqlStatement = SqlStatement & "," & chk_Field3.CheckState
                If opt_EstatusActivo.Checked = True Then
                    SqlStatement = SqlStatement & "," & 1
                ElseIf opt_EstatusInactivo.Checked = True Then
                    SqlStatement = SqlStatement & "," & 0
                End If
            ElseIf opt_Contents.Checked Then
                ' Percentage search sends the text, the organism id or NULL, the country id or
                ' NULL, and status 1, 0 or NULL. The last argument is a quoted list of column
                ' names built from Field0 and Field3.
                SqlStatement = "EXEC spListaRPorcentaje60 "
                SqlStatement = SqlStatement & "'" & Replace(strTexto, "'", "''") & "'"
                If cmbOrganismo.SelectedIndex <> -1 Then
                    SqlStatement = SqlStatement & "," & cmbOrganismo.SelectedValue
                Else
                    SqlStatement = SqlStatement & ",NULL "
                End If
                If cmbPaises.SelectedIndex <> -1 Then
                    SqlStatement = SqlStatement & "," & cmbPaises.SelectedValue
                Else
                    SqlStatement = SqlStatement & ",NULL "
                End If
                If opt_EstatusActivo.Checked Then : SqlStatement = SqlStatement & ",1 "
                ElseIf opt_EstatusInactivo.Checked Then : SqlStatement = SqlStatement & ",0 "
                ElseIf opt_EstatusTodos.Checked Then : SqlStatement = SqlStatement & ",NULL "
                Else : SqlStatement = SqlStatement & ",NULL "

                End If

                If chk_Field0.Checked And chk_Field3.Checked Then
                    SqlStatement = SqlStatement & ", 'NombreCompleto, Observaciones'"
                ElseIf chk_Field0.Checked And chk_Field3.Checked = False Then
                    SqlStatement = SqlStatement & ", 'NombreCompleto'"
                ElseIf chk_Field0.Checked = False And chk_Field3.Checked Then
                    SqlStatement = SqlStatement & ", 'Observaciones'"
                ElseIf chk_Field0.Checked = False And chk_Field3.Checked = False Then
                    ' With neither Field0 nor Field3 checked (possible when only Field1 or Field2
                    ' is ticked), the quoted string 'NULL' is sent, not SQL NULL.
                    SqlStatement = SqlStatement & ", 'NULL' "
                End If
            ElseIf opt_Exact.Checked Then

                SqlStatement = "sp_ConsultarLRBuscarExacta " & IIf(cmbOrganismo.SelectedValue <> Nothing, cmbOrganismo.SelectedValue, "NULL")
                ' Two arguments come from this one expression. With a country selected they are
                ' its id followed by NULL; without one they are NULL followed by an empty string.
                SqlStatement = SqlStatement & "," & IIf(cmbPaises.SelectedValue <> Nothing, cmbPaises.SelectedValue & ",NULL", "NULL,''")
                SqlStatement = SqlStatement & ",'" & Replace(Text_Busqueda.Text, "'", "''") & "'"
                SqlStatement = SqlStatement & "," & chk_Field0.CheckState
                SqlStatement = SqlStatement & "," & chk_Field3.CheckState
                If opt_EstatusActivo.Checked = True Then
                    SqlStatement = SqlStatement & "," & 1
                ElseIf opt_EstatusInactivo.Checked = True Then
                    SqlStatement = SqlStatement & "," & 0
                End If
            End If
            ' Kept so CmdExportar can run the same query again later.
            clsVaribles.strSQL = SqlStatement
            cls.fdtDataSetTabla(SqlStatement)
            ' The grid binds to the table named "tabla" in cls.ds, so this name must match the
            ' table that fdtDataSetTabla fills.
            grd_Busqueda.SetDataBinding(cls.ds, "tabla")
            grd_Busqueda.Visible = True
            lRecords = 0
            If cls.ds.Tables(0).Rows.Count = 0 Then
                MsgBox("No se encontraron datos para los criterios de búsqueda suministrados.", MsgBoxStyle.Information)
            Else
                lRecords = cls.ds.Tables(0).Rows.Count
            End If
            lbl_Records.Text = lRecords & " Registros."
            lbl_Records.Visible = True
        Catch ex As Exception
            grd_Busqueda.Visible = False
            lbl_Records.Visible = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Zenlerio")
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the saved search statement again instead of reading the grid. The export therefore
    ''' reflects the database as it is now, and needs a search to have been run first. A result with
    ''' no tables is treated as "no query yet", and one with no rows as "nothing to export".
    ''' </summary>
    Private Sub CmdExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExportar.Click
        'ESTO ES UNA PRUEBA 
        Dim ds As DataSet
        Dim CLASE As Object = New clsComplejo
        CLASE.fdtDataSetTabla(clsVaribles.strSQL)
        If CLASE.ds.Tables.Count = 0 Then
            MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        ElseIf CLASE.ds.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim result As DialogResult = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            ' The exporter receives a copy of the DataSet, and the form caption is used as its
            ' title.
            ds = CLASE.ds.Copy
            Dim Excel As New aExcel
            Excel.Titulo = Me.Text
            Excel.ExportDataset(ds)
        End If
    End Sub
End Class
