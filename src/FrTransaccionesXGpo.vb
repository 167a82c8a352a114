''' <summary>
''' Runs a transaction report: it gathers filter choices from combos and date pickers, turns them
''' into a stored-procedure call for the chosen product, and shows the rows in a grouped grid.
''' BTConsultar's handler picks one of two procedures per product and passes a style code to
''' GridStyle, which hides columns by position. The statement it runs is kept in
''' clsVaribles.strSQLGlobal so that BTExportar_Click can run it again for export. The other combo
''' handlers load their lists when opened, and the account list depends on a client being selected
''' first. ArmaQuery and ArmaQueryTodos build ad-hoc UNION SQL across every active product table.
''' </summary>
Public Class FrTransaccionesXGpo
    Dim VarSQL As String

    ''' <summary>
    ''' Order of work: check that a product is chosen, build both argument lists, pick the
    ''' procedure, bind the grid, style it, store the statement, then write the audit entry. Any
    ''' exception skips the remaining steps, including the audit.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTConsultar.Click
        Dim strSQL As String
        Dim strSQL2 As String
        Dim objDatos As clsComplejo

        Try
            objDatos = New clsComplejo
            ' The Select Case below works from the product text, so a report cannot be built until
            ' a product is chosen.
            If CMBProducto.SelectedIndex = -1 Then
                MsgBox("Es Necesario Seleccionar un Producto")
                Exit Sub
            End If
            ' Positional arguments for the full procedures, in this order: client, account,
            ' status, alarm type, start date, end date, amount, person type, instrument (nine in
            ' all). An empty filter becomes the literal text NULL, so the argument count and order
            ' stay fixed.
            Dim lstFiltros As New List(Of String)
            Dim iFiltro As Integer = 0
            ' These four filters check the visible text rather than SelectedIndex to decide
            ' whether a selected value is sent.
            If Not cmbCliente.Text = "" Then
                lstFiltros.Add(cmbCliente.SelectedValue.ToString)
            Else
                lstFiltros.Add("NULL")
            End If
            If Not cmbCuenta.Text = "" Then
                lstFiltros.Add(cmbCuenta.SelectedValue.ToString)
            Else
                lstFiltros.Add("NULL")
            End If
            If Not CMBEstatus.Text = "" Then
                lstFiltros.Add(CMBEstatus.SelectedValue.ToString)
            Else
                lstFiltros.Add("NULL")
            End If
            If Not CMBTipoAlarma.Text = "" Then
                lstFiltros.Add(CMBTipoAlarma.SelectedValue.ToString)
            Else
                lstFiltros.Add("NULL")
            End If

            ' The dates are sent as quoted text literals, so the procedure receives strings in
            ' year/month/day order.
            lstFiltros.Add("'" & dtpFechaInicio.Value.ToString("yyyy/MM/dd") & "'")
            lstFiltros.Add("'" & dtpFechaFin.Value.ToString("yyyy/MM/dd") & "'")
            ' These three combos are reset to -1 on load and on clear, so -1 means "no filter" and
            ' sends NULL.
            If Not cmbMontos.SelectedIndex = -1 Then lstFiltros.Add(cmbMontos.SelectedValue.ToString()) Else lstFiltros.Add("NULL")
            If Not cmbTipoPersona.SelectedIndex = -1 Then lstFiltros.Add(cmbTipoPersona.SelectedValue.ToString()) Else lstFiltros.Add("NULL")
            If Not cmbInsMone.SelectedIndex = -1 Then lstFiltros.Add(cmbInsMone.SelectedValue.ToString()) Else lstFiltros.Add("NULL")


            ' A shorter argument list for the client/account procedures. It has no status or
            ' alarm-type slots: client, account, start, end, amount, person type, instrument
            ' (seven arguments).
            Dim lstFiltros2 As New List(Of String)
            lstFiltros2.Clear()

            ' If there is no selected value, the literal NULL is used in its place. Client and
            ' account here test SelectedValue, while the first list tests Text.
            lstFiltros2.Add(IIf(cmbCliente.SelectedValue <> Nothing, cmbCliente.SelectedValue, "NULL"))
            lstFiltros2.Add(IIf(cmbCuenta.SelectedValue <> Nothing, cmbCuenta.SelectedValue, "NULL"))
            lstFiltros2.Add("'" & dtpFechaInicio.Value.ToString("yyyy/MM/dd") & "'")
            lstFiltros2.Add("'" & dtpFechaFin.Value.ToString("yyyy/MM/dd") & "'")
            If Not cmbMontos.SelectedIndex = -1 Then lstFiltros2.Add(cmbMontos.SelectedValue.ToString()) Else lstFiltros2.Add("NULL")
            If Not cmbTipoPersona.SelectedIndex = -1 Then lstFiltros2.Add(cmbTipoPersona.SelectedValue.ToString()) Else lstFiltros2.Add("NULL")
            If Not cmbInsMone.SelectedIndex = -1 Then lstFiltros2.Add(cmbInsMone.SelectedValue.ToString()) Else lstFiltros2.Add("NULL")


            ' Each product has two procedures. The ClienteCta one, fed by lstFiltros2, is used
            ' when neither alarm type nor status is set; otherwise the full one, fed by
            ' lstFiltros, is used. iFiltro is odd for the first and even for the second. Example:
            ' DIVISAS with a status gives sp_ReportTransaccionesDIVISAS with nine arguments and
            ' iFiltro 10.
            Select Case CMBProducto.Text

                Case "CREDITO"
                    If CMBTipoAlarma.Text = "" And CMBEstatus.Text = "" Then
                        strSQL = "sp_ReportTransaccionesClienteCtaCDTO "
                        strSQL += String.Join(",", lstFiltros2.ToArray())
                        iFiltro = 1
                    Else
                        strSQL = "sp_ReportTransaccionesCDTO "
                        strSQL += String.Join(",", lstFiltros.ToArray())
                        iFiltro = 2
                    End If
                Case "BANCA INTERNACIONAL"
                    If CMBTipoAlarma.Text = "" And CMBEstatus.Text = "" Then
                        strSQL = "sp_ReportTransaccionesClienteCtaBI "
                        strSQL += String.Join(",", lstFiltros2.ToArray())
                        iFiltro = 3
                    Else
                        strSQL = "sp_ReportTransaccionesBI "
                        strSQL += String.Join(",", lstFiltros.ToArray())
                        iFiltro = 4
                    End If
                Case "MERCADO DE DINERO"
                    If CMBTipoAlarma.Text = "" And CMBEstatus.Text = "" Then
                        strSQL = "sp_ReportTransaccionesClienteCtaMCapitales "
                        strSQL += String.Join(",", lstFiltros2.ToArray())
                        iFiltro = 5
                    Else
                        strSQL = "sp_ReportTransaccionesMCAPITALES "
                        strSQL += String.Join(",", lstFiltros.ToArray())
                        iFiltro = 6
                    End If
                Case "BANCA TRADICIONAL"
                    If CMBTipoAlarma.Text = "" And CMBEstatus.Text = "" Then
                        strSQL = "sp_ReportTransaccionesClienteCtaBT "
                        strSQL += String.Join(",", lstFiltros2.ToArray())
                        iFiltro = 7
                    Else
                        strSQL = "sp_ReportTransaccionesBT "
                        strSQL += String.Join(",", lstFiltros.ToArray())
                        iFiltro = 8
                    End If
                Case "DIVISAS"
                    If CMBTipoAlarma.Text = "" And CMBEstatus.Text = "" Then
                        strSQL = "sp_ReportTransaccionesClienteCtaDivisa "
                        strSQL += String.Join(",", lstFiltros2.ToArray())
                        iFiltro = 9
                    Else
                        strSQL = "sp_ReportTransaccionesDIVISAS "
                        strSQL += String.Join(",", lstFiltros.ToArray())
                        iFiltro = 10
                    End If
                ' Unknown product text leaves without querying, so the grid keeps whatever it
                ' showed before.
                Case Else
                    Exit Sub
            End Select

            objDatos = New clsComplejo
            ' The result is read back from objDatos.ds under the table name "Tabla" when the grid
            ' is bound next.
            objDatos.fdtDataSetTabla(strSQL)

            'Se le asigna DataSource al grid, se toma la tabla 0 que llena el método fdtdataset
            GrdPrincipal.SetDataBinding(objDatos.ds, "Tabla", False)

            ' GridStyle hides columns by index, so it must run after the binding has created them.
            ' The autosize afterwards then measures the final layout.
            Call GridStyle(iFiltro)
            Call objDatos.ColsGridAutosize(GrdPrincipal)
            ' RowCount is read right after binding, so the label shows the number of rows returned
            ' by this query.
            lblResultados.Text = "Resultados: " & GrdPrincipal.RowCount
            ' Kept so that the export handler runs exactly this statement again, with its filters
            ' and procedure.
            clsVaribles.strSQLGlobal = strSQL

            GrdPrincipal.Visible = True
            ' Turns on group-by view, with column index 2 left visible while it is used for
            ' grouping.
            GrdPrincipal.Columns(2).GroupInfo.ColumnVisible = True
            GrdPrincipal.DataView = C1.Win.C1TrueDBGrid.DataViewEnum.GroupBy
            Dim LcMyUtils As ClassMyUtils
            LcMyUtils = New ClassMyUtils

            Dim strQueryLog As String
            ' The audit text lists only the filters that were filled in. The client is logged by
            ' its selected value and the account by its display text.
            strQueryLog = "Reporte de transacciones, Periodo del " & dtpFechaInicio.Value.Date & " al " & dtpFechaFin.Value.Date
            If CMBTipoAlarma.Text <> "" Then
                strQueryLog = strQueryLog & ", Operación Detectada:" & CMBTipoAlarma.Text
            End If

            If CMBEstatus.Text <> "" Then
                strQueryLog = strQueryLog & ", Estatus:" & CMBEstatus.Text
            End If

            If CMBProducto.Text <> "" Then
                strQueryLog = strQueryLog & ", Producto:" & CMBProducto.Text
            End If

            If cmbCliente.Text <> "" Then
                strQueryLog = strQueryLog & ", IdCliente:" & cmbCliente.SelectedValue
            End If

            If cmbCuenta.Text <> "" Then
                strQueryLog = strQueryLog & ", NoCuenta:" & cmbCuenta.Text
            End If

            ' Reached only if the query and the grid setup all succeeded, because an exception
            ' jumps straight to the Catch.
            LcMyUtils.RT_Auditoria(clsVaribles.varUsuario, 118, 1, strQueryLog)
        Catch ex As Exception
            ' Failures are reported only by their message, and the grid keeps its earlier state.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every style first hides columns 1, 4, 6, 8, 10, 12 and 14 (zero-based), then hides extra
    ''' positions that depend on the result shape. The empty Catch means an index beyond the column
    ''' count stops the hiding at that column without any message.
    ''' </summary>
    Private Sub GridStyle(ByVal IdStyle As Integer)
        Try
            GrdPrincipal.Splits(0).DisplayColumns(1).Visible = False
            GrdPrincipal.Splits(0).DisplayColumns(4).Visible = False
            GrdPrincipal.Splits(0).DisplayColumns(6).Visible = False
            GrdPrincipal.Splits(0).DisplayColumns(8).Visible = False
            GrdPrincipal.Splits(0).DisplayColumns(10).Visible = False
            GrdPrincipal.Splits(0).DisplayColumns(12).Visible = False
            GrdPrincipal.Splits(0).DisplayColumns(14).Visible = False
            Select Case IdStyle
                ' Style 1 (credit, client/account procedure) needs only the common hidden columns.
                Case 1
                Case 2
                    GrdPrincipal.Splits(0).DisplayColumns(26).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(28).Visible = False
                ' Both international-banking styles share GridBI. Style 4 also hides 45 and 47,
                ' which exist only in the wider full-procedure result.
                Case 3
                    Call GridBI()
                Case 4
                    Call GridBI()
                    GrdPrincipal.Splits(0).DisplayColumns(45).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(47).Visible = False
                Case 5
                    GrdPrincipal.Splits(0).DisplayColumns(16).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(18).Visible = False
                Case 6
                    GrdPrincipal.Splits(0).DisplayColumns(16).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(18).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(34).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(36).Visible = False
                Case 7
                    GrdPrincipal.Splits(0).DisplayColumns(16).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(18).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(20).Visible = False
                Case 8
                    GrdPrincipal.Splits(0).DisplayColumns(16).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(18).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(20).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(37).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(39).Visible = False
                Case 9
                    GrdPrincipal.Splits(0).DisplayColumns(16).Visible = False
                Case 10
                    GrdPrincipal.Splits(0).DisplayColumns(16).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(26).Visible = False
                    GrdPrincipal.Splits(0).DisplayColumns(28).Visible = False
            End Select

        Catch ex As Exception

        End Try
    End Sub

