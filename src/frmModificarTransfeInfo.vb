''' <summary>
''' Lets the user overwrite the three data fields of a transfer record supplied by the caller,
''' saving through a stored procedure and auditing before and after. objTransferenciaInt must be
''' assigned before the save button is pressed, because the save reads its id, date and current
''' field values. Loading the form logs an entry. A save runs validation, logs the old values and
''' sends the update, then logs the new values and closes only when the call returns an empty
''' string.
''' </summary>
Public Class frmModificarTransfeInfo
    Private notAuditoria As ClassMyUtils
    Public objTransferenciaInt As transferenciaInternacional

    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If validar() Then
            Dim objTransferencia As New clsComplejo
            Dim strDatos As String
            Dim retVal As String = ""


            notAuditoria = New ClassMyUtils
            ' The old values are logged before the update runs, so they are recorded even when the
            ' update fails.
            notAuditoria.RT_Auditoria(clsVaribles.varUsuario, 125, 28, "Transferncia de Información Datos Anteriores: IDTRANSFERENCIA=" & objTransferenciaInt.idTransfencia & ",FECHA=" & objTransferenciaInt.fechaTransferencia & ",CAMPO1=" & objTransferenciaInt.campo1 & ",CAMPO2=" & objTransferenciaInt.campo2 & ",CAMPO3=" & objTransferenciaInt.campo3)


            ' Single quotes are doubled so they stay inside each quoted argument; for id 12 and a
            ' first box holding x'y, the command begins sp_CargarTransfeInternacional 12,'x''y',
            strDatos = "sp_CargarTransfeInternacional " & objTransferenciaInt.idTransfencia & ",'" & txtC1.Text.Replace("'", "''") & "','" & txtC2.Text.Replace("'", "''") & "','" & txtC3.Text.Replace("'", "''") & "'"
            retVal = objTransferencia.fnInserta(strDatos)

            If retVal = "" Then
                notAuditoria.RT_Auditoria(clsVaribles.varUsuario, 125, 28, "Transferncia de Información Datos Actuales: IDTRANSFERENCIA=" & objTransferenciaInt.idTransfencia & ",FECHA=" & objTransferenciaInt.fechaTransferencia & ",CAMPO1=" & txtC1.Text & ",CAMPO2=" & txtC2.Text & ",CAMPO3=" & txtC3.Text)
                notAuditoria = Nothing

                MsgBox("Operación correcta.")
                Me.Close()

            Else
                ' On failure only the returned message is shown, and no entry with the new values
                ' is written.
                notAuditoria = Nothing
                MsgBox(retVal)
            End If
        End If
    End Sub

    Private Sub frmModificarTI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        notAuditoria = New ClassMyUtils
        notAuditoria.RT_Auditoria(clsVaribles.varUsuario, 125, 28, "Entrada Modificar Datos Transferencia Internacional")
        notAuditoria = Nothing
    End Sub


    ''' <summary>
    ''' Returns False at the first empty box, checking C1, C2 and C3 in that order, after moving
    ''' focus there; text made only of spaces is accepted.
    ''' </summary>
    Private Function validar() As Boolean
        If txtC1.Text = "" Then
            txtC1.Focus()
            validar = False
            Exit Function
        End If

        If txtC2.Text = "" Then
            txtC2.Focus()
            validar = False
            Exit Function
        End If

        If txtC3.Text = "" Then
            txtC3.Focus()
            validar = False
            Exit Function
        End If

        validar = True

    End Function

End Class
