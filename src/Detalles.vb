' Shows and edits the review record of one flagged transaction, identified by the shared
' clsVaribles values Id_Transaccion, Id_Producto and Id_Patron, which must be set before the form
' loads. On load it fills the status combo from CAT_ESTATUSALARMA and reads the note, reason and
' 24-hour flag from the matching TransaccionReporte row. For statuses 3, 4 or 5 it locks the
' editing controls. Saving writes the edited fields back to that same row, records an audit entry
' and closes the form. Side buttons upload evidence files, list stored evidence, open the
' related-persons form, and run a 24-hour alarm that saves twice with two statuses.
Imports CLIENTE.SenteciasSQL
Public Class Detalles
    Dim frmReporteDivisas As New InusualesDivisas
    ''' <summary>
    ''' clCmp runs the detail queries and the UPDATE, so its ds holds whatever it fetched last;
    ''' clCmpCombo only fills the status combo.
    ''' </summary>
    Dim clCmp, clCmp1, clCmpCombo, clCmpGrid As New clsComplejo
    Dim clsVAr As New clsVaribles
    Public fecha24 As String
    ' Unusual (2) unless the caller says otherwise (the review screens of unusual alarms set none).
    Public IdTipoAlarma As String = "2"
    Private i As Integer
    ''' <summary>
    ''' Name of the current status, looked up by id on the editable load path and used to preselect
    ''' the combo by text.
    ''' </summary>
    Private statusT As String
    Dim CadSQL As String

    ''' <summary>
    ''' The combo is filled on both paths before its Text or SelectedValue is set, because those
    ''' only select items that already exist. The SelectedValue assignment after the If then selects
    ''' the item whose clave equals the transaction's status id.
    ''' </summary>
    Private Sub DetalleDivisas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkListRazon.Visible = False
        DataGrid1.Visible = False
        Try
            ' Status ids 3, 4 and 5 open the form read-only and load the stored note, reason and
            ' flag through CargaDatos.
            If clsVaribles.Id_EstatusTransaccion = 4 Or clsVaribles.Id_EstatusTransaccion = 5 Or clsVaribles.Id_EstatusTransaccion = 3 Then
                txtNo_Referencia.Enabled = False
                txtNombre.Enabled = False
                txtReportadoPor.Enabled = False
                cmbEstatus.Enabled = False
                chkListRazon.Visible = True
                clCmpCombo.sbLlenaCombo("SELECT IDESTATUSALARMA AS clave, ESTATUSALARMA AS nombre FROM CAT_ESTATUSALARMA", cmbEstatus)
                cmbEstatus.Text = "CERRADO"
                BtnGuardar.Enabled = False
                btnVerEvidencia.Enabled = False
                btnAgregarEvidencia.Enabled = False
                btnAlarma24h.Enabled = False
                txtDescripcion.Enabled = False
                txtRazon.Enabled = False
                chkListRazon.Visible = True
                chkListRazon.Enabled = False
                btnPersonasRelacionadas.Enabled = False
                chk24H.Enabled = False
                CargaDatos()
            Else
                CadSQL = "SELECT * FROM CAT_ESTATUSALARMA WHERE IDESTATUSALARMA = " & clsVaribles.Id_EstatusTransaccion

                clCmp.fdtDataSetTabla(CadSQL)
                ' Rows(0) raises if the status id has no catalog row; the catch shows the message,
                ' and the reference, name and reporter boxes stay empty.
                Dim rowTemp As DataRow = clCmp.ds.Tables(0).Rows(0)
                statusT = rowTemp("ESTATUSALARMA")
                clCmpCombo.sbLlenaCombo("SELECT IDESTATUSALARMA AS clave, ESTATUSALARMA AS nombre FROM CAT_ESTATUSALARMA", cmbEstatus)
                cmbEstatus.Text = statusT
                Dim oClassSQL As New ClassSQL
                ' isnull defaults keep DBNull out of the text boxes and the checkbox. If no report
                ' row exists yet, the Count check leaves those controls as designed.
                Dim s_sqlTextPaso As String = "SELECT isnull(nota,'') Descr, isnull(razon,'') Razon, isnull(b24H,0) '24h'"
                s_sqlTextPaso = s_sqlTextPaso & " FROM TransaccionReporte WHERE idtransaccion = " & clsVaribles.Id_Transaccion & " "
                s_sqlTextPaso = s_sqlTextPaso & " AND idPatron = " & clsVaribles.Id_Patron & " "
                s_sqlTextPaso = s_sqlTextPaso & " AND idproducto = " & clsVaribles.Id_Producto & " "
                oClassSQL = New ClassSQL : oClassSQL.fdtDataSet(s_sqlTextPaso)
                If oClassSQL.ds.Tables(0).Rows.Count <> 0 Then
                    txtDescripcion.Text = oClassSQL.ds.Tables(0).Rows(0)("Descr")
                    txtRazon.Text = oClassSQL.ds.Tables(0).Rows(0)("Razon")
                    ' The 24h column holds 0 when null, so the implicit conversion yields False;
                    ' any nonzero value checks the box.
                    chk24H.Checked = oClassSQL.ds.Tables(0).Rows(0)("24h")
                End If
                oClassSQL = Nothing
            End If
            cmbEstatus.SelectedValue = CInt(clsVaribles.Id_EstatusTransaccion)
            txtNo_Referencia.Text = clsVaribles.No_Referencia
            txtNombre.Text = clsVaribles.Nombre
            txtReportadoPor.Text = clsVaribles.ReportadoPor
        Catch ex As Exception
            MessageBox.Show("Reportes; DetalleDivisas_Load:" & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Locks the header, status, text and save controls for a caller that needs a view-only form;
    ''' the evidence buttons stay enabled and the reason list is left alone.
    ''' </summary>
    Public Function IsRelevante() As Boolean
        Try
            txtReportadoPor.Enabled = False
            txtNombre.Enabled = False
            txtNo_Referencia.Enabled = False
            cmbEstatus.Enabled = False
            txtDescripcion.Enabled = False
            txtRazon.Enabled = False
            btnAlarma24h.Enabled = False
            BtnGuardar.Enabled = False
            chk24H.Enabled = False
            btnPersonasRelacionadas.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Reads the same three TransaccionReporte fields as the load path, but indexes Rows(0) without
    ''' a count check, so a transaction without a report row raises and only the message box
    ''' appears.
    ''' </summary>
    Private Sub CargaDatos()
        Try
            Dim sSqlConsultaGrid As String = "SELECT isnull(Nota,'') nota , isnull(Razon,'') razon, isnull(b24h,0) hours  FROM  TransaccionReporte TR" &
              " WHERE TR.IdTransaccion = " & clsVaribles.Id_Transaccion & " AND TR.IdProducto =  " & clsVaribles.Id_Producto & " AND TR.IdPatron = " & clsVaribles.Id_Patron

            clCmp.fdtDataSet(sSqlConsultaGrid)
            Dim rowTemp As DataRow = clCmp.ds.Tables(0).Rows(0)
            txtDescripcion.Text = rowTemp("Nota")
            txtRazon.Text = rowTemp("Razon")
            chk24H.Checked = rowTemp("hours")

            Dim s_TipoFlujo As String = ""

            ' Product ids 1, 2, 5 and 6 map to flow names; any other id leaves s_TipoFlujo empty.
            Select Case clsVaribles.Id_Producto
                Case "1"
                    s_TipoFlujo = "BANCATRADICIONAL"
                Case "2"
                    s_TipoFlujo = "MERCADODEDINERO"
                Case "5"
                    s_TipoFlujo = "TESORERIA"
                Case "6"
                    s_TipoFlujo = "DERIVADOS"
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Both branches send the same UPDATE and differ only in the audit text, "Cierre de alarma" or
    ''' "Cambio de estatus de alarma". Single quotes in the note and reason are doubled so they
    ''' survive as SQL literals: a reason typed as it's is sent as 'it''s'.
    ''' </summary>
    Public Sub ejecutoQuery()
        Dim myU As New ClassMyUtils
        Dim chk, Cuantos As Integer
        Cuantos = chkListRazon.Items.Count
        Dim myArray(Cuantos) As Integer
        Dim B24 As Boolean
        B24 = chk24H.Checked
        Try
            If cmbEstatus.Text = "Cerrado" Then
                Dim Upd As String = ""
                ' Convert.ToByte turns the checkbox state into 1 or 0 for b24H; the status is
                ' written from the combo's SelectedValue, not its text.
                Upd = "UPDATE TransaccionReporte SET Nota = '" & Replace(txtDescripcion.Text, "'", "''") & "', Razon = '" & Replace(txtRazon.Text, "'", "''") & "', IDESTATUSALARMA = " & cmbEstatus.SelectedValue & ", b24H = " & Convert.ToByte(B24) & " WHERE IdTransaccion = " & clsVaribles.Id_Transaccion & " AND IdProducto = " & clsVaribles.Id_Producto & " AND IdPatron = " & clsVaribles.Id_Patron
                clCmp.sbGuardaModifica(Upd)
                MessageBox.Show("Actualizacion Realizada", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim Obs As String = "Reportado por:" & txtReportadoPor.Text & ", Nombre:" & txtNombre.Text & ", No. Referencia:" & txtNo_Referencia.Text & ", Estatus:" & cmbEstatus.Text & ", IdProducto:" & clsVaribles.Id_Producto & ", Patron:" & clsVaribles.Id_Patron
                ' Audit event 112 records the user and a summary built from the header fields,
                ' status text, product and pattern ids.
                myU.RT_Auditoria(clsVaribles.varUsuario, 112, 1, "Cierre de alarma: " & Obs)

            ElseIf cmbEstatus.Text <> "Cerrado" Then
                Dim Upd As String = ""
                Upd = "UPDATE TransaccionReporte SET Nota = '" & Replace(txtDescripcion.Text, "'", "''") & "', Razon = '" & Replace(txtRazon.Text, "'", "''") & "', IDESTATUSALARMA = " & cmbEstatus.SelectedValue & ", b24H = " & Convert.ToByte(B24) & " WHERE IdTransaccion = " & clsVaribles.Id_Transaccion & " AND IdProducto = " & clsVaribles.Id_Producto & " AND IdPatron = " & clsVaribles.Id_Patron
                clCmp.sbGuardaModifica(Upd)
                MessageBox.Show("Actualizacion Realizada", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim Obs As String = "Reportado por:" & txtReportadoPor.Text & ", Nombre:" & txtNombre.Text & ", No. Referencia:" & txtNo_Referencia.Text & ", Estatus:" & cmbEstatus.Text & ", IdProducto:" & clsVaribles.Id_Producto & ", Patron:" & clsVaribles.Id_Patron
                myU.RT_Auditoria(clsVaribles.varUsuario, 112, 1, "Cambio de estatus de alarma: " & Obs)
            End If
                ' Reached only when the update and audit succeed; an exception skips the close, so
                ' the form stays open with the user's edits.
                Me.Close()

        Catch ex As Exception
            MessageBox.Show("Sp Actualizacion Estatus Razones:" & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' DataSource is cleared first because a bound list does not allow its Items collection to be
    ''' modified.
    ''' </summary>
    Public Sub Razones()
        Try
            chkListRazon.DataSource = Nothing
            chkListRazon.Items.Clear()
            clCmp.sbLlenaLista("spLlenaListaRazon ", chkListRazon)
        Catch ex As Exception
            MessageBox.Show("Reportes; Razones:" & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Status 3 shows the reason label; any other status hides the reason list. Exceptions are
    ''' discarded, so this handler never interrupts filling or changing the combo.
    ''' </summary>
    Private Sub cmbEstatus_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEstatus.SelectedValueChanged
        Try
            If cmbEstatus.SelectedValue = 3 Then
                lblRazon.Visible = True
            Else
                chkListRazon.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        ' Only an empty reason blocks the save; a reason made of spaces passes.
        If txtRazon.Text <> "" Then
            ejecutoQuery()
        Else
            MessageBox.Show("Debe de indicar una razon por la que esta guardando la alarma", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
    End Sub
    Private Sub BtnSal_Click(sender As Object, e As EventArgs) Handles BtnSal.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub btnAgregarEvidencia_Click(sender As Object, e As EventArgs) Handles btnAgregarEvidencia.Click
        GuardarEvidencia()
    End Sub

    ''' <summary>
    ''' Lets the user pick one file, reads it whole into memory and stores it for the current
    ''' transaction, product and pattern through IngresaArchivoAlarma. An audit row is written only
    ''' when storage reports success.
    ''' </summary>
    Private Function GuardarEvidencia() As Boolean
        Dim myDocumentsPath As String
        myDocumentsPath = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim fileDialog As New OpenFileDialog()
        Dim strDir As String
        Dim strMsg As String
        Dim oClCmp As New clsComplejo
        strDir = Application.StartupPath & "\EvidenciaAlarmas\IdProducto_" & clsVaribles.Id_Producto & "-IdTransaccion_" & clsVaribles.Id_Transaccion & "-IdPatron_" & clsVaribles.Id_Patron
        Dim oResultado As Boolean
        Dim b() As Byte
        fileDialog.InitialDirectory = myDocumentsPath
        fileDialog.Filter = "All files (*.*)|*.*"
        If fileDialog.ShowDialog() = DialogResult.OK Then
            Try
                If fileDialog.FileName IsNot Nothing Then
                    Dim b2 As Object = My.Computer.FileSystem.ReadAllBytes(fileDialog.FileName)
                    Dim oClassSQL As New ClassSQL
                    Dim s_idTransaccion As String = clsVaribles.Id_Transaccion
                    ' A blank transaction id ends the upload before any database call.
                    If s_idTransaccion.Trim = String.Empty Then
                        Exit Function
                    End If
                    ''Validar si el archivo ya ha subido
                    If oClassSQL.BuscaDatos("select * from tbl_Evidencias where nombrearchivo = '" & Replace(fileDialog.SafeFileName, "'", "''") & "' AND IdTransaccion = " & s_idTransaccion) = True Then
                        MessageBox.Show("La alarma " & s_idTransaccion & " ya cuenta con un archivo del mismo nombre, favor de verificar!", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Function
                    End If
                    If s_idTransaccion.Trim <> String.Empty Then oResultado = oClassSQL.IngresaArchivoAlarma(clsVaribles.Id_Producto, clsVaribles.Id_Patron, s_idTransaccion, fileDialog.SafeFileName, b2)
                    If oResultado Then
                        ' The audit call is passed as literal stored-procedure arguments: event
                        ' 115, the user, code 24, a description with the three ids, product name
                        ' plus global user, machine name, and today's date formatted as YYYYMMDD.
                        ' Every text argument has its quotes doubled.
                        Dim strAuditoria = "spGrabaAuditoria 115," & clsVaribles.varUsuario & ", 24,'Se agregó archivo de evidencia en Id. Producto = " & Replace(CStr(clsVaribles.Id_Producto), "'", "''") & ";Id. Transaccion = " & Replace(CStr(clsVaribles.Id_Transaccion), "'", "''") & ";Id. Patron = " & Replace(CStr(clsVaribles.Id_Patron), "'", "''") & "','" & Replace(My.Application.Info.ProductName & "/" & VariablesGlobales.gblUsuario, "'", "''") & "','" & Replace(CStr(VariablesGlobales.gblMaquina), "'", "''") & "','" & oClCmp.ObtenFecha(Date.Now.Date, "YYYYMMDD") & "'"
                        oClCmp.sbInserta(strAuditoria)
                        MessageBox.Show("Los archivos se agregaron correctamente !", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show("No se puede obtener el archivo seleccionado. Original error: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Function

    Private Sub btnVerEvidencia_Click(sender As Object, e As EventArgs) Handles btnVerEvidencia.Click
        VerEvidencia()
    End Sub

    ''' <summary>
    ''' Opens the evidence list modally, owned by this form, for the same product, transaction and
    ''' pattern ids.
    ''' </summary>
    Private Function VerEvidencia() As Boolean
        Try
            Dim frmDatos As New CLIENTE.frmListaEvidenciasAlarmas
            frmDatos.Id_Patron = clsVaribles.Id_Patron
            frmDatos.Id_Transaccion = clsVaribles.Id_Transaccion
            frmDatos.Id_Producto = clsVaribles.Id_Producto
            frmDatos.ShowDialog(Me)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Sub btnAlarma24h_Click(sender As Object, e As EventArgs) Handles btnAlarma24h.Click
        Alarma24h()
    End Sub
    ''' <summary>
    ''' gblA24Hrs is 1 while the two saves run and is set back to 0 after the second one. The form
    ''' first saves with status 3 and the fixed 24-hour text, then saves again with status 5, so the
    ''' row ends at status 5 and two audit entries are written. The save button is disabled, so the
    ''' user cannot save in between.
    ''' </summary>
    Private Function Alarma24h() As Boolean
        Try
            VariablesGlobales.gblA24Hrs = 1
            txtReportadoPor.Enabled = False
            txtNombre.Enabled = False
            txtNo_Referencia.Enabled = False
            ' The combo's selection decides the IDESTATUSALARMA written by the first ejecutoQuery
            ' call.
            cmbEstatus.SelectedValue = 3
            txtDescripcion.Text = "Alarma de 24 Horas"
            txtRazon.Text = "Alarma de 24 Horas"
            chkListRazon.Visible = False
            chkListRazon.Enabled = False
            cmbEstatus.Enabled = False
            BtnGuardar.Enabled = False
            Dim Alarma As New CLIENTE.Detalles
            Alarma.Text = "Detalle Crédito"
            Alarma.Refresh()
            Me.ejecutoQuery()
            Dim mysiti As New ClassSITI
            ' The second save reuses the same note and reason and changes only the status.
            cmbEstatus.SelectedValue = 5
            btnAlarma24h.Enabled = False
            txtDescripcion.Enabled = False
            txtRazon.Enabled = False
            Alarma.Refresh()
            Me.ejecutoQuery()
            VariablesGlobales.gblA24Hrs = 0
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Passes this form's alarm type on, which is 2 unless a caller set IdTipoAlarma before opening
    ''' it.
    ''' </summary>
    Private Sub btnPersonasRelacionadas_Click(sender As Object, e As EventArgs) Handles btnPersonasRelacionadas.Click
        Dim frmDatos As New CLIENTE.PersonasRelacionadas
        frmDatos.IdTipoalarma = IdTipoAlarma
        frmDatos.ShowDialog()
    End Sub

End Class
