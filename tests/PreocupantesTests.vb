Imports CLIENTE

''' <summary>
''' Worrying operations (area PRE: report, administration, reported employee, related accounts,
''' without transaction) and relevant operations (area REL).
''' </summary>
<Collection("UI")>
Public Class PreocupantesTests
    ''' <summary>
    ''' Every helper stamps its rows with this one date, and every screen filters from it to itself,
    ''' so each query window holds exactly the rows that the test set up. Changing it means the
    ''' operations and alarms written here must move with it.
    ''' </summary>
    Private Shared ReadOnly Dia As New Date(2033, 5, 17)

    ''' <summary>
    ''' Returns the first column of the first row as an Integer. An empty result makes Rows(0)
    ''' throw, and a NULL from MAX makes CInt throw, so a missing setup row fails here rather than
    ''' in a later assertion.
    ''' </summary>
    Private Shared Function Id(ByVal sql As String, ByVal ParamArray valores() As Object) As Integer
        Return CInt(Consulta(sql, valores).Rows(0)(0))
    End Function

    ' An officer's client with an account in a product table and one operation on Dia; returns {IdFuncionario, IdTransaccion, IdCuenta}.
    Private Shared Function Operacion(ByVal nombre As String, ByVal tabla As String, ByVal producto As Integer, ByVal monto As Decimal) As Integer()
        ' The officer's name is nombre with the surname FUNC; the listing test's audit check
        ' searches for that pair, for example "PRE LISTA FUNC".
        Consulta("INSERT INTO FUNCIONARIO (Nombre, ApellidoPaterno) VALUES (@p0, 'FUNC')", nombre)
        ' MAX picks the newest officer with this name, so rows left by an earlier run do not break
        ' the lookup.
        Dim func = Id("SELECT MAX(IdFuncionario) FROM FUNCIONARIO WHERE Nombre = @p0", nombre)
        Consulta("INSERT INTO CLIENTE (CLIENTENOM, APATERNO, TipoPersona) VALUES (@p0, 'PRE', 1)", nombre)
        Dim cli = Id("SELECT MAX(idcliente) FROM CLIENTE WHERE CLIENTENOM = @p0", nombre)
        ' The account links the new client to the new officer. That officer link is what lets the
        ' report and administration screens find the operation when they filter by officer, and
        ' the number "C-" plus nombre is what several tests assert on.
        Consulta("INSERT INTO CUENTA (idcliente, no_cuenta, IdProducto, IdFuncionario) VALUES (@p0, @p1, @p2, @p3)", cli, "C-" & nombre, producto, func)
        Dim cta = Id("SELECT IdCuenta FROM CUENTA WHERE no_cuenta = @p0", "C-" & nombre)
        ' The table name is concatenated because an identifier cannot be a parameter; callers pass
        ' CREDITO, BANCATRADICIONAL or BANCAINTERNACIONAL. Monto is bound to both Monto and
        ' MontoMB, and the reference "R-" plus nombre is what the listing and export checks look
        ' for.
        Consulta("INSERT INTO " & tabla & " (IdCuenta, IdSubProducto, IdMoneda, Monto, MontoMB, Fecha, NumeroReferencia) VALUES (@p0, 1, 1, @p1, @p1, @p2, @p3)", cta, monto, Dia, "R-" & nombre)
        ' Callers index the result: 0 is the officer, 1 the transaction and 2 the account.
        Return {func, Id("SELECT MAX(IdTransaccion) FROM " & tabla & " WHERE NumeroReferencia = @p0", "R-" & nombre), cta}
    End Function

    ''' <summary>
    ''' Puts an alarm on an existing transaction with status 1, sub-product 1 and date Dia. The
    ''' product passed must be the one the operation was written under, for the report screens to
    ''' list it.
    ''' </summary>
    Private Shared Sub Alarma(ByVal idTran As Integer, ByVal producto As Integer, ByVal patron As Integer, ByVal tipo As Integer)
        Consulta("INSERT INTO TransaccionReporte (IdTransaccion, IdProducto, IdSubProducto, IdPatron, IdTipoAlarma, IdEstatusAlarma, Fecha, Nota, Razon) VALUES (@p0, @p1, 1, @p2, @p3, 1, @p4, 'nota', 'razon')", idTran, producto, patron, tipo, Dia)
    End Sub

    ' A state (the screens list ids 1..33) with one city; returns {IdEstado, IdPlaza}.
    Private Shared Function Plaza(ByVal nombre As String, ByVal est As Integer) As Integer()
        ' The NOT EXISTS guard makes this insert repeatable, because the id is supplied rather
        ' than generated and two tests use state 30.
        Consulta("INSERT INTO Cat_Estado (IdEstado, Estado, IdPais) SELECT @p0, 'ESTADO PRE', 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM Cat_Estado WHERE IdEstado = @p0)", est)
        ' A new city row is added on every call, even for a name already present; the MAX lookup
        ' below returns the newest one.
        Consulta("INSERT INTO CAT_PLAZA (PLAZA, IdEstado) VALUES (@p0, @p1)", nombre, est)
        ' The economic activity that the detail and no-transaction screens pick is created once
        ' under the same guard, so any of those tests may run first.
        Consulta("INSERT INTO CAT_ACTIVIDADECONOMICA (IdActividadEconomica, ActividadEconomica) SELECT '9400001', 'ACTIVIDAD PRE' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM CAT_ACTIVIDADECONOMICA WHERE IdActividadEconomica = '9400001')")
        Return {est, Id("SELECT MAX(IDPLAZA) FROM CAT_PLAZA WHERE PLAZA = @p0", nombre)}
    End Function

    ''' <summary>
    ''' Opens the worrying-operations report and runs one query for a product on Dia. Passing
    ''' Nothing for funcionario leaves the officer combo as the form sets it.
    ''' </summary>
    Private Shared Function Reporte(ByVal producto As Integer, ByVal funcionario As Object) As ReporteOperPreo
        Dim frm As New ReporteOperPreo
        ' The form is shown before any filter is written, so its Load handler has already run when
        ' the values are set.
        frm.Show()
        frm.cmbProducto.SelectedValue = producto
        If funcionario IsNot Nothing Then frm.cmbFuncionario.SelectedValue = funcionario
        frm.dtpFechaInicial.Value = Dia
        frm.dtpFechaFinal.Value = Dia
        ' The query runs here, so callers receive a form whose grid is already filled.
        frm.btnConsulta.PerformClick()
        Return frm
    End Function

    ''' <summary>
    ''' Two alarms share a product but not an officer. Filtering by the first officer must leave one
    ''' row, which is then exported; after clearing, a query without a product must be refused with
    ''' the product warning.
    ''' </summary>
    <Fact>
    Public Sub Reporte_preocupantes_lista_por_funcionario_exporta_y_pide_producto()
        Dim a = Operacion("PRE LISTA", "CREDITO", 8, 250000D)
        Dim b = Operacion("PRE OTRO", "CREDITO", 8, 1000D)
        Alarma(a(1), 8, 1, 3)
        Alarma(b(1), 8, 1, 3)
        EnUI(Sub()
                 Limpia()
                 Dim frm = Reporte(8, a(0))
                 ' Only a's operation passes the officer filter; b differs from it only in officer
                 ' and amount.
                 Assert.Equal(1, frm.DataGrid1.RowCount)
                 Assert.Equal("R-PRE LISTA", frm.DataGrid1(0, "NUMEROREFERENCIA"))
                 ' The transaction id is part of the grid's data but not displayed.
                 Assert.False(frm.DataGrid1.Splits(0).DisplayColumns("IDTRANSACCION").Visible)
                 ' Yes answers the question that the print button asks before exporting; the
                 ' workbook saved at Application.LastFile is then read back with ClosedXML.
                 Respuesta = DialogResult.Yes
                 frm.BtnImprimir.PerformClick()
                 Dim libro = New ClosedXML.Excel.XLWorkbook(Microsoft.Office.Interop.Excel.Application.LastFile)
                 Assert.Contains("R-PRE LISTA", libro.Worksheet(1).RangeUsed().Cells().Select(Function(x) x.GetString()))
                 Respuesta = DialogResult.OK
                 frm.BtnLimpiar.PerformClick()
                 frm.btnConsulta.PerformClick()
                 ' Limpiar leaves the product combo empty, so the query is refused: the grid gets
                 ' no data source and the last message is the product warning.
                 Assert.Null(frm.DataGrid1.DataSource)
                 Assert.Equal("Es necesario Seleccionar un Producto, favor de Validar", Mensajes.Last())
                 frm.Close()
             End Sub)
        ' Exactly one audit entry of kind 118 must name the officer as Nombre plus the FUNC
        ' surname from Operacion; it is counted after EnUI, once the form has closed.
        Assert.Equal(1, Id("SELECT COUNT(*) FROM AUDITORIA WHERE IdSuceso = 118 AND CTxtAud LIKE '%funcionario:PRE LISTA FUNC%'"))
    End Sub

    ''' <summary>
    ''' Double-clicking a report row opens Detalles for that alarm and leaves the chosen transaction
    ''' id in clsVaribles.
    ''' </summary>
    <Fact>
    Public Sub Reporte_abre_Detalles_de_la_alarma()
        Dim a = Operacion("PRE DETALLES", "BANCATRADICIONAL", 1, 5000D)
        Alarma(a(1), 1, 1, 3)
        Dim vistos As New List(Of String)
        EnUI(Sub()
                 Limpia()
                 Dim frm = Reporte(1, a(0))
                 ' AlAbrir registers a callback for the next Detalles form to open, so it must be
                 ' set before the double-click that opens it.
                 AlAbrir(Of Detalles)(Sub(d) vistos.Add(d.IdTipoAlarma))
                 ' OnDoubleClick is protected, so Invoca calls it directly, standing in for the
                 ' user's double-click on the current row.
                 Invoca(frm.DataGrid1, "OnDoubleClick", EventArgs.Empty)
                 frm.Close()
             End Sub)
        ' IdTipoAlarma is compared as the string "3", the alarm type given to Alarma above.
        Assert.Equal({"3"}, vistos.ToArray())
        ' Id_Transaccion holds the id as text, which is why the integer is turned into a string
        ' for the comparison.
        Assert.Equal(a(1).ToString(), clsVaribles.Id_Transaccion)
    End Sub

    ''' <summary>
    ''' The reported-employee detail refuses a save without RFC and accepts it once the RFC is
    ''' typed. On reopening it shows the stored values, and the stored row carries the RFC, the city
    ''' and the alarm's pattern.
    ''' </summary>
    <Fact>
    Public Sub Detalle_guarda_y_vuelve_a_leer_el_funcionario_reportado_y_pide_el_RFC()
        Dim a = Operacion("PRE EMPLEADO", "CREDITO", 8, 7000D)
        Alarma(a(1), 8, 1, 3)
        ' State 30 with the city PRE CIUDAD; p(0) and p(1) are then chosen in the detail's state
        ' and city combos.
        Dim p = Plaza("PRE CIUDAD", 30)
        EnUI(Sub()
                 Limpia()
                 Dim frm = Reporte(8, a(0))
                 ' The row is selected so that btnDetalle opens the detail of this alarm.
                 frm.DataGrid1.Rows(0).Selected = True
                 AlAbrir(Of OperPreoAdminDetalle)(Sub(d)
                                                      d.txtNombre.Text = "Ana"
                                                      d.txtApePaterno.Text = "Rios"
                                                      d.dtpFechaNac.Value = New Date(1985, 3, 7)
                                                      d.txtDomicilio.Text = "Reforma 10"
                                                      d.txtColonia.Text = "Centro"
                                                      d.cmbEstado.SelectedValue = p(0)
                                                      d.cmbPlaza.SelectedValue = p(1)
                                                      d.txtTelefono.Text = "5550001"
                                                      d.cmbActEconom.SelectedValue = "9400001"
                                                      ' This first save has no RFC and yields "Definir el
                                                      ' RFC."; the second save, after the RFC is typed,
                                                      ' yields the success message, and the assertion
                                                      ' below expects both in that order.
                                                      d.BtnAlta.PerformClick()
                                                      d.txtRFC.Text = "RIAA850307XY1"
                                                      d.BtnAlta.PerformClick()
                                                  End Sub)
                 frm.btnDetalle.PerformClick()
                 Assert.Equal({"Definir el RFC.", "Registro actualizado correctamente."}, Mensajes.ToArray())
                 AlAbrir(Of OperPreoAdminDetalle)(Sub(d)
                                                      ' Names come back upper-cased and the empty maternal
                                                      ' surname comes back as XXXX. The city and activity
                                                      ' combos show the names that Plaza created.
                                                      Assert.Equal({"ANA", "RIOS", "XXXX", "PRE CIUDAD", "ACTIVIDAD PRE"}, {d.txtNombre.Text, d.txtApePaterno.Text, d.txtApeMaterno.Text, d.cmbPlaza.Text, d.cmbActEconom.Text})
                                                      ' Only the date part is compared, so a time of day
                                                      ' kept by the picker does not matter.
                                                      Assert.Equal(New Date(1985, 3, 7), d.dtpFechaNac.Value.Date)
                                                  End Sub)
                 frm.btnDetalle.PerformClick()
                 frm.Close()
             End Sub)
        ' The stored row is keyed by transaction, product 8 and alarm 3, the same triple that
        ' Alarma wrote to TransaccionReporte; IdPatron 1 is that alarm's pattern.
        Dim r = Consulta("SELECT RFC, IdPlaza, IdPatron FROM FuncionarioReportado WHERE IdTransaccion = @p0 AND IdProducto = 8 AND IdAlarma = 3", a(1)).Rows(0)
        Assert.Equal({"RIAA850307XY1", p(1).ToString(), "1"}, {CStr(r(0)), CStr(r(1)), CStr(r(2))})
    End Sub

    ' Nuevo opens the administration: an operation without alarm gets one (default status, hidden combo), a second save edits it.
    <Fact>
    Public Sub Administracion_crea_y_edita_la_alarma_preocupante()
        ' No Alarma call: the operation starts with no alarm, so the first save must create one.
        Dim a = Operacion("PRE ADMIN", "CREDITO", 8, 99000D)
        ' Each call registers a handler for the next OperPreoAdmin, which the report's BtnAlta
        ' opens. The handler lists this officer's single operation on Dia, loads it by
        ' double-click and saves it with the given reason.
        Dim guarda = Sub(razon As String)
                         AlAbrir(Of OperPreoAdmin)(Sub(d)
                                                       d.cboProducto.SelectedValue = 8
                                                       d.cboFuncionario.SelectedValue = a(0)
                                                       d.dtpFechaInicial.Value = Dia
                                                       d.dtpFechaFinal.Value = Dia
                                                       d.btnConsulta.PerformClick()
                                                       ' Exactly one row: the only operation of this
                                                       ' officer and product on Dia.
                                                       Assert.Equal(1, d.DataGrid1.RowCount)
                                                       Invoca(d.DataGrid1, "OnDoubleClick", EventArgs.Empty)
                                                       ' The double-click loads the operation's account,
                                                       ' "C-" plus the name given to Operacion.
                                                       Assert.Equal("C-PRE ADMIN", d.lblNumCuenta.Text)
                                                       d.txtRazon.Text = razon
                                                       d.txtDescripcion.Text = "Ejecutivo opera su propia cuenta"
                                                       d.BtnAlta.PerformClick()
                                                   End Sub)
                     End Sub
        EnUI(Sub()
                 Limpia()
                 Dim frm As New ReporteOperPreo
                 frm.Show()
                 guarda("Monto atipico")
                 ' guarda has to run before this click, because its handler only fires when the
                 ' administration form opens.
                 frm.BtnAlta.PerformClick()
                 guarda("Monto atipico corregido")
                 frm.BtnAlta.PerformClick()
                 frm.Close()
             End Sub)
        ' Both saves report success; the row count below shows that the second one edited the
        ' alarm instead of adding another.
        Assert.Equal({"Operacion Satisfactoria", "Operacion Satisfactoria"}, Mensajes.ToArray())
        Dim r = Consulta("SELECT IdEstatusAlarma, Razon, IdPatron, IdSubProducto FROM TransaccionReporte WHERE IdTransaccion = @p0 AND IdProducto = 8 AND IdTipoAlarma = 3", a(1))
        Assert.Equal(1, r.Rows.Count)
        ' The single row holds status 3, the second reason, pattern 1 and sub-product 1. The
        ' screen fills pattern and sub-product itself, because no alarm existed before the first
        ' save.
        Assert.Equal({"3", "Monto atipico corregido", "1", "1"}, r.Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
    End Sub

    ''' <summary>
    ''' Related accounts: Cambios with nothing loaded is refused, and a loaded foreign client shows
    ''' in two labels. A related account without its maternal surname is refused, then created,
    ''' reloaded and renamed, leaving one row and two audit entries.
    ''' </summary>
    <Fact>
    Public Sub Cuentas_relacionadas_alta_y_cambio()
        Dim a = Operacion("PRE CTAREL", "CREDITO", 8, 5000D)
        Alarma(a(1), 8, 1, 3)
        ' Nationality 2 on the client is what makes the administration labels read "1" and
        ' "Extranjera".
        Consulta("UPDATE CLIENTE SET idpaisnacionalidad = 2 WHERE idcliente = (SELECT idcliente FROM CUENTA WHERE IdCuenta = @p0)", a(2))
        EnUI(Sub()
                 Limpia()
                 Dim adm As New OperPreoAdmin
                 adm.Show()
                 ' No transaction is loaded yet, so this click only produces the selection
                 ' warning, the first expected message.
                 adm.BtnCambios.PerformClick()
                 Assert.Equal("Primero debes seleccionar una transacción", Mensajes.Last())
                 adm.cboProducto.SelectedValue = 8
                 adm.cboFuncionario.SelectedValue = a(0)
                 adm.dtpFechaInicial.Value = Dia
                 adm.dtpFechaFinal.Value = Dia
                 adm.btnConsulta.PerformClick()
                 Invoca(adm.DataGrid1, "OnDoubleClick", EventArgs.Empty)
                 Assert.Equal({"1", "Extranjera"}, {adm.Label20.Text, adm.Label21.Text}) ' a natural person of another nationality
                 ' The handler runs inside the related-accounts dialog that BtnCambios opens
                 ' further down.
                 AlAbrir(Of FrmCuentasRelacionadas)(Sub(c)
                                                        c.txtNumCuenta.Text = "REL-77"
                                                        c.txtNombre.Text = "Mario"
                                                        c.txtPaterno.Text = "Lara"
                                                        ' The maternal surname is still empty, so this save
                                                        ' is refused with "Complete la información para
                                                        ' registrar".
                                                        c.BtnAlta.PerformClick()
                                                        c.txtMaterno.Text = "Soto"
                                                        c.BtnAlta.PerformClick()
                                                        ' Pending window messages are processed, so the grid
                                                        ' shows the row just saved before it is selected.
                                                        Application.DoEvents()
                                                        ' Row 0 is the only related account, the one just
                                                        ' created.
                                                        c.GRDContactos.CurrentRowIndex = 0
                                                        Invoca(c.GRDContactos, "OnDoubleClick", EventArgs.Empty)
                                                        ' The loaded record shows the operation's own
                                                        ' account, "C-" plus the operation name.
                                                        Assert.Equal("C-PRE CTAREL", c.txtNumCtaRel.Text)
                                                        c.txtNombre.Text = "Mariano"
                                                        ' Saving with the record loaded updates it in place,
                                                        ' so the table keeps one row, now with the new first
                                                        ' name.
                                                        c.BtnAlta.PerformClick()
                                                    End Sub)
                 adm.BtnCambios.PerformClick()
                 adm.Close()
             End Sub)
        Assert.Equal({"Primero debes seleccionar una transacción", "Complete la información para registrar", "Operacion Satisfactoria", "Operacion Satisfactoria"}, Mensajes.ToArray())
        Dim r = Consulta("SELECT Clave, Nombre, APaterno, AMaterno, IDTransaccion, IDProducto FROM CuentasRel WHERE idCuenta = @p0", a(2))
        Assert.Equal(1, r.Rows.Count)
        Assert.Equal({"REL-77", "Mariano", "Lara", "Soto", a(1).ToString(), "8"}, r.Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
        ' Two audit entries of kind 114 mention Cuentas Relacionadas: one for the creation and one
        ' for the change.
        Assert.Equal(2, Id("SELECT COUNT(*) FROM AUDITORIA WHERE IdSuceso = 114 AND CTxtAud LIKE '%Cuentas Relacionadas%'"))
    End Sub

    ''' <summary>
    ''' The no-transaction screen refuses a save without a city, then creates, reloads, edits and
    ''' exports the record. The stored row holds the last reason, the alarm's catalog name, pattern
    ''' 1 and nationality US.
    ''' </summary>
    <Fact>
    Public Sub Sin_transaccion_registra_edita_exporta_y_pide_la_ciudad()
        ' Plaza's guarded state insert means state 31 exists whichever test runs first.
        Dim p = Plaza("PRE SINTRAN", 31)
        ' Guarded the same way as Plaza's inserts, so US is added only when it is missing.
        Consulta("INSERT INTO CAT_PAIS (ISO, PAIS) SELECT 'US', 'ESTADOS UNIDOS' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM CAT_PAIS WHERE ISO = 'US')")
        EnUI(Sub()
                 Limpia()
                 Dim frm As New OperPreoSinTran
                 frm.Show()
                 frm.txtNombre.Text = "Pedro"
                 frm.txtRFC.Text = "PEPX800101AA1"
                 frm.txtDomicilio.Text = "Insurgentes 5"
                 frm.txtColonia.Text = "Roma"
                 frm.cmbEstado.SelectedValue = p(0)
                 ' No city is chosen yet, so this save stops with "Definir la ciudad.".
                 frm.BtnAlta.PerformClick()
                 Assert.Equal("Definir la ciudad.", Mensajes.Last())
                 ' The state combo's drop-down-closed handler runs here, as if the user had closed
                 ' the list, before a city is chosen.
                 Invoca(frm.cmbEstado, "OnDropDownClosed", EventArgs.Empty)
                 frm.cmbPlaza.SelectedValue = p(1)
                 frm.txtTelefono.Text = "5551234"
                 frm.cmbActEconom.SelectedValue = "9400001"
                 frm.cboNacionalidad.SelectedValue = "US"
                 frm.cboProducto.SelectedValue = 8
                 frm.txtNota.Text = "Cajero reporta faltantes"
                 frm.txtRazon.Text = "Faltante recurrente"
                 frm.cmbEstatusOper.SelectedValue = 1
                 frm.BtnAlta.PerformClick()
                 Assert.Equal("Registro creado o actualizado correctamente.", Mensajes.Last())
                 ' The grid is bound to a DataSet. Its first table is searched by RFC, so the new
                 ' record is found wherever it lands.
                 Dim tabla = CType(frm.DataGrid1.DataSource, DataSet).Tables(0)
                 ' The table's index is used as the grid's row index here. That holds while the
                 ' grid shows the table unsorted; the next test covers the sorted case.
                 frm.DataGrid1.CurrentRowIndex = tabla.Rows.IndexOf(tabla.Select("RFC = 'PEPX800101AA1'")(0))
                 ' A left-button double-click at a point inside the grid loads the current row
                 ' into the editing fields.
                 Invoca(frm.DataGrid1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                 Assert.Equal("PRE SINTRAN", frm.cmbPlaza.Text)
                 frm.txtRazon.Text = "Faltante confirmado"
                 ' Saving with the record loaded updates it, so both the export and the query
                 ' below see one row with the new reason.
                 frm.BtnAlta.PerformClick()
                 Respuesta = DialogResult.Yes
                 frm.BtnImprimir.PerformClick()
                 Dim libro = New ClosedXML.Excel.XLWorkbook(Microsoft.Office.Interop.Excel.Application.LastFile)
                 Assert.Contains("Faltante confirmado", libro.Worksheet(1).RangeUsed().Cells().Select(Function(x) x.GetString()))
                 frm.Close()
             End Sub)
        ' The join turns IDALARMA into the alarm's name from CAT_TIPO_ALARMA.
        Dim r = Consulta("SELECT o.RAZON, a.ALARMA, o.IDPATRON, o.PAISNACIONALIDAD FROM OperacionesSinTran o JOIN CAT_TIPO_ALARMA a ON a.IDTIPOALARMA = o.IDALARMA WHERE o.RFC = 'PEPX800101AA1'")
        Assert.Equal(1, r.Rows.Count)
        Assert.Equal({"Faltante confirmado", "PREOCUPANTE", "1", "US"}, r.Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
    End Sub

    ' With the grid sorted (as a header click does), a double-click loads the row that is shown, not the table's row at that index.
    <Fact>
    Public Sub Sin_transaccion_ordenada_carga_el_registro_elegido()
        ' Two records of product 8 in the same city are inserted directly, without going through
        ' the screen.
        Dim p = Plaza("PRE ORDEN", 30)
        For Each nombre In {"ANA ORDEN", "ZOE ORDEN"}
            ' Both rows use Dia for the birth, detection and operation dates, and carry the city
            ' id from Plaza.
            Consulta("INSERT INTO OperacionesSinTran (IDPRODUCTO, IDPATRON, IDALARMA, NOMBRE, ApePaterno, ApeMaterno, RFC, CURP, FECHANACIMIENTO, DOMICILIO, COLONIA, CIUDAD, TELEFONO, ActividadEcon, NOTA, RAZON, IDESTATUSTRANSACCION, FECHADETECCION, FECHAOPERACION, PAISNACIONALIDAD) VALUES (8, 1, 3, @p0, 'X', 'X', 'RFC', 'CURP', @p1, 'Calle', 'Centro', @p2, '555', '9400001', 'nota', 'razon', 1, @p1, @p1, 'MX')", nombre, Dia, p(1))
        Next
        EnUI(Sub()
                 Limpia()
                 Dim frm As New OperPreoSinTran
                 frm.Show()
                 ' The grid's CurrencyManager list is the DataView that the grid shows; sorting it
                 ' is what a header click does.
                 Dim vista = CType(CType(frm.BindingContext(frm.DataGrid1.DataSource, frm.DataGrid1.DataMember), CurrencyManager).List, DataView)
                 ' Sorted by name descending, ZOE ORDEN is shown first and ANA ORDEN second, so
                 ' Find returns 1 for ANA. A screen that took the table's row at index 1 could
                 ' load another record instead of ANA.
                 vista.Sort = "NOMBRE DESC"
                 frm.DataGrid1.CurrentRowIndex = vista.Find("ANA ORDEN")
                 Invoca(frm.DataGrid1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                 Assert.Equal("ANA ORDEN", frm.txtNombre.Text)
                 frm.Close()
             End Sub)
    End Sub

    ' The audit entry of a new worrying alarm records the reason as razon and the description as Nota, as the row stores them.
    <Fact>
    Public Sub Administracion_audita_razon_y_nota_como_se_guardan()
        ' No alarm exists for this operation, so the save creates a new worrying alarm.
        Dim a = Operacion("PRE AUDITA", "CREDITO", 8, 7000D)
        EnUI(Sub()
                 Limpia()
                 Dim adm As New OperPreoAdmin
                 adm.Show()
                 adm.cboProducto.SelectedValue = 8
                 adm.cboFuncionario.SelectedValue = a(0)
                 adm.dtpFechaInicial.Value = Dia
                 adm.dtpFechaFinal.Value = Dia
                 adm.btnConsulta.PerformClick()
                 ' The double-click loads the single operation that the query listed, so the save
                 ' below applies to it.
                 Invoca(adm.DataGrid1, "OnDoubleClick", EventArgs.Empty)
                 adm.txtRazon.Text = "Razon auditada"
                 adm.txtDescripcion.Text = "Nota auditada"
                 adm.BtnAlta.PerformClick()
             End Sub)
        ' The pattern has no trailing wildcard, so the audit text must end exactly with the note;
        ' the two spaces before Nota are part of the expected text.
        Assert.Equal(1, Id("SELECT COUNT(*) FROM AUDITORIA WHERE IdSuceso = 114 AND CTxtAud LIKE '%razon = Razon auditada  Nota = Nota auditada'"))
    End Sub

    ''' <summary>
    ''' The relevant-operations report refuses a query without a product. It then lists one
    ''' operation by account for Dia, exports it and is cleared; the export leaves one audit entry.
    ''' </summary>
    <Fact>
    Public Sub Relevantes_lista_por_producto_cliente_y_cuenta_exporta_y_limpia()
        ' Two operations on product 1 whose account numbers share a prefix: C-PRE RELEVANTE and
        ' C-PRE RELEVANTE2.
        Dim a = Operacion("PRE RELEVANTE", "BANCATRADICIONAL", 1, 180000D)
        Dim b = Operacion("PRE RELEVANTE2", "BANCATRADICIONAL", 1, 170000D)
        ' Both alarms use pattern 5 and alarm type 1.
        Alarma(a(1), 1, 5, 1)
        Alarma(b(1), 1, 5, 1)
        EnUI(Sub()
                 Limpia()
                 Dim frm As New ReporteRelevantes
                 frm.Show()
                 ' Nothing is chosen yet, so this query only produces the product warning.
                 frm.btnConsulta.PerformClick()
                 Assert.Equal("Es necesario Seleccionar un Producto, favor de Validar", Mensajes.Last())
                 frm.cmbPatron.SelectedValue = 1
                 frm.dtpFechaInicio.Value = Dia
                 frm.dtpFechaFin.Value = Dia
                 frm.txtCuenta.Text = "C-PRE RELEVANTE"
                 ' This second query passes the product check with cmbPatron set, as the count
                 ' below shows.
                 frm.btnConsulta.PerformClick()
                 ' The account filter must leave out C-PRE RELEVANTE2, which starts with the same
                 ' text, for the count to be 1.
                 Assert.Equal("Numero de Registros : 1", frm.lblNumReg.Text)
                 Respuesta = DialogResult.Yes
                 frm.BtnImprimir.PerformClick()
                 Dim libro = New ClosedXML.Excel.XLWorkbook(Microsoft.Office.Interop.Excel.Application.LastFile)
                 Assert.Contains("R-PRE RELEVANTE", libro.Worksheet(1).RangeUsed().Cells().Select(Function(x) x.GetString()))
                 frm.BtnLimpiar.PerformClick()
                 frm.Close()
             End Sub)
        ' One audit entry of kind 11 whose text starts with "Exportacion a Excel Relevantes"
        ' records the export.
        Assert.Equal(1, Id("SELECT COUNT(*) FROM AUDITORIA WHERE IdSuceso = 11 AND CTxtAud LIKE 'Exportacion a Excel Relevantes%'"))
    End Sub

    ' The legacy screen lists the relevant alarms and opens Detalles on the chosen one.
    <Fact>
    Public Sub Relevantes_anterior_busca_y_abre_el_detalle()
        ' Product 7 is written to BANCAINTERNACIONAL.
        Dim a = Operacion("PRE LEGADO", "BANCAINTERNACIONAL", 7, 160000D)
        Alarma(a(1), 7, 5, 1)
        Dim visto As String = Nothing
        EnUI(Sub()
                 Limpia()
                 Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
                 ' The culture is switched before the form is created, so everything the form
                 ' formats or parses uses it; the original is restored at the end of the block.
                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX") ' a day-first culture
                 Dim frm As New RepRelevantes
                 frm.Show()
                 frm.DTMInicio.Value = Dia
                 frm.DTMFinal.Value = Dia
                 frm.cboProducto.SelectedValue = 7
                 frm.cmbStatus.SelectedValue = 1
                 ' The search button sits on a toolbar, so it is pressed through Pulsa with its
                 ' toolbar rather than with PerformClick.
                 Pulsa(frm.tlbCliente, frm.btnBuscar)
                 Assert.Equal(1, frm.dtgFraccionadas.RowCount)
                 ' Label21 shows the number of rows found, here the single alarm.
                 Assert.Equal("1", frm.Label21.Text)
                 AlAbrir(Of Detalles)(Sub(d) visto = d.Text)
                 Invoca(frm.dtgFraccionadas, "OnDoubleClick", EventArgs.Empty)
                 frm.Close()
                 Threading.Thread.CurrentThread.CurrentCulture = cultura
             End Sub)
        ' This product-7 alarm opens Detalles with the caption "Detalle Divisas".
        Assert.Equal("Detalle Divisas", visto)
        ' Here the id in clsVaribles.idtransaccion is compared with the Integer itself, while
        ' Id_Transaccion in the Detalles test holds text.
        Assert.Equal(a(1), clsVaribles.idtransaccion)
    End Sub
End Class
