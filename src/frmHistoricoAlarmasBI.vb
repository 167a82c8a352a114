' Runs and displays a historical report of unusual-transaction alarms, with the toolbar
' dispatching to search, export, reset or close. A search turns the date pickers and the client,
' account, pattern and status combos into a positional stored procedure call. It writes an audit
' entry, loads the result into clCmp's dataset and binds it to a grouped grid whose pattern cells
' are colored by their text. A double-click or right-click copies the current row's identifiers
' into shared clsVaribles fields and opens a modal detail form, and the query runs again when that
' form closes so the grid shows any change. The account combo is filled on demand from the
' selected client.
Imports System.Data
Imports System.Data.SqlClient
Imports System.EventArgs
Imports System.Object
Public Class frmHistoricoAlarmasBI
    ''' <summary>
    ''' Holds the dataset of the last search; the grid binds to its table "Tabla", and OcultaColums
    ''' acts on it.
    ''' </summary>
    Private clCmp As New clsComplejo
    ''' <summary>
    ''' Patron, Cliente, Estatus and Cuenta each fill one filter combo, in the load handler or in
    ''' the account drop-down handler.
    ''' </summary>
    Private Patron As New clsComplejo
    Private Periodo As New clsComplejo
    Private Cliente As New clsComplejo
    Private Estatus As New clsComplejo
    Private Cuenta As New clsComplejo
    Dim clsVar As New clsVaribles
    ''' <summary>
    ''' Reset on load and by refrescar; only BanCuenta is ever set True, after the account list has
    ''' been loaded.
    ''' </summary>
    Dim BanCliente, BanCuenta, BanPatron, BanStatus As Boolean
    Dim FilaActual As Integer = 0
    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick
        ' Dispatch is by button caption, so captions must match these strings exactly; any other
        ' button does nothing.
        Select Case e.Button.Text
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
    Public Sub sbBuscar()
        Try
            Dim ssql As String

            ssql = ""
            ssql = fsDefineSQL("ReporteInusualHistoricoBI ")

            Dim clsMyUtils As New ClassMyUtils
            ' The audit text records the date range plus each filter whose combo shows text; for
            ' the client it logs the selected id value, not the displayed name.
            Dim strAuditoria As String = "Reporte Inusual Historico BI, Periodo del " & dtpFechaInicio.Value.Date & " al " & dtpFechaFin.Value.Date
            If cmbPatron.Text <> "" Then
                strAuditoria += ", Patron:" & cmbPatron.Text
            End If
            If cmbCliente.Text <> "" Then
                strAuditoria += ", IdCliente:" & cmbCliente.SelectedValue
            End If
            If cmbCuenta.Text <> "" Then
                strAuditoria += ", Cuenta:" & cmbCuenta.Text
            End If
            If cmbStatus.Text <> "" Then
                strAuditoria += ", Estatus:" & cmbStatus.Text
            End If

            ' The audit entry is written before the query runs, so a search is logged even when
            ' loading the data then fails.
            clsMyUtils.RT_Auditoria(clsVaribles.varUsuario, 118, 1, strAuditoria)

            clCmp.fdtDataSetTabla(ssql)
            ' Runs before binding so the column changes are in the dataset when the grid reads it;
            ' with no tables yet it does nothing.
            OcultaColums()
            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")

            ''Visibilidad de las columnas 
            C1TrueDBGrid1.Splits(0).DisplayColumns(1).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(2).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(3).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(4).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).Visible = False
            ' Hiding (columns 1 to 5) and currency formatting go by position, so the procedure's
            ' column order must stay fixed.
            C1TrueDBGrid1.Columns(15).NumberFormat = "Currency"
            C1TrueDBGrid1.Columns(16).NumberFormat = "Currency"
            ' FetchStyle makes the grid raise FetchCellStyle for column 6 cells, which is where
            ' the pattern colors are applied.
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).FetchStyle = True
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center

            ' These two columns are hidden by name, so they stay hidden even if their position in
            ' the result changes.
            C1TrueDBGrid1.Splits(0).DisplayColumns("idTransaccion").Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns("idCuenta").Visible = False

            ' Column 0 holds the marker that the double-click handler compares with "X".
            C1TrueDBGrid1.Splits(0).DisplayColumns(0).Style.ForeColor = Color.Red

            C1TrueDBGrid1.Visible = True
            ' GroupInfo.ColumnVisible controls whether column 2, hidden above, is shown while rows
            ' are grouped by it; the next line turns on group-by view.
            C1TrueDBGrid1.Columns(2).GroupInfo.ColumnVisible = True
            C1TrueDBGrid1.DataView = C1.Win.C1TrueDBGrid.DataViewEnum.GroupBy
            Dim numreg As Integer
            numreg = clCmp.ds.Tables(0).Rows.Count
            ' Counts rows as the grid sees them; the AfterFilter handler refreshes the same label
            ' when a filter changes.
            LblNumReg.Text = "Elementos: " & C1TrueDBGrid1.RowCount
        Catch ex As Exception
            ' Any failure while building, querying or binding is only reported, and the grid keeps
            ' whatever it showed before.
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    ''' <summary>
    ''' Index -1 leaves each combo's Text empty, which fsDefineSQL reads as "no filter". The account
    ''' combo keeps its old items until its next drop-down reloads them.
    ''' </summary>
    Private Sub refrescar()
        cmbCliente.SelectedIndex = -1
        cmbCliente.SelectedIndex = -1
        cmbCuenta.SelectedIndex = -1
        cmbCuenta.SelectedIndex = -1
        cmbPatron.SelectedIndex = -1
        cmbPatron.SelectedIndex = -1
        cmbStatus.SelectedIndex = -1
        cmbStatus.SelectedIndex = -1
        ' Hiding and unbinding the grid also clears the row count, so a later search starts from
        ' an empty view.
        Me.C1TrueDBGrid1.Visible = False
        Me.C1TrueDBGrid1.DataSource = Nothing
        Me.C1TrueDBGrid1.DataBindings.Clear()
        LblNumReg.Text = ""
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False
    End Sub
    Private Sub Exportar()
        Dim path As String
        Try
            path = System.IO.Path.GetTempPath
            Me.Cursor = Cursors.WaitCursor

            ' Dir returns an empty string when the file is absent. Otherwise the old report is
            ' deleted through the late-bound Scripting.FileSystemObject COM object before the
            ' export writes a new one.
            If Dir(path & "Reporte.csv") = "" Then
            Else
                Dim fsoc As Object
                fsoc = CreateObject("Scripting.FileSystemObject")
                Dim file As Object
                file = fsoc.GetFile(path & "Reporte.csv")
                file.Delete()
            End If
            ' Exports every row of the grid as comma-delimited text into the temp folder.
            C1TrueDBGrid1.ExportToDelimitedFile(path & "\Reporte.csv", C1.Win.C1TrueDBGrid.RowSelectorEnum.AllRows, ",")
            ' Passing the file to explorer.exe opens it with whatever application is associated
            ' with CSV files.
            System.Diagnostics.Process.Start("explorer.exe", path & "\Reporte.csv")


        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Placed after the Try block so the wait cursor is restored on failure as well as on
        ' success.
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Asks clCmp to hide the internal id columns. Any exception is swallowed, so a column missing
    ''' from the result never stops the search.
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
    ''' Returns the procedure name followed by six positional arguments: pattern, client, account,
    ''' status, start date and end date. A filter that is not selected becomes NULL.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Dim sSql As String
        Dim x As Integer


        Try
            sSql = ""

            ' Each piece carries its own trailing separator, so plain concatenation later yields a
            ' comma-separated argument list.
            Dim FI, FF, cadCuenta, cadCliente, cadPatron, cadStatus As String
            FI = " NULL,"
            FF = " NULL"
            cadCliente = " NULL, "
            cadCuenta = " NULL, "
            cadPatron = " NULL, "
            cadStatus = " NULL, "
            Dim com As New clsComplejo
            ' Dates go through ObtenFecha and are wrapped in single quotes; the start date keeps a
            ' trailing comma because the end date follows it.
            FI = com.ObtenFecha(dtpFechaInicio.Value.ToShortDateString, "yyyymmdd")

            FI = " '" + FI + "', "

            FF = com.ObtenFecha(dtpFechaFin.Value.ToShortDateString, "yyyymmdd")
            FF = "'" + FF + "'"
            ' A client without an account sends the client id with a NULL account. Pattern and
            ' status here are tested by SelectedIndex, while the other branches test Text.
            If cmbCliente.Text <> "" And cmbCuenta.Text = "" Then
                x = 9
                cadCliente = CInt(cmbCliente.SelectedValue) & ", "
                cadCuenta = "null, "
                If cmbPatron.SelectedIndex = -1 Then
                    cadPatron = "null, "
                Else
                    cadPatron = CInt(cmbPatron.SelectedValue) & ", "
                End If
                If cmbStatus.SelectedIndex = -1 Then

                    cadStatus = "null, "
                Else
                    cadStatus = CInt(cmbStatus.SelectedValue) & ","
                End If
            Else
                ' Otherwise either no client is chosen, and cases 1–4 ignore any account text, or
                ' both client and account are chosen (cases 5–8). Together the cases cover every
                ' combination of pattern and status.
                If cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                    x = 1
                ElseIf cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text <> "" Then
                    x = 2
                    cadStatus = CInt(cmbStatus.SelectedValue) & ","
                ElseIf cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text = "" Then
                    x = 3
                    cadPatron = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text <> "" Then
                    x = 4
                    cadStatus = CInt(cmbStatus.SelectedValue) & ","
                    cadPatron = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                    x = 5
                    cadCliente = CInt(cmbCliente.SelectedValue) & ", "
                    ' The account value is sent as a quoted string with each apostrophe doubled,
                    ' so a quote inside the value stays within the literal.
                    cadCuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text <> "" Then
                    x = 6
                    cadCliente = CInt(cmbCliente.SelectedValue) & ", "
                    cadCuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                    cadStatus = CInt(cmbStatus.SelectedValue) & ","
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text = "" Then
                    x = 7
                    cadCliente = CInt(cmbCliente.SelectedValue) & ", "
                    cadCuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                    cadPatron = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text <> "" Then
                    x = 8
                    cadCliente = CInt(cmbCliente.SelectedValue) & ", "
                    cadCuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                    cadPatron = CInt(cmbPatron.SelectedValue) & ", "
                    cadStatus = CInt(cmbStatus.SelectedValue) & ","
                End If
            End If
            ' For example, client 12 with no account, pattern 3 and no status gives
            ' "ReporteInusualHistoricoBI 3, 12, null, null,  '<start>', '<end>'". The order must
            ' match the procedure's parameter order.
            sSql = ""
            sSql = sSql + SP
            sSql = sSql + cadPatron
            sSql = sSql + cadCliente
            sSql = sSql + cadCuenta
            sSql = sSql + cadStatus
            sSql = sSql + FI
            sSql = sSql + FF

            ' Stores the chosen dates, with the time dropped, in shared clsVaribles fields.
            clsVaribles.Finicio = CDate(dtpFechaInicio.Value.ToShortDateString)
            clsVaribles.Ffin = CDate(dtpFechaFin.Value.ToShortDateString)
            fsDefineSQL = sSql

        Catch ex As Exception
            ' After this message the function still returns Nothing, because sSql is never
            ' assigned to the result.
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    ''' <summary>
    ''' Fills the client, status and pattern combos and leaves each one unselected so that no filter
    ''' starts active.
    ''' </summary>
    Private Sub frmHistoricoAlarmas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False

        ' The client list comes from a procedure that receives clsVaribles.liPerfilB as its
        ' argument.
        Cliente.sbLlenaCombo("spLlenaComboCliente " & clsVaribles.liPerfilB, cmbCliente)
        cmbCliente.SelectedIndex = -1


        Estatus.sbLlenaCombo("spLlenaComboEstatusTransacciones", cmbStatus)
        cmbStatus.SelectedIndex = -1
        Patron.sbLlenaCombo("sp_ConsultaPatrones", cmbPatron)
        cmbPatron.SelectedIndex = -1


    End Sub

    ''' <summary>
    ''' Keeps the element count in step with the rows that remain after a grid filter.
    ''' </summary>
    Private Sub C1TrueDBGrid1_AfterFilter(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles C1TrueDBGrid1.AfterFilter
        LblNumReg.Text = "Elementos: " & C1TrueDBGrid1.RowCount
    End Sub
    Private Sub C1TrueDBGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub

    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick

        Try
            Dim NoFila As Integer
            Dim celda As String
            NoFila = Me.C1TrueDBGrid1.Row
            ' CLng throws on empty or non-numeric text; the Catch below reports it and no form
            ' opens.
            clsVaribles.VarIdCliente = CLng(C1TrueDBGrid1.Columns("IdCliente").Text)


            celda = Me.C1TrueDBGrid1.Columns(0).Text

            ' Rows marked "X" in column 0 open the historical detail form. Other rows open the
            ' Detalles form unless column 1 reads "RELEVANTE", in which case nothing opens.
            If celda = "X" Then
                Dim detalle As New frmDetalleHistoricoBI
                detalle.Text = "Detalle Historico de Alarmas"
                detalle.ShowDialog()
                sbBuscar()
            Else
                celda = Me.C1TrueDBGrid1.Columns(1).Text
                If Me.C1TrueDBGrid1.Columns(1).Text <> "RELEVANTE" Then
                    ' Copies the current row's values into shared clsVaribles fields before the
                    ' modal form opens. These column names must exist in the procedure's result.
                    clsVaribles.ReportadoPor = Me.C1TrueDBGrid1.Columns("ReportadoPor").Text
                    clsVaribles.Nombre = Me.C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
                    clsVaribles.No_Referencia = Me.C1TrueDBGrid1.Columns("NumeroReferencia").Text
                    clsVaribles.Id_Transaccion = Me.C1TrueDBGrid1.Columns("idtransaccion").Text
                    clsVaribles.Id_Producto = Me.C1TrueDBGrid1.Columns("IdProducto").Text
                    clsVaribles.Id_SubProducto = Me.C1TrueDBGrid1.Columns("IdSubproducto").Text
                    clsVaribles.Id_Patron = Me.C1TrueDBGrid1.Columns("IdPatron").Text
                    clsVaribles.Id_EstatusTransaccion = Me.C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text
                    Dim detalle As New Detalles
                    detalle.Text = "Detalle Crédito"
                    detalle.ShowDialog()
                    ' Runs the search again after the dialog closes so edits made there appear in
                    ' the grid.
                    sbBuscar()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    ''' <summary>
    ''' Fires only for column 6 cells, since FetchStyle is enabled there. The cell text picks a
    ''' background and foreground color, and unlisted text keeps the default style.
    ''' </summary>
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle

        Dim s As String = CType(Me.C1TrueDBGrid1(e.Row, e.Col), String)


        If s = "RELEVANTE" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black

        End If


        If s = "PREOCUPANTE" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black

        End If

        If s = "PATRON MONTO" Then
            e.CellStyle.BackColor = Color.Red
            e.CellStyle.ForeColor = Color.White

        End If

        If s = "PATRON TRANSACCIONES" Then
            e.CellStyle.BackColor = Color.Blue
            e.CellStyle.ForeColor = Color.White

        End If

        If s = "PATRON FECHA" Then
            e.CellStyle.BackColor = Color.Yellow
            e.CellStyle.ForeColor = Color.Black

        End If

        If s = "PATRON MONTO KYC" Then
            e.CellStyle.BackColor = Color.BlueViolet
            e.CellStyle.ForeColor = Color.White

        End If

        If s = "PATRON FUNCIONARIO" Then
            e.CellStyle.BackColor = Color.Pink
            e.CellStyle.ForeColor = Color.Black

        End If

        If s = "PATRON GEOGRAFIA" Then
            e.CellStyle.BackColor = Color.Maroon
            e.CellStyle.ForeColor = Color.White
        End If

        If s = "PATRON HORA" Then
            e.CellStyle.BackColor = Color.YellowGreen
            e.CellStyle.ForeColor = Color.Black
        End If


        If s = "PATRON DEPOSITANTE/BENEFICIARIO" Then
            e.CellStyle.BackColor = Color.Orange
            e.CellStyle.ForeColor = Color.Black
        End If

        If s = "PATRON DISPERSION" Then
            e.CellStyle.BackColor = Color.Turquoise
            e.CellStyle.ForeColor = Color.Black
        End If

        ' This text is matched twice. The later block runs second, so these cells end up Gray on
        ' White.
        If s = "PATRON POSICIONESCONTRARIAS" Then
            e.CellStyle.BackColor = Color.Turquoise
            e.CellStyle.ForeColor = Color.White
        End If

        If s = "PATRON POSICIONESCONTRARIAS" Then
            e.CellStyle.BackColor = Color.Gray
            e.CellStyle.ForeColor = Color.White
        End If

        If s = "PATRON ZERO BALANCE ACCOUNT" Then
            e.CellStyle.BackColor = Color.DarkBlue
            e.CellStyle.ForeColor = Color.White
        End If

        If s = "PATRON MONTO HISTORICO" Then
            e.CellStyle.BackColor = Color.DarkCyan
            e.CellStyle.ForeColor = Color.White
        End If

        If s = "PATRON DISPOSICION INMEDIATA" Then
            e.CellStyle.BackColor = Color.IndianRed
            e.CellStyle.ForeColor = Color.White
        End If
        If s = "PATRON NUEVAS INUSUAL" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If

    End Sub
    ''' <summary>
    ''' A right-click asks whether to rate the alarm, then opens Detalles for the current row in the
    ''' same way as a double-click.
    ''' </summary>
    Private Sub C1TrueDBGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1TrueDBGrid1.MouseDown
        FilaActual = Me.C1TrueDBGrid1.SelectedRows.IndexOf(0)
        If e.Button = MouseButtons.Right Then
            FilaActual = Me.C1TrueDBGrid1.Row
            ' An empty grid has no current row to read, so the handler exits before the prompt.
            If Me.C1TrueDBGrid1.RowCount = 0 Then Exit Sub
            Dim Msg As Integer
            Msg = MsgBox("¿Desea Calificar la Alarma?", MsgBoxStyle.YesNo, "ZENLERIO CLIENTE 2.5")

            If Msg = vbYes Then
                Try
                    Dim NoFila As Integer
                    NoFila = Me.C1TrueDBGrid1.Row
                    clsVaribles.ReportadoPor = Me.C1TrueDBGrid1.Columns("ReportadoPor").Text
                    clsVaribles.Nombre = Me.C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
                    clsVaribles.No_Referencia = Me.C1TrueDBGrid1.Columns("NumeroReferencia").Text
                    clsVaribles.Id_Transaccion = Me.C1TrueDBGrid1.Columns("idtransaccion").Text
                    clsVaribles.Id_Producto = Me.C1TrueDBGrid1.Columns("IdProducto").Text
                    clsVaribles.Id_SubProducto = Me.C1TrueDBGrid1.Columns("IdSubproducto").Text
                    clsVaribles.Id_Patron = Me.C1TrueDBGrid1.Columns("IdPatron").Text
                    clsVaribles.Id_EstatusTransaccion = Me.C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text
                    Dim detalle As New Detalles
                    detalle.Text = "Detalle Crédito"

                    detalle.ShowDialog()
                    sbBuscar()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try
            End If
            ' The search runs again after the prompt whatever the answer.
            sbBuscar()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the account list every time it drops down and requires a client first. For client 12
    ''' the call is "spLlenaComboCuenta 12,2".
    ''' </summary>
    Private Sub cmbCuenta_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCuenta.DropDown
        Dim sSql As String
        Try
            If cmbCliente.Text = "" Then
                cmbCliente.Focus()
                MessageBox.Show("Debes de seleccionar un cliente ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                sSql = "spLlenaComboCuenta "
                sSql = sSql + CInt(cmbCliente.SelectedValue).ToString + ",2"
                Cuenta.sbLlenaCombo1(sSql, cmbCuenta)
                BanCuenta = True
            End If

        Catch exc As Exception
            MessageBox.Show(exc.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
End Class
