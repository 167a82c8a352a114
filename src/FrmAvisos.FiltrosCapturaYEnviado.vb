' Filters what users may type into the name, address, RFC and CURP fields, closes the form, and
' marks a notice as sent. The financial entity name box screens each key press against a fixed set
' of allowed characters. The other boxes check their whole text on every change with
' CaracteresNoValidos, each passing its own mode number, and clear the box on failure. CargaGridAN
' queries IEF_AVISOS by status, and the history checkbox widens the query. BtnEnviado_Click asks
' for confirmation, calls ActualizaEnviado, and reloads the grid through CargaGridA("C") only when
' history is checked.
Partial Public Class FrmAvisos
    Inherits System.Windows.Forms.Form

    Private Sub TxtNombreEFE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNombreEFE.KeyPress
        ' Backspace is appended to the allowed set so the user can still delete characters while
        ' every other key is filtered.
        Dim acepta As String = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." + Convert.ToChar(Keys.Back)
        ' The key is upper-cased before the lookup, so lowercase letters pass too: 'ñ' becomes
        ' 'Ñ', which is in the set.
        Dim Letra As Char = UCase(e.KeyChar)
        ' Codes 24, 22 and 3 are the control characters for Ctrl+X, Ctrl+V and Ctrl+C, so cut,
        ' paste and copy are let through even though they are not in the set.
        If Not acepta.Contains(Letra) And Not Asc(e.KeyChar) = 24 And Not Asc(e.KeyChar) = 22 And Not Asc(e.KeyChar) = 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Setting Handled keeps the rejected character out of the text box.
            e.Handled = True
        End If
    End Sub

    Private Sub TxtNombreEFE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNombreEFE.TextChanged
        'Validacion de Caracteres
        If CaracteresNoValidos(Me.TxtNombreEFE.Text, 3) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            ' The whole field is emptied, not just the offending character.
            Me.TxtNombreEFE.Text = ""
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub TxtEstadoS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEstadoS.TextChanged
        'Validacion de Caracteres
        If CaracteresNoValidos(Me.TxtEstadoS.Text, 4) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            Me.TxtEstadoS.Text = ""
        End If
    End Sub

    Private Sub TxtCiudadS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCiudadS.TextChanged
        'Validacion de Caracteres
        If CaracteresNoValidos(Me.TxtCiudadS.Text, 1) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            Me.TxtCiudadS.Text = ""
        End If
    End Sub

    Private Sub TxtColoniaS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtColoniaS.TextChanged
        'Validacion de Caracteres
        If CaracteresNoValidos(Me.TxtColoniaS.Text, 1) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            Me.TxtColoniaS.Text = ""
        End If
    End Sub

    Private Sub GbPE_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GbPE.Enter

    End Sub

    Private Sub DgvPersonas_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPersonas.CellContentClick

    End Sub

    Private Sub CargaGridAN(ByVal Estatus As String)
        Dim cConexion As New clsComplejo
        Dim CatDatos As New ClassCatalogos
        Dim Consulta As String
        Dim dr As DataRow
        Dim filas As New ArrayList
        Dim objDataSet As New DataSet
        Try

            ' Apostrophes in the status are doubled so they cannot close the SQL literal; for
            ' example O'B is sent as 'O''B'. Double-quoted aliases let column headers contain
            ' spaces.
            Consulta = "SELECT IDAVISO,ID_ORG_REGULADOR AS ORGANISMO,CLAVE_INSTITUCION AS INSTITUCION,FECHA_FIRMA AS " + """FECHA FIRMA""" + ",TIPO_VIGENCIA,INICIO_VIGENCIA,FIN_VIGENCIA,OBJETO_CONVENIO AS " + """OBJETO DEL CONVENIO""" + ",CLAVE_PAIS,UNIFICADO,DOMICILIO_UNIFICADO,CIUDAD_POBLACIONU,COLONIAU,CODIGO_POSTALU,ESTADO_PROVINCIAS,CODIGO_POSTALS," + _
                    "CIUDAD_POBLACIONS,COLONIAS,CALLES,NUM_EXTS,NUM_INTS,NOM_ENT_FIN_EXT AS " + """ENTIDAD FINANCIERA EXTRANJERA""" + ",ESTATUS FROM IEF_AVISOS WHERE ESTATUS = '" + Replace(Estatus, "'", "''") + "'"
            If (ChkHistoria.Checked = True) Then
                ' The clause is appended after the WHERE condition, so rows with status E are
                ' returned in addition to the requested status.
                Consulta = Consulta + " OR ESTATUS = 'E'"
            End If
            objDataSet = cConexion.fdtDataSet(Consulta)
            ' Re-selection happens only when the query returned rows and the grid has a current
            ' row, which avoids a null reference.
            If objDataSet.Tables(0).Rows.Count > 0 AndAlso DgvAvisos.CurrentRow IsNot Nothing Then
                DgvAvisos.CurrentRow.Selected = True
            End If

        Catch ex As Exception
            MessageBox.Show("Error al cargar llenar Grid" + ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub TxtRFC_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles TxtRFC.MaskInputRejected

    End Sub

    Private Sub TxtRFC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRFC.TextChanged
        'Validacion de Caracteres
        If CaracteresNoValidos(Me.TxtRFC.Text.Replace(Me.TxtRFC.PromptChar, ""), 5) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            Me.TxtRFC.Text = ""
        End If
    End Sub

    Private Sub TxtCurp_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles TxtCurp.MaskInputRejected

    End Sub

    Private Sub TxtCurp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurp.TextChanged
        'Validacion de Caracteres
        If CaracteresNoValidos(Me.TxtCurp.Text.Replace(Me.TxtCurp.PromptChar, ""), 5) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            Me.TxtCurp.Text = ""
        End If
    End Sub

    Private Sub DgvAvisos_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvAvisos.RowLeave

    End Sub

    Private Sub BtnEnviado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEnviado.Click
        Dim cConexion As New clsComplejo
        Dim CatDatos As New ClassCatalogos
        Dim Consulta As String
        Dim dr As DataRow
        Dim filas As New ArrayList
        Dim objDataSet As New DataSet
        ' Nothing is changed unless the user answers OK.
        If (MsgBox("¿ Desea marcar el registro como enviado ?", MsgBoxStyle.OkCancel, "Mensaje") = MsgBoxResult.Ok) Then
            ActualizaEnviado()
            ' The grid is reloaded with status C only when the history checkbox is on; otherwise
            ' it is left as it is.
            If (ChkHistoria.Checked = True) Then
                CargaGridA("C")
            End If
        End If
    End Sub

    Private Sub DgvAvisos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvAvisos.SelectionChanged

    End Sub

    Private Sub DgvAvisos_TabStopChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvAvisos.TabStopChanged

    End Sub
End Class
