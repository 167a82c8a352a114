''' <summary>
''' Form that queries unusual money-market operations through a stored procedure and shows them in a
''' grid, with drill-down to detail and chart forms and export to a spreadsheet. The Client,
''' Account, Pattern and Status combos are filled lazily on first drop-down. fsDefineSQL turns the
''' chosen filters, the date pickers and the shared profile value into one call string. sbBuscar
''' runs that string into clCmp.ds, binds the grid and formats it. The export, detail and chart
''' actions all read from that same dataset or from the grid's current row, so they only work after
''' a search, and the detail and chart forms receive their inputs through shared fields.
''' </summary>
Public Class ReporteMerDin
    ''' <summary>
    ''' Owns the report DataSet (clCmp.ds) that the grid, export, counters and drill-downs all read;
    ''' the other helpers below fill only their own combo.
    ''' </summary>
    Dim clCmp As New clsComplejo
    Dim Patron As New clsComplejo
    Dim Cliente As New clsComplejo
    Dim Estatus As New clsComplejo
    Dim Cuenta As New clsComplejo

    Dim clsVar As New clsVaribles

    Public Shared No_Cuenta As String

    ''' <summary>
    ''' Load flags for the combos: True means the list is already filled, so the DropDown handler
    ''' skips the database round trip. refrescar clears all four, and picking another client clears
    ''' BanCuenta.
    ''' </summary>
    Dim BanCliente As Boolean
    Dim BanCuenta As Boolean
    Dim BanPatron As Boolean
    Dim BanStatus As Boolean

    Private Sub ReporteMerDin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shared, so any other code reading clsComplejo.TipoReporte sees 2 while and after this
        ' form loads; the flags start False so the first drop-down of each combo loads its list.
        clsComplejo.TipoReporte = 2
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False

    End Sub

    ''' <summary>
    ''' Runs the report: builds the call, loads it into clCmp.ds, then binds and formats the grid.
    ''' An empty string from fsDefineSQL means validation failed or an error was already shown, so
    ''' it returns with the grid untouched.
    ''' </summary>
    Public Sub sbBuscar()
        Try
            Dim Lsql$
            Lsql = ""
            Lsql = fsDefineSQL("ReporteInusualProductos ")
            If Lsql = "" Then Exit Sub
            clCmp.fdtDataSetTabla(Lsql)
            ' Hides the id columns through clCmp before binding, while clCmp.ds already holds the
            ' fresh result.
            OcultaColums()
            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")
            ' Display columns 0 to 4 are hidden by position, so the procedure's column order must
            ' stay fixed; column 10 gets currency formatting for the same reason.
            C1TrueDBGrid1.Splits(0).DisplayColumns(0).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(1).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(2).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(3).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(4).Visible = False
            C1TrueDBGrid1.Columns(10).NumberFormat = "Currency"
            ' FetchStyle on display column 5 makes the grid raise FetchCellStyle for that column's
            ' cells, where pattern names get their colours.
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).FetchStyle = True
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            C1TrueDBGrid1.Visible = True

            ' The count comes from the DataSet table, not the grid, so it is the full row count
            ' returned by the query.
            Dim NumReg As Integer = clCmp.ds.Tables(0).Rows.Count
            LblNumReg.Text = "Elementos: " & NumReg
            clCmp.ColsGridAutosize(C1TrueDBGrid1)
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Mercado Dinero " & vbNewLine & Err.Number & " " & Err.Description, _
                 "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the screen: empties the four combos, hides and unbinds the grid and clears the flags
    ''' so each combo reloads on its next drop-down.
    ''' </summary>
    Private Sub refrescar()
        cmbCliente.DataSource = Nothing
        cmbCliente.Items.Clear()
        cmbCuenta.DataSource = Nothing
        cmbCuenta.Items.Clear()
        cmbPatron.DataSource = Nothing
        cmbPatron.Items.Clear()
        cmbStatus.DataSource = Nothing
        cmbStatus.Items.Clear()
        C1TrueDBGrid1.Visible = False
        C1TrueDBGrid1.DataSource = Nothing
        C1TrueDBGrid1.DataBindings.Clear()
        ' DataSet.Clear removes rows but keeps the tables, so after a reset Exportar and the chart
        ' labels report "no data" rather than "run a query".
        clCmp.ds.Clear()
        LblNumReg.Text = ""
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False
    End Sub

#Region "Exportar"
    ''' <summary>
    ''' Exports the current result after asking for confirmation, working on a copy so the grid's
    ''' bound table keeps its columns.
    ''' </summary>
    Private Sub Exportar()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim Resp As DialogResult
            ' No tables means sbBuscar has never loaded anything; tables with zero rows means the
            ' query returned nothing or refrescar cleared it.
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else

                Resp = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Resp = Windows.Forms.DialogResult.Yes Then
                    ' Copy duplicates schema and rows, so removing columns below leaves clCmp.ds
                    ' and the grid binding untouched.
                    Dim clDts As DataSet = (clCmp.ds.Copy)
                    ' DataColumnCollection.Remove throws ArgumentException when a name is absent,
                    ' so a result missing any of these five columns ends in the catch message and
                    ' nothing is exported.
                    clDts.Tables(0).Columns.Remove("IdTransaccion")
                    clDts.Tables(0).Columns.Remove("IdProducto")
                    clDts.Tables(0).Columns.Remove("IdSubproducto")
                    clDts.Tables(0).Columns.Remove("IdPatron")
                    clDts.Tables(0).Columns.Remove("IdEstatusTransaccion")
                    ' The export receives the picker values themselves here, while fsDefineSQL
                    ' stores their short-date strings in the same shared fields.
                    clsVaribles.Finicio = dtpFechaInicio.Value
                    clsVaribles.Ffin = dtpFechaFin.Value

                    Dim cls As New aExcel
                    cls.ExcelExport(clDts, "Reporte Operaciones Inusuales")
                    Me.Cursor = Cursors.Default
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Mercado Dinero " & vbNewLine & Err.Number & " " & Err.Description, _
                 "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Runs after the Try on every path, so the wait cursor is cleared whether the user
        ' declined, the export finished or it failed.
        Me.Cursor = Cursors.Default
    End Sub
#End Region
#Region "OcultaColums"
    ''' <summary>
    ''' Hides the id columns through clCmp, only when a table exists. Any exception is swallowed, so
    ''' a missing column never stops the search.
    ''' </summary>
    Private Sub OcultaColums()
        Try

            If clCmp.ds.Tables.Count <> 0 Then
                clCmp.OcultarColumna("IdTransaccion")
                clCmp.OcultarColumna("IdProducto")
                clCmp.OcultarColumna("IdSubproducto")
                clCmp.OcultarColumna("IdPatron")
                clCmp.OcultarColumna("IdEstatusTransaccion")
                clCmp.OcultarColumna("IdTransaccion1")
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "fsDefineSQL"
    ''' <summary>
    ''' Builds the procedure call as one string: SP, a status code, start and end dates, client,
    ''' account, pattern, status id, the shared profile value and a trailing 2. Unused filters stay
    ''' as NULL placeholders, each carrying its own comma so the argument count never changes.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        ' Report-mode code sent as the first argument: base 1 to 8 from which filters are set, 11
        ' to 18 when liPerfilB is 2. With no filters and a profile other than 1 or 2 it is 0.
        Dim lsStatus As Integer
        Try
            Dim Lsql As String
            Lsql = ""
            Dim lsFechaInicio As String = ", NULL,"
            Dim lsFechaFin As String = " NULL,"
            Dim lsNoCliente As String = " NULL, "
            Dim lsNoCuenta As String = " NULL, "
            Dim lsNoPatron As String = " NULL, "
            Dim lsEstatus As String = " NULL "
            '==========================Fecha Inicio
            Dim Comp As New clsComplejo
            ' Both dates are passed to ObtenFecha with the "YYYYMMDD" pattern and then quoted. The
            ' leading comma on the start date separates it from the status code appended before
            ' it.
            lsFechaInicio = Comp.ObtenFecha(dtpFechaInicio.Value.ToShortDateString, "YYYYMMDD")
            lsFechaInicio = ", '" & lsFechaInicio & "', "

            '========================Fecha Fin
            lsFechaFin = Comp.ObtenFecha(dtpFechaFin.Value.ToShortDateString, "YYYYMMDD")
            lsFechaFin = "'" & lsFechaFin & "', "
            ' Stored in shared fields so forms opened later can read the same range as text.
            clsVaribles.Finicio = dtpFechaInicio.Value.ToShortDateString
            clsVaribles.Ffin = dtpFechaFin.Value.ToShortDateString
            '======================================Cliente
            '======================================Cliente
            If cmbCliente.Text <> "" And cmbCuenta.Text = "" Then
                MessageBox.Show("Selecciona una cuenta", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return ""
            ElseIf cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                ' Example: no filters and liPerfilB = 2 give "ReporteInusualProductos 11,
                ' '<start>', '<end>',  NULL,  NULL,  NULL,  NULL ,2,2".
                lsStatus = IIf(clsVaribles.liPerfilB = 1, 1, IIf(clsVaribles.liPerfilB = 2, 11, 0))
            ElseIf cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text <> "" Then
                lsStatus = IIf(clsVaribles.liPerfilB = 1, 2, IIf(clsVaribles.liPerfilB = 2, 12, 2))
                ' The status id goes in without its own comma because the status is always
                ' followed by the comma appended after the branches.
                lsEstatus = CInt(cmbStatus.SelectedValue)
            ElseIf cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text = "" Then
                lsStatus = IIf(clsVaribles.liPerfilB = 1, 3, IIf(clsVaribles.liPerfilB = 2, 13, 3))
                lsNoPatron = CInt(cmbPatron.SelectedValue) & ", "
            ElseIf cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text <> "" Then
                lsStatus = IIf(clsVaribles.liPerfilB = 1, 4, IIf(clsVaribles.liPerfilB = 2, 14, 4))
                lsEstatus = CInt(cmbStatus.SelectedValue)
                lsNoPatron = CInt(cmbPatron.SelectedValue) & ", "
            ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                lsStatus = IIf(clsVaribles.liPerfilB = 1, 5, IIf(clsVaribles.liPerfilB = 2, 15, 5))
                lsNoCliente = CInt(cmbCliente.SelectedValue) & ", "
                ' The account is the only text argument, so it is quoted and any single quote
                ' inside it is doubled to keep the literal intact.
                lsNoCuenta = "'" & CStr(cmbCuenta.SelectedValue).Replace("'", "''") & "', "
            ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text <> "" Then
                lsStatus = IIf(clsVaribles.liPerfilB = 1, 6, IIf(clsVaribles.liPerfilB = 2, 16, 6))
                lsNoCliente = CInt(cmbCliente.SelectedValue) & ", "
                lsNoCuenta = "'" & CStr(cmbCuenta.SelectedValue).Replace("'", "''") & "', "
                lsEstatus = CInt(cmbStatus.SelectedValue)
            ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text = "" Then
                lsStatus = IIf(clsVaribles.liPerfilB = 1, 7, IIf(clsVaribles.liPerfilB = 2, 17, 7))
                ' For these two client-plus-pattern cases the final code comes from
                ' lblAreaUsuario: 7 (or 8 below) when it reads "True", otherwise 17 (or 18),
                ' whatever liPerfilB gave.
                lsStatus = IIf(lblAreaUsuario.Text = "True", 7, 17)
                lsNoCliente = CInt(cmbCliente.SelectedValue) & ", "
                lsNoCuenta = "'" & CStr(cmbCuenta.SelectedValue).Replace("'", "''") & "', "
                lsNoPatron = CInt(cmbPatron.SelectedValue) & ", "
            ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text <> "" Then
                lsStatus = IIf(clsVaribles.liPerfilB = 1, 8, IIf(clsVaribles.liPerfilB = 2, 18, 8))
                lsStatus = IIf(lblAreaUsuario.Text = "True", 8, 18)
                lsNoCliente = CInt(cmbCliente.SelectedValue) & ", "
                lsNoCuenta = "'" & CStr(cmbCuenta.SelectedValue).Replace("'", "''") & "', "
                lsNoPatron = CInt(cmbPatron.SelectedValue) & ", "
                lsEstatus = CInt(cmbStatus.SelectedValue)
            End If

            ' Order of appending must match the procedure's parameter order; e.g. liPerfilB = 1
            ' with only status id 3 gives code 2 and ends in "NULL, NULL, NULL, 3,1,2".
            Lsql = ""
            Lsql = Lsql & SP
            Lsql = Lsql & lsStatus
            Lsql = Lsql & lsFechaInicio
            Lsql = Lsql & lsFechaFin
            Lsql = Lsql & lsNoCliente
            Lsql = Lsql & lsNoCuenta
            Lsql = Lsql & lsNoPatron
            Lsql = Lsql & lsEstatus & ","

            Lsql = Lsql & clsVaribles.liPerfilB & ","
            Lsql = Lsql & 2
            fsDefineSQL = Lsql

        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Divisas " & vbNewLine & Err.Number & " " & Err.Description, _
               "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' An empty return tells sbBuscar to stop without running a query.
            fsDefineSQL = ""
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Opens the detail form for the current grid row, passing its fields through shared
    ''' clsVaribles members, then re-runs the search after the modal form closes so the grid shows
    ''' any changes made there.
    ''' </summary>
    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Try
            Dim num As Integer
            num = C1TrueDBGrid1.Row
            If C1TrueDBGrid1.RowCount = 0 Then Exit Sub
            Dim drw As DataRow = clCmp.ds.Tables(0).Rows(num)
            ' Values are read by column caption from the grid's current row, so these captions,
            ' including hidden id columns, must exist in the result.
            clsVaribles.ReportadoPor = C1TrueDBGrid1.Columns("ReportadoPor").Text()
            clsVaribles.Nombre = C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text()
            clsVaribles.No_Referencia = C1TrueDBGrid1.Columns("REFERENCIA").Text
            clsVaribles.Id_Transaccion = C1TrueDBGrid1.Columns("NUMERO Transaccion").Text()
            clsVaribles.Id_Producto = C1TrueDBGrid1.Columns("IdProducto").Text()
            clsVaribles.Id_SubProducto = C1TrueDBGrid1.Columns("IdSubproducto").Text()
            clsVaribles.Id_Patron = C1TrueDBGrid1.Columns("IdPatron").Text()
            clsVaribles.Id_EstatusTransaccion = C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text()
            Dim frmDetalles As New Detalles
            frmDetalles.Text = "Detalle Mercado de Dinero"

            frmDetalles.ShowDialog()
            sbBuscar()
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Mercado Dinero " & vbNewLine & Err.Number & " " & Err.Description, _
                 "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the amount chart for the current row's account and the picked date range, after
    ''' checking that a search has produced rows.
    ''' </summary>
    Private Sub lblMonto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMonto.Click
        Try
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay resultados ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The shared chart inputs are blanked first, so an error below never leaves a
                ' previous row's account in them.
                clsComplejo._FechaFin = ""
                clsComplejo._FechaIni = ""
                clsComplejo._NoCuenta = ""
                Dim num As Integer
                num = C1TrueDBGrid1.Row
                Dim drw As DataRow = clCmp.ds.Tables(0).Rows(num)
                ' This chart takes the account from the grid column "idcuenta". The date chart
                ' reads the grid column "NUMERO DE CUENTA" instead.
                clsComplejo._NoCuenta = C1TrueDBGrid1.Columns("idcuenta").Text
                clsComplejo._FechaIni = dtpFechaInicio.Value.ToShortDateString
                clsComplejo._FechaFin = dtpFechaFin.Value.ToShortDateString
                Dim frmDetalles As New MontoGrafica
                ' Modal, so the shared fields are not changed again until the chart closes.
                frmDetalles.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Mercado Dinero " & vbNewLine & Err.Number & " " & Err.Description, _
                 "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the amount chart, but opens the date chart.
    ''' </summary>
    Private Sub lblFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFecha.Click
        Try
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay resultados ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                clsComplejo._FechaFin = ""
                clsComplejo._FechaIni = ""
                clsComplejo._NoCuenta = ""
                Dim num As Integer
                num = C1TrueDBGrid1.Row
                Dim drw As DataRow = clCmp.ds.Tables(0).Rows(num)
                clsComplejo._NoCuenta = C1TrueDBGrid1.Columns("NUMERO DE CUENTA").Text
                clsComplejo._FechaIni = dtpFechaInicio.Value.ToShortDateString
                clsComplejo._FechaFin = dtpFechaFin.Value.ToShortDateString
                Dim frmDetalles As New FechaGrafica
                frmDetalles.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Mercado Dinero " & vbNewLine & Err.Number & " " & Err.Description, _
                 "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Hover effect shared by both chart labels: grows the label to 92x20 and bolds it at 10.5 pt
    ''' so it reads as clickable.
    ''' </summary>
    Private Sub PatronesMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMonto.MouseMove, lblFecha.MouseMove
        Try
            Dim sender2 As Label = DirectCast(sender, Label)
            sender2.Size = New System.Drawing.Size(92, 20)
            sender2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Mercado Dinero " & vbNewLine & Err.Number & " " & Err.Description, _
                 "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the hovered label to 88x16 and regular 8.5 pt.
    ''' </summary>
    Private Sub PatronesPrincipalLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMonto.MouseLeave, lblFecha.MouseLeave
        Try
            Dim sender2 As Label = DirectCast(sender, Label)


            sender2.Size = New System.Drawing.Size(88, 16)
            sender2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Mercado Dinero " & vbNewLine & Err.Number & " " & Err.Description, _
                 "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads clients once, filtered by the shared profile value; the flag is set only after the
    ''' fill succeeds, since an exception skips it.
    ''' </summary>
    Private Sub cmbCliente_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCliente.DropDown
        Try
            If Not BanCliente Then
                Cliente.sbLlenaCombo("spLlenaComboCliente " & clsVaribles.liPerfilB, cmbCliente)
            End If
            BanCliente = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Pattern and status lists have no filter, so one load lasts until refrescar; without a Try, a
    ''' fill error leaves the flag False and reaches the caller.
    ''' </summary>
    Private Sub cmbPatron_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPatron.DropDown
        If Not BanPatron Then
            Patron.sbLlenaCombo("spLlenaComboPatron", cmbPatron)
        End If
        BanPatron = True
    End Sub

    Private Sub cmbStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStatus.DropDown
        If Not BanStatus Then
            Estatus.sbLlenaCombo("spLlenaComboEstatusTransacciones", cmbStatus)
        End If
        BanStatus = True
    End Sub

    ''' <summary>
    ''' Accounts depend on the chosen client, so a client is required first; the list is loaded once
    ''' per client choice.
    ''' </summary>
    Private Sub cmbCuenta_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCuenta.DropDown
        Try
            If cmbCliente.Text = "" Then
                cmbCliente.Focus()
                MessageBox.Show("Debes de seleccionar un cliente ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If BanCuenta Then
                Exit Sub
            End If
            Dim Merk As String = "spLlenaComboCuenta "
            ' Example: client id 45 with lblAreaUsuario reading "False" gives "spLlenaComboCuenta
            ' 45, 2"; any other label text sends 1.
            Merk = Merk & CInt(cmbCliente.SelectedValue) & ", " & IIf(lblAreaUsuario.Text = "False", 2, 1)
            Cuenta.sbLlenaCombo1(Merk, cmbCuenta)
            BanCuenta = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A new client makes the loaded accounts stale, so the account list is emptied and its flag
    ''' cleared to force a reload on the next drop-down.
    ''' </summary>
    Private Sub cmbCliente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCliente.SelectedIndexChanged
        Try
            BanCuenta = False
            cmbCuenta.DataSource = Nothing
            cmbCuenta.Items.Clear()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Colours a cell by its exact pattern name; text that matches no case keeps the default style.
    ''' "ORDENANTE/BENEFICIARIO" and "MONTO HISTORICO" share the same colours.
    ''' </summary>
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle
        Dim vale As String = CStr(C1TrueDBGrid1(e.Row, e.Col))
        Select Case vale
            Case "PATRON FECHA"
                e.CellStyle.BackColor = Color.Yellow
                e.CellStyle.ForeColor = Color.Black
            Case "PATRON MONTO"
                e.CellStyle.BackColor = Color.Red
                e.CellStyle.ForeColor = Color.White
            Case "PATRON HORA"
                e.CellStyle.BackColor = Color.Purple
                e.CellStyle.ForeColor = Color.Black
            Case "PATRON GEOGRAFIA"
                e.CellStyle.BackColor = Color.Lime
                e.CellStyle.ForeColor = Color.Black
            Case "PATRON TRANSACCIONES"
                e.CellStyle.BackColor = Color.Blue
                e.CellStyle.ForeColor = Color.White
            Case "PATRON TASA"
                e.CellStyle.BackColor = Color.Aquamarine
                e.CellStyle.ForeColor = Color.Black
            Case "PATRON FUNCIONARIO"
                e.CellStyle.BackColor = Color.Pink
                e.CellStyle.ForeColor = Color.Black
            Case "PATRON REVOLVENCIA"
                e.CellStyle.BackColor = Color.DarkKhaki
                e.CellStyle.ForeColor = Color.Black
            Case "PATRON DIVISA"
                e.CellStyle.BackColor = Color.Gold
                e.CellStyle.ForeColor = Color.Black
            Case "PATRON TIPOCAMBIO"
                e.CellStyle.BackColor = Color.DarkTurquoise
                e.CellStyle.ForeColor = Color.Black
            Case "PATRON BANCO"
                e.CellStyle.BackColor = Color.SkyBlue
                e.CellStyle.ForeColor = Color.Black
            Case "PATRON ORDENANTE/BENEFICIARIO"
                e.CellStyle.BackColor = Color.DarkGreen
                e.CellStyle.ForeColor = Color.Black
            Case "PATRON MONTO HISTORICO"
                e.CellStyle.BackColor = Color.DarkGreen
                e.CellStyle.ForeColor = Color.Black
            Case "PATRON DEPOSITANTE/BENEFICIARIO"
                e.CellStyle.BackColor = Color.SaddleBrown
                e.CellStyle.ForeColor = Color.Black
        End Select
    End Sub

    Private Sub BtnConsul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConsul.Click
        ' Each click re-runs the full query with the current filters.
        sbBuscar()
    End Sub

    Private Sub BtnExpor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExpor.Click
        Exportar()
    End Sub

    Private Sub BtnRefres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefres.Click
        ' Clears filters, grid and lists without querying again.
        refrescar()

    End Sub

    Private Sub BtnSal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSal.Click
        Me.Close()
    End Sub

    Private Sub C1TrueDBGrid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub
End Class
