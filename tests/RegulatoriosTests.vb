Imports System.IO
Imports CLIENTE

''' <summary>
''' Regulatory reports: CNBV/SITI files, FTI/FDE/FCC XML, ACID/ICII notices, information requests, transfer lines,
''' anonymous reports.
''' </summary>
<Collection("UI")>
Public Class RegulatoriosTests

    ''' <summary>The path typed in the next file dialog, which is then accepted.</summary>
    Private Shared rutaDialogo As String
    ''' <summary>
    ''' This timer answers file dialogs. It is created once and keeps running for the rest of the
    ''' run, so every later save dialog is filled with the current rutaDialogo.
    ''' </summary>
    Private Shared reloj As Timer

    ''' <summary>
    ''' Answers each open file dialog by typing rutaDialogo and pressing its open/save button.
    ''' Callers must set rutaDialogo before the click that opens the dialog.
    ''' </summary>
    Private Shared Sub Dialogos()
        ' Only the first call creates and starts the timer; later calls return at once, so any
        ' test may call it.
        If reloj IsNot Nothing Then Return
        ' A timer with Tick raises it on the UI thread every 100 ms, which lets it reach the
        ' dialog's controls while the dialog's own message loop is running.
        reloj = New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   ' The open forms are copied to a list first, because accepting
                                   ' a dialog closes it and changes Application.OpenForms during
                                   ' the loop.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       ' Only forms whose runtime type is named DialogForm are
                                       ' handled; every other form is skipped.
                                       If f.GetType.Name <> "DialogForm" Then Continue For
                                       ' The dialog form's private owner field holds the
                                       ' FileDialog whose private members are used below.
                                       Dim dueño = f.GetType.GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                                       Dim campo = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       ' The path is written into the dialog's file-name box,
                                       ' where a user would type it.
                                       CType(campo("fileNameComboBox").GetValue(dueño), ComboBox).Text = rutaDialogo
                                       ' Calling the private open/save handler accepts the typed
                                       ' path, as a click on the button would.
                                       GetType(FileDialog).GetMethod("OnClickOpenSaveButton", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dueño, {Nothing, EventArgs.Empty})
                                   Next
                               End Sub
        reloj.Start()
    End Sub

    ''' <summary>
    ''' Each call makes a new folder from nombre plus eight hex digits of a new GUID, for example
    ''' reg-cnbv-1a2b3c4d, so files from other calls never mix. Genera relies on this to find
    ''' exactly one file.
    ''' </summary>
    Private Shared Function Carpeta(ByVal nombre As String) As String
        Dim ruta = Path.Combine(Path.GetTempPath(), "reg-" & nombre & "-" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(ruta)
        Return ruta
    End Function

    ''' <summary>A client, an account, a BANCATRADICIONAL operation and its alarm of the given type, dated fecha.</summary>
    Private Shared Sub Alarma(ByVal id As Integer, ByVal tipo As Integer, ByVal fecha As Date, ByVal b24 As Integer)
        ' The same id serves as client, account and transaction id, and the account number is CTA
        ' plus the id, e.g. CTA91001. The CNBV lines must contain that number, the name and the
        ' RFC.
        Consulta("INSERT INTO CLIENTE (idcliente, NIC, CLIENTENOM, APATERNO, AMATERNO, TipoPersona, RFC, domicilio, colonia, id_plaza, telefono, id_actividad) VALUES (@p0, @p1, 'JUAN', 'PEREZ', 'LOPEZ', 1, 'PELJ800101AAA', 'REFORMA 1', 'CENTRO', 901, '5550001', '1234567')", id, "N" & id)
        Consulta("INSERT INTO CUENTA (IdCuenta, idcliente, no_cuenta, IdProducto) VALUES (@p0, @p0, @p1, 1)", id, "CTA" & id)
        ' The amount 1500.5 is written to the report files as 1500.50.
        Consulta("INSERT INTO BANCATRADICIONAL (IdTransaccion, IdCuenta, IdTipoOperacion, IdInstrumentoMonetario, IdMoneda, Monto, MontoMB, Fecha) VALUES (@p0, @p0, 1, 2, 1, 1500.5, 1500.5, @p1)", id, fecha)
        ' Status 1 and pattern 2, with the caller's alarm type. b24H 1 marks an alarm for the
        ' 24-hour report, which keeps it out of the unusual file, as the CNBV test shows.
        Consulta("INSERT INTO TransaccionReporte (IdTransaccion, IdProducto, IdPatron, IdTipoAlarma, IdEstatusAlarma, Fecha, FechaDeteccion, Nota, b24H) VALUES (@p0, 1, 2, @p1, 1, @p2, @p2, 'NOTA DE PRUEBA', @p3)", id, tipo, fecha, b24)
    End Sub

    ''' <summary>Saves the SITI parameters through FrmParamSITI (folders under ruta) as ReporteCNBV's Parámetros does.</summary>
    Private Shared Sub Parametros(ByVal cnbv As ReporteCNBV, ByVal ruta As String)
        ' The handler is registered before BTParametros opens FrmParamSITI. It fills organism,
        ' institution and the three output folders, then saves.
        AlAbrir(Of FrmParamSITI)(Sub(p)
                                     p.TXTOrganismo.Text = "1002"
                                     p.TXTIns.Text = "40060"
                                     p.TXTRutaRelevantes.Text = Path.Combine(ruta, "rel")
                                     p.TXTRutaInu.Text = Path.Combine(ruta, "inu")
                                     p.TXTRutaPre.Text = Path.Combine(ruta, "pre")
                                     p.BTGrabar.PerformClick()
                                 End Sub)
        ' Opens the parameter screen, on which the handler above runs.
        cnbv.BTParametros.PerformClick()
    End Sub

    ''' <summary>
    ''' Generates one CNBV file with the chosen option for one month and returns its lines. A new
    ''' folder per call means the subfolder holds exactly one file, or Single throws.
    ''' </summary>
    Private Shared Function Genera(ByVal opcion As Func(Of ReporteCNBV, RadioButton), ByVal subcarpeta As String) As String()
        Dim ruta = Carpeta("cnbv")
        EnUI(Sub()
                 Limpia()
                 Dim cnbv As New ReporteCNBV
                 cnbv.Show()
                 ' Parameters are saved first, so the generator writes below this call's own
                 ' folder.
                 Parametros(cnbv, ruta)
                 cnbv.DTPInicio.Value = #3/1/2031#
                 cnbv.DTPFinal.Value = #3/31/2031#
                 ' opcion chooses which report's radio button is checked; f.RDBInusual, for
                 ' example, writes under inu.
                 opcion(cnbv).Checked = True
                 cnbv.BTGenerar.PerformClick()
                 cnbv.Close()
                 ' Exactly one message must appear, and it must report success.
                 Assert.Contains("satisfactoriamente", Mensajes.Single())
             End Sub)
        Return File.ReadAllLines(Directory.GetFiles(Path.Combine(ruta, subcarpeta)).Single())
    End Function

    ''' <summary>
    ''' Parameters saved from ReporteCNBV are read back by a new FrmParamSITI and stored as one
    ''' ParamRep row. A non-numeric key is refused, and a NULL folder loads as an empty box.
    ''' </summary>
    <Fact>
    Public Sub Parametros_SITI_se_guardan_donde_ClassSITI_los_lee()
        Dim ruta = Carpeta("param")
        EnUI(Sub()
                 Dim cnbv As New ReporteCNBV
                 cnbv.Show()
                 Parametros(cnbv, ruta)
                 cnbv.Close()
                 Dim p As New FrmParamSITI
                 p.Show()
                 Assert.Equal({"1002", "40060", Path.Combine(ruta, "inu")}, {p.TXTOrganismo.Text, p.TXTIns.Text, p.TXTRutaInu.Text})
                 ' A non-numeric institution key must be refused with "Las claves deben ser
                 ' numericas"; the query below shows that the stored value is unchanged.
                 p.TXTIns.Text = "X"
                 ' Mensajes is cleared here, so Single sees only the validation message.
                 Limpia()
                 p.BTGrabar.PerformClick()
                 p.Close()
                 Assert.Equal("Las claves deben ser numericas", Mensajes.Single())
             End Sub)
        ' COUNT(*) confirms that saving twice still leaves one parameter row.
        Dim fila = Consulta("SELECT idorganismointernacional, idinstitucionFinanciera, rutainusuales, COUNT(*) FROM ParamRep").Rows(0)
        Assert.Equal({"1002", "40060", Path.Combine(ruta, "inu"), "1"}, {CStr(fila(0)), CStr(fila(1)), CStr(fila(2)), CStr(fila(3))})
        ' With the worrying-operations folder set to NULL, the load of a column that was never set
        ' is tested.
        Consulta("UPDATE ParamRep SET rutapreocupantes = NULL")
        EnUI(Sub()
                 Limpia()
                 Dim p As New FrmParamSITI
                 p.Show()
                 Assert.Equal({"40060", Path.Combine(ruta, "inu"), ""}, {p.TXTIns.Text, p.TXTRutaInu.Text, p.TXTRutaPre.Text}) ' a folder never set loads empty
                 p.Close()
                 Assert.Empty(Mensajes)
             End Sub)
    End Sub

    ''' <summary>
    ''' Unusual alarms, the no-transaction record and a related person go into the unusual file,
    ''' while a 24-hour alarm waits for its own run. Every record written is then marked with status
    ''' 5.
    ''' </summary>
    <Fact>
    Public Sub CNBV_inusuales_y_24_horas_escriben_sus_alarmas_y_las_marcan_enviadas()
        ' An unusual alarm (type 2) on 91001 with b24H 0, plus a related person on the same
        ' transaction.
        Alarma(91001, 2, #3/10/2031#, 0)
        Consulta("INSERT INTO PersonasRelacionadas (IdTransaccion, IdProducto, IdPatron, IdTipoAlarma, NoCuenta, ClaveCNBVInstitucion, Nombre, APaterno, AMaterno) VALUES (91001, 1, 2, 2, 'REL1', '040012', 'ANA', 'RUIZ', 'SOTO')")
        ' A no-transaction record with alarm 2, city 902 and status 1, which also belongs in the
        ' unusual file.
        Consulta("INSERT INTO OperacionesSinTran (IDPRODUCTO, IDPATRON, IDALARMA, NOMBRE, ApePaterno, ApeMaterno, RFC, CIUDAD, IDESTATUSTRANSACCION, FECHADETECCION, NOTA) VALUES (1, 4, 2, 'LUIS', 'DIAZ', 'MORA', 'DIML700101AAA', 902, 1, '2031-03-11', 'SIN TRANSACCION')")
        ' 91004 is type 2 as well, but with b24H 1 it belongs only to the 24-hour report.
        Alarma(91004, 2, #3/13/2031#, 1)
        Dim inu = Genera(Function(f) f.RDBInusual, "inu")
        ' Three lines: the no-transaction record, alarm 91001 and the related person of 91001;
        ' 91004 is absent.
        Assert.Equal(3, inu.Length)
        ' Fields are separated by semicolons: kind 2, period end as yyyyMMdd, consecutive 000001,
        ' organism 1002 padded to 001002, institution 40060 padded to 040060 and city 902 as
        ' 00000902.
        Assert.StartsWith("2;20310331;000001;001002;040060;00000902;OPERACIONES COMERCIALES;", inu(0))
        Assert.Contains(";1;;LUIS;DIAZ;MORA;DIML700101AAA;", inu(0))
        ' The transaction line continues the numbering at 000002, writes its city field as
        ' 00000000 and the amount as 1500.50.
        Assert.StartsWith("2;20310331;000002;001002;040060;00000000;OPERACIONES COMERCIALES;01;02;CTA91001;1500.50;MXN;20310310;20310310;;1;;JUAN;PEREZ;LOPEZ;PELJ800101AAA;", inu(1))
        Assert.EndsWith(";NOTA DE PRUEBA;", inu(1))
        Assert.EndsWith(";01;REL1;040012;ANA;RUIZ;SOTO;", inu(2))
        ' Writing the file sets the no-transaction record's status to 5.
        Assert.Equal(5, CInt(Consulta("SELECT IDESTATUSTRANSACCION FROM OperacionesSinTran WHERE NOMBRE = 'LUIS'").Rows(0)(0)))
        ' 91004 stays at status 1 after the unusual run, because that run did not write it.
        Assert.Equal(1, CInt(Consulta("SELECT IdEstatusAlarma FROM TransaccionReporte WHERE IdTransaccion = 91004").Rows(0)(0)))
        Dim h24 = Genera(Function(f) f.RD24H, "inu")
        ' The 24-hour run writes only 91004's line.
        Assert.Contains(";CTA91004;", h24.Single())
        ' After both runs, both alarms have status 5.
        Assert.Equal(2, CInt(Consulta("SELECT COUNT(*) FROM TransaccionReporte WHERE IdTransaccion IN (91001, 91004) AND IdEstatusAlarma = 5").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' Relevant alarms (type 1) go to the rel folder and worrying ones (type 3) to pre. Each line
    ''' starts with its kind, and both alarms end with status 5.
    ''' </summary>
    <Fact>
    Public Sub CNBV_relevantes_e_internas_escriben_su_tipo_de_alarma()
        Alarma(91002, 1, #3/12/2031#, 0)
        Alarma(91003, 3, #3/12/2031#, 0)
        Dim rel = Genera(Function(f) f.RDBRelevante, "rel")
        ' Relevant lines start with kind 1 and a yyyyMM period instead of a full date.
        Assert.StartsWith("1;203103;000001;001002;040060;", rel.Single())
        Assert.Contains(";CTA91002;1500.50;MXN;20310312;", rel.Single())
        ' RadioButton1 writes the worrying-operations file under pre; its lines start with kind 3.
        Dim pre = Genera(Function(f) f.RadioButton1, "pre")
        Assert.StartsWith("3;", pre.Single())
        Assert.Contains(";CTA91003;", pre.Single())
        Assert.Equal(2, CInt(Consulta("SELECT COUNT(*) FROM TransaccionReporte WHERE IdTransaccion IN (91002, 91003) AND IdEstatusAlarma = 5").Rows(0)(0)))
    End Sub

    ''' <summary>Chooses the record of id in a query grid (current and selected row).</summary>
    Private Shared Sub Elige(ByVal grid As DataGridView, ByVal columna As String, ByVal id As Integer)
        ' Takes the first row whose column equals id; First throws when the grid lacks that
        ' record.
        Dim r = grid.Rows.Cast(Of DataGridViewRow).First(Function(x) CInt(x.Cells(columna).Value) = id)
        ' A DataGridView does not accept a hidden cell as current, so the row's first visible cell
        ' is used.
        grid.CurrentCell = r.Cells(r.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible).ColumnIndex)
        r.Selected = True
    End Sub

    ''' <summary>
    ''' The previous month's FTI record is listed and written to XML. Its detail is regenerated, and
    ''' the modifying report then adds a new row for the current month that points back to the old
    ''' folio.
    ''' </summary>
    <Fact>
    Public Sub FTI_consulta_el_mes_genera_su_XML_y_crea_el_modificatorio()
        ' The previous month is the one that is queried and reported.
        Dim mes = Now.AddMonths(-1)
        ' Lists every varchar column of the fti table, so the insert below gives each of them a
        ' value.
        Dim cols = Consulta("SELECT COLUMN_NAME FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = 'fti' AND DATA_TYPE = 'varchar'").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList()
        ' Every varchar column gets an empty string and FOLIOGENERAL is 7; the update then fills
        ' the fields that the XML and the detail are checked for.
        Consulta("INSERT INTO FTI (" & String.Join(",", cols) & ", FOLIOGENERAL) VALUES (" & String.Join(",", cols.Select(Function(c) "''")) & ", 7)")
        ' fecha is the reported month's yyyyMM followed by the current month's MM.
        Consulta("UPDATE FTI SET mes_reportado = @p0, clave_organo_regulador = '01-002', clave_entidad = '40-060', folio_consecutivo = 'FTI00000007', fecha = @p1, referencia = 'REF7', bic_aba_envio = 'BICX', datos_destinatario_envio = 'DEST', instrumento_monetario_origen_envio = '03', moneda_origen_envio = 'USD', monto_instrumento_origen_envio = '2500.00', nombre_pf = 'ROSA', apellido_paterno_pf = 'LARA', numero_telefono = '5551234' WHERE FOLIOGENERAL = 7", mes.ToString("yyyy-MM"), mes.ToString("yyyyMM") & Now.ToString("MM"))
        Dim archivo = Path.Combine(Carpeta("fti"), "FTI.xml")
        EnUI(Sub()
                 Dialogos()
                 Limpia()
                 Dim fti As New frmTInternacional
                 fti.Show()
                 ' cboMes is zero-based: month 5 selects index 4.
                 fti.cboYear.SelectedItem = mes.Year
                 fti.cboMes.SelectedIndex = mes.Month - 1
                 fti.btnConsultar.PerformClick()
                 Assert.Equal("Total de Registros 1", fti.lblRegistros.Text)
                 ' Set before btnGenerarReporte, so the dialog that Dialogos answers saves to
                 ' archivo.
                 rutaDialogo = archivo
                 fti.btnGenerarReporte.PerformClick()
                 ' The detail that btnModificatorio opens is the one for the row chosen here.
                 Elige(fti.gridFTI, "IdFTI", CInt(Consulta("SELECT IdFTI FROM FTI WHERE FOLIOGENERAL = 7").Rows(0)(0)))
                 AlAbrir(Of frmDetalleFTI)(Sub(d)
                                                 Assert.Equal({mes.ToString("yyyy-MM"), "ROSA"}, {d.TextBox1.Text, d.TextBox37.Text})
                                                 d.cmdGen.PerformClick()
                                                 ' After cmdGen has run, the detail disables it.
                                                 Assert.False(d.cmdGen.Enabled)
                                             End Sub)
                 fti.btnModificatorio.PerformClick()
                 fti.Close()
                 Assert.Equal({"El archivo de transferencias internacionales se ha generado correctamente", "Se actualizaron los datos"}, Mensajes.ToArray())
             End Sub)
        Dim xml = XDocument.Load(archivo)
        Dim ns As XNamespace = "http://www.uif.shcp.gob.mx/recepcion/fti"
        Assert.Equal(mes.ToString("yyyy-MM"), xml.Root.Element(ns + "mes_reportado").Value)
        Dim op = xml.Root.Element(ns + "operaciones").Elements(ns + "operacion").Single()
        Assert.Equal({"FTI00000007", "BICX", "2500.00", "ROSA"}, {op.Element(ns + "folio_consecutivo").Value, op.Descendants(ns + "bic_aba").First.Value, op.Descendants(ns + "monto_instrumento_origen").First.Value, op.Descendants(ns + "nombre").First.Value})
        ' The new row takes FOLIOGENERAL 8, one past the original's 7.
        Dim nuevo = Consulta("SELECT mes_reportado, folio_consecutivo, folio_previo, fecha, nombre_pf FROM FTI WHERE FOLIOGENERAL = 8").Rows(0)
        ' The new row reports the current month, and its folio is the old folio followed by its
        ' FOLIOGENERAL: FTI00000007 becomes FTI000000078. folio_previo keeps the old folio, and
        ' fecha is the current yyyyMM followed by MM.
        Assert.Equal({Now.ToString("yyyy-MM"), "FTI000000078", "FTI00000007", Now.ToString("yyyyMM") & Now.ToString("MM"), "ROSA"}, nuevo.ItemArray.Select(Function(v) CStr(v)).ToArray())
    End Sub

    <Fact>
    Public Sub FTI_modificatorio_sin_folio_general_previo_numera_desde_uno_y_lee_el_mes_sin_espacios()
        Dim mes = Now.AddMonths(-1)
        ' Every FTI row is removed, so the row inserted next is the only one and has no
        ' FOLIOGENERAL.
        Consulta("DELETE FROM FTI")
        Consulta("INSERT INTO FTI (mes_reportado, clave_organo_regulador, clave_entidad, folio_consecutivo, fecha, nombre_pf) VALUES (@p0, '01-002', '40-060', 'FTI00000009', @p1, 'ROSA')", mes.ToString("yyyy-MM"), mes.ToString("yyyyMM") & "15")
        Try
            EnUI(Sub()
                     Limpia()
                     Dim fti As New frmTInternacional
                     fti.Show()
                     fti.cboYear.SelectedItem = mes.Year
                     fti.cboMes.SelectedIndex = mes.Month - 1
                     fti.btnConsultar.PerformClick()
                     ' That is the only row, so the first IdFTI is its id.
                     Elige(fti.gridFTI, "IdFTI", CInt(Consulta("SELECT IdFTI FROM FTI").Rows(0)(0)))
                     AlAbrir(Of frmDetalleFTI)(Sub(d)
                                                     ' A leading space in the reported month must still
                                                     ' be read as that month.
                                                     d.TextBox1.Text = " " & d.TextBox1.Text
                                                     d.cmdGen.PerformClick()
                                                 End Sub)
                     fti.btnModificatorio.PerformClick()
                     fti.Close()
                     ' No file is generated here, so the update message is the only one.
                     Assert.Equal({"Se actualizaron los datos"}, Mensajes.ToArray())
                 End Sub)
            Dim nuevo = Consulta("SELECT mes_reportado, folio_consecutivo, FOLIOGENERAL FROM FTI WHERE folio_previo = 'FTI00000009'").Rows(0)
            ' With no earlier FOLIOGENERAL the new row is numbered 1, and its folio becomes
            ' FTI00000009 followed by 1.
            Assert.Equal({Now.ToString("yyyy-MM"), "FTI000000091", "1"}, nuevo.ItemArray.Select(Function(v) Convert.ToString(v)).ToArray())
        Finally
            ' Cleanup sits in Finally, so later FTI tests start without these rows even when an
            ' assertion fails.
            Consulta("DELETE FROM FTI")
        End Try
    End Sub

    <Fact>
    Public Sub FTI_del_mes_anterior_de_otro_año_no_se_modifica()
        ' Thirteen months back is the previous month in the year before.
        Dim mes = Now.AddMonths(-13)
        Consulta("INSERT INTO FTI (mes_reportado, folio_consecutivo, fecha) VALUES (@p0, 'FTI00000011', @p1)", mes.ToString("yyyy-MM"), mes.ToString("yyyyMM") & "15")
        Try
            EnUI(Sub()
                     Dim fti As New frmTInternacional
                     fti.Show()
                     fti.cboYear.SelectedItem = mes.Year
                     fti.cboMes.SelectedIndex = mes.Month - 1
                     fti.btnConsultar.PerformClick()
                     Elige(fti.gridFTI, "IdFTI", CInt(Consulta("SELECT IdFTI FROM FTI WHERE folio_consecutivo = 'FTI00000011'").Rows(0)(0)))
                     Dim habilitado As Boolean = True
                     ' Only reads whether cmdGen is enabled; for a record this old it must be
                     ' disabled.
                     AlAbrir(Of frmDetalleFTI)(Sub(d) habilitado = d.cmdGen.Enabled)
                     fti.btnModificatorio.PerformClick()
                     fti.Close()
                     Assert.False(habilitado)
                 End Sub)
        Finally
            Consulta("DELETE FROM FTI WHERE folio_consecutivo = 'FTI00000011'")
        End Try
    End Sub

    <Fact>
    Public Sub FCC_consulta_el_trimestre_genera_su_XML_y_crea_el_modificatorio()
        ' The quarter is written as next year followed by -2, the second quarter, which the query
        ' below selects.
        Consulta("INSERT INTO FCC (trimestre_reportado, clave_organo_regulador, clave_entidad, folio_consecutivo, fecha, clave_sucursal, numero_cheque, moneda_cheque, monto_cheque, nombre_beneficiario, medio_liquidacion_expedicion, nombre_cliente_pf, apellido_paterno_cliente_pf, actividad_economica_cliente_pf, domicilio_nacional_unificado, numero_telefono, IdTransaccion) VALUES (@p0, '01-002', '40-060', 'FCC1', '20310415', '001', 'CH-77', 'MXN', '9000.00', 'PEDRO SOL', '01', 'MARIA', 'GIL', '1234567', 'AV UNO 5', '5557777', 77)", (Now.Year + 1) & "-2")
        Dim archivo = Path.Combine(Carpeta("fcc"), "FCC.xml")
        EnUI(Sub()
                 Dialogos()
                 Limpia()
                 Dim fcc As New frmChequeCaja
                 fcc.Show()
                 fcc.cboYear.SelectedItem = Now.Year + 1
                 ' Here cboMes lists quarters, so index 1 is the second quarter.
                 fcc.cboMes.SelectedIndex = 1
                 fcc.btnConsultar.PerformClick()
                 Assert.Equal("Total de Registros 1", fcc.lblRegistros.Text)
                 rutaDialogo = archivo
                 fcc.btnGenerarReporte.PerformClick()
                 Elige(fcc.gridFCC, "IdFCC", CInt(Consulta("SELECT IdFCC FROM FCC WHERE folio_consecutivo = 'FCC1'").Rows(0)(0)))
                 AlAbrir(Of frmChequeCaja_Detalle)(Sub(d)
                                                          Assert.Equal({"FCC1", "CH-77", "MARIA", "77"}, {d.txtFolCons.Text, d.txtNumCheque.Text, d.txtNomClientePF.Text, d.txtIdTransaccion.Text})
                                                          ' The amount is changed only in the detail, so the
                                                          ' XML keeps 9000.00 while the modifying row gets
                                                          ' 9100.00.
                                                          d.txtMonto.Text = "9100.00"
                                                          d.btnGuardar.PerformClick()
                                                      End Sub)
                 fcc.btnModificatorio.PerformClick()
                 fcc.Close()
                 Assert.Equal({"El archivo cheques de caja se ha generado correctamente", "Se actualizaron los datos"}, Mensajes.ToArray())
             End Sub)
        Dim ns As XNamespace = "http://www.uif.shcp.gob.mx/recepcion/fcc"
        Dim op = XDocument.Load(archivo).Root.Element(ns + "operaciones").Elements(ns + "operacion").Single()
        ' Within the operation, the first nombre element is the beneficiary and the last is the
        ' client.
        Assert.Equal({"FCC1", "CH-77", "9000.00", "PEDRO SOL", "MARIA"}, {op.Element(ns + "folio_consecutivo").Value, op.Descendants(ns + "numero_cheque").Single.Value, op.Descendants(ns + "monto_cheque").Single.Value, op.Descendants(ns + "nombre").First.Value, op.Descendants(ns + "nombre").Last.Value})
        Dim nuevo = Consulta("SELECT folio_previo, monto_cheque, nombre_cliente_pf, IdTransaccion, trimestre_reportado FROM FCC WHERE folio_previo = 'FCC1'").Rows(0)
        Assert.Equal({"FCC1", "9100.00", "MARIA", "77"}, nuevo.ItemArray.Take(4).Select(Function(v) CStr(v)).ToArray())
        ' The new row reports the current quarter, (Month + 2) \ 3; in month 7 that is 9 \ 3 = 3.
        Assert.Equal(Now.Year & "-" & ((Now.Month + 2) \ 3), CStr(nuevo(4)))
    End Sub

    <Fact>
    Public Sub FDE_consulta_el_trimestre_genera_su_XML_y_crea_el_modificatorio_del_trimestre_siguiente()
        ' Three months back falls in the previous quarter.
        Dim trim = Now.AddMonths(-3)
        ' periodo is the year and quarter; in month 5 the quarter is (5 + 2) \ 3 = 2.
        Dim periodo = trim.Year & "-" & ((trim.Month + 2) \ 3)
        Consulta("INSERT INTO FDE (trimestre_reportado, clave_organo_regulador, clave_entidad, folio_consecutivo, fecha_hora, tipo_operacion, cuenta_contrato, monto_operacion, moneda, instrumento_monetario, clave_sucursal, nombre_usuario, apellido_paterno_usuario, nombre_pf_cliente) VALUES (@p0, '01-002', '40-060', 'FDE1', '203102101030', '01', 'CT-55', '12000.00', 'USD', '01', '002', 'ELENA', 'RIOS', 'ELENA')", periodo)
        Dim archivo = Path.Combine(Carpeta("fde"), "FDE.xml")
        EnUI(Sub()
                 Dialogos()
                 Limpia()
                 Dim fde As New frmDolaresEfectivo
                 fde.Show()
                 fde.cboYear.SelectedItem = trim.Year
                 ' Quarters are zero-based in cboMes: in month 5, (5 - 1) \ 3 = 1 selects the
                 ' second.
                 fde.cboMes.SelectedIndex = (trim.Month - 1) \ 3
                 fde.btnConsultar.PerformClick()
                 Assert.Equal("Total de Registros 1", fde.lblRegistros.Text)
                 rutaDialogo = archivo
                 fde.btnGenerarReporte.PerformClick()
                 Elige(fde.GridMaster, "IdFDE", CInt(Consulta("SELECT IdFDE FROM FDE WHERE folio_consecutivo = 'FDE1'").Rows(0)(0)))
                 AlAbrir(Of FrmDetalle)(Sub(d)
                                               Assert.Equal({periodo, "FDE1", "ELENA"}, {d.lblTrimestreReportado.Text, d.txtFolioConsecutivo.Text, d.txtNombreUsuario.Text})
                                               d.btnGuardar.PerformClick()
                                           End Sub)
                 fde.btnModificatorio.PerformClick()
                 fde.Close()
                 Assert.Equal({"El archivo dólares en efectivo se ha generado correctamente", "Se actualizaron los datos"}, Mensajes.ToArray())
             End Sub)
        Dim ns As XNamespace = "http://www.uif.shcp.gob.mx/recepcion/fde"
        Dim op = XDocument.Load(archivo).Root.Element(ns + "operaciones").Elements(ns + "operacion").Single()
        Assert.Equal({"FDE1", "203102101030", "12000.00"}, {op.Element(ns + "folio_consecutivo").Value, op.Element(ns + "fecha_hora").Value, op.Descendants(ns + "monto_operacion").First.Value})
        Dim nuevo = Consulta("SELECT trimestre_reportado, fecha_hora, cuenta_contrato, nombre_usuario FROM FDE WHERE folio_previo = 'FDE1'").Rows(0)
        ' The modifying row reports the current quarter. Its fecha_hora moves three months on,
        ' month digits 02 becoming 05, with the same day and time.
        Assert.Equal({Now.Year & "-" & ((Now.Month + 2) \ 3), "203105101030", "CT-55", "ELENA"}, nuevo.ItemArray.Select(Function(v) CStr(v)).ToArray())
    End Sub

    ''' <summary>
    ''' Shared by all tests in the run: the catalog rows are inserted once, by whichever test calls
    ''' Catalogos first.
    ''' </summary>
    Private Shared hayCatalogos As Boolean
    ''' <summary>An institution and a country: the notice and request screens select item 0 of their combos on load.</summary>
    Private Shared Sub Catalogos()
        If hayCatalogos Then Return
        hayCatalogos = True
        Consulta("INSERT INTO IEF_CATENTFIN (clave, nombre) VALUES ('40060', 'BANCO PRUEBA')")
        Consulta("INSERT INTO CAT_PAIS (ISO, PAIS) VALUES ('US', 'ESTADOS UNIDOS')")
    End Sub

    <Fact>
    Public Sub Avisos_se_guardan_generan_su_XML_se_marcan_enviados_y_quedan_en_la_historia()
        Catalogos()
        Dim archivo = Path.Combine(Carpeta("acid"), "ACID.xml")
        EnUI(Sub()
                 Dialogos()
                 Limpia()
                 Dim f As New FrmAvisos
                 f.Show()
                 ' BtnNuevo starts an empty notice before the fields are filled.
                 f.BtnNuevo.PerformClick()
                 f.TxtObjeto.Text = "CONVENIO DE PRUEBA"
                 f.TxtNombreEFE.Text = "BANK OF TEST"
                 f.TxtDomicilioU.Text = "MAIN ST 1"
                 f.TxtCiudadU.Text = "MIAMI"
                 f.TxtColoniaU.Text = "DOWNTOWN"
                 f.TxtCPU.Text = "33101"
                 f.CmbPaisU.SelectedValue = "US"
                 ' This first CmdAgregar runs before any person is named, producing "Debe Capturar
                 ' un Nombre".
                 f.CmdAgregar.PerformClick()
                 f.TxtNombre.Text = "ANA"
                 f.TxtApPat.Text = "RUIZ"
                 f.TxtApMat.Text = "SOTO"
                 f.TxtRFC.Text = "RUSA800101AB1"
                 ' With the name filled, the authorised person is added.
                 f.CmdAgregar.PerformClick()
                 f.TxtNombreE.Text = "JOHN"
                 f.TxtApPatE.Text = "SMITH"
                 f.TxtApMatE.Text = "XXXX"
                 f.TxtCargo.Text = "DIRECTOR"
                 ' Adds the foreign entity's official, whose position goes into the XML.
                 f.CmdAgregarE.PerformClick()
                 f.BtnGuardar.PerformClick()
                 Dim id = CInt(Consulta("SELECT IDAVISO FROM IEF_AVISOS WHERE OBJETO_CONVENIO = 'CONVENIO DE PRUEBA'").Rows(0)(0))
                 ' The saved notice is selected so BtnGenerar writes its XML.
                 Elige(f.DgvAvisos, "IDAVISO", id)
                 rutaDialogo = archivo
                 f.BtnGenerar.PerformClick()
                 ' With the history box checked the notice is listed again; it is selected anew
                 ' before marking it sent, and its ENVIADO cell must then be true.
                 f.ChkHistoria.Checked = True
                 Elige(f.DgvAvisos, "IDAVISO", id)
                 f.BtnEnviado.PerformClick()
                 Assert.True(CBool(f.DgvAvisos.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("IDAVISO").Value) = id).Cells("ENVIADO").Value))
                 f.Close()
                 ' Messages that start with "Existen caracteres" are left out of the comparison.
                 ' The expected texts keep their trailing space, as in "Operacion Satisfactoria ".
                 Assert.Equal({"Debe Capturar un Nombre", "Operacion Satisfactoria ", "Archivo de Aviso Generado", "¿ Desea marcar el registro como enviado ?"}, Mensajes.Where(Function(m) Not m.StartsWith("Existen caracteres")).ToArray())
             End Sub)
        ' Marking the notice as sent stores ESTATUS E.
        Assert.Equal("E", CStr(Consulta("SELECT ESTATUS FROM IEF_AVISOS WHERE OBJETO_CONVENIO = 'CONVENIO DE PRUEBA'").Rows(0)(0)))
        Dim ns As XNamespace = "http://www.cnbv.gob.mx/recepcion/acid"
        Dim x = XDocument.Load(archivo).Root
        ' The first occurrence of each XML element must hold the value typed, or the institution
        ' key from the catalog.
        Assert.Equal({"40060", "CONVENIO DE PRUEBA", "ANA", "RUSA800101AB1", "BANK OF TEST", "DIRECTOR", "US", "MAIN ST 1"}, {"clave_institucion", "objeto_convenio", "nombre_persona_autorizada", "rfc", "nombre_entidad_financiera_extranjera", "cargo_entidad_financiera_extranjera", "clave_pais", "domicilio_unificado"}.Select(Function(n) x.Descendants(ns + n).First.Value).ToArray())
    End Sub

    <Fact>
    Public Sub Informes_se_guardan_con_domicilio_separado_generan_su_XML_y_se_marcan_enviados()
        Catalogos()
        Dim archivo = Path.Combine(Carpeta("icii"), "ICII.xml")
        EnUI(Sub()
                 Dialogos()
                 Limpia()
                 Dim f As New FrmInformes
                 f.Show()
                 f.BtnNuevo.PerformClick()
                 f.TxtObjeto.Text = "INFORME DE PRUEBA"
                 f.TxtNombreEFE.Text = "BANCO EXTERIOR"
                 ' The address is entered in separate fields instead of the unified one.
                 f.RDBSeparado.Checked = True
                 f.TxtEstadoS.Text = "TEXAS"
                 f.TxtCPS.Text = "75001"
                 f.TxtCiudadS.Text = "DALLAS"
                 f.TxtColoniaS.Text = "CENTRO"
                 f.TxtCalleS.Text = "ELM"
                 f.TxtNumExtS.Text = "10"
                 f.TxtNumIntS.Text = "2"
                 ' No position is typed yet, so this first CmdAgregar produces "Debe Capturar un
                 ' Cargo".
                 f.CmdAgregar.PerformClick()
                 f.TxtCargo.Text = "OFICIAL DE CUMPLIMIENTO"
                 f.CmdAgregar.PerformClick()
                 f.TxtCargoE.Text = "GERENTE"
                 f.CmdAgregarE.PerformClick()
                 f.BtnGuardar.PerformClick()
                 Dim id = CInt(Consulta("SELECT IDINFORME FROM IEF_INFORMES WHERE OBJETO_CONVENIO = 'INFORME DE PRUEBA'").Rows(0)(0))
                 ' BtnNuevo clears the form, so the checks below show that selecting the saved
                 ' report reloads its separate address.
                 f.BtnNuevo.PerformClick()
                 Elige(f.DgvInformes, "IDINFORME", id)
                 Assert.True(f.RDBSeparado.Checked)
                 Assert.Equal("ELM", f.TxtCalleS.Text)
                 rutaDialogo = archivo
                 f.BtnGenerar.PerformClick()
                 f.ChkHistoria.Checked = True
                 Elige(f.DgvInformes, "IDINFORME", id)
                 f.BtnEnviado.PerformClick()
                 f.Close()
                 Assert.Equal({"Debe Capturar un Cargo", "Operacion Satisfactoria ", "Archivo de Informe Generado", "¿ Desea marcar el registro como enviado ?"}, Mensajes.Where(Function(m) Not m.StartsWith("Existen caracteres")).ToArray())
             End Sub)
        Assert.Equal("E", CStr(Consulta("SELECT ESTATUS FROM IEF_INFORMES WHERE OBJETO_CONVENIO = 'INFORME DE PRUEBA'").Rows(0)(0)))
        Dim ns As XNamespace = "http://www.cnbv.gob.mx/recepcion/icii"
        Dim x = XDocument.Load(archivo).Root
        ' The XML carries the separate address as estado_provincia and calle, next to the two
        ' officials' positions.
        Assert.Equal({"INFORME DE PRUEBA", "OFICIAL DE CUMPLIMIENTO", "GERENTE", "TEXAS", "ELM"}, {"objeto_convenio", "nombre_cargo_funcionario_autorizado_institucion_credito", "nombre_cargo_funcionario_autorizado_entidad_financiera_extranjera", "estado_provincia", "calle"}.Select(Function(n) x.Descendants(ns + n).First.Value).ToArray())
    End Sub

    <Fact>
    Public Sub Aviso_sin_fecha_de_firma_se_carga_con_sus_personas()
        Catalogos()
        ' A notice with FECHA_FIRMA NULL is the case under test.
        Consulta("INSERT INTO IEF_AVISOS (IDAVISO, ID_ORG_REGULADOR, CLAVE_INSTITUCION, FECHA_FIRMA, TIPO_VIGENCIA, OBJETO_CONVENIO, CLAVE_PAIS, UNIFICADO, ESTATUS) VALUES (9001, '1002', '40060', NULL, 1, 'CONVENIO SIN FECHA', 'US', 1, 'A')")
        Consulta("INSERT INTO IEF_PERSONASAUT (IDAVISO, NOMBRE, AP_PAT, AP_MAT, RFC, CURP, CARGO, TIPO) VALUES (9001, 'LUIS', 'DIAZ', 'MORA', 'DIML800101AB1', '', '', '1')")
        Try
            EnUI(Sub()
                     Limpia()
                     Dim f As New FrmAvisos
                     f.Show()
                     Elige(f.DgvAvisos, "IDAVISO", 9001)
                     Assert.Equal("CONVENIO SIN FECHA", f.TxtObjeto.Text)
                     Assert.Equal("LUIS", CStr(f.DgvPersonas.Rows(0).Cells("nombre").Value))
                     f.Close()
                     ' Loading a notice with no signing date must show no message.
                     Assert.Empty(Mensajes)
                 End Sub)
        Finally
            ' The persons are deleted before the notice they belong to.
            Consulta("DELETE FROM IEF_PERSONASAUT WHERE IDAVISO = 9001")
            Consulta("DELETE FROM IEF_AVISOS WHERE IDAVISO = 9001")
        End Try
    End Sub

    <Fact>
    Public Sub Informe_nuevo_tras_uno_vencido_empieza_hoy()
        Catalogos()
        Consulta("INSERT INTO IEF_INFORMES (IDINFORME, ID_ORG_REGULADOR, CLAVE_INSTITUCION, FECHA_FIRMA, TIPO_VIGENCIA, INICIO_VIGENCIA, FIN_VIGENCIA, OBJETO_CONVENIO, CLAVE_PAIS, UNIFICADO, ESTATUS) VALUES (9001, '1002', '40060', '2020-01-01', 2, '2020-01-01', '2020-12-31', 'INFORME VENCIDO', 'US', 1, 'A')")
        Try
            EnUI(Sub()
                     Limpia()
                     Dim f As New FrmInformes
                     f.Show()
                     Elige(f.DgvInformes, "IDINFORME", 9001)
                     ' The expired report loads with its own end date.
                     Assert.Equal(#12/31/2020#, f.DtpFechaFin.Value)
                     f.BtnNuevo.PerformClick()
                     ' A new report entered after an expired one starts today.
                     Assert.Equal(Today, f.DtpFechaIni.Value)
                     f.Close()
                     Assert.Empty(Mensajes)
                 End Sub)
        Finally
            Consulta("DELETE FROM IEF_INFORMES WHERE IDINFORME = 9001")
        End Try
    End Sub

    <Fact>
    Public Sub Lineas_de_transferencia_se_consultan_por_mes_y_se_editan_en_su_dialogo()
        ' Two rows in March and one in April of the same year, so a March query must list two.
        Consulta("INSERT INTO TransferenciaInternacional (Fecha, Campo1, Campo2, Campo3) VALUES ('2029-03-05', 'A1', 'B1', 'C1'), ('2029-03-20', 'A2', 'B2', 'C2'), ('2029-04-01', 'A3', 'B3', 'C3')")
        ' Each list screen is paired with the type of its edit dialog; AlAbrir uses that type to
        ' pick the form to handle.
        Dim pantallas As New Dictionary(Of Form, Type) From {{New frmTransferenciaInfo, GetType(frmModificarTransfeInfo)}, {New frmAcuerdoTransfeInfo, GetType(frmModificarAcuerdoTransInfo)}, {New frmRep6, GetType(frmModificarRep6)}}
        For Each p In pantallas
            Dim f = p.Key
            ' n, the screen's position, tags the edited text, so each screen's save is checked
            ' separately on the same row.
            Dim n = Array.IndexOf(pantallas.Keys.ToArray(), f)
            EnUI(Sub()
                     Limpia()
                     f.Show()
                     ' Controls are found by name, because the three screens share these names but
                     ' not a type.
                     Dim g = CType(f.Controls.Find("cgDatosTransInter", True)(0), C1.Win.C1TrueDBGrid.C1TrueDBGrid)
                     ' Index 2 is March.
                     CType(f.Controls.Find("cboMes", True)(0), ComboBox).SelectedIndex = 2
                     CType(f.Controls.Find("cboYear", True)(0), ComboBox).SelectedItem = 2029
                     CType(f.Controls.Find("btnConsultar", True)(0), Button).PerformClick()
                     Assert.Equal(2, g.RowCount)
                     ' Row 1 is the second March row, A2.
                     g.Row = 1
                     Dim visto As String = Nothing
                     AlAbrir(Of Form)(Sub(d)
                                          Dim c = Function(nombre As String) CType(d.Controls.Find(nombre, True)(0), TextBox)
                                          visto = c("txtC1").Text
                                          c("txtC2").Text = ""
                                          CType(d.Controls.Find("btnGuardar", True)(0), Button).PerformClick()
                                          ' With txtC2 blank the save is refused and the dialog
                                          ' stays open; the only expected message is the final
                                          ' success.
                                          Assert.True(d.Visible)
                                          c("txtC2").Text = "EDITADO" & n
                                          CType(d.Controls.Find("btnGuardar", True)(0), Button).PerformClick()
                                      End Sub, Function(x) x.GetType Is p.Value)
                     ' The double-click opens the edit dialog for row 1.
                     DobleClic(g)
                     f.Close()
                     Assert.Equal("A2", visto)
                     Assert.Equal({"Operación correcta."}, Mensajes.ToArray())
                 End Sub)
            ' Checked after each screen, before the next one edits the same row.
            Assert.Equal("EDITADO" & n, CStr(Consulta("SELECT Campo2 FROM TransferenciaInternacional WHERE Campo1 = 'A2'").Rows(0)(0)))
        Next
    End Sub

    <Fact>
    Public Sub Reporte_anonimo_se_revisa_con_estatus_y_comentario_y_se_mantiene_la_lista_de_correos()
        Consulta("INSERT INTO ReporteAnonimo (Reporte, DatosPersona, Fecha, IdEstatus) VALUES ('ANONIMO UNO', 'SIN DATOS', '2030-01-02', 1)")
        ' One address already exists, active, before the screen opens.
        Consulta("INSERT INTO EMailReporteAnonimo (EMail_RA, Estatus) VALUES ('viejo@banco.mx', 1)")
        EnUI(Sub()
                 Limpia()
                 Dim f As New FrmRepAnonimo
                 f.Show()
                 ' The row is found by its Reporte text in the data source's first table, so the
                 ' row made current is the one inserted above.
                 f.GRDMasterRep.Row = f.GRDMasterRep.DataSource.Tables(0).Rows.IndexOf(f.GRDMasterRep.DataSource.Tables(0).Select("Reporte = 'ANONIMO UNO'")(0))
                 DobleClic(f.GRDMasterRep)
                 Assert.Equal("SIN DATOS", f.txtDatosPersona.Text)
                 ' No comment is typed yet, so this save is refused with the comment message.
                 f.btnGuardar.PerformClick()
                 f.txtComentarios.Text = "REVISADO POR OC"
                 f.cmbEstatus.SelectedValue = 2
                 ' With a comment and status 2 the save succeeds.
                 f.btnGuardar.PerformClick()
                 AlAbrir(Of frmEmailAnonimo)(Sub(m)
                                                 m.BtnAgregar.PerformClick()
                                                 ' OK with no address typed is refused with "Es
                                                 ' necesario introducir el E-mail ".
                                                 m.BtnOk.PerformClick()
                                                 m.txtNombre.Text = "oc@banco.mx"
                                                 m.chkActivo.Checked = True
                                                 m.BtnOk.PerformClick()
                                                 ' Row 0 is the address that existed before; it is
                                                 ' loaded, edited and made inactive.
                                                 m.GridMaster.Row = 0
                                                 DobleClic(m.GridMaster)
                                                 m.BtnEditar.PerformClick()
                                                 m.chkActivo.Checked = False
                                                 m.BtnOk.PerformClick()
                                             End Sub)
                 ' Button1 opens the address dialog handled above.
                 f.Button1.PerformClick()
                 f.Close()
                 Assert.Equal({"Escriba un comentario para actualizar el reporte.", "El registro se guardó correctamente.", "Es necesario introducir el E-mail ", "Operacion Satisfactoria ", "Operacion Satisfactoria "}, Mensajes.ToArray())
             End Sub)
        Assert.Equal({"REVISADO POR OC", "2"}, Consulta("SELECT ComentariosOC, IdEstatus FROM ReporteAnonimo WHERE Reporte = 'ANONIMO UNO'").Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
        ' Ordered by Id, the old address is now inactive and the new one active.
        Assert.Equal({"viejo@banco.mx False", "oc@banco.mx True"}, Consulta("SELECT EMail_RA, Estatus FROM EMailReporteAnonimo ORDER BY Id").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & CBool(r(1))).ToArray())
    End Sub

    <Fact>
    Public Sub Correo_de_reporte_anonimo_cargado_tras_agregar_se_actualiza_sin_duplicarse()
        ' Starts from a single known address.
        Consulta("DELETE FROM EMailReporteAnonimo")
        Consulta("INSERT INTO EMailReporteAnonimo (EMail_RA, Estatus) VALUES ('oc@banco.mx', 1)")
        EnUI(Sub()
                 Limpia()
                 Dim m As New frmEmailAnonimo
                 m.Show()
                 ' Agregar puts the dialog into adding mode; loading the existing row afterwards
                 ' must turn the save into an update, not an insert.
                 m.BtnAgregar.PerformClick()
                 m.GridMaster.Row = 0
                 DobleClic(m.GridMaster)
                 m.chkActivo.Checked = False
                 m.BtnOk.PerformClick()
                 m.Close()
                 Assert.Equal({"Operacion Satisfactoria "}, Mensajes.ToArray())
             End Sub)
        Dim correos = Consulta("SELECT EMail_RA, Estatus FROM EMailReporteAnonimo").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & CBool(r(1))).ToArray()
        Consulta("DELETE FROM EMailReporteAnonimo") ' the list test expects only its own addresses
        ' The delete runs before the assertion, so the table is emptied even when the assertion
        ' fails.
        Assert.Equal({"oc@banco.mx False"}, correos)
    End Sub

    <Fact>
    Public Sub SITI_inusuales_muestra_las_alarmas_del_periodo_elegido()
        ' 92001 and 92002 are unusual (type 2), and 92003 and 92004 are relevant (type 1); only
        ' 92001 and 92003 fall inside the chosen range.
        Alarma(92001, 2, #6/3/2032#, 0)
        Alarma(92002, 2, #6/20/2032#, 0)
        Alarma(92003, 1, #6/5/2032#, 0)
        Alarma(92004, 1, #7/5/2032#, 0)
        EnUI(Sub()
                 Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX") ' its SQL writes dates as the culture does
                 Try
                     Dim f As New ReporteSITI
                     f.Show()
                     f.DTMFecha1.Value = #6/1/2032#
                     f.DTMFecha2.Value = #6/10/2032#
                     ' BTAceptar applies the period; each of the two buttons then fills
                     ' GridPrincipal with unusual or relevant alarms.
                     f.BTAceptar.PerformClick()
                     f.BTInusuales.PerformClick()
                     Assert.Equal({92001}, f.GridPrincipal.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("idtransaccion").Value)).ToArray())
                     f.BTRelevantes.PerformClick()
                     ' The relevant grid names the column IdTransaccion, the unusual one
                     ' idtransaccion.
                     Assert.Equal({92003}, f.GridPrincipal.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("IdTransaccion").Value)).ToArray())
                     f.Close()
                 Finally
                     Threading.Thread.CurrentThread.CurrentCulture = cultura
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' Makes the row's first visible cell current, then calls the protected OnCellDoubleClick with
    ''' that column and row, as a user's double-click would.
    ''' </summary>
    Private Shared Sub CeldaDobleClic(ByVal g As DataGridView, ByVal fila As Integer)
        g.CurrentCell = g.Rows(fila).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(g.CurrentCell.ColumnIndex, fila)})
    End Sub

    <Fact>
    Public Sub Solicitud_de_informacion_se_registra_genera_su_fii_se_busca_y_se_marca_enviada()
        Catalogos()
        ' One client with two operations in different tables, so the request can choose either
        ' one.
        Consulta("INSERT INTO CLIENTE (idcliente, NIC, CLIENTENOM, APATERNO, AMATERNO, TipoPersona, RFC, CURP) VALUES (93001, 'N93001', 'MARIA', 'GOMEZ', 'DIAZ', 1, 'GODM800101AB1', 'GODM800101MDFMZR09')")
        Consulta("INSERT INTO CUENTA (IdCuenta, idcliente, no_cuenta, IdProducto) VALUES (93001, 93001, 'CTA93001', 1)")
        Consulta("INSERT INTO BANCATRADICIONAL (IdTransaccion, IdCuenta, IdTipoOperacion, IdInstrumentoMonetario, IdMoneda, Monto, Fecha, NumeroReferencia) VALUES (93001, 93001, 1, 2, 1, 2500.75, '2033-05-10 14:20:30', 'R1')")
        ' The credit operation uses operation type 3, instrument 4 and currency 2; the XML check
        ' below expects USD and 800.00 for it.
        Consulta("INSERT INTO CREDITO (IdTransaccion, IdCuenta, IdTipoOperacion, IdInstrumentoMonetario, IdMoneda, Monto, Fecha, NumeroReferencia) VALUES (93002, 93001, 3, 4, 2, 800, '2033-05-12 09:00:00', 'R2')")
        ' The file name is the one the success message below reports.
        Dim archivo = Path.Combine(Carpeta("fii"), "05032024-N93001.fii")
        ' pais is the US catalog id; ref is filled in inside EnUI.
        Dim pais = Consulta("SELECT IDPAIS FROM CAT_PAIS WHERE ISO = 'US'").Rows(0)(0), ref = ""
        EnUI(Sub()
                 Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX") ' the date search writes dates as the culture does
                 Try
                     Dialogos()
                     Limpia()
                     ' Yes answers the confirmations: deleting a chosen operation and marking the
                     ' request as sent.
                     Respuesta = DialogResult.Yes
                     Dim f As New FrmRepInterExt
                     f.Show()
                     ' No request is selected yet, so this press only produces "Seleccione un
                     ' registro por favor".
                     f.CmdEnviados.PerformClick()
                     f.CboTipoPersona.Text = "PERSONA FISICA"
                     f.DTOperFeInicio.Value = #5/1/2033#
                     f.DTOperFeFin.Value = #5/31/2033#
                     ' Double-clicking the client lists its operations in DGVOperaciones.
                     CeldaDobleClic(f.DGVClientes, f.DGVClientes.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("IDCLIENTE").Value) = 93001).Index)
                     f.CboEntidad.SelectedValue = "40060"
                     f.CmbPais.SelectedValue = pais
                     f.dtpFechaRecepcion.Value = #3/5/2024#
                     f.TxtNomEntExt.Text = "FOREIGN BANK"
                     f.TxtCargoFuncExtra.Text = "OFICIAL"
                     f.TxtCargoFuncVaDirigido.Text = "DIRECTOR"
                     f.TxtArchivoAnexo.Text = "ANEXO_A1"
                     ' No operation is chosen yet, so this save is refused with the double-click
                     ' message.
                     f.CmdGuardar.PerformClick()
                     ref = CStr(f.DGVOperaciones.Rows(1).Cells("NUMEROREFERENCIA").Value) ' only the second operation is chosen
                     CeldaDobleClic(f.DGVOperaciones, 1)
                     f.CmdGuardar.PerformClick()
                     rutaDialogo = archivo
                     ' Generates the fii file to archivo through the dialog that Dialogos answers.
                     f.BTGenerar.PerformClick()
                     f.DGVOperaciones.CurrentCell = f.DGVOperaciones.Rows(1).Cells("NUMEROREFERENCIA") ' scrolls the grid to its last column
                     f.DGVDatosReporte.CurrentCell = f.DGVDatosReporte.Rows(0).Cells("CUENTA") ' and the chosen operations sideways,
                     Invoca(f.DGVDatosReporte, "OnCellDoubleClick", New DataGridViewCellEventArgs(f.DGVDatosReporte.CurrentCell.ColumnIndex, 0)) ' which are then removed
                     ' CmdNuevo clears the form before the request is searched again.
                     f.CmdNuevo.PerformClick()
                     ' An off-screen bitmap gives the paint calls a Graphics to draw on.
                     Using b As New Drawing.Bitmap(f.DGVOperaciones.Width, f.DGVOperaciones.Height), lienzo = Drawing.Graphics.FromImage(b)
                         Invoca(f.DGVOperaciones, "OnPaint", New PaintEventArgs(lienzo, f.DGVOperaciones.ClientRectangle)) ' as the screen repaints it
                         Invoca(f.DGVDatosReporte, "OnPaint", New PaintEventArgs(lienzo, f.DGVDatosReporte.ClientRectangle))
                     End Using
                     f.DTPFeRecInicio.Value = #3/1/2024#
                     f.DTPFeRecFin.Value = #3/31/2024#
                     ' Searches saved requests by the reception date range.
                     f.CmdBuscarFechas.PerformClick()
                     CeldaDobleClic(f.DGVBuscaDatos, 0)
                     ' One loaded row, with the maternal surname DIAZ in column 2.
                     Assert.Equal({"DIAZ"}, f.DGVDatosReporte.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray())
                     f.CmdGuardar.PerformClick() ' saved again unchanged, it keeps its operation, not DGVOperaciones's first
                     f.CmdEnviados.PerformClick()
                     f.Close()
                     ' The expected messages, in order: the empty selection, the save without an
                     ' operation, the save, the file, the delete question, the second save, the
                     ' sent question and its confirmation.
                     Assert.Equal({"Seleccione un registro por favor", "Es necesario seleccionar alguna operación dando doble click en la lista operaciones" & Chr(13), "La información ha sido guardada exitosamente", "El Archivo: 05032024-N93001.fii se ha creado correctamente ", "¿ Desea eliminar el registro seleccionado ?", "La información ha sido guardada exitosamente", "¿ Desea marcar el registro como enviado ?", "El registro se actualizo como enviado"}, Mensajes.ToArray())
                 Finally
                     Threading.Thread.CurrentThread.CurrentCulture = cultura
                 End Try
             End Sub)
        ' Joins folio, status, position, country ISO, names and all stored operation references.
        ' One row ending only in ref shows that one operation was stored and the request was
        ' marked ENVIADO.
        Assert.Equal({"2024-1 ENVIADO OFICIAL US MARIA GOMEZ DIAZ " & ref}, Consulta("SELECT CONCAT(FOLIO, ' ', STATUS, ' ', CARGO_FUNC_ENT_EXT, ' ', ID_PAIS_ENT_EXTRAN, ' ', NOMBRE, ' ', APE_PATERNO, ' ', APE_MATERNO, ' ', (SELECT GROUP_CONCAT(NUMEROREFERENCIA) FROM IEF_REPORTE_OPERACIONES O WHERE O.ANIO = R.ANIO AND O.CONSECUTIVO = R.CONSECUTIVO)) FROM IEF_REPORTE_ENT_EXT R JOIN IEF_DATOS_PERSONA P ON P.ANIO = R.ANIO AND P.CONSECUTIVO = R.CONSECUTIVO WHERE R.IDCLIENTE = 93001").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
        Dim ns As XNamespace = "http://www.uif.shcp.gob.mx/recepcion/fii"
        Dim x = XDocument.Load(archivo).Root
        Assert.Equal({"2024-1", "FOREIGN BANK", "US", "MARIA", "GOMEZ", "DIAZ"}, {"folio_consecutivo", "nombre_entidad_solicitante", "pais_entidad_solicitante", "nombre", "apellido_paterno", "apellido_materno"}.Select(Function(n) x.Descendants(ns + n).Single.Value).ToArray())
        ' One operacion element whose children, joined by spaces, must match whichever operation
        ' ref names.
        Assert.Equal({If(ref = "R1", "1 2 CTA93001 2500.75 MXN 20330510142030", "3 4 CTA93001 800.00 USD 20330512090000")}, x.Descendants(ns + "operacion").Select(Function(o) String.Join(" ", o.Elements.Select(Function(e) e.Value))).ToArray())
    End Sub

    <Fact>
    Public Sub Solicitud_de_informacion_de_un_fideicomiso_lista_solo_las_operaciones_del_elegido_y_su_archivo_lleva_su_RFC()
        Catalogos()
        For Each id In {93601, 93602}
            ' Both clients are type 7 with the same RFC; NIC and name are N plus the id.
            Consulta("INSERT INTO CLIENTE (idcliente, NIC, CLIENTENOM, TipoPersona, RFC) VALUES (@p0, @p1, @p1, 7, 'FPR900101AB1')", id, "N" & id)
            Consulta("INSERT INTO CUENTA (IdCuenta, idcliente, no_cuenta, IdProducto) VALUES (@p0, @p0, @p1, 1)", id, "CTA" & id)
            Consulta("INSERT INTO BANCATRADICIONAL (IdTransaccion, IdCuenta, IdTipoOperacion, IdInstrumentoMonetario, IdMoneda, Monto, Fecha, NumeroReferencia) VALUES (@p0, @p0, 1, 2, 1, 700, '2034-02-01 10:00:00', @p1)", id, "FI" & id)
        Next
        Dim archivo = Path.Combine(Carpeta("fii-fi"), "fideicomiso.fii")
        EnUI(Sub()
                 Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX") ' the date search writes dates as the culture does
                 Try
                     Limpia()
                     Dim f As New FrmRepInterExt
                     f.Show()
                     f.CboTipoPersona.Text = "FIDEICOMISO"
                     f.DTOperFeInicio.Value = #2/1/2034#
                     f.DTOperFeFin.Value = #2/28/2034#
                     CeldaDobleClic(f.DGVClientes, f.DGVClientes.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("IDCLIENTE").Value) = 93601).Index)
                     ' Only the chosen client's operation is listed, even though the two share an
                     ' RFC, and no message appears.
                     Assert.Equal({"FI93601"}, f.DGVOperaciones.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("NUMEROREFERENCIA").Value)).ToArray())
                     Assert.Empty(Mensajes)
                     ' Dialogos starts only here, after the listing has been checked.
                     Dialogos()
                     f.CboEntidad.SelectedValue = "40060"
                     f.CmbPais.SelectedValue = Consulta("SELECT IDPAIS FROM CAT_PAIS WHERE ISO = 'US'").Rows(0)(0)
                     f.TxtNomEntExt.Text = "TRUST BANK"
                     f.TxtCargoFuncExtra.Text = "OFICIAL"
                     f.TxtCargoFuncVaDirigido.Text = "DIRECTOR"
                     f.TxtArchivoAnexo.Text = "ANEXO_F1"
                     ' Chooses the listed operation for the file.
                     CeldaDobleClic(f.DGVOperaciones, 0)
                     rutaDialogo = archivo
                     f.BTGenerar.PerformClick()
                     f.Close()
                 Finally
                     Threading.Thread.CurrentThread.CurrentCulture = cultura
                 End Try
             End Sub)
        Dim ns As XNamespace = "http://www.uif.shcp.gob.mx/recepcion/fii"
        ' The folder's single file is loaded, so the check does not depend on the name the screen
        ' gives the file.
        Dim x = XDocument.Load(Directory.GetFiles(Path.GetDirectoryName(archivo)).Single()).Root
        ' Exactly one rfc_fideicomiso element, holding the client's RFC.
        Assert.Equal({"FPR900101AB1"}, x.Descendants(ns + "rfc_fideicomiso").Select(Function(e) e.Value).ToArray())
    End Sub

    <Fact>
    Public Sub Solicitud_de_informacion_de_un_fideicomiso_guardada_se_carga_con_sus_operaciones()
        Catalogos()
        Consulta("INSERT INTO CLIENTE (idcliente, NIC, CLIENTENOM, TipoPersona, RFC) VALUES (93501, 'N93501', 'FIDEICOMISO PRUEBA', 7, 'FPR900101AB1')")
        Consulta("INSERT INTO CUENTA (IdCuenta, idcliente, no_cuenta, IdProducto) VALUES (93501, 93501, 'CTA93501', 1)")
        Consulta("INSERT INTO BANCATRADICIONAL (IdTransaccion, IdCuenta, IdTipoOperacion, IdInstrumentoMonetario, IdMoneda, Monto, Fecha, NumeroReferencia) VALUES (93501, 93501, 1, 2, 1, 700, '2023-02-01 10:00:00', 'FI1')")
        ' A request already saved, with status GUARDADO and folio 2023-1; its person and one
        ' operation are inserted below.
        Consulta("INSERT INTO IEF_REPORTE_ENT_EXT (ANIO, CONSECUTIVO, ID_ORG_REGULADOR, ID_ENTIDAD_EMISORA, FOLIO, FECHA_RECEP_SOLIC, ENTIDAD_EXTRAN_SOLIC, ID_PAIS_ENT_EXTRAN, CARGO_FUNC_ENT_EXT, CARGO_FUNC_RECEP, NOMBRE_ARCHIVO, STATUS, IDTIPOPERSONA, IDCLIENTE) VALUES (2023, 1, '1002', '40060', '2023-1', '2023-02-05', 'TRUST BANK', 'US', 'OFICIAL', 'DIRECTOR', 'ANEXO', 'GUARDADO', 3, 93501)")
        Consulta("INSERT INTO IEF_DATOS_PERSONA (ANIO, CONSECUTIVO, RAZON_SOC_FI, NUM_REFERENCIA_FI, RFC_FI) VALUES (2023, 1, 'FIDEICOMISO PRUEBA', 'FI1', 'FPR900101AB1')")
        Consulta("INSERT INTO IEF_REPORTE_OPERACIONES (ANIO, CONSECUTIVO, ID_TIPO_OPERACION, ID_INSTR_MONETARIO, NUM_CTA_CONTRATO, MONTO_OPERACIONES, ID_MONEDA_DIVISA, FECHA_HORA_OPERACIONES, NUMEROREFERENCIA) VALUES (2023, 1, 1, 2, 'CTA93501', 700, 'MXN', '20230201100000', 'FI1')")
        EnUI(Sub()
                 Limpia()
                 Dim f As New FrmRepInterExt
                 f.Show()
                 f.TxtFolioBusca.Text = "2023-1"
                 ' Searches by folio.
                 f.CmdBuscar.PerformClick()
                 CeldaDobleClic(f.DGVBuscaDatos, 0) ' a saved FIDEICOMISO request is loaded as the other person types are
                 ' Visible cells joined by spaces: the trust's name, reference and RFC, followed
                 ' by the operation's fields.
                 Assert.Equal({"FIDEICOMISO PRUEBA FI1 FPR900101AB1 1 2 CTA93501 700 FI1"}, f.DGVDatosReporte.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Where(Function(c) c.Visible).Select(Function(c) c.Value))).ToArray())
                 f.Close()
                 Assert.Empty(Mensajes)
             End Sub)
    End Sub
End Class