#Region "Estilos de Grid"
    ''' <summary>
    ''' Extra hidden columns for the international-banking layouts, used by styles 3 and 4. It has
    ''' its own empty Catch, so a failure here does not stop GridStyle from finishing.
    ''' </summary>
    Private Sub GridBI()
        Try
            GrdPrincipal.Splits(0).DisplayColumns(16).Visible = False
            GrdPrincipal.Splits(0).DisplayColumns(18).Visible = False
            GrdPrincipal.Splits(0).DisplayColumns(20).Visible = False
            GrdPrincipal.Splits(0).DisplayColumns(36).Visible = False

        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Fills the catalog combos and clears their selection, so the first consult sends NULL for
    ''' each one. Status stays disabled until an alarm type is chosen.
    ''' </summary>
    Private Sub FrTransacciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objdatos As New clsComplejo
        Dim strsql As String
        Label7.Text = ""

        ' Each catalog query aliases its columns as clave and nombre, which is the shape the fill
        ' helper is given along with the display column name.
        strsql = "SELECT IDTIPOALARMA  clave ,rtrim(ALARMA) nombre from CAT_TIPO_ALARMA "
        objdatos.sbLlenaComboESP(strsql, CMBTipoAlarma, "Nombre")
        'Se añaden los filtros Montos, Instrumento Monetario, Tipo Persona
        strsql = "SELECT idTipoPersona as clave, TipoPersona as nombre from Cat_Tipopersona where idTipoPersona > 0"
        objdatos.sbLlenaComboESP(strsql, cmbTipoPersona, "nombre")
        cmbTipoPersona.SelectedIndex = -1
        strsql = "SELECT idMontosEfectivo as clave, descripcion as nombre from cat_MontosEfectivo where activo = 1"
        objdatos.sbLlenaComboESP(strsql, cmbMontos, "nombre")
        cmbMontos.SelectedIndex = -1
        strsql = "SELECT IDINSTRUMENTOMONETARIO as clave, NOMBRE as nombre from CAT_INSTRUMENTOMONETARIO where activo = 1"
        objdatos.sbLlenaComboESP(strsql, cmbInsMone, "nombre")
        cmbInsMone.SelectedIndex = -1

        CMBTipoAlarma.Text = ""
        ' Re-enabled only by CMBTipoAlarma_SelectedIndexChanged_1 when an alarm type index is set.
        CMBEstatus.Enabled = False
        ' The display name joins the name and both surnames, with null surnames becoming empty
        ' text. Rows with a blank name are left out, and the list is sorted by the same joined
        ' expression.
        strsql = "SELECT idcliente as clave, rtrim(NOMBREORAZONS) + ' ' + isnull(APATERNO,'') + ' ' + isnull(AMATERNO,'') as nombre from Cliente "
        strsql += " where NOMBREORAZONS is not null and ltrim(rtrim(isnull(NOMBREORAZONS,''))) <> ''"
        strsql += " order by rtrim(NOMBREORAZONS) + ' ' + isnull(APATERNO,'') + ' ' + isnull(AMATERNO,'') "
        objdatos.sbLlenaComboESP(strsql, cmbCliente, "Nombre")
        cmbCliente.SelectedIndex = -1
        cmbCliente.SelectedIndex = -1
        ' DataSource is cleared before Items.Clear because WinForms does not allow Items to be
        ' changed while the combo is bound. Accounts are loaded only when the account list is
        ' opened.
        cmbCuenta.DataSource = Nothing
        cmbCuenta.Items.Clear()

    End Sub

    ''' <summary>
    ''' Opening the client list clears any chosen account, so an account left over from the previous
    ''' client is not sent.
    ''' </summary>
    Private Sub cmbCliente_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCliente.DropDown
        cmbCuenta.SelectedIndex = -1
    End Sub

    Private Sub cmbCliente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCliente.Leave
    End Sub

    ''' <summary>
    ''' The product list is reloaded each time it opens. The subproduct list depends on the product,
    ''' so it is unbound here.
    ''' </summary>
    Private Sub CMBProducto_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBProducto.DropDown
        Dim objdatos As New clsComplejo
        Dim strsql As String

        strsql = "sp_ConsultarProducto null,1"
        objdatos.sbLlenaCombo(strsql, CMBProducto)
        CMBSubProducto.DataSource = Nothing
    End Sub

    Private Sub CMBProducto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMBProducto.SelectedIndexChanged

    End Sub

    Private Sub CMBTipoAlarma_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strsql As String
        Dim objdatos As New clsComplejo

        strsql = "SELECT 0 clave, '<Todos> ' nombre"
        strsql += " UNION "
        strsql = "SELECT idTipoAlarma as clave ,rtrim(TipoAlarma) as  nombre from cat_Tipoalarma  where idTipoAlarma <> 4"
        objdatos.sbLlenaComboESP(strsql, CMBTipoAlarma, "Nombre")
    End Sub

    Private Sub CMBTipoAlarma_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Reloads the status catalog, ordered by key, each time the list opens.
    ''' </summary>
    Private Sub CMBEstatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBEstatus.DropDown
        Dim strsql As String
        Dim objdatos As New clsComplejo

        strsql = "SELECT 0 clave, '<Todos> ' nombre"
        strsql += " UNION "
        strsql = "SELECT IDESTATUSALARMA as clave ,rtrim(ESTATUSALARMA) as nombre from CAT_ESTATUSALARMA order by 1"
        objdatos.sbLlenaComboESP(strsql, CMBEstatus, "Nombre")
    End Sub

    ''' <summary>
    ''' Clear puts every optional combo back to -1 (so they send NULL) and disables status again.
    ''' clsVaribles.strSQLGlobal is not cleared, so export still runs the last consulted statement.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTLimpiar.Click
        GrdPrincipal.DataSource = Nothing
        cmbCliente.SelectedIndex = -1
        cmbCliente.SelectedIndex = -1
        CMBProducto.SelectedIndex = -1
        CMBTipoAlarma.SelectedIndex = -1
        CMBEstatus.SelectedIndex = -1
        CMBEstatus.Enabled = False
        CMBGrupo.SelectedIndex = -1
        CMBSubProducto.SelectedIndex = -1
        cmbCuenta.DataSource = Nothing
        cmbCuenta.SelectedIndex = -1
        CMBProducto.SelectedIndex = -1
        CMBEstatus.SelectedIndex = -1
        cmbMontos.SelectedIndex = -1
        cmbTipoPersona.SelectedIndex = -1
        cmbInsMone.SelectedIndex = -1
        lblResultados.Text = "Resultados:"
    End Sub

    ''' <summary>
    ''' Export runs the stored statement again instead of reading the grid, so the data is as fresh
    ''' as the database at export time. An empty statement means nothing has been consulted yet.
    ''' </summary>
    Private Sub BTExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTExportar.Click
        Dim objdatos As New clsComplejo
        Dim myDS As DataSet

        If clsVaribles.strSQLGlobal = "" Then Exit Sub
        objdatos.fdtDataSetTabla(clsVaribles.strSQLGlobal)

        Try
            ' Two different messages: no table at all means no query result, while a table with
            ' zero rows means the query found nothing.
            If objdatos.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If objdatos.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim dr = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If dr = System.Windows.Forms.DialogResult.Yes Then
                        ' The exporter receives a copy of the dataset, not objdatos.ds itself.
                        myDS = objdatos.ds.Copy

                        Dim pExcel As New aExcel
                        pExcel.Titulo = Me.Text
                        pExcel.ExportDataset(myDS)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub GrdPrincipal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdPrincipal.Click
    End Sub

    ''' <summary>
    ''' For each active product, builds one SELECT row of statistics: loaded operations and their
    ''' total amount in the period, alarmed operations and their total, and counts for alarm ids 1
    ''' to 4. The blocks are joined with UNION, and the trailing keyword is removed at the end.
    ''' </summary>
    Function ArmaQuery() As String
        Dim pSentencia As String
        Dim iRecords As Integer
        Dim strSQL As String
        Dim myDS As DataSet
        Dim cla As New SenteciasSQL.ClassSQL
        Dim drArmaQuery As DataRow
        Dim objdatos As New clsComplejo

        ' The product name from the catalog is also used as the name of that product's transaction
        ' table in the queries below.
        strSQL = "SELECT Producto ,idproducto FROM cat_producto WHERE ACTIVO = 1"
        cla.fdtDataSet(strSQL)
        strSQL = ""
        ' With no active products, strSQL stays empty and the function returns an empty string.
        If cla.ds.Tables(0).Rows.Count = 0 Then

        Else
            For iRecords = 0 To cla.ds.Tables(0).Rows.Count - 1
                drArmaQuery = cla.ds.Tables(0).Rows(iRecords)
                strSQL = strSQL & "  select  '" & drArmaQuery("Producto") & "' AS 'PRODUCTO',  "

                ' The dates are passed to CONVERT with style 112, which reads the text as
                ' yyyymmdd. Both ends of BETWEEN are inclusive.
                strSQL = strSQL & " (select count(1) from " & drArmaQuery("Producto") & " where fecha between CONVERT(DATETIME,'" & objdatos.ObtenFecha(dtpFechaInicio.Value.Date, "yyyymmdd") & "',112) and CONVERT(DATETIME,'" & objdatos.ObtenFecha(dtpFechaFin.Value.Date, "yyyymmdd") & "',112) "
                ' The account filter looks up Idcuenta by NumeroCuenta, using the account combo's
                ' selected value.
                If cmbCuenta.Text <> "" Then
                    strSQL = strSQL & " AND Idcuenta = (SELECT IdCuenta FROM Cuenta WHERE NumeroCuenta ='" & cmbCuenta.SelectedValue & "') "
                End If
                strSQL = strSQL & "  ) as 'Operaciones Cargadas',"

                strSQL = strSQL & " (select isnull(sum(convert(decimal(20,2),montomb)),0) from " & drArmaQuery("Producto") & " where fecha between CONVERT(DATETIME,'" & objdatos.ObtenFecha(dtpFechaInicio.Value.Date, "yyyymmdd") & "',112) and CONVERT(DATETIME,'" & objdatos.ObtenFecha(dtpFechaFin.Value.Date, "yyyymmdd") & "',112)"
                If cmbCuenta.Text <> "" Then
                    strSQL = strSQL & " AND Idcuenta = (SELECT IdCuenta FROM Cuenta WHERE NumeroCuenta ='" & cmbCuenta.SelectedValue & "') "
                End If
                strSQL = strSQL & " ) as 'total Monto Op. Cargadas',"

                ' These aggregates count over the join with transaccionreporte below, so only
                ' operations that have report rows count as alarmed.
                strSQL = strSQL & " count(1) 'Numero de Operaciones Alarmadas',isnull(sum(convert(decimal(20,2),montomb)),0)  'Total Monto Op.  Alarmadas' "
                strSQL = strSQL & " ,count( CASE t.idalarma WHEN 1 THEN t.idalarma  END ) Relevantes"
                strSQL = strSQL & " ,count( CASE t.idalarma WHEN 2 THEN t.idalarma  END ) Inusuales"
                strSQL = strSQL & " ,count( CASE t.idalarma WHEN 3 THEN t.idalarma  END ) Preocupantes"
                strSQL = strSQL & " ,count( CASE t.idalarma WHEN 4 THEN t.idalarma  END ) Fraccionadas"
                strSQL = strSQL & "  from " & drArmaQuery("Producto") & "  p"
                ' The join is limited to report rows of this product's id, so a transaction id is
                ' matched only against rows of its own product.
                strSQL = strSQL & " inner join transaccionreporte t on t.idTransaccion = p.idTransaccion  and idproducto = " & drArmaQuery("idproducto")
                strSQL = strSQL & " AND t.Nota <> 'DECREMENTO SU OPERATIVIDAD' "
                strSQL = strSQL & " and p.fecha between CONVERT(DATETIME,'" & objdatos.ObtenFecha(dtpFechaInicio.Value.Date, "yyyymmdd") & "',112) and CONVERT(DATETIME,'" & objdatos.ObtenFecha(dtpFechaFin.Value.Date, "yyyymmdd") & "',112)"
                ' Both branches set the same label. With a group but no account, the rows are
                ' limited to accounts listed under that group, and single quotes in the group text
                ' are doubled to keep the literal intact.
                If CMBGrupo.Text <> "" Then
                    Label7.Text = "Reporte de Transacciones, Estadistico de Operaciones por Grupo y/o Cuenta"
                    If cmbCuenta.Text <> "" Then
                        strSQL = strSQL & " AND P.Idcuenta = (SELECT IdCuenta FROM Cuenta WHERE NumeroCuenta ='" & cmbCuenta.SelectedValue & "') "
                    Else
                        strSQL = strSQL & " AND  P.Idcuenta in (SELECT IdCuenta FROM Cuenta WHERE NumeroCuenta IN "
                        strSQL = strSQL & "(select noCuenta from CuentaAsociada where idgrupo = '" & Replace(RTrim(CMBGrupo.Text), "'", "''") & "')) "
                    End If
                Else
                    Label7.Text = "Reporte de Transacciones, Estadistico de Operaciones por Grupo y/o Cuenta"
                    If cmbCuenta.Text <> "" Then
                        strSQL = strSQL & " AND P.Idcuenta = (SELECT IdCuenta FROM Cuenta WHERE NumeroCuenta ='" & cmbCuenta.SelectedValue & "') "
                    End If
                End If
                ' Every block ends with " union", including the last one, which the Mid below
                ' removes.
                strSQL = strSQL & " union"
            Next
        End If

        ' Keeps all but the last five characters, which drops "union" and leaves a trailing space.
        ' Example: "X union" has 7 characters, so Mid keeps 2, giving "X ". Math.Max keeps the
        ' length at 0 for very short input.
        pSentencia = Mid(strSQL, 1, Math.Max(Len(strSQL) - 5, 0))
        Return pSentencia
    End Function

    Private Sub CMBSubProducto_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBSubProducto.DropDown
        Dim strsql As String
        Dim objdatos As New clsComplejo
        If CMBProducto.Text <> "" Then
            strsql = "SELECT 0 clave, '<Todos> ' nombre"
            strsql += " UNION "
            strsql += " SELECT IdSubProducto as clave, rtrim(SubProducto) as nombre"
            strsql += " FROM cat_SubProducto"
            strsql += " WHERE activo = 1 "
            strsql += " AND idProducto = " & CMBProducto.SelectedValue
            objdatos.sbLlenaComboESP(strsql, CMBSubProducto, "Nombre")
        End If


    End Sub

    ''' <summary>
    ''' Opening the group list unbinds the client and account lists, because a group selection
    ''' refills the clients.
    ''' </summary>
    Private Sub CMBGrupo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBGrupo.DropDown
        Dim strsql As String
        Dim objdatos As New clsComplejo
        cmbCliente.DataSource = Nothing
        cmbCuenta.DataSource = Nothing
        strsql = "SELECT id clave ,rtrim(idGrupo) nombre from CuentaAsociadaGrupo where activo = 1"
        objdatos.sbLlenaComboESP(strsql, CMBGrupo, "Nombre")

    End Sub

    ''' <summary>
    ''' For each active product, adds one SELECT whose shape depends on the filters: product without
    ''' client, product with client, or status/alarm-driven. Only the first matching branch is used.
    ''' If none matches, for example no product and no status or alarm, nothing is added and the
    ''' result is empty.
    ''' </summary>
    Function ArmaQueryTodos() As String
        Dim pSentencia As String
        Dim iRecords As Integer
        Dim strSQL As String
        Dim myDS As DataSet
        Dim cla As New SenteciasSQL.ClassSQL
        Dim drArmaQuery As DataRow
        Dim objdatos As New clsComplejo

        strSQL = "SELECT Producto ,idproducto FROM cat_producto WHERE ACTIVO = 1"
        cla.fdtDataSet(strSQL)
        strSQL = ""
        If cla.ds.Tables(0).Rows.Count = 0 Then

        Else
            For iRecords = 0 To cla.ds.Tables(0).Rows.Count - 1
                drArmaQuery = cla.ds.Tables(0).Rows(iRecords)
                ' Branch 1: a product is set, and status, alarm type and client are all empty. It
                ' returns raw product rows joined to account and client.
                If CMBProducto.Text <> "" And CMBEstatus.Text = "" And CMBTipoAlarma.Text = "" And cmbCliente.Text = "" Then
                    Label7.Text = "Reporte de Transacciones de TODOS los productos"
                    strSQL = strSQL & " SELECT "
                    strSQL = strSQL & " cl.nombre + ' ' + isnull(cl.ApellidoPaterno,'') + ' ' + isnull(cl.ApellidoMaterno,'') as 'Nombre Cliente'"
                    strSQL = strSQL & " ,cta.numCuenta as 'Numero Cuenta'"
                    strSQL = strSQL & " ,cl.IdCliente as 'No. Cliente ZENLERIO', "
                    strSQL = strSQL & "'" & drArmaQuery("Producto") & "'" & " as  'Producto',"
                    strSQL = strSQL & " (SELECT subproducto FROM cat_subproducto WHERE idproducto = " & drArmaQuery("idproducto") & " and alias = p.IdSubProducto) 'SubProducto' "
                    strSQL = strSQL & " ,p.IdTransaccion,p.idCuenta,p.IdSubProducto,p.Fecha,p.NumeroReferencia,p.IdTipoOperacion,  "
                    strSQL = strSQL & " p.IdMoneda,p.IDInstrumentoMonetario,p.Monto,p.MontoMB, "
                    ' Only the BANCATRADICIONAL table has its Hora converted to TIME with style
                    ' 108. Other tables return Hora as stored.
                    If drArmaQuery("Producto") = "BANCATRADICIONAL" Then
                        strSQL = strSQL & " CONVERT(TIME, p.Hora , 108) as Hora "
                    Else
                        strSQL = strSQL & " p.Hora  "
                    End If
                    strSQL = strSQL & " FROM " & drArmaQuery("Producto") & " P "
                    strSQL = strSQL & " INNER JOIN cuenta cta ON cta.idcuenta = p.idcuenta "
                    strSQL = strSQL & " INNER JOIN cliente cl ON cl.idcliente = cta.idcliente"
                    strSQL = strSQL & " WHERE"
                    strSQL = strSQL & " P.FECHA >= CONVERT(DATETIME,'" & objdatos.ObtenFecha(dtpFechaInicio.Value.Date, "yyyymmdd") & "',112)"
                    strSQL = strSQL & " AND P.FECHA <= CONVERT(DATETIME,'" & objdatos.ObtenFecha(dtpFechaFin.Value.Date, "yyyymmdd") & "',112)"

                    ' Here the account filter compares Idcuenta directly with the selected value,
                    ' while ArmaQuery looks the account up by NumeroCuenta.
                    If CMBGrupo.Text <> "" Then
                        If cmbCuenta.Text <> "" Then
                            strSQL = strSQL & " AND P.Idcuenta = " & cmbCuenta.SelectedValue & " "
                        Else
                            Label7.Text = "Reporte de Transacciones de TODOS los productos del grupo: " & CMBGrupo.Text
                            strSQL = strSQL & " AND  P.Idcuenta in (SELECT IdCuenta FROM Cuenta WHERE NumeroCuenta IN "
                            strSQL = strSQL & " (select noCuenta from CuentaAsociada where idgrupo = '" & Replace(RTrim(CMBGrupo.Text), "'", "''") & "')) "
                        End If
                    Else
                        If cmbCuenta.Text <> "" Then
                            strSQL = strSQL & " AND P.Idcuenta = " & cmbCuenta.SelectedValue & " "
                        End If
                    End If
                    strSQL = strSQL & " union"
                ElseIf CMBProducto.Text <> "" And CMBEstatus.Text = "" And CMBTipoAlarma.Text = "" And cmbCliente.Text <> "" Then
                    Label7.Text = "Reporte de TODAS las Transacciones"
                    strSQL = strSQL & " SELECT "
                    strSQL = strSQL & " c.nombre + ' ' + isnull(c.ApellidoPaterno,'') + ' ' + isnull(c.ApellidoMaterno,'') as 'Nombre Cliente'"
                    strSQL = strSQL & " ,cta.numCuenta as 'Numero Cuenta'"
                    strSQL = strSQL & " ,c.IdCliente as 'No. Cliente ZENLERIO', "
                    strSQL = strSQL & "'" & drArmaQuery("Producto") & "'" & " as  'Producto',"
                    strSQL = strSQL & " (SELECT subproducto FROM cat_subproducto WHERE idproducto = " & drArmaQuery("idproducto") & " and alias = p.IdSubProducto) 'SubProducto' "
                    strSQL = strSQL & " ,p.IdTransaccion,p.idCuenta,p.IdSubProducto,p.Fecha,p.NumeroReferencia,p.IdTipoOperacion,  "
                    strSQL = strSQL & " p.IdMoneda,p.IDInstrumentoMonetario,p.Monto,p.MontoMB, "
                    If drArmaQuery("Producto") = "BANCATRADICIONAL" Then
                        strSQL = strSQL & " CONVERT(TIME, p.Hora , 108) as Hora "
                    Else
                        strSQL = strSQL & " p.Hora  "
                    End If
                    strSQL = strSQL & " FROM " & drArmaQuery("Producto") & " P "
                    strSQL = strSQL & " INNER JOIN CUENTA CTA ON CTA.IDCUENTA = P.IDCUENTA"
                    strSQL = strSQL & " INNER JOIN CLIENTE C ON C.IDCLIENTE = CTA.IDCLIENTE"
                    strSQL = strSQL & " WHERE  P.FECHA >= CONVERT(DATETIME,'" & objdatos.ObtenFecha(dtpFechaInicio.Value.Date, "yyyymmdd") & "',112) AND P.FECHA <= CONVERT(DATETIME,'" & objdatos.ObtenFecha(dtpFechaFin.Value.Date, "yyyymmdd") & "',112) "
                    strSQL = strSQL & " AND C.IDCLIENTE = " & cmbCliente.SelectedValue
                    If CMBGrupo.Text <> "" Then
                        If cmbCuenta.Text <> "" Then
                            strSQL = strSQL & " AND P.Idcuenta = " & cmbCuenta.SelectedValue & " "
                        Else
                            Label7.Text = "Reporte de TODAS las Transacciones del grupo: " & CMBGrupo.Text
                            strSQL = strSQL & " AND  P.Idcuenta in (SELECT IdCuenta FROM Cuenta WHERE NumeroCuenta IN "
                            strSQL = strSQL & "(select noCuenta from CuentaAsociada where idgrupo = '" & Replace(RTrim(CMBGrupo.Text), "'", "''") & "')) "
                        End If
                    Else
                        If cmbCuenta.Text <> "" Then
                            strSQL = strSQL & " AND P.Idcuenta = " & cmbCuenta.SelectedValue & " "
                        End If
                    End If

                    strSQL = strSQL & " union"
                ElseIf CMBEstatus.Text <> "" Or CMBTipoAlarma.Text <> "" Then
                    Label7.Text = "Reporte de Transacciones"
                    strSQL = strSQL & " SELECT "
                    strSQL = strSQL & " cl.nombre + ' ' + isnull(cl.ApellidoPaterno,'') + ' ' + isnull(cl.ApellidoMaterno,'') as 'Nombre Cliente', "
                    strSQL = strSQL & " p.idproducto, p.producto 'Producto',"
                    strSQL = strSQL & " (SELECT subproducto FROM cat_subproducto WHERE idproducto = p.idproducto and alias = tr.idsubproducto) 'SubProducto',"
                    strSQL = strSQL & " CONVERT(DATE, PROD.fecha, 103) as 'Fecha', "
                    strSQL = strSQL & " PROD.numeroreferencia 'Numero Referencia',"
                    strSQL = strSQL & " PROD.idTransaccion 'Num.transacción',"
                    strSQL = strSQL & " cta.numCuenta 'Cuenta',"
                    strSQL = strSQL & " (SELECT TipoOperacion FROM cat_tipoOperacion WHERE idtipooperacion = prod.idtipooperacion) 'Tipo Operacion',"
                    strSQL = strSQL & " PROD.MONTOmb 'Monto',"
                    strSQL = strSQL & " (SELECT Moneda FROM cat_moneda WHERE idmoneda = prod.idmoneda) 'Divisa',"
                    strSQL = strSQL & " (SELECT Patron FROM patron WHERE idpatron = tr.idpatron) 'Reportado Por',"
                    strSQL = strSQL & " (SELECT EstatusTransaccion FROM Cat_EstatusTransaccion WHERE idEstatusTransaccion = tr.idestatustransaccion) 'Estatus',"
                    strSQL = strSQL & " prod.idtransaccion 'Numero Zenlerio',"
                    strSQL = strSQL & " TR.razon 'Razon', "
                    strSQL = strSQL & " isnull(tr.idFuncCierre,'') as 'Funcionario Cierre', "
                    strSQL = strSQL & " isnull(tr.dtfcerrado,'') as 'Fecha Cierre' "
                    strSQL = strSQL & " FROM "
                    strSQL = strSQL & " Transaccionreporte tr"
                    strSQL = strSQL & " INNER JOIN " & drArmaQuery("Producto") & " Prod ON TR.IDTRANSACCION = PROD.IDTRANSACCION"
                    strSQL = strSQL & " INNER JOIN cat_producto p ON p.idproducto = tr.idproducto"
                    strSQL = strSQL & " INNER JOIN cuenta cta ON cta.idcuenta = prod.idcuenta "
                    strSQL = strSQL & " INNER JOIN cliente cl ON cl.idcliente = cta.idcliente"
                    strSQL = strSQL & " where PROD.FECHA >= CONVERT(DATETIME,'" & objdatos.ObtenFecha(dtpFechaInicio.Value.Date, "yyyymmdd") & "',112)"
                    strSQL = strSQL & " AND PROD.FECHA <= CONVERT(DATETIME,'" & objdatos.ObtenFecha(dtpFechaFin.Value.Date, "yyyymmdd") & "',112)"
                    strSQL = strSQL & " AND tr.Nota <> 'DECREMENTO SU OPERATIVIDAD'"
                    strSQL = strSQL & " AND tr.Nota <> 'DECREMENTO SU OPERATIVIDAD'"
                    If CMBProducto.Text <> "" Then strSQL = strSQL & " AND TR.IDPRODUCTO = " & drArmaQuery("idProducto")
                    ' Each optional filter is added only when its combo shows text, using that
                    ' combo's selected value.
                    If CMBEstatus.Text <> "" Then strSQL = strSQL & " AND TR.IDESTATUSTRANSACCION = " & CMBEstatus.SelectedValue
                    If CMBTipoAlarma.Text <> "" Then strSQL = strSQL & " AND TR.IDalarma = " & CMBTipoAlarma.SelectedValue
                    If cmbCliente.Text <> "" Then strSQL = strSQL & " AND CL.IDCLIENTE = " & cmbCliente.SelectedValue
                    If CMBGrupo.Text <> "" Then
                        If cmbCuenta.Text <> "" Then
                            strSQL = strSQL & " AND PROD.Idcuenta = " & cmbCuenta.SelectedValue & " "
                        Else
                            Label7.Text = "Reporte de Transacciones del grupo: " & CMBGrupo.Text
                            strSQL = strSQL & " AND  PROD.Idcuenta in (SELECT IdCuenta FROM Cuenta WHERE NumeroCuenta IN "
                            strSQL = strSQL & "(select noCuenta from CuentaAsociada where idgrupo = '" & Replace(RTrim(CMBGrupo.Text), "'", "''") & "')) "
                        End If
                    Else
                        If cmbCuenta.Text <> "" Then
                            strSQL = strSQL & " AND PROD.Idcuenta = " & cmbCuenta.SelectedValue & " "
                        End If
                    End If
                    strSQL = strSQL & " union"
                End If
            Next
        End If

        ' Same trailing-"union" trim as in ArmaQuery, with the same empty-string result when
        ' nothing was built.
        pSentencia = Mid(strSQL, 1, Math.Max(Len(strSQL) - 5, 0))
        Return pSentencia
    End Function

    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' When the typed character passes ValidaTexto.Istext and no client is selected, the user is
    ''' prompted. The keystroke itself is not blocked.
    ''' </summary>
    Private Sub cmbCuenta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCuenta.KeyPress

        If ValidaTexto.Istext(e.KeyChar) Then
            If cmbCliente.SelectedValue Is Nothing Then
                MessageBox.Show("Seleccione primero un cliente.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Status is enabled only while an alarm type index is set. Resetting the alarm type to -1 (for
    ''' example on clear) disables status again.
    ''' </summary>
    Private Sub CMBTipoAlarma_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMBTipoAlarma.SelectedIndexChanged

        If CMBTipoAlarma.SelectedIndex = -1 Then
            CMBEstatus.Enabled = False
            Exit Sub
        Else
            CMBEstatus.Enabled = True
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Picking a group refills the client list with clients that have accounts in that group, and
    ''' clears the account list, which depended on the old client.
    ''' </summary>
    Private Sub CMBGrupo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMBGrupo.SelectedIndexChanged
        Dim strSQL As String
        Dim objComplejo As New clsComplejo

        strSQL = "SELECT idcliente as clave, rtrim(Nombre) + ' ' + isnull(ApellidoPaterno,'') + ' ' + isnull(ApellidoMaterno,'') as nombre from Cliente"
        strSQL += " where nombre is not null and ltrim(rtrim(isnull(nombre,''))) <> ''"
        strSQL += " and idcliente in (select idcliente from CuentaAsociada where idgrupo = '" & RTrim(CMBGrupo.SelectedValue) & "') "
        strSQL += " order by ltrim(rtrim(nombre))"
        objComplejo.sbLlenaComboESP(strSQL, cmbCliente, "Nombre")

        cmbCuenta.DataSource = Nothing
        cmbCuenta.Items.Clear()
    End Sub

    ''' <summary>
    ''' Loads the selected client's accounts through sp_S_ConsultarCtas, then clears the selection
    ''' so that no account is chosen automatically. Without a client it only shows a prompt.
    ''' </summary>
    Private Sub LLenaComboCuenta()
        Dim StrSQL As String
        Dim objDatos As New clsComplejo

        If cmbCliente.SelectedIndex > -1 Then
            StrSQL = "sp_S_ConsultarCtas " & cmbCliente.SelectedValue
            Call objDatos.sbLlenaCombo(StrSQL, cmbCuenta)
            cmbCuenta.SelectedIndex = -1
            cmbCuenta.SelectedIndex = -1
        Else
            MsgBox("Seleccione un Cliente", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub cmbCliente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCliente.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Accounts are loaded only when a client value exists. Otherwise the list opens with whatever
    ''' it already holds.
    ''' </summary>
    Private Sub cmbCuenta_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCuenta.DropDown
        If cmbCliente.SelectedValue <> Nothing Then LLenaComboCuenta()
    End Sub

    Private Sub cmbCuenta_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCuenta.SelectedIndexChanged

    End Sub
End Class
