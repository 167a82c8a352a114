' Runs a filtered historical report of unusual currency alarms, shows it in a grouped, color-coded
' grid, and lets the user open the details of an alarm or export the rows to CSV. On load the
' client, status and pattern combos are filled, and the account combo is filled on demand once a
' client is chosen. A search builds the stored-procedure call from the combos and date pickers in
' fsDefineSQL, loads it through clCmp, logs an audit entry, then binds and formats the grid.
' Double-clicks and right-clicks copy the current row's fields into shared clsVaribles fields
' before opening a modal detail form, and the search is run again when that form closes.
Option Strict Off
Option Explicit On
Imports C1.Win.C1TrueDBGrid
Imports System.Data
Public Class frmHistoricoAlarmasDIV
    ''' <summary>
    ''' Holds the last search result: sbBuscar loads it, the grid binds to its ds table "Tabla", and
    ''' the double-click handler indexes the same table by grid row.
    ''' </summary>
    Dim clCmp As New clsComplejo
    ''' <summary>
    ''' Separate instances are used to fill each filter combo, so combo loading never touches the
    ''' search result held in clCmp.
    ''' </summary>
    Dim Patron As New clsComplejo
    Dim Periodo As New clsComplejo
    Dim Cliente As New clsComplejo
    Dim Estatus As New clsComplejo
    Dim Cuenta As New clsComplejo
    Dim clsVar As New clsVaribles
    ''' <summary>
    ''' These flags are cleared on load and by Limpiar; in this form only the account drop-down sets
    ''' one, BanCuenta.
    ''' </summary>
    Dim BanCliente As Boolean
    Dim BanCuenta As Boolean
    Dim BanPatron As Boolean
    Dim BanStatus As Boolean

    ''' <summary>
    ''' Dispatch goes by the button's caption text, so renaming a toolbar button's Text stops its
    ''' action from running.
    ''' </summary>
    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick
        Select Case (e.Button.Text)
            Case "Consultar"
                sbBuscar()
            Case "Exportar"
                Exportar()
            Case "Limpiar"
                refrescar()
            Case "Salir"
                Me.Close()
        End Select
    End Sub
    Sub sbBuscar()
        Try
            Dim sp As String = ""
            ' fsDefineSQL yields the procedure name followed by its comma-separated arguments, and
            ' that text is what gets run.
            sp = fsDefineSQL("ReporteInusualHistoricoDIVISAS ")
            clCmp.fdtDataSetTabla(sp)
            Dim Util As New ClassMyUtils
            ' The audit text starts with the date range and gains one ", name:value" part for each
            ' combo that shows text; the client part logs the selected ID rather than the
            ' displayed name.
            Dim strComen As String = "Reporte Inusual Historico DIV, Periodo del " & dtpFechaInicio.Value.Date & " al " & dtpFechaFin.Value.Date
            If Me.cmbPatron.Text <> "" Then strComen = strComen & ", Patron:" & Me.cmbPatron.Text
            If Me.cmbCliente.Text <> "" Then strComen = strComen & ", IdCliente:" & Me.cmbCliente.SelectedValue
            If Me.cmbCuenta.Text <> "" Then strComen = strComen & ", Cuenta:" & Me.cmbCuenta.Text
            If Me.cmbStatus.Text <> "" Then strComen = strComen & ", Estatus:" & Me.cmbStatus.Text
            Util.RT_Auditoria(clsVaribles.varUsuario, 118, 1, strComen)
            ' Runs after the data load, so its table-count guard sees the new result.
            OcultaColums()
            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")
            ' Display columns 1 to 5 are hidden by position, so these indexes depend on the column
            ' order the procedure returns.
            C1TrueDBGrid1.Splits(0).DisplayColumns(1).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(2).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(3).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(4).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).Visible = False
            C1TrueDBGrid1.Columns(14).NumberFormat = "Currency"
            C1TrueDBGrid1.Columns(15).NumberFormat = "Currency"
            ' Enabling FetchStyle on display column 6 makes the grid raise FetchCellStyle for that
            ' column's cells, where the pattern colors are applied.
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).FetchStyle = True
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).Style.VerticalAlignment = AlignVertEnum.Center
            Me.C1TrueDBGrid1.Visible = True
            ' Column 2 stays visible while it is used for grouping, and switching DataView to
            ' GroupBy turns on the grouped layout.
            C1TrueDBGrid1.Columns(2).GroupInfo.ColumnVisible = True
            C1TrueDBGrid1.DataView = DataViewEnum.GroupBy
            Dim existen As Integer = clCmp.ds.Tables(0).Rows.Count
            ' RowCount is taken after binding, and AfterFilter refreshes the same label when a
            ' filter changes the visible rows.
            Me.LblNumReg.Text = "Elementos: " & C1TrueDBGrid1.RowCount
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the filter selections and unbinds and hides the grid; the date pickers keep their
    ''' values.
    ''' </summary>
    Private Sub refrescar()
        'limpiar combos
        Me.cmbCliente.SelectedIndex = -1
        Me.cmbCliente.SelectedIndex = -1
        Me.cmbCuenta.SelectedIndex = -1
        Me.cmbCuenta.SelectedIndex = -1
        Me.cmbPatron.SelectedIndex = -1
        Me.cmbPatron.SelectedIndex = -1
        Me.cmbStatus.SelectedIndex = -1
        Me.cmbStatus.SelectedIndex = -1

        Me.C1TrueDBGrid1.Visible = False
        Me.C1TrueDBGrid1.DataSource = Nothing
        ' DataSource is set to Nothing and the bindings are cleared so that no stale result stays
        ' attached until the next search rebinds.
        Me.C1TrueDBGrid1.DataBindings.Clear()
        Me.LblNumReg.Text = ""
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False
    End Sub
    Private Sub Exportar()
        Dim appExcel As Microsoft.Office.Interop.Excel.Application
        Dim hoja As Object
        Dim libro As Object
        Dim valor_recibido As Object
        Try
            Dim patharchivo As String

            patharchivo = System.IO.Path.GetTempPath()

            Me.Cursor = Cursors.WaitCursor
            ' An existing Reporte.csv in the temp folder is deleted first through the
            ' Scripting.FileSystemObject COM object, so each export writes a new file.
            If Dir(patharchivo & "Reporte.csv") = "" Then
            Else
                Dim fso As Object = CreateObject("Scripting.FileSystemObject")
                Dim file As Object = fso.GetFile(patharchivo & "Reporte.csv")
                file.Delete()
            End If
            ' Writes every row, comma-separated with column headers and ASCII encoding, then hands
            ' the file to explorer.exe to open it with its associated program.
            C1TrueDBGrid1.ExportToDelimitedFile(patharchivo & "\Reporte.csv", RowSelectorEnum.AllRows, ",", "", "", True, "ASCII")
            Process.Start("explorer.exe", patharchivo & "\Reporte.csv")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Sits after the Try block, so the wait cursor is cleared whether the export succeeded or
        ' failed.
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Hides the internal ID columns through clCmp; it does nothing when the result has no tables,
    ''' and any error here is swallowed without a message.
    ''' </summary>
    Private Sub OcultaColums()
        Try
            If clCmp.ds.Tables.Count <> 0 Then
                clCmp.OcultarColumna("IdTransaccion")
                clCmp.OcultarColumna("IdProducto")
                clCmp.OcultarColumna("IdSubproducto")
                clCmp.OcultarColumna("IdPatron")
                clCmp.OcultarColumna("IdEstatusTransaccion")
                clCmp.OcultarColumna("idCuenta")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds "SP patron, cliente, cuenta, status, 'start', 'end'", where every filter left unused
    ''' stays as NULL.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Try
            Dim Sql As String = ""
            Dim IntTipo As Integer
            Dim FiniSQL = " NULL,"
            Dim FfinSQL = " NULL"
            Dim varcliente As String = " NULL, "
            Dim varcuenta As String = " NULL, "
            Dim varStatus As String = " NULL, "
            Dim varPatron As String = " NULL, "
            Dim clComplejo As New clsComplejo

            ' Both picker dates go to ObtenFecha as short date strings with the pattern
            ' yyyy/MM/dd, and each result is wrapped in single quotes.
            FiniSQL = clComplejo.ObtenFecha(Me.dtpFechaInicio.Value.ToShortDateString, "yyyy/MM/dd")
            FiniSQL = " '" & FiniSQL & "', "
            FfinSQL = clComplejo.ObtenFecha(Me.dtpFechaFin.Value.ToShortDateString, "yyyy/MM/dd")
            FfinSQL = "'" & FfinSQL & "'"
            ' A client without an account fills its own branch, in which pattern and status are
            ' each optional. For example, client 7 with pattern 3 gives "SP 3, 7, null, null,
            ' 'start', 'end'".
            If Me.cmbCliente.Text <> "" And Me.cmbCuenta.Text = "" Then
                IntTipo = 9
                varcliente = CStr(CInt(cmbCliente.SelectedValue)) & ", "
                varcuenta = "null, "
                If Me.cmbPatron.SelectedIndex = -1 Then
                    varPatron = "null, "
                Else
                    varPatron = CStr(CInt(cmbPatron.SelectedValue)) & ", "
                End If
                If Me.cmbStatus.SelectedIndex = -1 Then
                    varStatus = "null, "
                Else
                    varStatus = CStr(CInt(cmbStatus.SelectedValue)) & ","
                End If
            Else
                ' This branch is reached when no client is chosen or when both client and account
                ' are. With no client chosen, an account value never enters the text, and the four
                ' conditions below cover every combination of pattern and status.
                If Me.cmbCliente.Text = "" And Me.cmbPatron.Text = "" And Me.cmbStatus.Text = "" Then
                    IntTipo = 1
                ElseIf Me.cmbCliente.Text = "" And Me.cmbPatron.Text = "" And Me.cmbStatus.Text <> "" Then
                    IntTipo = 2
                    varStatus = CStr(CInt(cmbStatus.SelectedValue)) & ","
                ElseIf Me.cmbCliente.Text = "" And Me.cmbPatron.Text <> "" And Me.cmbStatus.Text = "" Then
                    IntTipo = 3
                    varPatron = CStr(CInt(cmbPatron.SelectedValue)) & ", "
                ElseIf Me.cmbCliente.Text = "" And Me.cmbPatron.Text <> "" And Me.cmbStatus.Text <> "" Then
                    IntTipo = 4
                    varStatus = CStr(CInt(cmbStatus.SelectedValue)) & ","
                    varPatron = CStr(CInt(cmbPatron.SelectedValue)) & ", "
                ElseIf Me.cmbCliente.Text <> "" And Me.cmbCuenta.Text <> "" And Me.cmbPatron.Text = "" And Me.cmbStatus.Text = "" Then
                    IntTipo = 5
                    varcliente = CStr(CInt(cmbCliente.SelectedValue)) & ", "
                    ' The account travels as a quoted string with embedded single quotes doubled,
                    ' while client, pattern and status IDs go through CInt; a non-numeric
                    ' SelectedValue throws and lands in the Catch.
                    varcuenta = "'" & CStr(cmbCuenta.SelectedValue).Replace("'", "''") & "', "
                ElseIf Me.cmbCliente.Text <> "" And Me.cmbCuenta.Text <> "" And Me.cmbPatron.Text = "" And Me.cmbStatus.Text <> "" Then
                    IntTipo = 6
                    varcliente = CStr(CInt(cmbCliente.SelectedValue)) & ", "
                    varcuenta = "'" & CStr(cmbCuenta.SelectedValue).Replace("'", "''") & "', "
                    varStatus = CStr(CInt(cmbStatus.SelectedValue)) & ","
                ElseIf Me.cmbCliente.Text <> "" And Me.cmbCuenta.Text <> "" And Me.cmbPatron.Text <> "" And Me.cmbStatus.Text = "" Then
                    IntTipo = 7
                    varcliente = CStr(CInt(cmbCliente.SelectedValue)) & ", "
                    varcuenta = "'" & CStr(cmbCuenta.SelectedValue).Replace("'", "''") & "', "
                    varPatron = CStr(CInt(cmbPatron.SelectedValue)) & ", "
                ElseIf Me.cmbCliente.Text <> "" And Me.cmbCuenta.Text <> "" And Me.cmbPatron.Text <> "" And Me.cmbStatus.Text <> "" Then
                    IntTipo = 8
                    varcliente = CStr(CInt(cmbCliente.SelectedValue)) & ", "
                    varcuenta = "'" & CStr(cmbCuenta.SelectedValue).Replace("'", "''") & "', "
                    varPatron = CStr(CInt(cmbPatron.SelectedValue)) & ", "
                    varStatus = CStr(CInt(cmbStatus.SelectedValue)) & ","
                End If
            End If
            Sql = ""
            Sql = Sql & SP
            Sql = Sql & varPatron
            Sql = Sql & varcliente
            Sql = Sql & varcuenta
            Sql = Sql & varStatus
            Sql = Sql & FiniSQL
            Sql = Sql & FfinSQL
            ' The chosen range is left in shared clsVaribles fields as short date strings.
            clsVaribles.Finicio = dtpFechaInicio.Value.ToShortDateString
            clsVaribles.Ffin = dtpFechaFin.Value.ToShortDateString
            fsDefineSQL = Sql
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    Private Sub frmHistoricoAlarmas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False

        ' The client list is filled with the user's profile value as the procedure argument.
        Cliente.sbLlenaCombo("spLlenaComboCliente " & clsVaribles.liPerfilB, cmbCliente)
        ' Each combo starts with no selection, so its Text is empty and fsDefineSQL treats that
        ' filter as NULL until the user picks a value.
        cmbCliente.SelectedIndex = -1
        Estatus.sbLlenaCombo("spLlenaComboEstatusTransacciones", cmbStatus)
        cmbStatus.SelectedIndex = -1
        Patron.sbLlenaCombo("spLlenaComboPatron", cmbPatron)
        cmbPatron.SelectedIndex = -1
    End Sub

    Private Sub C1TrueDBGrid1_AfterFilter(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles C1TrueDBGrid1.AfterFilter
        Me.LblNumReg.Text = "Elementos: " & C1TrueDBGrid1.RowCount
    End Sub
    Private Sub C1TrueDBGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click
    End Sub
    ''' <summary>
    ''' Opens a detail view for the current row; both paths rerun the search after the modal form
    ''' closes so that changes made there show in the grid.
    ''' </summary>
    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Try
            Dim Renglon As Integer
            Dim StatusAlarma As String
            Renglon = C1TrueDBGrid1.Row
            Dim dRow As DataRow
            ' Fetched only when the grid row falls inside the table.
            If Renglon >= 0 AndAlso Renglon < clCmp.ds.Tables(0).Rows.Count Then
                dRow = clCmp.ds.Tables(0).Rows(Renglon)
            End If
            ' The client ID is stored before the branch, so the historical detail form opened for
            ' an "X" row has it available.
            clsVaribles.VarIdCliente = C1TrueDBGrid1.Columns("IdCliente").Text
            StatusAlarma = C1TrueDBGrid1.Columns(0).Text
            ' Column 0 reading "X" opens the historical detail; otherwise the credit detail opens,
            ' but only when column 1 does not read "RELEVANTE".
            If StatusAlarma = "X" Then
                Dim frm As frmDetalleHistoricoDIV = New frmDetalleHistoricoDIV
                frm.Text = "Detalle Historico de Alarmas"
                frm.ShowDialog()
                frm.Dispose()
                sbBuscar()
            Else
                StatusAlarma = C1TrueDBGrid1.Columns(1).Text
                If C1TrueDBGrid1.Columns(1).Text <> "RELEVANTE" Then
                    ' Columns are looked up by name here, so renaming the procedure's result
                    ' columns breaks this copy into the shared fields read by the details form.
                    clsVaribles.ReportadoPor = C1TrueDBGrid1.Columns("ReportadoPor").Text
                    clsVaribles.Nombre = C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
                    clsVaribles.No_Referencia = C1TrueDBGrid1.Columns("NumeroReferencia").Text
                    clsVaribles.Id_Transaccion = C1TrueDBGrid1.Columns("idtransaccion").Text
                    clsVaribles.Id_Producto = C1TrueDBGrid1.Columns("IdProducto").Text
                    clsVaribles.Id_SubProducto = C1TrueDBGrid1.Columns("IdSubproducto").Text
                    clsVaribles.Id_Patron = C1TrueDBGrid1.Columns("IdPatron").Text
                    clsVaribles.Id_EstatusTransaccion = C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text
                    Dim frm As Detalles = New Detalles
                    frm.Text = "Detalle Crédito"
                    frm.ShowDialog()
                    frm.Dispose()
                    sbBuscar()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Colors a cell by its exact text; values not listed keep the default style. A cell reading
    ''' "PATRON POSICIONESCONTRARIAS" ends up gray with white text, because the later of the two
    ''' matching checks runs last.
    ''' </summary>
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle
        Dim Cellvalue As String
        ' Reads the cell at the event's row and column, and CStr turns it into the text compared
        ' below.
        Cellvalue = CStr(Me.C1TrueDBGrid1(e.Row, e.Col))
        If Cellvalue = "RELEVANTE" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If
        If Cellvalue = "PREOCUPANTE" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If
        If Cellvalue = "PATRON MONTO" Then
            e.CellStyle.BackColor = Color.Red
            e.CellStyle.ForeColor = Color.White
        End If
        If Cellvalue = "PATRON TRANSACCIONES" Then
            e.CellStyle.BackColor = Color.Blue
            e.CellStyle.ForeColor = Color.White
        End If
        If Cellvalue = "PATRON FECHA" Then
            e.CellStyle.BackColor = Color.Yellow
            e.CellStyle.ForeColor = Color.Black
        End If
        If Cellvalue = "PATRON MONTO KYC" Then
            e.CellStyle.BackColor = Color.BlueViolet
            e.CellStyle.ForeColor = Color.White
        End If
        If Cellvalue = "PATRON FUNCIONARIO" Then
            e.CellStyle.BackColor = Color.Pink
            e.CellStyle.ForeColor = Color.Black
        End If
        If Cellvalue = "PATRON GEOGRAFIA" Then
            e.CellStyle.BackColor = Color.Maroon
            e.CellStyle.ForeColor = Color.White
        End If
        If Cellvalue = "PATRON HORA" Then
            e.CellStyle.BackColor = Color.YellowGreen
            e.CellStyle.ForeColor = Color.Black
        End If
        If Cellvalue = "PATRON DEPOSITANTE/BENEFICIARIO" Then
            e.CellStyle.BackColor = Color.Orange
            e.CellStyle.ForeColor = Color.Black
        End If
        If Cellvalue = "PATRON DISPERSION" Then
            e.CellStyle.BackColor = Color.Turquoise
            e.CellStyle.ForeColor = Color.Black
        End If
        If Cellvalue = "PATRON POSICIONESCONTRARIAS" Then
            e.CellStyle.BackColor = Color.Turquoise
            e.CellStyle.ForeColor = Color.White
        End If
        If Cellvalue = "PATRON POSICIONESCONTRARIAS" Then
            e.CellStyle.BackColor = Color.Gray
            e.CellStyle.ForeColor = Color.White
        End If
        If Cellvalue = "PATRON ZERO BALANCE ACCOUNT" Then
            e.CellStyle.BackColor = Color.DarkBlue
            e.CellStyle.ForeColor = Color.White
        End If
        If Cellvalue = "PATRON MONTO HISTORICO" Then
            e.CellStyle.BackColor = Color.DarkCyan
            e.CellStyle.ForeColor = Color.White
        End If
        If Cellvalue = "PATRON DISPOSICION INMEDIATA" Then
            e.CellStyle.BackColor = Color.IndianRed
            e.CellStyle.ForeColor = Color.White
        End If
        If Cellvalue = "PATRON NUEVAS INUSUAL" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If

    End Sub
    Dim FilaActual As Integer = 0
    Private Sub C1TrueDBGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1TrueDBGrid1.MouseDown
        FilaActual = C1TrueDBGrid1.SelectedRows.IndexOf(0)
        'Seleccionar un Registro con Boton Derecho
        If e.Button = Windows.Forms.MouseButtons.Right Then
            FilaActual = C1TrueDBGrid1.Row
            If C1TrueDBGrid1.RowCount = 0 Then
            Else
                Dim bandera As Integer
                bandera = MsgBox("¿Desea Calificar la Alarma?", MsgBoxStyle.YesNo, "ZENLERIO CLIENTE 2.5")
                If bandera = 6 Then
                    Try
                        Dim Renglon As Integer
                        Renglon = C1TrueDBGrid1.Row
                        ' Copies the same named columns as the double-click path before opening
                        ' Detalles, so both paths fill the shared fields identically.
                        clsVaribles.ReportadoPor = C1TrueDBGrid1.Columns("ReportadoPor").Text
                        clsVaribles.Nombre = C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
                        clsVaribles.No_Referencia = C1TrueDBGrid1.Columns("NumeroReferencia").Text
                        clsVaribles.Id_Transaccion = C1TrueDBGrid1.Columns("idtransaccion").Text
                        clsVaribles.Id_Producto = C1TrueDBGrid1.Columns("IdProducto").Text
                        clsVaribles.Id_SubProducto = C1TrueDBGrid1.Columns("IdSubproducto").Text
                        clsVaribles.Id_Patron = C1TrueDBGrid1.Columns("IdPatron").Text
                        clsVaribles.Id_EstatusTransaccion = C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text
                        Dim frm As Detalles = New Detalles
                        frm.Text = "Detalle Crédito"
                        frm.ShowDialog()
                        frm.Dispose()
                        sbBuscar()

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                ' Runs after the prompt whether or not the user answered Yes, so the grid is
                ' reloaded on every right click over rows.
                sbBuscar()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The account list depends on the chosen client, so it is refetched on each drop-down using
    ''' the client ID and the fixed argument 2. With no client chosen, focus moves back to the
    ''' client combo and a notice is shown instead.
    ''' </summary>
    Private Sub cmbCuenta_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCuenta.DropDown
        Try
            If Me.cmbCliente.Text = "" Then
                cmbCliente.Focus()
                MessageBox.Show("Debes de seleccionar un cliente ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim QueryString As String
                QueryString = "spLlenaComboCuenta "
                QueryString = QueryString & CInt(cmbCliente.SelectedValue) & ",2"
                Cuenta.sbLlenaCombo1(QueryString, cmbCuenta)
                BanCuenta = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
