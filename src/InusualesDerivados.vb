''' <summary>
''' Builds a stored-procedure call from a date range and optional client, account, pattern and
''' status filters, runs it into clCmp's DataSet and shows the rows in a grid whose pattern column
''' is colored by name. The search path is BtnConsul or a grid double-click, then sbBuscar, then
''' fsDefineSQL, then clCmp.fdtDataSetTabla, then binding. Four combos fill lazily on first
''' drop-down and are guarded by the Ban flags. refrescar and a change of client reset those flags.
''' Export, the detail form and the two graph forms all read the last result held in clCmp.ds, and
''' they pass values through shared fields of clsVaribles and clsComplejo.
''' </summary>
Public Class InusualesDerivados
    ''' <summary>
    ''' clCmp holds the DataSet of the last search. sbBuscar fills it, and Exportar, the
    ''' double-click handler and both graph labels read its first table.
    ''' </summary>
    Dim clCmp As New clsComplejo
    ''' <summary>
    ''' Each of these separate clsComplejo instances is used only to fill its own combo.
    ''' </summary>
    Dim Patron As New clsComplejo
    Dim Cliente As New clsComplejo
    Dim Estatus As New clsComplejo
    Dim Cuenta As New clsComplejo
    Dim clsVar As New clsVaribles

    ''' <summary>
    ''' Each flag records that its combo has been filled, so its drop-down handler loads the list
    ''' only once. refrescar clears all four, and choosing another client clears BanCuenta.
    ''' </summary>
    Dim BanCliente As Boolean
    Dim BanCuenta As Boolean
    Dim BanPatron As Boolean
    Dim BanStatus As Boolean

    Public Shared No_Cuenta As String

    Private Sub InusualesDerivados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TipoReporte is a Shared field, so the value set here is seen by every clsComplejo
        ' instance, including the ones that fill the combos.
        clsComplejo.TipoReporte = 6 '   Patrones Inusuales
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False
    End Sub

    ''' <summary>
    ''' Runs the search and binds the result to the grid. Any error is reported in a message box and
    ''' leaves the grid as it was.
    ''' </summary>
    Public Sub sbBuscar()
        Try
            Dim sSql As String = ""
            sSql = fsDefineSQL("ReporteInusualProductos ")
            ' Empty text means fsDefineSQL either stopped for a missing account or already showed
            ' an error, so nothing is queried.
            If sSql = "" Then Exit Sub
            clCmp.fdtDataSetTabla(sSql)

            ' This runs after the fill, so the id columns exist when clsComplejo is asked to hide
            ' them. The grid then also hides display columns 0 to 4 by position.
            OcultaColums()
            Me.C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")
            'Ocultar columnas
            C1TrueDBGrid1.Splits(0).DisplayColumns(0).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(1).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(2).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(3).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(4).Visible = False

            ' The currency format and the styling below depend on the column order the procedure
            ' returns: column 10 must be the amount and display column 5 the pattern name.
            C1TrueDBGrid1.Columns(10).NumberFormat = "Currency"
            ' FetchStyle on display column 5 makes the grid raise FetchCellStyle for its cells.
            ' There the handler colors each cell by its pattern name.
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).FetchStyle = True
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center

            Me.C1TrueDBGrid1.Visible = True
            Dim LintNumReg As Integer
            ' The count comes from the DataSet's first table, not from the grid, so it equals the
            ' number of rows the procedure returned.
            LintNumReg = clCmp.ds.Tables(0).Rows.Count
            LblNumReg.Text = "Elementos: " & LintNumReg
            ' Autosize runs after binding so the widths match the loaded data.
            clCmp.ColsGridAutosize(Me.C1TrueDBGrid1)
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Derivados " & vbCrLf & Err.Number & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Clears all four combos and the grid so the next drop-down reloads each list. clCmp.ds itself
    ''' is not cleared, so export and the graph labels still see the previous result.
    ''' </summary>
    Private Sub refrescar()
        Me.cmbCliente.DataSource = Nothing
        Me.cmbCliente.Items.Clear()

        Me.cmbCuenta.DataSource = Nothing
        Me.cmbCuenta.Items.Clear()

        Me.cmbPatron.DataSource = Nothing
        Me.cmbPatron.Items.Clear()

        Me.cmbStatus.DataSource = Nothing
        Me.cmbStatus.Items.Clear()

        C1TrueDBGrid1.Visible = False
        Me.C1TrueDBGrid1.DataSource = Nothing
        Me.C1TrueDBGrid1.DataBindings.Clear()
        LblNumReg.Text = ""

        ' With the flags false, each combo queries its procedure again the next time it is opened.
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False

    End Sub

    ''' <summary>
    ''' Exports the current result to Excel after a confirmation. It shows an information message
    ''' instead when no search has produced a table or the table has no rows.
    ''' </summary>
    Private Sub Exportar()
        Me.Cursor = Cursors.WaitCursor
        Try
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If clCmp.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim dialog_result As DialogResult
                    dialog_result = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If dialog_result = DialogResult.Yes Then

                        ' The copy is trimmed rather than clCmp.ds, so the grid keeps the id
                        ' columns that the double-click handler reads by name.
                        Dim newDts As DataSet = clCmp.ds.Copy

                        ' Columns.Remove throws if a name is not in the result. The Catch below
                        ' then shows the error and nothing is exported.
                        newDts.Tables(0).Columns.Remove("IdTransaccion")
                        newDts.Tables(0).Columns.Remove("IdProducto")
                        newDts.Tables(0).Columns.Remove("IdSubproducto")
                        newDts.Tables(0).Columns.Remove("IdPatron")
                        newDts.Tables(0).Columns.Remove("IdEstatusTransaccion")

                        ' These shared fields now receive the picker Date values, replacing the
                        ' short-date strings that fsDefineSQL stored in them during the search.
                        clsVaribles.Finicio = dtpFechaInicio.Value
                        clsVaribles.Ffin = dtpFechaFin.Value
                        Dim ex As New aExcel
                        ex.ExcelExport(newDts, "Reporte Operaciones Inusuales")

                        Me.Cursor = Cursors.Default
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Derivados " & vbCrLf & Err.Number & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Hides the five id columns through clsComplejo, but only when a table exists. Any error here
    ''' is ignored, so the search still binds.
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
    ''' Returns the call text for the procedure named in SP, or an empty string on a missing account
    ''' or any error. The arguments are, in order: profile code, start date, end date, client,
    ''' account, pattern, status, liPerfilB and the constant 4.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Dim lstrSQL As String
        Try

            Dim lstrSQL1 As String
            lstrSQL1 = ""


            ' Each optional argument defaults to NULL with its own separator. A chosen filter
            ' replaces its placeholder with the value and a trailing comma, except Status, whose
            ' comma is added when the text is assembled.
            Dim Fechainicio As String = ", NULL,"
            Dim FechaFin As String = " NULL,"
            Dim Cliente As String = " NULL, "
            Dim Cuenta As String = " NULL, "
            Dim Patron As String = " NULL, "
            Dim Status As String = " NULL "

            Dim objFecha As New clsComplejo

            ' Both dates are always taken from the pickers, so the NULL defaults for the dates
            ' never reach the call text.
            Fechainicio = objFecha.ObtenFecha(dtpFechaInicio.Value.ToShortDateString, "YYYYMMDD")
            Fechainicio = ", " & "'" & Fechainicio & "', "
            FechaFin = objFecha.ObtenFecha(dtpFechaFin.Value.ToShortDateString, "YYYYMMDD")
            FechaFin = "'" & FechaFin & "', "

            ' The short-date strings are left in shared fields for other forms to read.
            clsVaribles.Finicio = dtpFechaInicio.Value.ToShortDateString
            clsVaribles.Ffin = dtpFechaFin.Value.ToShortDateString

            Dim InPerfil As Integer

            ' An account is needed whenever a client is chosen. The account filter is only sent
            ' together with a client, so every branch below that uses a client also checks the
            ' account. When this message is shown, no call text is built and the query does not
            ' run.
            If (cmbCliente.Text <> "" And cmbCuenta.Text = "") Then
                MessageBox.Show("Selecciona una cuenta", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return ""
            Else
                ' The profile code encodes which filters are set: 1 to 8 when liPerfilB is 1, and
                ' 11 to 18 when it is 2. For any other liPerfilB, this no-filter case gives 0 and
                ' the other cases fall back to 2 to 8. For example, liPerfilB 2 with only a status
                ' gives 12.
                If (cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text = "") Then
                    InPerfil = IIf(clsVaribles.liPerfilB = 1, 1, IIf(clsVaribles.liPerfilB = 2, 11, 0)) ' Sin seleccionar elemento(s)    
                ElseIf (cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text <> "") Then
                    InPerfil = IIf(clsVaribles.liPerfilB = 1, 2, IIf(clsVaribles.liPerfilB = 2, 12, 2)) ' selecciona solo Estatus de las operaciones
                    ' CInt throws on a non-numeric SelectedValue. The Catch then shows the error
                    ' and returns an empty string, so sbBuscar queries nothing.
                    Status = CInt(cmbStatus.SelectedValue)
                ElseIf (cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text = "") Then
                    InPerfil = IIf(clsVaribles.liPerfilB = 1, 3, IIf(clsVaribles.liPerfilB = 2, 13, 3))
                    Patron = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf (cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text <> "") Then
                    InPerfil = IIf(clsVaribles.liPerfilB = 1, 4, IIf(clsVaribles.liPerfilB = 2, 14, 4))
                    Status = CInt(cmbStatus.SelectedValue)
                    Patron = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf (cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text = "") Then
                    InPerfil = IIf(clsVaribles.liPerfilB = 1, 5, IIf(clsVaribles.liPerfilB = 2, 15, 5))
                    Cliente = CInt(cmbCliente.SelectedValue) & ", "
                    ' The account is sent as a quoted string with each single quote doubled, so a
                    ' value containing a quote stays inside the literal. Client, pattern and
                    ' status go in as numbers through CInt.
                    Cuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                ElseIf (cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text <> "") Then
                    InPerfil = IIf(clsVaribles.liPerfilB = 1, 6, IIf(clsVaribles.liPerfilB = 2, 16, 6))
                    Cliente = CInt(cmbCliente.SelectedValue) & ", "
                    Cuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                    Status = CInt(cmbStatus.SelectedValue)
                ElseIf (cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text = "") Then
                    InPerfil = IIf(clsVaribles.liPerfilB = 1, 7, IIf(clsVaribles.liPerfilB = 2, 17, 7)) 'Se selecciono algun patron
                    Cliente = CInt(cmbCliente.SelectedValue) & ", "
                    Cuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                    Patron = CInt(cmbPatron.SelectedValue) & ", "
                ElseIf (cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text <> "") Then
                    InPerfil = IIf(clsVaribles.liPerfilB = 1, 8, IIf(clsVaribles.liPerfilB = 2, 18, 8)) 'Se selecciono algun patron               
                    Cliente = CInt(cmbCliente.SelectedValue) & ", "
                    Cuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                    Patron = CInt(cmbPatron.SelectedValue) & ", "
                    Status = CInt(cmbStatus.SelectedValue)
                End If
            End If

            'Ejecuta el Sp correspondiente para el perfil seleccionado
            lstrSQL1 = ""
            ' Example with liPerfilB 2, status 3, dates A and B and nothing else chosen:
            ' "ReporteInusualProductos 12, 'A', 'B',  NULL,  NULL,  NULL, 3,2,4".
            lstrSQL1 += SP
            lstrSQL1 += CStr(InPerfil)
            lstrSQL1 += Fechainicio
            lstrSQL1 += FechaFin
            lstrSQL1 += Cliente
            lstrSQL1 += Cuenta
            lstrSQL1 += Patron
            lstrSQL1 += Status & ","
            lstrSQL1 += CStr(clsVaribles.liPerfilB) & ","
            lstrSQL1 += CStr(4)

            lstrSQL = lstrSQL1

        Catch ex As Exception
            ' Any error returns an empty string, which sbBuscar treats as "do not query".
            MessageBox.Show("Error en Reporte Inusuales Divisas " & vbCrLf & Err.Number & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            lstrSQL = ""
        End Try
        Return lstrSQL
    End Function


    ''' <summary>
    ''' Copies the current row's key values into shared clsVaribles fields, opens the detail form
    ''' modally, then searches again. Every error in this handler is silently ignored.
    ''' </summary>
    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Try
            Dim fila As Integer
            fila = Me.C1TrueDBGrid1.Row
            ' An empty grid returns here, before any row index is used.
            If Me.C1TrueDBGrid1.RowCount = 0 Then Return

            Dim dr As DataRow = Me.clCmp.ds.Tables(0).Rows(fila)

            ' Values are read by column caption from the grid's current row. A renamed column in
            ' the procedure's result throws and is ignored by the empty Catch.
            clsVaribles.ReportadoPor = Me.C1TrueDBGrid1.Columns("ReportadoPor").Text
            clsVaribles.Nombre = Me.C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
            clsVaribles.No_Referencia = Me.C1TrueDBGrid1.Columns("REFERENCIA").Text
            clsVaribles.Id_Transaccion = Me.C1TrueDBGrid1.Columns("idtransaccion").Text
            clsVaribles.Id_Producto = Me.C1TrueDBGrid1.Columns("IdProducto").Text
            clsVaribles.Id_SubProducto = Me.C1TrueDBGrid1.Columns("IdSubproducto").Text
            clsVaribles.Id_Patron = Me.C1TrueDBGrid1.Columns("IdPatron").Text
            clsVaribles.Id_EstatusTransaccion = Me.C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text

            Dim det As New Detalles
            det.Text = "Detalle Crédito"
            det.ShowDialog()
            det.Dispose()

            ' The search runs again with the filters as they are now, rebinding the grid after the
            ' detail form closes.
            sbBuscar()

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Opens the amount graph for the selected row's account and the current date range. It
    ''' requires a search that returned rows.
    ''' </summary>
    Private Sub lblMonto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMonto.Click
        Try
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If clCmp.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay resultados ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else

                    ' The shared fields are cleared first so a failure below cannot leave the
                    ' previous account and dates behind.
                    clsComplejo._FechaFin = ""
                    clsComplejo._FechaIni = ""
                    clsComplejo._NoCuenta = ""

                    Dim fila As Integer
                    fila = Me.C1TrueDBGrid1.Row
                    Dim dr As DataRow = Me.clCmp.ds.Tables(0).Rows(fila)
                    ' The account is read from the "idcuenta" column here, while the date graph
                    ' reads "NUMERO DE CUENTA".
                    clsComplejo._NoCuenta = Me.C1TrueDBGrid1.Columns("idcuenta").Text
                    clsComplejo._FechaIni = dtpFechaInicio.Value.ToShortDateString
                    clsComplejo._FechaFin = dtpFechaFin.Value.ToShortDateString
                    Dim Det As New MontoGrafica
                    Det.ShowDialog()
                    Det.Dispose()

                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Derivados " & vbCrLf & Err.Number & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the amount label, but it opens the date graph.
    ''' </summary>
    Private Sub lblFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFecha.Click
        Try
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If clCmp.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay resultados ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else

                    clsComplejo._FechaFin = ""
                    clsComplejo._FechaIni = ""
                    clsComplejo._NoCuenta = ""

                    Dim fila As Integer
                    fila = Me.C1TrueDBGrid1.Row
                    Dim dr As DataRow = Me.clCmp.ds.Tables(0).Rows(fila)
                    clsComplejo._NoCuenta = Me.C1TrueDBGrid1.Columns("NUMERO DE CUENTA").Text
                    clsComplejo._FechaIni = dtpFechaInicio.Value.ToShortDateString
                    clsComplejo._FechaFin = dtpFechaFin.Value.ToShortDateString
                    Dim Det As New FechaGrafica
                    Det.ShowDialog()
                    Det.Dispose()

                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Derivados " & vbCrLf & Err.Number & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Enlarges and bolds the label under the pointer. The sender must be a Label, or the
    ''' assignment throws and a message is shown.
    ''' </summary>
    Private Sub PatronesMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMonto.MouseMove, lblFecha.MouseMove
        Try
            Dim lblPatrones As Label
            lblPatrones = sender
            lblPatrones.Size = New System.Drawing.Size(92, 20)
            lblPatrones.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Derivados " & vbCrLf & Err.Number & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Restores the smaller regular look on leave. lblGeografia is handled here too, although no
    ''' MouseMove handler enlarges it in this class.
    ''' </summary>
    Private Sub PatronesPrincipalLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFecha.MouseLeave, lblMonto.MouseLeave, lblGeografia.MouseLeave
        Try
            Dim lblPatrones As Label
            lblPatrones = sender
            lblPatrones.Size = New System.Drawing.Size(88, 16)
            lblPatrones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Derivados " & vbCrLf & Err.Number & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the clients for the current liPerfilB the first time the list is opened. A failure is
    ''' ignored.
    ''' </summary>
    Private Sub cmbCliente_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCliente.DropDown
        Try
            'Llena combo de clientes
            If BanCliente = False Then
                Cliente.sbLlenaCombo("spLlenaComboCliente " & clsVaribles.liPerfilB, cmbCliente)
            End If
            BanCliente = True

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' There is no Try here, so a failure while loading patterns propagates out of the event.
    ''' </summary>
    Private Sub cmbPatron_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPatron.DropDown
        'Llena combo de patrones
        If BanPatron = False Then
            Patron.sbLlenaCombo("spLlenaComboPatron", cmbPatron)
        End If
        BanPatron = True

    End Sub

    Private Sub cmbStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStatus.DropDown
        'Llena combo de estatus
        If BanStatus = False Then
            Estatus.sbLlenaCombo("spLlenaComboEstatusTransacciones", cmbStatus)
        End If
        BanStatus = True
    End Sub

    ''' <summary>
    ''' Loads the chosen client's accounts. The second argument is 2 when lblAreaUsuario shows
    ''' "False", otherwise 1. Without a client it shows a message instead and leaves the list empty.
    ''' </summary>
    Private Sub cmbCuenta_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCuenta.DropDown
        'Llena combo de cuentas
        Try
            If cmbCliente.Text = "" Then
                cmbCliente.Focus()
                MessageBox.Show("Debes de seleccionar un cliente ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If BanCuenta = False Then
                    Dim sta As String = "spLlenaComboCuenta "
                    sta = sta & CInt(cmbCliente.SelectedValue) & ", " & IIf(Me.lblAreaUsuario.Text = "False", 2, 1)
                    Cuenta.sbLlenaCombo1(sta, cmbCuenta)
                    BanCuenta = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error en Reporte Inusuales Derivados " & vbCrLf & Err.Number & " " & Err.Description, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Changing client empties the account list and clears BanCuenta, so the next drop-down loads
    ''' accounts for the new client.
    ''' </summary>
    Private Sub cmbCliente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCliente.SelectedIndexChanged
        Try
            BanCuenta = False
            Me.cmbCuenta.DataSource = Nothing
            Me.cmbCuenta.Items.Clear()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Colors a cell by comparing its text with fixed pattern names. Text that matches no case
    ''' keeps the default style, and two different names share DarkGreen.
    ''' </summary>
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle
        Select Case CStr(C1TrueDBGrid1.Item(e.Row, e.Col))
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
                'Banco ordena/beneficiario
                e.CellStyle.BackColor = Color.SkyBlue
                e.CellStyle.ForeColor = Color.Black
            Case "PATRON ORDENANTE/BENEFICIARIO"
                'No cuenta ordena/beneficiario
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

    ''' <summary>
    ''' The buttons only delegate: search, export, refresh and close.
    ''' </summary>
    Private Sub BtnConsul_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnConsul.Click
        sbBuscar()
    End Sub

    Private Sub BtnExpor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExpor.Click
        Exportar()
    End Sub


    Private Sub BtnRefres_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRefres.Click
        refrescar()
    End Sub

    Private Sub BtnSal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSal.Click
        Me.Close()
    End Sub

    Private Sub C1TrueDBGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub

End Class
