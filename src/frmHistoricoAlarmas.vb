' Queries a stored procedure for a history of unusual credit alarms and shows the result in a
' grouped True DBGrid. The query text is built by fsDefineSQL from the date pickers and filter
' combos, and each search is written to the audit log. The rows can be exported to Excel without
' the hidden columns, and a row can be opened in a detail form. clCmp holds the latest result set,
' which both the grid and Exportar read. Row values are passed to the detail forms through shared
' clsVaribles fields, and each modal dialog is followed by a new search so the grid shows the
' changes. The account combo is filled only after a client is chosen, when it drops down.
Imports C1.Win.C1TrueDBGrid
Public Class frmHistoricoAlarmas
    ''' <summary>
    ''' Replaced with a new instance on every search, so OcultaColums and Exportar always work on
    ''' the result of the latest query.
    ''' </summary>
    Dim clCmp As New clsComplejo
    ''' <summary>
    ''' Patron, Periodo, Cliente, Estatus and Cuenta are separate instances; the shown code uses
    ''' Patron, Cliente, Estatus and Cuenta only to fill their own combos.
    ''' </summary>
    Dim Patron As New clsComplejo
    Dim Periodo As New clsComplejo
    Dim Cliente As New clsComplejo
    Dim Estatus As New clsComplejo
    Dim Cuenta As New clsComplejo
    Dim clsVar As New clsVaribles
    ''' <summary>
    ''' The flags are cleared together in Load and refrescar; BanCuenta is set once the account
    ''' combo has been filled.
    ''' </summary>
    Dim BanCliente As Boolean
    Dim BanCuenta As Boolean
    Dim BanPatron As Boolean
    Dim BanStatus As Boolean
    ''' <summary>
    ''' Set in MouseDown from the grid's current row.
    ''' </summary>
    Dim FilaActual As Integer = 0

    ''' <summary>
    ''' The action is chosen by the button caption, so renaming a caption in the designer silently
    ''' disables its action.
    ''' </summary>
    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick
        Dim sTexto As String
        sTexto = e.Button.Text
        Select Case sTexto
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
    ''' <summary>
    ''' Public, and also called after each detail dialog closes so the grid picks up any changes
    ''' made there. Any error is shown in a message box and the grid keeps its previous binding.
    ''' </summary>
    Public Sub sbBuscar()
        Try
            Dim SP As String = ""
            clCmp = New clsComplejo
            ' The trailing space is needed because fsDefineSQL appends the argument list directly
            ' after the procedure name.
            SP = fsDefineSQL("ReporteInusualHistoricoCDTO ")

            ' Fills clCmp.ds; the binding below expects a table named "Tabla" in it.
            clCmp.fdtDataSetTabla(SP)

            Dim ClassUtil As New ClassMyUtils
            '------------------------------------------------
            '   Rutina para guardar en la auditoria el log del grid
            ' --------------------------------------------------
            Dim auditoria As String = "Reporte Inusual Historico Cred, Periodo del " & dtpFechaInicio.Value.Date & " al " & dtpFechaFin.Value.Date
            ' Builds the audit text from the active filters, e.g. ", Patron:<text>, IdCliente:12".
            ' The client is logged by its SelectedValue id, while the other filters are logged by
            ' their display text.
            If cmbPatron.Text <> "" Then auditoria = auditoria & ", Patron:" & cmbPatron.Text
            If cmbCliente.Text <> "" Then auditoria = auditoria & ", IdCliente:" & cmbCliente.SelectedValue
            If cmbCuenta.Text <> "" Then auditoria = auditoria & ", Cuenta:" & cmbCuenta.Text
            If cmbStatus.Text <> "" Then auditoria = auditoria & ", Estatus:" & cmbStatus.Text
            ' The audit entry is written only after the query has returned, so a query that throws
            ' leaves no log entry.
            ClassUtil.RT_Auditoria(clsVaribles.varUsuario, 118, 1, auditoria)

            ' Runs before binding so that clCmp can apply its column hiding to the fresh dataset.
            OcultaColums()

            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")

            'ocultar poblacion del reporte
            C1TrueDBGrid1.Splits(0).DisplayColumns(1).Visible = False
            ' These columns are hidden by position, so they depend on the column order the
            ' procedure returns. Exportar drops every column that is hidden here from its copy.
            C1TrueDBGrid1.Splits(0).DisplayColumns(2).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(3).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(4).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(7).Visible = False

            ' Currency formatting by index assumes that columns 14, 27 and 28 of the result hold
            ' amounts.
            C1TrueDBGrid1.Columns(14).NumberFormat = "Currency"
            C1TrueDBGrid1.Columns(27).NumberFormat = "Currency"
            C1TrueDBGrid1.Columns(28).NumberFormat = "Currency"
            C1TrueDBGrid1.Splits(0).DisplayColumns("idTransaccion").Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns("idCuenta").Visible = False
            ' Column 0 is the marker column that the DoubleClick handler checks for "X".
            C1TrueDBGrid1.Splits(0).DisplayColumns(0).Style.ForeColor = Color.Red

            C1TrueDBGrid1.Visible = True
            C1TrueDBGrid1.Columns(2).GroupInfo.ColumnVisible = True
            ' Switches the grid to group-by view; the grid's RowCount, not the table's, feeds the
            ' counter below.
            C1TrueDBGrid1.DataView = DataViewEnum.GroupBy
            Dim cont As Integer = clCmp.ds.Tables(0).Rows.Count
            ' Uses the same text format as AfterFilter, so the counter matches after filtering.
            LblNumReg.Text = "Elementos: " & (C1TrueDBGrid1.RowCount)
            lblPeriodoHist.Text = "Botón derecho del mouse sobre el registro a calificar."
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub refrescar()
        ' A SelectedIndex of -1 leaves the combo text empty, which fsDefineSQL reads as "no
        ' filter" for that field. The items in cmbCuenta stay loaded.
        cmbCliente.SelectedIndex = -1
        cmbCliente.SelectedIndex = -1
        cmbCuenta.SelectedIndex = -1
        cmbCuenta.SelectedIndex = -1
        cmbPatron.SelectedIndex = -1
        cmbPatron.SelectedIndex = -1
        cmbStatus.SelectedIndex = -1
        cmbStatus.SelectedIndex = -1
        C1TrueDBGrid1.Visible = False
        ' Clearing DataSource is what Exportar checks to tell that no query has been run since the
        ' last reset.
        C1TrueDBGrid1.DataSource = Nothing
        C1TrueDBGrid1.DataBindings.Clear()
        LblNumReg.Text = ""
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False
    End Sub

    ''' <summary>
    ''' Exports the last query result: checks that a binding exists and has rows, asks for
    ''' confirmation, removes from a copy each column hidden in split 0, and passes the copy to
    ''' aExcel.
    ''' </summary>
    Private Sub Exportar()

        If C1TrueDBGrid1.DataSource Is Nothing Then
            MessageBox.Show("Presione primero el botón de consultar y despues el boton de exportar.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If


        ' Working on a copy keeps the removal of columns from affecting the dataset still bound to
        ' the grid.
        Dim ds As DataSet = clCmp.ds.Copy()
        Dim liIndice As Integer

        If ds.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("No existen datos para exportar", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim result As DialogResult = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.No Then
            Exit Sub
        End If

        '----------------------------------------------------------------------------------------------------------------
        'Capturar Columnas que no se muestran en el C1TrueDBGrid1, para ocultarlas antes de exportar a Excel
        '----------------------------------------------------------------------------------------------------------------
        For liIndice = 0 To C1TrueDBGrid1.Columns.Count - 1
            If C1TrueDBGrid1.Splits(0).DisplayColumns(liIndice).Visible = False Then
                Dim liIndiceDataSource As Integer

                For liIndiceDataSource = 0 To ds.Tables(0).Columns.Count - 1
                    If C1TrueDBGrid1.Splits(0).DisplayColumns(liIndice).Name = ds.Tables(0).Columns(liIndiceDataSource).ColumnName Then
                        ' The inner loop stops right after the removal, because the column
                        ' collection it iterates over has just changed.
                        ds.Tables(0).Columns.Remove(ds.Tables(0).Columns(liIndiceDataSource).ColumnName)
                        Exit For
                    End If
                Next

            End If
        Next

        Try

            Dim dtpFechaInicioPromocion As String = ""
            '------------------------------------------------------------------------------
            'Exportar Datagrid a Excel
            '------------------------------------------------------------------------------
            Dim exp As New aExcel
            exp.Titulo = "Historico Alarmas Credito"
            exp.ExportDataset(ds)

        Catch exEx As Exception
            MessageBox.Show(exEx.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Restores the cursor after the export, or after an export error has been reported.
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks clCmp to hide the id columns of the result. The If relies on a non-zero table count
    ''' converting to True. Any error is swallowed so that a missing column does not stop the
    ''' search.
    ''' </summary>
    Private Sub OcultaColums()
        Try
            If clCmp.ds.Tables.Count Then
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
    ''' Returns the procedure call text with arguments in fixed order: patron, client, account,
    ''' status, start date, end date. Each piece carries its own trailing comma. With no filters the
    ''' result is "ReporteInusualHistoricoCDTO  NULL,  NULL,  NULL,  NULL, '&lt;start&gt;',
    ''' '&lt;end&gt;'". On an exception it shows the message and returns Nothing.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Try

            ' Numbers the filter combination taken below, 1 to 9.
            Dim sel As Integer
            Dim sSQL As String = ""
            Dim sFechaInicio As String = " NULL,"
            Dim sFechaFin As String = " NULL"
            Dim sIdCliente As String = " NULL, "
            Dim sCuenta As String = " NULL, "
            Dim sPatron As String = " NULL, "
            Dim sEstatus As String = " NULL,"
            Dim clase As New clsComplejo


            ' The dates are always taken from the pickers, so the NULL defaults for both dates are
            ' always overwritten.
            sFechaInicio = clase.ObtenFecha(dtpFechaInicio.Value.ToShortDateString(), "yyyymmdd")
            sFechaInicio = " '" & sFechaInicio & "', "
            sFechaFin = clase.ObtenFecha(dtpFechaFin.Value.ToShortDateString(), "yyyymmdd")
            sFechaFin = "'" & sFechaFin & "'"

            ' Client chosen without an account: patron and status are sent only when an item is
            ' selected, judged by SelectedIndex rather than by Text.
            If cmbCliente.Text <> "" And cmbCuenta.Text = "" Then
                sel = 9
                sIdCliente = CInt(cmbCliente.SelectedValue) & ", "
                sCuenta = "null, "
                If cmbPatron.SelectedIndex = -1 Then
                    sPatron = "null, "
                Else
                    sPatron = CInt(cmbPatron.SelectedValue) & ", "
                End If
                If cmbStatus.SelectedIndex = -1 Then
                    sEstatus = "null,"
                Else
                    sEstatus = CInt(cmbStatus.SelectedValue) & ","
                End If
            Else
                ' With no client, cases 1 to 4 cover every patron and status combination, and the
                ' account is never sent even if its combo shows text.
                If cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                    sel = 1
                ElseIf cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text <> "" Then
                    sel = 2
                    ' CInt throws if SelectedValue is not numeric; the catch then reports the
                    ' error and no query text is returned.
                    sEstatus = CInt(cmbStatus.SelectedValue) & ","
                ElseIf cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text = "" Then
                    sel = 3
                    sPatron = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text <> "" Then
                    sel = 4
                    sEstatus = CInt(cmbStatus.SelectedValue) & ", "
                    sPatron = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                    sel = 5
                    sIdCliente = CInt(cmbCliente.SelectedValue) & ", "
                    ' The account is inserted as a quoted string with each single quote doubled,
                    ' whereas the ids are inserted as numbers through CInt.
                    sCuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text <> "" Then
                    sel = 6
                    sIdCliente = CInt(cmbCliente.SelectedValue) & ", "
                    sCuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                    sEstatus = CInt(cmbStatus.SelectedValue) & ","
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text = "" Then
                    sel = 7
                    sIdCliente = CInt(cmbCliente.SelectedValue) & ", "
                    sCuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                    sPatron = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text <> "" Then
                    sel = 8
                    sIdCliente = CInt(cmbCliente.SelectedValue) & ", "
                    sCuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                    sPatron = CInt(cmbPatron.SelectedValue) & ", "
                    sEstatus = CInt(cmbStatus.SelectedValue) & ","
                End If
            End If

            ' The concatenation order must match the parameter order of the procedure, since the
            ' arguments are passed by position.
            sSQL = ""
            sSQL &= SP
            sSQL &= sPatron
            sSQL &= sIdCliente
            sSQL &= sCuenta
            sSQL &= sEstatus
            sSQL &= sFechaInicio
            sSQL &= sFechaFin
            ' The period is stored in shared clsVaribles fields only when the build succeeds.
            clsVaribles.Finicio = dtpFechaInicio.Value.ToShortDateString()
            clsVaribles.Ffin = dtpFechaFin.Value.ToShortDateString()
            Return sSQL
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Fills the client combo through a procedure that takes clsVaribles.liPerfilB, then the status
    ''' and patron combos. Each combo is set to -1 so that no filter starts preselected. The account
    ''' combo is left empty until its dropdown opens.
    ''' </summary>
    Private Sub frmHistoricoAlarmas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False
        Cliente.sbLlenaCombo("spLlenaComboCliente " & clsVaribles.liPerfilB, cmbCliente)
        cmbCliente.SelectedIndex = -1
        Estatus.sbLlenaCombo("spLlenaComboEstatusTransacciones", cmbStatus)
        cmbStatus.SelectedIndex = -1

        Patron.sbLlenaCombo("spLlenaComboPatron 0", cmbPatron)
        cmbPatron.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Recounts after the user filters so that the label shows only the rows left visible.
    ''' </summary>
    Private Sub C1TrueDBGrid1_AfterFilter(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles C1TrueDBGrid1.AfterFilter
        LblNumReg.Text = "Elementos: " & (C1TrueDBGrid1.RowCount)
    End Sub

    Private Sub C1TrueDBGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub

    ''' <summary>
    ''' Records the row's client id first. If the marker column holds "X", opens the historic detail
    ''' form. Otherwise, unless column 1 reads "RELEVANTE", copies the row's ids into clsVaribles
    ''' and opens Detalles. After either modal dialog closes, the search runs again.
    ''' </summary>
    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Try

            Dim sVar As String
            ' The values handed on are read from the grid columns of the current row.
            clsVaribles.VarIdCliente = C1TrueDBGrid1.Columns("IdCliente").Text
            sVar = C1TrueDBGrid1.Columns(0).Text
            If sVar = "X" Then
                Dim detallealarma As New frmDetalleHistorico()
                detallealarma.Text = "Detalle Historico de Alarmas"
                detallealarma.ShowDialog()
                sbBuscar()
            Else
                sVar = C1TrueDBGrid1.Columns(1).Text
                ' Rows marked "RELEVANTE" open nothing on double click.
                If C1TrueDBGrid1.Columns(1).Text <> "RELEVANTE" Then
                    clsVaribles.ReportadoPor = C1TrueDBGrid1.Columns("ReportadoPor").Text
                    clsVaribles.Nombre = C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
                    clsVaribles.No_Referencia = C1TrueDBGrid1.Columns("NumeroReferencia").Text
                    clsVaribles.Id_Transaccion = C1TrueDBGrid1.Columns("idtransaccion").Text
                    clsVaribles.Id_Producto = C1TrueDBGrid1.Columns("IdProducto").Text
                    clsVaribles.Id_SubProducto = C1TrueDBGrid1.Columns("IdSubproducto").Text
                    clsVaribles.Id_Patron = C1TrueDBGrid1.Columns("IdPatron").Text
                    clsVaribles.Id_EstatusTransaccion = C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text
                    Dim detallecredito As New Detalles()
                    detallecredito.Text = "Detalle Crédito"
                    detallecredito.ShowDialog()
                    sbBuscar()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Called for each cell the grid draws. The cell's text is compared with fixed category names,
    ''' and a match sets the colors. Text that matches none of them keeps the default style.
    ''' Matching is exact and case-sensitive.
    ''' </summary>
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle

        Dim Valor As String
        Valor = C1TrueDBGrid1(e.Row, e.Col)

        If Valor = "RELEVANTE" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If
        If Valor = "PATRON NUEVAS INUSUALES" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If
        If Valor = "PREOCUPANTE" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If
        If Valor = "PATRON FECHA" Then
            e.CellStyle.BackColor = Color.Yellow
            e.CellStyle.ForeColor = Color.Black
        End If
        If Valor = "PATRON MONTO" Then
            e.CellStyle.BackColor = Color.Red
            e.CellStyle.ForeColor = Color.White
        End If
        If Valor = "PATRON PAGO ANTICIPADO" Then
            e.CellStyle.BackColor = Color.DarkGreen
            e.CellStyle.ForeColor = Color.White
        End If
        If Valor = "PATRON TRANSACCIONES X DIA" Then
            e.CellStyle.BackColor = Color.Blue
            e.CellStyle.ForeColor = Color.White
        End If
        ' This value and "PATRON BANCO" share the same colors, so the two cannot be told apart by
        ' color.
        If Valor = "PATRON LIQUIDACION CREDITO" Then
            e.CellStyle.BackColor = Color.SkyBlue
            e.CellStyle.ForeColor = Color.Black
        End If
        If Valor = "PATRON TASA" Then
            e.CellStyle.BackColor = Color.Aquamarine
            e.CellStyle.ForeColor = Color.Black
        End If
        If Valor = "PATRON FUNCIONARIO" Then
            e.CellStyle.BackColor = Color.Pink
            e.CellStyle.ForeColor = Color.Black
        End If
        If Valor = "PATRON REVOLVENCIA" Then
            e.CellStyle.BackColor = Color.DarkKhaki
            e.CellStyle.ForeColor = Color.Black
        End If
        If Valor = "PATRON DIVISA" Then
            e.CellStyle.BackColor = Color.Gold
            e.CellStyle.ForeColor = Color.Black
        End If
        If Valor = "PATRON TIPOCAMBIO" Then
            e.CellStyle.BackColor = Color.DarkTurquoise
            e.CellStyle.ForeColor = Color.Black
        End If
        If Valor = "PATRON BANCO" Then
            e.CellStyle.BackColor = Color.SkyBlue
            e.CellStyle.ForeColor = Color.Black
        End If
        If Valor = "PATRON ORDENANTE/BENEFICIARIO" Then
            e.CellStyle.BackColor = Color.DarkGreen
            e.CellStyle.ForeColor = Color.Black
        End If

    End Sub

    ''' <summary>
    ''' A right click on a non-empty grid asks whether to qualify the alarm. On Yes, the same row
    ''' fields as in DoubleClick are copied and Detalles opens modally, followed by a search. A
    ''' search then runs again whatever the answer.
    ''' </summary>
    Private Sub C1TrueDBGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1TrueDBGrid1.MouseDown
        FilaActual = C1TrueDBGrid1.SelectedRows.IndexOf(0)
        If e.Button = MouseButtons.Right Then
            ' FilaActual takes the grid's current row, overwriting the value set just above.
            FilaActual = C1TrueDBGrid1.Row
            ' With no rows there is nothing to qualify, so the click is ignored.
            If C1TrueDBGrid1.RowCount = 0 Then
            Else
                Dim nMsgBoxResult As Integer
                nMsgBoxResult = MsgBox("¿Desea Calificar la Alarma?", MsgBoxStyle.YesNo, "ZENLERIO CLIENTE 2.5")
                If nMsgBoxResult = MsgBoxResult.Yes Then
                    Try
                        Dim sVar As String
                        clsVaribles.ReportadoPor = C1TrueDBGrid1.Columns("ReportadoPor").Text
                        clsVaribles.Nombre = C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
                        clsVaribles.No_Referencia = C1TrueDBGrid1.Columns("NumeroReferencia").Text
                        clsVaribles.Id_Transaccion = C1TrueDBGrid1.Columns("idtransaccion").Text
                        clsVaribles.Id_Producto = C1TrueDBGrid1.Columns("IdProducto").Text
                        clsVaribles.Id_SubProducto = C1TrueDBGrid1.Columns("IdSubproducto").Text
                        clsVaribles.Id_Patron = C1TrueDBGrid1.Columns("IdPatron").Text
                        clsVaribles.Id_EstatusTransaccion = C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text
                        Dim detallecredito As New Detalles()
                        detallecredito.Text = "Detalle Crédito"
                        detallecredito.ShowDialog()
                        sbBuscar()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                sbBuscar()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the accounts every time the list drops down, using the selected client's id and a
    ''' fixed second argument of 1. Without a client, focus moves to the client combo, a message
    ''' explains why, and the account list keeps its previous items.
    ''' </summary>
    Private Sub cmbCuenta_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCuenta.DropDown
        Try
            If cmbCliente.Text = "" Then
                cmbCliente.Focus()
                MessageBox.Show("Debes de seleccionar un cliente ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim Sql As String
                Sql = "spLlenaComboCuenta "
                Sql += CInt(cmbCliente.SelectedValue) & ",1"
                Cuenta.sbLlenaCombo1(Sql, cmbCuenta)
                BanCuenta = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
