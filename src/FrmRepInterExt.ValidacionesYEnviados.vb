' Input checks and record actions for the foreign-entity report form. The KeyPress handlers filter
' each keystroke against one of three allowed-character sets. The TextChanged handlers re-check
' the whole text with CaracteresNoValidos and clear the box when anything outside the set gets in,
' for example through a paste. VALIDACIONES collects every missing or invalid field into a single
' message and returns True only when there is none. The grid and button handlers remove rows from
' the report grid, look up a report by folio, and mark a folio as ENVIADO through clsComplejo SQL
' calls.
Imports System.Text.RegularExpressions

Partial Public Class FrmRepInterExt
    Inherits System.Windows.Forms.Form

    Private Sub DGVDatosReporte_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVDatosReporte.CellDoubleClick
        Dim opcion As String
        Dim fila As Integer
        ' A RowIndex of -1 means the column header was double-clicked, so there is no data row to
        ' delete.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' MsgBox returns a MsgBoxResult, which is converted to its numeric text here. The
        ' comparison with vbNo still works through VB's implicit conversion.
        opcion = MsgBox("¿ Desea eliminar el registro seleccionado ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If opcion = vbNo Then
            Exit Sub
        End If
        ' Removes the row that was double-clicked, given by e.RowIndex.
        fila = e.RowIndex
        DGVDatosReporte.Rows.RemoveAt(fila)
        DGVDatosReporte.Refresh()
    End Sub

    ''' <summary>
    ''' IsMatch succeeds when the pattern matches anywhere in Cadena. A pattern must be anchored
    ''' with ^ and $ to test the whole string, so "[0-9]+" accepts "ab1".
    ''' </summary>
    Private Function ValidarExpresion(ByVal Cadena As String, ByVal Expresion As String) As Boolean
        Dim Coincide As Regex = New Regex(Expresion)
        ValidarExpresion = Coincide.IsMatch(Cadena)
    End Function

    Private Sub TxtNomEntExt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNomEntExt.KeyPress
        Dim caracteres As String
        Dim sEdit As String
        ' Set 1 allows digits, space, letters including Ñ, and #-.,&_@'. Convert.ToChar(8) adds
        ' Backspace so the user can still delete. The same set is used by CaracteresNoValidos and
        ' ReemplazaCaracNoValidos when they are given type 1.
        caracteres = "0123456789 ABCDEFGHIJKLMNÑOPQRSTUVWXYZ#-.,&_@'" & Convert.ToChar(8)
        ' The key is uppercased before the lookup, so "a" and "ñ" are accepted because "A" and "Ñ"
        ' are in the set.
        sEdit = UCase(e.KeyChar)
        ' ASCII 3, 22 and 24 are the Ctrl+C, Ctrl+V and Ctrl+X control characters. They pass so
        ' copy, paste and cut keep working. Pasted text skips this filter and is checked by
        ' TxtNomEntExt_TextChanged instead.
        If Not caracteres.Contains(sEdit) And Not Asc(e.KeyChar) = 24 And Not Asc(e.KeyChar) = 22 And Not Asc(e.KeyChar) = 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: 0123456789ABCDEFGHIJKLMNÑOPQRSTUVWXYZ#-.,&_@'", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Setting Handled to True drops the keystroke, so the text box never receives it.
            e.Handled = True
        End If
    End Sub

    Private Sub TxtCargoFuncExtra_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCargoFuncExtra.KeyPress
        Dim caracteres As String
        Dim sEdit As String
        ' Set 3 allows only letters, space, apostrophe and period. It is shared by both job-title
        ' boxes and matches type 3 in CaracteresNoValidos.
        caracteres = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Convert.ToChar(8)
        sEdit = UCase(e.KeyChar)
        If Not caracteres.Contains(sEdit) And Not Asc(e.KeyChar) = 24 And Not Asc(e.KeyChar) = 22 And Not Asc(e.KeyChar) = 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Handled = True
        End If
    End Sub

    Private Sub TxtCargoFuncVaDirigido_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCargoFuncVaDirigido.KeyPress
        Dim caracteres As String
        Dim sEdit As String
        caracteres = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Convert.ToChar(8)
        sEdit = UCase(e.KeyChar)
        If Not caracteres.Contains(sEdit) And Not Asc(e.KeyChar) = 24 And Not Asc(e.KeyChar) = 22 And Not Asc(e.KeyChar) = 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Handled = True
        End If
    End Sub

    Private Sub TxtArchivoAnexo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtArchivoAnexo.KeyPress
        Dim caracteres As String
        Dim sEdit As String
        ' Set 2 allows digits, letters and underscore, with no space. It matches type 2 in
        ' CaracteresNoValidos.
        caracteres = "0123456789ABCDEFGHIJKLMNÑOPQRSTUVWXYZ_" & Convert.ToChar(8)
        sEdit = UCase(e.KeyChar)
        If Not caracteres.Contains(sEdit) And Not Asc(e.KeyChar) = 24 And Not Asc(e.KeyChar) = 22 And Not Asc(e.KeyChar) = 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: 0123456789ABCDEFGHIJKLMNÑOPQRSTUVWXYZ_", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Returns True as soon as any character of Cadena falls outside the set picked by
    ''' TipoCarctPermitidos. For example, "ABC$" with type 1 stops at "$" and returns True.
    ''' </summary>
    Private Function CaracteresNoValidos(ByVal Cadena As String, ByVal TipoCarctPermitidos As Integer) As Boolean
        Dim caracteres As String = Nothing
        Dim Invalido As Boolean = False
        Dim CarctNoValido As String = ""

        Select Case TipoCarctPermitidos
            Case 1
                caracteres = "0123456789 ABCDEFGHIJKLMNÑOPQRSTUVWXYZ#-.,&_@'" & Convert.ToChar(8)
            Case 2
                caracteres = "0123456789ABCDEFGHIJKLMNÑOPQRSTUVWXYZ_" & Convert.ToChar(8)
            Case 3
                caracteres = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Convert.ToChar(8)
        End Select

        ' Each character is uppercased before the lookup, so lowercase letters pass. An empty
        ' string returns False. Only 1, 2 or 3 may be passed; any other value leaves caracteres as
        ' Nothing, and non-empty input then throws.
        For i = 1 To Cadena.Length
            ' Mid is 1-based, so i runs from 1 to Length and reads one character per pass.
            CarctNoValido = UCase(Mid(Cadena, i, 1))
            If Not caracteres.Contains(CarctNoValido) Then
                Invalido = True
                Exit For
            End If
        Next

        Return Invalido
    End Function

    ''' <summary>
    ''' Returns Cadena trimmed, with every character outside the chosen set removed. For example, "
    ''' AB$C " with type 2 becomes "ABC". As in CaracteresNoValidos, a type other than 1, 2 or 3
    ''' leaves caracteres as Nothing.
    ''' </summary>
    Private Function ReemplazaCaracNoValidos(ByVal Cadena As String, ByVal TipoCarctPermitidos As Integer) As String
        Dim caracteres As String = Nothing
        Dim CarctNoValido As String = ""
        Dim nstring As String
        nstring = Cadena.Trim

        Select Case TipoCarctPermitidos
            Case 1
                caracteres = "0123456789 ABCDEFGHIJKLMNÑOPQRSTUVWXYZ#-.,&_@'" & Convert.ToChar(8)
            Case 2
                caracteres = "0123456789ABCDEFGHIJKLMNÑOPQRSTUVWXYZ_" & Convert.ToChar(8)
            Case 3
                caracteres = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Convert.ToChar(8)
        End Select

        ' The loop walks the untrimmed Cadena but edits the trimmed copy. Replace removes every
        ' occurrence of a bad character at once, so a later repeat of it finds nothing left to
        ' remove.
        For i = 1 To Cadena.Length
            ' Characters are not uppercased here, so the check is case-sensitive. A lowercase "a"
            ' is not in any set and is removed.
            CarctNoValido = Mid(Cadena, i, 1)
            If Not caracteres.Contains(CarctNoValido) Then
                nstring = Replace(nstring, CarctNoValido, "")
            End If
        Next

        Return nstring
    End Function
    ''' <summary>
    ''' Runs every check rather than stopping at the first failure, so the user sees all problems in
    ''' one dialog. Each message ends with Chr(13) to put it on its own line.
    ''' </summary>
    Private Function VALIDACIONES() As Boolean
        Dim exito As Boolean = False
        ' mensaje starts as Nothing and stays Nothing only if no check appends to it. That is what
        ' decides the result at the end.
        Dim mensaje As String = Nothing
        If CboEntidad.Text = "Seleccionar Entidad" Then  'SELECCIONAR UNA ENTIDAD
            mensaje = mensaje & "Es necesario seleccionar la entidad" & Chr(13)
        End If
        ' An empty box adds only this message, because CaracteresNoValidos returns False for an
        ' empty string. The same holds for the other text fields.
        If TxtNomEntExt.Text = "" Then   'NOMBRE DE LA ENTIDAD EXTRANJERA
            mensaje = mensaje & "Es necesario capturar el nombre de la entidad extranjera" & Chr(13)
        End If
        If CaracteresNoValidos(TxtNomEntExt.Text, 1) = True Then 'CARACTERES INVALIDOS EN EL NOMBRE DE LA ENTIDAD EXTRANJERA
            mensaje = mensaje & "Caracter invalido en el nombre de la entidad extranjera" & Chr(13)
        End If
        If CmbPais.Text = "Seleccionar Pais" Then  'SELECCIONAR UN PAIS
            mensaje = mensaje & "Es necesario seleccionar el país de la entidad extranjera" & Chr(13)
        End If
        ' Both the placeholder and "Ninguno" count as no country chosen and produce the same
        ' message.
        If CmbPais.Text = "Ninguno" Then  'SELECCIONAR UN PAIS
            mensaje = mensaje & "Es necesario seleccionar el país de la entidad extranjera" & Chr(13)
        End If
        If TxtCargoFuncExtra.Text = "" Then   'CARGO DEL FUNCIONARIO EXTRANJERO
            mensaje = mensaje & "Es necesario capturar el cargo del funcionario extranjero" & Chr(13)
        End If
        If CaracteresNoValidos(TxtCargoFuncExtra.Text, 3) = True Then  'CARACTERES INVALIDOS EN EL CARGO DEL FUNCIONARIO EXTRANJERO
            mensaje = mensaje & "Caracter invalido en el cargo del funcionario extranjero" & Chr(13)
        End If
        If TxtCargoFuncVaDirigido.Text = "" Then   'CARGO DEL FUNCIONARIO A QUIEN LLEGA
            mensaje = mensaje & "Es necesario capturar el cargo del funcionario a quien va dirigido" & Chr(13)
        End If
        If CaracteresNoValidos(TxtCargoFuncVaDirigido.Text, 3) = True Then  'CARACTERES INVALIDOS EN EL CARGO DEL FUNCIONARIO A QUIEN LLEGA
            mensaje = mensaje & "Carácter invalido en el cargo del funcionario a quien va dirigido" & Chr(13)
        End If
        If TxtArchivoAnexo.Text = "" Then     'ARCHIVO ANEXO A
            mensaje = mensaje & "Es necesario capturar el nombre del archivo anexo A" & Chr(13)
        End If
        If CaracteresNoValidos(TxtArchivoAnexo.Text, 2) = True Then  'CARACTERES INVALIDOS EN EL NOMBRE DEL ARCHIVO ANEXO A
            mensaje = mensaje & "Caracter invalido en el nombre del archivo anexo A" & Chr(13)
        End If
        If CboTipoPersona.Text = "Seleccionar Tipo de Persona" Then  'TIPO DE PERSONA
            mensaje = mensaje & "Es necesario seleccionar el tipo de persona" & Chr(13)
        End If
        If DGVOperaciones.Rows.Count = 0 Then  'DATAGRIDVIEW OPERACIONES (VACIO)
            mensaje = mensaje & "Es necesario seleccionar algún cliente dando doble click en la lista clientes" & Chr(13)
        End If
        If DGVDatosReporte.Rows.Count = 0 Then  'DATAGRIDVIEW OPERACIONES (VACIO)
            mensaje = mensaje & "Es necesario seleccionar alguna operación dando doble click en la lista operaciones" & Chr(13)
        End If

        ' Any appended message shows the dialog and leaves exito False. Only a clean run returns
        ' True.
        If mensaje IsNot Nothing Then
            MsgBox(mensaje, MsgBoxStyle.Exclamation, "Mensaje")
        Else
            exito = True
        End If
        Return exito
    End Function

    Private Sub dtpFechaRecepcion_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaRecepcion.ValueChanged
        Dim FechaActual As New DateTime
        Dim FechaCadena As New DateTime

        FechaActual = Now()
        FechaCadena = dtpFechaRecepcion.Value

        ' Now() includes the time of day, so the picked value is compared down to the time. The
        ' dialog is only a warning; the picked date stays in the control.
        If FechaCadena > FechaActual Then
            MsgBox("La fecha de recepción no puede ser mayor a la fecha de hoy", MsgBoxStyle.Critical)
        Else
        End If

    End Sub

    Private Sub CboTipoPersona_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboTipoPersona.SelectionChangeCommitted

    End Sub

    Private Sub TxtNomEntExt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNomEntExt.TextChanged
        ' Clearing Text raises TextChanged again. The empty string passes CaracteresNoValidos, so
        ' the handler runs once more and does nothing.
        If CaracteresNoValidos(TxtNomEntExt.Text, 1) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtNomEntExt.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Uses set 3, the same set TxtCargoFuncExtra_KeyPress filters with, so typed and pasted text
    ''' follow one rule.
    ''' </summary>
    Private Sub TxtCargoFuncExtra_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCargoFuncExtra.TextChanged
        If CaracteresNoValidos(TxtCargoFuncExtra.Text, 3) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtCargoFuncExtra.Text = ""
        End If
    End Sub
    Private Sub TxtCargoFuncVaDirigido_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCargoFuncVaDirigido.TextChanged
        If CaracteresNoValidos(TxtCargoFuncVaDirigido.Text, 3) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtCargoFuncVaDirigido.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Uses set 2, matching TxtArchivoAnexo_KeyPress.
    ''' </summary>
    Private Sub TxtArchivoAnexo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtArchivoAnexo.TextChanged
        If CaracteresNoValidos(TxtArchivoAnexo.Text, 2) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtArchivoAnexo.Text = ""
        End If
    End Sub
    Private Sub CmdEnviados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEnviados.Click
        Dim tablas As New clsComplejo
        Dim dot As String
        Dim sSQL As String = ""
        Try
            ' TxtFolio holds the folio of the loaded record. An empty or all-space value means no
            ' record is loaded, so nothing is updated.
            If TxtFolio.Text.Trim = "" Then
                MsgBox("Seleccione un registro por favor", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            dot = MsgBox("¿ Desea marcar el registro como enviado ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If dot = vbNo Then
                Exit Sub
            End If

            ' Single quotes in the folio are doubled so the value stays inside the SQL string
            ' literal. For example, A'1 becomes 'A''1'.
            sSQL = "UPDATE IEF_REPORTE_ENT_EXT SET STATUS = 'ENVIADO' WHERE FOLIO = '" & Replace(TxtFolio.Text, "'", "''") & "' "
            tablas.sbModifica2(sSQL)
            ' LblReporte is hidden only after sbModifica2 returns without throwing. If the call
            ' throws, the Catch shows the error and the label stays as it was.
            LblReporte.Visible = False
            MsgBox("El registro se actualizo como enviado", MsgBoxStyle.Exclamation)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub CmdBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBuscar.Click
        Dim SQL As String = ""
        Dim dsClave As New DataSet
        Dim tablas As New clsComplejo

        ' Quotes are escaped the same way as in CmdEnviados_Click. The query is not wrapped in
        ' Try, so a database error propagates out of this handler.
        SQL = "SELECT ANIO,CONSECUTIVO,FOLIO,ENTIDAD_EXTRAN_SOLIC,FECHA_RECEP_SOLIC FROM IEF_REPORTE_ENT_EXT WHERE FOLIO = '" & Replace(TxtFolioBusca.Text.Trim, "'", "''") & "'"
        dsClave = tablas.fdtDataSet(SQL)
        DGVBuscaDatos.DataSource = dsClave.Tables(0)

        ' The column lookups by name require the SELECT list above to keep these exact column
        ' names. A missing column makes Columns(name) return Nothing and the property set throw.
        DGVBuscaDatos.Columns("ANIO").Visible = False
        DGVBuscaDatos.Columns("CONSECUTIVO").Visible = False
        DGVBuscaDatos.Columns("FOLIO").Width = 80
        DGVBuscaDatos.Columns("ENTIDAD_EXTRAN_SOLIC").Width = 300
        DGVBuscaDatos.Columns("FECHA_RECEP_SOLIC").Width = 100

    End Sub

    Private Sub DGVBuscaDatos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscaDatos.CellContentClick

    End Sub
End Class
