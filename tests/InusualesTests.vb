Imports CLIENTE

''' <summary>
''' Unusual-operation alarms (area INU): review by product, detail, history, group close, capture,
''' fractioned operations, operations without transaction, evidence files.
''' </summary>
<Collection("UI")>
Public Class InusualesTests
    ' A client with one account; returns idcliente and IdCuenta.
    Private Shared Function Cliente(ByVal nombre As String, ByVal cuenta As String) As Integer()
        ' Every client this helper creates gets APATERNO 'INU' and TipoPersona 1; only the first
        ' name varies, and each test passes a distinct one.
        Consulta("INSERT INTO CLIENTE (CLIENTENOM, APATERNO, TipoPersona) VALUES (@p0, 'INU', 1)", nombre)
        ' The id is read back by name with MAX, so if an earlier run left a client with the same
        ' name, the newest row is the one used.
        Dim id = CInt(Consulta("SELECT MAX(idcliente) FROM CLIENTE WHERE CLIENTENOM = @p0", nombre).Rows(0)(0))
        Consulta("INSERT INTO CUENTA (idcliente, no_cuenta) VALUES (@p0, @p1)", id, cuenta)
        ' Index 0 is the client id, which tests put into client combos. Index 1 is the IdCuenta,
        ' which Operacion needs. The account is looked up by number alone, so each test uses its
        ' own account number.
        Return {id, CInt(Consulta("SELECT IdCuenta FROM CUENTA WHERE no_cuenta = @p0", cuenta).Rows(0)(0))}
    End Function

    ' One operation of the account in a product table, with catalogue rows the screens join.
    Private Shared Function Operacion(ByVal tabla As String, ByVal idCuenta As Integer, ByVal monto As Decimal, ByVal fecha As Date, ByVal referencia As String) As Integer
        ' Each catalogue row with id 9101 is inserted only when it is missing. Operacion can
        ' therefore run many times in one database without a duplicate-key error, and every
        ' operation joins to the same type, instrument and branch.
        Consulta("INSERT INTO cat_tipooperacion (idtipooperacion, tipooperacion) SELECT 9101, 'DEPOSITO' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM cat_tipooperacion WHERE idtipooperacion = 9101)")
        Consulta("INSERT INTO CAT_INSTRUMENTOMONETARIO (IdInstrumentoMonetario, Nombre) SELECT 9101, 'EFECTIVO' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM CAT_INSTRUMENTOMONETARIO WHERE IdInstrumentoMonetario = 9101)")
        Consulta("INSERT INTO CAT_SUCURSAL (IDSUCURSAL, NOMBRESUCURSAL) SELECT 9101, 'CENTRO' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM CAT_SUCURSAL WHERE IDSUCURSAL = 9101)")
        ' The table name is concatenated into the SQL rather than bound, so tabla must be one of
        ' the product table names the tests pass in. @p1 fills both Monto and MontoMB. Subproduct,
        ' currency and time are fixed.
        Consulta("INSERT INTO " & tabla & " (IdCuenta, IdSubProducto, IdTipoOperacion, IdInstrumentoMonetario, IdMoneda, IdSucursal, Monto, MontoMB, Fecha, Hora, NumeroReferencia) VALUES (@p0, 1, 9101, 9101, 1, 9101, @p1, @p1, @p2, '10:00:00', @p3)", idCuenta, monto, fecha, referencia)
        ' The new id is found by MAX over the reference, so each call needs a reference that no
        ' other operation in that table uses.
        Return CInt(Consulta("SELECT MAX(IdTransaccion) FROM " & tabla & " WHERE NumeroReferencia = @p0", referencia).Rows(0)(0))
    End Function

    Private Shared Sub Alarma(ByVal id As Integer, ByVal producto As Integer, ByVal patron As Integer, ByVal tipo As Integer, ByVal fecha As Date)
        ' Every alarm starts with IdEstatusAlarma 1. The Detalles test shows that status 1 is the
        ' editable one, and the tests then check that the screens move it to 2, 3 or 4.
        Consulta("INSERT INTO TransaccionReporte (IdTransaccion, IdProducto, IdPatron, IdTipoAlarma, IdEstatusAlarma, Fecha) VALUES (@p0, @p1, @p2, @p3, 1, @p4)", id, producto, patron, tipo, fecha)
    End Sub

    Private Shared Function Fila(ByVal id As Integer, ByVal producto As Integer, ByVal patron As Integer) As DataRow
        ' Columns come back in a fixed order: 0 status, 1 Nota, 2 Razon, 3 b24H. Callers index by
        ' position. Rows(0) throws if the (transaction, product, pattern) triple has no alarm.
        Return Consulta("SELECT IdEstatusAlarma, Nota, Razon, b24H FROM TransaccionReporte WHERE IdTransaccion = @p0 AND IdProducto = @p1 AND IdPatron = @p2", id, producto, patron).Rows(0)
    End Function

    Private Shared Sub Despliega(ByVal combo As ComboBox)
        ' This raises the combo's drop-down event the way opening the list would. Tests call it
        ' before setting SelectedValue on combos whose screens react to that event.
        Invoca(combo, "OnDropDown", EventArgs.Empty)
    End Sub

    ' Values of the first series of the form's chart (the ChartFX stand-in keeps them private).
    Private Shared Function Serie(ByVal f As Form) As Double()
        ' The search covers nested containers and takes the first match. Indexing (0) throws if
        ' the form has no Chart1.
        Dim ch = f.Controls.Find("Chart1", True)(0)
        ' The chart is read through reflection on its non-public instance field _values, a list
        ' with one Double array per series. Only series 0 is returned.
        Return DirectCast(ch.GetType().GetField("_values", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(ch), List(Of Double()))(0)
    End Function

    ' Back colour the grid's FetchCellStyle gives a cell.
    Private Shared Function Color(ByVal grid As DataGridView, ByVal col As Integer) As Drawing.Color
        ' The event args target row 0 of the given column and carry that cell's current value.
        ' They also get a fresh style, so BackColor stays empty unless the formatting handler sets
        ' it.
        Dim e As New DataGridViewCellFormattingEventArgs(col, 0, grid.Rows(0).Cells(col).Value, GetType(String), New DataGridViewCellStyle)
        ' The formatting handler writes its colour into e.CellStyle, which is why the colour is
        ' read from e afterwards and not from the grid.
        Invoca(grid, "OnCellFormatting", e)
        Return e.CellStyle.BackColor
    End Function

    ' Review screens of the other products: client and pattern filter, pattern colour, Excel export, double-click to Detalles.
    <Fact>
    Public Sub Revision_por_producto_filtra_colorea_exporta_y_califica()
        ' Each tuple holds a form factory, the product table its operations go into, and the
        ' product id. The id also serves as the month of the test date and as a name suffix. Two
        ' screens share the MERCADODECAPITALES table but differ by product id (2 and 3).
        Dim pantallas As New List(Of Tuple(Of Func(Of Form), String, Integer)) From {
            Tuple.Create(Of Func(Of Form), String, Integer)(Function() New ReporteOperComer, "BANCATRADICIONAL", 1),
            Tuple.Create(Of Func(Of Form), String, Integer)(Function() New ReporteMerDin, "MERCADODECAPITALES", 2),
            Tuple.Create(Of Func(Of Form), String, Integer)(Function() New InusualesDivisas, "MERCADODECAPITALES", 3),
            Tuple.Create(Of Func(Of Form), String, Integer)(Function() New InusualesDerivados, "SOCIEDADESDEINVERSION", 4)}
        For Each p In pantallas
            Dim c = Cliente("INU PRODUCTO " & p.Item3, "INU-PRO-" & p.Item3)
            ' Using the product id as the month gives each screen its own day in 2042, for example
            ' product 3 queries 3 March. A query by date then sees only that iteration's alarms.
            Dim dia As New Date(2042, p.Item3, 3)
            Dim a = Operacion(p.Item2, c(1), 100D, dia, "REF-PRO-A" & p.Item3)
            Dim b = Operacion(p.Item2, c(1), 200D, dia, "REF-PRO-B" & p.Item3)
            ' Alarm a gets pattern 2 and alarm b gets pattern 6, both of type 2 and for the same
            ' client.
            Alarma(a, p.Item3, 2, 2, dia)
            Alarma(b, p.Item3, 6, 2, dia)
            Dim otro = Cliente("INU OTRO " & p.Item3, "INU-OTR-" & p.Item3)
            ' A third alarm, pattern 2, for a different client. The unfiltered query therefore
            ' returns 3 rows, and only the client filter can exclude this one.
            Alarma(Operacion(p.Item2, otro(1), 300D, dia, "REF-PRO-C" & p.Item3), p.Item3, 2, 2, dia)
            EnUI(Sub()
                     Limpia()
                     Dim frm = p.Item1.Invoke()
                     frm.Show()
                     ' Returning Object lets the calls below use .Value, .SelectedValue and
                     ' .PerformClick late-bound, whatever the control's type is on each screen.
                     Dim x = Function(n As String) CObj(frm.Controls.Find(n, True)(0))
                     x("dtpFechaInicio").Value = dia
                     x("dtpFechaFin").Value = dia
                     x("BtnConsul").PerformClick()
                     Dim grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid = x("C1TrueDBGrid1")
                     ' 3 rows: a, b and the other client's alarm, all on the same day.
                     Assert.Equal(3, grid.RowCount)
                     Despliega(x("cmbCliente"))
                     x("cmbCliente").SelectedValue = c(0)
                     Despliega(x("cmbCuenta"))
                     x("cmbCuenta").SelectedValue = "INU-PRO-" & p.Item3
                     Despliega(x("cmbPatron"))
                     x("cmbPatron").SelectedValue = 2
                     ' With client c, its account and pattern 2 selected, b (pattern 6) and the
                     ' other client's alarm drop out. That leaves 1 row, the one with reference
                     ' REF-PRO-A.
                     x("BtnConsul").PerformClick()
                     Assert.Equal(1, grid.RowCount)
                     Assert.Equal("REF-PRO-A" & p.Item3, grid.Columns("REFERENCIA").Text)
                     ' Column 5 of the remaining pattern-2 row must be formatted red.
                     Assert.Equal(Drawing.Color.Red, Color(grid, 5))
                     ' Respuesta is set to Yes before the export click. The workbook is then
                     ' opened from the path held in Application.LastFile and read with ClosedXML.
                     Respuesta = DialogResult.Yes
                     x("BtnExpor").PerformClick()
                     Dim libro = New ClosedXML.Excel.XLWorkbook(Microsoft.Office.Interop.Excel.Application.LastFile)
                     ' Cell text is trimmed before comparing, so padding written by the export
                     ' does not hide the reference.
                     Assert.Contains("REF-PRO-A" & p.Item3, libro.Worksheet(1).RangeUsed().Cells().Select(Function(k) k.GetString().Trim()))
                     Assert.DoesNotContain(Mensajes, Function(m) m.StartsWith("Problemas al exportar"))
                     ' The Detalles handler is registered before the double-click that opens the
                     ' form. Inside it, status 2, a description and a reason are set and saved.
                     AlAbrir(Of Detalles)(Sub(d)
                                              d.cmbEstatus.SelectedValue = 2
                                              d.txtDescripcion.Text = "En analisis " & p.Item3
                                              d.txtRazon.Text = "Monto alto"
                                              d.BtnGuardar.PerformClick()
                                          End Sub)
                     DobleClic(grid)
                     frm.Close()
                 End Sub)
            ' The row is read after EnUI returns, once the form has saved. Example: for product 1
            ' the expected row is {"2", "En analisis 1", "Monto alto"}. This shows that
            ' txtDescripcion lands in the Nota column and txtRazon in Razon.
            Dim r = Fila(a, p.Item3, 2)
            Assert.Equal({"2", "En analisis " & p.Item3, "Monto alto"}, {CStr(r(0)), CStr(r(1)), CStr(r(2))})
        Next
    End Sub

    ' Detalles: shows the alarm's status; one in status 3, 4 or 5 opens read-only, any other can be saved.
    <Fact>
    Public Sub Detalles_solo_lectura_para_estatus_cerrados()
        For Each estatus In {1, 3, 4, 5}
            EnUI(Sub()
                     ' The shared clsVaribles fields, all strings, are set before New Detalles, so
                     ' the form sees this alarm and status when it loads.
                     clsVaribles.Id_Transaccion = "1" : clsVaribles.Id_Producto = "8" : clsVaribles.Id_Patron = "2"
                     clsVaribles.Id_EstatusTransaccion = CStr(estatus)
                     Dim d As New Detalles
                     d.Show()
                     ' For estatus 1 the expected value is True, so saving is enabled. For 3, 4
                     ' and 5 it is False, and so are the reason box and the evidence button.
                     Assert.Equal(estatus = 1, d.BtnGuardar.Enabled)
                     Assert.Equal(estatus = 1, d.txtRazon.Enabled)
                     Assert.Equal(estatus = 1, d.btnAgregarEvidencia.Enabled)
                     Assert.Equal(CStr(estatus), CStr(d.cmbEstatus.SelectedValue))
                     d.Close()
                 End Sub)
        Next
    End Sub

    <Fact>
    Public Sub Revision_credito_lista_la_alarma_y_Detalles_la_califica()
        Dim c = Cliente("INU REVISION", "INU-REV-1")
        Dim dia As New Date(2041, 3, 10)
        ' An operation of 15000 on the 10th gets a pattern-2 alarm under product 8, the product id
        ' these tests pair with the CREDITO table.
        Dim id = Operacion("CREDITO", c(1), 15000D, dia, "REF-REV-1")
        Alarma(id, 8, 2, 2, dia)
        ' A second operation of 5000 the next day has no alarm. It stays out of the grid but feeds
        ' both charts.
        Operacion("CREDITO", c(1), 5000D, dia.AddDays(1), "REF-REV-2")
        Dim montos As Double() = Nothing, diarias As Double() = Nothing
        EnUI(Sub()
                 Limpia()
                 Dim frm As New InusualesCredito
                 frm.Show()
                 ' The range from the 9th to the 11th covers both operations. The grid still shows
                 ' 1 row, because only the first has an alarm.
                 frm.dtpFechaInicio.Value = dia.AddDays(-1)
                 frm.dtpFechaFin.Value = dia.AddDays(1)
                 ' An index of -1 clears the pattern and status combos, so neither filter excludes
                 ' the alarm.
                 frm.cmbPatron.SelectedIndex = -1
                 frm.cmbStatus.SelectedIndex = -1
                 Pulsa(frm.tlbInusualesDivisas, frm.btnConsultar)
                 Assert.Equal(1, frm.C1TrueDBGrid1.RowCount)
                 ' The PATRON column shows the pattern's catalogue name rather than the id 2.
                 Assert.Equal("PATRON MONTO", frm.C1TrueDBGrid1.Columns("PATRON").Text)
                 Assert.False(frm.C1TrueDBGrid1.Splits(0).DisplayColumns("idTransaccion").Visible)
                 Assert.Equal(Drawing.Color.Red, Color(frm.C1TrueDBGrid1, 5))
                 AlAbrir(Of Detalles)(Sub(d)
                                          d.BtnGuardar.PerformClick()
                                          ' Saving before any reason is given must produce this
                                          ' message. The second save, after status 3, a
                                          ' description, a reason and the 24H box are filled in,
                                          ' is the one expected to write.
                                          Assert.Contains("Debe de indicar una razon", Mensajes.Last())
                                          d.cmbEstatus.SelectedValue = 3
                                          d.txtDescripcion.Text = "Revisada"
                                          d.txtRazon.Text = "Sin sustento"
                                          d.chk24H.Checked = True
                                          d.BtnGuardar.PerformClick()
                                      End Sub)
                 ' Row 0 is selected and editing begun before the double-click that opens
                 ' Detalles.
                 frm.C1TrueDBGrid1.Row = 0
                 frm.C1TrueDBGrid1.BeginEdit(False)
                 DobleClic(frm.C1TrueDBGrid1)
                 ' The row is still listed after being set to status 3.
                 Assert.Equal(1, frm.C1TrueDBGrid1.RowCount)
                 ' Each chart's handler is registered before the label click that opens it. The
                 ' values are copied out to variables declared outside EnUI so they can be
                 ' asserted later.
                 AlAbrir(Of MontoGrafica)(Sub(g) montos = Serie(g))
                 Invoca(frm.lblMonto, "OnClick", EventArgs.Empty)
                 AlAbrir(Of FechaGrafica)(Sub(g) diarias = Serie(g))
                 Invoca(frm.lblFecha, "OnClick", EventArgs.Empty)
                 frm.Close()
             End Sub)
        ' The amount chart holds one value per operation in the range: 15000 and 5000.
        Assert.Equal({15000.0, 5000.0}, montos)
        ' The date chart holds one count per day: 1 operation on the 10th and 1 on the 11th.
        Assert.Equal({1.0, 1.0}, diarias)
        Dim r = Fila(id, 8, 2)
        ' b24H is converted with CBool before CStr, so a checked 24H box reads as "True" whatever
        ' type the column returns.
        Assert.Equal({"3", "Revisada", "Sin sustento", "True"}, {CStr(r(0)), CStr(r(1)), CStr(r(2)), CStr(CBool(r(3)))})
        Assert.Contains("Actualizacion Realizada", Mensajes)
        ' Closing with status 3 must leave an audit row with IdSuceso 112. Its text starts with
        ' 'Cierre de alarma:' and contains the client name.
        Assert.NotEmpty(Consulta("SELECT 1 FROM AUDITORIA WHERE IdSuceso = 112 AND CTxtAud LIKE 'Cierre de alarma:%INU REVISION%'").Rows)
    End Sub

    <Fact>
    Public Sub Revision_credito_filtra_por_cliente_y_cuenta()
        Dim dia As New Date(2041, 4, 12)
        Dim c = Cliente("INU CREDITO FILTRO", "INU-CRF-1")
        Alarma(Operacion("CREDITO", c(1), 700D, dia, "REF-CRF-1"), 8, 2, 2, dia)
        Dim otro = Cliente("INU CREDITO OTRO", "INU-CRF-2")
        ' A second client with the same product, pattern and day, so only the client and account
        ' filters can reduce the grid to 1 row.
        Alarma(Operacion("CREDITO", otro(1), 800D, dia, "REF-CRF-2"), 8, 2, 2, dia)
        EnUI(Sub()
                 Limpia()
                 Dim frm As New InusualesCredito
                 frm.Show()
                 frm.dtpFechaInicio.Value = dia
                 frm.dtpFechaFin.Value = dia
                 frm.cmbPatron.SelectedIndex = -1
                 frm.cmbStatus.SelectedIndex = -1
                 ' Only the account combo is dropped down before its value is set. The client
                 ' combo is set directly.
                 frm.cmbCliente.SelectedValue = c(0)
                 Despliega(frm.cmbCuenta)
                 frm.cmbCuenta.SelectedValue = "INU-CRF-1"
                 Pulsa(frm.tlbInusualesDivisas, frm.btnConsultar)
                 Assert.Equal(1, frm.C1TrueDBGrid1.RowCount)
                 Assert.Equal("REF-CRF-1", frm.C1TrueDBGrid1.Columns("NumeroReferencia").Text)
                 frm.Close()
             End Sub)
        ' No message of any kind may be shown during this filter flow.
        Assert.Empty(Mensajes)
    End Sub

    <Fact>
    Public Sub Historico_BI_marca_cliente_con_historia_y_su_detalle_la_muestra()
        Dim c = Cliente("INU HISTORIA", "INU-HIS-1")
        ' Three operations for one client: 500 in January and 900 in May, both with type-2 alarms,
        ' and 700 in February with a type-1 alarm.
        Dim antes = Operacion("BANCAINTERNACIONAL", c(1), 500D, New Date(2041, 1, 5), "REF-HIS-1")
        Dim ahora = Operacion("BANCAINTERNACIONAL", c(1), 900D, New Date(2041, 5, 5), "REF-HIS-2")
        Alarma(antes, 7, 6, 2, New Date(2041, 1, 5))
        Alarma(ahora, 7, 2, 2, New Date(2041, 5, 5))
        Dim relevante = Operacion("BANCAINTERNACIONAL", c(1), 700D, New Date(2041, 2, 5), "REF-HIS-3")
        Alarma(relevante, 7, 6, 1, New Date(2041, 2, 5))
        EnUI(Sub()
                 Limpia()
                 Dim frm As New frmHistoricoAlarmasBI
                 frm.Show()
                 ' The May range catches only the May alarm. The January and February alarms count
                 ' as this client's earlier history.
                 frm.dtpFechaInicio.Value = New Date(2041, 5, 1)
                 frm.dtpFechaFin.Value = New Date(2041, 5, 31)
                 frm.cmbCliente.SelectedIndex = -1
                 frm.cmbPatron.SelectedIndex = -1
                 frm.cmbStatus.SelectedIndex = -1
                 Pulsa(frm.tlbInusualesDivisas, frm.btnConsultar)
                 Assert.Equal(1, frm.C1TrueDBGrid1.RowCount)
                 ' Column 0 holds "X" when the client has earlier alarms.
                 Assert.Equal("X", frm.C1TrueDBGrid1.Columns(0).Text)
                 Dim previas As Integer = -1
                 AlAbrir(Of frmDetalleHistoricoBI)(Sub(d)
                                                       ' The history detail lists both earlier alarms, so
                                                       ' previas becomes 2. It is assigned inside the
                                                       ' handler and asserted only after the double-click
                                                       ' at the end.
                                                       previas = d.C1TrueDBGrid1.RowCount
                                                       ' The first row shown is the January alarm,
                                                       ' REF-HIS-1.
                                                       Assert.Equal("REF-HIS-1", d.C1TrueDBGrid1.Columns("NumeroReferencia").Text)
                                                       ' A relevant alarm opens no Detalles.
                                                       Dim editable = False
                                                       ' This flag flips only if Detalles opens. Row 1 is
                                                       ' the type-1 alarm, and double-clicking it must
                                                       ' leave the flag False.
                                                       AlAbrir(Of Detalles)(Sub(x) editable = True)
                                                       d.C1TrueDBGrid1.Row = 1
                                                       DobleClic(d.C1TrueDBGrid1)
                                                       Assert.False(editable)
                                                   End Sub)
                 frm.C1TrueDBGrid1.Row = 0
                 DobleClic(frm.C1TrueDBGrid1)
                 frm.Close()
                 Assert.Equal(2, previas)
             End Sub)
    End Sub

    ' History screens: X marks a client with earlier alarms; double-click opens the detail with them, right-click qualifies.
    <Fact>
    Public Sub Historicos_por_producto_muestran_detalle_exportan_y_califican()
        ' Item4 is the detail form type each screen should open. It is Nothing for frmMCapitales,
        ' which has no such form, so that screen skips the detail check.
        Dim pantallas As New List(Of Tuple(Of Func(Of Form), String, Integer, Type)) From {
            Tuple.Create(Of Func(Of Form), String, Integer, Type)(Function() New frmHistoricoAlarmas, "CREDITO", 8, GetType(frmDetalleHistorico)),
            Tuple.Create(Of Func(Of Form), String, Integer, Type)(Function() New frmHistoricoAlarmasBT, "BANCATRADICIONAL", 1, GetType(frmDetalleHistoricoBT)),
            Tuple.Create(Of Func(Of Form), String, Integer, Type)(Function() New frmHistoricoAlarmasDIV, "DIVISAS", 11, GetType(frmDetalleHistoricoDIV)),
            Tuple.Create(Of Func(Of Form), String, Integer, Type)(Function() New frmMCapitales, "MERCADODECAPITALES", 2, Nothing)}
        ' The Divisas screen (product 11) exports to this CSV in the temp folder, while the others
        ' write an Excel file.
        Dim csv = IO.Path.Combine(IO.Path.GetTempPath(), "Reporte.csv")
        For Each p In pantallas
            Dim c = Cliente("INU HISTO " & p.Item3, "INU-HIS-P" & p.Item3)
            ' Per product, the earlier operation falls on day 1 and the current one on day 20 of
            ' month = product id. For example, product 8 uses 1 August and 20 August 2043.
            Dim antes = Operacion(p.Item2, c(1), 50D, New Date(2043, p.Item3, 1), "REF-HIA-" & p.Item3)
            Dim ahora = Operacion(p.Item2, c(1), 70D, New Date(2043, p.Item3, 20), "REF-HIB-" & p.Item3)
            Alarma(antes, p.Item3, 6, 2, New Date(2043, p.Item3, 1))
            Alarma(ahora, p.Item3, 2, 2, New Date(2043, p.Item3, 20))
            ' The CSV is deleted before each iteration, so a file left by an earlier run or screen
            ' cannot satisfy the Divisas assertion.
            IO.File.Delete(csv)
            EnUI(Sub()
                     Limpia()
                     Dim frm = p.Item1.Invoke()
                     frm.Show()
                     Dim x = Function(n As String) CObj(frm.Controls.Find(n, True)(0))
                     Dim barra As ToolBar = x("tlbInusualesDivisas")
                     ' Toolbar buttons are looked up by their text, because the button fields are
                     ' named differently on each screen.
                     Dim boton = Function(t As String) barra.Buttons.Cast(Of ToolBarButton).First(Function(k) k.Text = t)
                     ' The 15th to the 25th includes day 20 but not day 1. The grid therefore
                     ' shows only the current alarm, marked X because of the day-1 one.
                     x("dtpFechaInicio").Value = New Date(2043, p.Item3, 15)
                     x("dtpFechaFin").Value = New Date(2043, p.Item3, 25)
                     Pulsa(barra, boton("Consultar"))
                     Dim grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid = x("C1TrueDBGrid1")
                     Assert.Equal(1, grid.RowCount)
                     Assert.Equal("X", grid.Columns(0).Text)
                     Respuesta = DialogResult.Yes
                     Pulsa(barra, boton("Exportar"))
                     If p.Item3 = 11 Then
                         Assert.Contains("REF-HIB-11", IO.File.ReadAllText(csv))
                     Else
                         Assert.Contains("REF-HIB-" & p.Item3, New ClosedXML.Excel.XLWorkbook(Microsoft.Office.Interop.Excel.Application.LastFile).Worksheet(1).RangeUsed().Cells().Select(Function(k) k.GetString().Trim()))
                     End If
                     ' When no detail form is expected, visto starts True and the assertion on it
                     ' passes without a double-click.
                     Dim visto = p.Item4 Is Nothing
                     If p.Item4 IsNot Nothing Then
                         AlAbrir(Of Form)(Sub(d)
                                              visto = True
                                              Dim g As C1.Win.C1TrueDBGrid.C1TrueDBGrid = d.Controls.Find("C1TrueDBGrid1", True)(0)
                                              Assert.Equal("REF-HIA-" & p.Item3, g.Columns("NumeroReferencia").Text)
                                          End Sub, Function(d) d.GetType() Is p.Item4)
                         DobleClic(grid)
                     End If
                     Assert.True(visto)
                     AlAbrir(Of Detalles)(Sub(d)
                                              d.cmbEstatus.SelectedValue = 2
                                              d.txtRazon.Text = "Historia revisada"
                                              d.BtnGuardar.PerformClick()
                                          End Sub)
                     ' A right mouse-down at client point (5, 30) on the grid is the action that
                     ' opens Detalles here.
                     Invoca(grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 30, 0))
                     frm.Close()
                 End Sub)
            ' The current alarm, pattern 2, must now have status 2 and the reason entered in
            ' Detalles.
            Assert.Equal({"2", "Historia revisada"}, {CStr(Fila(ahora, p.Item3, 2)(0)), CStr(Fila(ahora, p.Item3, 2)(2))})
        Next
    End Sub

    <Fact>
    Public Sub Gestion_grupal_cierra_todas_las_alarmas_consultadas()
        Dim c = Cliente("INU GRUPAL", "INU-GRU-1")
        Dim dia As New Date(2041, 7, 7)
        Dim a = Operacion("MERCADODECAPITALES", c(1), 100D, dia, "REF-GRU-1")
        Dim b = Operacion("MERCADODECAPITALES", c(1), 200D, dia, "REF-GRU-2")
        Alarma(a, 3, 2, 2, dia)
        ' Two alarms of product 3 on the same day with different patterns, 2 and 6. Both are meant
        ' to close in one group action.
        Alarma(b, 3, 6, 2, dia)
        EnUI(Sub()
                 Limpia()
                 Dim frm As New InusualesDivisas
                 frm.Show()
                 frm.dtpFechaInicio.Value = dia
                 frm.dtpFechaFin.Value = dia
                 frm.BtnConsul.PerformClick()
                 AlAbrir(Of CierreGrupal)(Sub(g)
                                              ' The group form lists every consulted transaction
                                              ' id, each followed by a semicolon. For example, ids
                                              ' 17 and 18 give "17;18;".
                                              Assert.Equal(a & ";" & b & ";", g.txtLista.Text)
                                              g.BtnGuardar.PerformClick()
                                              ' Saving with no description and no reason is
                                              ' rejected. The second save after filling both in is
                                              ' the one that writes.
                                              Assert.Contains("Debe de indicar una descripción y razón", Mensajes.Last())
                                              g.cmbEstatus.SelectedValue = 3
                                              g.txtDescripcion.Text = "Cierre en grupo"
                                              g.txtRazon.Text = "Operaciones conocidas"
                                              g.BtnGuardar.PerformClick()
                                          End Sub)
                 frm.BtnGrupal.PerformClick()
                 Assert.Equal("Actualización grupal realizada", Mensajes.Last())
                 frm.Close()
             End Sub)
        ' Both alarms end in status 3. Between the two rows, the check covers that the description
        ' went to Nota and the reason to Razon for the whole group.
        Assert.Equal({"3", "Cierre en grupo"}, {CStr(Fila(a, 3, 2)(0)), CStr(Fila(a, 3, 2)(1))})
        Assert.Equal({"3", "Operaciones conocidas"}, {CStr(Fila(b, 3, 6)(0)), CStr(Fila(b, 3, 6)(2))})
    End Sub

    ' Related persons of an alarm, from Detalles: added, listed and edited.
    <Fact>
    Public Sub Personas_relacionadas_se_agregan_y_editan()
        ' An institution catalogue row whose name the persons grid must show for key INU1.
        Consulta("INSERT INTO cat_CASFIM_ext (Clave, RazonSocial) VALUES ('INU1', 'BANCO INU')")
        EnUI(Sub()
                 Limpia()
                 ' Transaction 424242 has no operation behind it. Only the shared ids are set
                 ' before Detalles is created.
                 clsVaribles.Id_Transaccion = "424242" : clsVaribles.Id_Producto = "8" : clsVaribles.Id_Patron = "2" : clsVaribles.Id_EstatusTransaccion = "1"
                 Dim d As New Detalles
                 d.Show()
                 AlAbrir(Of PersonasRelacionadas)(
                     Sub(l)
                         Dim barra = l.tlbOperatividadBaja
                         ' The detail handler is registered before Nuevo is clicked. The first
                         ' save, with all fields empty, must show the validation message, and the
                         ' second save, with account, institution and name filled in, adds the
                         ' person.
                         AlAbrir(Of PersonasRelacionadasDet)(Sub(n)
                                                                 n.btnGuardar.PerformClick()
                                                                 Assert.Equal("Revise por favor los datos de cuenta, institución y nombre.", Mensajes.Last())
                                                                 n.txtNoCuenta.Text = "998877"
                                                                 n.cboClaveInst.SelectedValue = "INU1"
                                                                 n.txtNombre.Text = "Tercero"
                                                                 n.btnGuardar.PerformClick()
                                                             End Sub)
                         Pulsa(barra, barra.Buttons.Cast(Of ToolBarButton).First(Function(k) k.Text = "Nuevo"))
                         Assert.Equal(1, l.dtgPersonas.RowCount)
                         ' The grid shows the institution's name from the catalogue, not its key
                         ' INU1.
                         Assert.Equal("BANCO INU", l.dtgPersonas.Columns("Institucion").Text)
                         ' A second handler, for the double-click that edits the listed person.
                         ' The institution chosen earlier must come back selected.
                         AlAbrir(Of PersonasRelacionadasDet)(Sub(n)
                                                                 Assert.Equal("INU1", CStr(n.cboClaveInst.SelectedValue))
                                                                 n.txtApaterno.Text = "Relacionado"
                                                                 n.btnGuardar.PerformClick()
                                                             End Sub)
                         DobleClic(l.dtgPersonas)
                     End Sub)
                 d.btnPersonasRelacionadas.PerformClick()
                 d.Close()
             End Sub)
        Dim r = Consulta("SELECT IdTipoAlarma, NoCuenta, Nombre, APaterno FROM PersonasRelacionadas WHERE IdTransaccion = 424242").Rows
        Assert.Equal(1, r.Count)
        ' Exactly 1 row after the edit, so editing updated the person rather than adding another.
        ' The row holds alarm type 2, the account, the name and the paternal surname added in the
        ' edit.
        Assert.Equal({"2", "998877", "Tercero", "Relacionado"}, r(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
    End Sub

    <Fact>
    Public Sub Nueva_inusual_se_captura_y_califica_desde_la_transaccion()
        Dim c = Cliente("INU NUEVA", "INU-NUE-1")
        Dim dia As New Date(2041, 8, 8)
        ' This operation is created without an alarm. The screen is expected to list it so an
        ' alarm can be captured for it.
        Dim id = Operacion("CREDITO", c(1), 7777D, dia, "REF-NUE-1")
        EnUI(Sub()
                 Limpia()
                 Dim frm As New FrmNewInsuales
                 frm.Show()
                 frm.CMBProducto.SelectedValue = 8
                 frm.CMBCliente.SelectedValue = c(0)
                 frm.DTMFecha1.Value = dia
                 frm.DTMFecha2.Value = dia
                 frm.BtnConsultar.PerformClick()
                 ' Product 8, client c and the single day leave exactly this operation in the
                 ' grid.
                 Assert.Equal(1, frm.GridCentral.RowCount)
                 AlAbrir(Of FRCalificacion)(Sub(f)
                                                f.BTAceptar.PerformClick()
                                                ' Accepting with no pattern is refused with this
                                                ' message.
                                                Assert.Contains("Es necesario el patrón", Mensajes.Last())
                                                ' The pattern combo is focused and both combos
                                                ' dropped down before their values are set.
                                                f.CBPatron.Focus()
                                                Despliega(f.CBPatron)
                                                Despliega(f.CBEstatus)
                                                f.CBPatron.SelectedValue = 4
                                                f.CBEstatus.SelectedValue = 2
                                                f.TXTRazon.Text = "Monto atipico"
                                                ' The description is pre-filled from the operation
                                                ' and includes its amount, 7777.
                                                Assert.Contains("7777", f.TXTDescripcion.Text)
                                                f.BTAceptar.PerformClick()
                                            End Sub)
                 DobleClic(frm.GridCentral)
                 ' The message is compared exactly, including its trailing space.
                 Assert.Equal("Operación satisfactoria ", Mensajes.Last())
                 ' After qualifying, the operation leaves the grid.
                 Assert.Equal(0, frm.GridCentral.RowCount)
                 frm.Close()
             End Sub)
        ' The new alarm is stored under pattern 4 and product 8, with type 2, status 2 and the
        ' reason given.
        Dim r = Consulta("SELECT IdTipoAlarma, IdEstatusAlarma, Razon FROM TransaccionReporte WHERE IdTransaccion = @p0 AND IdProducto = 8 AND IdPatron = 4", id).Rows(0)
        Assert.Equal({"2", "2", "Monto atipico"}, {CStr(r(0)), CStr(r(1)), CStr(r(2))})
    End Sub

    <Fact>
    Public Sub Fraccionadas_lista_sus_partes_exporta_y_el_detalle_guarda_estatus()
        Dim c = Cliente("INU FRACCION", "INU-FRA-1")
        Dim dia As New Date(2041, 9, 9)
        Dim p1 = Operacion("CREDITO", c(1), 4000D, dia, "REF-FRA-1")
        Dim p2 = Operacion("CREDITO", c(1), 4500D, dia, "REF-FRA-2")
        ' The pairs (p2, p2) and (p2, p1) make p2 the head of a fractioned group whose parts are
        ' p2 and p1. The alarm goes on p2 under pattern 104.
        Consulta("INSERT INTO FraccionadasDET VALUES (@p0, @p0), (@p0, @p1)", p2, p1)
        Alarma(p2, 8, 104, 2, dia)
        Dim b1 = Operacion("BANCATRADICIONAL", c(1), 3000D, dia, "REF-FRA-3")
        Dim b2 = Operacion("BANCATRADICIONAL", c(1), 3500D, dia, "REF-FRA-4")
        ' The same grouping for two BANCATRADICIONAL operations, with their alarm under product 1.
        Consulta("INSERT IGNORE INTO FraccionadasDET VALUES (@p0, @p0), (@p0, @p1)", b2, b1)
        Alarma(b2, 1, 104, 2, dia)
        EnUI(Sub()
                 Limpia()
                 Dim frm As New FRMFraccionadas
                 frm.Show()
                 frm.cboProducto.SelectedValue = 8
                 frm.dtpFechaInicial.Value = dia
                 frm.dtpFechaFinal.Value = dia
                 Pulsa(frm.tlbCliente, frm.btnBuscar)
                 Assert.Equal(1, frm.dgvFraccionada.Rows.Count)
                 ' The row's amount is the sum of the parts: 4000 + 4500 = 8500. The total field
                 ' counts the 2 parts.
                 Assert.Equal(8500D, CDec(frm.dgvFraccionada.Item("MONTO", 0).Value))
                 Assert.Equal("2", frm.txtTotFraccionada.Text)
                 Respuesta = DialogResult.Yes
                 Pulsa(frm.tlbCliente, frm.btnExportar)
                 Dim libro = New ClosedXML.Excel.XLWorkbook(Microsoft.Office.Interop.Excel.Application.LastFile)
                 Assert.Contains("REF-FRA-1", libro.Worksheet(1).RangeUsed().Cells().Select(Function(x) x.GetString()))
                 AlAbrir(Of FrmFraccionadaDET)(Sub(d)
                                                   ' The detail opened from row 0 lists both parts with
                                                   ' product name "Credito".
                                                   Assert.Equal(2, Enumerable.Range(0, d.C1TrueDBGrid1.RowCount).Count(Function(i) CStr(d.C1TrueDBGrid1(i, "Producto")) = "Credito"))
                                                   d.BTExportar.PerformClick()
                                                   Assert.Equal("Exportación completa", Mensajes.Last())
                                               End Sub)
                 ' A double-click on cell (column 2, row 0) opens the parts detail.
                 Invoca(frm.dgvFraccionada, "OnCellDoubleClick", New DataGridViewCellEventArgs(2, 0))
                 AlAbrir(Of Detalles)(Sub(d)
                                          d.cmbEstatus.SelectedValue = 4
                                          d.txtRazon.Text = "Estructuracion confirmada"
                                          d.BtnGuardar.PerformClick()
                                      End Sub)
                 ' Column -1 is the row header. Its rectangle plus 5 pixels gives a point inside
                 ' row 0's header, and a double-click there opens Detalles.
                 Dim cabecera = frm.dgvFraccionada.GetCellDisplayRectangle(-1, 0, False)
                 Invoca(frm.dgvFraccionada, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, cabecera.X + 5, cabecera.Y + 5, 0))
                 ' Banca Tradicional's detail finds its product too.
                 frm.cboProducto.SelectedValue = 1
                 Pulsa(frm.tlbCliente, frm.btnBuscar)
                 Dim partes = 0
                 ' After switching to product 1 and searching again, the detail must show the two
                 ' BANCATRADICIONAL parts named "Banca Tradicional".
                 AlAbrir(Of FrmFraccionadaDET)(Sub(d) partes = Enumerable.Range(0, d.C1TrueDBGrid1.RowCount).Count(Function(i) CStr(d.C1TrueDBGrid1(i, "Producto")) = "Banca Tradicional"))
                 Invoca(frm.dgvFraccionada, "OnCellDoubleClick", New DataGridViewCellEventArgs(2, 0))
                 Assert.Equal(2, partes)
                 frm.Close()
             End Sub)
        Assert.Contains("Actualizacion Realizada", Mensajes)
        Dim r = Fila(p2, 8, 104)
        ' The Detalles save on the header double-click set the credit group's alarm to status 4,
        ' with the reason given.
        Assert.Equal({"4", "Estructuracion confirmada"}, {CStr(r(0)), CStr(r(2))})
    End Sub

    <Fact>
    Public Sub Operacion_sin_transaccion_se_registra_y_rechaza_estatus_enviado()
        Consulta("INSERT INTO CAT_PAIS (ISO, PAIS) VALUES ('ZI', 'PAIS INU')")
        ' State 33 is inserted only if missing. The plaza below is attached to it.
        Consulta("INSERT INTO Cat_Estado (IdEstado, Estado, IdPais) SELECT 33, 'ESTADO INU', 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM Cat_Estado WHERE IdEstado = 33)")
        Consulta("INSERT INTO CAT_PLAZA (PLAZA, IdEstado) VALUES ('PLAZA INU', 33)")
        Consulta("INSERT INTO CAT_ACTIVIDADECONOMICA (IdActividadEconomica, ActividadEconomica) VALUES ('INU01', 'ACTIVIDAD INU')")
        EnUI(Sub()
                 Limpia()
                 Dim frm As New OperInuSinTran
                 frm.Show()
                 frm.txtNombre.Text = "Persona Sintran"
                 frm.txtApePaterno.Text = "Inu"
                 frm.txtRFC.Text = "PESI800101AAA"
                 frm.txtDomicilio.Text = "Calle 1"
                 frm.txtColonia.Text = "Centro"
                 frm.txtTelefono.Text = "5550000"
                 frm.cmbActEconom.SelectedValue = "INU01"
                 frm.txtNota.Text = "Efectivo sin cuenta"
                 frm.txtRazon.Text = "Sin relacion comercial"
                 frm.cboNacionalidad.SelectedValue = "ZI"
                 frm.cboProducto.SelectedValue = 8
                 frm.cmbEstado.SelectedValue = 33
                 ' Closing the state drop-down after choosing 33 is what lets the plaza combo
                 ' offer a row. The CIUDAD assertion at the end expects index 0 to be PLAZA INU.
                 Invoca(frm.cmbEstado, "OnDropDownClosed", EventArgs.Empty)
                 frm.cmbPlaza.SelectedIndex = 0
                 ' Status 5 must be refused, with a message naming the 'Enviado' status. Status 1
                 ' is then accepted.
                 frm.cmbEstatusOper.SelectedValue = 5
                 frm.BtnAlta.PerformClick()
                 Assert.Contains("estatus 'Enviado'", Mensajes.Last())
                 frm.cmbEstatusOper.SelectedValue = 1
                 frm.BtnAlta.PerformClick()
                 Assert.Equal("Registro creado o actualizado correctamente.", Mensajes.Last())
                 frm.Close()
             End Sub)
        ' The row is found by the name in upper case, although it was typed in mixed case.
        Dim r = Consulta("SELECT IDPRODUCTO, IDPATRON, IDALARMA, RFC, CIUDAD FROM OperacionesSinTran WHERE NOMBRE = 'PERSONA SINTRAN'").Rows(0)
        ' The saved row must have product 8, pattern 4 and alarm 2. Its CIUDAD holds the plaza's
        ' IDPLAZA, not the plaza's name.
        Assert.Equal({"8", "4", "2", "PESI800101AAA", CStr(Consulta("SELECT IDPLAZA FROM CAT_PLAZA WHERE PLAZA = 'PLAZA INU'").Rows(0)(0))}, {CStr(r(0)), CStr(r(1)), CStr(r(2)), CStr(r(3)), CStr(r(4))})
    End Sub

    <Fact>
    Public Sub Evidencia_se_guarda_y_se_lista_con_sus_bytes()
        ' 3000 bytes cycling through 0 to 250: byte 251 is 0 again, and byte 2999 is 2999 mod 251
        ' = 238.
        Dim datos = Enumerable.Range(0, 3000).Select(Function(i) CByte(i Mod 251)).ToArray()
        EnUI(Sub()
                 Dim sql As New SenteciasSQL.ClassSQL
                 ' The file is stored under product 8, pattern 2 and transaction 987654, and the
                 ' call must report success.
                 Assert.True(sql.IngresaArchivoAlarma("8", "2", "987654", "evidencia.pdf", datos))
                 ' The three ids are set in the initializer, before Show, so the list loads this
                 ' alarm's files.
                 Dim lista As New frmListaEvidenciasAlarmas With {.Id_Producto = "8", .Id_Patron = "2", .Id_Transaccion = "987654"}
                 lista.Show()
                 Assert.Equal(1, lista.grdLista.RowCount)
                 Assert.Equal("evidencia.pdf", lista.grdLista.Columns(1).Text)
                 ' Column 0 of the list is the key passed to ObtenerArchivoAlarma, and the bytes
                 ' returned must equal the 3000 stored.
                 Assert.Equal(datos, sql.ObtenerArchivoAlarma(lista.grdLista.Columns(0).Text))
                 lista.Close()
             End Sub)
    End Sub

    ' The older fractioned screen (nothing opens it): Buscar fills the grid by dates, client, account and product and counts it.
    <Fact>
    Public Sub Fraccionadas_anterior_busca_por_cliente_y_cuenta()
        Dim c = Cliente("INU RFRAC", "INU-RFR-1"), otro = Cliente("INU RFRAC OTRO", "INU-RFR-2")
        Dim dia As New Date(2041, 10, 23)
        ' Two clients with one pattern-104 alarm each on the same day. The first search by date
        ' and product counts both.
        Alarma(Operacion("CREDITO", c(1), 7000D, dia, "REF-RFR-1"), 8, 104, 2, dia)
        Alarma(Operacion("CREDITO", otro(1), 7100D, dia, "REF-RFR-2"), 8, 104, 2, dia)
        EnUI(Sub()
                 Limpia()
                 Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX") ' its SQL writes dates as the culture does
                 Dim frm As New RepFraccionadas
                 frm.Show()
                 frm.DateTimePicker1.Value = dia
                 frm.DateTimePicker2.Value = dia
                 frm.cboProducto.SelectedValue = 8
                 Pulsa(frm.tlbCliente, frm.btnBuscar)
                 ' Label21 shows the row count: 2 before the client and account filters are
                 ' applied.
                 Assert.Equal("2", frm.Label21.Text)
                 Despliega(frm.cboCliente)
                 frm.cboCliente.SelectedValue = c(0)
                 Despliega(frm.cboCuenta)
                 frm.cboCuenta.SelectedValue = "INU-RFR-1"
                 frm.cboCuenta.SelectionLength = 0 ' the chosen account's text no longer highlighted
                 Pulsa(frm.tlbCliente, frm.btnBuscar)
                 Dim t = CType(frm.dtgFraccionadas.DataSource, DataTable)
                 ' After filtering by client c and account INU-RFR-1, the data source holds only
                 ' that account's row.
                 Assert.Equal({"INU-RFR-1"}, t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("CUENTA"))))
                 Assert.Equal("1", frm.Label21.Text)
                 Assert.Equal(1, frm.dtgFraccionadas.VisibleRowCount) ' the grid shows the new search, not the first one
                 frm.Close()
                 ' The original culture is put back at the end of the block, so later tests run
                 ' under the thread's earlier culture.
                 Threading.Thread.CurrentThread.CurrentCulture = cultura
             End Sub)
    End Sub
End Class
