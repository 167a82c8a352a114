' Keeps the notice form's capture fields consistent while the user edits them: the two date
' pickers are held in order, and the text boxes are filtered key by key and then re-checked as a
' whole. Each KeyPress handler upper-cases the typed character, looks it up in its own
' allowed-character string, and cancels the key with a warning when the character is absent. The
' matching TextChanged handlers pass the full text and a mode number to CaracteresNoValidos and
' empty the box when it returns True. Because TextChanged fires on any change, including pasted
' text, that second check also runs on input KeyPress never saw. The two person grids delete their
' current row on double-click after a Yes/No confirmation.
Partial Public Class FrmAvisos
    Inherits System.Windows.Forms.Form

    Private Sub DtpFechaIni_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DtpFechaIni.ValueChanged
        Dim FecActual As DateTime = Now()
        Dim MiFech As DateTime = DtpFechaIni.Value
        ' Keeps the start date no later than the end date by pulling the start back to the end.
        ' For example, with the end on day 10 and a start of day 12 picked, the start snaps to day
        ' 10.
        If DtpFechaIni.Value > DtpFechaFin.Value Then
            MsgBox("La fecha de inicio no puede ser mayor a la fecha final", MsgBoxStyle.Critical)
            ' Assigning Value raises this event again, but the two values are then equal, so the
            ' comparison is false and the handler ends without a second message.
            DtpFechaIni.Value = DtpFechaFin.Value
        Else
        End If
    End Sub

    Private Sub DtpFechaFin_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DtpFechaFin.ValueChanged
        Dim FecActual As DateTime = Now()
        Dim MiFech As DateTime = DtpFechaIni.Value
        ' Mirrors the start check: an end date earlier than the start is pushed forward to the
        ' start. Because each picker only corrects itself, the other picker is never moved.
        If DtpFechaFin.Value < DtpFechaIni.Value Then
            MsgBox("La fecha final no puede ser menor a la fecha inicio", MsgBoxStyle.Critical)
            ' The re-entrant ValueChanged sees equal values and stops. This assignment does not
            ' run the start picker's handler, because that picker's value is not changed.
            DtpFechaFin.Value = DtpFechaIni.Value
        Else
        End If
    End Sub
#Region "Objeto del Aviso"
    ''' <summary>
    ''' Restricts the notice's subject box to letters (including Ñ), space, apostrophe and period.
    ''' The same body is repeated for each name and position field below, so a change to the allowed
    ''' set must be made in every copy.
    ''' </summary>
    Private Sub TxtObjeto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtObjeto.KeyPress

        Dim PermitidosMin As String
        ' Chr(8) is the Backspace character. KeyPress reports it like a typed character, so
        ' without it in the list the user could not delete text.
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Chr(8)

        Dim letra As Char
        ' UCase lets lowercase input pass the upper-case-only list. For example, 'ñ' becomes 'Ñ'
        ' and is accepted. The box still stores the character as typed, not upper-cased.
        letra = UCase(e.KeyChar)
        ' Codes 3, 22 and 24 are Ctrl+C, Ctrl+V and Ctrl+X, which arrive here as control
        ' characters. They are exempted so copy, paste and cut keep working. Pasted text bypasses
        ' this filter and is judged only by the TextChanged check.
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Setting Handled stops the text box from inserting the character, so the box keeps
            ' its previous text. Exit Sub ends the handler before anything else can run.
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub TxtObjeto_TextChanged(sender As Object, e As System.EventArgs) Handles TxtObjeto.TextChanged
        ' Mode 3 is the value passed for every name-style field in this file. On failure the whole
        ' field is emptied rather than trimmed. Assigning Text raises TextChanged once more with
        ' the empty string.
        If CaracteresNoValidos(TxtObjeto.Text, 3) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtObjeto.Text = ""
            Exit Sub
        End If
    End Sub
#End Region

#Region "Nombre del Solicitante"

    ''' <summary>
    ''' Same filter as the subject field, applied to the applicant's first name.
    ''' </summary>
    Private Sub TxtNombre_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNombre.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Re-checks the whole first name with mode 3, which catches pasted text the keystroke filter
    ''' let through as Ctrl+V.
    ''' </summary>
    Private Sub TxtNombre_TextChanged(sender As Object, e As System.EventArgs) Handles TxtNombre.TextChanged
        If CaracteresNoValidos(TxtNombre.Text, 3) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtNombre.Text = ""
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same letter-only filter for the first surname.
    ''' </summary>
    Private Sub TxtApPat_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtApPat.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Whole-text check for the first surname. It clears the box on failure.
    ''' </summary>
    Private Sub TxtApPat_TextChanged(sender As Object, e As System.EventArgs) Handles TxtApPat.TextChanged
        If CaracteresNoValidos(TxtApPat.Text, 3) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtApPat.Text = ""
            Exit Sub
        End If
    End Sub

    Private Sub TxtApMat_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtApMat.KeyDown

    End Sub

    ''' <summary>
    ''' Same letter-only filter for the second surname.
    ''' </summary>
    Private Sub TxtApMat_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtApMat.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Whole-text check for the second surname with mode 3.
    ''' </summary>
    Private Sub TxtApMat_TextChanged(sender As Object, e As System.EventArgs) Handles TxtApMat.TextChanged
        If CaracteresNoValidos(TxtApMat.Text, 3) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtApMat.Text = ""
            Exit Sub
        End If
    End Sub
