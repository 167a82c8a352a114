' Shows a grid of historical transactions for the client id held in clsVaribles, over a window of
' months read from a ParametrosGenerales row and ending at clsVaribles.Finicio. On load, sbBuscar
' asks fsDefineSQL for a stored-procedure call, fills the clCmp dataset, then binds and styles the
' grid, and FetchCellStyle colors column 6 by its text. Exportar sends a copy of that dataset,
' without its ID columns, to Excel through aExcel. Double-clicking a row copies its keys into
' clsVaribles, opens Detalles modally and then reruns sbBuscar, so the grid shows whatever that
' dialog changed.
Imports System.Drawing
Imports System.Data.SqlClient
Imports AdoDB
Imports Microsoft.Office.Interop
Imports CLIENTE.SenteciasSQL
Public Class frmDetalleHistoricoDIV
    ''' <summary>
    ''' Holds the result set in its ds property; sbBuscar refills it, and Exportar and the
    ''' double-click handler read table 0 of it, so both depend on a search having run.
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

    ''' <summary>
    ''' Dispatches on the button caption, so changing a toolbar button's text in the designer
    ''' disconnects it from its action.
    ''' </summary>
    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick
        Select Case e.Button.Text
            Case "Exportar"
                Me.Exportar()
            Case "Salir"
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Runs the search once as the form opens, using the period and client already held in
    ''' clsVaribles.
    ''' </summary>
    Private Sub frmDetalleHistorico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sbBuscar()

    End Sub

    ''' <summary>
    ''' Builds the query, loads it into clCmp.ds and binds the grid. Any failure is shown in a
    ''' message, and the grid, hidden by the designer, becomes visible only if every step succeeds.
    ''' </summary>
    Sub sbBuscar()
        Try

            Dim strSQL As String = ""
            ' fsDefineSQL appends the quoted dates and the remaining arguments directly after this
            ' procedure name.
            strSQL = fsDefineSQL("ReporteInusualHistoricoDIV ")
            clCmp.fdtDataSetTabla(strSQL)
            ' Hides the ID columns at the dataset level before binding; any error there is
            ' swallowed, so the grid still binds.
            Call OcultaColums()
            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")
            ' Columns 1 to 5 are hidden by position, so these lines rely on the procedure
            ' returning its columns in a fixed order; a change in that order would hide different
            ' data.
            C1TrueDBGrid1.Splits(0).DisplayColumns(1).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(2).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(3).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(4).Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(5).Visible = False
            C1TrueDBGrid1.Columns(11).NumberFormat = "Currency"
            ' Turning on FetchStyle for column 6 alone is what makes C1TrueDBGrid1_FetchCellStyle
            ' run, and only for that column's cells.
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).FetchStyle = True
            C1TrueDBGrid1.Splits(0).DisplayColumns(6).Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            C1TrueDBGrid1.Splits(0).DisplayColumns("idTransaccion").Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns("idCuenta").Visible = False
            C1TrueDBGrid1.Splits(0).DisplayColumns(0).Style.ForeColor = Color.Red
            C1TrueDBGrid1.Splits(0).DisplayColumns("Historico").Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
            C1TrueDBGrid1.Splits(0).DisplayColumns("Historico").Width = 30
            C1TrueDBGrid1.Splits(0).DisplayColumns("Historico").Visible = False
            C1TrueDBGrid1.Visible = True
            Dim num_reg As Integer = clCmp.ds.Tables(0).Rows.Count
            LblNumReg.Text = "Elementos: " + CType(num_reg, String)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Exportar()
        Try
            ' Tables.Count is zero when no search has filled the dataset; the next check separates
            ' that case from a search that returned no rows.
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If clCmp.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim d As New DialogResult
                    d = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If d = Windows.Forms.DialogResult.Yes Then
                        ' Works on a copy, so removing the ID columns for the spreadsheet leaves
                        ' the bound dataset and the grid untouched; Remove throws if a column name
                        ' is absent, and the Catch below reports it.
                        Dim ds As DataSet = clCmp.ds.Copy
                        ds.Tables(0).Columns.Remove("IdTransaccion")
                        ds.Tables(0).Columns.Remove("IdProducto")
                        ds.Tables(0).Columns.Remove("IdSubproducto")
                        ds.Tables(0).Columns.Remove("IdPatron")
                        ds.Tables(0).Columns.Remove("IdEstatusTransaccion")
                        ds.Tables(0).Columns.Remove("idCuenta")
                        ds.Tables(0).Columns.Remove("Historico")

                        ' The form caption becomes the spreadsheet title.
                        Dim oExcel As New aExcel
                        oExcel.Titulo = Me.Text
                        oExcel.ExportDataset(ds)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OcultaColums()
        Try
            If Not clCmp.ds.Tables.Count = 0 Then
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
    ''' Returns the text of a call shaped like ReporteInusualHistoricoDIV '&lt;start&gt;',
    ''' '&lt;end&gt;', &lt;client id&gt;, NULL, NULL, NULL. Account, pattern and status are always
    ''' passed as NULL. Only the client and the two dates vary, coming from clsVaribles and the
    ''' months parameter. It also writes the period label, so calling it changes the form.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Try
            Dim sN As String = ""
            sN = ""
            Dim TFIni As String = " NULL,"
            Dim TFFin As String = " NULL,"
            Dim TIDCte As String = " NULL, "
            Dim TIDCta As String = " NULL, "
            Dim TPatron As String = " NULL, "
            Dim TEstatus As String = " NULL "
            ' A local clsComplejo used only to format dates; it is separate from the form's clCmp,
            ' so the loaded dataset is not touched here.
            Dim clCmp As New clsComplejo
            Dim dPeriodo As Date
            Dim nPeriodos As Integer
            nPeriodos = ObtienePeriodoHistorico()
            ' Subtracts the configured months from Finicio: with 6 months the window starts six
            ' months before Finicio and ends on it, and with 0 the start and end are the same
            ' date.
            dPeriodo = DateAdd(DateInterval.Month, nPeriodos * -1, clsVaribles.Finicio)

            TFIni = clCmp.ObtenFecha(dPeriodo, "yyyymmdd")
            ' Wraps each date in single quotes and adds the comma that separates it from the next
            ' argument; the client id is appended unquoted, as a number.
            TFIni = " '" & TFIni & "', "
            TFFin = clCmp.ObtenFecha(clsVaribles.Finicio, "yyyymmdd")
            TFFin = "'" & TFFin & "', "
            TIDCte = clsVaribles.VarIdCliente & ", "
            Me.lblPeriodoHist.Text = " Periodo que se muestra es de " + nPeriodos.ToString + " meses, del " & dPeriodo.ToShortDateString + " al " + clsVaribles.Finicio.ToShortDateString + "  "

            sN = ""
            sN += SP
            sN += TFIni
            sN += TFFin
            sN += TIDCte
            sN += TIDCta
            sN += TPatron
            sN += TEstatus

            Return sN

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Reads the month count from the active ParametrosGenerales row with idParametro 250 and
    ''' returns 0 when no active row exists. CInt throws if ValorNumerico is null, and fsDefineSQL's
    ''' handler then shows that error.
    ''' </summary>
    Public Function ObtienePeriodoHistorico() As Integer
        Dim strSql As String
        Dim oReader As CLIENTE.SenteciasSQL.ClassSQL = New SenteciasSQL.ClassSQL
        strSql = "select ValorNumerico meses, Descripcion, idEstatus " & _
                " from ParametrosGenerales where idParametro = 250 and idEstatus = 1 "
        oReader.fdtDataSet(strSql)
        If oReader.ds.Tables(0).Rows.Count = 0 Then
            Return 0
        Else
            Dim row As DataRow
            row = oReader.ds.Tables(0).Rows(0)
            Return CInt(row("meses"))
        End If
    End Function

    Private Sub C1TrueDBGrid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub
    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Try
            ' Rows whose first column reads RELEVANTE do not open the detail dialog.
            If Not C1TrueDBGrid1.Columns(0).Text = "RELEVANTE" Then
                Dim Row As Integer = C1TrueDBGrid1.Row
                Dim dRow As DataRow

                dRow = clCmp.ds.Tables(0).Rows(Row)

                ' Values are read from the grid's current row by column caption and passed to
                ' Detalles through shared clsVaribles fields, so these names must match the
                ' columns the procedure returns, including the hidden ones.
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
                ' Disposes the dialog once it closes, then requeries so that edits made there
                ' appear in the grid.
                frmDetalles.Dispose()
                Me.sbBuscar()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Styles each cell by its exact text, and text that matches none of the checks keeps the
    ''' column's default style. Every check runs, so when two checks match the same text the later
    ''' one wins, as for PATRON POSICIONESCONTRARIAS, which ends up gray with white text.
    ''' </summary>
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle
        Dim Text As String
        Text = Me.C1TrueDBGrid1.Item(e.Row, e.Col)

        ' RELEVANTE, PREOCUPANTE and PATRON NUEVAS INUSUAL all get the same white background with
        ' black text.
        If Text = "RELEVANTE" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If
        If Text = "PREOCUPANTE" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black
        End If
        If Text = "PATRON MONTO" Then
            e.CellStyle.BackColor = Color.Red
            e.CellStyle.ForeColor = Color.White
        End If
        If Text = "PATRON TRANSACCIONES" Then
            e.CellStyle.BackColor = Color.Blue
            e.CellStyle.ForeColor = Color.White
        End If
        If Text = "PATRON FECHA" Then
            e.CellStyle.BackColor = Color.Yellow
            e.CellStyle.ForeColor = Color.Black

        End If
        If Text = "PATRON MONTO KYC" Then
            e.CellStyle.BackColor = Color.BlueViolet
            e.CellStyle.ForeColor = Color.White
        End If
        If Text = "PATRON FUNCIONARIO" Then
            e.CellStyle.BackColor = Color.Pink
            e.CellStyle.ForeColor = Color.White
        End If
        If Text = "PATRON GEOGRAFIA" Then
            e.CellStyle.BackColor = Color.Maroon
            e.CellStyle.ForeColor = Color.White
        End If
        If Text = "PATRON HORA" Then
            e.CellStyle.BackColor = Color.YellowGreen
            e.CellStyle.ForeColor = Color.Black
        End If
        If Text = "PATRON DEPOSITANTE/BENEFICIARIO" Then
            e.CellStyle.BackColor = Color.Orange
            e.CellStyle.ForeColor = Color.Black
        End If
        If Text = "PATRON DISPERSION" Then
            e.CellStyle.BackColor = Color.Turquoise
            e.CellStyle.ForeColor = Color.Black
        End If
        If Text = "PATRON POSICIONESCONTRARIAS" Then
            e.CellStyle.BackColor = Color.Turquoise
            e.CellStyle.ForeColor = Color.White
        End If
        If Text = "PATRON POSICIONESCONTRARIAS" Then
            e.CellStyle.BackColor = Color.Gray
            e.CellStyle.ForeColor = Color.White
        End If
        If Text = "PATRON ZERO BALANCE ACCOUNT" Then
            e.CellStyle.BackColor = Color.DarkBlue
            e.CellStyle.ForeColor = Color.White
        End If
        If Text = "PATRON MONTO HISTORICO" Then
            e.CellStyle.BackColor = Color.DarkCyan
            e.CellStyle.ForeColor = Color.White
        End If
        If Text = "PATRON DISPOSICION INMEDIATA" Then
            e.CellStyle.BackColor = Color.IndianRed
            e.CellStyle.ForeColor = Color.White
        End If
        If Text = "PATRON NUEVAS INUSUAL" Then
            e.CellStyle.BackColor = Color.White
            e.CellStyle.ForeColor = Color.Black

        End If
    End Sub
End Class
