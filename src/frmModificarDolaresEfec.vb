''' <summary>
''' Edits the three fields of an existing transfer record for cash dollars, using the same stored
''' procedure and audit flow as the transfer-information form. The form audits the stored values
''' before the update and the typed values after a successful one. Opening the form writes its own
''' audit entry, and validar blocks saving while any box is empty.
''' </summary>
Public Class frmModificarDolaresEfec
    Dim notAuditoria As ClassMyUtils
    ''' <summary>
    ''' The caller sets this before showing the form. Its id selects the row to update, and its date
    ''' and old fields go into the audit text.
    ''' </summary>
    Public objTransferenciaInt As transferenciaInternacional
    Private Sub btnCerrar_Click(sender As System.Object, e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub btnGuardar_Click(sender As System.Object, e As System.EventArgs) Handles btnGuardar.Click
        If validar() Then
            Dim objComplejo As New clsComplejo
            Dim strCons As String
            Dim strRpta As String = ""
            notAuditoria = New ClassMyUtils
            notAuditoria.RT_Auditoria(varUsuario, 125, 28, "Dolares en Efectivo Datos Anteriores: IDTRANSFERENCIA=" & objTransferenciaInt.idTransfencia & ",FECHA=" & objTransferenciaInt.fechaTransferencia & ",CAMPO1=" & objTransferenciaInt.campo1 & ",CAMPO2=" & objTransferenciaInt.campo2 & ",CAMPO3=" & objTransferenciaInt.campo3)
            ' The id is sent as a bare number, and the three texts are sent as quoted strings with
            ' each inner quote doubled.
            strCons = "sp_CargarTransfeInternacional " & objTransferenciaInt.idTransfencia & ",'" & txtC1.Text.Replace("'", "''") & "','" & txtC2.Text.Replace("'", "''") & "','" & txtC3.Text.Replace("'", "''") & "'"

            strRpta = objComplejo.fnInserta(strCons)
            ' Only an empty reply counts as success; any other reply is shown as the error and the
            ' form stays open.
            If (strRpta = "") Then
                ' This audit entry is written only after a successful update, so a failed save
                ' leaves just the earlier "Datos Anteriores" entry.
                notAuditoria.RT_Auditoria(varUsuario, 125, 28, "Dolares en Efectivo Datos Actuales: IDTRANSFERENCIA=" & objTransferenciaInt.idTransfencia & ",FECHA=" & objTransferenciaInt.fechaTransferencia & ",CAMPO1=" & txtC1.Text & ",CAMPO2=" & txtC2.Text & ",CAMPO3=" & txtC3.Text)
                notAuditoria = Nothing
                MsgBox("Operación correcta.")
                Me.Close()
            Else
                notAuditoria = Nothing
                MsgBox(strRpta)
            End If
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The audit helper is created for this single entry and then released. The save handler
    ''' creates its own helper.
    ''' </summary>
    Private Sub frmModificarTI_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        notAuditoria = New ClassMyUtils
        notAuditoria.RT_Auditoria(varUsuario, 125, 28, "Entro Modificar Datos Dolares en Efectivo")
        notAuditoria = Nothing

    End Sub
    ''' <summary>
    ''' Checks C1, then C2, then C3, and stops at the first empty box so focus lands there.
    ''' </summary>
    Private Function validar() As Boolean

        If txtC1.Text = "" Then

            txtC1.Focus()
            Return False


        ElseIf txtC2.Text = "" Then

            txtC2.Focus()
            Return False

        ElseIf txtC3.Text = "" Then

            txtC3.Focus()
            Return False


        Else
            Return True
        End If

    End Function
End Class
