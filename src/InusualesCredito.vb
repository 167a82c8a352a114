Imports C1.Win.C1TrueDBGrid

''' <summary>
''' Lets a user filter unusual credit transactions by date range, client, account, pattern and
''' status, runs a stored-procedure query, and shows the results in a grouped grid. fsDefineSQL
''' builds the command text from the filter controls. sbBuscar runs it through clCmp and binds
''' clCmp.ds to the grid. That same dataset is then read by the export, the two chart labels and the
''' double-click detail view. The account combo depends on the client combo: it is emptied whenever
''' the client list changes or opens, and refilled only on its own next drop-down. Row data reaches
''' other forms through shared fields of clsVaribles and clsComplejo, which are set just before each
''' modal dialog opens.
''' </summary>
Public Class InusualesCredito

    Public Shared No_Cuenta As String
    ''' <summary>
    ''' Holds the last query result in its ds, which the grid binds to and which Exportar and the
    ''' label click handlers read.
    ''' </summary>
    Dim clCmp As New clsComplejo
    Dim Patron As New clsComplejo 'Para llenar el combo
    Dim Cliente As New clsComplejo 'Para llenar el combo
    Dim Estatus As New clsComplejo 'Para llenar el combo
    Dim Cuenta As New clsComplejo
    Private clsVar As New clsVaribles

    Dim BanCliente As Boolean
    ''' <summary>
    ''' Tells cmbCuenta_DropDown whether the account list already matches the current client, so the
    ''' stored procedure is not re-run on every drop-down.
    ''' </summary>
    Dim BanCuenta As Boolean
    Dim BanPatron As Boolean
    Dim BanStatus As Boolean

    Private Sub InusualesCredito_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets a shared report-type value on clsComplejo before any combo or query uses that
        ' class.
        clsComplejo.TipoReporte = 7

        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False

        'Utilizamos la clase complejo para llenar los combos

        Cliente.sbLlenaCombo("spLlenaComboCliente " & clsVaribles.liPerfilB, cmbCliente) 'Llena combo cliente
        cmbCliente.SelectedIndex = -1

        Estatus.sbLlenaCombo("spLlenaComboEstatusTransacciones", cmbStatus)
        Patron.sbLlenaCombo("spLlenaComboPatron", cmbPatron)

    End Sub

    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick
        ' Dispatches on the button caption, so renaming a toolbar button silently disables its
        ' action.
        Select Case e.Button.Text

            Case "Consultar"
                Call sbBuscar()
                ' The screen log is taken after the query, so it captures the grid already filled
                ' with results.
                Dim sc As New ScreenShot.ScreenLogger
                sc.ScreenLog(Me, Login.NombreUsuario, Me.Text, "Consulta")

            Case "Exportar"
                Call Exportar()

            Case "Limpiar"
                Call refrescar()

            Case "Salir"
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Runs the filtered query and lays out the grid; an empty command from fsDefineSQL means
    ''' validation failed and nothing is queried.
    ''' </summary>
    Sub sbBuscar()
        Try
            Dim strSoloQuery As String

            strSoloQuery = ""

            strSoloQuery = fsDefineSQL("ReporteInusualCredito ")
            If strSoloQuery = "" Then Exit Sub
            clCmp.fdtDataSetTabla(strSoloQuery)
            ' Runs after the table is loaded, since OcultaColums exits when the dataset has no
            ' table.
            OcultaColums()

            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")

            ' Columns 0 to 4 are hidden by position, so the procedure's column order must keep
            ' them first; column 10 is shown as currency.
            C1TrueDBGrid1.Splits(0).DisplayColumns(0).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(1).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(2).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(3).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(4).Visible = False
            C1TrueDBGrid1.Columns(10).NumberFormat = "Currency"
            ' Enables FetchCellStyle for column 5 only, which is the column
            ' C1TrueDBGrid1_FetchCellStyle colours by pattern name.
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).FetchStyle = True
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center

            C1TrueDBGrid1.Splits(0).DisplayColumns("idTransaccion").Visible = False
            C1TrueDBGrid1.Visible = True

            ' Keeps column 2 visible in the grid while it is also used as a grouping column in the
            ' GroupBy view.
            C1TrueDBGrid1.Columns(2).GroupInfo.ColumnVisible = True
            C1TrueDBGrid1.DataView = C1.Win.C1TrueDBGrid.DataViewEnum.GroupBy

            Dim sNumReg As Integer

            sNumReg = clCmp.ds.Tables(0).Rows.Count
            LblNumReg.Text = "Elementos: " & (sNumReg)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Clears every filter, unbinds and hides the grid, and resets the load flags, so the next
    ''' account drop-down reloads from the stored procedure.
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
        C1TrueDBGrid1.Visible = False
        '--------
        C1TrueDBGrid1.DataSource = Nothing
        C1TrueDBGrid1.DataBindings.Clear()
        LblNumReg.Text = ""
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False
    End Sub

    ''' <summary>
    ''' Exports the current result after checking that a query has run and that it returned rows,
    ''' and after the user confirms the slow operation.
    ''' </summary>
    Private Sub Exportar()
        Try
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Rest As DialogResult

            Rest = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Rest = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            Dim ExportarData As DataSet
            ' Works on a copy so that removing the Id columns for the spreadsheet leaves the
            ' grid-bound dataset and its hidden columns intact.
            ExportarData = clCmp.ds.Copy

            ExportarData.Tables(0).Columns.Remove("IdTransaccion")
            ExportarData.Tables(0).Columns.Remove("IdProducto")
            ExportarData.Tables(0).Columns.Remove("IdSubproducto")
            ExportarData.Tables(0).Columns.Remove("IdPatron")
            ExportarData.Tables(0).Columns.Remove("IdEstatusTransaccion")

            Dim exp As New aExcel
            exp.Titulo = Me.Text
            exp.ExportDataset(ExportarData)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies clsComplejo's column hiding to the five Id columns, the same ones Exportar removes.
    ''' Any error here is ignored so the search still binds the grid.
    ''' </summary>
    Private Sub OcultaColums()
        Try
            If clCmp.ds.Tables.Count = 0 Then
                Exit Sub
            End If

            clCmp.OcultarColumna("IdTransaccion")
            clCmp.OcultarColumna("IdProducto")
            clCmp.OcultarColumna("IdSubproducto")
            clCmp.OcultarColumna("IdPatron")
            clCmp.OcultarColumna("IdEstatusTransaccion")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the command text: SP, then a case number, then start date, end date, client, account,
    ''' pattern and status. Each placeholder carries its own trailing separator, so concatenating
    ''' them yields a valid list. For example, with only status 3 chosen the result is
    ''' "ReporteInusualCredito 2, 'start', 'end',  NULL,  'NULL',  NULL, 3".
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Try
            Dim LsSql As String = ""

            Dim _Fecha_ini As String = " NULL,"
            Dim _Fecha_Fin As String = " NULL,"
            Dim _Cliente As String = " NULL, "
            ' The account default is the quoted text 'NULL', not a SQL NULL, so the procedure
            ' receives a string when no account is chosen.
            Dim _Cuenta As String = " 'NULL', "
            Dim _Patron As String = " NULL, "
            Dim _Estatus As String = " NULL "

            Dim clsConsulta As New clsComplejo
            ' Both dates are trimmed to the day with ToShortDateString and CDate, formatted by
            ' ObtenFecha, and wrapped in quotes; the start date also gets the comma that follows
            ' the case number.
            _Fecha_ini = clsConsulta.ObtenFecha(CDate(dtpFechaInicio.Value.ToShortDateString), "yyyymmdd")
            _Fecha_ini = ", '" & _Fecha_ini & "', "
            _Fecha_Fin = clsConsulta.ObtenFecha(CDate(dtpFechaFin.Value.ToShortDateString), "yyyymmdd")
            _Fecha_Fin = "'" & _Fecha_Fin & "', "

            Dim NumExecute As Integer

            ' A client without an account is rejected with a message and an empty return. After
            ' that, the eight branches cover every combination of client plus account, pattern and
            ' status, so NumExecute is always set.
            If Not (cmbCliente.Text = "") And cmbCuenta.Text = "" Then
                MessageBox.Show("Selecciona una cuenta", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return ""
            ElseIf cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                NumExecute = 1
            ElseIf cmbCliente.Text = "" And cmbPatron.Text = "" And Not (cmbStatus.Text = "") Then
                NumExecute = 2
                ' Status is the last parameter, so it takes no trailing comma, unlike client,
                ' account and pattern.
                _Estatus = CInt(cmbStatus.SelectedValue)
            ElseIf cmbCliente.Text = "" And Not (cmbPatron.Text = "") And cmbStatus.Text = "" Then
                NumExecute = 3
                _Patron = CInt(cmbPatron.SelectedValue) & ", "
            ElseIf cmbCliente.Text = "" And Not (cmbPatron.Text = "") And Not (cmbStatus.Text = "") Then
                NumExecute = 4
                _Estatus = CInt(cmbStatus.SelectedValue)
                _Patron = CInt(cmbPatron.SelectedValue) & ", "
            ElseIf Not (cmbCliente.Text = "") And Not (cmbCuenta.Text = "") And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                NumExecute = 5
                _Cliente = CInt(cmbCliente.SelectedValue) & ", "
                ' Single quotes in the account value are doubled before it is placed inside the
                ' quoted SQL literal.
                _Cuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
            ElseIf Not (cmbCliente.Text = "") And Not (cmbCuenta.Text = "") And cmbPatron.Text = "" And Not (cmbStatus.Text = "") Then
                NumExecute = 6
                _Cliente = CInt(cmbCliente.SelectedValue) & ", "
                _Cuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                _Estatus = CInt(cmbStatus.SelectedValue)
            ElseIf Not (cmbCliente.Text = "") And Not (cmbCuenta.Text = "") And Not (cmbPatron.Text = "") And cmbStatus.Text = "" Then
                NumExecute = 7
                _Cliente = CInt(cmbCliente.SelectedValue) & ", "
                _Cuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                _Patron = CInt(cmbPatron.SelectedValue) & ", "
            ElseIf Not (cmbCliente.Text = "") And Not (cmbCuenta.Text = "") And Not (cmbPatron.Text = "") And Not (cmbStatus.Text = "") Then
                NumExecute = 8
                _Cliente = CInt(cmbCliente.SelectedValue) & ", "
                _Cuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                _Patron = CInt(cmbPatron.SelectedValue) & ", "
                _Estatus = CInt(cmbStatus.SelectedValue)
            End If

            LsSql = ""
            LsSql = LsSql & SP
            LsSql = LsSql & NumExecute
            LsSql = LsSql & _Fecha_ini 'Parametro FechaInicio
            LsSql = LsSql & _Fecha_Fin  'Parametro FechaFin
            LsSql = LsSql & _Cliente 'Parametro Cliente
            LsSql = LsSql & _Cuenta 'Parametro Cuenta
            LsSql = LsSql & _Patron 'Parametro Patron
            LsSql = LsSql & _Estatus

            Return LsSql

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Passes the clicked row's identifiers and display values through shared clsVaribles fields,
    ''' opens Detalles modally, then re-runs the query so the grid reflects any change made in the
    ''' detail form.
    ''' </summary>
    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Try
            Dim i As Integer
            i = C1TrueDBGrid1.Row
            ' Columns are looked up by name, so the query result must contain these exact column
            ' names.
            clsVaribles.ReportadoPor = C1TrueDBGrid1.Columns("ReportadoPor").Text
            clsVaribles.Nombre = C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
            clsVaribles.No_Referencia = C1TrueDBGrid1.Columns("NumeroReferencia").Text
            clsVaribles.Id_Transaccion = C1TrueDBGrid1.Columns("idtransaccion").Text
            clsVaribles.Id_Producto = C1TrueDBGrid1.Columns("IdProducto").Text
            clsVaribles.Id_SubProducto = C1TrueDBGrid1.Columns("IdSubproducto").Text
            clsVaribles.Id_Patron = C1TrueDBGrid1.Columns("IdPatron").Text
            clsVaribles.Id_EstatusTransaccion = C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text

            Dim frmDetalles As New Detalles
            frmDetalles.Text = "Detalle Crédito"
            frmDetalles.ShowDialog()
            frmDetalles.Dispose()
            sbBuscar()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the amount chart for the account in the current grid row, using the date range
    ''' currently shown in the pickers.
    ''' </summary>
    Private Sub lblMonto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMonto.Click
        Try
            Dim i As Integer

            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay resultados ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The shared values are cleared before they are set, so a failure reading the row does
            ' not leave the previous account and dates in place.
            clsComplejo._FechaFin = ""
            clsComplejo._FechaIni = ""
            clsComplejo._NoCuenta = ""

            i = C1TrueDBGrid1.Row

            clsComplejo._NoCuenta = C1TrueDBGrid1.Columns("no_cuenta").Text
            clsComplejo._FechaIni = dtpFechaInicio.Value.ToShortDateString
            clsComplejo._FechaFin = dtpFechaFin.Value.ToShortDateString

            Dim montoGra As New MontoGrafica
            montoGra.ShowDialog()
            montoGra.Dispose()


        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as lblMonto_Click, but it opens the date-pattern chart.
    ''' </summary>
    Private Sub lblFecha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFecha.Click
        Try
            Dim i As Integer

            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay resultados ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            clsComplejo._FechaFin = ""
            clsComplejo._FechaIni = ""
            clsComplejo._NoCuenta = ""

            i = C1TrueDBGrid1.Row

            clsComplejo._NoCuenta = C1TrueDBGrid1.Columns("no_cuenta").Text
            clsComplejo._FechaIni = dtpFechaInicio.Value.ToShortDateString
            clsComplejo._FechaFin = dtpFechaFin.Value.ToShortDateString

            Dim fechaGra As New FechaGrafica
            fechaGra.ShowDialog()
            fechaGra.Dispose()


        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Enlarges and bolds the hovered label; the Bold check avoids creating a new Font on every
    ''' mouse-move event.
    ''' </summary>
    Private Sub PatronesMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblFecha.MouseMove, lblMonto.MouseMove
        Try
            Dim mLbl As Label
            mLbl = CType(sender, Label)
            mLbl.Size = New Size(92, 20)
            If Not mLbl.Font.Bold Then mLbl.Font = New Font("Microsoft Sans Serif", 10.5!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the normal size and font when the pointer leaves any of the three pattern labels.
    ''' </summary>
    Private Sub PatronesPrincipalLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMonto.MouseLeave, lblFecha.MouseLeave, lblGeografia.MouseLeave
        Try
            Dim mLbl As Label
            mLbl = CType(sender, Label)
            mLbl.Size = New Size(88, 16)
            mLbl.Font = New Font("Microsoft Sans Serif", 8.5!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opening the client list invalidates the loaded accounts, so the account combo is emptied and
    ''' flagged for reload.
    ''' </summary>
    Private Sub cmbCliente_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCliente.DropDown
        Try
            BanCuenta = False
            ' The DataSource is released before Items.Clear, because the item list of a bound
            ' combo cannot be cleared directly.
            cmbCuenta.DataSource = Nothing
            cmbCuenta.Items.Clear()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbPatron_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPatron.DropDown

    End Sub
    Private Sub cmbStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStatus.DropDown

    End Sub
    ''' <summary>
    ''' Loads the accounts of the selected client only on the first drop-down after a client change.
    ''' With no client chosen, the list stays empty.
    ''' </summary>
    Private Sub cmbCuenta_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCuenta.DropDown
        Try
            If cmbCliente.Text <> "" And BanCuenta = False Then
                Cuenta.sbLlenaCombo1("spLlenaComboCuenta " & CInt(cmbCliente.SelectedValue) & ",1", cmbCuenta)
                BanCuenta = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Changing the client discards the accounts loaded for the previous client.
    ''' </summary>
    Private Sub cmbCliente_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCliente.SelectedIndexChanged
        Try
            BanCuenta = False
            cmbCuenta.DataSource = Nothing
            cmbCuenta.Items.Clear()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Colours each cell in column 5 by its pattern name; any other text keeps the default style.
    ''' </summary>
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle
        Dim sT As String
        sT = C1TrueDBGrid1.Item(e.Row, e.Col)

        Select Case sT
            Case Is = "PATRON FECHA"
                e.CellStyle.BackColor = Color.Yellow
                e.CellStyle.ForeColor = Color.Black
            Case Is = "PATRON MONTO"
                e.CellStyle.BackColor = Color.Red
                e.CellStyle.ForeColor = Color.White
            Case Is = "PATRON PAGO ANTICIPADO"
                e.CellStyle.BackColor = Color.DarkGreen
                e.CellStyle.ForeColor = Color.White
            Case Is = "PATRON TRANSACCIONES"
                e.CellStyle.BackColor = Color.Blue
                e.CellStyle.ForeColor = Color.White
            Case Is = "PATRON LIQUIDACION CREDITO"
                e.CellStyle.BackColor = Color.SkyBlue
                e.CellStyle.ForeColor = Color.Black
        End Select
    End Sub

    Private Sub C1TrueDBGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub

    Private Sub cmbCuenta_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCuenta.SelectedIndexChanged

    End Sub
End Class
