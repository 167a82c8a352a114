' Queries unusual currency operations for a date range, optionally narrowed by client, account,
' pattern and status, and shows them in a True DBGrid. fsDefineSQL turns the filter controls and
' the shared profile value clsVaribles.liPerfilB into a stored-procedure call string. sbBuscar
' runs that string through the clCmp instance and binds the resulting dataset, and the export,
' detail, chart and group-close actions all read back from that same clCmp.ds. The four filter
' combos are filled on their first drop-down, guarded by the Ban flags that refrescar resets.
' Values go to the other forms through shared fields on clsVaribles and clsComplejo, set just
' before each ShowDialog.
Imports System.Type
Imports System.Data.SqlClient

Imports C1.Win.C1TrueDBGrid

Public Class InusualesDivisas
    Public Shared No_Cuenta As Integer
    ''' <summary>
    ''' Holds the dataset of the last query. Every action that reads results goes through clCmp.ds,
    ''' so replacing this instance would lose them.
    ''' </summary>
    Dim clCmp As New clsComplejo

    ''' <summary>
    ''' Each filter combo is filled through its own clsComplejo instance.
    ''' </summary>
    Dim Patron As New clsComplejo
    Dim Cliente As New clsComplejo
    Dim Estatus As New clsComplejo
    Dim Cuenta As New clsComplejo
    Dim clsVar As New clsVaribles

    ''' <summary>
    ''' Each flag turns True once its combo has been filled, so later drop-downs reuse the loaded
    ''' list. refrescar clears all four, and a client change clears BanCuenta.
    ''' </summary>
    Dim BanCliente As Boolean
    Dim BanCuenta As Boolean
    Dim BanPatron As Boolean
    Dim BanStatus As Boolean


    Private Sub InusualesDivisas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stores report type 5 in the shared clsComplejo field when the form opens. The flags
        ' start cleared so each combo loads on its first drop-down.
        clsComplejo.TipoReporte = 5
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False

    End Sub

    ''' <summary>
    ''' Runs the report, binds it to the grid and shows the row count. Any exception is shown in
    ''' a message, leaving the grid as it was before.
    ''' </summary>
    Public Sub sbBuscar()
        Try
            Dim sSql As String = ""
            ' The trailing space in the procedure name separates it from the option number that
            ' fsDefineSQL appends.
            sSql = fsDefineSQL("ReporteInusualProductos ")
            ' An empty string means fsDefineSQL stopped because a client was chosen without an
            ' account, or because it failed. Either way the grid is left untouched.
            If sSql = "" Then Exit Sub
            clCmp.fdtDataSetTabla(sSql)
            ' Runs before binding and does nothing until the dataset has at least one table.
            OcultaColums()
            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")

            ' These settings work by position: display columns 0–4 are hidden, column 10 is
            ' formatted as currency and column 5 gets per-cell styling. They therefore depend on
            ' the column order the procedure returns.
            C1TrueDBGrid1.Splits(0).DisplayColumns(0).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(1).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(2).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(3).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(4).Visible = False
            C1TrueDBGrid1.Columns(10).NumberFormat = "Currency"

            ' FetchStyle makes the grid raise FetchCellStyle for the cells of column 5, which is
            ' where the pattern colours are applied.
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).FetchStyle = True
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).Style.VerticalAlignment = AlignVertEnum.Center

            C1TrueDBGrid1.Visible = True
            Dim NumReg As Integer = clCmp.ds.Tables(0).Rows.Count
            Me.lblNumReg.Text = "Elementos: " & CStr(NumReg)
            ' Autosizing runs after binding and after the hidden columns are set, so it measures
            ' the bound data.
            clCmp.ColsGridAutosize(Me.C1TrueDBGrid1)
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Divisas " & vbCrLf & CStr(Err.Number) & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each combo's DataSource is cleared before Items.Clear, because WinForms does not allow the
    ''' item list of a bound ComboBox to be modified. Resetting the flags makes the next drop-down
    ''' reload each list. clCmp.ds is not cleared, so export and the chart labels still see the last
    ''' query.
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
        Me.C1TrueDBGrid1.Visible = False
        Me.C1TrueDBGrid1.DataSource = Nothing
        Me.C1TrueDBGrid1.DataBindings.Clear()
        Me.lblNumReg.Text = ""

        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False
    End Sub

    ''' <summary>
    ''' Exports a copy of the dataset, so removing the Id and Hora columns does not change the data
    ''' bound to the grid. Columns.Remove throws if a name is missing, and that error lands in the
    ''' Catch below.
    ''' </summary>
    Private Sub Exportar()
        Me.Cursor = Cursors.WaitCursor

        Try
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim result As DialogResult
                result = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = vbYes Then
                    Dim dsExport As System.Data.DataSet
                    dsExport = CType(clCmp.ds.Copy(), DataSet)
                    dsExport.Tables(0).Columns.Remove("IdTransaccion")
                    dsExport.Tables(0).Columns.Remove("IdProducto")
                    dsExport.Tables(0).Columns.Remove("IdSubproducto")
                    dsExport.Tables(0).Columns.Remove("IdPatron")
                    dsExport.Tables(0).Columns.Remove("IdEstatusTransaccion")
                    dsExport.Tables(0).Columns.Remove("Hora")
                    ' The shared dates are set from the raw picker values just before ExcelExport
                    ' reads them. Unlike in fsDefineSQL, the time part is not stripped here.
                    clsVaribles.Finicio = dtpFechaInicio.Value
                    clsVaribles.Ffin = dtpFechaFin.Value
                    Dim formato As New aExcel
                    formato.ExcelExport(dsExport, "Reporte Operaciones Inusuales")
                    Me.Cursor = Cursors.Default
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Divisas " & vbCrLf & CStr(Err.Number) & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Restoring the cursor here ends the wait cursor on every path, including a No answer and
        ' an exception.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Errors are swallowed, so a failure while hiding columns never stops sbBuscar from binding.
    ''' </summary>
    Private Sub OcultaColums()
        Try
            If clCmp.ds.Tables.Count <> 0 Then

                clCmp.OcultarColumna("IdTransaccion")
                clCmp.OcultarColumna("IdProducto")
                clCmp.OcultarColumna("IdSubproducto")
                clCmp.OcultarColumna("IdPatron")
                clCmp.OcultarColumna("IdEstatusTransaccion")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds "SP op, 'ini', 'fin', prod, subprod, pat, est,perfil,3", where each slot keeps NULL
    ''' unless its filter is set. For example, with no filters and liPerfilB = 1 the result is
    ''' "ReporteInusualProductos 1, 'ini', 'fin',  NULL,  NULL,  NULL,  NULL ,1,3", where ini and
    ''' fin are what ObtenFecha returns.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Dim strSql As String
        Dim strParam As String
        Dim OpLocal As Integer
        Try

            strParam = ""
            ' Each default carries its own trailing separator so the slots can be joined directly.
            ' lest has no comma because the final assembly adds it. lin and lfn are always
            ' overwritten.
            Dim lin As String = ", NULL,"
            Dim lfn As String = " NULL,"
            Dim lprod As String = " NULL, "
            Dim lsubprod As String = " NULL, "
            Dim lpat As String = " NULL, "
            Dim lest As String = " NULL "

            ' A local clsComplejo instance, used only to format the two dates.
            Dim cmp As New clsComplejo
            lin = cmp.ObtenFecha(dtpFechaInicio.Value.ToShortDateString, "YYYYMMDD")
            lin = ", '" & lin & "', "
            lfn = cmp.ObtenFecha(dtpFechaFin.Value.ToShortDateString, "YYYYMMDD")
            lfn = "'" & lfn & "', "
            ' Converting through ToShortDateString and back with CDate drops the time part, so the
            ' shared dates fall at midnight.
            clsVaribles.Finicio = CDate(dtpFechaInicio.Value.ToShortDateString)
            clsVaribles.Ffin = CDate(dtpFechaFin.Value.ToShortDateString)

            ' When a client is chosen without an account, only this message is shown and an
            ' empty command is returned, so nothing runs.
            If Me.cmbCliente.Text <> "" And Me.cmbCuenta.Text = "" Then
                MessageBox.Show("Selecciona una cuenta", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return ""

            ElseIf Me.cmbCliente.Text = "" And Me.cmbPatron.Text = "" And Me.cmbStatus.Text = "" Then
                ' The option number 1–8 encodes which filters are set, and 10 is added when
                ' liPerfilB is 2. In every branch except this one, other profiles fall back to the
                ' base number. Here they get 0. For example, filtering by status alone gives 12
                ' for profile 2 and 2 for profile 3.
                OpLocal = IIf(clsVaribles.liPerfilB = 1, 1, IIf(clsVaribles.liPerfilB = 2, 11, 0))
            ElseIf Me.cmbCliente.Text = "" And Me.cmbPatron.Text = "" And Me.cmbStatus.Text <> "" Then
                OpLocal = IIf(clsVaribles.liPerfilB = 1, 2, IIf(clsVaribles.liPerfilB = 2, 12, 2))
                ' The status id fills the last slot as a bare integer with no separator, because
                ' the final assembly appends the comma.
                lest = CStr(CInt(Me.cmbStatus.SelectedValue))
            ElseIf Me.cmbCliente.Text = "" And Me.cmbPatron.Text <> "" And Me.cmbStatus.Text = "" Then
                OpLocal = IIf(clsVaribles.liPerfilB = 1, 3, IIf(clsVaribles.liPerfilB = 2, 13, 3))
                ' The pattern id is converted with CInt, so a non-numeric SelectedValue throws and
                ' ends up in the Catch.
                lpat = CInt(Me.cmbPatron.SelectedValue) & ", "
            ElseIf Me.cmbCliente.Text = "" And Me.cmbPatron.Text <> "" And Me.cmbStatus.Text <> "" Then
                OpLocal = IIf(clsVaribles.liPerfilB = 1, 4, IIf(clsVaribles.liPerfilB = 2, 14, 4))
                lest = CStr(CInt(Me.cmbStatus.SelectedValue))
                lpat = CInt(Me.cmbPatron.SelectedValue) & ", "
            ElseIf Me.cmbCliente.Text <> "" And Me.cmbCuenta.Text <> "" And Me.cmbPatron.Text = "" And Me.cmbStatus.Text = "" Then
                OpLocal = IIf(clsVaribles.liPerfilB = 1, 5, IIf(clsVaribles.liPerfilB = 2, 15, 5))
                ' The client id fills the product slot and the account fills the subproduct slot
                ' as a quoted string with single quotes doubled. For example, an account ab'c
                ' becomes 'ab''c', in the command.
                lprod = CInt(Me.cmbCliente.SelectedValue) & ", "
                lsubprod = "'" & Replace(CStr(Me.cmbCuenta.SelectedValue), "'", "''") & "', "
            ElseIf Me.cmbCliente.Text <> "" And Me.cmbCuenta.Text <> "" And Me.cmbPatron.Text = "" And Me.cmbStatus.Text <> "" Then
                OpLocal = IIf(clsVaribles.liPerfilB = 1, 6, IIf(clsVaribles.liPerfilB = 2, 16, 6))
                lprod = CInt(Me.cmbCliente.SelectedValue) & ", "
                lsubprod = "'" & Replace(CStr(Me.cmbCuenta.SelectedValue), "'", "''") & "', "

                lest = CStr(CInt(Me.cmbStatus.SelectedValue))
            ElseIf Me.cmbCliente.Text <> "" And Me.cmbCuenta.Text <> "" And Me.cmbPatron.Text <> "" And Me.cmbStatus.Text = "" Then
                OpLocal = IIf(clsVaribles.liPerfilB = 1, 7, IIf(clsVaribles.liPerfilB = 2, 17, 7))
                lprod = CInt(Me.cmbCliente.SelectedValue) & ", "
                lsubprod = "'" & Replace(CStr(Me.cmbCuenta.SelectedValue), "'", "''") & "', "
                lpat = CInt(Me.cmbPatron.SelectedValue) & ", "
            ElseIf Me.cmbCliente.Text <> "" And Me.cmbCuenta.Text <> "" And Me.cmbPatron.Text <> "" And Me.cmbStatus.Text <> "" Then
                OpLocal = IIf(clsVaribles.liPerfilB = 1, 8, IIf(clsVaribles.liPerfilB = 2, 18, 8))

                lprod = CInt(Me.cmbCliente.SelectedValue) & ", "
                lsubprod = "'" & Replace(CStr(Me.cmbCuenta.SelectedValue), "'", "''") & "', "
                lpat = CInt(Me.cmbPatron.SelectedValue) & ", "
                lest = CStr(CInt(Me.cmbStatus.SelectedValue))
            End If

            ' Joins the slots in the fixed order the procedure expects, then the profile value and
            ' the constant 3 as the last two arguments.
            strSql = ""
            strSql = strSql & SP
            strSql = strSql & CStr(OpLocal)
            strSql = strSql & lin
            strSql = strSql & lfn
            strSql = strSql & lprod
            strSql = strSql & lsubprod
            strSql = strSql & lpat
            strSql = strSql & lest & ","
            strSql = strSql & CStr(clsVaribles.liPerfilB) & ","
            strSql = strSql & CStr(3)

            fsDefineSQL = strSql

        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Divisas " & vbCrLf & CStr(Err.Number) & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Returning an empty string tells sbBuscar to stop without querying.
            fsDefineSQL = ""

        End Try


    End Function


    ''' <summary>
    ''' Copies cells of the current grid row into shared clsVaribles fields and then opens Detalles
    ''' modally. The grid column names must match the result set's column captions.
    ''' </summary>
    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Try


            Dim posGrid As Integer = Me.C1TrueDBGrid1.Row
            ' Exits when the grid has no rows, before Rows(posGrid) could index an empty table.
            If Me.C1TrueDBGrid1.RowCount = 0 Then
                Exit Sub
            End If
            Dim row As DataRow = clCmp.ds.Tables(0).Rows(posGrid)
            clsVaribles.ReportadoPor = Me.C1TrueDBGrid1.Columns("ReportadoPor").Text
            clsVaribles.Nombre = Me.C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
            clsVaribles.No_Referencia = Me.C1TrueDBGrid1.Columns("REFERENCIA").Text
            clsVaribles.Id_Transaccion = Me.C1TrueDBGrid1.Columns("NUMERO Transaccion").Text
            clsVaribles.Id_Producto = Me.C1TrueDBGrid1.Columns("IdProducto").Text
            clsVaribles.Id_SubProducto = Me.C1TrueDBGrid1.Columns("IdSubproducto").Text
            clsVaribles.Id_Patron = Me.C1TrueDBGrid1.Columns("IdPatron").Text
            clsVaribles.Id_EstatusTransaccion = Me.C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text


            Dim frmOpe As New Detalles
            frmOpe.Text = "Detalle Divisas"
            frmOpe.ShowDialog()
            ' Forms shown with ShowDialog are not disposed when they close, so each one is
            ' disposed explicitly.
            frmOpe.Dispose()


        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Divisas " & vbCrLf & CStr(Err.Number) & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Opens MontoGrafica for the account of the current row over the chosen date range. It
    ''' requires a query with at least one row.
    ''' </summary>
    Private Sub lblMonto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMonto.Click
        Try
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay resultados ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The shared fields are cleared first, so if reading the row fails they are left empty
            ' rather than holding the previous row's values.
            clsComplejo._FechaFin = ""
            clsComplejo._FechaIni = ""
            clsComplejo._NoCuenta = ""

            Dim posGrid As Integer = Me.C1TrueDBGrid1.Row
            Dim row As DataRow = clCmp.ds.Tables(0).Rows(posGrid)
            ' The account is taken from the grid's idcuenta column at the current row, whereas
            ' lblFecha_Click reads it from the dataset row.
            clsComplejo._NoCuenta = C1TrueDBGrid1.Columns("idcuenta").Text
            clsComplejo._FechaIni = dtpFechaInicio.Value.ToShortDateString
            clsComplejo._FechaFin = dtpFechaFin.Value.ToShortDateString

            Dim frmOpe As New MontoGrafica
            frmOpe.ShowDialog()
            frmOpe.Dispose()


        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Divisas " & vbCrLf & CStr(Err.Number) & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblFecha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFecha.Click
        Try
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

            Dim posGrid As Integer = Me.C1TrueDBGrid1.Row
            Dim row As DataRow = clCmp.ds.Tables(0).Rows(posGrid)
            ' Reads NUMERO DE CUENTA from the DataTable row at the grid's current row index.
            clsComplejo._NoCuenta = CStr(row.Item("NUMERO DE CUENTA"))
            clsComplejo._FechaIni = dtpFechaInicio.Value.ToShortDateString
            clsComplejo._FechaFin = dtpFechaFin.Value.ToShortDateString

            Dim frmOpe As New FechaGrafica
            frmOpe.ShowDialog()
            frmOpe.Dispose()


        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Divisas " & vbCrLf & CStr(Err.Number) & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Enlarges and bolds the label under the mouse. Assigning sender to a Label relies on implicit
    ''' conversion, and a non-Label sender throws into the Catch.
    ''' </summary>
    Private Sub PatronesMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMonto.MouseMove, lblFecha.MouseMove
        Try
            Dim MyLabel As Label
            MyLabel = sender
            MyLabel.Size = New System.Drawing.Size(92, 20)
            MyLabel.Font = New Font("Microsoft Sans Serif", 10.5, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Divisas " & vbCrLf & CStr(Err.Number) & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Restores the label's normal size and font. It also handles lblGeografia, which has no
    ''' matching MouseMove handler here.
    ''' </summary>
    Private Sub PatronesPrincipalLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMonto.MouseLeave, lblFecha.MouseLeave, lblGeografia.MouseLeave
        Try
            Dim MyLabel As Label
            MyLabel = sender
            MyLabel.Size = New System.Drawing.Size(88, 16)
            MyLabel.Font = New Font("Microsoft Sans Serif", 8.5, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Divisas " & vbCrLf & CStr(Err.Number) & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the client list for the current profile on the first drop-down only. Errors are
    ''' swallowed, and the flag is set True afterwards whether or not the load succeeded.
    ''' </summary>
    Private Sub cmbCliente_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCliente.DropDown
        Try


            If BanCliente = False Then

                Cliente.sbLlenaCombo("spLlenaComboCliente " & clsVaribles.liPerfilB, Me.cmbCliente)


            End If
            BanCliente = True

        Catch ex As Exception

        End Try
    End Sub


    Private Sub cmbPatron_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPatron.DropDown
        If BanPatron = False Then

            ' Loaded once; the flag keeps later drop-downs from calling the procedure again.
            Patron.sbLlenaCombo("spLlenaComboPatron", Me.cmbPatron)

        End If
        BanPatron = True

    End Sub
    Private Sub cmbStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStatus.DropDown
        If BanStatus = False Then

            Estatus.sbLlenaCombo("spLlenaComboEstatusTransacciones", Me.cmbStatus)
        End If
        BanStatus = True
    End Sub

    ''' <summary>
    ''' Accounts depend on the selected client, so the list is refused and focus moves to the client
    ''' combo until one is chosen.
    ''' </summary>
    Private Sub cmbCuenta_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCuenta.DropDown

        Try
            If Me.cmbCliente.Text = "" Then

                Me.cmbCliente.Focus()
                MessageBox.Show("Debes de seleccionar un cliente ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End If
            If BanCuenta = False Then
                Dim sSql As String = "spLlenaComboCuenta "
                ' The client id is sent with 2 when lblAreaUsuario reads "False" and 1 otherwise.
                ' BanCuenta is set only after the load returns without error.
                sSql = sSql & CInt(Me.cmbCliente.SelectedValue) & ", " & IIf(lblAreaUsuario.Text = "False", 2, 1)

                Cuenta.sbLlenaCombo1(sSql, Me.cmbCuenta)
                BanCuenta = True
            End If

        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Divisas " & vbCrLf & CStr(Err.Number) & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A new client makes the loaded account list stale, so the list is emptied and the flag
    ''' cleared so the next drop-down reloads it.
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
    ''' Raised for the cells of column 5, the only column with FetchStyle enabled. The cell text
    ''' must match a case exactly, and any other text keeps the default style. Two patterns share
    ''' DarkGreen.
    ''' </summary>
    Private Sub C1TrueDBGrid1_FetchCellStyle(sender As Object, e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle
        Select Case CStr(C1TrueDBGrid1(e.Row, e.Col))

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
        sbBuscar()
    End Sub

    Private Sub BtnExpor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExpor.Click
        Exportar()
    End Sub

    Private Sub BtnRefres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefres.Click
        refrescar()
    End Sub

    ' Gestión grupal: every alarm of the last query goes to CierreGrupal.
    Private Sub BtnGrupal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGrupal.Click
        ' Exits when there is no query or no rows.
        If clCmp.ds.Tables.Count = 0 OrElse clCmp.ds.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim frm As New CierreGrupal
        ' The shared lists are cleared before the loop appends to them, so values from an earlier
        ' call do not carry over.
        clsVaribles.Id_Producto = ""
        clsVaribles.Id_Patron = ""
        For i As Integer = 0 To clCmp.ds.Tables(0).Rows.Count - 1
            Dim r As DataRow = clCmp.ds.Tables(0).Rows(i)
            frm.arreglo(i, 0) = CStr(r("NUMERO Transaccion"))
            frm.arreglo(i, 1) = CStr(r("IdProducto"))
            frm.arreglo(i, 2) = CStr(r("IdPatron"))
            ' Each id is followed by its separator, so two transactions T1 and T2 give "T1;T2;",
            ' and the shared lists likewise end with ", ".
            frm.ListaTransacciones &= frm.arreglo(i, 0) & ";"
            clsVaribles.Id_Producto &= frm.arreglo(i, 1) & ", "
            clsVaribles.Id_Patron &= frm.arreglo(i, 2) & ", "
        Next
        frm.ShowDialog()
        ' Reruns the query after the dialog closes so the grid reflects any changes made there.
        sbBuscar()
    End Sub

    Private Sub BtnSal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSal.Click
        Me.Close()
    End Sub

    Private Sub C1TrueDBGrid1_Click(sender As Object, e As EventArgs) Handles C1TrueDBGrid1.Click

    End Sub
End Class
