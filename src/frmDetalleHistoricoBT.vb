' Lists the rows returned by the ReporteInusualHistoricoBT stored procedure for the client in
' clsVaribles.VarIdCliente. The rows cover a window of months read from the ParametrosGenerales
' table, and the user can export them or open one row's detail. On load, sbBuscar gets the call
' text from fsDefineSQL, which asks ObtienePeriodoHistorico for the month count, then fills the
' shared clCmp dataset and binds it to the grid. Exportar and the double-click handler both read
' clCmp.ds, so they rely on sbBuscar having run. FetchCellStyle colours alarm-type cells by their
' text.
Imports System.Data.SqlClient
Imports C1.Win.C1TrueDBGrid
Imports System.Data
Imports CLIENTE.SenteciasSQL
Imports System.Math

Public Class frmDetalleHistoricoBT
    ''' <summary>
    ''' Owns the dataset that sbBuscar fills and binds, that Exportar copies and that the
    ''' double-click handler reads; every query replaces its contents.
    ''' </summary>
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

    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick

        ' Dispatch is by the button's caption text, so changing a toolbar caption silently
        ' disconnects its action.
        Select Case e.Button.Text
            Case "Exportar"
                Call Exportar()
            Case "Salir"
                Me.Close()
        End Select

    End Sub

 
    Private Sub frmDetalleHistorico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call sbBuscar()
    End Sub

    ''' <summary>
    ''' Runs on load and again after each detail dialog closes, so the grid and the element count
    ''' are rebuilt from a fresh query every time.
    ''' </summary>
    Public Sub sbBuscar()
        Try

            Dim SQL As String = ""
            SQL = fsDefineSQL("ReporteInusualHistoricoBT ")


            clCmp.fdtDataSetTabla(SQL)

            Call OcultaColums()

            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")
            ' Columns 1 to 5 are hidden by position and the others by name, so reordering the
            ' procedure's result columns changes which ones disappear.
            C1TrueDBGrid1.Splits(0).DisplayColumns.Item(1).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns.Item(2).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns.Item(3).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns.Item(4).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns.Item(5).Visible = False
            ' FetchStyle on column 6 makes the grid raise FetchCellStyle for that column's cells,
            ' which is where the alarm-type colours come from.
            C1TrueDBGrid1.Splits(0).DisplayColumns.Item(6).FetchStyle = True
            C1TrueDBGrid1.Splits(0).DisplayColumns.Item(6).Style.VerticalAlignment = AlignVertEnum.Center
            C1TrueDBGrid1.Splits(0).DisplayColumns.Item("idTransaccion").Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns.Item("idCuenta").Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns.Item(0).Style.ForeColor = Color.Red
            C1TrueDBGrid1.Splits(0).DisplayColumns.Item("Historico").Style.VerticalAlignment = AlignVertEnum.Center
            C1TrueDBGrid1.Splits(0).DisplayColumns.Item("Historico").Width = 30
            C1TrueDBGrid1.Splits(0).DisplayColumns.Item("Historico").Visible = False

            C1TrueDBGrid1.Visible = True
            ' The count is of dataset rows, hidden columns included, so it matches what the
            ' procedure returned.
            Dim total As Integer = clCmp.ds.Tables(0).Rows.Count
            LblNumReg.Text = "Elementos: " & total

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Exportar()
        Try

            ' No table means no query has produced a result yet; an empty table is reported
            ' separately.
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim eResult As DialogResult : Dim Grid As DataSet
            eResult = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If eResult = Windows.Forms.DialogResult.Yes Then
                ' Exporting works on a copy so the bound dataset keeps its key columns for the
                ' grid and the double-click handler.
                Grid = clCmp.ds.Copy

                ' Removing a column name absent from the copy throws, which ends the export
                ' through the catch with only the error message shown.
                Grid.Tables(0).Columns.Remove("IdTransaccion")
                Grid.Tables(0).Columns.Remove("IdProducto")
                Grid.Tables(0).Columns.Remove("IdSubproducto")
                Grid.Tables(0).Columns.Remove("IdPatron")
                Grid.Tables(0).Columns.Remove("IdEstatusTransaccion")
                Grid.Tables(0).Columns.Remove("idCuenta")
                Grid.Tables(0).Columns.Remove("Historico")
                Dim Exc As New aExcel
                Exc.Titulo = Me.Text
                Exc.ExportDataset(Grid)


            Else
                Exit Sub
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub OcultaColums()
        Try
            ' Any exception below is discarded, so sbBuscar goes on to bind the grid whatever
            ' happens here.
            If clCmp.ds.Tables.Count = 0 Then Return

            ''''Ocultamos las columas
            clCmp.OcultarColumna("IdTransaccion")
            clCmp.OcultarColumna("IdProducto")
            clCmp.OcultarColumna("IdSubproducto")
            clCmp.OcultarColumna("IdPatron")
            clCmp.OcultarColumna("IdEstatusTransaccion")
            clCmp.OcultarColumna("idCuenta")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns the full EXEC-style text (procedure name followed by its argument list) that
    ''' clCmp.fdtDataSetTabla runs. On an exception the message is shown and the result is never
    ''' assigned, so the caller receives Nothing.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Try

            Dim Consulta As String

            Consulta = ""
            Dim Fini As String = " NULL,"
            Dim FinFin As String = " NULL,"
            Dim TipoInst As String = " NULL, "
            Dim BAnco As String = " NULL, "
            Dim SubProducto As String = " NULL, "
            Dim Patron As String = " NULL "
            Dim Doc As New clsComplejo

            Dim FInicio As Date
            ' The window ends the day before clsVaribles.Finicio and starts this many months
            ' before Finicio. With 6 months and Finicio on the first of a month, it spans the six
            ' whole months before that start. A returned 0 makes the start equal Finicio, after
            ' the end.
            Dim FinalFecha As Integer = ObtienePeriodoHistorico()

            FInicio = DateAdd(DateInterval.Month, FinalFecha * -1, clsVaribles.Finicio)

            Fini = Doc.ObtenFecha(FInicio, "yyyymmdd")
            ' Wraps the formatted date in quotes and adds the separator; FinFin below gets quotes
            ' only because it is the last argument.
            Fini = " '" & Fini & "', "
            FinFin = Doc.ObtenFecha(clsVaribles.Finicio.AddDays(-1), "yyyymmdd")
            FinFin = "'" & FinFin & "'"
            ' The client id is appended unquoted, so it goes into the call as a literal value.
            TipoInst = clsVaribles.VarIdCliente & ", "

            ' Shows the user the same window that is sent to the procedure.
            lblPeriodoHist.Text = " Periodo que se muestra es de " & FinalFecha.ToString & " meses, " & "del " & FInicio.ToShortDateString & " al " & clsVaribles.Finicio.AddDays(-1).ToShortDateString & "  "


            ' Builds the call as "ReporteInusualHistoricoBT NULL, client, NULL, NULL, 'start', 'end'"
            ' (pattern, client, account, status, start, end, the order frmHistoricoAlarmasBT sends).
            Consulta = ""
            Consulta = Consulta & SP
            Consulta = Consulta & BAnco
            Consulta = Consulta & TipoInst
            Consulta = Consulta & SubProducto
            Consulta = Consulta & Patron & ","
            Consulta = Consulta & Fini
            Consulta = Consulta & FinFin
            fsDefineSQL = Consulta


        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Reads the month count from active parameter 250 and returns 0 when no active row exists.
    ''' </summary>
    Public Function ObtienePeriodoHistorico() As Integer
        Dim Sqlstr1 As String
        Dim ds As DataSet


        Dim daUsuario As New ClassSQL

        Sqlstr1 = "select ValorNumerico meses, Descripcion, idEstatus  from ParametrosGenerales where idParametro = 250 and idEstatus = 1 "
        daUsuario.fdtDataSet(Sqlstr1)
        ' A non-zero row count is treated as True; only the first matching row is used.
        If daUsuario.ds.Tables(0).Rows.Count Then
            Dim dr0 As DataRow
            dr0 = daUsuario.ds.Tables(0).Rows(0)
            ' The meses value is converted implicitly to Integer on return.
            Return dr0("meses")
        Else
            Return 0
        End If
    End Function
    Private Sub C1TrueDBGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub
    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Try
            ' Rows whose alarm type reads "RELEVANTE" do not open a detail.
            If C1TrueDBGrid1.Columns("TipoAlarma").Text = "RELEVANTE" Then
                Exit Sub
            End If

            Dim fila As Integer
            ' Gets the grid's current row index and uses it to pick the matching dataset row.
            fila = C1TrueDBGrid1.Row
            Dim dr0 As DataRow

            dr0 = clCmp.ds.Tables(0).Rows(fila)


            ' These values are taken as text from the current grid row, including hidden key
            ' columns, and stored in shared clsVaribles fields before the modal Detalles form
            ' opens.
            clsVaribles.ReportadoPor = C1TrueDBGrid1.Columns.Item("ReportadoPor").Text
            clsVaribles.Nombre = C1TrueDBGrid1.Columns.Item("NOMBRE DEL CLIENTE").Text
            clsVaribles.No_Referencia = C1TrueDBGrid1.Columns.Item("NumeroReferencia").Text
            clsVaribles.Id_Transaccion = C1TrueDBGrid1.Columns.Item("idtransaccion").Text
            clsVaribles.Id_Producto = C1TrueDBGrid1.Columns.Item("IdProducto").Text
            clsVaribles.Id_SubProducto = C1TrueDBGrid1.Columns.Item("IdSubproducto").Text
            clsVaribles.Id_Patron = C1TrueDBGrid1.Columns.Item("IdPatron").Text
            clsVaribles.Id_EstatusTransaccion = C1TrueDBGrid1.Columns.Item("IdEstatusTransaccion").Text

            Dim obj As New Detalles
            obj.Text = "Detalle Crédito"
            ' ShowDialog blocks until the detail closes; Dispose then releases the form, and
            ' sbBuscar reloads the grid.
            obj.ShowDialog()
            obj.Dispose()
            Call sbBuscar()

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle
        ' Reads the cell's displayed value; CStr turns an empty cell into an empty string, which
        ' matches none of the tests below.
        Dim Encabezado As String = CStr(C1TrueDBGrid1.Item(e.Row, e.Col))

        ' Each test is independent, so when several match the same text the last assignment
        ' decides the colours.
        If Encabezado = "RELEVANTE" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If
        If Encabezado = "PREOCUPANTE" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If
        If Encabezado = "PATRON MONTO" Then
            e.CellStyle.BackColor = Color.Red
            e.CellStyle.ForeColor = Color.White
        End If
        If Encabezado = "PATRON TRANSACCIONES" Then
            e.CellStyle.BackColor = Color.Blue
            e.CellStyle.ForeColor = Color.White
        End If
        If Encabezado = "PATRON FECHA" Then
            e.CellStyle.BackColor = Color.Yellow
            e.CellStyle.ForeColor = Color.Black
        End If
        If Encabezado = "PATRON MONTO KYC" Then
            e.CellStyle.BackColor = Color.BlueViolet
            e.CellStyle.ForeColor = Color.White
        End If
        If Encabezado = "PATRON FUNCIONARIO" Then
            e.CellStyle.BackColor = Color.Pink
            e.CellStyle.ForeColor = Color.White

        End If
        If Encabezado = "PATRON GEOGRAFIA" Then
            e.CellStyle.BackColor = Color.Maroon
            e.CellStyle.ForeColor = Color.White

        End If
        If Encabezado = "PATRON HORA" Then
            e.CellStyle.BackColor = Color.YellowGreen
            e.CellStyle.ForeColor = Color.Black

        End If
        ' Compares the first 19 characters, so any text starting with ALARMADA POR PATRON, such as
        ' one followed by a pattern name, turns orange; shorter text just fails to match.
        If Mid(Encabezado, 1, 19) = "ALARMADA POR PATRON" Then
            e.CellStyle.BackColor = Color.Orange
            e.CellStyle.ForeColor = Color.Black

        End If
        If Encabezado = "PATRON DISPERSION" Then
            e.CellStyle.BackColor = Color.Turquoise
            e.CellStyle.ForeColor = Color.Black

        End If
        If Encabezado = "PATRON POSICIONESCONTRARIAS" Then
            e.CellStyle.BackColor = Color.Turquoise
            e.CellStyle.ForeColor = Color.White

        End If
        ' This repeats the previous test, so POSICIONESCONTRARIAS cells end up gray with white
        ' text.
        If Encabezado = "PATRON POSICIONESCONTRARIAS" Then
            e.CellStyle.BackColor = Color.Gray
            e.CellStyle.ForeColor = Color.White

        End If
        If Encabezado = "PATRON ZERO BALANCE ACCOUNT" Then
            e.CellStyle.BackColor = Color.DarkBlue
            e.CellStyle.ForeColor = Color.White

        End If

        If Encabezado = "PATRON MONTO HISTORICO" Then
            e.CellStyle.BackColor = Color.DarkCyan
            e.CellStyle.ForeColor = Color.White

        End If
        If Encabezado = "PATRON DISPOSICION INMEDIATA" Then
            e.CellStyle.BackColor = Color.IndianRed
            e.CellStyle.ForeColor = Color.White

        End If
        ' Resets these cells to plain black on white, the same look as RELEVANTE and PREOCUPANTE.
        If Encabezado = "PATRON NUEVAS INUSUAL" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black

        End If

    End Sub

End Class
