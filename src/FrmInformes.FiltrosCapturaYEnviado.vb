' Filters and cleans input for the address, name and charge fields of the informes form, and
' handles row deletion, closing and the mark-as-sent action. Most text boxes use a two-stage
' check. The KeyPress handler rejects a typed character whose upper-case form is missing from that
' field's whitelist. The TextChanged handler passes the whole text to CaracteresNoValidos with a
' mode number and clears the box when it returns True. The two grids remove their current row on
' double-click after a Yes/No prompt. BtnEnviado_Click calls ActualizaEnviado and then, when
' history is checked, reloads through CargaGridA.
Partial Public Class FrmInformes
    Inherits System.Windows.Forms.Form

    Private Sub TxtColoniaU_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtColoniaU.KeyPress

        ' The whitelist is upper-case only, and the typed key is upper-cased before the lookup, so
        ' "a" passes as "A" while the box still keeps the lower-case letter. Convert.ToChar(8) is
        ' the backspace character; it is appended so that deleting still works.
        Dim caract As String = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.0123456789#-,:/" & Convert.ToChar(8)

        ' Setting e.Handled to True stops the character from reaching the text box. A rejected key
        ' therefore shows the message and leaves the text unchanged. The list shown in the message
        ' is a separate literal from caract, so changing one does not change the other.
        If Not caract.Contains(UCase(e.KeyChar)) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.#-,:/",
                            "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Handled = True
        End If

    End Sub

    Private Sub TxtColoniaU_TextChanged(sender As Object, e As EventArgs) Handles TxtColoniaU.TextChanged
        ' This second check runs on every change to Text, including changes that never pass
        ' through KeyPress, such as a context-menu paste or an assignment from code. Clearing the
        ' box here raises TextChanged again with an empty string.
        If CaracteresNoValidos(TxtColoniaU.Text, 1) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtColoniaU.Text = ""
        End If
    End Sub

    Private Sub TxtCalleS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCalleS.KeyPress

        ' The street whitelist does not include the apostrophe, "#" or "-". Those characters are
        ' accepted in the colonia and city fields.
        Dim caract As String = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 ,.:/" & Convert.ToChar(8)

        If Not caract.Contains(UCase(e.KeyChar)) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.:/",
                            "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Handled = True
        End If

    End Sub

    Private Sub TxtCalleS_TextChanged(sender As Object, e As EventArgs) Handles TxtCalleS.TextChanged
        ' Street, exterior number, postal code and state all use mode 4, while colonia and city
        ' use mode 1. Changing the number changes which rule CaracteresNoValidos applies to that
        ' field.
        If CaracteresNoValidos(TxtCalleS.Text, 4) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtCalleS.Text = ""
        End If
    End Sub

    Private Sub TxtNumExtS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNumExtS.KeyPress

        Dim caract As String = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/" & Convert.ToChar(8)

        If Not caract.Contains(UCase(e.KeyChar)) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.,:/",
                            "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Handled = True
        End If

    End Sub

    Private Sub TxtNumExtS_TextChanged(sender As Object, e As EventArgs) Handles TxtNumExtS.TextChanged
        If CaracteresNoValidos(TxtNumExtS.Text, 4) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtNumExtS.Text = ""
        End If
    End Sub

    Private Sub TxtNumIntS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNumIntS.KeyPress

        ' The interior number shares its whitelist with the exterior number. Its TextChanged
        ' handler below is empty, so this key filter is its only check.
        Dim caract As String = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/" & Convert.ToChar(8)

        If Not caract.Contains(UCase(e.KeyChar)) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.,:/",
                            "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Handled = True
        End If

    End Sub

    Private Sub TxtNumIntS_TextChanged(sender As Object, e As EventArgs) Handles TxtNumIntS.TextChanged

    End Sub

    ''' <summary>
    ''' The postal code accepts letters, spaces and punctuation as well as digits, because it uses
    ''' the same whitelist as the number fields.
    ''' </summary>
    Private Sub TxtCPS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCPS.KeyPress

        Dim caract As String = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/" & Convert.ToChar(8)

        If Not caract.Contains(UCase(e.KeyChar)) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/",
                            "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Handled = True
        End If

    End Sub

    Private Sub TxtCPS_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TxtCPS.MouseClick

    End Sub

    Private Sub TxtCPS_TextChanged(sender As Object, e As EventArgs) Handles TxtCPS.TextChanged
        If CaracteresNoValidos(TxtCPS.Text, 4) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtCPS.Text = ""
        End If
    End Sub

    Private Sub TxtEstadoS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtEstadoS.KeyPress

        Dim caract As String = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/" & Convert.ToChar(8)

        If Not caract.Contains(UCase(e.KeyChar)) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/",
                            "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Handled = True
        End If

    End Sub

    Private Sub TxtEstadoS_TextChanged(sender As Object, e As EventArgs) Handles TxtEstadoS.TextChanged
        If CaracteresNoValidos(TxtEstadoS.Text, 4) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtEstadoS.Text = ""
        End If
    End Sub

    Private Sub TxtCiudadS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCiudadS.KeyPress

        ' The city whitelist adds "#" and "-" to the state set but has no apostrophe, although the
        ' message text lists one.
        Dim caract As String = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789#-,:/" & Convert.ToChar(8)

        If Not caract.Contains(UCase(e.KeyChar)) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.-,:/",
                            "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Handled = True
        End If

    End Sub

    Private Sub TxtCiudadS_TextChanged(sender As Object, e As EventArgs) Handles TxtCiudadS.TextChanged
        If CaracteresNoValidos(TxtCiudadS.Text, 1) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtCiudadS.Text = ""
        End If
    End Sub

    Private Sub TxtColoniaS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtColoniaS.KeyPress

        Dim caract As String = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.0123456789#-,:/" & Convert.ToChar(8)

        If Not caract.Contains(UCase(e.KeyChar)) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.#-,:/",
                            "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Handled = True
        End If

    End Sub

    Private Sub TxtColoniaS_TextChanged(sender As Object, e As EventArgs) Handles TxtColoniaS.TextChanged
        If CaracteresNoValidos(TxtColoniaS.Text, 1) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtColoniaS.Text = ""
        End If
    End Sub

    Private Sub DgvCargos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvCargos.DoubleClick

        ' The Count guard only stops the prompt when the grid has no rows. Remove is still given
        ' CurrentRow, which is the row holding the current cell.
        If DgvCargos.Rows.Count > 0 Then
            Dim response As String = MsgBox("¿ Desea eliminar el registro seleccionado ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)

            ' MsgBox returns MsgBoxResult.No, whose value is 7, when the user answers No. Any
            ' other answer falls through to the removal. The result is held in a String, so the
            ' comparison relies on implicit conversion of that text back to a number.
            If response = 7 Then
                Exit Sub
            Else
                Call DgvCargos.Rows.Remove(DgvCargos.CurrentRow)
            End If

        End If

    End Sub

    ''' <summary>
    ''' This mirrors DgvCargos_DoubleClick for the second charges grid, with the same prompt and the
    ''' same No-equals-7 test.
    ''' </summary>
    Private Sub dgvCargosE_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvCargosE.DoubleClick

        If dgvCargosE.Rows.Count > 0 Then
            Dim response As String = MsgBox("¿ Desea eliminar el registro seleccionado ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)

            If response = 7 Then
                Exit Sub
            Else
                Call dgvCargosE.Rows.Remove(dgvCargosE.CurrentRow)
            End If

        End If

    End Sub

    Private Sub TxtNombreEFE_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNombreEFE.KeyPress

        ' Names allow only letters, the space, the apostrophe, the period and backspace; digits
        ' are rejected.
        Dim caract As String = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Convert.ToChar(8)

        If Not caract.Contains(UCase(e.KeyChar)) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.",
                            "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Handled = True
        End If

    End Sub

    Private Sub TxtNombreEFE_TextChanged(sender As Object, e As EventArgs) Handles TxtNombreEFE.TextChanged
        ' Name and charge fields use mode 3 for the whole-text check. TxtCargoE has only this
        ' TextChanged check and no key filter in these handlers.
        If CaracteresNoValidos(TxtNombreEFE.Text, 3) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtNombreEFE.Text = ""
        End If
    End Sub

    Private Sub TxtCargoE_TextChanged(sender As Object, e As EventArgs) Handles TxtCargoE.TextChanged
        If CaracteresNoValidos(TxtCargoE.Text, 3) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtCargoE.Text = ""
        End If
    End Sub

    Private Sub DgvCargos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvCargos.CellContentClick

    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call Close()
    End Sub


    Private Sub CargaGridAN(Estatus As String)
        Dim oComplejos As New clsComplejo
        Dim OCatalogos As New ClassCatalogos
        Dim odr As DataRow
        Dim sql As String
        Dim alTableName As New ArrayList
        Dim ds As New DataSet

        Try

            ' Single quotes in Estatus are doubled so the value stays inside the string literal.
            ' For example, "C" yields WHERE ESTATUS = 'C'.
            sql = "SELECT IDINFORME,ID_ORG_REGULADOR AS ORGANISMO,CLAVE_INSTITUCION AS INSTITUCION,FECHA_FIRMA AS ""FECHA FIRMA"",TIPO_VIGENCIA,INICIO_VIGENCIA,FIN_VIGENCIA," _
            & "OBJETO_CONVENIO AS ""OBJETO DEL CONVENIO"",CLAVE_PAIS,UNIFICADO,DOMICILIO_UNIFICADO,CIUDAD_POBLACIONU,COLONIAU," _
            & "CODIGO_POSTALU,ESTADO_PROVINCIAS,CODIGO_POSTALS,CIUDAD_POBLACIONS,COLONIAS,CALLES,NUM_EXTS,NUM_INTS," _
            & "NOM_ENT_FIN_EXT AS ""ENTIDAD FINANCIERA EXTRANJERA"",ESTATUS FROM IEF_INFORMES WHERE ESTATUS = '" & Replace(Estatus, "'", "''") & "'"

            ' With history checked, the condition widens with OR. A status of "C" then returns
            ' rows whose ESTATUS is either 'C' or 'E'.
            If ChkHistoria.Checked = True Then
                sql = sql & " OR ESTATUS = 'E'"
            End If

            ' ds.Tables(0) is read directly below. If the call returns no table, or the query
            ' fails, the exception goes to the Catch block and is reported in the message box.
            ds = oComplejos.fdtDataSet(sql)
            ' The row selection is attempted only when the query returned at least one row and the
            ' grid has a current row.
            If ds.Tables(0).Rows.Count > 0 AndAlso DgvInformes.CurrentRow IsNot Nothing Then
                DgvInformes.CurrentRow.Selected = True
            End If

        Catch ex As Exception
            ' The exception text is appended straight after the fixed message, with no separator
            ' between them.
            MessageBox.Show("Error al cargar llenar Grid" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub BtnEnviado_Click(sender As Object, e As EventArgs) Handles BtnEnviado.Click
        Dim oComplejos As New clsComplejo
        Dim OCatalogos As New ClassCatalogos
        Dim sql As String
        Dim odr As DataRow
        Dim alTableName As New ArrayList
        Dim ds As New DataSet

        ' Only an OK answer triggers the update. Cancel, or closing the dialog, leaves the record
        ' untouched.
        If MsgBox("¿ Desea marcar el registro como enviado ?", MsgBoxStyle.OkCancel, "Mensaje") = MsgBoxResult.Ok Then
            Call ActualizaEnviado()
            If ChkHistoria.Checked = True Then
                ' The grid is reloaded only when ChkHistoria is checked, and always with status
                ' "C". With history unchecked, the grid keeps showing whatever it held before the
                ' update.
                Call CargaGridA("C")
            End If

        End If

    End Sub

End Class
