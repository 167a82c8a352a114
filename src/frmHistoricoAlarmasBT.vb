' Shows a historical report of BT alarms for a date range in a grouped grid, with optional filters
' for pattern, client, account and status, and exports it to Excel. A search runs sbBuscar, which
' calls fsDefineSQL to turn the filter controls into a stored-procedure call string and then binds
' the dataset held in clCmp to the grid. Exportar reads that same dataset, so a search must run
' before an export. Double-clicking or right-clicking a row copies its identifiers into shared
' clsVaribles members and opens a detail dialog, and the search is re-run afterwards to refresh.
' The account list depends on the chosen client and is loaded only when its drop-down opens.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Public Class frmHistoricoAlarmasBT
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub
#End Region


    ''' <summary>
    ''' Holds the dataset from the latest search. sbBuscar replaces it with a new instance on each
    ''' query, and Exportar copies its dataset, so an export always reflects the last search.
    ''' </summary>
    Dim clCmp As New clsComplejo
    ''' <summary>
    ''' Each of these instances fills one filter combo (pattern, client, status, account) through
    ''' its stored procedure.
    ''' </summary>
    Dim Patron As New clsComplejo
    Dim Periodo As New clsComplejo
    Dim Cliente As New clsComplejo
    Dim Estatus As New clsComplejo
    Dim Cuenta As New clsComplejo
    Dim clsVar As New clsVaribles
    ''' <summary>
    ''' These flags are cleared on load and by refrescar; only BanCuenta is set, when the account
    ''' list is loaded.
    ''' </summary>
    Dim BanCliente As Boolean
    Dim BanCuenta As Boolean
    Dim BanPatron As Boolean
    Dim BanStatus As Boolean
    ''' <summary>
    ''' Set by MouseDown from the grid's current row when a right-click starts.
    ''' </summary>
    Dim FilaActual As Integer = 0


    ''' <summary>
    ''' Dispatches on the button caption text, so renaming a toolbar button's Text breaks its
    ''' action.
    ''' </summary>
    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick
        Dim selectTool As String

        selectTool = e.Button.Text
        Select Case selectTool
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
    ''' Runs the filtered query, writes an audit entry describing the filters, then binds and
    ''' formats the grid. Errors at any step are shown in a message box and leave the grid as it was
    ''' at that point.
    ''' </summary>
    Public Sub sbBuscar()
        Dim CMs, Mensaje As String
        Dim fila As DataRow
        Dim vFilas As Object
        Dim cont As Integer

        Try

            CMs = ""
            ' A fresh instance keeps a failed query from leaving stale rows in the dataset that
            ' Exportar will copy.
            clCmp = New clsComplejo
            CMs = fsDefineSQL("ReporteInusualHistoricoBT ")
            clCmp.fdtDataSetTabla(CMs)
            Dim myus As New ClassMyUtils
            ' The audit text lists only the filters that have text, e.g. with pattern and status
            ' set it reads "…Periodo del <start> al <end>, Patron:<name>, Estatus:<name>". The
            ' client filter is logged by its selected value (the id), not its text.
            Mensaje = "Reporte Inusual Historico BT, Periodo del " & dtpFechaInicio.Value.Date & " al " & dtpFechaFin.Value.Date
            If cmbPatron.Text <> "" Then
                Mensaje = Mensaje & ", Patron:" & cmbPatron.Text
            End If
            If cmbCliente.Text <> "" Then
                Mensaje = Mensaje & ", IdCliente:" & cmbCliente.SelectedValue

            End If
            If cmbCuenta.Text <> "" Then
                Mensaje = Mensaje & ", Cuenta:" & cmbCuenta.Text
            End If
            If cmbStatus.Text <> "" Then
                Mensaje = Mensaje & ", Estatus:" & cmbStatus.Text
            End If
            myus.RT_Auditoria(clsVaribles.varUsuario, 118L, 1L, Mensaje)

            ' Unbinding first makes the grid drop its previous layout before it binds to the new
            ' "Tabla" table.
            C1TrueDBGrid1.DataSource = Nothing
            vFilas = C1TrueDBGrid1.RowCount
            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")
            ' Column 2 becomes the grouping column of the GroupBy view set next, while its own
            ' display column is hidden below.
            C1TrueDBGrid1.Columns(2).GroupInfo.ColumnVisible = True

            C1TrueDBGrid1.DataView = C1.Win.C1TrueDBGrid.DataViewEnum.GroupBy

            ' Columns are hidden by position, so these indexes depend on the column order the
            ' stored procedure returns. A change in that order hides or formats the wrong columns.
            C1TrueDBGrid1.Splits.Item(0).DisplayColumns(7).Visible = False
            C1TrueDBGrid1.Splits.Item(0).DisplayColumns(2).Visible = False
            C1TrueDBGrid1.Splits.Item(0).DisplayColumns(28).Visible = False
            C1TrueDBGrid1.Splits.Item(0).DisplayColumns(4).Visible = False
            C1TrueDBGrid1.Splits.Item(0).DisplayColumns(6).Visible = False
            C1TrueDBGrid1.Splits.Item(0).DisplayColumns(36).Visible = False


            C1TrueDBGrid1.Columns(15).NumberFormat = "Currency"
            C1TrueDBGrid1.Columns(14).NumberFormat = "Currency"
            C1TrueDBGrid1.Columns(26).NumberFormat = "Currency"
            C1TrueDBGrid1.Columns(25).NumberFormat = "Currency"


            ' Turning FetchStyle on makes the grid raise FetchCellStyle for this column, which is
            ' where the pattern colours are applied.
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).FetchStyle = True
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            C1TrueDBGrid1.FilterBar = True
            Dim tamaño As Integer = clCmp.ds.Tables(0).Rows.Count
            ' The count reflects the grid's rows after binding; AfterFilter updates it again when
            ' the filter bar narrows the rows.
            LblNumReg.Text = "Elementos: " & C1TrueDBGrid1.RowCount
            lblPeriodoHist.Text = "Botón derecho del mouse sobre el registro a calificar."
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Clears every filter and the grid. With a null DataSource, Exportar asks for a new search
    ''' before it will export.
    ''' </summary>
    Private Sub refrescar()

        Me.cmbCliente.SelectedIndex = -1
        Me.cmbCliente.SelectedIndex = -1

        Me.cmbCuenta.SelectedIndex = -1
        Me.cmbCuenta.SelectedIndex = -1
        ' The account combo also gets its value and text cleared, because fsDefineSQL treats an
        ' empty Text as "no account".
        Me.cmbCuenta.SelectedValue = 0
        Me.cmbCuenta.Text = ""

        Me.cmbPatron.SelectedIndex = -1
        Me.cmbPatron.SelectedIndex = -1

        Me.cmbStatus.SelectedIndex = -1
        Me.cmbStatus.SelectedIndex = -1

        Me.C1TrueDBGrid1.DataSource = Nothing
        Me.LblNumReg.Text = ""
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False


    End Sub

    ''' <summary>
    ''' Exports the last search to Excel without the columns hidden in the grid. It stops early if
    ''' no search has been bound, if the result is empty, or if the user declines the confirmation.
    ''' </summary>
    Private Sub Exportar()

        Dim lsMuestra As String

        If C1TrueDBGrid1.DataSource Is Nothing Then
            MessageBox.Show("Presione primero el botón de consultar y despues el boton de exportar.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The copy lets hidden columns be removed for export without changing the table bound
            ' to the grid.
            Dim T As DataSet = clCmp.ds.Copy
            Dim show As String

            If T.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No existen datos para exportar", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim mens As DialogResult
            mens = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If mens = DialogResult.No Then
                Exit Sub
            End If

            Dim Cont As Integer
            ' For each hidden display column, the data column with the same name is removed from
            ' the copy. Matching is by name, so a display column whose name differs from its data
            ' column stays in the export.
            For Cont = 0 To C1TrueDBGrid1.Columns.Count - 1
                If C1TrueDBGrid1.Splits(0).DisplayColumns(Cont).Visible = False Then

                    Dim search As Integer
                    For search = 0 To T.Tables(0).Columns.Count - 1

                        If C1TrueDBGrid1.Splits(0).DisplayColumns(Cont).Name = T.Tables(0).Columns(search).ColumnName Then
                            ' Removal stops the inner loop at once; the next hidden column is
                            ' searched again against the updated column list.
                            T.Tables(0).Columns().Remove(T.Tables(0).Columns(search).ColumnName)
                            Exit For
                        End If

                    Next
                End If
            Next

            Dim MyEX As New ClassTablaAExcel

            Try
                ' The wait cursor is reset after the Try, so it is restored whether the export
                ' succeeds or fails.
                Cursor = Cursors.WaitCursor
                show = ""
                Dim bj As New aExcel

                bj.Titulo = "Historico Alarmas BT"
                bj.ExportDataset(T)

            Catch ex As Exception
                MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
            Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Hides the internal id columns through clsComplejo, but only when the dataset has at least
    ''' one table. Any error is ignored.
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
    ''' Builds "SP pattern, client, account, status, 'start', 'end'", with NULL for each filter that
    ''' isn't used. Example: client id 15 and pattern 3, no account or status, gives
    ''' "ReporteInusualHistoricoBT 3, 15,  NULL,  NULL,  '&lt;start&gt;', '&lt;end&gt;'". On an
    ''' exception the message is shown and the function returns Nothing.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Try
            Dim sqlCMD As String = ""
            Dim Resp As Integer
            Dim finicio As String = " NULL,"
            Dim ffin As String = " NULL"


            'parametros 
            Dim cliente As String = " NULL, "
            Dim cuenta As String = " NULL, "
            Dim patron As String = " NULL, "
            Dim estatus As String = " NULL, "
            Dim cl As New clsComplejo

            ' Dates are formatted as yyyy/MM/dd quoted literals, so the time of day in the pickers
            ' never reaches the query.
            finicio = dtpFechaInicio.Value.ToString("yyyy/MM/dd")
            finicio = " '" & finicio & "', "
            ffin = dtpFechaFin.Value.ToString("yyyy/MM/dd")
            ffin = "'" & ffin & "'"

            ' A client without an account has its own branch, in which pattern and status are
            ' added independently according to whether a combo item is selected.
            If cmbCliente.Text <> "" And cmbCuenta.Text = "" Then
                Resp = 9
                cliente = CInt(cmbCliente.SelectedValue) & ", "
                cuenta = " NULL, "
                If cmbPatron.SelectedIndex = -1 Then
                    patron = " NULL, "
                Else
                    patron = CInt(cmbPatron.SelectedValue) & ", "
                End If

                If cmbStatus.SelectedIndex = -1 Then
                    estatus = " NULL, "
                Else
                    estatus = CInt(cmbStatus.SelectedValue) & ","
                End If

            Else
                ' Without a client, only pattern and status are used, and any account text is
                ' ignored. With both client and account, one of the four branches below covers
                ' each combination of pattern and status.
                If cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                    Resp = 1
                ElseIf cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text <> "" Then
                    Resp = 2
                    estatus = CInt(cmbStatus.SelectedValue) & ","
                ElseIf cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text = "" Then
                    Resp = 3
                    patron = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text <> "" Then
                    Resp = 4
                    estatus = CInt(cmbStatus.SelectedValue) & ","
                    patron = CInt(cmbPatron.SelectedValue) & ","
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                    Resp = 5
                    cliente = CInt(cmbCliente.SelectedValue) & ", "
                    ' The account value is sent as a quoted string literal, while the client,
                    ' pattern and status ids are sent as bare integers.
                    cuenta = fsTextoSQL(CStr(cmbCuenta.SelectedValue)) & ","
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text <> "" Then
                    Resp = 6
                    cliente = CInt(cmbCliente.SelectedValue) & ", "
                    cuenta = fsTextoSQL(CStr(cmbCuenta.SelectedValue)) & ", "
                    estatus = CInt(cmbStatus.SelectedValue) & ","
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text = "" Then
                    Resp = 7
                    cliente = CInt(cmbCliente.SelectedValue) & ", "
                    cuenta = fsTextoSQL(CStr(cmbCuenta.SelectedValue)) & ", "
                    patron = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text <> "" Then
                    Resp = 8
                    cliente = CInt(cmbCliente.SelectedValue) & ", "
                    cuenta = fsTextoSQL(CStr(cmbCuenta.SelectedValue)) & ","
                    patron = CInt(cmbPatron.SelectedValue) & ", "
                    estatus = CInt(cmbStatus.SelectedValue) & ","

                End If
            End If

            sqlCMD = ""
            sqlCMD &= SP
            sqlCMD &= patron
            sqlCMD &= cliente
            sqlCMD &= cuenta
            sqlCMD &= estatus
            sqlCMD &= finicio
            sqlCMD &= ffin


            ' Publishes the selected range on shared clsVaribles members, keeping the time
            ' portion, for other code to read.
            clsVaribles.Finicio = CDate(dtpFechaInicio.Value.ToString)
            clsVaribles.Ffin = CDate(dtpFechaFin.Value.ToString)

            Return sqlCMD
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Wraps a value in single quotes and doubles any quote inside it. For example AB'C becomes
    ''' 'AB''C', so it stays a single SQL string literal.
    ''' </summary>
    Private Function fsTextoSQL(ByVal valor As String) As String
        Return "'" & Replace(valor, "'", "''") & "'"
    End Function
    ''' <summary>
    ''' Fills the client, status and pattern combos and leaves every filter unselected, so a first
    ''' search runs with NULL filters. The client list is limited by clsVaribles.liPerfilB. The
    ''' account combo is filled later, by its DropDown handler.
    ''' </summary>
    Private Sub frmHistoricoAlarmas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False

        Cliente.sbLlenaCombo("spLlenaComboCliente " & clsVaribles.liPerfilB, cmbCliente)
        cmbCliente.SelectedIndex = -1


        Estatus.sbLlenaCombo("spLlenaComboEstatusTransacciones", cmbStatus)
        cmbStatus.SelectedIndex = -1

        Patron.sbLlenaCombo("sp_ConsultaPatrones", cmbPatron)
        cmbPatron.SelectedIndex = -1
        Me.cmbCuenta.SelectedIndex = -1
        Me.cmbCuenta.SelectedValue = 0
        Me.cmbCuenta.Text = ""

    End Sub

    ''' <summary>
    ''' After the filter bar changes the visible rows, the count label shows the number of rows that
    ''' remain.
    ''' </summary>
    Private Sub C1TrueDBGrid1_AfterFilter(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles C1TrueDBGrid1.AfterFilter
        LblNumReg.Text = "Elementos: " & C1TrueDBGrid1.RowCount
    End Sub


    Private Sub C1TrueDBGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub

    ''' <summary>
    ''' An "X" in column 0 opens the history detail for the client, which is passed through
    ''' clsVaribles.VarIdCliente. Otherwise, for any classification in column 1 other than
    ''' RELEVANTE, the row's identifiers are copied to clsVaribles and the detail dialog opens. Both
    ''' dialogs are modal, and the search re-runs after they close so the grid shows any change.
    ''' </summary>
    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Try
            Dim ActRow As Integer
            Dim sts As String

            ActRow = C1TrueDBGrid1.Row
            clsVaribles.VarIdCliente = CLng(Me.C1TrueDBGrid1.Columns("IdCliente").Text)

            sts = C1TrueDBGrid1.Columns(0).Text
            If sts = "X" Then
                Dim frmDetHis As New frmDetalleHistoricoBT
                frmDetHis.Text = "Detalle Historico de Alarmas"
                frmDetHis.ShowDialog()
                sbBuscar()
            Else
                sts = C1TrueDBGrid1.Columns(1).Text
                If C1TrueDBGrid1.Columns(1).Text <> "RELEVANTE" Then
                    ' These columns are read by name and must exist in the result set. A missing
                    ' one throws, and the error is shown by the Catch below.
                    clsVaribles.ReportadoPor = C1TrueDBGrid1.Columns("ReportadoPor").Text
                    clsVaribles.Nombre = Me.C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
                    clsVaribles.No_Referencia = Me.C1TrueDBGrid1.Columns("NumeroReferencia").Text
                    clsVaribles.Id_Transaccion = Me.C1TrueDBGrid1.Columns("idtransaccion").Text
                    clsVaribles.Id_Producto = Me.C1TrueDBGrid1.Columns("IdProducto").Text
                    clsVaribles.Id_SubProducto = Me.C1TrueDBGrid1.Columns("IdSubproducto").Text
                    clsVaribles.Id_Patron = Me.C1TrueDBGrid1.Columns("IdPatron").Text
                    clsVaribles.Id_EstatusTransaccion = Me.C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text

                    Dim FrmDetalle As New Detalles
                    FrmDetalle.Text = "Detalle Crédito"
                    FrmDetalle.ShowDialog()
                    sbBuscar()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Colours a cell by its text. The Ifs are independent rather than ElseIf, so when several
    ''' blocks match, the last one wins. Text that matches none keeps the default style.
    ''' </summary>
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle
        Dim Estado As String


        Estado = CStr(C1TrueDBGrid1.Item(e.Row, e.Col))

        If Estado = "RELEVANTE" Then

            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If

        If Estado = "PREOCUPANTE" Then

            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If

        If Estado = "PATRON MONTO" Then

            e.CellStyle.BackColor = Color.Red
            e.CellStyle.ForeColor = Color.White
        End If

        If Estado = "PATRON TRANSACCIONES X DIA" Then

            e.CellStyle.BackColor = Color.Blue
            e.CellStyle.ForeColor = Color.White
        End If

        If Estado = "PATRON FECHA" Then

            e.CellStyle.BackColor = Color.Yellow
            e.CellStyle.ForeColor = Color.Black
        End If


        If Estado = "PATRON MONTO KYC" Then

            e.CellStyle.BackColor = Color.BlueViolet
            e.CellStyle.ForeColor = Color.White
        End If


        If Estado = "PATRON FUNCIONARIO" Then

            e.CellStyle.BackColor = Color.Pink
            e.CellStyle.ForeColor = Color.Black
        End If

        If Estado = "PATRON GEOGRAFIA" Then

            e.CellStyle.BackColor = Color.Maroon
            e.CellStyle.ForeColor = Color.White
        End If

        If Estado = "PATRON HORA" Then

            e.CellStyle.BackColor = Color.YellowGreen
            e.CellStyle.ForeColor = Color.Black
        End If

        ' This is a prefix test on the first 19 characters, so any text that begins with "ALARMADA
        ' POR PATRON" turns orange.
        If Mid(Estado, 1, 19) = "ALARMADA POR PATRON" Then

            e.CellStyle.BackColor = Color.Orange
            e.CellStyle.ForeColor = Color.Black
        End If

        If Estado = "PATRON DISPERSION" Then

            e.CellStyle.BackColor = Color.Turquoise
            e.CellStyle.ForeColor = Color.Black
        End If


        ' This value also matches the next block, which runs later, so these cells end up grey
        ' with white text.
        If Estado = "PATRON POSICIONESCONTRARIAS" Then

            e.CellStyle.BackColor = Color.Turquoise
            e.CellStyle.ForeColor = Color.White
        End If


        If Estado = "PATRON POSICIONESCONTRARIAS" Then

            e.CellStyle.BackColor = Color.Gray
            e.CellStyle.ForeColor = Color.White
        End If

        If Estado = "PATRON ZERO BALANCE ACCOUNT" Then

            e.CellStyle.BackColor = Color.DarkBlue
            e.CellStyle.ForeColor = Color.White
        End If


        If Estado = "PATRON MONTO HISTORICO" Then

            e.CellStyle.BackColor = Color.DarkCyan
            e.CellStyle.ForeColor = Color.White
        End If


        If Estado = "PATRON DISPOSICION INMEDIATA" Then

            e.CellStyle.BackColor = Color.IndianRed
            e.CellStyle.ForeColor = Color.White
        End If

        If Estado = "PATRON NUEVAS INUSUAL" Then

            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If

        If Estado = "PATRON EXCEDENTE" Then

            e.CellStyle.BackColor = Color.Olive
            e.CellStyle.ForeColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' On a right-click, asks whether to rate the alarm; an empty grid ends the handler before the
    ''' question. MsgBox returns 6 for Yes. The same row fields as in the double-click handler are
    ''' then copied to clsVaribles before the detail dialog opens, so the two lists must stay in
    ''' step.
    ''' </summary>
    Private Sub C1TrueDBGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1TrueDBGrid1.MouseDown
        Dim Repuesta As Integer

        FilaActual = C1TrueDBGrid1.SelectedRows.IndexOf(0)
        If e.Button = MouseButtons.Right Then
            FilaActual = C1TrueDBGrid1.Row
            If C1TrueDBGrid1.RowCount = 0 Then Exit Sub


            Repuesta = MsgBox("¿Desea Calificar la Alarma?", MsgBoxStyle.YesNo, "ZENLERIO CLIENTE 2.5")

            If Repuesta = 6 Then

                Try
                    Dim ActRow As Integer

                    ActRow = C1TrueDBGrid1.Row

                    clsVaribles.ReportadoPor = C1TrueDBGrid1.Columns("ReportadoPor").Text
                    clsVaribles.Nombre = Me.C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
                    clsVaribles.No_Referencia = Me.C1TrueDBGrid1.Columns("NumeroReferencia").Text
                    clsVaribles.Id_Transaccion = Me.C1TrueDBGrid1.Columns("idtransaccion").Text
                    clsVaribles.Id_Producto = Me.C1TrueDBGrid1.Columns("IdProducto").Text
                    clsVaribles.Id_SubProducto = Me.C1TrueDBGrid1.Columns("IdSubproducto").Text
                    clsVaribles.Id_Patron = Me.C1TrueDBGrid1.Columns("IdPatron").Text
                    clsVaribles.Id_EstatusTransaccion = Me.C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text
                    Dim FrmDetalle As New Detalles
                    FrmDetalle.Text = "Detalle Crédito"
                    FrmDetalle.ShowDialog()
                    sbBuscar()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
            ' The search also runs after a "No" answer, so every right-click on a non-empty grid
            ' reloads the data.
            sbBuscar()
        End If


    End Sub

    ''' <summary>
    ''' Reloads the accounts for the selected client each time the list opens. If no client is
    ''' chosen, focus moves to the client combo and a prompt appears instead.
    ''' </summary>
    Private Sub cmbCuenta_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCuenta.DropDown
        Dim Consult As String

        Try
            If cmbCliente.Text = "" Then
                cmbCliente.Focus()
                MessageBox.Show("Debes de seleccionar un cliente ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Consult = "sp_ConsultarCuenta " & CInt(cmbCliente.SelectedValue)
                Cuenta.sbLlenaCombo1(Consult, cmbCuenta)
                BanCuenta = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each user resize adds 20 to the width the user just set.
    ''' </summary>
    Private Sub C1TrueDBGrid1_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles C1TrueDBGrid1.ColResize
        C1TrueDBGrid1.Splits(0).DisplayColumns(e.ColIndex).Width = C1TrueDBGrid1.Splits(0).DisplayColumns(e.ColIndex).Width + 20
    End Sub


End Class
