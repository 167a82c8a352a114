''' <summary>
''' Loads one client's history of unusual transactions through a stored procedure call and shows it
''' in a C1TrueDBGrid, with Excel export and a per-row detail dialog. On load, sbBuscar gets the
''' call text from fsDefineSQL. That function reads the look-back length in months through
''' ObtienePeriodoHistorico and counts back from clsVaribles.Finicio. The result fills clCmp.ds, the
''' state every other handler reads: Exportar copies it, and the double-click handler copies the
''' current row's keys into shared clsVaribles fields, opens Detalles modally and then reruns
''' sbBuscar. FetchCellStyle colors alarm cells by their text.
''' </summary>
Public Class frmDetalleHistoricoBI
    Dim clCmp As New clsComplejo
    Dim Patron As New clsComplejo
    Dim Periodo As New clsComplejo
    Dim Cliente As New clsComplejo
    Dim Estatus As New clsComplejo
    Dim Cuenta As New clsComplejo

    Dim clsVar As New clsVaribles

    Dim BanCliente As Boolean
    Dim BanCuenta As Boolean
    Dim BanPatron As Boolean
    Dim BanStatus As Boolean

    ''' <summary>
    ''' Dispatches on the button caption text, so renaming a toolbar button in the designer silently
    ''' disables its action.
    ''' </summary>
    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick

        Select Case e.Button.Text
            Case "Exportar"
                Exportar()
            Case "Salir"
                Me.Close()
        End Select

    End Sub

    Private Sub frmDetalleHistorico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The query runs once here and again only after a detail dialog closes; there is no other
        ' refresh path.
        sbBuscar()
    End Sub


    Sub sbBuscar()
        Try


            Dim SQL As String = ""
            ' If fsDefineSQL fails, it has already shown its own message and returns Nothing, so
            ' the fill below then runs with no call text.
            SQL = fsDefineSQL("ReporteInusualHistoricoBI ")
            clCmp.fdtDataSetTabla(SQL)
            ' Runs before binding, against the freshly filled dataset, so the hidden ids apply to
            ' what the grid receives.
            OcultaColums()
            ' Binds to the data member "Tabla", so the fill must produce a table with that name in
            ' clCmp.ds.
            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")

            ' These ordinal indices depend on the column order the stored procedure returns;
            ' adding or reordering result columns hides or formats different columns.
            C1TrueDBGrid1.Splits(0).DisplayColumns(1).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(2).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(3).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(4).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).Visible = False
            C1TrueDBGrid1.Columns(11).NumberFormat = "Currency"
            ' FetchStyle on column 6 is what makes the grid raise FetchCellStyle for that column,
            ' so the alarm colors appear only there.
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).FetchStyle = True
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).Style.VerticalAlignment = Global.C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            ' Lookups by name throw if the procedure stops returning the column, which lands in
            ' the catch below.
            C1TrueDBGrid1.Splits(0).DisplayColumns("idTransaccion").Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns("idCuenta").Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(0).Style.ForeColor = Color.Red
            C1TrueDBGrid1.Splits(0).DisplayColumns("Historico").Style.VerticalAlignment = Global.C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            C1TrueDBGrid1.Splits(0).DisplayColumns("Historico").Width = 30
            C1TrueDBGrid1.Splits(0).DisplayColumns("Historico").Visible = False
            ' The grid starts hidden in the designer and is shown only here. Any failure above
            ' leaves it hidden and the count unchanged, and is shown in a message.
            C1TrueDBGrid1.Visible = True
            ' The count comes from the first table, the same one the grid shows.
            Dim nTotRows As Integer = clCmp.ds.Tables(0).Rows.Count
            LblNumReg.Text = "Elementos: " & nTotRows
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Exports only after checks on clCmp.ds, working on a copy so the bound grid keeps every
    ''' column.
    ''' </summary>
    Private Sub Exportar()

        Try
            ' No tables means nothing has been loaded yet, for example after a failed search.
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else

                If clCmp.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim msg As DialogResult
                    msg = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If msg = DialogResult.Yes Then
                        ' DataSet.Copy duplicates structure and rows, so the Remove calls below
                        ' affect only the export and not the grid's source.
                        Dim dtsAux As DataSet = clCmp.ds.Copy
                        ' Remove throws if a column is missing, so one renamed result column
                        ' cancels the whole export through the catch.
                        dtsAux.Tables(0).Columns.Remove("IdTransaccion")
                        dtsAux.Tables(0).Columns.Remove("IdProducto")
                        dtsAux.Tables(0).Columns.Remove("IdSubproducto")
                        dtsAux.Tables(0).Columns.Remove("IdPatron")
                        dtsAux.Tables(0).Columns.Remove("IdEstatusTransaccion")
                        dtsAux.Tables(0).Columns.Remove("idCuenta")
                        dtsAux.Tables(0).Columns.Remove("Historico")
                        Dim aXls As New aExcel
                        ' The sheet title is taken from the form caption.
                        aXls.Titulo = Me.Text
                        aXls.ExportDataset(dtsAux)
                    End If
                End If
            End If
        Catch ex As Exception

            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)


        End Try

    End Sub
    ''' <summary>
    ''' Hides the internal id columns in clCmp; any exception is swallowed so binding still
    ''' proceeds. Historico is not hidden here and is handled on the grid instead.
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
    ''' Builds a call like "ReporteInusualHistoricoBI  NULL, 123, NULL, NULL, 'start', 'end'". On an
    ''' exception a message is shown and Nothing is returned.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Try
            Dim sql As String = ""
            ' Each fragment carries its own trailing comma except Filtro and FechaFin. Unset
            ' arguments stay NULL.
            Dim FechaIni As String = " NULL,"
            ' Both dates are overwritten below; the NULL defaults matter only if the code before
            ' the assignments changes.
            Dim FechaFin As String = " NULL,"
            Dim idCteCta As String = " NULL, "
            Dim dsFiltroCtas As String = " NULL, "
            Dim dsFiltroClientes As String = " NULL, "
            Dim Filtro As String = " NULL "
            Dim clsSQL As New clsComplejo


            Dim dtfecha As DateTime


            ' Returns 0 when no active parameter row exists, which makes the start date equal
            ' Finicio and the window a single day.
            Dim nMesesPH As Integer = ObtienePeriodoHistorico()

            ' DateAdd clamps to the month's last day: with Finicio on 31 May and 3 months, the
            ' start becomes the last day of February.
            dtfecha = DateAdd(DateInterval.Month, nMesesPH * -1, clsVaribles.Finicio)

            FechaIni = clsSQL.ObtenFecha(dtfecha, "yyyymmdd")
            FechaIni = " '" & FechaIni & "', "

            FechaFin = clsSQL.ObtenFecha(clsVaribles.Finicio, "yyyymmdd")
            FechaFin = "'" & FechaFin & "'"
            ' The client id is inserted unquoted as the second argument, so it must be numeric
            ' text.
            idCteCta = clsVaribles.VarIdCliente & ", "

            ' Sets the period label as a side effect, so the label and the query always show the
            ' same dates.
            lblPeriodoHist.Text = " Periodo que se muestra es de " & nMesesPH.ToString & " meses, del " & dtfecha.ToShortDateString & " al " & clsVaribles.Finicio.ToShortDateString & "  "

            sql = ""
            sql += SP
            sql += dsFiltroCtas
            sql += idCteCta
            sql += dsFiltroClientes
            ' Filtro has no comma of its own, so one is added here; FechaFin, the last argument,
            ' gets none.
            sql += Filtro & ","
            sql += FechaIni
            sql += FechaFin

            fsDefineSQL = sql

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Has no error handling of its own; a failed query or a null meses value throws back into
    ''' fsDefineSQL's catch.
    ''' </summary>
    Function ObtienePeriodoHistorico() As Integer
        Dim sql As String
        Dim SQLs As New SenteciasSQL.ClassSQL
        Dim dtRow As DataRow

        ' Only active rows with the fixed parameter id count; if several match, the first row
        ' returned wins.
        sql = "select ValorNumerico meses, Descripcion, idEstatus  from ParametrosGenerales where idParametro = 250 and idEstatus = 1 "

        SQLs.fdtDataSet(sql)

        If SQLs.ds.Tables(0).Rows.Count <> 0 Then
            dtRow = SQLs.ds.Tables(0).Rows(0)
            Return CInt(dtRow.Item("meses"))
        Else
            Return 0
        End If
    End Function

    Private Sub C1TrueDBGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub

    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Try

            ' Rows whose alarm type reads RELEVANTE do not open the detail dialog.
            If C1TrueDBGrid1.Columns("TipoAlarma").Text <> "RELEVANTE" Then

                ' C1TrueDBGrid1.Row is the grid's current row index, used here to pick the
                ' matching DataTable row.
                Dim nFila As Integer = C1TrueDBGrid1.Row
                Dim dtRow As DataRow = clCmp.ds.Tables(0).Rows(nFila)
                ' Values come from the grid's current row, including hidden columns, and go into
                ' shared clsVaribles fields before the dialog opens.
                clsVaribles.ReportadoPor = C1TrueDBGrid1.Columns("ReportadoPor").Text
                clsVaribles.Nombre = C1TrueDBGrid1.Columns("NOMBRE DEL CLIENTE").Text
                clsVaribles.No_Referencia = C1TrueDBGrid1.Columns("NumeroReferencia").Text
                clsVaribles.Id_Transaccion = C1TrueDBGrid1.Columns("idtransaccion").Text
                clsVaribles.Id_Producto = C1TrueDBGrid1.Columns("IdProducto").Text
                clsVaribles.Id_SubProducto = C1TrueDBGrid1.Columns("IdSubproducto").Text
                clsVaribles.Id_Patron = C1TrueDBGrid1.Columns("IdPatron").Text
                clsVaribles.Id_EstatusTransaccion = C1TrueDBGrid1.Columns("IdEstatusTransaccion").Text

                ' ShowDialog blocks until Detalles closes, so the reload below runs only
                ' afterwards.
                Dim f1 As Detalles = New Detalles
                f1.Text = "Detalle Crédito"
                f1.ShowDialog()

                ' Reloads the grid so it shows the current data after the dialog closes.
                sbBuscar()
            End If
        Catch ex As Exception

            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub


    ''' <summary>
    ''' Raised for columns with FetchStyle set, here column 6; the cell text is compared with each
    ''' alarm name in turn.
    ''' </summary>
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle
        Dim V As String
        V = CStr(C1TrueDBGrid1(e.Row, (e.Col)))
        ' Each check is an independent If, not ElseIf, so when two blocks match the same text the
        ' later one's colors win; text that matches none keeps the default style.
        If V = "RELEVANTE" Then
            e.CellStyle.BackColor = System.Drawing.Color.White
            e.CellStyle.ForeColor = System.Drawing.Color.Black
        End If
        If V = "PREOCUPANTE" Then
            e.CellStyle.BackColor = System.Drawing.Color.White
            e.CellStyle.ForeColor = System.Drawing.Color.Black
        End If
        If V = "PATRON MONTO" Then
            e.CellStyle.BackColor = System.Drawing.Color.Red
            e.CellStyle.ForeColor = System.Drawing.Color.White
        End If
        If V = "PATRON TRANSACCIONES" Then
            e.CellStyle.BackColor = System.Drawing.Color.Blue
            e.CellStyle.ForeColor = System.Drawing.Color.White
        End If
        If V = "PATRON FECHA" Then
            e.CellStyle.BackColor = System.Drawing.Color.Yellow
            e.CellStyle.ForeColor = System.Drawing.Color.Black
        End If
        If V = "PATRON MONTO KYC" Then
            e.CellStyle.BackColor = System.Drawing.Color.BlueViolet
            e.CellStyle.ForeColor = System.Drawing.Color.White
        End If
        If V = "PATRON FUNCIONARIO" Then
            e.CellStyle.BackColor = System.Drawing.Color.Pink
            e.CellStyle.ForeColor = System.Drawing.Color.White
        End If
        If V = "PATRON GEOGRAFIA" Then
            e.CellStyle.BackColor = System.Drawing.Color.Maroon
            e.CellStyle.ForeColor = System.Drawing.Color.White
        End If
        If V = "PATRON HORA" Then
            e.CellStyle.BackColor = System.Drawing.Color.YellowGreen
            e.CellStyle.ForeColor = System.Drawing.Color.Black
        End If
        If V = "PATRON DEPOSITANTE/BENEFICIARIO" Then
            e.CellStyle.BackColor = System.Drawing.Color.Orange
            e.CellStyle.ForeColor = System.Drawing.Color.Black
        End If
        If V = "PATRON DISPERSION" Then
            e.CellStyle.BackColor = System.Drawing.Color.Turquoise
            e.CellStyle.ForeColor = System.Drawing.Color.Black
        End If
        If V = "PATRON POSICIONESCONTRARIAS" Then
            e.CellStyle.BackColor = System.Drawing.Color.Turquoise
            e.CellStyle.ForeColor = System.Drawing.Color.White
        End If
        ' Matches the same text as the block above, so POSICIONESCONTRARIAS cells end up gray on
        ' white, not turquoise.
        If V = "PATRON POSICIONESCONTRARIAS" Then
            e.CellStyle.BackColor = System.Drawing.Color.Gray
            e.CellStyle.ForeColor = System.Drawing.Color.White
        End If
        If V = "PATRON ZERO BALANCE ACCOUNT" Then
            e.CellStyle.BackColor = System.Drawing.Color.DarkBlue
            e.CellStyle.ForeColor = System.Drawing.Color.White
        End If
        If V = "PATRON MONTO HISTORICO" Then
            e.CellStyle.BackColor = System.Drawing.Color.DarkCyan
            e.CellStyle.ForeColor = System.Drawing.Color.White
        End If
        If V = "PATRON DISPOSICION INMEDIATA" Then
            e.CellStyle.BackColor = System.Drawing.Color.IndianRed
            e.CellStyle.ForeColor = System.Drawing.Color.White
        End If
        ' Restores the plain white-on-black style, the same as RELEVANTE and PREOCUPANTE.
        If V = "PATRON NUEVAS INUSUAL" Then
            e.CellStyle.BackColor = System.Drawing.Color.White
            e.CellStyle.ForeColor = System.Drawing.Color.Black
        End If
    End Sub
End Class
