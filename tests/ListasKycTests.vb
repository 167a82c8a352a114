Imports System.IO
Imports CLIENTE

''' <summary>
''' Restricted lists, the HIT review with the integrator stand-in, and the KYC checklist and alert screens.
''' </summary>
<Collection("UI")>
Public Class ListasKycTests

    ' The UI thread queues the login when it starts; an empty action first makes sure it ran before the test's own.
    Public Sub New()
        ' The empty action is queued behind whatever the UI thread already holds, so the
        ' constructor returns only after that earlier work has been taken up.
        EnUI(Sub()
             End Sub)
    End Sub

    ' Runs accion on the first shown form of type T that cumple accepts (a modal dialog opened by the code under test).
    Private Shared Sub AlAbrir(Of T As Form)(ByVal accion As Action(Of T), Optional ByVal cumple As Func(Of Form, Boolean) = Nothing)
        ' A WinForms timer ticks on the UI thread's message loop, and a modal dialog keeps that
        ' loop pumping. So the watcher must be armed before the call that opens the dialog, since
        ' ShowDialog does not return to the test until the dialog closes.
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   ' The Visible check skips forms that are built but not yet
                                   ' shown, or already hidden. The optional cumple narrows the
                                   ' search when T is as wide as Form.
                                   Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible AndAlso (cumple Is Nothing OrElse cumple(x)))
                                   If f Is Nothing Then Return
                                   ' The timer is stopped before the action runs, so a click
                                   ' inside the action that pumps messages cannot fire this
                                   ' handler a second time on the same form.
                                   reloj.Stop()
                                   accion(f)
                               End Sub
        reloj.Start()
    End Sub

    ''' <summary>
    ''' Raises a control's event the way user input would, by calling its protected On… method
    ''' through reflection. It is used for grid double-clicks, drop-downs and clicks that have no
    ''' public trigger. The method is always called with EventArgs.Empty.
    ''' </summary>
    Private Shared Sub Evento(ByVal c As Control, ByVal nombre As String)
        c.GetType().GetMethod(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function Valor(ByVal sql As String, ByVal ParamArray p() As Object) As Object
        Return Consulta(sql, p).Rows(0)(0)
    End Function

    ''' <summary>
    ''' Creates a client and its single account, using the NIC both as account number and account
    ''' NIC. The id is read back as the highest idcliente carrying that NIC, so a leftover row from
    ''' an earlier run with the same NIC does not hide the new one. Here tipo 1 goes with the
    ''' physical-person screens and 2 with the moral-person ones.
    ''' </summary>
    Private Shared Function Cliente(ByVal nic As String, ByVal nombre As String, ByVal tipo As Integer) As Integer
        Consulta("INSERT INTO CLIENTE (NIC, CLIENTENOM, APATERNO, AMATERNO, TipoPersona) VALUES (@p0, @p1, 'APE', 'AMA', @p2)", nic, nombre, tipo)
        Dim id = CInt(Valor("SELECT MAX(idcliente) FROM CLIENTE WHERE NIC = @p0", nic))
        Consulta("INSERT INTO CUENTA (idcliente, no_cuenta, nic) VALUES (@p0, @p1, @p1)", id, nic)
        Return id
    End Function

    ''' <summary>
    ''' Taking MAX as the id of the row just inserted relies on no other insert running in between.
    ''' The "UI" collection keeps these tests from running in parallel with each other.
    ''' </summary>
    Private Shared Function Organismo(ByVal nombre As String) As Integer
        Consulta("INSERT INTO CAT_ORGANISMOINTERNACIONAL (Organismo) VALUES (@p0)", nombre)
        Return CInt(Valor("SELECT MAX(IdOrganismo) FROM CAT_ORGANISMOINTERNACIONAL"))
    End Function

    ''' <summary>
    ''' estatus defaults to 1. The search test passes 0 to add an entry that the active-only filter
    ''' must drop.
    ''' </summary>
    Private Shared Function Lista(ByVal nombre As String, ByVal org As Integer, ByVal obs As String, Optional ByVal estatus As Integer = 1) As Integer
        Consulta("INSERT INTO ListaRestringida (nombre, estatus, id_organismo, observaciones) VALUES (@p0, @p1, @p2, @p3)", nombre, estatus, org, obs)
        Return CInt(Valor("SELECT MAX(id_listarestringida) FROM ListaRestringida"))
    End Function

    ''' <summary>
    ''' Expects the grid to be bound to a DataSet holding a table named "Tabla". A DBNull cell makes
    ''' CStr throw.
    ''' </summary>
    Private Shared Function Filas(ByVal grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid, ByVal columna As String) As List(Of String)
        Return CType(grid.DataSource, DataSet).Tables("Tabla").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(columna))).ToList()
    End Function

    <Fact>
    Public Sub ListasR_busca_exacta_aproximada_y_por_porcentaje_y_exporta()
        ' Of the three entries, two carry "XAVIERO" in the name and the third only in its
        ' observations. One of the name matches is inactive.
        Dim org = Organismo("ORG LR BUSQUEDA")
        Lista("XAVIERO QUINTANAR RUBIO", org, "operaciones con recursos ilicitos")
        Lista("XAVIERO QUINTANAR", org, "inactivo", 0)
        Lista("ROSENDO QUINTANAR", org, "socio de XAVIERO")
        ' The export folder is passed through the EXCEL_OUTPUT_DIR variable. CreateDirectory does
        ' nothing if the folder already exists, so reruns reuse it.
        Dim salida = Path.Combine(Path.GetTempPath(), "kyc-excel")
        Directory.CreateDirectory(salida)
        Environment.SetEnvironmentVariable("EXCEL_OUTPUT_DIR", salida)
        EnUI(Sub()
                 Limpia()
                 Dim f As New FRMListasR
                 f.Show()
                 Assert.Empty(Mensajes)
                 ' With an empty search text the search is refused with a single prompt.
                 f.CmdBusqueda.PerformClick()
                 Assert.Equal("Suministre un texto a buscar.", Mensajes.Single())
                 f.cmbOrganismo.SelectedValue = org
                 ' The words are reversed and in lower case, yet exactly one name is expected. In
                 ' this mode word order and case don't matter, and the active-only option removes
                 ' the inactive "XAVIERO QUINTANAR".
                 f.Text_Busqueda.Text = "quintanar xaviero"
                 f.opt_EstatusActivo.Checked = True
                 f.CmdBusqueda.PerformClick()
                 Assert.Equal({"XAVIERO QUINTANAR RUBIO"}, Filas(f.grd_Busqueda, "Nombre"))
                 f.opt_EstatusTodos.Checked = True
                 ' In free mode, "xaviero" finds both names plus ROSENDO QUINTANAR through "socio
                 ' de XAVIERO", which makes 3. Clearing chk_Field3 below leaves 2, so that option
                 ' is what brings the observations text into the search.
                 f.opt_Free.Checked = True
                 f.Text_Busqueda.Text = "xaviero"
                 f.CmdBusqueda.PerformClick()
                 Assert.Equal(3, Filas(f.grd_Busqueda, "Nombre").Count)
                 f.chk_Field3.Checked = False
                 f.CmdBusqueda.PerformClick()
                 Assert.Equal(2, Filas(f.grd_Busqueda, "Nombre").Count)
                 ' Both XAVIERO names contain two of the three searched words; neither contains
                 ' "lopez". Sorting both sides makes the check independent of row order.
                 f.opt_Contents.Checked = True
                 f.Text_Busqueda.Text = "xaviero quintanar lopez"
                 f.CmdBusqueda.PerformClick()
                 Assert.Equal({"XAVIERO QUINTANAR RUBIO", "XAVIERO QUINTANAR"}.OrderBy(Function(x) x), Filas(f.grd_Busqueda, "Nombre").OrderBy(Function(x) x))
                 ' 2 of 3 words gives 66.666…, written as "66.67". Both rows hold that value, so
                 ' reading row 0 works whichever row comes first.
                 Assert.Equal("66.67", Filas(f.grd_Busqueda, "% Nombre")(0))
                 Dim antes = Directory.GetFiles(salida).Length
                 Limpia()
                 ' Respuesta is set before the click so that a Yes/No prompt raised by the export
                 ' is answered Yes. The assertion then expects exactly one new .xlsx file.
                 Respuesta = DialogResult.Yes
                 f.CmdExportar.PerformClick()
                 Assert.Equal(antes + 1, Directory.GetFiles(salida, "*.xlsx").Length)
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub ClientesBol_lista_coincidencias_y_FrmCalStatus_califica()
        Dim org = Organismo("ORG CLIENTES BOL")
        Dim lr = Lista("ZENOBIA FALCON", org, "")
        Dim cli = Cliente("KYC-CB1", "ZENOBIA", 1)
        ' The match is stored with status 1 and an 85% name score. The qualification dialog is
        ' expected to show that status as "PENDIENTE".
        Consulta("INSERT INTO listacliente (ID_ListaRestringida, id_figura, id_Status, PorcentajeNombre, TipoFigura, dFechaRegistro) VALUES (@p0, @p1, 1, 85, 'CLIENTE', NOW())", lr, cli)
        EnUI(Sub()
                 Limpia()
                 Dim f As New ClientesBol
                 f.Show()
                 f.txtCliente.Text = "ZENOBIA"
                 ' Pulsa presses the toolbar button found by its caption, since toolbar buttons
                 ' have no PerformClick.
                 Pulsa(f.tlbInusualesDivisas, f.tlbInusualesDivisas.Buttons.Cast(Of ToolBarButton).First(Function(b) b.Text = "Buscar"))
                 Assert.Equal(1, f.dataGrid1.RowCount)
                 Assert.Equal("ZENOBIA FALCON", CStr(f.dataGrid1.Columns("CLIENTE").CellValue(0)))
                 Dim mostrado As String = Nothing
                 ' This is armed before the double-click that opens FrmCalStatus modally. The
                 ' first Insert has no comment and must be refused. The second saves status 2 with
                 ' a comment.
                 AlAbrir(Of FrmCalStatus)(Sub(c)
                                              mostrado = c.cmbstatus.Text
                                              c.btnInsertar.PerformClick()
                                              c.txtcomentarios.Text = "homonimo, fecha de nacimiento distinta"
                                              c.cmbstatus.SelectedValue = 2
                                              c.btnInsertar.PerformClick()
                                          End Sub)
                 ' The double-click handler works on the current row, so row 0, the only match, is
                 ' selected first.
                 f.dataGrid1.Row = 0
                 Evento(f.dataGrid1, "OnDoubleClick")
                 Assert.Equal("PENDIENTE", mostrado)  ' the match's stored status
                 ' The messages must appear in this order: the refusal for the missing comment,
                 ' then the confirmation of the save.
                 Assert.Equal({"Es Necesario Introducir el Comentario ", "Datos Guardados correctamente"}, Mensajes)
                 ' After the save, the grid shows status 2 by its name, so it is expected to
                 ' reload from the table.
                 Assert.Equal("FALSO POSITIVO", CStr(f.dataGrid1.Columns("Estatus").CellValue(0)))
                 f.Close()
             End Sub)
        ' fechaCambio is compared as text to today's date in yyyyMMdd, so it is stored in that
        ' compact form.
        Dim r = Consulta("SELECT id_Status, Comentario, fechaCambio FROM listacliente WHERE id_figura = @p0", cli).Rows(0)
        Assert.Equal(2, CInt(r(0)))
        Assert.Equal(Date.Today.ToString("yyyyMMdd"), CStr(r(2)))
        ' The search and the qualification leave their audit rows.
        Assert.Equal({"113", "115"}, Consulta("SELECT DISTINCT IdSuceso FROM AUDITORIA WHERE CTxtAud LIKE '%Cliente=ZENOBIA%' OR CTxtAud LIKE '%homonimo%' ORDER BY IdSuceso").Rows.Cast(Of DataRow).Select(Function(x) CStr(x(0))).ToArray())
    End Sub

    <Fact>
    Public Sub PersonasBol_y_PaisesBol_consultan_por_organismo()
        Dim org = Organismo("ORG PERSONAS PAISES")
        Lista("WENCESLAO ORTIGOZA", org, "")
        ' This entry also contains "wenceslao" but belongs to another organism. Its absence from
        ' the result below shows that the organism filter applies.
        Lista("OTRO WENCESLAO", Organismo("ORG AJENO"), "")
        Lista("ROSENDO PALMA", org, "")
        Consulta("INSERT INTO CAT_CLASIFICACIONPAIS (Clasificacion) VALUES ('PARAISO FISCAL KYC')")
        Dim clas = CInt(Valor("SELECT MAX(IdClasificacion) FROM CAT_CLASIFICACIONPAIS"))
        Consulta("INSERT INTO CAT_PAIS (ISO, PAIS) VALUES ('ZK', 'ZZ ISLAS KYC')")
        Dim pais = CInt(Valor("SELECT MAX(IDPAIS) FROM CAT_PAIS"))
        ' The insert has no column list, so the values must follow the table's column order:
        ' country, organism, classification.
        Consulta("INSERT INTO PAISCLASIFICACION VALUES (@p0, @p1, @p2)", pais, org, clas)
        EnUI(Sub()
                 Limpia()
                 Dim p As New PersonasBol
                 p.Show()
                 ' SelectedValue takes only a value that is among the combo's items. The drop-down
                 ' handler is raised first, as a user opening the list would, and the test relies
                 ' on the list being filled by then.
                 Evento(p.cmbOrganismo, "OnDropDown")
                 p.cmbOrganismo.SelectedValue = org
                 p.txtPersona.Text = "wenceslao"
                 Pulsa(p.tlbInusualesDivisas, p.tlbInusualesDivisas.Buttons.Cast(Of ToolBarButton).First(Function(b) b.Text = "Consultar"))
                 ' This grid is bound straight to a DataTable, unlike the DataSet-bound grids
                 ' elsewhere in this file.
                 Assert.Equal({"WENCESLAO ORTIGOZA"}, CType(p.DataGrid1.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Nombre"))))
                 ' A second search on the same form shows its own rows.
                 p.txtPersona.Text = "rosendo"
                 Pulsa(p.tlbInusualesDivisas, p.tlbInusualesDivisas.Buttons.Cast(Of ToolBarButton).First(Function(b) b.Text = "Consultar"))
                 ' The indexer reads row 0, column 0, so "ROSENDO PALMA" must replace the first
                 ' search's rows rather than be appended after them.
                 Assert.Equal("ROSENDO PALMA", CStr(p.DataGrid1(0, 0)))
                 p.Close()
                 Dim q As New PaisesBol
                 q.Show()
                 Evento(q.cmbOrganismo, "OnDropDown")
                 q.cmbOrganismo.SelectedValue = org
                 q.btnConsulta.PerformClick()
                 Dim filas = CType(q.DataGrid1.DataSource, DataTable).Rows
                 ' Single also checks that the organism has exactly one classified country.
                 Assert.Equal("ZZ ISLAS KYC", CStr(filas.Cast(Of DataRow).Single()("Pais")))
                 Assert.Equal("PARAISO FISCAL KYC", CStr(filas(0)("Tipo de Pais")))
                 Assert.Empty(Mensajes)
                 q.Close()
             End Sub)
        Consulta("DELETE FROM CAT_PAIS WHERE IDPAIS = @p0", pais)  ' other areas' tests pick the last country
    End Sub

    <Fact>
    Public Sub ListaRSPID_bloquea_con_motivo_y_rechaza_sin_motivo()
        Consulta("INSERT INTO ListaRestringidaSPID (CLAVE, NOMBRE) VALUES ('SP1', 'BANCO SPID PRUEBA')")
        Dim id = CInt(Valor("SELECT MAX(ID) FROM ListaRestringidaSPID"))
        EnUI(Sub()
                 Limpia()
                 Dim f As New frmListaRSPID
                 f.Show()
                 ' The row is found by its ID column instead of a fixed index, because earlier
                 ' runs may have left other SPID rows.
                 f.GridMaster.Row = Enumerable.Range(0, f.GridMaster.RowCount).First(Function(i) CInt(f.GridMaster.Columns("ID").CellValue(i)) = id)
                 Evento(f.GridMaster, "OnDoubleClick")
                 Assert.Equal("BANCO SPID PRUEBA", f.txtNombre.Text)
                 f.BtnOk.PerformClick()
                 ' Saving with an empty motive must produce exactly one message and no update.
                 Assert.Equal("El Motivo Debe Contener Mínimo 200 Caracteres", Mensajes.Single())
                 f.txtMotivo.Text = "Orden de la autoridad"
                 ' With a motive and Activo checked, the save is expected to set BLOQUEADO to true
                 ' and store the motive in RAZON.
                 f.chkActivo.Checked = True
                 f.BtnOk.PerformClick()
                 Assert.Equal("Operacion Satisfactoria ", Mensajes.Last())
                 f.Close()
             End Sub)
        Dim r = Consulta("SELECT BLOQUEADO, RAZON FROM ListaRestringidaSPID WHERE ID = @p0", id).Rows(0)
        Assert.True(CBool(r(0)))
        Assert.Equal("Orden de la autoridad", CStr(r(1)))
    End Sub

    ' The integrator stand-in, started once for the run; its decisions file.
    Private Shared Function Integrador() As String
        ' The repository root is taken as three folders above the test assembly's folder.
        ' WaitForExit means start.sh must return; if it kept running in the foreground, the test
        ' would hang here. The decisions file is in SERVICEMT_DIR, or in /tmp/servicemt when the
        ' variable is unset.
        Dim raiz = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(ListasKycTests).Assembly.Location), "..", "..", ".."))
        Dim p = Process.Start(New ProcessStartInfo("bash", Path.Combine(raiz, "stubs", "ServiceMT", "start.sh")) With {.UseShellExecute = False})
        p.WaitForExit()
        Return Path.Combine(If(Environment.GetEnvironmentVariable("SERVICEMT_DIR"), "/tmp/servicemt"), "recibidos.txt")
    End Function

    <Fact>
    Public Sub ProcesoHit_segundo_revisor_envia_la_decision_al_integrador()
        Dim archivo = Integrador()
        Consulta("INSERT INTO USUARIO (Nombre, Usuario, IdPerfil) VALUES ('Revisor', 'revisor1kyc', 1)")
        Dim rev1 = CInt(Valor("SELECT idUSUARIO FROM USUARIO WHERE Usuario = 'revisor1kyc'"))
        ' A tick-based IdOT is unique per run, so the NO HIT line looked for in the decisions file
        ' cannot come from an earlier run.
        Dim ot = "OT" & Date.Now.Ticks
        ' The "90" inside Detalles is what the detail dialog must show as "Porcentaje Nombre:
        ' 90%". calif1 0 with a first reviewer set leaves the second review open.
        Consulta("INSERT INTO procesoHIT (IdOT, CadenaOT, Fecha, Detalles, IdUsuario1, calif1) VALUES (@p0, '{1:F01}-x}', '2024-03-15 09:30', 'MEXICO~1|JUAN PEREZ|OFAC|SDN|x|90|0|JUAN PERES|Lista OFAC', @p1, 0)", ot, rev1)
        ' This second entry on the same day has an empty IdOT. It is the one the integrator must
        ' refuse.
        Consulta("INSERT INTO procesoHIT (IdOT, Fecha, Detalles, IdUsuario1, calif1) VALUES ('', '2024-03-15 09:40', '', @p0, 0)", rev1)
        Dim sinId = CInt(Valor("SELECT MAX(Id) FROM procesoHIT"))
        ' bcompli is saved so it can be restored after the UI work. breview on and bcompli off put
        ' the screen in the reviewer path the test follows.
        Dim compliance = VariablesGlobales.bcompli
        VariablesGlobales.breview = True
        VariablesGlobales.bcompli = False
        EnUI(Sub()
                 Limpia()
                 Dim f As New FrmProcesoHit
                 f.Show()
                 ' The list shows the entries of the chosen day, and both inserted rows are dated
                 ' 15 March 2024.
                 f.dtpFecha.Value = New Date(2024, 3, 15)
                 Dim fila = Enumerable.Range(0, f.gridHits.RowCount).First(Function(i) CStr(f.gridHits.Columns(1).CellValue(i)) = ot)
                 ' Armed before the double-click that opens the detail modally. The dialog is
                 ' closed only if No Hit did not already close it.
                 AlAbrir(Of frmDetalleHit)(Sub(d)
                                               Assert.Contains("Porcentaje Nombre: 90%", d.rtxtDetalle.Text)
                                               d.btnNoHit.PerformClick()
                                               If d.Visible Then d.Close()
                                           End Sub)
                 f.gridHits.Row = fila
                 Evento(f.gridHits, "OnDoubleClick")
                 ' The decision for the entry with an id is accepted and the qualification
                 ' recorded.
                 Assert.Equal("Calificación registrada con éxito", Mensajes.Last())
                 ' The entry without a message id: the integrator refuses it and the qualification is undone.
                 Limpia()
                 ' Armed before ShowDialog below, which blocks until this handler closes the
                 ' dialog.
                 AlAbrir(Of frmDetalleHit)(Sub(d)
                                               d.btnNoHit.PerformClick()
                                               d.Close()
                                           End Sub)
                 ' The form is filled by hand with the id-less entry, so it opens without going
                 ' through the grid.
                 Dim detalle As New frmDetalleHit With {.Id = sinId, .IdOT = "", .CadenaOT = "", .Detalles = "", .IdUsuario1 = rev1}
                 detalle.ShowDialog(f)
                 ' The integrator's refusal is the first message. Afterwards IdUsuario2 stays NULL
                 ' for this entry, meaning the qualification is undone.
                 Assert.Contains("Mensaje sin identificador", Mensajes.First())
                 AlAbrir(Of frmConfigHit)(Sub(c)
                                              ' Closes any dialog from the WinForms assembly
                                              ' itself, except a message box, that the save may
                                              ' open. Message boxes are left to the test's own
                                              ' handling.
                                              AlAbrir(Of Form)(Sub(dlg) dlg.Close(), Function(x) x.GetType().Assembly Is GetType(Form).Assembly AndAlso x.GetType().Name <> "MessageBoxForm")
                                              c.txtRutaHit.Text = "/tmp/hits kyc"
                                              c.cmdGuradar.PerformClick()
                                              c.Close()
                                          End Sub)
                 ' cmdConfig opens frmConfigHit modally, and the handler armed just above edits
                 ' the path, saves it and closes the form.
                 f.cmdConfig.PerformClick()
                 f.Close()
             End Sub)
        VariablesGlobales.bcompli = compliance
        Assert.Contains(File.ReadAllLines(archivo), Function(l) l.Contains(vbTab & ot & vbTab & "NO HIT"))
        Dim r = Consulta("SELECT Estado, RespuestaIntegrador, IdUsuario2 FROM procesoHIT WHERE IdOT = @p0", ot).Rows(0)
        Assert.Equal("OK", CStr(r(0)))
        ' The logged-in user becomes the second reviewer of the accepted entry.
        Assert.Equal(clsVaribles.varUsuario, CInt(r(2)))
        Assert.True(IsDBNull(Valor("SELECT IdUsuario2 FROM procesoHIT WHERE Id = @p0", sinId)))
        ' The path saved in the configuration form is stored in condorparametros under id 1.
        Assert.Equal("/tmp/hits kyc", CStr(Valor("SELECT valor FROM condorparametros WHERE idcondorparametros = 1")))
    End Sub

    <Fact>
    Public Sub ChekList_clasifica_y_FrmDocChk_graba_documentos_y_verificacion()
        Dim completo = Cliente("KYC-CK1", "AAA CHECK COMPLETO", 2)
        Dim parcial = Cliente("KYC-CK2", "AAA CHECK PARCIAL", 2)
        Dim sin = Cliente("KYC-CK3", "AAA CHECK SIN", 2)
        ' The complete client satisfies documents 1, 2, 3, 4, 7, 11 and 12. The partial client has
        ' only document 1, and the third client has no checklist rows. These three cases feed the
        ' Faltantes, Cumple and No cumple lists.
        For Each d In {1, 2, 3, 4, 7, 11, 12}
            Consulta("INSERT INTO KYC_CHECKLIST (idcliente, Id_DoctoCheckList, CUMPLE) VALUES (@p0, @p1, 1)", completo, d)
        Next
        Consulta("INSERT INTO KYC_CHECKLIST (idcliente, Id_DoctoCheckList, CUMPLE) VALUES (@p0, 1, 1)", parcial)
        EnUI(Sub()
                 Limpia()
                 Dim f As New FrmChekList
                 f.Show()
                 Dim nombres = Function() CType(f.GrdBusqueda.DataSource, DataSet).Tables("Tabla").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Nombre Cliente"))).ToList()
                 ' Faltantes lists clients with no checklist row at all, so the partial client is
                 ' not in it.
                 f.BTFaltantes.PerformClick()
                 Assert.Contains("AAA CHECK SIN", nombres())
                 Assert.DoesNotContain("AAA CHECK PARCIAL", nombres())
                 f.BTCumple.PerformClick()
                 Assert.Contains("AAA CHECK COMPLETO", nombres())
                 Assert.DoesNotContain("AAA CHECK PARCIAL", nombres())
                 f.BTNCumple.PerformClick()
                 Assert.Contains("AAA CHECK PARCIAL", nombres())
                 f.BTTodos.PerformClick()
                 Dim fila = nombres().IndexOf("AAA CHECK SIN")
                 f.GrdBusqueda.CurrentRowIndex = fila
                 Evento(f.GrdBusqueda, "OnDoubleClick")
                 ' The double-click opens FrmDocChk without blocking and stores the selected
                 ' client in clsVaribles.IDCliente.
                 Dim doc = Application.OpenForms.OfType(Of FrmDocChk).Single()
                 Assert.Equal(CLng(sin), clsVaribles.IDCliente)
                 doc.RDBvigente3.Checked = True
                 ' FrmCal is opened modally by BTFecha3, so it is armed first. The picked day
                 ' becomes the validity date of the third document.
                 AlAbrir(Of FrmCal)(Sub(c)
                                        c.Calendario.Value = New Date(2031, 5, 20)
                                        c.btnAceptar.PerformClick()
                                    End Sub)
                 doc.BTFecha3.PerformClick()
                 doc.RDBExento7.Checked = True
                 doc.BTActuaizar.PerformClick()
                 Assert.Equal("Operacion Satisfactoria", Mensajes.Last())
                 ' Yes answers the confirmation raised when the document form is cancelled after
                 ' saving.
                 Respuesta = DialogResult.Yes
                 doc.BTCancelar.PerformClick()
                 f.Close()
             End Sub)
        Dim filas = Consulta("SELECT Id_DoctoCheckList, FECHA_VIGENCIA, CUMPLE, FECHA_PRORROGA FROM KYC_CHECKLIST WHERE idcliente = @p0 ORDER BY 1", sin).Rows
        ' Saving for a client without rows creates all 16 document rows. In id order, row 2 holds
        ' the picked validity date, row 6 (Exento7) is marked as met, row 7 is not, and the
        ' verification date is today.
        Assert.Equal(16, filas.Count)
        Assert.Equal(New Date(2031, 5, 20), CDate(filas(2)(1)))
        Assert.Equal(1, CInt(filas(6)(2)))
        Assert.Equal(0, CInt(filas(7)(2)))
        Assert.Equal(Date.Today, CDate(filas(0)(3)))
    End Sub

    ' Every moral client gets a checklist row (of a document not obligatory): the list of those missing one is empty,
    ' and opening the screen or entering its grid on that list shows no error.
    <Fact>
    Public Sub ChekList_entra_a_su_lista_vacia_sin_error()
        ' Adds a row for document 5 with CUMPLE 0 for each moral client that has none, which
        ' leaves the Faltantes list empty.
        Consulta("INSERT INTO KYC_CHECKLIST (idcliente, Id_DoctoCheckList, CUMPLE) SELECT idcliente, 5, 0 FROM CLIENTE WHERE TipoPersona = 2 AND idcliente NOT IN (SELECT idcliente FROM KYC_CHECKLIST)")
        EnUI(Sub()
                 Dim f As New FrmChekList
                 f.Show()
                 f.BTFaltantes.PerformClick()
                 Assert.Equal(0, CType(f.GrdBusqueda.DataSource, DataSet).Tables("Tabla").Rows.Count)
                 ' Moving the focus through the buttons into the grid raises its focus events on
                 ' an empty result, which must not produce an error.
                 f.BTTodos.Select()
                 f.GrdBusqueda.Select()
                 f.Close()
             End Sub)
    End Sub

    ' A physical person with one of the two obligatory documents and one not obligatory complies only in part.
    <Fact>
    Public Sub ChekList_fisica_cuenta_solo_documentos_obligatorios()
        Dim id = Cliente("KYC-CK4", "AAA CHECK FISICA PARCIAL", 1)
        For Each d In {13, 15}
            Consulta("INSERT INTO KYC_CHECKLIST (idcliente, Id_DoctoCheckList, CUMPLE) VALUES (@p0, @p1, 1)", id, d)
        Next
        EnUI(Sub()
                 Limpia()
                 Dim f As New FrmChekList
                 f.Show()
                 ' Switches the lists to physical persons before any search is run.
                 f.RDBFisica.Checked = True
                 Dim nombres = Function() CType(f.GrdBusqueda.DataSource, DataSet).Tables("Tabla").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Nombre Cliente"))).ToList()
                 f.BTCumple.PerformClick()
                 Assert.DoesNotContain("AAA CHECK FISICA PARCIAL", nombres())
                 f.BTNCumple.PerformClick()
                 Assert.Contains("AAA CHECK FISICA PARCIAL", nombres())
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Cartas_lista_por_estatus_y_FrmDoctosCh_muestra_e_inserta_documentos_del_cliente_de_ChekList()
        Dim id = Cliente("KYC-DC1", "AAA DOCTOS AUTORIZADO", 1)
        Consulta("INSERT INTO CAT_PLAZA (PLAZA) VALUES ('PLAZA KYC')")
        Consulta("UPDATE CLIENTE SET id_plaza = (SELECT MAX(IDPLAZA) FROM CAT_PLAZA) WHERE idcliente = @p0", id)
        Consulta("INSERT INTO Cat_Estado (Estado) VALUES ('ESTADO KYC')")
        ' The general-data row gives the client a postal code, a state and a KYC status, which
        ' place it in the letters screen's lists.
        Consulta("INSERT INTO kyc_datosgenerales (idcliente, cp, id_estado, id_estatusKYC) VALUES (@p0, '01000', (SELECT MAX(IdEstado) FROM Cat_Estado), 6)", id)
        For Each d In {13, 16}
            ' Both documents are marked as met with verification date 2025-02-03. FrmDoctosCh must
            ' show them as checked and show that date.
            Consulta("INSERT INTO KYC_CHECKLIST (idcliente, Id_DoctoCheckList, CUMPLE, FECHA_PRORROGA) VALUES (@p0, @p1, 1, '2025-02-03')", id, d)
        Next
        EnUI(Sub()
                 Limpia()
                 Dim f As New FrmCartas
                 f.Show()
                 Assert.Contains("AAA DOCTOS AUTORIZADO", f.ChkClientes.Items.Cast(Of Object).Select(Function(x) CStr(x)))
                 Evento(f.BTAutorizacion2, "OnClick")
                 ' The authorization list must contain this client exactly once.
                 Assert.Single(CType(f.GrdBusqueda.DataSource, DataSet).Tables("Tabla").Select("idcliente = " & id))
                 Evento(f.BTBajas, "OnClick")
                 ' The bajas search is expected to leave the grid unbound for this data.
                 Assert.Null(f.GrdBusqueda.DataSource)
                 f.Close()

                 ' The client is picked in the compliance checklist; KYC's menu then opens its document checklist.
                 Dim c As New FrmChekList
                 c.Show()
                 c.RDBFisica.Checked = True
                 c.BTTodos.PerformClick()
                 ' The row is found by the client id in the first column. The double-click then
                 ' leaves this client selected, and FrmDoctosCh reads that selection.
                 c.GrdBusqueda.CurrentRowIndex = CType(c.GrdBusqueda.DataSource, DataSet).Tables("Tabla").Rows.Cast(Of DataRow).ToList().FindIndex(Function(x) CInt(x(0)) = id)
                 Evento(c.GrdBusqueda, "OnDoubleClick")
                 Application.OpenForms.OfType(Of FrmDocChk).Single().Close()
                 Dim d As New FrmDoctosCh
                 d.Show()
                 ' The label joins the name with both surnames that the Cliente helper stores.
                 Assert.Equal("AAA DOCTOS AUTORIZADO APE AMA", d.LBLCliente.Text)
                 Assert.Equal({13, 16}, d.LSTDoctos.CheckedItems.Cast(Of DataRowView).Select(Function(x) CInt(x("clave"))).ToArray())
                 Assert.Equal(New Date(2025, 2, 3), d.DTPfecha_vigencia.Value.Date)
                 ' Clicking the list after selecting document 15 loads it for editing. TXT0FechaId
                 ' becomes its FECHA_VIGENCIA, and DTPfecha_vigencia becomes its FECHA_PRORROGA,
                 ' as the assertions after the UI block check.
                 d.LSTDoctos.SelectedValue = 15
                 Evento(d.LSTDoctos, "OnClick")
                 d.RDBvigente.Checked = True
                 d.RDBOriginal.Checked = True
                 ' The date is typed as text in the thread's short date format.
                 d.TXT0FechaId.Text = New Date(2030, 7, 7).ToShortDateString()
                 d.DTPfecha_vigencia.Value = New Date(2026, 1, 2)
                 d.BTActuaizar.PerformClick()
                 Assert.Equal("Actualizacion Realizada con Exito ", Mensajes.Single())
                 d.Close()
                 c.Close()
             End Sub)
        Dim r = Consulta("SELECT FECHA_VIGENCIA, vigente, original, FECHA_PRORROGA FROM KYC_CHECKLIST WHERE idcliente = @p0 AND Id_DoctoCheckList = 15", id).Rows(0)
        Assert.Equal(New Date(2030, 7, 7), CDate(r(0)))
        Assert.True(CBool(r(1)) And CBool(r(2)))
        Assert.Equal(New Date(2026, 1, 2), CDate(r(3)))
    End Sub

    ' The users' culture (es-MX) writes dates day first: FrmDoctosCh sends its verification date as such text (style 103),
    ' FrmCal hands back its date as text, and the HIT list sends its day as text. 3 April tells the readings apart.
    <Fact>
    Public Sub Fechas_en_es_MX_DoctosCh_actualiza_y_HIT_lista_el_dia()
        Dim id = Cliente("KYC-MX1", "AAA FECHAS MX", 1)
        Consulta("INSERT INTO KYC_CHECKLIST (idcliente, Id_DoctoCheckList, CUMPLE) VALUES (@p0, 16, 0)", id)
        Dim ot = "OTMX" & Date.Now.Ticks
        ' The HIT row is dated 3 April 2024. The list for that day must include it under es-MX.
        Consulta("INSERT INTO procesoHIT (IdOT, Fecha, Detalles) VALUES (@p0, '2024-04-03 10:00', '')", ot)
        EnUI(Sub()
                 Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
                 ' The culture is restored in Finally so that later tests on the shared UI thread
                 ' run with the culture they expect.
                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
                 Try
                     Limpia()
                     ' The client is set directly instead of through the checklist screen.
                     clsVaribles.IDCliente = id
                     clsVaribles.TipoPersona = 1
                     Dim d As New FrmDoctosCh
                     d.Show()
                     d.LSTDoctos.SelectedValue = 16
                     Evento(d.LSTDoctos, "OnClick")
                     d.RDBvigente.Checked = True
                     AlAbrir(Of FrmCal)(Sub(c)
                                            ' Read month first, the text 03/04/2030 would be 4
                                            ' March 2030. The final assertions catch such a swap.
                                            c.Calendario.Value = New Date(2030, 4, 3)
                                            c.btnAceptar.PerformClick()
                                        End Sub)
                     d.BTFecha.PerformClick()
                     d.DTPfecha_vigencia.Value = New Date(2026, 4, 3)
                     d.BTActuaizar.PerformClick()
                     Assert.Equal("Actualizacion Realizada con Exito ", Mensajes.Single())
                     d.Close()
                     Dim h As New FrmProcesoHit
                     h.Show()
                     h.dtpFecha.Value = New Date(2024, 4, 3)
                     Assert.Contains(ot, Enumerable.Range(0, h.gridHits.RowCount).Select(Function(i) CStr(h.gridHits.Columns(1).CellValue(i))))
                     h.Close()
                 Finally
                     Threading.Thread.CurrentThread.CurrentCulture = cultura
                 End Try
             End Sub)
        Dim r = Consulta("SELECT FECHA_VIGENCIA, FECHA_PRORROGA FROM KYC_CHECKLIST WHERE idcliente = @p0", id).Rows(0)
        Assert.Equal(New Date(2030, 4, 3), CDate(r(0)))
        Assert.Equal(New Date(2026, 4, 3), CDate(r(1)))
    End Sub

    ' A culture that writes the month first still stores the verification date of FrmDoctosCh as the picked day.
    <Fact>
    Public Sub Fechas_en_en_US_DoctosCh_guarda_el_dia_elegido()
        Dim id = Cliente("KYC-US1", "AAA FECHAS US", 1)
        Consulta("INSERT INTO KYC_CHECKLIST (idcliente, Id_DoctoCheckList, CUMPLE) VALUES (@p0, 16, 0)", id)
        EnUI(Sub()
                 Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
                 ' In en-US, 3 April 2026 is written 4/3/2026, so a day-first reading would store
                 ' 4 March.
                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                 Try
                     Limpia()
                     clsVaribles.IDCliente = id
                     clsVaribles.TipoPersona = 1
                     Dim d As New FrmDoctosCh
                     d.Show()
                     d.LSTDoctos.SelectedValue = 16
                     Evento(d.LSTDoctos, "OnClick")
                     d.DTPfecha_vigencia.Value = New Date(2026, 4, 3)
                     d.BTActuaizar.PerformClick()
                     Assert.Equal("Actualizacion Realizada con Exito ", Mensajes.Single())
                     d.Close()
                 Finally
                     Threading.Thread.CurrentThread.CurrentCulture = cultura
                 End Try
             End Sub)
        Assert.Equal(New Date(2026, 4, 3), CDate(Valor("SELECT FECHA_PRORROGA FROM KYC_CHECKLIST WHERE idcliente = @p0", id)))
    End Sub

    <Fact>
    Public Sub Alertas_de_vigencia_y_clientes_sin_KYC()
        Dim vencido = Cliente("KYC-AL1", "AAA ALERTA VENCIDO", 2)
        Dim sinKyc = Cliente("KYC-AL2", "AAA ALERTA SIN KYC", 1)
        Consulta("INSERT INTO KYC_MODELORIESGO (idcliente, RIESGO) VALUES (@p0, 'ALTO RIESGO')", vencido)
        Consulta("INSERT INTO kyc_datosgenerales (idcliente, cp) VALUES (@p0, '01000')", vencido)
        ' The document expired 3 days ago, and the last verification was 13 months ago. For a
        ' high-risk client that is past the 12-month review, so the file is VENCIDO.
        Consulta("INSERT INTO KYC_CHECKLIST (idcliente, Id_DoctoCheckList, FECHA_VIGENCIA, CUMPLE, FECHA_PRORROGA) VALUES (@p0, 3, @p1, 1, @p2)",
                 vencido, Date.Today.AddDays(-3), Date.Today.AddMonths(-13))
        Dim alDia = Cliente("KYC-AL3", "AAA ALERTA AL DIA", 2)
        Consulta("INSERT INTO KYC_MODELORIESGO (idcliente, RIESGO) VALUES (@p0, 'ALTO RIESGO')", alDia)
        ' Verified today, this high-risk client is not due for review.
        Consulta("INSERT INTO KYC_CHECKLIST (idcliente, Id_DoctoCheckList, CUMPLE, FECHA_PRORROGA) VALUES (@p0, 3, 1, @p1)", alDia, Date.Today)
        Consulta("INSERT INTO CAT_IDENTIFICACION (Identificacion) VALUES ('PASAPORTE KYC')")
        ' One representative has a migration form due in 10 days, and the other has an
        ' identification due in 5 days. Both dates fall within the alert window.
        Consulta("INSERT INTO KYC_APODERADO (idcliente, nombre, FechaFormaMig, FormaMigratoria) VALUES (@p0, 'APO', @p1, 'FM2')", vencido, Date.Today.AddDays(10))
        Consulta("INSERT INTO KYC_APODERADO (idcliente, nombre, FechaId, Id_Identificacion) VALUES (@p0, 'APO', @p1, (SELECT MAX(IdIdentificacion) FROM CAT_IDENTIFICACION))", sinKyc, Date.Today.AddDays(5))
        EnUI(Sub()
                 Limpia()
                 Dim a As New FrmAlarmas
                 a.Show()
                 Assert.Contains("AAA ALERTA VENCIDO", Filas(a.C1TrueDBGrid1, "NOMBRE CLIENTE"))
                 ' Files due for review: high risk 12 months after the last verification.
                 Dim revision = CType(a.Grid2.DataSource, DataSet).Tables("Tabla").Rows.Cast(Of DataRow)
                 Assert.Contains(revision, Function(r) CStr(r(1)) = "AAA ALERTA VENCIDO" AndAlso CStr(r(0)) = "VENCIDO")
                 Assert.DoesNotContain(revision, Function(r) CStr(r(1)) = "AAA ALERTA AL DIA")
                 a.Close()
                 Assert.Empty(Mensajes)
                 Dim c As New frmConsultaAlarmas
                 c.Show()
                 Assert.Contains("RFC", Filas(c.C1TrueDBGrid1, "DOCUMENTO"))
                 ' Representatives' documents of both UNION branches, sorted by client.
                 Dim apo = CType(c.Grid2.DataSource, DataSet).Tables("Tabla").Select("CLIENTE LIKE 'AAA ALERTA%'")
                 ' Ordered by client, "AAA ALERTA SIN KYC" sorts before "AAA ALERTA VENCIDO", so
                 ' the passport comes before the migration form.
                 Assert.Equal({"PASAPORTE KYC", "FORMA MIGRATORIA"}, apo.Select(Function(r) CStr(r("IDENTIFICACION"))))
                 ' A document that expired 3 days ago falls outside the 3 to 6 month range.
                 c.CMBRango.Text = "3 a 6 Meses"
                 c.BTConsultar.PerformClick()
                 Assert.DoesNotContain("AAA ALERTA VENCIDO", Filas(c.C1TrueDBGrid1, "NOMBRE CLIENTE"))
                 c.Close()
                 Limpia()
                 Dim x As New FrmAlarmasExp
                 x.Show()
                 Assert.Contains("AAA ALERTA VENCIDO", Filas(x.C1TrueDBGrid1, "NOMBRE CLIENTE"))
                 x.Close()
                 ' Lists clients without KYC general data. Only the VENCIDO client has a
                 ' kyc_datosgenerales row, so it is left out.
                 Dim s As New frmclientes
                 s.Show()
                 Dim nombres = CType(s.GRDClientes.DataSource, DataSet).Tables("Tabla").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("NOMBRE"))).ToList()
                 Assert.Contains("AAA ALERTA SIN KYC APE AMA", nombres)
                 Assert.DoesNotContain("AAA ALERTA VENCIDO APE AMA", nombres)
                 s.Close()
                 Assert.Empty(Mensajes)
             End Sub)
    End Sub

    <Fact>
    Public Sub Alarmas_KYC_revision_por_vencer_es_el_mes_anterior_al_vencido()
        ' verifriesgo gives 1 month for ALTO: review due 12 months after FECHA_PRORROGA, VENCIDO from 1 month before.
        Dim proximo = Cliente("KYC-PV1", "AAA REVISION POR VENCER", 2)
        ' Verified 10 months ago, this client is due in 2 months, which falls in the month before
        ' VENCIDO (from 11 months), so POR VENCER is expected.
        Consulta("INSERT INTO KYC_MODELORIESGO (idcliente, RIESGO) VALUES (@p0, 'ALTO RIESGO')", proximo)
        Consulta("INSERT INTO KYC_CHECKLIST (idcliente, Id_DoctoCheckList, CUMPLE, FECHA_PRORROGA) VALUES (@p0, 3, 1, @p1)", proximo, Date.Today.AddMonths(-10))
        Dim vencido = Cliente("KYC-PV2", "AAA REVISION VENCIDA", 2)
        Consulta("INSERT INTO KYC_MODELORIESGO (idcliente, RIESGO) VALUES (@p0, 'ALTO RIESGO')", vencido)
        ' Verified 12 months ago, this client is past the 11-month mark, so VENCIDO is expected.
        Consulta("INSERT INTO KYC_CHECKLIST (idcliente, Id_DoctoCheckList, CUMPLE, FECHA_PRORROGA) VALUES (@p0, 3, 1, @p1)", vencido, Date.Today.AddMonths(-12))
        EnUI(Sub()
                 Limpia()
                 Dim a As New FrmAlarmas
                 a.Show()
                 ' Column 1 holds the client name and column 0 the status. Joining and sorting
                 ' them makes the check independent of row order.
                 Dim revision = CType(a.Grid2.DataSource, DataSet).Tables("Tabla").Rows.Cast(Of DataRow).Where(Function(r) CStr(r(1)).StartsWith("AAA REVISION")).Select(Function(r) CStr(r(1)) & "|" & CStr(r(0))).OrderBy(Function(x) x)
                 Assert.Equal({"AAA REVISION POR VENCER|POR VENCER", "AAA REVISION VENCIDA|VENCIDO"}, revision)
                 a.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub AlarmasKYC_perfil_transaccional_rebasado_y_mes_sin_tipo_de_cambio()
        Dim id = Cliente("KYC-PT1", "AAA PERFIL REBASADO", 1)
        ' Declares 1000 as the client's monthly amount.
        Consulta("INSERT INTO KYC_PERFILTRANSACCIONAL VALUES (@p0, 1000, 5)", id)
        Dim cuenta = CInt(Valor("SELECT IdCuenta FROM CUENTA WHERE idcliente = @p0", id))
        ' June 2023 operations total 900 + 800 = 1700, which is above the declared 1000.
        Consulta("INSERT INTO BANCATRADICIONAL (IdCuenta, Monto, MontoMB, Fecha) VALUES (@p0, 900, 900, '2023-06-10'), (@p0, 800, 800, '2023-06-20')", cuenta)
        ' Only June 2023 has an exchange rate, so July is refused with a message and June can be
        ' processed.
        Consulta("INSERT INTO Cat_TipoDeCambio (IdMoneda, FechaCambio, DivisaBX) VALUES (2, '2023-06-28', 17.1)")
        EnUI(Sub()
                 Limpia()
                 Dim f As New FRAlarmasKYC
                 f.Show()
                 f.DTPPerfilT.Value = New Date(2023, 7, 15)
                 f.BTEjecutar.PerformClick()
                 Assert.StartsWith("No existe ningun tipo de cambio, para el MES 07 DE 2023", Mensajes.Single())
                 f.DTPPerfilT.Value = New Date(2023, 6, 15)
                 f.BTEjecutar.PerformClick()
                 Dim filas = CType(f.GRDMasterRep.DataSource, DataSet).Tables("Tabla").Select("NIC = 'KYC-PT1'")
                 Assert.Equal({"REBASO EL MONTO DECLARADO"}, filas.Select(Function(r) CStr(r("Alarma"))))
                 ' Operado is the June total, 1700.
                 Assert.Equal(1700D, CDec(filas(0)("Operado")))
                 f.Close()
             End Sub)
    End Sub
End Class
