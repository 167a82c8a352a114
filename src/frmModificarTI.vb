''' <summary>
''' Edits the three text values of an international transfer record. A caller assigns
''' objTransferenciaInt and fills the three text boxes before showing the form. Saving checks that
''' all three boxes are filled, then writes an audit entry with the old values. It then runs the
''' update procedure through clsComplejo; on success it logs the new values and closes, and on
''' failure it shows the returned message and stays open. Opening the form also writes an audit
''' entry.
''' </summary>
Public Class frmModificarTI
    ''' <summary>
    ''' Must be assigned before saving, because its id and date identify the record and its field
    ''' values are logged as the previous data.
    ''' </summary>
    Public objTransferenciaInt As transferenciaInternacional
    ''' <summary>
    ''' Created fresh for each audit call and set to Nothing afterward, so no instance outlives the
    ''' call that used it.
    ''' </summary>
    Dim notAuditoria As ClassMyUtils
    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If validar() Then
            Dim objComp As New clsComplejo
            Dim sq As String
            Dim mensaje As String = ""

            notAuditoria = New ClassMyUtils
            ' Written before the update runs, so the previous values are logged even when the
            ' update then fails.
            notAuditoria.RT_Auditoria(varUsuario, 125, 28, "Transferncia de Informacion Datos Anteriores: IDTRANSFERENCIA=" & objTransferenciaInt.idTransfencia & ",FECHA=" & objTransferenciaInt.fechaTransferencia & ",CAMPO1=" & objTransferenciaInt.campo1 & ",CAMPO2=" & objTransferenciaInt.campo2 & ",CAMPO3=" & objTransferenciaInt.campo3)

            ' Doubling single quotes keeps each text inside its quoted literal; the id is appended
            ' unquoted as a number.
            sq = "sp_CargarTransfeInternacional " & objTransferenciaInt.idTransfencia & ",'" & Replace(txtC1.Text, "'", "''") & "','" & Replace(txtC2.Text, "'", "''") & "','" & Replace(txtC3.Text, "'", "''") & "'"

            ' An empty return means success; any other text is treated as the error to show.
            mensaje = objComp.fnInserta(sq)
            If mensaje = "" Then
                notAuditoria.RT_Auditoria(varUsuario, 125, 28, "Transferncia Internacional Datos Actuales: IDTRANSFERENCIA=" & objTransferenciaInt.idTransfencia & ",FECHA=" & objTransferenciaInt.fechaTransferencia & ",CAMPO1=" & txtC1.Text & ",CAMPO2=" & txtC2.Text & ",CAMPO3=" & txtC3.Text)
                notAuditoria = Nothing

                MsgBox("Operación correcta.")
                Me.Close()
            Else
                ' On failure the form stays open, so the user can correct the values and save
                ' again.
                notAuditoria = Nothing
                MsgBox(mensaje)
            End If
        End If
    End Sub

    Private Sub frmModificarTI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        notAuditoria = New ClassMyUtils
        notAuditoria.RT_Auditoria(varUsuario, 125, 28, "Entrada Modificar Datos Transferencia Internacional")
        notAuditoria = Nothing
    End Sub

    ''' <summary>
    ''' Stops at the first empty box and gives it focus, returning False without showing any
    ''' message.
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
