''' <summary>
''' Lets the user edit the three text fields of the international transfer held in
''' objTransferenciaInt, which must be assigned before saving. Opening the form writes an audit
''' entry. Saving first validates the fields, logs the old values, and then calls the stored
''' procedure through fnInserta. If that succeeds, it logs the new values and closes the form;
''' otherwise the form stays open and shows the returned text.
''' </summary>
Public Class frmModificarRep6
    Dim notAuditoria As ClassMyUtils
    Public objTransferenciaInt As transferenciaInternacional
    Private Sub btnCerrar_Click(sender As System.Object, e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub btnGuardar_Click(sender As System.Object, e As System.EventArgs) Handles btnGuardar.Click
        If (validar() = True) Then
            Dim sql As String
            Dim cls As New clsComplejo
            Dim msg As String = ""

            notAuditoria = New ClassMyUtils
            notAuditoria.RT_Auditoria(varUsuario, 125, 28, "Reporte 6 Datos Anteriores: IDTRANSFERENCIA=" & objTransferenciaInt.idTransfencia & ",FECHA=" & objTransferenciaInt.fechaTransferencia & ",CAMPO1=" & objTransferenciaInt.campo1 & ",CAMPO2=" & objTransferenciaInt.campo2 & ",CAMPO3=" & objTransferenciaInt.campo3)

            ' Single quotes are doubled so the text stays inside each SQL string literal, e.g.
            ' O'Brien becomes 'O''Brien'; the id is placed unquoted.
            sql = "sp_CargarTransfeInternacional " & objTransferenciaInt.idTransfencia & ",'" + txtC1.Text.Replace("'", "''") + "','" + txtC2.Text.Replace("'", "''") + "','" + txtC3.Text.Replace("'", "''") + "'"

            msg = cls.fnInserta(sql)
            ' An empty return string means success; any other text is treated as the error
            ' message.
            If msg = "" Then
                notAuditoria.RT_Auditoria(varUsuario, 125, 28, "Report 6 Datos Actuales: IDTRANSFERENCIA=" & objTransferenciaInt.idTransfencia & ",FECHA=" & objTransferenciaInt.fechaTransferencia & ",CAMPO1=" & txtC1.Text & ",CAMPO2=" & txtC2.Text & ",CAMPO3=" & txtC3.Text)
                notAuditoria = Nothing

                MsgBox("Operación correcta.")
                Me.Close()
            Else
                notAuditoria = Nothing
                MsgBox(msg)
            End If
        End If

    End Sub

    Private Sub frmModificarTI_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        notAuditoria = New ClassMyUtils
        notAuditoria.RT_Auditoria(varUsuario, 125, 28, "Ingreso a Modificar Datos de Reporte 6")
        notAuditoria = Nothing
    End Sub

    ''' <summary>
    ''' Checks the fields in order and focuses the first empty one; text made only of spaces still
    ''' passes.
    ''' </summary>
    Private Function validar() As Boolean
        If txtC1.Text = "" Then
            txtC1.Focus()
            Return False
        End If
        If txtC2.Text = "" Then
            txtC2.Focus()
            Return False
        End If
        If txtC3.Text = "" Then
            txtC3.Focus()
            Return False
        End If

        Return True
    End Function
End Class
