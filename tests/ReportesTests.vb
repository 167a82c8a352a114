Imports CLIENTE

''' <summary>
''' Operational reports and charts (areas MGT and GRA): transactions by group, dormant accounts, low activity,
''' excedentes, thresholds, income/deposits, monthly accumulated, the account charts and the forms with no data.
''' </summary>
<Collection("UI")>
Public Class ReportesTests
    ''' <summary>
    ''' Finds a non-public instance method by name and invokes it with EventArgs.Empty as its only
    ''' argument. This lets the tests fire protected handlers such as OnDropDown, OnClick or
    ''' OnDoubleClick, so it only suits handlers that take a single EventArgs.
    ''' </summary>
    Private Shared Sub Evento(ByVal c As Control, ByVal metodo As String)
        c.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' The chart's points as "label=value;..." (first series).
    Private Shared Function Puntos(ByVal grafica As SoftwareFX.ChartFX.Chart) As String
        ' Both _labels and _values are private fields of the chart, so they are read by
        ' reflection. If a field name is absent on the chart type, GetField returns Nothing and
        ' GetValue then throws.
        Dim campo = Function(n As String) GetType(SoftwareFX.ChartFX.Chart).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(grafica)
        Dim etiquetas = CType(campo("_labels"), List(Of String))
        Dim valores = CType(campo("_values"), List(Of Double()))
        ' Label i is paired with element i of the first series only. For example, labels
        ' {"MXN","USD"} with series {75,100} give "MXN=75;USD=100". The & operator formats each
        ' Double with the current culture.
        Return String.Join(";", etiquetas.Select(Function(l, i) l & "=" & valores(0)(i)))
    End Function

    Private Shared Function Celdas() As IEnumerable(Of String)
        ' Reopens the workbook at Application.LastFile each time it is called. The tests call it
        ' right after an export button. It returns every cell string of the first sheet's used
        ' range as a list, so Contains can scan it.
        Dim libro = New ClosedXML.Excel.XLWorkbook(Microsoft.Office.Interop.Excel.Application.LastFile)
        Return libro.Worksheet(1).RangeUsed().Cells().Select(Function(x) x.GetString()).ToList()
    End Function

    Private Shared Function Cliente(ByVal nombre As String) As Integer
        ' Every test client gets the same APATERNO, type 1 and NIC. The id is then looked up by
        ' name with MAX, so a name reused across runs resolves to its newest row.
        Consulta("INSERT INTO CLIENTE (CLIENTENOM, APATERNO, TipoPersona, NIC) VALUES (@p0, 'MGT', 1, 'N-MGT')", nombre)
        Return CInt(Consulta("SELECT MAX(idcliente) FROM CLIENTE WHERE CLIENTENOM = @p0", nombre).Rows(0)(0))
    End Function

    Private Shared Function Cuenta(ByVal idCliente As Integer, ByVal numero As String, Optional ByVal producto As Integer = 1) As Integer
        Consulta("INSERT INTO CUENTA (idcliente, no_cuenta, IdProducto) VALUES (@p0, @p1, @p2)", idCliente, numero, producto)
        ' The id is read back by account number, so each test gives its accounts distinct numbers.
        Return CInt(Consulta("SELECT IdCuenta FROM CUENTA WHERE no_cuenta = @p0", numero).Rows(0)(0))
    End Function

    ' One operation (9201 deposit / 9202 withdrawal, currency 1 MXN / 2 USD) at a branch of plaza MGT PLAZA.
    Private Shared Function Operacion(ByVal tabla As String, ByVal idCuenta As Integer, ByVal monto As Decimal, ByVal fecha As Date,
                                      Optional ByVal tipo As Integer = 9201, Optional ByVal moneda As Integer = 1) As Integer
        ' Each catalog insert runs only when its key is absent (INSERT ... SELECT ... FROM DUAL
        ' WHERE NOT EXISTS). This makes repeated calls from one or many tests harmless.
        Consulta("INSERT INTO cat_tipooperacion (idtipooperacion, tipooperacion) SELECT 9201, 'DEPOSITO' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM cat_tipooperacion WHERE idtipooperacion = 9201)")
        Consulta("INSERT INTO cat_tipooperacion (idtipooperacion, tipooperacion) SELECT 9202, 'RETIRO' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM cat_tipooperacion WHERE idtipooperacion = 9202)")
        Consulta("INSERT INTO CAT_PLAZA (IDPLAZA, PLAZA) SELECT 9201, 'MGT PLAZA' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM CAT_PLAZA WHERE IDPLAZA = 9201)")
        ' Branch 9201 hangs from plaza 9201. The geography chart test therefore expects its points
        ' to be labelled "MGT PLAZA".
        Consulta("INSERT INTO CAT_SUCURSAL (IDSUCURSAL, NOMBRESUCURSAL, IDPLAZA) SELECT 9201, 'MGT SUC', '9201' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM CAT_SUCURSAL WHERE IDSUCURSAL = 9201)")
        ' The table name is concatenated into the SQL, so callers pass only BANCATRADICIONAL or
        ' CREDITO. @p3 fills both Monto and MontoMB, while the time and reference are fixed.
        Consulta("INSERT INTO " & tabla & " (IdCuenta, IdTipoOperacion, IdInstrumentoMonetario, IdMoneda, IdSucursal, Monto, MontoMB, Fecha, Hora, NumeroReferencia) VALUES (@p0, @p1, 1, @p2, 9201, @p3, @p3, @p4, '10:00:00', 'REF-MGT')", idCuenta, tipo, moneda, monto, fecha)
        ' MAX(IdTransaccion) of the account gives the row just inserted, provided ids grow. Alarma
        ' relies on this to attach to that operation.
        Return CInt(Consulta("SELECT MAX(IdTransaccion) FROM " & tabla & " WHERE IdCuenta = @p0", idCuenta).Rows(0)(0))
    End Function

    ' An unusual alarm of a Banca Tradicional operation, dated as the operation.
    Private Shared Sub Alarma(ByVal idTransaccion As Integer, ByVal patron As Integer)
        ' The alert takes its Fecha from the operation through INSERT ... SELECT on
        ' BANCATRADICIONAL. An id that is not in that table inserts nothing. Alarm type 2 is what
        ' the grid later shows as "INUSUAL".
        Consulta("INSERT INTO TransaccionReporte (IdTransaccion, IdProducto, IdPatron, IdTipoAlarma, IdEstatusAlarma, Fecha, FechaDeteccion, Nota) SELECT @p0, 1, @p1, 2, 1, Fecha, NOW(), 'MGT' FROM BANCATRADICIONAL WHERE IdTransaccion = @p0", idTransaccion, patron)
    End Sub

    Private Shared Function Columna(ByVal grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid, ByVal nombre As String) As List(Of String)
        ' Reads the named column for rows 0 to RowCount-1, turning each cell into text with CStr.
        Return Enumerable.Range(0, grid.RowCount).Select(Function(r) CStr(grid.Item(r, nombre))).ToList()
    End Function

    <Fact>
    Public Sub Transacciones_por_cliente_cuenta_y_alarma_se_exportan()
        ' Only client A's account falls inside the filter. B's 900 deposit serves to prove the
        ' filter excludes other clients.
        Dim a = Cliente("MGT TRANS A"), b = Cliente("MGT TRANS B")
        Dim ca = Cuenta(a, "MGT-TR-1"), cb = Cuenta(b, "MGT-TR-2")
        Operacion("BANCATRADICIONAL", ca, 1500, #2/10/2023#)
        ' Only the 2500 operation carries an alarm. The later alarm-type filter must therefore
        ' drop the 1500 row.
        Alarma(Operacion("BANCATRADICIONAL", ca, 2500, #2/12/2023#), 2)
        Operacion("BANCATRADICIONAL", cb, 900, #2/11/2023#)
        EnUI(Sub()
                 Limpia()
                 Dim f As New FrTransaccionesXGpo
                 f.Show()
                 f.BTConsultar.PerformClick()
                 Assert.Equal({"Es Necesario Seleccionar un Producto"}, Mensajes.ToArray())
                 ' Each combo has its drop-down raised before a value is assigned, the order a
                 ' user would follow, so its list can be loaded by that event.
                 Evento(f.CMBProducto, "OnDropDown")
                 f.CMBProducto.SelectedValue = 1
                 f.cmbCliente.SelectedValue = a
                 Evento(f.cmbCuenta, "OnDropDown")
                 f.cmbCuenta.SelectedValue = ca
                 f.dtpFechaInicio.Value = #2/1/2023#
                 f.dtpFechaFin.Value = #2/28/2023#
                 f.BTConsultar.PerformClick()
                 ' Amounts are normalised to two invariant decimals so the check ignores grid
                 ' formatting. The expected order 1500, 2500 matches the operations' dates.
                 Assert.Equal({"1500.00", "2500.00"}, Columna(f.GrdPrincipal, "Monto").Select(Function(m) CDec(m).ToString("0.00", Globalization.CultureInfo.InvariantCulture)))
                 Assert.All(Columna(f.GrdPrincipal, "Cuenta"), Sub(c) Assert.Equal("MGT-TR-1", c))
                 f.CMBTipoAlarma.SelectedValue = 2
                 f.BTConsultar.PerformClick()
                 ' With alarm type 2 chosen, only the alarmed 2500 operation is left.
                 Assert.Equal({"INUSUAL"}, Columna(f.GrdPrincipal, "Tipo Alarma"))
                 ' Respuesta is set before every export as the answer the export prompt receives.
                 Respuesta = DialogResult.Yes
                 f.BTExportar.PerformClick()
                 Assert.Contains("MGT-TR-1", Celdas())
                 ' The exported sheet holds only the filtered client's account.
                 Assert.DoesNotContain("MGT-TR-2", Celdas())
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Cuentas_dormidas_por_dias_o_sin_operar_y_su_detalle()
        Dim a = Cliente("MGT DORM A")
        ' DO-1 last operated 100 days ago, DO-2 5 days ago and DO-3 never. With 30 days only DO-1
        ' qualifies, and the never-operated option must list DO-3 instead.
        Operacion("BANCATRADICIONAL", Cuenta(a, "MGT-DO-1"), 100, Date.Today.AddDays(-100))
        Operacion("BANCATRADICIONAL", Cuenta(a, "MGT-DO-2"), 200, Date.Today.AddDays(-5))
        Cuenta(a, "MGT-DO-3")
        EnUI(Sub()
                 Limpia()
                 Dim f As New DormatAccount
                 f.Show()
                 f.cmbProducto.SelectedValue = 1
                 f.txt_Dias.Text = ""
                 Pulsa(f.tlbInusualesDivisas, f.btnConsultar)
                 Assert.Equal({"Es necesario proporcionar el número de días a considerar."}, Mensajes.ToArray())
                 f.txt_Dias.Text = "30"
                 Pulsa(f.tlbInusualesDivisas, f.btnConsultar)
                 Dim cuentas = Columna(f.DataGrid1, "Cuenta")
                 Assert.Contains("MGT-DO-1", cuentas)
                 Assert.DoesNotContain("MGT-DO-2", cuentas)
                 Assert.DoesNotContain("MGT-DO-3", cuentas)
                 ' Makes DO-1 the current row so the double click opens its detail.
                 f.DataGrid1.Row = cuentas.IndexOf("MGT-DO-1")
                 Dim visto As String = Nothing
                 ' The handler is registered before the double click that opens the detail form.
                 ' Single fails unless the detail table holds exactly one row, here
                 ' "MGT-DO-1/100".
                 AlAbrir(Of DetalleDormantAccount)(Sub(d) visto = CType(d.DataGrid1.DataSource, DataSet).Tables("Tabla").Rows.Cast(Of DataRow).Select(Function(r) r("Cuenta") & "/" & CDec(r("Monto")).ToString("0")).Single())
                 Evento(f.DataGrid1, "OnDoubleClick")
                 Assert.Equal("MGT-DO-1/100", visto)
                 f.opt_NeverOp.Checked = True
                 Pulsa(f.tlbInusualesDivisas, f.btnConsultar)
                 cuentas = Columna(f.DataGrid1, "Cuenta")
                 Assert.Contains("MGT-DO-3", cuentas)
                 Assert.DoesNotContain("MGT-DO-1", cuentas)
                 Respuesta = DialogResult.Yes
                 Pulsa(f.tlbInusualesDivisas, f.btnExportar)
                 Assert.Contains("MGT-DO-3", Celdas())
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Operatividad_baja_lista_la_cuenta_que_bajo_y_abre_su_grafica()
        Dim a = Cliente("MGT BAJA A")
        Dim c1 = Cuenta(a, "MGT-OB-1"), c2 = Cuenta(a, "MGT-OB-2")
        ' c1 has three January operations and one in February, while c2 has one in January and two
        ' in February. Only c1's activity fell in the February period.
        For Each d In {#1/5/2022#, #1/10/2022#, #1/15/2022#, #2/3/2022#}
            Operacion("BANCATRADICIONAL", c1, 10, d)
        Next
        For Each d In {#1/7/2022#, #2/7/2022#, #2/9/2022#}
            Operacion("BANCATRADICIONAL", c2, 10, d)
        Next
        EnUI(Sub()
                 Limpia()
                 ' es-MX culture makes the chart labels dd/MM/yyyy, so 5 Jan 2022 appears as
                 ' 05/01/2022.
                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
                 Dim f As New OperatividadBaja
                 f.Show()
                 Pulsa(f.tlbOperatividadBaja, f.btnConsultar)
                 Assert.Equal({"Es necesario seleccionar un producto"}, Mensajes.ToArray())
                 Evento(f.cmbProducto, "OnDropDown")
                 f.cmbProducto.SelectedValue = 1
                 ' A 1990 range finds no rows. The next search checks the grid still binds new
                 ' rows after an empty result.
                 f.dtpFechaInicio.Value = #1/1/1990#
                 f.dtpFechaFin.Value = #1/2/1990#
                 Pulsa(f.tlbOperatividadBaja, f.btnConsultar)
                 f.dtpFechaInicio.Value = #2/1/2022#
                 f.dtpFechaFin.Value = #2/28/2022#
                 Pulsa(f.tlbOperatividadBaja, f.btnConsultar)
                 ' What the grid shows (a search after one with no rows).
                 Dim lista = CType(f.BindingContext(f.dtgOperatividadBaja.DataSource, f.dtgOperatividadBaja.DataMember), CurrencyManager).List
                 ' Accounts are taken from the DataRowView list bound to the grid, not from
                 ' painted cells.
                 Dim cuentas = lista.Cast(Of DataRowView).Select(Function(r) CStr(r("No_cuenta"))).ToList()
                 Assert.Contains("MGT-OB-1", cuentas)
                 Assert.DoesNotContain("MGT-OB-2", cuentas)
                 ' Selects c1's row before the double click that opens its chart.
                 f.dtgOperatividadBaja.CurrentRowIndex = cuentas.IndexOf("MGT-OB-1")
                 Dim visto As String = Nothing
                 AlAbrir(Of OperBaja)(Sub(g) visto = Puntos(g.Chart1))
                 Evento(f.dtgOperatividadBaja, "OnDoubleClick")
                 ' The chart holds one point of count 1 for each of c1's four operation dates,
                 ' covering both January and February.
                 Assert.Equal("05/01/2022=1;10/01/2022=1;15/01/2022=1;03/02/2022=1", visto)
                 Respuesta = DialogResult.Yes
                 Pulsa(f.tlbOperatividadBaja, f.btnExportar)
                 Assert.Contains("MGT-OB-1", Celdas())
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Excedentes_de_BT_por_cliente_y_cuenta()
        Dim a = Cliente("MGT EXC A"), b = Cliente("MGT EXC B")
        Dim ca = Cuenta(a, "MGT-EX-1")
        ' A has an alarmed 30000 and an unalarmed 40000. B has an alarmed 50000 in another
        ' account. Only A's alarmed operation should be listed.
        Alarma(Operacion("BANCATRADICIONAL", ca, 30000, #6/10/2021#), 25)
        Operacion("BANCATRADICIONAL", ca, 40000, #6/11/2021#)
        Alarma(Operacion("BANCATRADICIONAL", Cuenta(b, "MGT-EX-2"), 50000, #6/12/2021#), 25)
        EnUI(Sub()
                 Limpia()
                 Dim f As New frmExcedentes
                 f.Show()
                 Evento(f.cmbCuenta, "OnDropDown")
                 ' Opening the account list before choosing a client must show only this message.
                 Assert.Equal({"Debes de seleccionar un cliente "}, Mensajes.ToArray())
                 f.cmbCliente.SelectedValue = a
                 Evento(f.cmbCuenta, "OnDropDown")
                 ' Here the account combo's value is the account number string, not the IdCuenta
                 ' used by FrTransaccionesXGpo.
                 f.cmbCuenta.SelectedValue = "MGT-EX-1"
                 f.dtpFechaInicio.Value = #6/1/2021#
                 f.dtpFechaFin.Value = #6/30/2021#
                 Pulsa(f.tlbInusualesDivisas, f.btnConsultar)
                 Assert.Equal({"MGT-EX-1"}, Columna(f.C1TrueDBGrid1, "Cuenta"))
                 Assert.Equal(30000D, CDec(f.C1TrueDBGrid1.Item(0, "Monto")))
                 ' IdTransaccion stays in the bound data but its display column is hidden.
                 Assert.False(f.C1TrueDBGrid1.Splits(0).DisplayColumns("IdTransaccion").Visible)
                 Respuesta = DialogResult.Yes
                 Pulsa(f.tlbInusualesDivisas, f.btnExportar)
                 Assert.Contains("MGT-EX-1", Celdas())
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Umbrales_por_mes_contra_el_monto_declarado()
        Dim a = Cliente("MGT UMB A")
        ' Declared monthly amount of 10000 and 5 operations for the client.
        Consulta("INSERT INTO KYC_PERFILTRANSACCIONAL (idcliente, MontoDeclarado, NumOperacionesDeclarado) VALUES (@p0, 10000, 5)", a)
        Dim c = Cuenta(a, "MGT-UM-1")
        ' March adds up to 6000+7000 = 13000, above 10000. April totals 2000, below it.
        Operacion("BANCATRADICIONAL", c, 6000, #3/3/2020#)
        Operacion("BANCATRADICIONAL", c, 7000, #3/20/2020#)
        Operacion("BANCATRADICIONAL", c, 2000, #4/2/2020#)
        EnUI(Sub()
                 Limpia()
                 Dim f As New FrmUmbral
                 f.Show()
                 f.cmbCliente.SelectedValue = a
                 f.DTPInicial.Value = #3/1/2020#
                 f.DTPFinal.Value = #4/30/2020#
                 f.BTEjecutar.PerformClick()
                 Assert.Empty(Mensajes)
                 ' Columns 2, 8 and 9 are read as month, total and declared amount, giving
                 ' "3/13000/10000" and "4/2000/10000".
                 Assert.Equal({"3/13000/10000", "4/2000/10000"}, Enumerable.Range(0, f.GRDMasterRep.RowCount).Select(Function(r) f.GRDMasterRep.Item(r, 2) & "/" & CDec(f.GRDMasterRep.Item(r, 8)).ToString("0") & "/" & CDec(f.GRDMasterRep.Item(r, 9)).ToString("0")))
                 ' The month above its threshold is shown red, the other one is not.
                 Dim fondo = Function(r As Integer)
                                 ' Builds a formatting event for column 3 of row r with a fresh
                                 ' style and raises OnCellFormatting directly. The background the
                                 ' handler sets can then be read without painting the grid.
                                 Dim e As New DataGridViewCellFormattingEventArgs(3, r, f.GRDMasterRep.Rows(r).Cells(3).Value, GetType(String), New DataGridViewCellStyle)
                                 Invoca(f.GRDMasterRep, "OnCellFormatting", e)
                                 Return e.CellStyle.BackColor
                             End Function
                 ' March (row 0) turns red. April keeps Color.Empty, the default of the new style.
                 Assert.Equal({Drawing.Color.Red, Drawing.Color.Empty}, {fondo(0), fondo(1)})
                 Respuesta = DialogResult.Yes
                 f.BTExportar.PerformClick()
                 ' The export shows the client's name followed by the APATERNO "MGT" given by
                 ' Cliente.
                 Assert.Contains("MGT UMB A MGT", Celdas())
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Ingresos_declarados_contra_depositos_del_periodo()
        Dim a = Cliente("MGT ING A")
        ' Declared income of 1000 with 1 operation.
        Consulta("INSERT INTO KYC_PERFILTRANSACCIONAL (idcliente, MontoDeclarado, NumOperacionesDeclarado) VALUES (@p0, 1000, 1)", a)
        Dim c = Cuenta(a, "MGT-IN-1")
        Operacion("BANCATRADICIONAL", c, 5000, #5/4/2019#)
        ' The 3000 operation is a withdrawal (9202), so it must not count as a deposit.
        Operacion("BANCATRADICIONAL", c, 3000, #5/5/2019#, 9202)
        Operacion("BANCATRADICIONAL", c, 2000, #6/6/2019#)
        EnUI(Sub()
                 Limpia()
                 Dim f As New FrmIngresosDepositos
                 f.Show()
                 f.DTPInicial.Value = #5/1/2019#
                 f.DTPFinal.Value = #6/30/2019#
                 f.BTEjecutar.PerformClick()
                 ' Single fails unless exactly one grid row belongs to the new client.
                 Dim fila = Enumerable.Range(0, f.GRDMasterRep.RowCount).Single(Function(r) CInt(f.GRDMasterRep.Item(r, 0)) = a)
                 ' Columns 2 to 4 must read 2000, then 7000 (deposits 5000+2000, the withdrawal
                 ' excluded), then 2 (the number of deposits).
                 Assert.Equal({2000D, 7000D, 2D}, {2, 3, 4}.Select(Function(k) CDec(f.GRDMasterRep.Item(fila, k))))
                 Respuesta = DialogResult.Yes
                 f.BTExportar.PerformClick()
                 Assert.Contains("MGT ING A MGT", Celdas())
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Acumulado_mensual_por_cliente_y_producto()
        Dim a = Cliente("MGT ACU A")
        Operacion("BANCATRADICIONAL", Cuenta(a, "MGT-AC-1"), 100, #8/2/2018#)
        Operacion("BANCATRADICIONAL", Cuenta(a, "MGT-AC-2"), 200, #8/30/2018#)
        ' Product 8 goes to the CREDITO table. The two BANCATRADICIONAL accounts add 100+200 in
        ' August 2018.
        Operacion("CREDITO", Cuenta(a, "MGT-AC-3", 8), 50, #8/15/2018#)
        EnUI(Sub()
                 Limpia()
                 Dim f As New frmAcumuladoCliente
                 f.Show()
                 ' Accepting with no month gives the first message. August is SelectedIndex 7,
                 ' since the list is zero-based, and in 2010 it gives the no-data message.
                 f.cmdAceptar.PerformClick()
                 f.ComboMes.SelectedIndex = 7
                 f.ComboAño.SelectedItem = 2010
                 f.cmdAceptar.PerformClick()
                 Assert.Equal({"Seleccione el Mes del Proceso", "No existe información con este Rango Seleccionado"}, Mensajes.ToArray())
                 f.ComboAño.SelectedItem = 2018
                 f.cmdAceptar.PerformClick()
                 Dim filas = Enumerable.Range(0, f.DataGrid1.RowCount).Where(Function(r) CInt(f.DataGrid1.Item(r, "No. Cliente")) = a)
                 ' One row per product and period: Banca Tradicional 2 operations totalling 300,
                 ' and Credito 1 operation of 50.
                 Assert.Equal({"Agosto/2018 BANCA TRADICIONAL 2 300", "Agosto/2018 CREDITO 1 50"}, filas.Select(Function(r) String.Join(" ", f.DataGrid1.Item(r, "Periodo"), f.DataGrid1.Item(r, "Producto"), f.DataGrid1.Item(r, "Operaciones"), CDec(f.DataGrid1.Item(r, "Monto Acumulado")).ToString("0"))))
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Etiquetas_de_patron_abren_la_grafica_de_la_cuenta()
        Dim a = Cliente("MGT GRA A")
        Dim c = Cuenta(a, "MGT-GR-1")
        ' A USD deposit of 100 carries the alarm, with two MXN deposits of 50 and 25. Two
        ' operations fall on 3 Sep and one on 10 Sep.
        Alarma(Operacion("BANCATRADICIONAL", c, 100, #9/3/2017#, 9201, 2), 2)
        Operacion("BANCATRADICIONAL", c, 50, #9/3/2017#)
        Operacion("BANCATRADICIONAL", c, 25, #9/10/2017#)
        EnUI(Sub()
                 Limpia()
                 Dim f As New ReporteOperComer
                 f.Show()
                 f.dtpFechaInicio.Value = #9/1/2017#
                 f.dtpFechaFin.Value = #9/30/2017#
                 f.BtnConsul.PerformClick()
                 f.C1TrueDBGrid1.Row = 0
                 Dim graficas As New Dictionary(Of String, Object)
                 ' Each label is paired with an action that registers AlAbrir for its chart form.
                 ' The action runs before the click, so the handler is in place when the form
                 ' opens.
                 For Each par In {Tuple.Create(Of Label, Action)(f.lblGeografia, Sub() AlAbrir(Of GeografiaGrafica)(Sub(g) graficas("lblGeografia") = Puntos(g.Chart1))),
                                  Tuple.Create(Of Label, Action)(f.lblTranXdia, Sub() AlAbrir(Of Patron_Transacciones)(Sub(g) graficas("lblTranXdia") = Puntos(g.Chart1))),
                                  Tuple.Create(Of Label, Action)(f.lblDivisa, Sub() AlAbrir(Of FrmDivisaGrafica)(Sub(g) graficas("lblDivisa") = Puntos(g.Controls.OfType(Of SoftwareFX.ChartFX.Chart).Single())))}
                     par.Item2.Invoke()
                     ' Clicking a label opens its chart for the account in the grid's current row,
                     ' set to row 0 above.
                     Evento(par.Item1, "OnClick")
                 Next
                 Assert.Empty(Mensajes)
                 ' Geography counts all 3 operations in MGT PLAZA. By-day gives 2 and 1, and
                 ' by-currency sums the amounts: MXN 50+25 = 75 and USD 100.
                 Assert.Equal("MGT PLAZA=3", graficas("lblGeografia"))
                 Assert.Equal("03/09/2017=2;10/09/2017=1", graficas("lblTranXdia"))
                 Assert.Equal("MXN=75;USD=100", graficas("lblDivisa"))
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Formas_sin_datos_y_Monto_abren_con_la_conexion_del_programa()
        Consulta("INSERT INTO graficamonto (Fecha, Monto) VALUES ('2016-01-05', 10), ('2016-01-06', 30)")
        EnUI(Sub()
                 Limpia()
                 Dim m As New Monto
                 m.Show()
                 m.Button1.PerformClick()
                 ' Button1 loads the two graficamonto rows as date=amount points.
                 Assert.Equal("05/01/2016=10;06/01/2016=30", Puntos(m.Chart1))
                 m.Close()
                 Dim e As New FrmRepEstadistico
                 e.Show()
                 e.BntSalie.PerformClick()
                 ' The exit button must dispose the form, not just hide it.
                 Assert.True(e.IsDisposed)
                 Dim q As New EsquemasDetectados
                 q.Show()
                 Assert.True(q.Visible)
                 q.Close()
                 ' None of the three forms may have shown a message.
                 Assert.Empty(Mensajes)
             End Sub)
    End Sub
End Class
