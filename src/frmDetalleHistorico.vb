' Loads, when the form opens, a historical report of unusual transactions for the client held in
' the shared clsVaribles fields, shows it in a grid with key columns hidden, and colours pattern
' cells. fsDefineSQL builds the stored procedure call from a month count read from
' ParametrosGenerales and the period start date in clsVaribles; sbBuscar runs it into clCmp.ds,
' which Exportar and the double-click handler then read. Double-clicking a row copies its
' identifiers into clsVaribles, opens Detalles modally and reruns the query when the dialog
' closes. Exportar copies the dataset, drops the identifier columns and hands the copy to aExcel.
Imports CLIENTE.SenteciasSQL
Imports C1.Win.C1TrueDBGrid

Public Class frmDetalleHistorico
    ''' <summary>
    ''' clCmp owns the dataset ds that the grid is bound to and that the export, the row count and
    ''' the double-click handler all read.
    ''' </summary>
    Dim clCmp As New clsComplejo
    Dim Patron As New clsComplejo
    Dim Periodo As New clsComplejo
    Dim Cliente As New clsComplejo
    Dim Estatus As New clsComplejo
    Dim Cuenta As New clsComplejo
    Dim clsVar As New clsVaribles
    Dim BanCliente, BanCuenta, BanPatron, BanStatus As Boolean

    ''' <summary>
    ''' Buttons are told apart by their caption text, so changing a button's Text stops its action
    ''' from running.
    ''' </summary>
    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick
        Select Case e.Button.Text
            Case "Exportar"
                Exportar()
            Case "Salir"
                Me.Close()
        End Select
    End Sub

    Private Sub frmDetalleHistorico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call sbBuscar()
    End Sub

    Public Sub sbBuscar()
        Try
            Dim sCmd As String = ""

            sCmd = fsDefineSQL("ReporteInusualHistorico ")
            ' Fills clCmp.ds with a table named "Tabla", the name the grid binds to two lines
            ' below.
            clCmp.fdtDataSetTabla(sCmd)
            OcultaColums()
            Me.C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")

            ' Columns 1 to 5 are hidden and columns 14, 27 and 28 get currency format by position,
            ' so these lines depend on the column order of the procedure's result set; if that
            ' order changes, the wrong columns are hidden or formatted.
            Me.C1TrueDBGrid1.Splits.Item(0).DisplayColumns.Item(1).Visible = False
            Me.C1TrueDBGrid1.Splits.Item(0).DisplayColumns.Item(2).Visible = False
            Me.C1TrueDBGrid1.Splits.Item(0).DisplayColumns.Item(3).Visible = False
            Me.C1TrueDBGrid1.Splits.Item(0).DisplayColumns.Item(4).Visible = False
            Me.C1TrueDBGrid1.Splits.Item(0).DisplayColumns.Item(5).Visible = False
            Me.C1TrueDBGrid1.Columns.Item(14).NumberFormat = "Currency"
            Me.C1TrueDBGrid1.Columns.Item(27).NumberFormat = "Currency"
            Me.C1TrueDBGrid1.Columns.Item(28).NumberFormat = "Currency"
            ' FetchStyle makes the grid raise FetchCellStyle for column 6's cells, which is where
            ' the pattern names get their colours.
            Me.C1TrueDBGrid1.Splits.Item(0).DisplayColumns.Item(6).FetchStyle = True
            Me.C1TrueDBGrid1.Splits.Item(0).DisplayColumns.Item(6).Style.VerticalAlignment = AlignVertEnum.Center

            ' These lookups go by name, so they keep working if the positions change, but they
            ' throw if a name is missing, and the catch below then reports the error.
            Me.C1TrueDBGrid1.Splits.Item(0).DisplayColumns.Item("idTransaccion").Visible = False
            Me.C1TrueDBGrid1.Splits.Item(0).DisplayColumns.Item("idCuenta").Visible = False
            Me.C1TrueDBGrid1.Splits.Item(0).DisplayColumns.Item(0).Style.ForeColor = Color.Red
            Me.C1TrueDBGrid1.Splits.Item(0).DisplayColumns.Item("Historico").Style.VerticalAlignment = AlignVertEnum.Center
            Me.C1TrueDBGrid1.Splits.Item(0).DisplayColumns.Item("Historico").Width = 30
            Me.C1TrueDBGrid1.Splits.Item(0).DisplayColumns.Item("Historico").Visible = False
            ' The grid starts hidden and is shown only here, so any error above leaves it hidden
            ' and is reported by the handler below.
            Me.C1TrueDBGrid1.Visible = True

            ' Counts the same table the grid is bound to.
            Dim ContReg As Integer = clCmp.ds.Tables(0).Rows.Count
            Me.LblNumReg.Text = "Elementos: " & ContReg
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Exportar()
        Try
            ' A dataset with no tables means no query has filled it yet, for example when sbBuscar
            ' failed before fdtDataSetTabla returned.
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                If clCmp.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            Dim Result As DialogResult = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Result = DialogResult.Yes Then
                Dim darExp As DataSet
                ' Copy gives the export its own tables, so the column removals below leave the
                ' bound grid unchanged.
                darExp = clCmp.ds.Copy

                'eliando columnas sobrantr
                darExp.Tables(0).Columns.Remove("IdTransaccion")
                ' Removing a column that does not exist throws; the handler shows the message and
                ' nothing is exported.
                darExp.Tables(0).Columns.Remove("IdProducto")
                darExp.Tables(0).Columns.Remove("IdSubproducto")
                darExp.Tables(0).Columns.Remove("IdPatron")
                darExp.Tables(0).Columns.Remove("IdEstatusTransaccion")
                darExp.Tables(0).Columns.Remove("idCuenta")
                darExp.Tables(0).Columns.Remove("Historico")

                Dim Excel As New aExcel
                Excel.Titulo = Me.Text
                Excel.ExportDataset(darExp)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Any error here is swallowed, so a failed hide does not stop the search.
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
    ''' Produces text of the form ReporteInusualHistorico '&lt;start&gt;', '&lt;end&gt;',
    ''' &lt;client&gt;,  NULL,  NULL,  NULL. Account, pattern and user are always sent as NULL, and
    ''' the client id is inserted without quotes.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Try
            Dim sCmd As String = ""
            Dim FechaINICIO As String = " NULL,"
            Dim FechaFIN As String = " NULL,"
            Dim Cliente As String = " NULL, "
            Dim Cuenta As String = " NULL, "
            Dim Patron As String = " NULL, "
            Dim Usuario As String = " NULL "
            Dim clHis As New clsComplejo
            Dim FInicio As Date
            Dim mes As Integer = ObtienePeriodoHistorico()
            ' Goes back mes months from the period start. For example, with 6 months the range
            ' covers the six months before Finicio and ends the day before it. If the parameter is
            ' missing, mes is 0 and the start date falls one day after the end date.
            FInicio = DateAdd(DateInterval.Month, mes * -1, clsVaribles.Finicio)

            FechaINICIO = clHis.ObtenFecha(FInicio, "yyyymmdd")
            FechaINICIO = " '" & FechaINICIO & "', "
            FechaFIN = clHis.ObtenFecha(clsVaribles.Finicio.AddDays(-1), "yyyymmdd")
            FechaFIN = "'" & FechaFIN & "', "
            Cliente = clsVaribles.VarIdCliente & ", "
            ' The label shows the same range that is sent to the procedure.
            lblPeriodoHist.Text = " Periodo que se muestra es de " & mes.ToString & " meses, del " & FInicio.ToShortDateString() & " al " & clsVaribles.Finicio.AddDays(-1).ToShortDateString & "  "
            sCmd = ""
            sCmd = sCmd & SP
            sCmd = sCmd & FechaINICIO
            sCmd = sCmd & FechaFIN
            sCmd = sCmd & Cliente
            sCmd = sCmd & Cuenta
            sCmd = sCmd & Patron
            sCmd = sCmd & Usuario

            Return sCmd
        Catch ex As Exception
            ' On error the function returns Nothing after showing the message, and sbBuscar
            ' carries on with that value.
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
    End Function

    Public Function ObtienePeriodoHistorico() As Integer
        Dim Sql As String
        Dim SQL2 As New ClassSQL

        ' Reads the month count from parameter 250, and only while that parameter is active
        ' (idEstatus = 1).
        Sql = "select ValorNumerico meses, Descripcion, idEstatus  from ParametrosGenerales where idParametro = 250 and idEstatus = 1 "

        SQL2.fdtDataSet(Sql)

        ' Only the first matching row is used; when no row matches, 0 is returned and the period
        ' collapses as described in fsDefineSQL.
        If SQL2.ds.Tables(0).Rows.Count <> 0 Then
            Dim registro As DataRow
            registro = SQL2.ds.Tables(0).Rows(0)
            Return CInt(registro.Item("meses"))
        Else
            Return 0
        End If
    End Function

    Private Sub C1TrueDBGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub

    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Try
            ' Reads column 0 of the current row; rows marked "RELEVANTE" do not open the detail
            ' form.
            If Me.C1TrueDBGrid1.Columns(0).Text <> "RELEVANTE" Then

                Dim FilaActual As Integer = Me.C1TrueDBGrid1.Row
                Dim registro As DataRow

                registro = clCmp.ds.Tables(0).Rows(FilaActual)

                ' The detail form gets the selected row's values only through these shared
                ' clsVaribles fields, so they must be set before ShowDialog.
                clsVaribles.ReportadoPor = Me.C1TrueDBGrid1.Columns.Item("ReportadoPor").Text
                clsVaribles.Nombre = Me.C1TrueDBGrid1.Columns.Item("NOMBRE DEL CLIENTE").Text
                clsVaribles.No_Referencia = Me.C1TrueDBGrid1.Columns.Item("NumeroReferencia").Text
                clsVaribles.Id_Transaccion = Me.C1TrueDBGrid1.Columns.Item("idtransaccion").Text
                clsVaribles.Id_Producto = Me.C1TrueDBGrid1.Columns.Item("IdProducto").Text
                clsVaribles.Id_SubProducto = Me.C1TrueDBGrid1.Columns.Item("IdSubproducto").Text
                clsVaribles.Id_Patron = Me.C1TrueDBGrid1.Columns.Item("IdPatron").Text
                clsVaribles.Id_EstatusTransaccion = Me.C1TrueDBGrid1.Columns.Item("IdEstatusTransaccion").Text

                Dim f As New Detalles
                f.Text = "Detalle Crédito"
                f.ShowDialog()
                f.Dispose()
                ' Runs after the modal dialog closes. It reruns the whole query, which also reads
                ' the month parameter again and rebinds the grid and the row count.
                sbBuscar()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle
        ' The event is raised only for columns with FetchStyle set, which is column 6 above.
        ' Values that match none of the exact texts below keep the default style, and since the
        ' texts differ, at most one branch applies.
        Dim valor As String = CStr(C1TrueDBGrid1(e.Row, e.Col))

        If valor = "PATRON FECHA" Then
            e.CellStyle.BackColor = Color.Yellow
            e.CellStyle.ForeColor = Color.Black
        End If

        If valor = "PATRON MONTO" Then
            e.CellStyle.BackColor = Color.Red
            e.CellStyle.ForeColor = Color.White
        End If

        If valor = "PATRON PAGO ANTICIPADO" Then
            e.CellStyle.BackColor = Color.DarkGreen
            e.CellStyle.ForeColor = Color.White
        End If

        If valor = "PATRON TRANSACCIONES" Then
            e.CellStyle.BackColor = Color.Blue
            e.CellStyle.ForeColor = Color.White
        End If
        If valor = "PATRON LIQUIDACION CREDITO" Then
            e.CellStyle.BackColor = Color.SkyBlue
            e.CellStyle.ForeColor = Color.Black
        End If
    End Sub
End Class
