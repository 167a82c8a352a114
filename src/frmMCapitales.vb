' Queries a historical report of unusual alerts through a stored procedure, shows it in a grouped
' C1TrueDBGrid, colors the alert pattern names and exports the visible columns through aExcel. The
' toolbar drives the screen: Consultar calls sbBuscar, which asks fsDefineSQL to turn the date
' pickers and the client, account, pattern and status combos into a parameter list, loads the
' result into clCmp, writes an audit entry and rebinds the grid. Double-clicking or right-clicking
' a row copies its identifiers into shared clsVaribles fields, opens a modal detail dialog and
' then re-runs the query. Exportar depends on clCmp still holding the last result.
Imports C1.Win.C1TrueDBGrid
Imports System.IO
Imports Microsoft.Office.Interop.Excel
Public Class frmMCapitales
    ''' <summary>
    ''' Holds the dataset of the last query; sbBuscar replaces it on each run, and Exportar, the
    ''' double-click and the right-click handlers all read its first table.
    ''' </summary>
    Private clCmp As New clsComplejo
    ''' <summary>
    ''' Each of these instances fills one filter combo in the Load handler, or the account combo
    ''' when it drops down.
    ''' </summary>
    Private Patron As New clsComplejo
    Private Periodo As New clsComplejo
    Private Cliente As New clsComplejo
    Private Estatus As New clsComplejo
    Private Cuenta As New clsComplejo
    Private clsVar As New clsVaribles
    ''' <summary>
    ''' The load handler and refrescar reset all four flags together; only BanCuenta is ever set,
    ''' once accounts are loaded for a chosen client.
    ''' </summary>
    Private BanCliente, BanCuenta, BanPatron, BanStatus As Boolean
    ''' <summary>
    ''' Set in the MouseDown handler: first to the position of row 0 among the selected rows, then
    ''' to the current row on a right click.
    ''' </summary>
    Private FilaActual As Integer = 0
    ''' <summary>
    ''' Dispatches on the button caption, so renaming a toolbar button's Text breaks its action
    ''' silently.
    ''' </summary>
    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick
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

    ''' <summary>
    ''' Runs the report with the current filters and rebinds the grid; any failure in loading,
    ''' auditing or grid setup is shown in a message box and leaves the grid as it was.
    ''' </summary>
    Public Sub sbBuscar()

        Try

            Dim lsQuery As String = ""


            ' A fresh instance per run, so Exportar and the row handlers always see only the
            ' latest result.
            clCmp = New clsComplejo

            lsQuery = fsDefineSQL("ReporteInusualHistoricoMCapitales ")
            clCmp.fdtDataSetTabla(lsQuery)

            ' The audit text repeats the date range and each non-empty filter; for the client it
            ' records the selected value (the id), not the displayed name.
            Dim auditoria As ClassMyUtils = New ClassMyUtils()
            Dim txtAudit As String = "Reporte Inusual Historico BT, Periodo del " & dtpFechaInicio.Value.Date & " al " & dtpFechaFin.Value.Date
            If cmbPatron.Text <> "" Then
                txtAudit = txtAudit & ", Patron:" & cmbPatron.Text
            End If
            If cmbCliente.Text <> "" Then
                txtAudit = txtAudit & ", IdCliente:" & cmbCliente.SelectedValue
            End If
            If cmbCuenta.Text <> "" Then
                txtAudit = txtAudit & ", Cuenta:" & cmbCuenta.Text
            End If
            If cmbStatus.Text <> "" Then
                txtAudit = txtAudit & ", Estatus:" & cmbStatus.Text
            End If
            ' The call passes the current user, two fixed codes and the composed text.
            auditoria.RT_Auditoria(clsVaribles.varUsuario, 118, 1, txtAudit)


            ' The data source is cleared before rebinding to table "Tabla" of the new dataset.
            C1TrueDBGrid1.DataSource = Nothing
            Dim val = C1TrueDBGrid1.RowCount
            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")
            C1TrueDBGrid1.Visible = True

            ' Groups rows by column 2 and keeps that column shown in the group header; the same
            ' column is then hidden from the split below.
            C1TrueDBGrid1.Columns(2).GroupInfo.ColumnVisible = True
            C1TrueDBGrid1.DataView = C1.Win.C1TrueDBGrid.DataViewEnum.GroupBy

            ' Columns are hidden and formatted by position, so these indexes rely on the stored
            ' procedure returning its columns in a fixed order.
            C1TrueDBGrid1.Splits(0).DisplayColumns(7).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(2).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(28).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(4).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(36).Visible = False


            C1TrueDBGrid1.Columns(15).NumberFormat = "Currency"
            C1TrueDBGrid1.Columns(14).NumberFormat = "Currency"
            C1TrueDBGrid1.Columns(26).NumberFormat = "Currency"
            C1TrueDBGrid1.Columns(25).NumberFormat = "Currency"

            ' Enabling FetchStyle makes the grid raise FetchCellStyle for this column, where
            ' pattern names are given their colors.
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).FetchStyle = True
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).Style.VerticalAlignment = AlignVertEnum.Center



            Dim iTotRem As Integer = clCmp.ds.Tables(0).Rows.Count
            ' RowCount is read after binding and grouping; the AfterFilter handler refreshes the
            ' same label when the user filters.
            LblNumReg.Text = "Elementos: " & C1TrueDBGrid1.RowCount


            lblPeriodoHist.Text = "Botón derecho del mouse sobre el registro a calificar."

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Clears every filter and hides and unbinds the grid; because DataSource becomes Nothing,
    ''' Exportar refuses to run until the next query.
    ''' </summary>
    Private Sub refrescar()
        cmbCliente.SelectedIndex = -1
        cmbCliente.SelectedIndex = -1
        cmbCuenta.SelectedIndex = -1
        cmbCuenta.SelectedIndex = -1
        ' The account combo also gets its value and text cleared, matching its initial state in
        ' the Load handler.
        cmbCuenta.SelectedValue = 0
        cmbCuenta.Text = ""

        cmbPatron.SelectedIndex = -1
        cmbPatron.SelectedIndex = -1
        cmbStatus.SelectedIndex = -1
        cmbStatus.SelectedIndex = -1

        C1TrueDBGrid1.Visible = False
        C1TrueDBGrid1.DataSource = Nothing
        LblNumReg.Text = ""
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False

    End Sub
    ''' <summary>
    ''' Exports the last query result, minus the columns hidden in the grid, after the user
    ''' confirms.
    ''' </summary>
    Private Sub Exportar()

        ' A cleared or never-loaded grid has no data source, which is how this tells that no query
        ' has run since the last Limpiar.
        If C1TrueDBGrid1.DataSource Is Nothing Then
            MessageBox.Show("Presione primero el botón de consultar y despues el boton de exportar.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim datos As DataSet
        ' Works on a copy so that removing columns below does not change the dataset still bound
        ' to the grid.
        datos = clCmp.ds.Copy

        If datos.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("No existen datos para exportar", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            Dim Resp As DialogResult

            Resp = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Resp = DialogResult.No Then
                Exit Sub
            End If
        End If


        Dim columCount As Integer = C1TrueDBGrid1.Columns.Count - 1

        ' For each hidden display column, the dataset column with the same name is removed; the
        ' inner loop stops at the first match because the removal shifts the remaining column
        ' positions.
        For i As Integer = 0 To columCount
            If Not C1TrueDBGrid1.Splits(0).DisplayColumns(i).Visible Then
                Dim col As Integer
                For col = 0 To datos.Tables(0).Columns.Count - 1
                    If C1TrueDBGrid1.Splits(0).DisplayColumns(i).Name = datos.Tables(0).Columns(col).ColumnName Then
                        datos.Tables(0).Columns.Remove(datos.Tables(0).Columns(col).ColumnName)
                        Exit For
                    End If
                Next
            End If
        Next


        Dim clsExcel As ClassTablaAExcel
        clsExcel = New ClassTablaAExcel
        Try
            ' The cursor is reset after the Try block, so it returns to normal even when the
            ' export fails.
            Me.Cursor = Cursors.WaitCursor
            Dim Path As String = ""
            Dim aExcel As New aExcel
            aExcel.Titulo = "Historico Alarmas BT"
            aExcel.ExportDataset(datos)


        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Hides the internal id columns through clCmp, and only when the last query produced at least
    ''' one table; any error is swallowed.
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
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Builds the stored procedure call text: procedure name, start date, end date, then four
    ''' positional slots that are NULL unless a filter fills them. On any exception it shows the
    ''' message and returns Nothing.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Try
            Dim Tipo As Integer
            Dim Consulta As String = ""
            Dim Finicio As String = " NULL,"
            Dim Ffin As String = " NULL,"
            Dim Monto As String = " NULL, "
            Dim NumTrx As String = " NULL, "
            Dim Transfer As String = " NULL, "
            Dim CtaDest As String = " NULL "
            Dim ctx As New clsComplejo

            ' Dates are sent as quoted yyyyMMdd text, independent of the machine's date format.
            Finicio = dtpFechaInicio.Value.ToString("yyyyMMdd")
            Finicio = " '" & Finicio & "', "

            Ffin = dtpFechaFin.Value.ToString("yyyyMMdd")

            Ffin = "'" & Ffin & "', "

            'Define Caso en query
            If cmbCliente.Text <> "" And cmbCuenta.Text = "" Then
                ' A client with no account fills the first slot with the client id and leaves the
                ' account slot NULL; pattern and status are added only when chosen. With client
                ' value 15, no pattern and status value 3, the tail becomes " 15,  NULL,  NULL,
                ' 3".
                Tipo = 9
                Monto = CInt(cmbCliente.SelectedValue) & ", "
                NumTrx = " NULL, "
                If cmbPatron.SelectedIndex = -1 Then
                    Transfer = " NULL, "
                Else
                    Transfer = CInt(cmbPatron.SelectedValue) & ", "
                End If
                If cmbStatus.SelectedIndex = -1 Then
                    CtaDest = " NULL "
                Else
                    ' The status value is the last argument, so it carries no trailing comma,
                    ' unlike the other slots.
                    CtaDest = CInt(cmbStatus.SelectedValue)
                End If

            Else
                ' Without a client, the account combo is ignored and only the pattern and status
                ' combos decide which slots are filled; with no filter at all every slot stays
                ' NULL.
                If cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                    Tipo = 1
                ElseIf cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text <> "" Then
                    Tipo = 2
                    CtaDest = CInt(cmbStatus.SelectedValue)
                ElseIf cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text = "" Then
                    Tipo = 3
                    Transfer = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text <> "" Then
                    Tipo = 4
                    CtaDest = CInt(cmbStatus.SelectedValue)
                    Transfer = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                    Tipo = 5
                    Monto = CInt(cmbCliente.SelectedValue) & ", "
                    ' The account value is sent as quoted text with each single quote doubled,
                    ' while the client, pattern and status values are converted with CInt, which
                    ' throws on a non-numeric value.
                    NumTrx = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text <> "" Then
                    Tipo = 6
                    Monto = CInt(cmbCliente.SelectedValue) & ", "
                    NumTrx = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                    CtaDest = CInt(cmbStatus.SelectedValue)
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text = "" Then
                    Tipo = 7
                    Monto = CInt(cmbCliente.SelectedValue) & ", "
                    NumTrx = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                    Transfer = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text <> "" Then
                    Tipo = 8
                    Monto = CInt(cmbCliente.SelectedValue) & ", "
                    NumTrx = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                    Transfer = CInt(cmbPatron.SelectedValue) & ", "
                    CtaDest = CInt(cmbStatus.SelectedValue)
                End If
            End If
            ' Slot order is fixed: client id, account, pattern, status, matching the procedure's
            ' parameters by position.
            Consulta = ""
            Consulta += SP
            Consulta += Finicio
            Consulta += Ffin

            Consulta += Monto
            Consulta += NumTrx
            Consulta += Transfer
            Consulta += CtaDest

            ' The chosen dates are also stored as default-format strings in shared clsVaribles
            ' fields.
            clsVaribles.Finicio = dtpFechaInicio.Value.ToString
            clsVaribles.Ffin = dtpFechaFin.Value.ToString

            fsDefineSQL = Consulta

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function
    ''' <summary>
    ''' Fills the client, status and pattern combos from stored procedures and leaves each one
    ''' unselected, so the first query runs with no filters. The client list is restricted by the
    ''' profile value in clsVaribles.liPerfilB.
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
        Patron.sbLlenaCombo("spLlenaComboPatron 4", cmbPatron)
        cmbPatron.SelectedIndex = -1
        cmbCuenta.SelectedIndex = -1
        cmbCuenta.SelectedValue = 0
        cmbCuenta.Text = ""

    End Sub

    Private Sub C1TrueDBGrid1_AfterFilter(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles C1TrueDBGrid1.AfterFilter

        LblNumReg.Text = "Elementos: " & C1TrueDBGrid1.RowCount
    End Sub

    Private Sub C1TrueDBGrid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click


    End Sub

    ''' <summary>
    ''' Opens a detail dialog for the current row, then re-runs the query so changes made in the
    ''' dialog show up in the grid.
    ''' </summary>
    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Try
            ' Llena El Objeto dr
            Dim intFila, cont As Integer
            Dim dr As DataRow
            Dim MySel As String
            intFila = C1TrueDBGrid1.Row
            dr = clCmp.ds.Tables(0).Rows(intFila)
            clsVaribles.VarIdCliente = C1TrueDBGrid1.Columns("IdCliente").Text


            MySel = C1TrueDBGrid1.Columns(0).Text
            ' A row marked "X" in the first column opens the historical detail form; otherwise
            ' rows whose second column reads "RELEVANTE" do nothing.
            If MySel = "X" Then
                Dim SD As New frmDetalleHistoricoBT
                SD.Text = "Detalle Historico de Alarmas"
                SD.ShowDialog()
                sbBuscar()
            Else
                MySel = C1TrueDBGrid1.Columns(1).Text
                If C1TrueDBGrid1.Columns(1).Text <> "RELEVANTE" Then
                    ' The row's identifiers are placed in shared clsVaribles fields before the
                    ' modal Detalles dialog is shown; the column names must match the result set
                    ' exactly.
                    clsVaribles.ReportadoPor = C1TrueDBGrid1.Columns("ReportadoPor").Text
                    clsVaribles.Nombre = C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
                    clsVaribles.No_Referencia = C1TrueDBGrid1.Columns("NumeroReferencia").Text

                    clsVaribles.Id_Transaccion = C1TrueDBGrid1.Columns("idtransaccion").Text
                    clsVaribles.Id_Producto = C1TrueDBGrid1.Columns("IdProducto").Text
                    clsVaribles.Id_SubProducto = C1TrueDBGrid1.Columns("IdSubproducto").Text
                    clsVaribles.Id_Patron = C1TrueDBGrid1.Columns("IdPatron").Text
                    clsVaribles.Id_EstatusTransaccion = C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text

                    Dim DCR As New Detalles
                    DCR.Text = "Detalle Crédito"
                    DCR.ShowDialog()
                    sbBuscar()

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Colors a cell by its exact text. The checks run in sequence, so when two match the later one
    ''' wins: "PATRON POSICIONESCONTRARIAS" ends up gray on white. Text that matches nothing keeps
    ''' the column's default style.
    ''' </summary>
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle

        Dim myVal As String

        myVal = CStr(C1TrueDBGrid1(e.Row, e.Col))
        If myVal = "RELEVANTE" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If

        If myVal = "PREOCUPANTE" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If

        If myVal = "PATRON MONTO" Then
            e.CellStyle.BackColor = Color.Red
            e.CellStyle.ForeColor = Color.White
        End If
        If myVal = "PATRON TRANSACCIONES X DIA" Then
            e.CellStyle.BackColor = Color.Blue
            e.CellStyle.ForeColor = Color.White
        End If
        If myVal = "PATRON FECHA" Then
            e.CellStyle.BackColor = Color.Yellow
            e.CellStyle.ForeColor = Color.Black
        End If
        If myVal = "PATRON MONTO KYC" Then

            e.CellStyle.BackColor = Color.BlueViolet
            e.CellStyle.ForeColor = Color.White
        End If
        If myVal = "PATRON FUNCIONARIO" Then
            e.CellStyle.BackColor = Color.Pink
            e.CellStyle.ForeColor = Color.Black
        End If
        If myVal = "PATRON GEOGRAFIA" Then
            e.CellStyle.BackColor = Color.Maroon
            e.CellStyle.ForeColor = Color.White
        End If
        If myVal = "PATRON HORA" Then
            e.CellStyle.BackColor = Color.YellowGreen
            e.CellStyle.ForeColor = Color.Black
        End If
        ' This one case matches on a prefix: the first 19 characters are exactly "ALARMADA POR
        ' PATRON", so "ALARMADA POR PATRON MONTO" is also drawn orange.
        Select Case Mid(myVal, 1, 19)
            Case "ALARMADA POR PATRON"
                e.CellStyle.BackColor = Color.Orange
                e.CellStyle.ForeColor = Color.Black
        End Select

        If myVal = "PATRON DISPERSION" Then

            e.CellStyle.BackColor = Color.Turquoise
            e.CellStyle.ForeColor = Color.Black
        End If

        If myVal = "PATRON POSICIONESCONTRARIAS" Then

            e.CellStyle.BackColor = Color.Turquoise
            e.CellStyle.ForeColor = Color.White

        End If
        If myVal = "PATRON POSICIONESCONTRARIAS" Then

            e.CellStyle.BackColor = Color.Gray
            e.CellStyle.ForeColor = Color.White
        End If

        If myVal = "PATRON ZERO BALANCE ACCOUNT" Then
            e.CellStyle.BackColor = Color.DarkBlue
            e.CellStyle.ForeColor = Color.White
        End If

        If myVal = "PATRON MONTO HISTORICO" Then
            e.CellStyle.BackColor = Color.DarkCyan
            e.CellStyle.ForeColor = Color.White
        End If

        If myVal = "PATRON DISPOSICION INMEDIATA" Then
            e.CellStyle.BackColor = Color.IndianRed
            e.CellStyle.ForeColor = Color.White
        End If

        If myVal = "PATRON NUEVAS INUSUAL" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If

        If myVal = "PATRON EXCEDENTE" Then
            e.CellStyle.BackColor = Color.Olive
            e.CellStyle.ForeColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' A right click on a non-empty grid asks whether to rate the alert; Yes copies the row's
    ''' identifiers and opens Detalles just like a double click, but without the "RELEVANTE" check.
    ''' </summary>
    Private Sub C1TrueDBGrid1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1TrueDBGrid1.MouseDown
        FilaActual = C1TrueDBGrid1.SelectedRows.IndexOf(0)
        If e.Button = MouseButtons.Right Then
            FilaActual = C1TrueDBGrid1.Row
            If C1TrueDBGrid1.RowCount = 0 Then
                Exit Sub
            End If
            Dim bRes As Integer = MsgBox("¿Desea Calificar la Alarma?", MsgBoxStyle.YesNo, "ZENLERIO CLIENTE 2.5")
            If bRes = vbYes Then
                Try
                    Dim intFila As Integer
                    Dim dr As DataRow
                    intFila = C1TrueDBGrid1.Row
                    dr = clCmp.ds.Tables(0).Rows(intFila)

                    clsVaribles.ReportadoPor = C1TrueDBGrid1.Columns("ReportadoPor").Text
                    clsVaribles.Nombre = C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
                    clsVaribles.No_Referencia = C1TrueDBGrid1.Columns("NumeroReferencia").Text

                    clsVaribles.Id_Transaccion = C1TrueDBGrid1.Columns("idtransaccion").Text
                    clsVaribles.Id_Producto = C1TrueDBGrid1.Columns("IdProducto").Text
                    clsVaribles.Id_SubProducto = C1TrueDBGrid1.Columns("IdSubproducto").Text
                    clsVaribles.Id_Patron = C1TrueDBGrid1.Columns("IdPatron").Text
                    clsVaribles.Id_EstatusTransaccion = C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text


                    Dim DCR As New Detalles
                    DCR.Text = "Detalle Crédito"
                    DCR.ShowDialog()
                    sbBuscar()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
            ' Reached on both Yes and No, so any right click on a populated grid re-runs the
            ' query; after Yes it runs a second time, following the one inside the Try block.
            sbBuscar()
        End If
    End Sub


    ''' <summary>
    ''' Loads the accounts for the selected client each time the list drops down, passing the client
    ''' id and the fixed second argument 2.
    ''' </summary>
    Private Sub cmbCuenta_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCuenta.DropDown
        Dim ls As String

        Try
            ' With no client chosen the user is warned and the list is loaded for client id 0
            ' instead; BanCuenta stays false in that case.
            If cmbCliente.Text = "" Then
                cmbCliente.Focus()
                MessageBox.Show("Debes de seleccionar un cliente ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ls = "spLlenaComboCuenta "
                ls &= 0 & ",2"
                Cuenta.sbLlenaCombo1(ls, cmbCuenta)
            Else
                ls = "spLlenaComboCuenta "
                ls &= CInt(cmbCliente.SelectedValue) & ",2"
                Cuenta.sbLlenaCombo1(ls, cmbCuenta)
                BanCuenta = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each manual resize adds 20 pixels to the width the user set.
    ''' </summary>
    Private Sub C1TrueDBGrid1_ColResize(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles C1TrueDBGrid1.ColResize
        C1TrueDBGrid1.Splits(0).DisplayColumns(e.ColIndex).Width = C1TrueDBGrid1.Splits(0).DisplayColumns(e.ColIndex).Width + 20
    End Sub
End Class
