''' <summary>
''' Shows a grid of unusual commercial operations filtered by a date range and optional client,
''' account, pattern and status. Dropdown handlers fill each filter combo from a stored procedure
''' the first time it opens, and the Ban flags record that the fill happened. sbBuscar asks
''' fsDefineSQL for a procedure call built from the filters, loads the result into clCmp.ds, and
''' binds the grid to it. The export, detail and chart handlers all read that same dataset and the
''' grid's current row, and they pass values on through shared fields of clsVaribles and
''' clsComplejo. refrescar clears the filters and the grid so the user can start over.
''' </summary>
Public Class ReporteOperComer

    Public Shared No_Cuenta As String

    ''' <summary>
    ''' Holds the dataset behind the grid; sbBuscar fills it and Exportar, the chart labels and the
    ''' double-click handler read it, so it must be queried before they can do anything.
    ''' </summary>
    Dim clCmp As New clsComplejo
    ''' <summary>
    ''' Patron, Cliente, Estatus and Cuenta each fill only their own combo.
    ''' </summary>
    Dim Patron As New clsComplejo
    Dim Cliente As New clsComplejo
    Dim Estatus As New clsComplejo
    Dim Cuenta As New clsComplejo
    Dim clsVar As New clsVaribles
    ''' <summary>
    ''' Each flag is True once its combo has been filled. refrescar resets all four, and a change of
    ''' client also resets BanCuenta, so that combo reloads on its next dropdown.
    ''' </summary>
    Dim BanCliente As Boolean
    Dim BanCuenta As Boolean
    Dim BanPatron As Boolean
    Dim BanStatus As Boolean


    Private Sub ReporteOperComer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        clsComplejo.TipoReporte = 1

        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False
    End Sub
    ''' <summary>
    ''' Public because the double-click handler calls it again after the detail dialog closes. When
    ''' fsDefineSQL returns an empty string, the method exits and the previous grid contents stay as
    ''' they were.
    ''' </summary>
    Public Sub sbBuscar()
        Try
            Dim lsSql As String = ""
            lsSql = fsDefineSQL("ReporteInusualBancaTradicional")
            If lsSql = "" Then Exit Sub

            clCmp.fdtDataSetTabla(lsSql)

            ' Runs before binding, so the columns are hidden on clCmp's side before the grid reads
            ' the table.
            OcultaColums()

            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")

            ' Hides the first five display columns by position, so the procedure's column order
            ' must keep those columns first.
            C1TrueDBGrid1.Splits(0).DisplayColumns(0).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(1).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(2).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(3).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(4).Visible = False
            C1TrueDBGrid1.Columns(10).NumberFormat = "Currency"
            ' FetchStyle on column 5 alone makes C1TrueDBGrid1_FetchCellStyle fire only for that
            ' column's cells, which then get the pattern colours.
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).FetchStyle = True
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            C1TrueDBGrid1.Visible = True


            Dim liNumRen As Integer
            liNumRen = clCmp.ds.Tables(0).Rows.Count
            lblNumReg.Text = "Elementos: " & liNumRen

            clCmp.ColsGridAutosize(C1TrueDBGrid1)

        Catch ex As System.Exception
            MessageBox.Show("Error en Reporte Inusuales Operaciones Comerciales " & vbNewLine & Err.Number & " " & Err.Description, "ZENLERIO", _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' DataSource is set to Nothing before Items.Clear, because a ComboBox refuses to change its
    ''' Items while it is bound. clCmp.ds is not cleared here, so Exportar and the chart labels
    ''' still see the last query's rows.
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
        lblNumReg.Text = ""

        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False
    End Sub
    Private Sub Exportar()

        Try
            ' With no table, no query has loaded data yet; with a table but zero rows, the last
            ' query found nothing.
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", _
                       MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If clCmp.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", _
                      MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim Dr As DialogResult
                    Dr = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", _
                                  MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Dr = System.Windows.Forms.DialogResult.Yes Then

                        ' Works on a copy so that removing the Id columns does not change the
                        ' dataset the grid is still bound to. If any named column is missing,
                        ' Remove throws and the Catch shows the error.
                        Dim copiaDS As DataSet = clCmp.ds.Copy()
                        copiaDS.Tables(0).Columns.Remove("IdTransaccion")
                        copiaDS.Tables(0).Columns.Remove("IdProducto")
                        copiaDS.Tables(0).Columns.Remove("IdSubproducto")
                        copiaDS.Tables(0).Columns.Remove("IdPatron")
                        copiaDS.Tables(0).Columns.Remove("IdEstatusTransaccion")

                        ' The chosen dates go into shared clsVaribles fields before the export
                        ' starts.
                        clsVaribles.Finicio = dtpFechaInicio.Value
                        clsVaribles.Ffin = dtpFechaFin.Value

                        Dim clcl As New aExcel
                        clcl.ExcelExport(copiaDS, "Reporte Operaciones Inusuales")

                        Me.Cursor = Cursors.Default
                    End If
                End If
            End If
        Catch ex As System.Exception
            MessageBox.Show("Error en Reporte Inusuales Operaciones Comerciales " & vbNewLine & Err.Number & " " & Err.Description, "ZENLERIO", _
                  MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Every error is swallowed here, so a column the result does not contain fails silently and
    ''' the search still continues.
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
    ''' <summary>
    ''' Returns the text of a stored procedure call, or an empty string when a required filter is
    ''' missing or an error occurs. The arguments come in this order: a mode number, the start date,
    ''' the end date, the client, the account, the pattern and the status. Any filter left blank
    ''' keeps its NULL default.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Try
            Dim lsSQL As String
            Dim lsFecIni As String
            Dim lsFecFin As String
            Dim liStatus As Integer
            Dim lsPat As String
            Dim lsClie As String
            Dim lsCta As String
            Dim lsSts As String


            ' Each default already carries the comma that separates it from the next argument.
            ' lsSts has none because it comes last.
            lsSQL = ""
            lsFecIni = ", NULL,"
            lsFecFin = " NULL,"
            lsCta = " NULL, "
            lsPat = " NULL, "
            lsClie = " NULL, "
            lsSts = " NULL "

            Dim clcl As New clsComplejo
            ' Both dates always replace their NULL defaults; ObtenFecha is asked for the YYYYMMDD
            ' pattern, and the result is quoted. lsFecIni carries the comma after the mode number.
            lsFecIni = clcl.ObtenFecha(dtpFechaInicio.Value.ToShortDateString, "YYYYMMDD")
            lsFecIni = ", " & "'" & lsFecIni & "', "
            lsFecFin = clcl.ObtenFecha(dtpFechaFin.Value.ToShortDateString, "YYYYMMDD")
            lsFecFin = "" & "'" & lsFecFin & "', "

            clsVaribles.Finicio = CDate(dtpFechaInicio.Value.ToShortDateString)
            clsVaribles.Ffin = CDate(dtpFechaFin.Value.ToShortDateString)

            ' This branch is tested first, so every later branch that has a client also has an
            ' account. The message stops the build and an empty string comes back.
            If cmbCliente.Text <> "" And cmbCuenta.Text = "" Then
                MessageBox.Show("Selecciona una cuenta", "ZENLERIO", _
                 MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return ""
            ElseIf cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                ' The mode number depends on which filters are set and on clsVaribles.liPerfilB.
                ' In this branch, a profile of 1 gives 1, 2 gives 11, and any other value gives 0.
                ' In the later branches, any profile other than 2 gives the same number as profile
                ' 1.
                liStatus = IIf(clsVaribles.liPerfilB = 1, 1, IIf(clsVaribles.liPerfilB = 2, 11, 0))
            ElseIf cmbCliente.Text = "" And cmbPatron.Text = "" And cmbStatus.Text <> "" Then
                liStatus = IIf(clsVaribles.liPerfilB = 1, 2, IIf(clsVaribles.liPerfilB = 2, 12, 2))
                ' Assigning an Integer to a String variable turns the selected id into plain
                ' digits, with no quotes.
                lsSts = CInt(cmbStatus.SelectedValue)
            ElseIf cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text = "" Then
                liStatus = IIf(clsVaribles.liPerfilB = 1, 3, IIf(clsVaribles.liPerfilB = 2, 13, 3))
                lsPat = CInt(cmbPatron.SelectedValue) & ", "
            ElseIf cmbCliente.Text = "" And cmbPatron.Text <> "" And cmbStatus.Text <> "" Then
                liStatus = IIf(clsVaribles.liPerfilB = 1, 4, IIf(clsVaribles.liPerfilB = 2, 14, 4))
                lsSts = CInt(cmbStatus.SelectedValue)
                lsPat = CInt(cmbPatron.SelectedValue) & ", "
            ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text = "" Then
                liStatus = IIf(clsVaribles.liPerfilB = 1, 5, IIf(clsVaribles.liPerfilB = 2, 15, 5))
                lsClie = CInt(cmbCliente.SelectedValue) & ", "
                ' Of all the filters, only the account goes into the call as quoted text. Each
                ' single quote inside it is doubled so the value stays one string literal.
                lsCta = "" & "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
            ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text = "" And cmbStatus.Text <> "" Then
                liStatus = IIf(clsVaribles.liPerfilB = 1, 6, IIf(clsVaribles.liPerfilB = 2, 16, 6))
                lsClie = CInt(cmbCliente.SelectedValue) & ", "
                lsCta = "" & "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                lsSts = CInt(cmbStatus.SelectedValue)
            ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text = "" Then
                liStatus = IIf(clsVaribles.liPerfilB = 1, 7, IIf(clsVaribles.liPerfilB = 2, 17, 7))
                ' This assignment replaces the value from the line above, so the result comes from
                ' lblAreaUsuario: "True" gives 7 and any other text gives 17.
                liStatus = IIf(lblAreaUsuario.Text = "True", 7, 17)
                lsClie = CInt(cmbCliente.SelectedValue) & ", "
                lsCta = "" & "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                lsPat = CInt(cmbPatron.SelectedValue) & ", "
            ElseIf cmbCliente.Text <> "" And cmbCuenta.Text <> "" And cmbPatron.Text <> "" And cmbStatus.Text <> "" Then
                liStatus = IIf(clsVaribles.liPerfilB = 1, 8, IIf(clsVaribles.liPerfilB = 2, 18, 8))
                ' Here too the label decides: "True" gives 8 and any other text gives 18.
                liStatus = IIf(lblAreaUsuario.Text = "True", 8, 18)
                lsClie = CInt(cmbCliente.SelectedValue) & ", "
                lsCta = "" & "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "', "
                lsPat = CInt(cmbPatron.SelectedValue) & ", "
                lsSts = CInt(cmbStatus.SelectedValue)
            End If

            ' Example: with client 42, account "A1" and no pattern or status, and profile 1, the
            ' result is the procedure name, then " 5, 'ini', 'fin', 42, 'A1',  NULL,  NULL ",
            ' where ini and fin are the two dates in YYYYMMDD form.
            lsSQL = ""
            lsSQL = lsSQL & SP
            lsSQL = lsSQL & " " & liStatus

            lsSQL = lsSQL & lsFecIni
            lsSQL = lsSQL & lsFecFin
            lsSQL = lsSQL & lsClie
            lsSQL = lsSQL & lsCta
            lsSQL = lsSQL & lsPat
            lsSQL = lsSQL & lsSts

            Return lsSQL

        Catch ex As System.Exception
            MessageBox.Show("Error en Reporte Inusuales Divisas " & vbNewLine & Err.Number & " " & Err.Description, "ZENLERIO", _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Copies the current row's visible and hidden key columns into shared clsVaribles fields,
    ''' which the modal Detalles form can use. Once it closes, the grid is queried again so that any
    ''' change made there shows up.
    ''' </summary>
    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Try
            Dim MiRow As Integer
            MiRow = C1TrueDBGrid1.Row
            ' Row is read before this check, but it is only used after it, so an empty grid exits
            ' without touching the dataset.
            If C1TrueDBGrid1.RowCount = 0 Then Exit Sub
            Dim fila As System.Data.DataRow
            fila = clCmp.ds.Tables(0).Rows(MiRow)

            clsVaribles.ReportadoPor = C1TrueDBGrid1.Columns("ReportadoPor").Text()
            clsVaribles.Nombre = C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text()
            clsVaribles.No_Referencia = C1TrueDBGrid1.Columns("REFERENCIA").Text()
            clsVaribles.Id_Transaccion = C1TrueDBGrid1.Columns("NUMERO Transaccion").Text()
            clsVaribles.Id_Producto = C1TrueDBGrid1.Columns("IdProducto").Text()
            clsVaribles.Id_SubProducto = C1TrueDBGrid1.Columns("IdSubproducto").Text()
            clsVaribles.Id_Patron = C1TrueDBGrid1.Columns("IdPatron").Text()
            clsVaribles.Id_EstatusTransaccion = C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text()

            Dim Coperaciones As New Detalles
            Coperaciones.Text = "Detalle Operaciones Comerciales"
            Coperaciones.ShowDialog()
            sbBuscar()
        Catch ex As System.Exception
            MessageBox.Show("Error en Reporte Inusuales Operaciones Comerciales " & vbNewLine & Err.Number & " " & Err.Description, "ZENLERIO", _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Serves four pattern labels. Each one first checks that the last query returned rows, then
    ''' passes the current row's idcuenta and the picker dates through shared clsComplejo fields to
    ''' a modal chart form.
    ''' </summary>
    Private Sub lblMonto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMonto.Click, lblGeografia.Click, lblTranXdia.Click, lblDivisa.Click
        Try
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", _
                       MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If clCmp.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay resultados ", "ZENLERIO", _
                      MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    '-- Inicializando varibles --
                    clsComplejo._FechaFin = ""
                    clsComplejo._FechaIni = ""
                    clsComplejo._NoCuenta = ""

                    Dim MiRow As Integer
                    MiRow = C1TrueDBGrid1.Row
                    Dim fila As System.Data.DataRow
                    ' A Row index outside the table makes Rows throw, and the Catch then reports
                    ' it.
                    fila = clCmp.ds.Tables(0).Rows(MiRow)

                    clsComplejo._NoCuenta = C1TrueDBGrid1.Columns("idcuenta").Text()
                    clsComplejo._FechaIni = dtpFechaInicio.Value.ToShortDateString
                    clsComplejo._FechaFin = dtpFechaFin.Value.ToShortDateString

                    ' Each pattern label opens its own chart of the account.
                    Dim Monto As Form
                    If sender Is lblGeografia Then
                        Monto = New GeografiaGrafica
                    ElseIf sender Is lblTranXdia Then
                        Monto = New Patron_Transacciones
                    ElseIf sender Is lblDivisa Then
                        Monto = New FrmDivisaGrafica
                    Else
                        Monto = New MontoGrafica
                    End If
                    Monto.ShowDialog()
                End If
            End If
        Catch ex As System.Exception
            MessageBox.Show("Error en Reporte Inusuales Operaciones Comerciales " & vbNewLine & Err.Number & " " & Err.Description, "ZENLERIO", _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the pattern labels, but reads the account from the "NUMERO DE CUENTA" column
    ''' instead of idcuenta, and always opens FechaGrafica.
    ''' </summary>
    Private Sub lblFecha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFecha.Click
        Try
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", _
                       MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If clCmp.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay resultados ", "ZENLERIO", _
                      MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    '-- Inicializando varibles --
                    clsComplejo._FechaFin = ""
                    clsComplejo._FechaIni = ""
                    clsComplejo._NoCuenta = ""

                    Dim MiRow As Integer
                    MiRow = C1TrueDBGrid1.Row
                    Dim fila As System.Data.DataRow
                    fila = clCmp.ds.Tables(0).Rows(MiRow)

                    clsComplejo._NoCuenta = C1TrueDBGrid1.Columns("NUMERO DE CUENTA").Text()
                    clsComplejo._FechaIni = dtpFechaInicio.Value.ToShortDateString
                    clsComplejo._FechaFin = dtpFechaFin.Value.ToShortDateString

                    Dim Fecha As New FechaGrafica
                    Fecha.ShowDialog()
                End If
            End If
        Catch ex As System.Exception
            MessageBox.Show("Error en Reporte Inusuales Operaciones Comerciales " & vbNewLine & Err.Number & " " & Err.Description, "ZENLERIO", _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Enlarges and bolds a label while the pointer is over it. PatronesPrincipalLeave restores the
    ''' smaller regular size when the pointer leaves.
    ''' </summary>
    Private Sub PatronesMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblFecha.MouseMove, lblMonto.MouseMove

        Try
            Dim lb As Label = CType(sender, Label)
            lb.Size = New System.Drawing.Size(92, 20)
            lb.Font = New Font("Microsoft Sans Serif", 10.5, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        Catch ex As System.Exception
            MessageBox.Show("Error en Reporte Inusuales Operaciones Comerciales " & vbNewLine & Err.Number & " " & Err.Description, "ZENLERIO", _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub PatronesPrincipalLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGeografia.MouseLeave, lblFecha.MouseLeave, lblMonto.MouseLeave
        Try
            Dim lb As Label = CType(sender, Label)
            lb.Size = New System.Drawing.Size(88, 16)
            lb.Font = New Font("Microsoft Sans Serif", 8.5, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

        Catch ex As System.Exception
            MessageBox.Show("Error en Reporte Inusuales Operaciones Comerciales " & vbNewLine & Err.Number & " " & Err.Description, "ZENLERIO", _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The client procedure gets the user's profile number appended, so the list depends on
    ''' liPerfilB. The combo is filled only on the first dropdown after a load or a refresh.
    ''' </summary>
    Private Sub cmbCliente_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCliente.DropDown
        Try
            If BanCliente = False Then
                Cliente.sbLlenaCombo("spLlenaComboCliente " & clsVaribles.liPerfilB, cmbCliente)
            End If
            BanCliente = True
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' No Try here, so an error while filling the pattern or status combo is not caught in this
    ''' handler.
    ''' </summary>
    Private Sub cmbPatron_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPatron.DropDown
        If BanPatron = False Then
            Patron.sbLlenaCombo("spLlenaComboPatron", cmbPatron)
        End If
        BanPatron = True
    End Sub

    Private Sub cmbStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStatus.DropDown
        If BanStatus = False Then
            Estatus.sbLlenaCombo("spLlenaComboEstatusTransacciones", cmbStatus)
        End If
        BanStatus = True
    End Sub
    ''' <summary>
    ''' An account list needs a chosen client, so a blank client stops here, focuses the client
    ''' combo and asks for one.
    ''' </summary>
    Private Sub cmbCuenta_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCuenta.DropDown
        Try
            If cmbCliente.Text = "" Then
                cmbCliente.Focus()
                MessageBox.Show("Debes de seleccionar un cliente ", "ZENLERIO", _
                      MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim lsSQL As String
            If BanCuenta = False Then
                lsSQL = "spLlenaComboCuenta "
                ' Example: client 42 with lblAreaUsuario "False" gives "spLlenaComboCuenta 42, 2";
                ' any other label text gives 1. The fill uses sbLlenaCombo1 instead of
                ' sbLlenaCombo.
                lsSQL = lsSQL & CInt(cmbCliente.SelectedValue) & ", " & IIf(lblAreaUsuario.Text = "False", 2, 1)
                Cuenta.sbLlenaCombo1(lsSQL, cmbCuenta)
                BanCuenta = True
            End If

        Catch ex As System.Exception
            MessageBox.Show("Error en Reporte Inusuales Operaciones Comerciales " & vbNewLine & Err.Number & " " & Err.Description, "ZENLERIO", _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Empties the account combo and clears its flag, so the next dropdown loads the accounts of
    ''' the newly selected client and not the previous one.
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
    ''' Colours a cell only when its text exactly matches one of the pattern names listed below; any
    ''' other text keeps the default style. Because only column 5 has FetchStyle set, this runs only
    ''' for that column.
    ''' </summary>
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle
        Dim lstmp As String = C1TrueDBGrid1(e.Row, e.Col)

        Select Case lstmp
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
            Case "PATRON MONTO HISTORICO"
                e.CellStyle.BackColor = Color.DarkGreen
                e.CellStyle.ForeColor = Color.Black
            Case "PATRON DEPOSITANTE/BENEFICIARIO"
                e.CellStyle.BackColor = Color.SaddleBrown
                e.CellStyle.ForeColor = Color.Black

        End Select

    End Sub
    ''' <summary>
    ''' Each button only forwards to its routine: search, export, reset, or close the form.
    ''' </summary>
    Private Sub BtnConsul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConsul.Click
        sbBuscar()
    End Sub
    Private Sub BtnExpor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExpor.Click
        Exportar()
    End Sub
    Private Sub BtnRefres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefres.Click
        refrescar()
    End Sub
    Private Sub BtnSal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSal.Click
        Me.Close()
    End Sub

    Private Sub C1TrueDBGrid1_Click(sender As Object, e As EventArgs) Handles C1TrueDBGrid1.Click

    End Sub
End Class
