''' <summary>
''' Lists the related-person records for the current transaction, pattern, product and alarm type,
''' and opens a detail dialog to add or edit one. The ids come from shared clsVaribles values plus
''' IdTipoalarma. Every add, edit or delete path calls CargaGrid afterwards, so the grid is rebuilt
''' from the database each time.
''' </summary>
Public Class PersonasRelacionadas
    ''' <summary>
    ''' Set this before the form loads, because CargaGrid puts it in the query filter and both
    ''' dialog paths pass it on.
    ''' </summary>
    Public IdTipoalarma As String

    Private Sub tlbOperatividadBaja_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbOperatividadBaja.ButtonClick
        Select Case e.Button.Text
            Case "Nuevo"
                Dim Nueva As New CLIENTE.PersonasRelacionadasDet
                Nueva.ModoNuevo = True
                Nueva.IdPatron = clsVaribles.Id_Patron
                Nueva.IdTransaccion = clsVaribles.Id_Transaccion
                Nueva.IdProducto = clsVaribles.Id_Producto
                Nueva.IdTipoAlarma = IdTipoalarma
                Nueva.ShowDialog()
                Nueva.Dispose()
                ' Reloads once the modal dialog closes, so any saved row shows up.
                CargaGrid()
            Case "Salir"
                Me.Close()
            Case "Eliminar"
                ' With no row or several rows selected, nothing is deleted.
                If dtgPersonas.SelectedRows.Count = 1 Then
                    Dim objComplejo As New clsComplejo
                    ' The key is the IdElemento of the grid's current row, concatenated into the
                    ' statement.
                    Dim strQuery As String = "DELETE PersonasRelacionadas WHERE IdElemento =" & dtgPersonas.Columns("IdElemento").Text
                    objComplejo.sbGuardaModifica(strQuery)
                    CargaGrid()
                End If

        End Select
    End Sub

    Private Sub PersonasRelacionadas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For statuses 3, 4 or 5 the first two toolbar buttons are disabled; any other status
        ' enables them.
        If clsVaribles.Id_EstatusTransaccion = 3 Or clsVaribles.Id_EstatusTransaccion = 4 Or clsVaribles.Id_EstatusTransaccion = 5 Then
            tlbOperatividadBaja.Buttons.Item(0).Enabled = False
            tlbOperatividadBaja.Buttons.Item(1).Enabled = False
        Else
            tlbOperatividadBaja.Buttons.Item(0).Enabled = True
            tlbOperatividadBaja.Buttons.Item(1).Enabled = True
        End If
        CargaGrid()
    End Sub

    Private Sub CargaGrid()
        Dim objeto As clsComplejo = New clsComplejo
        ' The inner join drops any record whose claveCNBVInstitucion has no matching clave in
        ' cat_CASFIM_ext.
        Dim Consulta As String = "Select PR.*, INS.RAZONSOCIAL Institucion from PersonasRelacionadas PR inner join cat_CASFIM_ext INS on  PR.claveCNBVInstitucion = INS.clave WHERE PR.IdTransaccion =" + clsVaribles.Id_Transaccion + " and IdPatron = " + clsVaribles.Id_Patron + " and IdProducto = " + clsVaribles.Id_Producto + " and IdTipoAlarma = " + IdTipoalarma + " order by IdElemento asc"
        objeto.fdtDataSet(Consulta)
        dtgPersonas.SetDataBinding(objeto.ds, "Table")
    End Sub


    Private Sub dtgPersonas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgPersonas.DoubleClick
        Dim Nueva As New CLIENTE.PersonasRelacionadasDet
        ' The dialog is created before this check, so it is disposed at the end in both branches.
        If dtgPersonas.RowCount = 0 Then
            MessageBox.Show("No existen registros en el grid", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            ' Edit mode: the current row's values are copied into the dialog before it is shown.
            Nueva.ModoNuevo = False
            Nueva.IdPatron = clsVaribles.Id_Patron
            Nueva.IdTransaccion = clsVaribles.Id_Transaccion
            Nueva.IdProducto = clsVaribles.Id_Producto
            Nueva.IdTipoAlarma = IdTipoalarma
            Nueva.txtNoCuenta.Text = dtgPersonas.Columns("NoCuenta").Text
            Nueva.ClaveInstitucion = dtgPersonas.Columns("ClaveCNBVInstitucion").Text
            Nueva.txtNombre.Text = dtgPersonas.Columns("Nombre").Text
            Nueva.txtApaterno.Text = dtgPersonas.Columns("APaterno").Text
            Nueva.txtAmaterno.Text = dtgPersonas.Columns("AMaterno").Text
            Nueva.IdElemento = dtgPersonas.Columns("IdElemento").Text
            Nueva.ShowDialog()
            CargaGrid()
        End If
        Nueva.Dispose()

    End Sub
End Class
