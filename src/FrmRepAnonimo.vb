' Shows anonymous reports in a grid and lets the user pick one by double-clicking, edit its
' comment and status, and save the change through a stored procedure. Load fills the grid and the
' status combo. The double-click copies the chosen row into the edit fields and snapshots the old
' comment and status. Guardar validates and calls Actualizacion, which on success reloads the
' grid, writes an audit entry and clears the fields. FilaActual is shared state: -1 means no row
' is chosen, and only the double-click handler sets it to a real row.
Imports System.Data.SqlClient

Public Class FrmRepAnonimo

    Private Sub FrmRepAnonimo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LLenaGrid()
            ' Starting at -1 makes Guardar refuse to save until a row has been double-clicked.
            FilaActual = -1
            cmbEstatus.Items.Clear()
            ' Keys 1 and 2 match the IdEstatus values in the table, and key 0 is a placeholder
            ' that Guardar rejects with its "<= 0" check. SelectedValue yields the Key, while
            ' SelectedItem is a KeyValuePair whose Value is the display text.
            Dim myCollection As New Dictionary(Of Integer, String)
            myCollection.Add(0, "SELECCIONAR ESTATUS")
            myCollection.Add(1, "NO REVISADO")
            myCollection.Add(2, "REVISADO")
            cmbEstatus.DataSource = New BindingSource(myCollection, Nothing)
            cmbEstatus.DisplayMember = "Value"
            cmbEstatus.ValueMember = "Key"
            cmbEstatus.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show("Hubo un problema en el acceso a la base de datos.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Public Sub LLenaGrid()
        Dim sSQL As String
        Dim oclsEjecuta As clsComplejo
        oclsEjecuta = New clsComplejo

        Try
            sSQL = "SELECT IdReporte Id, Reporte, DatosPersona Datos, Fecha, ComentariosOC [Comentarios OC], IdEstatus Estatus, "
            ' Column order is relied on: the double-click handler reads columns 0 to 5 and 7 by position
            ' (Id, Reporte, Datos, Fecha, Comentarios OC, Estatus, Fecha Ultima Modif.). Any IdEstatus other than 1 or
            ' 2 shows NULL here.
            sSQL = sSQL + " (CASE WHEN IdEstatus = 1 THEN 'NO REVISADO' " & _
                "       WHEN IdEstatus = 2 THEN 'REVISADO' " & _
                "  END ) [Estatus Reporte], FechaUltMod  [Fecha Ultima Modif.] "
            sSQL = sSQL + " FROM ReporteAnonimo "
            oclsEjecuta.fdtDataSetTabla(sSQL)
            ' The binding expects fdtDataSetTabla to have left its result in oclsEjecuta.ds under
            ' the table name "Tabla".
            GRDMasterRep.SetDataBinding(oclsEjecuta.ds, "Tabla")
        Catch ex As Exception
            MessageBox.Show("Hubo un problema en el acceso a la base de datos.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub GRDMasterRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GRDMasterRep.DoubleClick
        Dim sSQL As String
        Dim oclsEjecuta As clsComplejo
        oclsEjecuta = New clsComplejo

        Try
            ' The grid row index is used directly as the index into the bound table's Rows.
            If GRDMasterRep.Row >= 0 Then
                FilaActual = GRDMasterRep.Row
                ' Columns 3 (Fecha) and 6 (Estatus Reporte) are not copied. Appending "" on the
                ' lines below turns DBNull into an empty string, but this line has no such guard.
                txtIdReporte.Text = GRDMasterRep.DataSource.tables(0).Rows(FilaActual)(0)
                txtReporte.Text = GRDMasterRep.DataSource.tables(0).Rows(FilaActual)(1) & ""
                txtDatosPersona.Text = GRDMasterRep.DataSource.tables(0).Rows(FilaActual)(2) & ""
                txtComentarios.Text = GRDMasterRep.DataSource.tables(0).Rows(FilaActual)(4) & ""
                ' Column 5 holds the numeric IdEstatus, which selects the combo item with the same
                ' Key.
                cmbEstatus.SelectedValue = GRDMasterRep.DataSource.tables(0).Rows(FilaActual)(5)
                txtFechaUltMod.Text = GRDMasterRep.DataSource.tables(0).Rows(FilaActual)(7) & ""

                ' These hidden copies serve two purposes: Guardar uses them to detect changes, and
                ' GuardaAuditoria reports them as the previous values.
                txtComenAnterior.Text = txtComentarios.Text
                ' This stores the display text, for example "REVISADO", not the numeric key.
                txtEstatusAnterior.Text = cmbEstatus.SelectedItem.Value

            End If
        Catch ex As Exception
            MessageBox.Show("Error Busqueda; sbBuscas: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Dim sSQL As String
        Dim oclsEjecuta As clsComplejo
        oclsEjecuta = New clsComplejo
        Dim tabla As DataTable
        Try
            If FilaActual < 0 Then
                MessageBox.Show("Seleccione un registro para actualizar el reporte.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If txtComentarios.Text.Trim = "" Then
                MessageBox.Show("Escriba un comentario para actualizar el reporte.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If cmbEstatus.SelectedValue <= 0 Then
                MessageBox.Show("Seleccione un estatus para actualizar el reporte.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Example: the comment is unchanged and the status goes from "NO REVISADO" to
            ' "REVISADO". The second comparison is then false, so the save proceeds. The
            ' comparison is not trimmed, so a trailing space counts as a change.
            If txtComentarios.Text = txtComenAnterior.Text And txtEstatusAnterior.Text = cmbEstatus.SelectedItem.Value Then
                MessageBox.Show("No hay cambios en el comentario ni tampoco en el estatus. No hay nada que guardar.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' txtIdReporte.Text is implicitly converted to Integer. A non-numeric value throws,
            ' and the error is caught below.
            Actualizacion(txtIdReporte.Text, txtComentarios.Text, cmbEstatus.SelectedValue)

        Catch ex As Exception
            MessageBox.Show("Hubo un problema en el acceso a la base de datos.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Public Sub Actualizacion(ByVal iIdReporte As Integer, ByVal sComentario As String, ByVal iEstatus As Integer)
        Dim cmd As SqlCommand
        Dim oclsConexion As clsComplejo
        Dim res As String
        Dim strQuery As String
        oclsConexion = New clsComplejo

        strQuery = "EXEC sp_U_ReporteAnomimo @IdReporte, @ComentariosOC, @IdEstatus "

        ' The connection opens before the Try block, so a failure here propagates to btnGuardar's
        ' catch. sbCierraCn runs after the Try block, on both the success path and the
        ' caught-failure path.
        oclsConexion.ConectaBD()
        cmd = New SqlCommand(strQuery, oclsConexion.cn)
        cmd.Parameters.Add("@IdReporte", SqlDbType.Int)
        cmd.Parameters("@IdReporte").Value = iIdReporte
        cmd.Parameters.Add("@ComentariosOC", SqlDbType.VarChar)
        cmd.Parameters("@ComentariosOC").Value = sComentario
        cmd.Parameters.Add("@IdEstatus", SqlDbType.Int)
        cmd.Parameters("@IdEstatus").Value = iEstatus

        Try
            ' The procedure is expected to return a single value, and only the exact string "OK"
            ' counts as success. If the result is Nothing, ToString throws and the catch handles
            ' it.
            res = cmd.ExecuteScalar.ToString()
            If res = "OK" Then

                MessageBox.Show("El registro se guardó correctamente.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' GuardaAuditoria reads the text boxes and the snapshot fields, so it must run
                ' before LimpiaCampos blanks them.
                LLenaGrid()
                GRDMasterRep.Row = FilaActual
                GuardaAuditoria()
                LimpiaCampos()

            Else
                MessageBox.Show("Hubo un problema al guardar la información.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            MessageBox.Show("Hubo un problema en el acceso a la base de datos.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        oclsConexion.sbCierraCn()

    End Sub

    Public Sub GuardaAuditoria()
        Try
            Dim objTheClass As clsComplejo
            Dim objMyUtils As ClassMyUtils
            objTheClass = New clsComplejo
            objMyUtils = New ClassMyUtils
            Dim cadMensage As String = ""

            'Comentario
            cadMensage = "Actualizacion de Reporte Anónimo."
            cadMensage = cadMensage & " Num. IdReporte : " & txtIdReporte.Text & ",  "
            ' Single quotes are stripped from both comments before they go into the audit message.
            cadMensage = cadMensage & " Comentario Anterior: " & txtComenAnterior.Text.Replace("'", "") & ",  "
            cadMensage = cadMensage & " Estatus anterior: " & txtEstatusAnterior.Text & ",  "
            cadMensage = cadMensage & " Comentario Nuevo: " & txtComentarios.Text.Replace("'", "") & ",  "
            cadMensage = cadMensage & " Estatus Nuevo: " & cmbEstatus.SelectedItem.Value
            ' The audit call records the current user and this machine's name along with the
            ' message.
            objMyUtils.RT_Auditoria(clsVaribles.varUsuario, 4, My.Computer.Name, "Zenlerio Cliente", cadMensage)
        Catch ex As Exception
            MessageBox.Show("Hubo un problema al generar el registro de auditoria.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private FilaActual As Integer

    ''' <summary>
    ''' Resets FilaActual to -1, so another save requires a new double-click. txtComenAnterior and
    ''' txtEstatusAnterior are left unchanged.
    ''' </summary>
    Public Sub LimpiaCampos()
        txtReporte.Text = ""
        txtDatosPersona.Text = ""
        txtComentarios.Text = ""
        cmbEstatus.SelectedValue = 0
        txtFechaUltMod.Text = ""
        FilaActual = -1
        txtIdReporte.Text = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim oForm As New frmEmailAnonimo

        ' The dialog is modal, so this form waits until frmEmailAnonimo is closed.
        oForm.ShowDialog()
    End Sub


End Class