#End Region

#Region "Nombre Representante Legal para la Empresa"
    ''' <summary>
    ''' The representative's name, surnames and position use the same letter-only filter as the
    ''' applicant fields.
    ''' </summary>
    Private Sub TxtNombreE_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNombreE.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Whole-text check for the representative's first name. It clears the box on failure.
    ''' </summary>
    Private Sub TxtNombreE_TextChanged(sender As Object, e As System.EventArgs) Handles TxtNombreE.TextChanged
        If CaracteresNoValidos(TxtNombreE.Text, 3) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtNombreE.Text = ""
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Letter-only filter for the representative's first surname.
    ''' </summary>
    Private Sub TxtApPatE_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtApPatE.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Mode 3 check for the representative's first surname.
    ''' </summary>
    Private Sub TxtApPatE_TextChanged(sender As Object, e As System.EventArgs) Handles TxtApPatE.TextChanged
        If CaracteresNoValidos(TxtApPatE.Text, 3) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtApPatE.Text = ""
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Letter-only filter for the representative's second surname.
    ''' </summary>
    Private Sub TxtApMatE_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtApMatE.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Mode 3 check for the representative's second surname.
    ''' </summary>
    Private Sub TxtApMatE_TextChanged(sender As Object, e As System.EventArgs) Handles TxtApMatE.TextChanged
        If CaracteresNoValidos(TxtApMatE.Text, 3) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtApMatE.Text = ""
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' The position field shares the name fields' character set, so digits are rejected here too.
    ''' </summary>
    Private Sub TxtCargo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCargo.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Mode 3 check for the position field. The field is emptied when the check fails.
    ''' </summary>
    Private Sub TxtCargo_TextChanged(sender As Object, e As System.EventArgs) Handles TxtCargo.TextChanged
        If CaracteresNoValidos(TxtCargo.Text, 3) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtCargo.Text = ""
            Exit Sub
        End If

    End Sub

#End Region

    ''' <summary>
    ''' The address field widens the set with digits and the symbols # - , : / so that street
    ''' numbers and separators can be typed. The control-code exemptions still apply.
    ''' </summary>
    Private Sub TxtDomicilioU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDomicilioU.KeyPress

        Dim PermitidosMin As String
        ' The period appears twice in this string. Contains only needs one occurrence, so the
        ' repeat has no effect.
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.0123456789#-.,:/" & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.#-.,:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub TxtDomicilioU_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDomicilioU.TextChanged
        ' Address-style fields pass mode 1 here and for the city and neighbourhood boxes, while
        ' the postal-code and S-suffixed fields pass mode 4. The mode is the only difference
        ' between these whole-text checks.
        If CaracteresNoValidos(TxtDomicilioU.Text, 1) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtDomicilioU.Text = ""
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The postal-code box accepts letters, digits, space and . , : / but not apostrophe, # or -.
    ''' </summary>
    Private Sub TxtCPU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCPU.KeyPress

        Dim PermitidosMin As String
        ' Unlike the address field, this string has no apostrophe, so that key is rejected here
        ' even though the warning text lists it.
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/" & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.,:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub TxtCPU_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCPU.TextChanged
        ' Mode 4 check for the postal code. It clears the box on failure.
        If CaracteresNoValidos(TxtCPU.Text, 4) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtCPU.Text = ""
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The city box allows # and - as well as digits, but not the apostrophe.
    ''' </summary>
    Private Sub TxtCiudadU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCiudadU.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789#-,:/" & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.#-,:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub TxtCiudadU_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCiudadU.TextChanged
        ' Mode 1 check, the same as the address field.
        If CaracteresNoValidos(TxtCiudadU.Text, 1) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtCiudadU.Text = ""
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The neighbourhood box accepts the apostrophe plus digits and # - , : /.
    ''' </summary>
    Private Sub TxtColoniaU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtColoniaU.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.0123456789#-,:/" & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.#-,:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub TxtColoniaU_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtColoniaU.TextChanged
        ' Mode 1 check for the neighbourhood. The box is cleared when the check returns True.
        If CaracteresNoValidos(TxtColoniaU.Text, 1) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtColoniaU.Text = ""
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' From this handler on, the KeyPress filters lack the 3/22/24 exemptions, so Ctrl+C, Ctrl+V
    ''' and Ctrl+X are rejected with the warning in these boxes. Backspace still passes through
    ''' Chr(8).
    ''' </summary>
    Private Sub TxtCalleS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCalleS.KeyPress

        Dim PermitidosMin As String
        ' Street characters: letters, digits, space and , . : / only.
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 ,.:/" & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub TxtCalleS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCalleS.TextChanged
        ' Mode 4 check for the street field.
        If CaracteresNoValidos(TxtCalleS.Text, 4) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtCalleS.Text = ""
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Exterior number uses the same character set as the postal code, without the clipboard
    ''' exemptions.
    ''' </summary>
    Private Sub TxtNumExtS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNumExtS.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/" & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.,:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True

            Exit Sub
        End If
    End Sub
    Private Sub TxtNumExtS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNumExtS.TextChanged
        ' Mode 4 check for the exterior number. It empties the box on failure.
        If CaracteresNoValidos(TxtNumExtS.Text, 4) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtNumExtS.Text = ""
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Interior number shares the exterior number's character set and behaviour.
    ''' </summary>
    Private Sub TxtNumIntS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNumIntS.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/" & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.,:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub TxtNumIntS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNumIntS.TextChanged
        ' Mode 4 check for the interior number.
        If CaracteresNoValidos(TxtNumIntS.Text, 4) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtNumIntS.Text = ""
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The postal code for this address group uses the same set as the other postal-code box. Its
    ''' warning text matches the allowed string exactly.
    ''' </summary>
    Private Sub TxtCPS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCPS.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/" & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub TxtCPS_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TxtCPS.MouseClick
    End Sub
    Private Sub TxtCPS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCPS.TextChanged
        ' Mode 4 check for this postal code.
        If CaracteresNoValidos(TxtCPS.Text, 4) Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtCPS.Text = ""
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The state box accepts digits and punctuation as well as letters, using the same set as the
    ''' number fields.
    ''' </summary>
    Private Sub TxtEstadoS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtEstadoS.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/" & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' This city box allows # and -, with no clipboard exemptions.
    ''' </summary>
    Private Sub TxtCiudadS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCiudadS.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789#-,:/" & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.-,:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' This neighbourhood box allows the apostrophe, digits and # - , : /.
    ''' </summary>
    Private Sub TxtColoniaS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtColoniaS.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.0123456789#-,:/" & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.#-,:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' A double-click on the grid offers to delete the current row. The Count guard avoids calling
    ''' Remove on an empty grid.
    ''' </summary>
    Private Sub DgvPersonas_DoubleClick(sender As Object, e As System.EventArgs) Handles DgvPersonas.DoubleClick
        If DgvPersonas.Rows.Count > 0 Then
            Dim RES As String
            ' MsgBox returns a MsgBoxResult. Storing it in a String keeps its numeric text, and
            ' the comparison with 7 converts it back. 7 is MsgBoxResult.No, so only a No answer
            ' skips the deletion.
            RES = MsgBox("¿ Desea eliminar el registro seleccionado ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If RES = 7 Then
                Exit Sub
            Else
                ' Removes the row holding the current cell. The deletion happens only in the grid,
                ' so any list kept elsewhere is not touched here.
                DgvPersonas.Rows.Remove(DgvPersonas.CurrentRow)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Same confirm-and-delete behaviour for the representative grid, with the same check that 7
    ''' means No.
    ''' </summary>
    Private Sub dgvPersonasE_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvPersonasE.DoubleClick
        If dgvPersonasE.Rows.Count > 0 Then
            Dim RES As String
            RES = MsgBox("¿ Desea eliminar el registro seleccionado ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If RES = 7 Then
                Exit Sub
            Else
                ' Removes dgvPersonasE's current row once the user answers Yes.
                dgvPersonasE.Rows.Remove(dgvPersonasE.CurrentRow)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Identifier fields accept only letters, digits and the ampersand, with no spaces or
    ''' punctuation. Lowercase input is accepted through UCase but not converted in the box.
    ''' </summary>
    Private Sub TxtRFC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtRFC.KeyPress

        Dim PermitidosMin As String
        ' Unlike the address filters, this set has no space or period, so a typed separator is
        ' refused even though Backspace and the clipboard keys pass.
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789&" & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789&", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The CURP box uses exactly the same filter as the RFC box.
    ''' </summary>
    Private Sub TxtCurp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCurp.KeyPress

        Dim PermitidosMin As String
        PermitidosMin = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789&" & Chr(8)

        Dim letra As Char
        letra = UCase(e.KeyChar)
        ' The 3/22/24 exemptions remain, so a pasted identifier is not filtered by this handler.
        If Not PermitidosMin.Contains(letra) And Asc(e.KeyChar) <> 24 And Asc(e.KeyChar) <> 22 And Asc(e.KeyChar) <> 3 Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789&", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
            Exit Sub
        End If
    End Sub

End Class
