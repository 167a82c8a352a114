''' <summary>
''' Main form: its menu opens the screens, grouped and numbered as the Permiso screen keeps the
''' profile's options; its status bar shows the session.
''' </summary>
Public Class FrmPrincipal

    ''' <summary>
    ''' Load builds the whole menu at run time. It reads the profile's active permission ids once
    ''' and parks them on the menu strip's Tag, then adds the groups one after another. Every Opcion
    ''' call reads that Tag, so the Fill and the Tag assignment must come before the first option is
    ''' added.
    ''' </summary>
    Private Sub FrmPrincipal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The options the profile has on (Permiso keeps one PERFILPERMISO row per check box, IdPermiso = its Tag).
        Dim permisos As New DataTable
        ' Only rows with Activo = 1 count, so a permission row that still exists but is switched
        ' off leaves its options disabled.
        Dim consulta As New SqlClient.SqlDataAdapter("SELECT IdPermiso FROM PERFILPERMISO WHERE Activo = 1 AND IdPerfil = @perfil", strConnection)
        ' AddWithValue takes the parameter's type from the value in clsVaribles.liPerfilB.
        consulta.SelectCommand.Parameters.AddWithValue("@perfil", clsVaribles.liPerfilB)
        ' Fill opens and closes the connection itself when it is not already open. If the profile
        ' has no active rows, the table is empty and only options numbered 0 end up enabled.
        consulta.Fill(permisos)
        ' Opcion reaches the table through this Tag rather than through a field, so the Tag must
        ' hold a DataTable before any option is built or the CType there fails.
        mnuPrincipal.Tag = permisos
        ' Groups appear on the bar in the order Menu is called, and options inside a group in the
        ' order of their Opcion calls.
        Dim grupo As ToolStripMenuItem = Menu("Reportes")
        ' Several options can share one number. The five Inusuales reports here all use 1, so one
        ' permission turns all of them on or off together.
        Opcion(grupo, "Inusuales Crédito", 1, Function() New InusualesCredito)
        Opcion(grupo, "Inusuales Depósitos y Retiros", 1, Function() New ReporteOperComer)
        Opcion(grupo, "Inusuales Mercado de Dinero", 1, Function() New ReporteMerDin)
        Opcion(grupo, "Inusuales Mercado de Capitales", 1, Function() New InusualesDivisas)
        Opcion(grupo, "Inusuales Sociedades de Inversión", 1, Function() New InusualesDerivados)
        ' The five alarm-history screens likewise share 6, and later pairs such as Fraccionadas
        ' (63), Relevantes (69), CNBV/SITI (9) and Avisos/Informes (157) do the same.
        Opcion(grupo, "Histórico de Alarmas", 6, Function() New frmHistoricoAlarmas)
        Opcion(grupo, "Histórico de Alarmas Banca Internacional", 6, Function() New frmHistoricoAlarmasBI)
        Opcion(grupo, "Histórico de Alarmas Banca Tradicional", 6, Function() New frmHistoricoAlarmasBT)
        Opcion(grupo, "Histórico de Alarmas Divisas", 6, Function() New frmHistoricoAlarmasDIV)
        Opcion(grupo, "Histórico de Alarmas Mercado de Capitales", 6, Function() New frmMCapitales)
        ' The lambda runs only on click, so each click builds a new form instance. Choosing the
        ' same option twice opens two windows.
        Opcion(grupo, "Nueva Inusual", 60, Function() New FrmNewInsuales)
        Opcion(grupo, "Nueva Inusual sin Transacción", 178, Function() New OperInuSinTran)
        Opcion(grupo, "Inusuales Fraccionadas", 63, Function() New FRMFraccionadas)
        Opcion(grupo, "Reporte Fraccionadas", 63, Function() New RepFraccionadas)
        Opcion(grupo, "Preocupantes Con Transacción", 180, Function() New ReporteOperPreo)
        Opcion(grupo, "Preocupantes Sin Transacción", 179, Function() New OperPreoSinTran)
        Opcion(grupo, "Relevantes", 69, Function() New ReporteRelevantes)
        Opcion(grupo, "Reporte Relevantes", 69, Function() New RepRelevantes)
        Opcion(grupo, "Transacciones", 61, Function() New FrTransaccionesXGpo)
        Opcion(grupo, "Cuentas Dormidas", 8, Function() New DormatAccount)
        ' A number of 0 skips the permission check, so this option is enabled for every profile.
        Opcion(grupo, "Operatividad Baja", 0, Function() New OperatividadBaja)
        Opcion(grupo, "Excedentes", 0, Function() New frmExcedentes)
        Opcion(grupo, "Umbrales", 0, Function() New FrmUmbral)
        Opcion(grupo, "Ingresos/Depósitos", 81, Function() New FrmIngresosDepositos)
        Opcion(grupo, "Acumulado Mensual", 121, Function() New frmAcumuladoCliente)
        Opcion(grupo, "CNBV", 9, Function() New ReporteCNBV)
        Opcion(grupo, "SITI", 9, Function() New ReporteSITI)
        Opcion(grupo, "Transferencia Internacional de Fondos", 114, Function() New frmTInternacional)
        Opcion(grupo, "Dólares en Efectivo", 115, Function() New frmDolaresEfectivo)
        Opcion(grupo, "Cheques de Caja", 118, Function() New frmChequeCaja)
        Opcion(grupo, "Reportes Anónimos", 122, Function() New FrmRepAnonimo)
        Opcion(grupo, "Avisos", 157, Function() New FrmAvisos)
        Opcion(grupo, "Informes", 157, Function() New FrmInformes)
        Opcion(grupo, "Intercambio de información", 159, Function() New FrmRepInterExt)
        Opcion(grupo, "Transferencia de Información", 0, Function() New frmTransferenciaInfo)
        Opcion(grupo, "Acuerdos de Transferencia de Información", 0, Function() New frmAcuerdoTransfeInfo)
        Opcion(grupo, "Reporte 6", 0, Function() New frmRep6)
        Opcion(grupo, "Reporte Estadístico", 0, Function() New FrmRepEstadistico)
        Opcion(grupo, "Esquemas Detectados", 0, Function() New EsquemasDetectados)
        Opcion(grupo, "Gráfica Monto", 0, Function() New Monto)

        ' Each reassignment of grupo starts a new top-level menu. The options that follow go under
        ' it until the next Menu call.
        grupo = Menu("Actualizadores")
        Opcion(grupo, "Tipo de Cambio", 25, Function() New ActTipoCambio)
        Opcion(grupo, "Parámetros de Grupo", 23, Function() New frmMyParametroGrupo)
        Opcion(grupo, "Asignacion de Grupos", 27, Function() New MyAsignaGrupo)
        Opcion(grupo, "Status de Patrones", 0, Function() New FrmStatusPatrones)

        grupo = Menu("Catálogos")
        Opcion(grupo, "Catalogos", 33, Function() New frmCatalogos)
        ' These options all open frmCatalogosBinarios and differ only in the Text set by the
        ' object initializer. That caption is not always the menu text: Mantenimiento opens as
        ' "Catálogos" and Organismos Internacionales as "Organismo Internacional".
        Opcion(grupo, "Mantenimiento", 80, Function() New frmCatalogosBinarios With {.Text = "Catálogos"})
        Opcion(grupo, "Oficiales", 34, Function() New frmCatalogosBinarios With {.Text = "Oficiales"})
        Opcion(grupo, "Tipo Operación", 36, Function() New frmCatalogosBinarios With {.Text = "Tipo Operación"})
        Opcion(grupo, "Instrumento Monetario", 37, Function() New frmCatalogosBinarios With {.Text = "Instrumento Monetario"})
        Opcion(grupo, "Organismos Internacionales", 38, Function() New frmCatalogosBinarios With {.Text = "Organismo Internacional"})
        Opcion(grupo, "Actividad Económica", 41, Function() New frmCatalogosBinarios With {.Text = "Actividad Económica"})
        Opcion(grupo, "Institución Financiera", 42, Function() New frmCatalogosBinarios With {.Text = "Institución Financiera"})
        Opcion(grupo, "Productos", 45, Function() New frmCatalogosBinarios With {.Text = "Productos"})
        Opcion(grupo, "SubProductos", 46, Function() New frmCatalogosBinarios With {.Text = "SubProductos"})
        Opcion(grupo, "Moneda", 47, Function() New frmCatalogosBinarios With {.Text = "Moneda"})
        Opcion(grupo, "Institucionales", 48, Function() New frmCatalogosBinarios With {.Text = "Institucionales"})
        Opcion(grupo, "Configuración", 44, Function() New frmConfiguracion)
        Opcion(grupo, "País", 35, Function() New FrmMasterCatalogo)
        Opcion(grupo, "Clasificación de Países", 0, Function() New CatPais)
        Opcion(grupo, "Estado", 40, Function() New FRMyEstado)
        Opcion(grupo, "Canales", 83, Function() New FrmCanales)
        Opcion(grupo, "Funcionarios", 82, Function() New FrmFuncionario)
        Opcion(grupo, "Sucursales", 140, Function() New frmSucursal)
        Opcion(grupo, "Localidad", 166, Function() New frmLocalidad)
        Opcion(grupo, "CASFIM", 165, Function() New frmCASFIM)
        Opcion(grupo, "Patrones", 126, Function() New frmPatrones)
        Opcion(grupo, "Grupo Riesgo", 156, Function() New frmGrupoRiesgo)
        Opcion(grupo, "Actividad Vulnerable", 127, Function() New frmActividadVulnerable)
        Opcion(grupo, "Concepto", 128, Function() New frmConcepto)
        Opcion(grupo, "Destino Recurso", 129, Function() New frmDestinoRecurso)
        Opcion(grupo, "Identificación", 130, Function() New frmIdentificacion)
        Opcion(grupo, "Instrumento", 131, Function() New frmInstrumento)
        Opcion(grupo, "Tipo Transferencia", 132, Function() New frmTipoTransferencia)
        Opcion(grupo, "Parentesco", 133, Function() New frmParentesco)
        Opcion(grupo, "Procedencia Recurso", 134, Function() New frmProcedenciaRecurso)
        Opcion(grupo, "Tipo Cuenta", 135, Function() New frmTipoCuenta)
        Opcion(grupo, "Tipo Domicilio", 136, Function() New frmTipoDomicilio)
        Opcion(grupo, "Estructura Corp", 137, Function() New frmEstructuraCorp)
        Opcion(grupo, "Tipo Persona", 138, Function() New frmTipoPersona)
        Opcion(grupo, "Figura Legal", 139, Function() New frmFiguraLegal)
        Opcion(grupo, "Fuente Ingreso", 141, Function() New frmFuenteIngreso)
        Opcion(grupo, "Sectores Económicos", 167, Function() New frmSectorEconomico)
        Opcion(grupo, "Cuentas USD", 183, Function() New frmCuentasUSD)
        Opcion(grupo, "Propósito Cuenta", 184, Function() New frmPropositoCuenta)
        Opcion(grupo, "Relación Cuenta", 185, Function() New frmRelacionCuenta)
        Opcion(grupo, "Razones Cuenta USD", 186, Function() New frmRazonesCuentaUSD)
        Opcion(grupo, "Razones Uso USD México", 187, Function() New frmRazonesUSDMX)
        Opcion(grupo, "Agentes", 0, Function() New FrmAgentes)
        Opcion(grupo, "Dirección de Agencias", 0, Function() New FrmDirAgencia)
        Opcion(grupo, "Oficinas", 0, Function() New FrmOficinas)
        Opcion(grupo, "Razones", 0, Function() New RazonAct)

        ' A profile without 31 cannot open Perfiles from this menu, and so cannot reach the screen
        ' that edits these permission rows from here.
        grupo = Menu("Seguridad")
        Opcion(grupo, "Usuarios", 30, Function() New UsuarioM)
        Opcion(grupo, "Perfiles", 31, Function() New Perfil)
        Opcion(grupo, "Auditoría", 32, Function() New FRAuditoria)
        Opcion(grupo, "Configuración Claves", 73, Function() New FrmPasswConfig)

        grupo = Menu("Listas Restringidas")
        Opcion(grupo, "Listas Restringidas", 55, Function() New FRMListasR)
        Opcion(grupo, "Personas", 56, Function() New PersonasBol)
        Opcion(grupo, "Clientes", 57, Function() New ClientesBol)
        Opcion(grupo, "Países", 0, Function() New PaisesBol)
        Opcion(grupo, "SPID", 188, Function() New frmListaRSPID)
        Opcion(grupo, "ProcesoHIT", 125, Function() New FrmProcesoHit)

        grupo = Menu("KYC")
        ' Every KYC option except Perfíl Transaccional (71) is numbered 0. The two checklist
        ' entries open different forms despite their similar text.
        Opcion(grupo, "Clientes sin KYC", 0, Function() New frmclientes)
        Opcion(grupo, "Perfíl Transaccional", 71, Function() New FRAlarmasKYC)
        Opcion(grupo, "ChekList de Documentación", 0, Function() New FrmChekList)
        Opcion(grupo, "Checklist de Documentación", 0, Function() New FrmDoctosCh)
        Opcion(grupo, "Alarmas KYC", 0, Function() New FrmAlarmas)

        ' Runs last in Load, after every group has been added, and hands the status bar and
        ' Login.NombreUsuario to DatosBarra.
        DatosBarra(sbInformacion, Login.NombreUsuario)
    End Sub

    ''' <summary>
    ''' Shown fires once, after the form is first displayed, so the PopUp opens over a visible main
    ''' window. Passing Me makes the main form its owner, so the PopUp stays in front of it and
    ''' closes with it.
    ''' </summary>
    Private Sub FrmPrincipal_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim alertas As New PopUp
        alertas.Show(Me)
    End Sub

    ''' <summary>
    ''' Runs once, when the main window has closed, and passes clsVaribles.varUsuario to
    ''' DesactivarControlAcceso.
    ''' </summary>
    Private Sub FrmPrincipal_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim utilerias As New ClassMyUtils
        utilerias.DesactivarControlAcceso(clsVaribles.varUsuario)
    End Sub

    ''' <summary>
    ''' Adds a top-level item to mnuPrincipal and returns it, so the following Opcion calls can
    ''' append to its drop-down.
    ''' </summary>
    Private Function Menu(ByVal texto As String) As ToolStripMenuItem
        Dim grupo As New ToolStripMenuItem(texto)
        mnuPrincipal.Items.Add(grupo)
        Return grupo
    End Function

    ''' <summary>
    ''' One menu option; its Tag keeps the number of the option in the Permiso screen (0 when
    ''' the screen has none). An option the profile lacks is unavailable.
    ''' </summary>
    Private Sub Opcion(ByVal grupo As ToolStripMenuItem, ByVal texto As String, ByVal permiso As Integer, ByVal forma As Func(Of Form))
        ' The Tag stores the boxed Integer, so anything reading it back must unbox it as Integer.
        Dim item As New ToolStripMenuItem(texto)
        item.Tag = permiso
        ' OrElse stops at permiso = 0, so options numbered 0 never query the table. Otherwise the
        ' filter becomes, for example, "IdPermiso = 60", and one or more matching rows enable the
        ' item. With active rows {1, 60}, Nueva Inusual (60) is enabled and Nueva Inusual sin
        ' Transacción (178) is disabled.
        item.Enabled = permiso = 0 OrElse CType(mnuPrincipal.Tag, DataTable).Select("IdPermiso = " & permiso).Length > 0
        ' A disabled menu item does not raise Click, so the factory only runs for options the
        ' profile has. Show is modeless, so the main form stays usable while the new screen is
        ' open.
        AddHandler item.Click, Sub() forma().Show()
        ' The item is added only after its Enabled state and Click handler are set.
        grupo.DropDownItems.Add(item)
    End Sub
End Class
