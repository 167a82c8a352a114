Partial Class Permiso
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Permiso))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtNombrePerfil = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.Modulos = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ChkModuloServer = New System.Windows.Forms.CheckBox
        Me.ChkModuloKYC = New System.Windows.Forms.CheckBox
        Me.ChkModuloClientes = New System.Windows.Forms.CheckBox
        Me.Reportes = New System.Windows.Forms.TabPage
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.chkPreoSnT = New System.Windows.Forms.CheckBox
        Me.chkPreoCnT = New System.Windows.Forms.CheckBox
        Me.chkInuSnT = New System.Windows.Forms.CheckBox
        Me.chkReportes = New System.Windows.Forms.CheckBox
        Me.chkPerfTran = New System.Windows.Forms.CheckBox
        Me.chkDormant = New System.Windows.Forms.CheckBox
        Me.chkRelevantes = New System.Windows.Forms.CheckBox
        Me.chkTransacciones = New System.Windows.Forms.CheckBox
        Me.chkOperInusualesF = New System.Windows.Forms.CheckBox
        Me.chkOperPreocupantes = New System.Windows.Forms.CheckBox
        Me.chkFormatoCNBV = New System.Windows.Forms.CheckBox
        Me.chkTodosProductos = New System.Windows.Forms.CheckBox
        Me.chkOperInusuales = New System.Windows.Forms.CheckBox
        Me.chkNueva = New System.Windows.Forms.CheckBox
        Me.chkRepAnom = New System.Windows.Forms.CheckBox
        Me.chkInusuales = New System.Windows.Forms.CheckBox
        Me.chkInterInfo = New System.Windows.Forms.CheckBox
        Me.chkAvisos = New System.Windows.Forms.CheckBox
        Me.chkCheques = New System.Windows.Forms.CheckBox
        Me.chkreportdlls = New System.Windows.Forms.CheckBox
        Me.chkTIF = New System.Windows.Forms.CheckBox
        Me.chkAcumuladoMen = New System.Windows.Forms.CheckBox
        Me.chkIngrDep = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape44 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape43 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape42 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape41 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape28 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Actualizadores = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.chkActual = New System.Windows.Forms.CheckBox
        Me.chkAsigGrpo = New System.Windows.Forms.CheckBox
        Me.ParametrosDeGrupoMenu = New System.Windows.Forms.CheckBox
        Me.chkTipoCambio = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Catalogos = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.chkRazonMX = New System.Windows.Forms.CheckBox
        Me.chkRazonUSD = New System.Windows.Forms.CheckBox
        Me.chkRelacion = New System.Windows.Forms.CheckBox
        Me.chkPropositoCuenta = New System.Windows.Forms.CheckBox
        Me.chkCuentasUSD = New System.Windows.Forms.CheckBox
        Me.chkSectorEco = New System.Windows.Forms.CheckBox
        Me.chkLocalidad = New System.Windows.Forms.CheckBox
        Me.chkCASFIM = New System.Windows.Forms.CheckBox
        Me.chkPatronesCat = New System.Windows.Forms.CheckBox
        Me.ChkMant = New System.Windows.Forms.CheckBox
        Me.chkEstado = New System.Windows.Forms.CheckBox
        Me.chkConf = New System.Windows.Forms.CheckBox
        Me.chkPais = New System.Windows.Forms.CheckBox
        Me.chkOrgInter = New System.Windows.Forms.CheckBox
        Me.ChkInsFin = New System.Windows.Forms.CheckBox
        Me.chkActEco = New System.Windows.Forms.CheckBox
        Me.chkMoneda = New System.Windows.Forms.CheckBox
        Me.chkOficiales = New System.Windows.Forms.CheckBox
        Me.chkInstrumMon = New System.Windows.Forms.CheckBox
        Me.chkTipOp = New System.Windows.Forms.CheckBox
        Me.chkCanales = New System.Windows.Forms.CheckBox
        Me.chkFuncionarios2 = New System.Windows.Forms.CheckBox
        Me.chkSubproductos = New System.Windows.Forms.CheckBox
        Me.chkIntitucional = New System.Windows.Forms.CheckBox
        Me.chkProductos = New System.Windows.Forms.CheckBox
        Me.chkCatalogos = New System.Windows.Forms.CheckBox
        Me.chkGrupoRiesgo = New System.Windows.Forms.CheckBox
        Me.chkFuentIng = New System.Windows.Forms.CheckBox
        Me.chkSucs = New System.Windows.Forms.CheckBox
        Me.chkFigLegal = New System.Windows.Forms.CheckBox
        Me.chkTipoPer = New System.Windows.Forms.CheckBox
        Me.chkEstrucCorp = New System.Windows.Forms.CheckBox
        Me.chkTipoDom = New System.Windows.Forms.CheckBox
        Me.chkTipoCuenta = New System.Windows.Forms.CheckBox
        Me.chkProcRec = New System.Windows.Forms.CheckBox
        Me.chkParents = New System.Windows.Forms.CheckBox
        Me.chkTransfer = New System.Windows.Forms.CheckBox
        Me.chkInstrument = New System.Windows.Forms.CheckBox
        Me.chkID = New System.Windows.Forms.CheckBox
        Me.chkDesRec = New System.Windows.Forms.CheckBox
        Me.chkConcepto = New System.Windows.Forms.CheckBox
        Me.chkActVul = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape40 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape39 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape38 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape37 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape36 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape35 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape34 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape33 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape32 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape31 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape30 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape29 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape27 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape26 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape25 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape24 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape23 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape22 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape21 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape20 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape19 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape17 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape16 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape15 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape14 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape13 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.seguridad = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.chkControlAcceso = New System.Windows.Forms.CheckBox
        Me.chkConfigClaves = New System.Windows.Forms.CheckBox
        Me.chkPerfil = New System.Windows.Forms.CheckBox
        Me.chkAuditoria = New System.Windows.Forms.CheckBox
        Me.chkUsuario = New System.Windows.Forms.CheckBox
        Me.chkSeguridad = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ListaRestringuida = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.chkListaSPID = New System.Windows.Forms.CheckBox
        Me.ChkPersonas = New System.Windows.Forms.CheckBox
        Me.chkClientes = New System.Windows.Forms.CheckBox
        Me.chkListasrest = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tabProcesoHit = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.chkProcesoHIT = New System.Windows.Forms.CheckBox
        Me.chkComp = New System.Windows.Forms.CheckBox
        Me.chkReviewer = New System.Windows.Forms.CheckBox
        Me.TABServer = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkserver = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.gbxLogs = New System.Windows.Forms.GroupBox
        Me.chkAuditS = New System.Windows.Forms.CheckBox
        Me.chkLogs = New System.Windows.Forms.CheckBox
        Me.gbxProcs = New System.Windows.Forms.GroupBox
        Me.chkChequesServer = New System.Windows.Forms.CheckBox
        Me.chkDllsEfec = New System.Windows.Forms.CheckBox
        Me.chkTransFondos = New System.Windows.Forms.CheckBox
        Me.chkAcumuladoMenS = New System.Windows.Forms.CheckBox
        Me.ChkRiesgo = New System.Windows.Forms.CheckBox
        Me.ChkListasS = New System.Windows.Forms.CheckBox
        Me.chkPerfilTranServer = New System.Windows.Forms.CheckBox
        Me.chkConfigCarga = New System.Windows.Forms.CheckBox
        Me.gbxAlarmas = New System.Windows.Forms.GroupBox
        Me.chkPatDormeria = New System.Windows.Forms.CheckBox
        Me.chkReproceso = New System.Windows.Forms.CheckBox
        Me.ChkInuS = New System.Windows.Forms.CheckBox
        Me.ChkrelevantesS = New System.Windows.Forms.CheckBox
        Me.ChkFraccS = New System.Windows.Forms.CheckBox
        Me.gbxContCargas = New System.Windows.Forms.GroupBox
        Me.chkListas = New System.Windows.Forms.CheckBox
        Me.chkTCambio = New System.Windows.Forms.CheckBox
        Me.chktran = New System.Windows.Forms.CheckBox
        Me.KYC = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkKYC = New System.Windows.Forms.CheckBox
        Me.chkCteSinKYC = New System.Windows.Forms.CheckBox
        Me.chkAlarmaKYC = New System.Windows.Forms.CheckBox
        Me.KYCControles = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkCalifRiesgoABC = New System.Windows.Forms.CheckBox
        Me.chkCalificacionOC = New System.Windows.Forms.CheckBox
        Me.chkKYCNuevoCliente = New System.Windows.Forms.CheckBox
        Me.chkKYCEditReg = New System.Windows.Forms.CheckBox
        Me.pnlPermisosKYCEstatus = New System.Windows.Forms.Panel
        Me.btnQuitar2 = New System.Windows.Forms.Button
        Me.btnQuitar1 = New System.Windows.Forms.Button
        Me.btnAdd2 = New System.Windows.Forms.Button
        Me.btnAdd1 = New System.Windows.Forms.Button
        Me.cmbKYCESTATUS2 = New System.Windows.Forms.ComboBox
        Me.cmbKYCESTATUS1 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lstAutorizados = New System.Windows.Forms.ListBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lstDisponibles = New System.Windows.Forms.ListBox
        Me.chkKYCEstatus = New System.Windows.Forms.CheckBox
        Me.btnBorraUno = New System.Windows.Forms.Button
        Me.btnPasaUno = New System.Windows.Forms.Button
        Me.btnPasaTodos = New System.Windows.Forms.Button
        Me.btnBorraTodos = New System.Windows.Forms.Button
        Me.SIARA = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.chkImportarXML = New System.Windows.Forms.CheckBox
        Me.chkbusquedaconclt = New System.Windows.Forms.CheckBox
        Me.chkGenResp = New System.Windows.Forms.CheckBox
        Me.chkCapturaManual = New System.Windows.Forms.CheckBox
        Me.chkLogCarga = New System.Windows.Forms.CheckBox
        Me.chkLogOperResp = New System.Windows.Forms.CheckBox
        Me.tlbPermiso = New System.Windows.Forms.ToolBar
        Me.btnGuardar = New System.Windows.Forms.ToolBarButton
        Me.btnSalir = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblIdPerfil = New System.Windows.Forms.Label
        Me.BntSalie = New System.Windows.Forms.Button
        Me.BtnAlta = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.BtnImprimir = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.Modulos.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Reportes.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.Actualizadores.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Catalogos.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.seguridad.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.ListaRestringuida.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.tabProcesoHit.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TABServer.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbxLogs.SuspendLayout()
        Me.gbxProcs.SuspendLayout()
        Me.gbxAlarmas.SuspendLayout()
        Me.gbxContCargas.SuspendLayout()
        Me.KYC.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.KYCControles.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.pnlPermisosKYCEstatus.SuspendLayout()
        Me.SIARA.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNombrePerfil)
        Me.GroupBox1.Location = New System.Drawing.Point(176, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(248, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nombre del perfil"
        '
        'txtNombrePerfil
        '
        Me.txtNombrePerfil.Location = New System.Drawing.Point(8, 16)
        Me.txtNombrePerfil.Name = "txtNombrePerfil"
        Me.txtNombrePerfil.Size = New System.Drawing.Size(232, 20)
        Me.txtNombrePerfil.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TabControl3)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(666, 424)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Permisos del perfil"
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.Modulos)
        Me.TabControl3.Controls.Add(Me.Reportes)
        Me.TabControl3.Controls.Add(Me.Actualizadores)
        Me.TabControl3.Controls.Add(Me.Catalogos)
        Me.TabControl3.Controls.Add(Me.seguridad)
        Me.TabControl3.Controls.Add(Me.ListaRestringuida)
        Me.TabControl3.Controls.Add(Me.tabProcesoHit)
        Me.TabControl3.Controls.Add(Me.TABServer)
        Me.TabControl3.Controls.Add(Me.KYC)
        Me.TabControl3.Controls.Add(Me.KYCControles)
        Me.TabControl3.Controls.Add(Me.SIARA)
        Me.TabControl3.ItemSize = New System.Drawing.Size(55, 18)
        Me.TabControl3.Location = New System.Drawing.Point(10, 26)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(650, 392)
        Me.TabControl3.TabIndex = 1
        Me.TabControl3.Tag = "55"
        '
        'Modulos
        '
        Me.Modulos.BackColor = System.Drawing.Color.White
        Me.Modulos.Controls.Add(Me.GroupBox5)
        Me.Modulos.Location = New System.Drawing.Point(4, 22)
        Me.Modulos.Name = "Modulos"
        Me.Modulos.Size = New System.Drawing.Size(642, 366)
        Me.Modulos.TabIndex = 12
        Me.Modulos.Text = "Módulos"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.White
        Me.GroupBox5.Controls.Add(Me.ChkModuloServer)
        Me.GroupBox5.Controls.Add(Me.ChkModuloKYC)
        Me.GroupBox5.Controls.Add(Me.ChkModuloClientes)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(614, 338)
        Me.GroupBox5.TabIndex = 11
        Me.GroupBox5.TabStop = False
        '
        'ChkModuloServer
        '
        Me.ChkModuloServer.AutoSize = True
        Me.ChkModuloServer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ChkModuloServer.Location = New System.Drawing.Point(12, 88)
        Me.ChkModuloServer.Name = "ChkModuloServer"
        Me.ChkModuloServer.Size = New System.Drawing.Size(95, 17)
        Me.ChkModuloServer.TabIndex = 73
        Me.ChkModuloServer.Tag = "99"
        Me.ChkModuloServer.Text = "Módulo Server"
        Me.ChkModuloServer.UseVisualStyleBackColor = True
        '
        'ChkModuloKYC
        '
        Me.ChkModuloKYC.AutoSize = True
        Me.ChkModuloKYC.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ChkModuloKYC.Location = New System.Drawing.Point(12, 36)
        Me.ChkModuloKYC.Name = "ChkModuloKYC"
        Me.ChkModuloKYC.Size = New System.Drawing.Size(85, 17)
        Me.ChkModuloKYC.TabIndex = 71
        Me.ChkModuloKYC.Tag = "108"
        Me.ChkModuloKYC.Text = "Módulo KYC"
        '
        'ChkModuloClientes
        '
        Me.ChkModuloClientes.AutoSize = True
        Me.ChkModuloClientes.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ChkModuloClientes.Location = New System.Drawing.Point(12, 62)
        Me.ChkModuloClientes.Name = "ChkModuloClientes"
        Me.ChkModuloClientes.Size = New System.Drawing.Size(101, 17)
        Me.ChkModuloClientes.TabIndex = 72
        Me.ChkModuloClientes.Tag = "74"
        Me.ChkModuloClientes.Text = "Módulo Clientes"
        '
        'Reportes
        '
        Me.Reportes.BackColor = System.Drawing.Color.White
        Me.Reportes.Controls.Add(Me.GroupBox13)
        Me.Reportes.Location = New System.Drawing.Point(4, 22)
        Me.Reportes.Name = "Reportes"
        Me.Reportes.Size = New System.Drawing.Size(642, 366)
        Me.Reportes.TabIndex = 0
        Me.Reportes.Text = "Reportes"
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.Color.White
        Me.GroupBox13.Controls.Add(Me.chkPreoSnT)
        Me.GroupBox13.Controls.Add(Me.chkPreoCnT)
        Me.GroupBox13.Controls.Add(Me.chkInuSnT)
        Me.GroupBox13.Controls.Add(Me.chkReportes)
        Me.GroupBox13.Controls.Add(Me.chkPerfTran)
        Me.GroupBox13.Controls.Add(Me.chkDormant)
        Me.GroupBox13.Controls.Add(Me.chkRelevantes)
        Me.GroupBox13.Controls.Add(Me.chkTransacciones)
        Me.GroupBox13.Controls.Add(Me.chkOperInusualesF)
        Me.GroupBox13.Controls.Add(Me.chkOperPreocupantes)
        Me.GroupBox13.Controls.Add(Me.chkFormatoCNBV)
        Me.GroupBox13.Controls.Add(Me.chkTodosProductos)
        Me.GroupBox13.Controls.Add(Me.chkOperInusuales)
        Me.GroupBox13.Controls.Add(Me.chkNueva)
        Me.GroupBox13.Controls.Add(Me.chkRepAnom)
        Me.GroupBox13.Controls.Add(Me.chkInusuales)
        Me.GroupBox13.Controls.Add(Me.chkInterInfo)
        Me.GroupBox13.Controls.Add(Me.chkAvisos)
        Me.GroupBox13.Controls.Add(Me.chkCheques)
        Me.GroupBox13.Controls.Add(Me.chkreportdlls)
        Me.GroupBox13.Controls.Add(Me.chkTIF)
        Me.GroupBox13.Controls.Add(Me.chkAcumuladoMen)
        Me.GroupBox13.Controls.Add(Me.chkIngrDep)
        Me.GroupBox13.Controls.Add(Me.Label1)
        Me.GroupBox13.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox13.Location = New System.Drawing.Point(25, 3)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(614, 351)
        Me.GroupBox13.TabIndex = 18
        Me.GroupBox13.TabStop = False
        '
        'chkPreoSnT
        '
        Me.chkPreoSnT.AutoSize = True
        Me.chkPreoSnT.Location = New System.Drawing.Point(38, 286)
        Me.chkPreoSnT.Name = "chkPreoSnT"
        Me.chkPreoSnT.Size = New System.Drawing.Size(172, 17)
        Me.chkPreoSnT.TabIndex = 63
        Me.chkPreoSnT.Tag = "179"
        Me.chkPreoSnT.Text = "Preocupantes Sin Transacción"
        '
        'chkPreoCnT
        '
        Me.chkPreoCnT.AutoSize = True
        Me.chkPreoCnT.Location = New System.Drawing.Point(38, 261)
        Me.chkPreoCnT.Name = "chkPreoCnT"
        Me.chkPreoCnT.Size = New System.Drawing.Size(176, 17)
        Me.chkPreoCnT.TabIndex = 62
        Me.chkPreoCnT.Tag = "180"
        Me.chkPreoCnT.Text = "Preocupantes Con Transacción"
        '
        'chkInuSnT
        '
        Me.chkInuSnT.AutoSize = True
        Me.chkInuSnT.Location = New System.Drawing.Point(38, 79)
        Me.chkInuSnT.Name = "chkInuSnT"
        Me.chkInuSnT.Size = New System.Drawing.Size(173, 17)
        Me.chkInuSnT.TabIndex = 61
        Me.chkInuSnT.Tag = "178"
        Me.chkInuSnT.Text = "Nueva Inusual sin Transacción"
        '
        'chkReportes
        '
        Me.chkReportes.AutoSize = True
        Me.chkReportes.Location = New System.Drawing.Point(0, 0)
        Me.chkReportes.Name = "chkReportes"
        Me.chkReportes.Size = New System.Drawing.Size(69, 17)
        Me.chkReportes.TabIndex = 60
        Me.chkReportes.Tag = "75"
        Me.chkReportes.Text = "Reportes"
        '
        'chkPerfTran
        '
        Me.chkPerfTran.Location = New System.Drawing.Point(242, 79)
        Me.chkPerfTran.Name = "chkPerfTran"
        Me.chkPerfTran.Size = New System.Drawing.Size(122, 20)
        Me.chkPerfTran.TabIndex = 59
        Me.chkPerfTran.Tag = "71"
        Me.chkPerfTran.Text = "Perfíl Transaccional"
        '
        'chkDormant
        '
        Me.chkDormant.Location = New System.Drawing.Point(242, 51)
        Me.chkDormant.Name = "chkDormant"
        Me.chkDormant.Size = New System.Drawing.Size(112, 20)
        Me.chkDormant.TabIndex = 58
        Me.chkDormant.Tag = "8"
        Me.chkDormant.Text = "Cuentas Dormidas"
        '
        'chkRelevantes
        '
        Me.chkRelevantes.Location = New System.Drawing.Point(242, 25)
        Me.chkRelevantes.Name = "chkRelevantes"
        Me.chkRelevantes.Size = New System.Drawing.Size(93, 20)
        Me.chkRelevantes.TabIndex = 56
        Me.chkRelevantes.Tag = "69"
        Me.chkRelevantes.Text = "Relevantes"
        '
        'chkTransacciones
        '
        Me.chkTransacciones.Location = New System.Drawing.Point(17, 186)
        Me.chkTransacciones.Name = "chkTransacciones"
        Me.chkTransacciones.Size = New System.Drawing.Size(99, 20)
        Me.chkTransacciones.TabIndex = 53
        Me.chkTransacciones.Tag = "61"
        Me.chkTransacciones.Text = "Transacciones"
        '
        'chkOperInusualesF
        '
        Me.chkOperInusualesF.Location = New System.Drawing.Point(17, 211)
        Me.chkOperInusualesF.Name = "chkOperInusualesF"
        Me.chkOperInusualesF.Size = New System.Drawing.Size(139, 20)
        Me.chkOperInusualesF.TabIndex = 54
        Me.chkOperInusualesF.Tag = "63"
        Me.chkOperInusualesF.Text = "Inusuales Fraccionadas"
        '
        'chkOperPreocupantes
        '
        Me.chkOperPreocupantes.Location = New System.Drawing.Point(18, 236)
        Me.chkOperPreocupantes.Name = "chkOperPreocupantes"
        Me.chkOperPreocupantes.Size = New System.Drawing.Size(93, 20)
        Me.chkOperPreocupantes.TabIndex = 55
        Me.chkOperPreocupantes.Tag = "64"
        Me.chkOperPreocupantes.Text = "Preocupantes"
        '
        'chkFormatoCNBV
        '
        Me.chkFormatoCNBV.Location = New System.Drawing.Point(17, 161)
        Me.chkFormatoCNBV.Name = "chkFormatoCNBV"
        Me.chkFormatoCNBV.Size = New System.Drawing.Size(59, 20)
        Me.chkFormatoCNBV.TabIndex = 52
        Me.chkFormatoCNBV.Tag = "9"
        Me.chkFormatoCNBV.Text = "CNBV"
        '
        'chkTodosProductos
        '
        Me.chkTodosProductos.AutoSize = True
        Me.chkTodosProductos.Location = New System.Drawing.Point(38, 107)
        Me.chkTodosProductos.Name = "chkTodosProductos"
        Me.chkTodosProductos.Size = New System.Drawing.Size(123, 17)
        Me.chkTodosProductos.TabIndex = 50
        Me.chkTodosProductos.Tag = "68"
        Me.chkTodosProductos.Text = "Todos los Productos"
        '
        'chkOperInusuales
        '
        Me.chkOperInusuales.Location = New System.Drawing.Point(63, 135)
        Me.chkOperInusuales.Name = "chkOperInusuales"
        Me.chkOperInusuales.Size = New System.Drawing.Size(134, 20)
        Me.chkOperInusuales.TabIndex = 51
        Me.chkOperInusuales.Tag = "6"
        Me.chkOperInusuales.Text = "Operaciones Inusuales"
        '
        'chkNueva
        '
        Me.chkNueva.Location = New System.Drawing.Point(38, 49)
        Me.chkNueva.Name = "chkNueva"
        Me.chkNueva.Size = New System.Drawing.Size(98, 20)
        Me.chkNueva.TabIndex = 49
        Me.chkNueva.Tag = "60"
        Me.chkNueva.Text = "Nueva Inusual"
        '
        'chkRepAnom
        '
        Me.chkRepAnom.AutoSize = True
        Me.chkRepAnom.Location = New System.Drawing.Point(242, 286)
        Me.chkRepAnom.Name = "chkRepAnom"
        Me.chkRepAnom.Size = New System.Drawing.Size(118, 17)
        Me.chkRepAnom.TabIndex = 48
        Me.chkRepAnom.Tag = "122"
        Me.chkRepAnom.Text = "Reportes Anónimos"
        '
        'chkInusuales
        '
        Me.chkInusuales.Location = New System.Drawing.Point(17, 25)
        Me.chkInusuales.Name = "chkInusuales"
        Me.chkInusuales.Size = New System.Drawing.Size(74, 20)
        Me.chkInusuales.TabIndex = 47
        Me.chkInusuales.Tag = "1"
        Me.chkInusuales.Text = "Inusuales"
        '
        'chkInterInfo
        '
        Me.chkInterInfo.AutoSize = True
        Me.chkInterInfo.Location = New System.Drawing.Point(242, 260)
        Me.chkInterInfo.Name = "chkInterInfo"
        Me.chkInterInfo.Size = New System.Drawing.Size(153, 17)
        Me.chkInterInfo.TabIndex = 46
        Me.chkInterInfo.Tag = "159"
        Me.chkInterInfo.Text = "Intercambio de información"
        Me.chkInterInfo.UseVisualStyleBackColor = True
        '
        'chkAvisos
        '
        Me.chkAvisos.AutoSize = True
        Me.chkAvisos.Location = New System.Drawing.Point(242, 235)
        Me.chkAvisos.Name = "chkAvisos"
        Me.chkAvisos.Size = New System.Drawing.Size(57, 17)
        Me.chkAvisos.TabIndex = 44
        Me.chkAvisos.Tag = "157"
        Me.chkAvisos.Text = "Avisos"
        Me.chkAvisos.UseVisualStyleBackColor = True
        '
        'chkCheques
        '
        Me.chkCheques.AutoSize = True
        Me.chkCheques.Location = New System.Drawing.Point(242, 210)
        Me.chkCheques.Name = "chkCheques"
        Me.chkCheques.Size = New System.Drawing.Size(107, 17)
        Me.chkCheques.TabIndex = 41
        Me.chkCheques.Tag = "118"
        Me.chkCheques.Text = "Cheques de Caja"
        '
        'chkreportdlls
        '
        Me.chkreportdlls.AutoSize = True
        Me.chkreportdlls.Location = New System.Drawing.Point(242, 185)
        Me.chkreportdlls.Name = "chkreportdlls"
        Me.chkreportdlls.Size = New System.Drawing.Size(119, 17)
        Me.chkreportdlls.TabIndex = 38
        Me.chkreportdlls.Tag = "115"
        Me.chkreportdlls.Text = "Dólares en Efectivo"
        '
        'chkTIF
        '
        Me.chkTIF.AutoSize = True
        Me.chkTIF.Location = New System.Drawing.Point(242, 160)
        Me.chkTIF.Name = "chkTIF"
        Me.chkTIF.Size = New System.Drawing.Size(208, 17)
        Me.chkTIF.TabIndex = 37
        Me.chkTIF.Tag = "114"
        Me.chkTIF.Text = "Transferencia Internacional de Fondos"
        '
        'chkAcumuladoMen
        '
        Me.chkAcumuladoMen.AutoSize = True
        Me.chkAcumuladoMen.Location = New System.Drawing.Point(242, 135)
        Me.chkAcumuladoMen.Name = "chkAcumuladoMen"
        Me.chkAcumuladoMen.Size = New System.Drawing.Size(122, 17)
        Me.chkAcumuladoMen.TabIndex = 36
        Me.chkAcumuladoMen.Tag = "121"
        Me.chkAcumuladoMen.Text = "Acumulado Mensual"
        '
        'chkIngrDep
        '
        Me.chkIngrDep.Location = New System.Drawing.Point(242, 107)
        Me.chkIngrDep.Name = "chkIngrDep"
        Me.chkIngrDep.Size = New System.Drawing.Size(181, 20)
        Me.chkIngrDep.TabIndex = 30
        Me.chkIngrDep.Tag = "81"
        Me.chkIngrDep.Text = "Ingresos/Depósitos"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 325)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(460, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Nota: Al desmarcar los Checks agrupadores sus checks agrupados se apagarán"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape44, Me.LineShape43, Me.LineShape42, Me.LineShape41, Me.LineShape28, Me.LineShape8, Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(608, 332)
        Me.ShapeContainer1.TabIndex = 28
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape44
        '
        Me.LineShape44.Name = "LineShape44"
        Me.LineShape44.X1 = 22
        Me.LineShape44.X2 = 35
        Me.LineShape44.Y1 = 278
        Me.LineShape44.Y2 = 278
        '
        'LineShape43
        '
        Me.LineShape43.Name = "LineShape43"
        Me.LineShape43.X1 = 21
        Me.LineShape43.X2 = 34
        Me.LineShape43.Y1 = 252
        Me.LineShape43.Y2 = 252
        '
        'LineShape42
        '
        Me.LineShape42.Name = "LineShape42"
        Me.LineShape42.X1 = 21
        Me.LineShape42.X2 = 21
        Me.LineShape42.Y1 = 237
        Me.LineShape42.Y2 = 278
        '
        'LineShape41
        '
        Me.LineShape41.Name = "LineShape41"
        Me.LineShape41.X1 = 20
        Me.LineShape41.X2 = 39
        Me.LineShape41.Y1 = 70
        Me.LineShape41.Y2 = 70
        '
        'LineShape28
        '
        Me.LineShape28.Name = "LineShape28"
        Me.LineShape28.X1 = 19
        Me.LineShape28.X2 = 60
        Me.LineShape28.Y1 = 43
        Me.LineShape28.Y2 = 43
        '
        'LineShape8
        '
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 41
        Me.LineShape8.X2 = 84
        Me.LineShape8.Y1 = 129
        Me.LineShape8.Y2 = 129
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 41
        Me.LineShape4.X2 = 41
        Me.LineShape4.Y1 = 102
        Me.LineShape4.Y2 = 128
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 20
        Me.LineShape3.X2 = 33
        Me.LineShape3.Y1 = 98
        Me.LineShape3.Y2 = 98
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 14
        Me.LineShape2.X2 = 27
        Me.LineShape2.Y1 = 27
        Me.LineShape2.Y2 = 27
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 19
        Me.LineShape1.X2 = 19
        Me.LineShape1.Y1 = 25
        Me.LineShape1.Y2 = 98
        '
        'Actualizadores
        '
        Me.Actualizadores.Controls.Add(Me.GroupBox8)
        Me.Actualizadores.Location = New System.Drawing.Point(4, 22)
        Me.Actualizadores.Name = "Actualizadores"
        Me.Actualizadores.Size = New System.Drawing.Size(642, 366)
        Me.Actualizadores.TabIndex = 7
        Me.Actualizadores.Text = "Actualizadores"
        Me.Actualizadores.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkActual)
        Me.GroupBox8.Controls.Add(Me.chkAsigGrpo)
        Me.GroupBox8.Controls.Add(Me.ParametrosDeGrupoMenu)
        Me.GroupBox8.Controls.Add(Me.chkTipoCambio)
        Me.GroupBox8.Controls.Add(Me.Label4)
        Me.GroupBox8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox8.Location = New System.Drawing.Point(16, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(614, 351)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        '
        'chkActual
        '
        Me.chkActual.AutoSize = True
        Me.chkActual.BackColor = System.Drawing.Color.White
        Me.chkActual.Location = New System.Drawing.Point(0, 0)
        Me.chkActual.Name = "chkActual"
        Me.chkActual.Size = New System.Drawing.Size(95, 17)
        Me.chkActual.TabIndex = 58
        Me.chkActual.Tag = "22"
        Me.chkActual.Text = "Actualizadores"
        Me.chkActual.UseVisualStyleBackColor = False
        '
        'chkAsigGrpo
        '
        Me.chkAsigGrpo.Location = New System.Drawing.Point(21, 132)
        Me.chkAsigGrpo.Name = "chkAsigGrpo"
        Me.chkAsigGrpo.Size = New System.Drawing.Size(174, 20)
        Me.chkAsigGrpo.TabIndex = 57
        Me.chkAsigGrpo.Tag = "27"
        Me.chkAsigGrpo.Text = "Asignacion de Grupos"
        '
        'ParametrosDeGrupoMenu
        '
        Me.ParametrosDeGrupoMenu.Location = New System.Drawing.Point(21, 40)
        Me.ParametrosDeGrupoMenu.Name = "ParametrosDeGrupoMenu"
        Me.ParametrosDeGrupoMenu.Size = New System.Drawing.Size(136, 20)
        Me.ParametrosDeGrupoMenu.TabIndex = 55
        Me.ParametrosDeGrupoMenu.Tag = "23"
        Me.ParametrosDeGrupoMenu.Text = "Parámetros de Grupo"
        '
        'chkTipoCambio
        '
        Me.chkTipoCambio.Location = New System.Drawing.Point(21, 86)
        Me.chkTipoCambio.Name = "chkTipoCambio"
        Me.chkTipoCambio.Size = New System.Drawing.Size(128, 20)
        Me.chkTipoCambio.TabIndex = 56
        Me.chkTipoCambio.Tag = "25"
        Me.chkTipoCambio.Text = "Tipo de Cambio"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 325)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(460, 13)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "Nota: Al desmarcar los Checks agrupadores sus checks agrupados se apagarán"
        '
        'Catalogos
        '
        Me.Catalogos.Controls.Add(Me.GroupBox10)
        Me.Catalogos.Location = New System.Drawing.Point(4, 22)
        Me.Catalogos.Name = "Catalogos"
        Me.Catalogos.Size = New System.Drawing.Size(642, 366)
        Me.Catalogos.TabIndex = 2
        Me.Catalogos.Text = "Catalogos"
        Me.Catalogos.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.chkRazonMX)
        Me.GroupBox10.Controls.Add(Me.chkRazonUSD)
        Me.GroupBox10.Controls.Add(Me.chkRelacion)
        Me.GroupBox10.Controls.Add(Me.chkPropositoCuenta)
        Me.GroupBox10.Controls.Add(Me.chkCuentasUSD)
        Me.GroupBox10.Controls.Add(Me.chkSectorEco)
        Me.GroupBox10.Controls.Add(Me.chkLocalidad)
        Me.GroupBox10.Controls.Add(Me.chkCASFIM)
        Me.GroupBox10.Controls.Add(Me.chkPatronesCat)
        Me.GroupBox10.Controls.Add(Me.ChkMant)
        Me.GroupBox10.Controls.Add(Me.chkEstado)
        Me.GroupBox10.Controls.Add(Me.chkConf)
        Me.GroupBox10.Controls.Add(Me.chkPais)
        Me.GroupBox10.Controls.Add(Me.chkOrgInter)
        Me.GroupBox10.Controls.Add(Me.ChkInsFin)
        Me.GroupBox10.Controls.Add(Me.chkActEco)
        Me.GroupBox10.Controls.Add(Me.chkMoneda)
        Me.GroupBox10.Controls.Add(Me.chkOficiales)
        Me.GroupBox10.Controls.Add(Me.chkInstrumMon)
        Me.GroupBox10.Controls.Add(Me.chkTipOp)
        Me.GroupBox10.Controls.Add(Me.chkCanales)
        Me.GroupBox10.Controls.Add(Me.chkFuncionarios2)
        Me.GroupBox10.Controls.Add(Me.chkSubproductos)
        Me.GroupBox10.Controls.Add(Me.chkIntitucional)
        Me.GroupBox10.Controls.Add(Me.chkProductos)
        Me.GroupBox10.Controls.Add(Me.chkCatalogos)
        Me.GroupBox10.Controls.Add(Me.chkGrupoRiesgo)
        Me.GroupBox10.Controls.Add(Me.chkFuentIng)
        Me.GroupBox10.Controls.Add(Me.chkSucs)
        Me.GroupBox10.Controls.Add(Me.chkFigLegal)
        Me.GroupBox10.Controls.Add(Me.chkTipoPer)
        Me.GroupBox10.Controls.Add(Me.chkEstrucCorp)
        Me.GroupBox10.Controls.Add(Me.chkTipoDom)
        Me.GroupBox10.Controls.Add(Me.chkTipoCuenta)
        Me.GroupBox10.Controls.Add(Me.chkProcRec)
        Me.GroupBox10.Controls.Add(Me.chkParents)
        Me.GroupBox10.Controls.Add(Me.chkTransfer)
        Me.GroupBox10.Controls.Add(Me.chkInstrument)
        Me.GroupBox10.Controls.Add(Me.chkID)
        Me.GroupBox10.Controls.Add(Me.chkDesRec)
        Me.GroupBox10.Controls.Add(Me.chkConcepto)
        Me.GroupBox10.Controls.Add(Me.chkActVul)
        Me.GroupBox10.Controls.Add(Me.Label2)
        Me.GroupBox10.Controls.Add(Me.ShapeContainer2)
        Me.GroupBox10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox10.Location = New System.Drawing.Point(16, 17)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(614, 338)
        Me.GroupBox10.TabIndex = 16
        Me.GroupBox10.TabStop = False
        '
        'chkRazonMX
        '
        Me.chkRazonMX.Location = New System.Drawing.Point(528, 198)
        Me.chkRazonMX.Name = "chkRazonMX"
        Me.chkRazonMX.Size = New System.Drawing.Size(91, 39)
        Me.chkRazonMX.TabIndex = 147
        Me.chkRazonMX.Tag = "187"
        Me.chkRazonMX.Text = "Razones Uso USD México"
        '
        'chkRazonUSD
        '
        Me.chkRazonUSD.Location = New System.Drawing.Point(528, 164)
        Me.chkRazonUSD.Name = "chkRazonUSD"
        Me.chkRazonUSD.Size = New System.Drawing.Size(91, 39)
        Me.chkRazonUSD.TabIndex = 146
        Me.chkRazonUSD.Tag = "186"
        Me.chkRazonUSD.Text = "Razones Cuenta USD"
        '
        'chkRelacion
        '
        Me.chkRelacion.Location = New System.Drawing.Point(528, 134)
        Me.chkRelacion.Name = "chkRelacion"
        Me.chkRelacion.Size = New System.Drawing.Size(91, 39)
        Me.chkRelacion.TabIndex = 145
        Me.chkRelacion.Tag = "185"
        Me.chkRelacion.Text = "Relación Cuenta"
        '
        'chkPropositoCuenta
        '
        Me.chkPropositoCuenta.Location = New System.Drawing.Point(528, 101)
        Me.chkPropositoCuenta.Name = "chkPropositoCuenta"
        Me.chkPropositoCuenta.Size = New System.Drawing.Size(91, 39)
        Me.chkPropositoCuenta.TabIndex = 144
        Me.chkPropositoCuenta.Tag = "184"
        Me.chkPropositoCuenta.Text = "Propósito Cuenta"
        '
        'chkCuentasUSD
        '
        Me.chkCuentasUSD.AutoSize = True
        Me.chkCuentasUSD.Location = New System.Drawing.Point(528, 84)
        Me.chkCuentasUSD.Name = "chkCuentasUSD"
        Me.chkCuentasUSD.Size = New System.Drawing.Size(91, 17)
        Me.chkCuentasUSD.TabIndex = 143
        Me.chkCuentasUSD.Tag = "183"
        Me.chkCuentasUSD.Text = "Cuentas USD"
        '
        'chkSectorEco
        '
        Me.chkSectorEco.Location = New System.Drawing.Point(528, 47)
        Me.chkSectorEco.Name = "chkSectorEco"
        Me.chkSectorEco.Size = New System.Drawing.Size(86, 36)
        Me.chkSectorEco.TabIndex = 142
        Me.chkSectorEco.Tag = "167"
        Me.chkSectorEco.Text = "Sectores Económicos"
        '
        'chkLocalidad
        '
        Me.chkLocalidad.AutoSize = True
        Me.chkLocalidad.Location = New System.Drawing.Point(528, 32)
        Me.chkLocalidad.Name = "chkLocalidad"
        Me.chkLocalidad.Size = New System.Drawing.Size(72, 17)
        Me.chkLocalidad.TabIndex = 141
        Me.chkLocalidad.Tag = "166"
        Me.chkLocalidad.Text = "Localidad"
        '
        'chkCASFIM
        '
        Me.chkCASFIM.AutoSize = True
        Me.chkCASFIM.Location = New System.Drawing.Point(401, 308)
        Me.chkCASFIM.Name = "chkCASFIM"
        Me.chkCASFIM.Size = New System.Drawing.Size(65, 17)
        Me.chkCASFIM.TabIndex = 140
        Me.chkCASFIM.Tag = "165"
        Me.chkCASFIM.Text = "CASFIM"
        '
        'chkPatronesCat
        '
        Me.chkPatronesCat.Location = New System.Drawing.Point(260, 241)
        Me.chkPatronesCat.Name = "chkPatronesCat"
        Me.chkPatronesCat.Size = New System.Drawing.Size(112, 26)
        Me.chkPatronesCat.TabIndex = 139
        Me.chkPatronesCat.Tag = "126"
        Me.chkPatronesCat.Text = "Patrones"
        '
        'ChkMant
        '
        Me.ChkMant.AutoSize = True
        Me.ChkMant.Location = New System.Drawing.Point(385, 15)
        Me.ChkMant.Name = "ChkMant"
        Me.ChkMant.Size = New System.Drawing.Size(95, 17)
        Me.ChkMant.TabIndex = 138
        Me.ChkMant.Tag = "80"
        Me.ChkMant.Text = "Mantenimiento"
        '
        'chkEstado
        '
        Me.chkEstado.Location = New System.Drawing.Point(32, 234)
        Me.chkEstado.Name = "chkEstado"
        Me.chkEstado.Size = New System.Drawing.Size(80, 16)
        Me.chkEstado.TabIndex = 136
        Me.chkEstado.Tag = "40"
        Me.chkEstado.Text = "Estado"
        '
        'chkConf
        '
        Me.chkConf.Location = New System.Drawing.Point(12, 187)
        Me.chkConf.Name = "chkConf"
        Me.chkConf.Size = New System.Drawing.Size(96, 24)
        Me.chkConf.TabIndex = 134
        Me.chkConf.Tag = "44"
        Me.chkConf.Text = "Configuración"
        '
        'chkPais
        '
        Me.chkPais.Location = New System.Drawing.Point(32, 214)
        Me.chkPais.Name = "chkPais"
        Me.chkPais.Size = New System.Drawing.Size(108, 16)
        Me.chkPais.TabIndex = 135
        Me.chkPais.Tag = "35"
        Me.chkPais.Text = "País"
        '
        'chkOrgInter
        '
        Me.chkOrgInter.Location = New System.Drawing.Point(32, 254)
        Me.chkOrgInter.Name = "chkOrgInter"
        Me.chkOrgInter.Size = New System.Drawing.Size(172, 20)
        Me.chkOrgInter.TabIndex = 137
        Me.chkOrgInter.Tag = "38"
        Me.chkOrgInter.Text = "Organismos Internacionales"
        '
        'ChkInsFin
        '
        Me.ChkInsFin.Location = New System.Drawing.Point(32, 74)
        Me.ChkInsFin.Name = "ChkInsFin"
        Me.ChkInsFin.Size = New System.Drawing.Size(132, 20)
        Me.ChkInsFin.TabIndex = 129
        Me.ChkInsFin.Tag = "42"
        Me.ChkInsFin.Text = "Institución Financiera"
        '
        'chkActEco
        '
        Me.chkActEco.Location = New System.Drawing.Point(32, 54)
        Me.chkActEco.Name = "chkActEco"
        Me.chkActEco.Size = New System.Drawing.Size(132, 20)
        Me.chkActEco.TabIndex = 128
        Me.chkActEco.Tag = "41"
        Me.chkActEco.Text = "Actividad Económica"
        '
        'chkMoneda
        '
        Me.chkMoneda.Location = New System.Drawing.Point(32, 134)
        Me.chkMoneda.Name = "chkMoneda"
        Me.chkMoneda.Size = New System.Drawing.Size(104, 20)
        Me.chkMoneda.TabIndex = 132
        Me.chkMoneda.Tag = "47"
        Me.chkMoneda.Text = "Moneda"
        '
        'chkOficiales
        '
        Me.chkOficiales.Location = New System.Drawing.Point(12, 35)
        Me.chkOficiales.Name = "chkOficiales"
        Me.chkOficiales.Size = New System.Drawing.Size(68, 20)
        Me.chkOficiales.TabIndex = 127
        Me.chkOficiales.Tag = "34"
        Me.chkOficiales.Text = "Oficiales"
        '
        'chkInstrumMon
        '
        Me.chkInstrumMon.Location = New System.Drawing.Point(32, 114)
        Me.chkInstrumMon.Name = "chkInstrumMon"
        Me.chkInstrumMon.Size = New System.Drawing.Size(136, 20)
        Me.chkInstrumMon.TabIndex = 131
        Me.chkInstrumMon.Tag = "37"
        Me.chkInstrumMon.Text = "Instrumento Monetario"
        '
        'chkTipOp
        '
        Me.chkTipOp.Location = New System.Drawing.Point(32, 94)
        Me.chkTipOp.Name = "chkTipOp"
        Me.chkTipOp.Size = New System.Drawing.Size(128, 20)
        Me.chkTipOp.TabIndex = 130
        Me.chkTipOp.Tag = "36"
        Me.chkTipOp.Text = "Tipo Operación"
        '
        'chkCanales
        '
        Me.chkCanales.Location = New System.Drawing.Point(260, 113)
        Me.chkCanales.Name = "chkCanales"
        Me.chkCanales.Size = New System.Drawing.Size(112, 26)
        Me.chkCanales.TabIndex = 126
        Me.chkCanales.Tag = "83"
        Me.chkCanales.Text = "Canales"
        '
        'chkFuncionarios2
        '
        Me.chkFuncionarios2.Location = New System.Drawing.Point(260, 91)
        Me.chkFuncionarios2.Name = "chkFuncionarios2"
        Me.chkFuncionarios2.Size = New System.Drawing.Size(112, 26)
        Me.chkFuncionarios2.TabIndex = 125
        Me.chkFuncionarios2.Tag = "82"
        Me.chkFuncionarios2.Text = "Funcionarios"
        '
        'chkSubproductos
        '
        Me.chkSubproductos.Location = New System.Drawing.Point(260, 76)
        Me.chkSubproductos.Name = "chkSubproductos"
        Me.chkSubproductos.Size = New System.Drawing.Size(112, 16)
        Me.chkSubproductos.TabIndex = 124
        Me.chkSubproductos.Tag = "46"
        Me.chkSubproductos.Text = "SubProductos"
        '
        'chkIntitucional
        '
        Me.chkIntitucional.Location = New System.Drawing.Point(244, 35)
        Me.chkIntitucional.Name = "chkIntitucional"
        Me.chkIntitucional.Size = New System.Drawing.Size(96, 20)
        Me.chkIntitucional.TabIndex = 122
        Me.chkIntitucional.Tag = "48"
        Me.chkIntitucional.Text = "Institucionales"
        '
        'chkProductos
        '
        Me.chkProductos.Location = New System.Drawing.Point(260, 56)
        Me.chkProductos.Name = "chkProductos"
        Me.chkProductos.Size = New System.Drawing.Size(80, 16)
        Me.chkProductos.TabIndex = 123
        Me.chkProductos.Tag = "45"
        Me.chkProductos.Text = "Productos"
        '
        'chkCatalogos
        '
        Me.chkCatalogos.AutoSize = True
        Me.chkCatalogos.BackColor = System.Drawing.Color.White
        Me.chkCatalogos.Location = New System.Drawing.Point(0, 0)
        Me.chkCatalogos.Name = "chkCatalogos"
        Me.chkCatalogos.Size = New System.Drawing.Size(73, 17)
        Me.chkCatalogos.TabIndex = 121
        Me.chkCatalogos.Tag = "33"
        Me.chkCatalogos.Text = "Catalogos"
        Me.chkCatalogos.UseVisualStyleBackColor = False
        '
        'chkGrupoRiesgo
        '
        Me.chkGrupoRiesgo.AutoSize = True
        Me.chkGrupoRiesgo.Location = New System.Drawing.Point(401, 290)
        Me.chkGrupoRiesgo.Name = "chkGrupoRiesgo"
        Me.chkGrupoRiesgo.Size = New System.Drawing.Size(91, 17)
        Me.chkGrupoRiesgo.TabIndex = 120
        Me.chkGrupoRiesgo.Tag = "156"
        Me.chkGrupoRiesgo.Text = "Grupo Riesgo"
        '
        'chkFuentIng
        '
        Me.chkFuentIng.AutoSize = True
        Me.chkFuentIng.Location = New System.Drawing.Point(401, 271)
        Me.chkFuentIng.Name = "chkFuentIng"
        Me.chkFuentIng.Size = New System.Drawing.Size(97, 17)
        Me.chkFuentIng.TabIndex = 119
        Me.chkFuentIng.Tag = "141"
        Me.chkFuentIng.Text = "Fuente Ingreso"
        '
        'chkSucs
        '
        Me.chkSucs.AutoSize = True
        Me.chkSucs.Location = New System.Drawing.Point(401, 254)
        Me.chkSucs.Name = "chkSucs"
        Me.chkSucs.Size = New System.Drawing.Size(78, 17)
        Me.chkSucs.TabIndex = 118
        Me.chkSucs.Tag = "140"
        Me.chkSucs.Text = "Sucursales"
        '
        'chkFigLegal
        '
        Me.chkFigLegal.AutoSize = True
        Me.chkFigLegal.Location = New System.Drawing.Point(401, 237)
        Me.chkFigLegal.Name = "chkFigLegal"
        Me.chkFigLegal.Size = New System.Drawing.Size(84, 17)
        Me.chkFigLegal.TabIndex = 117
        Me.chkFigLegal.Tag = "139"
        Me.chkFigLegal.Text = "Figura Legal"
        '
        'chkTipoPer
        '
        Me.chkTipoPer.AutoSize = True
        Me.chkTipoPer.Location = New System.Drawing.Point(401, 220)
        Me.chkTipoPer.Name = "chkTipoPer"
        Me.chkTipoPer.Size = New System.Drawing.Size(89, 17)
        Me.chkTipoPer.TabIndex = 116
        Me.chkTipoPer.Tag = "138"
        Me.chkTipoPer.Text = "Tipo Persona"
        '
        'chkEstrucCorp
        '
        Me.chkEstrucCorp.AutoSize = True
        Me.chkEstrucCorp.Location = New System.Drawing.Point(401, 203)
        Me.chkEstrucCorp.Name = "chkEstrucCorp"
        Me.chkEstrucCorp.Size = New System.Drawing.Size(99, 17)
        Me.chkEstrucCorp.TabIndex = 115
        Me.chkEstrucCorp.Tag = "137"
        Me.chkEstrucCorp.Text = "Estructura Corp"
        '
        'chkTipoDom
        '
        Me.chkTipoDom.AutoSize = True
        Me.chkTipoDom.Location = New System.Drawing.Point(401, 186)
        Me.chkTipoDom.Name = "chkTipoDom"
        Me.chkTipoDom.Size = New System.Drawing.Size(92, 17)
        Me.chkTipoDom.TabIndex = 114
        Me.chkTipoDom.Tag = "136"
        Me.chkTipoDom.Text = "Tipo Domicilio"
        '
        'chkTipoCuenta
        '
        Me.chkTipoCuenta.AutoSize = True
        Me.chkTipoCuenta.Location = New System.Drawing.Point(401, 169)
        Me.chkTipoCuenta.Name = "chkTipoCuenta"
        Me.chkTipoCuenta.Size = New System.Drawing.Size(84, 17)
        Me.chkTipoCuenta.TabIndex = 113
        Me.chkTipoCuenta.Tag = "135"
        Me.chkTipoCuenta.Text = "Tipo Cuenta"
        '
        'chkProcRec
        '
        Me.chkProcRec.AutoSize = True
        Me.chkProcRec.Location = New System.Drawing.Point(401, 152)
        Me.chkProcRec.Name = "chkProcRec"
        Me.chkProcRec.Size = New System.Drawing.Size(129, 17)
        Me.chkProcRec.TabIndex = 112
        Me.chkProcRec.Tag = "134"
        Me.chkProcRec.Text = "Procedencia Recurso"
        '
        'chkParents
        '
        Me.chkParents.AutoSize = True
        Me.chkParents.Location = New System.Drawing.Point(401, 135)
        Me.chkParents.Name = "chkParents"
        Me.chkParents.Size = New System.Drawing.Size(80, 17)
        Me.chkParents.TabIndex = 111
        Me.chkParents.Tag = "133"
        Me.chkParents.Text = "Parentesco"
        '
        'chkTransfer
        '
        Me.chkTransfer.AutoSize = True
        Me.chkTransfer.Location = New System.Drawing.Point(401, 118)
        Me.chkTransfer.Name = "chkTransfer"
        Me.chkTransfer.Size = New System.Drawing.Size(115, 17)
        Me.chkTransfer.TabIndex = 110
        Me.chkTransfer.Tag = "132"
        Me.chkTransfer.Text = "Tipo Transferencia"
        '
        'chkInstrument
        '
        Me.chkInstrument.AutoSize = True
        Me.chkInstrument.Location = New System.Drawing.Point(401, 101)
        Me.chkInstrument.Name = "chkInstrument"
        Me.chkInstrument.Size = New System.Drawing.Size(81, 17)
        Me.chkInstrument.TabIndex = 109
        Me.chkInstrument.Tag = "131"
        Me.chkInstrument.Text = "Instrumento"
        '
        'chkID
        '
        Me.chkID.AutoSize = True
        Me.chkID.Location = New System.Drawing.Point(401, 84)
        Me.chkID.Name = "chkID"
        Me.chkID.Size = New System.Drawing.Size(89, 17)
        Me.chkID.TabIndex = 108
        Me.chkID.Tag = "130"
        Me.chkID.Text = "Identificación"
        '
        'chkDesRec
        '
        Me.chkDesRec.AutoSize = True
        Me.chkDesRec.Location = New System.Drawing.Point(401, 66)
        Me.chkDesRec.Name = "chkDesRec"
        Me.chkDesRec.Size = New System.Drawing.Size(105, 17)
        Me.chkDesRec.TabIndex = 107
        Me.chkDesRec.Tag = "129"
        Me.chkDesRec.Text = "Destino Recurso"
        '
        'chkConcepto
        '
        Me.chkConcepto.AutoSize = True
        Me.chkConcepto.Location = New System.Drawing.Point(401, 49)
        Me.chkConcepto.Name = "chkConcepto"
        Me.chkConcepto.Size = New System.Drawing.Size(72, 17)
        Me.chkConcepto.TabIndex = 106
        Me.chkConcepto.Tag = "128"
        Me.chkConcepto.Text = "Concepto"
        '
        'chkActVul
        '
        Me.chkActVul.AutoSize = True
        Me.chkActVul.Location = New System.Drawing.Point(401, 32)
        Me.chkActVul.Name = "chkActVul"
        Me.chkActVul.Size = New System.Drawing.Size(123, 17)
        Me.chkActVul.TabIndex = 105
        Me.chkActVul.Tag = "127"
        Me.chkActVul.Text = "Actividad Vulnerable"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 325)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(460, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Nota: Al desmarcar los Checks agrupadores sus checks agrupados se apagarán"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape40, Me.LineShape39, Me.LineShape38, Me.LineShape37, Me.LineShape36, Me.LineShape35, Me.LineShape34, Me.LineShape33, Me.LineShape32, Me.LineShape31, Me.LineShape30, Me.LineShape29, Me.LineShape11, Me.LineShape10, Me.LineShape9, Me.LineShape7, Me.LineShape6, Me.LineShape5, Me.LineShape27, Me.LineShape26, Me.LineShape25, Me.LineShape24, Me.LineShape23, Me.LineShape22, Me.LineShape21, Me.LineShape20, Me.LineShape19, Me.LineShape17, Me.LineShape16, Me.LineShape15, Me.LineShape14, Me.LineShape13, Me.LineShape12})
        Me.ShapeContainer2.Size = New System.Drawing.Size(608, 319)
        Me.ShapeContainer2.TabIndex = 51
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape40
        '
        Me.LineShape40.Name = "LineShape40"
        Me.LineShape40.X1 = 386
        Me.LineShape40.X2 = 399
        Me.LineShape40.Y1 = 301
        Me.LineShape40.Y2 = 301
        '
        'LineShape39
        '
        Me.LineShape39.Name = "LineShape39"
        Me.LineShape39.X1 = 387
        Me.LineShape39.X2 = 400
        Me.LineShape39.Y1 = 283
        Me.LineShape39.Y2 = 283
        '
        'LineShape38
        '
        Me.LineShape38.Name = "LineShape38"
        Me.LineShape38.X1 = 387
        Me.LineShape38.X2 = 400
        Me.LineShape38.Y1 = 263
        Me.LineShape38.Y2 = 263
        '
        'LineShape37
        '
        Me.LineShape37.Name = "LineShape37"
        Me.LineShape37.X1 = 387
        Me.LineShape37.X2 = 400
        Me.LineShape37.Y1 = 247
        Me.LineShape37.Y2 = 247
        '
        'LineShape36
        '
        Me.LineShape36.Name = "LineShape36"
        Me.LineShape36.X1 = 387
        Me.LineShape36.X2 = 400
        Me.LineShape36.Y1 = 229
        Me.LineShape36.Y2 = 229
        '
        'LineShape35
        '
        Me.LineShape35.Name = "LineShape35"
        Me.LineShape35.X1 = 387
        Me.LineShape35.X2 = 400
        Me.LineShape35.Y1 = 212
        Me.LineShape35.Y2 = 212
        '
        'LineShape34
        '
        Me.LineShape34.Name = "LineShape34"
        Me.LineShape34.X1 = 387
        Me.LineShape34.X2 = 400
        Me.LineShape34.Y1 = 195
        Me.LineShape34.Y2 = 195
        '
        'LineShape33
        '
        Me.LineShape33.Name = "LineShape33"
        Me.LineShape33.X1 = 387
        Me.LineShape33.X2 = 400
        Me.LineShape33.Y1 = 177
        Me.LineShape33.Y2 = 177
        '
        'LineShape32
        '
        Me.LineShape32.Name = "LineShape32"
        Me.LineShape32.X1 = 387
        Me.LineShape32.X2 = 400
        Me.LineShape32.Y1 = 161
        Me.LineShape32.Y2 = 161
        '
        'LineShape31
        '
        Me.LineShape31.Name = "LineShape31"
        Me.LineShape31.X1 = 387
        Me.LineShape31.X2 = 400
        Me.LineShape31.Y1 = 143
        Me.LineShape31.Y2 = 143
        '
        'LineShape30
        '
        Me.LineShape30.Name = "LineShape30"
        Me.LineShape30.X1 = 388
        Me.LineShape30.X2 = 401
        Me.LineShape30.Y1 = 127
        Me.LineShape30.Y2 = 127
        '
        'LineShape29
        '
        Me.LineShape29.Name = "LineShape29"
        Me.LineShape29.X1 = 388
        Me.LineShape29.X2 = 401
        Me.LineShape29.Y1 = 109
        Me.LineShape29.Y2 = 109
        '
        'LineShape11
        '
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = 388
        Me.LineShape11.X2 = 401
        Me.LineShape11.Y1 = 92
        Me.LineShape11.Y2 = 92
        '
        'LineShape10
        '
        Me.LineShape10.Name = "LineShape10"
        Me.LineShape10.X1 = 388
        Me.LineShape10.X2 = 401
        Me.LineShape10.Y1 = 75
        Me.LineShape10.Y2 = 75
        '
        'LineShape9
        '
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 388
        Me.LineShape9.X2 = 401
        Me.LineShape9.Y1 = 57
        Me.LineShape9.Y2 = 57
        '
        'LineShape7
        '
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 388
        Me.LineShape7.X2 = 401
        Me.LineShape7.Y1 = 41
        Me.LineShape7.Y2 = 41
        '
        'LineShape6
        '
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 388
        Me.LineShape6.X2 = 401
        Me.LineShape6.Y1 = 23
        Me.LineShape6.Y2 = 23
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 387
        Me.LineShape5.X2 = 386
        Me.LineShape5.Y1 = 10
        Me.LineShape5.Y2 = 301
        '
        'LineShape27
        '
        Me.LineShape27.Name = "LineShape27"
        Me.LineShape27.X1 = 248
        Me.LineShape27.X2 = 261
        Me.LineShape27.Y1 = 110
        Me.LineShape27.Y2 = 110
        '
        'LineShape26
        '
        Me.LineShape26.Name = "LineShape26"
        Me.LineShape26.X1 = 248
        Me.LineShape26.X2 = 261
        Me.LineShape26.Y1 = 48
        Me.LineShape26.Y2 = 48
        '
        'LineShape25
        '
        Me.LineShape25.Name = "LineShape25"
        Me.LineShape25.X1 = 248
        Me.LineShape25.X2 = 261
        Me.LineShape25.Y1 = 68
        Me.LineShape25.Y2 = 68
        '
        'LineShape24
        '
        Me.LineShape24.Name = "LineShape24"
        Me.LineShape24.X1 = 248
        Me.LineShape24.X2 = 261
        Me.LineShape24.Y1 = 90
        Me.LineShape24.Y2 = 90
        '
        'LineShape23
        '
        Me.LineShape23.Name = "LineShape23"
        Me.LineShape23.X1 = 246
        Me.LineShape23.X2 = 246
        Me.LineShape23.Y1 = 35
        Me.LineShape23.Y2 = 110
        '
        'LineShape22
        '
        Me.LineShape22.Name = "LineShape22"
        Me.LineShape22.X1 = 15
        Me.LineShape22.X2 = 28
        Me.LineShape22.Y1 = 247
        Me.LineShape22.Y2 = 247
        '
        'LineShape21
        '
        Me.LineShape21.Name = "LineShape21"
        Me.LineShape21.X1 = 15
        Me.LineShape21.X2 = 28
        Me.LineShape21.Y1 = 225
        Me.LineShape21.Y2 = 225
        '
        'LineShape20
        '
        Me.LineShape20.Name = "LineShape20"
        Me.LineShape20.X1 = 15
        Me.LineShape20.X2 = 28
        Me.LineShape20.Y1 = 205
        Me.LineShape20.Y2 = 205
        '
        'LineShape19
        '
        Me.LineShape19.Name = "LineShape19"
        Me.LineShape19.X1 = 15
        Me.LineShape19.X2 = 15
        Me.LineShape19.Y1 = 192
        Me.LineShape19.Y2 = 247
        '
        'LineShape17
        '
        Me.LineShape17.Name = "LineShape17"
        Me.LineShape17.X1 = 15
        Me.LineShape17.X2 = 28
        Me.LineShape17.Y1 = 128
        Me.LineShape17.Y2 = 128
        '
        'LineShape16
        '
        Me.LineShape16.Name = "LineShape16"
        Me.LineShape16.X1 = 15
        Me.LineShape16.X2 = 28
        Me.LineShape16.Y1 = 108
        Me.LineShape16.Y2 = 108
        '
        'LineShape15
        '
        Me.LineShape15.Name = "LineShape15"
        Me.LineShape15.X1 = 15
        Me.LineShape15.X2 = 28
        Me.LineShape15.Y1 = 88
        Me.LineShape15.Y2 = 88
        '
        'LineShape14
        '
        Me.LineShape14.Name = "LineShape14"
        Me.LineShape14.X1 = 15
        Me.LineShape14.X2 = 28
        Me.LineShape14.Y1 = 68
        Me.LineShape14.Y2 = 68
        '
        'LineShape13
        '
        Me.LineShape13.Name = "LineShape13"
        Me.LineShape13.X1 = 15
        Me.LineShape13.X2 = 28
        Me.LineShape13.Y1 = 47
        Me.LineShape13.Y2 = 47
        '
        'LineShape12
        '
        Me.LineShape12.Name = "LineShape12"
        Me.LineShape12.X1 = 15
        Me.LineShape12.X2 = 15
        Me.LineShape12.Y1 = 36
        Me.LineShape12.Y2 = 128
        '
        'seguridad
        '
        Me.seguridad.Controls.Add(Me.GroupBox9)
        Me.seguridad.Location = New System.Drawing.Point(4, 22)
        Me.seguridad.Name = "seguridad"
        Me.seguridad.Size = New System.Drawing.Size(642, 366)
        Me.seguridad.TabIndex = 8
        Me.seguridad.Text = "Seguridad"
        Me.seguridad.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.chkControlAcceso)
        Me.GroupBox9.Controls.Add(Me.chkConfigClaves)
        Me.GroupBox9.Controls.Add(Me.chkPerfil)
        Me.GroupBox9.Controls.Add(Me.chkAuditoria)
        Me.GroupBox9.Controls.Add(Me.chkUsuario)
        Me.GroupBox9.Controls.Add(Me.chkSeguridad)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox9.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(614, 338)
        Me.GroupBox9.TabIndex = 4
        Me.GroupBox9.TabStop = False
        '
        'chkControlAcceso
        '
        Me.chkControlAcceso.Location = New System.Drawing.Point(28, 177)
        Me.chkControlAcceso.Name = "chkControlAcceso"
        Me.chkControlAcceso.Size = New System.Drawing.Size(118, 20)
        Me.chkControlAcceso.TabIndex = 59
        Me.chkControlAcceso.Tag = "182"
        Me.chkControlAcceso.Text = "Control de Accesos"
        '
        'chkConfigClaves
        '
        Me.chkConfigClaves.Location = New System.Drawing.Point(28, 235)
        Me.chkConfigClaves.Name = "chkConfigClaves"
        Me.chkConfigClaves.Size = New System.Drawing.Size(135, 20)
        Me.chkConfigClaves.TabIndex = 58
        Me.chkConfigClaves.Tag = "73"
        Me.chkConfigClaves.Text = "Configuración Claves"
        Me.chkConfigClaves.Visible = False
        '
        'chkPerfil
        '
        Me.chkPerfil.Location = New System.Drawing.Point(28, 89)
        Me.chkPerfil.Name = "chkPerfil"
        Me.chkPerfil.Size = New System.Drawing.Size(104, 20)
        Me.chkPerfil.TabIndex = 56
        Me.chkPerfil.Tag = "31"
        Me.chkPerfil.Text = "Perfiles"
        '
        'chkAuditoria
        '
        Me.chkAuditoria.Location = New System.Drawing.Point(28, 133)
        Me.chkAuditoria.Name = "chkAuditoria"
        Me.chkAuditoria.Size = New System.Drawing.Size(104, 20)
        Me.chkAuditoria.TabIndex = 57
        Me.chkAuditoria.Tag = "32"
        Me.chkAuditoria.Text = "Auditoría"
        '
        'chkUsuario
        '
        Me.chkUsuario.Location = New System.Drawing.Point(28, 45)
        Me.chkUsuario.Name = "chkUsuario"
        Me.chkUsuario.Size = New System.Drawing.Size(104, 20)
        Me.chkUsuario.TabIndex = 55
        Me.chkUsuario.Tag = "30"
        Me.chkUsuario.Text = "Usuarios"
        '
        'chkSeguridad
        '
        Me.chkSeguridad.AutoSize = True
        Me.chkSeguridad.BackColor = System.Drawing.Color.White
        Me.chkSeguridad.Location = New System.Drawing.Point(0, 0)
        Me.chkSeguridad.Name = "chkSeguridad"
        Me.chkSeguridad.Size = New System.Drawing.Size(74, 17)
        Me.chkSeguridad.TabIndex = 54
        Me.chkSeguridad.Tag = "29"
        Me.chkSeguridad.Text = "Seguridad"
        Me.chkSeguridad.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 325)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(460, 13)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "Nota: Al desmarcar los Checks agrupadores sus checks agrupados se apagarán"
        '
        'ListaRestringuida
        '
        Me.ListaRestringuida.Controls.Add(Me.GroupBox11)
        Me.ListaRestringuida.Location = New System.Drawing.Point(4, 22)
        Me.ListaRestringuida.Name = "ListaRestringuida"
        Me.ListaRestringuida.Size = New System.Drawing.Size(642, 366)
        Me.ListaRestringuida.TabIndex = 6
        Me.ListaRestringuida.Text = "Listas Restringidas"
        Me.ListaRestringuida.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.chkListaSPID)
        Me.GroupBox11.Controls.Add(Me.ChkPersonas)
        Me.GroupBox11.Controls.Add(Me.chkClientes)
        Me.GroupBox11.Controls.Add(Me.chkListasrest)
        Me.GroupBox11.Controls.Add(Me.Label6)
        Me.GroupBox11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox11.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(614, 338)
        Me.GroupBox11.TabIndex = 10
        Me.GroupBox11.TabStop = False
        '
        'chkListaSPID
        '
        Me.chkListaSPID.Location = New System.Drawing.Point(28, 135)
        Me.chkListaSPID.Name = "chkListaSPID"
        Me.chkListaSPID.Size = New System.Drawing.Size(104, 20)
        Me.chkListaSPID.TabIndex = 61
        Me.chkListaSPID.Tag = "188"
        Me.chkListaSPID.Text = "SPID"
        '
        'ChkPersonas
        '
        Me.ChkPersonas.Location = New System.Drawing.Point(28, 39)
        Me.ChkPersonas.Name = "ChkPersonas"
        Me.ChkPersonas.Size = New System.Drawing.Size(104, 20)
        Me.ChkPersonas.TabIndex = 55
        Me.ChkPersonas.Tag = "56"
        Me.ChkPersonas.Text = "Personas"
        '
        'chkClientes
        '
        Me.chkClientes.Location = New System.Drawing.Point(28, 89)
        Me.chkClientes.Name = "chkClientes"
        Me.chkClientes.Size = New System.Drawing.Size(104, 20)
        Me.chkClientes.TabIndex = 56
        Me.chkClientes.Tag = "57"
        Me.chkClientes.Text = "Clientes"
        '
        'chkListasrest
        '
        Me.chkListasrest.AutoSize = True
        Me.chkListasrest.BackColor = System.Drawing.Color.White
        Me.chkListasrest.Location = New System.Drawing.Point(0, 0)
        Me.chkListasrest.Name = "chkListasrest"
        Me.chkListasrest.Size = New System.Drawing.Size(114, 17)
        Me.chkListasrest.TabIndex = 54
        Me.chkListasrest.Tag = "55"
        Me.chkListasrest.Text = "Listas Restringidas"
        Me.chkListasrest.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 325)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(460, 13)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Nota: Al desmarcar los Checks agrupadores sus checks agrupados se apagarán"
        '
        'tabProcesoHit
        '
        Me.tabProcesoHit.BackColor = System.Drawing.Color.White
        Me.tabProcesoHit.Controls.Add(Me.GroupBox7)
        Me.tabProcesoHit.Location = New System.Drawing.Point(4, 22)
        Me.tabProcesoHit.Name = "tabProcesoHit"
        Me.tabProcesoHit.Size = New System.Drawing.Size(642, 366)
        Me.tabProcesoHit.TabIndex = 14
        Me.tabProcesoHit.Text = "ProcesoHIT"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkProcesoHIT)
        Me.GroupBox7.Controls.Add(Me.chkComp)
        Me.GroupBox7.Controls.Add(Me.chkReviewer)
        Me.GroupBox7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox7.Location = New System.Drawing.Point(17, 12)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(610, 340)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        '
        'chkProcesoHIT
        '
        Me.chkProcesoHIT.AutoSize = True
        Me.chkProcesoHIT.Location = New System.Drawing.Point(0, 0)
        Me.chkProcesoHIT.Name = "chkProcesoHIT"
        Me.chkProcesoHIT.Size = New System.Drawing.Size(83, 17)
        Me.chkProcesoHIT.TabIndex = 3
        Me.chkProcesoHIT.Tag = "125"
        Me.chkProcesoHIT.Text = "ProcesoHIT"
        Me.chkProcesoHIT.UseVisualStyleBackColor = True
        '
        'chkComp
        '
        Me.chkComp.AutoSize = True
        Me.chkComp.Location = New System.Drawing.Point(23, 107)
        Me.chkComp.Name = "chkComp"
        Me.chkComp.Size = New System.Drawing.Size(81, 17)
        Me.chkComp.TabIndex = 2
        Me.chkComp.Tag = "162"
        Me.chkComp.Text = "Compliance"
        Me.chkComp.UseVisualStyleBackColor = True
        '
        'chkReviewer
        '
        Me.chkReviewer.AutoSize = True
        Me.chkReviewer.Location = New System.Drawing.Point(23, 52)
        Me.chkReviewer.Name = "chkReviewer"
        Me.chkReviewer.Size = New System.Drawing.Size(71, 17)
        Me.chkReviewer.TabIndex = 1
        Me.chkReviewer.Tag = "161"
        Me.chkReviewer.Text = "Reviewer"
        Me.chkReviewer.UseVisualStyleBackColor = True
        '
        'TABServer
        '
        Me.TABServer.Controls.Add(Me.GroupBox3)
        Me.TABServer.Location = New System.Drawing.Point(4, 22)
        Me.TABServer.Name = "TABServer"
        Me.TABServer.Padding = New System.Windows.Forms.Padding(3)
        Me.TABServer.Size = New System.Drawing.Size(642, 366)
        Me.TABServer.TabIndex = 10
        Me.TABServer.Text = "Server"
        Me.TABServer.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkserver)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.gbxLogs)
        Me.GroupBox3.Controls.Add(Me.gbxProcs)
        Me.GroupBox3.Controls.Add(Me.gbxAlarmas)
        Me.GroupBox3.Controls.Add(Me.gbxContCargas)
        Me.GroupBox3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox3.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(614, 338)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        '
        'chkserver
        '
        Me.chkserver.AutoSize = True
        Me.chkserver.BackColor = System.Drawing.Color.White
        Me.chkserver.Location = New System.Drawing.Point(0, 0)
        Me.chkserver.Name = "chkserver"
        Me.chkserver.Size = New System.Drawing.Size(88, 17)
        Me.chkserver.TabIndex = 73
        Me.chkserver.Tag = "84"
        Me.chkserver.Text = "Zenlerio Server"
        Me.chkserver.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 325)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(460, 13)
        Me.Label7.TabIndex = 72
        Me.Label7.Text = "Nota: Al desmarcar los Checks agrupadores sus checks agrupados se apagarán"
        '
        'gbxLogs
        '
        Me.gbxLogs.Controls.Add(Me.chkAuditS)
        Me.gbxLogs.Controls.Add(Me.chkLogs)
        Me.gbxLogs.Location = New System.Drawing.Point(415, 34)
        Me.gbxLogs.Name = "gbxLogs"
        Me.gbxLogs.Size = New System.Drawing.Size(170, 246)
        Me.gbxLogs.TabIndex = 71
        Me.gbxLogs.TabStop = False
        Me.gbxLogs.Text = "Logs"
        '
        'chkAuditS
        '
        Me.chkAuditS.Location = New System.Drawing.Point(10, 44)
        Me.chkAuditS.Name = "chkAuditS"
        Me.chkAuditS.Size = New System.Drawing.Size(128, 20)
        Me.chkAuditS.TabIndex = 67
        Me.chkAuditS.Tag = "94"
        Me.chkAuditS.Text = "Auditoría"
        '
        'chkLogs
        '
        Me.chkLogs.Location = New System.Drawing.Point(10, 19)
        Me.chkLogs.Name = "chkLogs"
        Me.chkLogs.Size = New System.Drawing.Size(128, 20)
        Me.chkLogs.TabIndex = 66
        Me.chkLogs.Tag = "93"
        Me.chkLogs.Text = "Logs"
        '
        'gbxProcs
        '
        Me.gbxProcs.Controls.Add(Me.chkChequesServer)
        Me.gbxProcs.Controls.Add(Me.chkDllsEfec)
        Me.gbxProcs.Controls.Add(Me.chkTransFondos)
        Me.gbxProcs.Controls.Add(Me.chkAcumuladoMenS)
        Me.gbxProcs.Controls.Add(Me.ChkRiesgo)
        Me.gbxProcs.Controls.Add(Me.ChkListasS)
        Me.gbxProcs.Controls.Add(Me.chkPerfilTranServer)
        Me.gbxProcs.Controls.Add(Me.chkConfigCarga)
        Me.gbxProcs.Location = New System.Drawing.Point(216, 34)
        Me.gbxProcs.Name = "gbxProcs"
        Me.gbxProcs.Size = New System.Drawing.Size(170, 246)
        Me.gbxProcs.TabIndex = 70
        Me.gbxProcs.TabStop = False
        Me.gbxProcs.Text = "Procesos Especiales"
        '
        'chkChequesServer
        '
        Me.chkChequesServer.AutoSize = True
        Me.chkChequesServer.Location = New System.Drawing.Point(7, 206)
        Me.chkChequesServer.Name = "chkChequesServer"
        Me.chkChequesServer.Size = New System.Drawing.Size(107, 17)
        Me.chkChequesServer.TabIndex = 53
        Me.chkChequesServer.Tag = "160"
        Me.chkChequesServer.Text = "Cheques de Caja"
        Me.chkChequesServer.UseVisualStyleBackColor = True
        '
        'chkDllsEfec
        '
        Me.chkDllsEfec.Location = New System.Drawing.Point(7, 151)
        Me.chkDllsEfec.Name = "chkDllsEfec"
        Me.chkDllsEfec.Size = New System.Drawing.Size(145, 20)
        Me.chkDllsEfec.TabIndex = 69
        Me.chkDllsEfec.Tag = "153"
        Me.chkDllsEfec.Text = "Dólares en Efectivo"
        '
        'chkTransFondos
        '
        Me.chkTransFondos.Location = New System.Drawing.Point(6, 119)
        Me.chkTransFondos.Name = "chkTransFondos"
        Me.chkTransFondos.Size = New System.Drawing.Size(145, 35)
        Me.chkTransFondos.TabIndex = 68
        Me.chkTransFondos.Tag = "152"
        Me.chkTransFondos.Text = "Transferencia Internacional de Fondos"
        '
        'chkAcumuladoMenS
        '
        Me.chkAcumuladoMenS.Location = New System.Drawing.Point(9, 100)
        Me.chkAcumuladoMenS.Name = "chkAcumuladoMenS"
        Me.chkAcumuladoMenS.Size = New System.Drawing.Size(145, 20)
        Me.chkAcumuladoMenS.TabIndex = 67
        Me.chkAcumuladoMenS.Tag = "151"
        Me.chkAcumuladoMenS.Text = "Acumulado Mensual"
        '
        'ChkRiesgo
        '
        Me.ChkRiesgo.Location = New System.Drawing.Point(10, 45)
        Me.ChkRiesgo.Name = "ChkRiesgo"
        Me.ChkRiesgo.Size = New System.Drawing.Size(145, 30)
        Me.ChkRiesgo.TabIndex = 66
        Me.ChkRiesgo.Tag = "92"
        Me.ChkRiesgo.Text = "Calificación de Riesgo General"
        '
        'ChkListasS
        '
        Me.ChkListasS.Location = New System.Drawing.Point(10, 15)
        Me.ChkListasS.Name = "ChkListasS"
        Me.ChkListasS.Size = New System.Drawing.Size(146, 31)
        Me.ChkListasS.TabIndex = 60
        Me.ChkListasS.Tag = "90"
        Me.ChkListasS.Text = "Verificación Clientes vs Listas"
        '
        'chkPerfilTranServer
        '
        Me.chkPerfilTranServer.Location = New System.Drawing.Point(9, 77)
        Me.chkPerfilTranServer.Name = "chkPerfilTranServer"
        Me.chkPerfilTranServer.Size = New System.Drawing.Size(145, 20)
        Me.chkPerfilTranServer.TabIndex = 63
        Me.chkPerfilTranServer.Tag = "103"
        Me.chkPerfilTranServer.Text = "Perfíl Transaccional"
        '
        'chkConfigCarga
        '
        Me.chkConfigCarga.Location = New System.Drawing.Point(7, 167)
        Me.chkConfigCarga.Name = "chkConfigCarga"
        Me.chkConfigCarga.Size = New System.Drawing.Size(148, 40)
        Me.chkConfigCarga.TabIndex = 61
        Me.chkConfigCarga.Tag = "101"
        Me.chkConfigCarga.Text = "Configuración Proceso Automático de  Carga"
        '
        'gbxAlarmas
        '
        Me.gbxAlarmas.Controls.Add(Me.chkPatDormeria)
        Me.gbxAlarmas.Controls.Add(Me.chkReproceso)
        Me.gbxAlarmas.Controls.Add(Me.ChkInuS)
        Me.gbxAlarmas.Controls.Add(Me.ChkrelevantesS)
        Me.gbxAlarmas.Controls.Add(Me.ChkFraccS)
        Me.gbxAlarmas.Location = New System.Drawing.Point(13, 153)
        Me.gbxAlarmas.Name = "gbxAlarmas"
        Me.gbxAlarmas.Size = New System.Drawing.Size(170, 127)
        Me.gbxAlarmas.TabIndex = 69
        Me.gbxAlarmas.TabStop = False
        Me.gbxAlarmas.Text = "Alarmas y Patrones"
        '
        'chkPatDormeria
        '
        Me.chkPatDormeria.Location = New System.Drawing.Point(6, 80)
        Me.chkPatDormeria.Name = "chkPatDormeria"
        Me.chkPatDormeria.Size = New System.Drawing.Size(145, 20)
        Me.chkPatDormeria.TabIndex = 60
        Me.chkPatDormeria.Tag = "150"
        Me.chkPatDormeria.Text = "Patrones Dormeria"
        '
        'chkReproceso
        '
        Me.chkReproceso.Location = New System.Drawing.Point(6, 101)
        Me.chkReproceso.Name = "chkReproceso"
        Me.chkReproceso.Size = New System.Drawing.Size(145, 20)
        Me.chkReproceso.TabIndex = 59
        Me.chkReproceso.Tag = "89"
        Me.chkReproceso.Text = "Proceso por Ciclo"
        '
        'ChkInuS
        '
        Me.ChkInuS.Location = New System.Drawing.Point(6, 19)
        Me.ChkInuS.Name = "ChkInuS"
        Me.ChkInuS.Size = New System.Drawing.Size(145, 20)
        Me.ChkInuS.TabIndex = 58
        Me.ChkInuS.Tag = "88"
        Me.ChkInuS.Text = "Operaciones Inusuales"
        '
        'ChkrelevantesS
        '
        Me.ChkrelevantesS.Location = New System.Drawing.Point(6, 39)
        Me.ChkrelevantesS.Name = "ChkrelevantesS"
        Me.ChkrelevantesS.Size = New System.Drawing.Size(148, 20)
        Me.ChkrelevantesS.TabIndex = 56
        Me.ChkrelevantesS.Tag = "95"
        Me.ChkrelevantesS.Text = "Operaciones Relevantes"
        '
        'ChkFraccS
        '
        Me.ChkFraccS.Location = New System.Drawing.Point(6, 59)
        Me.ChkFraccS.Name = "ChkFraccS"
        Me.ChkFraccS.Size = New System.Drawing.Size(153, 20)
        Me.ChkFraccS.TabIndex = 57
        Me.ChkFraccS.Tag = "96"
        Me.ChkFraccS.Text = "Inusuales Fraccionadas"
        '
        'gbxContCargas
        '
        Me.gbxContCargas.Controls.Add(Me.chkListas)
        Me.gbxContCargas.Controls.Add(Me.chkTCambio)
        Me.gbxContCargas.Controls.Add(Me.chktran)
        Me.gbxContCargas.Location = New System.Drawing.Point(13, 34)
        Me.gbxContCargas.Name = "gbxContCargas"
        Me.gbxContCargas.Size = New System.Drawing.Size(170, 113)
        Me.gbxContCargas.TabIndex = 68
        Me.gbxContCargas.TabStop = False
        Me.gbxContCargas.Text = " Cargas de Información "
        '
        'chkListas
        '
        Me.chkListas.Location = New System.Drawing.Point(6, 52)
        Me.chkListas.Name = "chkListas"
        Me.chkListas.Size = New System.Drawing.Size(114, 20)
        Me.chkListas.TabIndex = 54
        Me.chkListas.Tag = "100"
        Me.chkListas.Text = "Listas Restringidas"
        '
        'chkTCambio
        '
        Me.chkTCambio.Location = New System.Drawing.Point(6, 80)
        Me.chkTCambio.Name = "chkTCambio"
        Me.chkTCambio.Size = New System.Drawing.Size(122, 20)
        Me.chkTCambio.TabIndex = 55
        Me.chkTCambio.Tag = "85"
        Me.chkTCambio.Text = "Tipos de Cambio"
        Me.chkTCambio.Visible = False
        '
        'chktran
        '
        Me.chktran.Location = New System.Drawing.Point(6, 24)
        Me.chktran.Name = "chktran"
        Me.chktran.Size = New System.Drawing.Size(114, 20)
        Me.chktran.TabIndex = 53
        Me.chktran.Tag = "86"
        Me.chktran.Text = "Transacciones Diarias"
        '
        'KYC
        '
        Me.KYC.Controls.Add(Me.GroupBox4)
        Me.KYC.Location = New System.Drawing.Point(4, 22)
        Me.KYC.Name = "KYC"
        Me.KYC.Size = New System.Drawing.Size(642, 366)
        Me.KYC.TabIndex = 11
        Me.KYC.Text = "KYC"
        Me.KYC.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.chkKYC)
        Me.GroupBox4.Controls.Add(Me.chkCteSinKYC)
        Me.GroupBox4.Controls.Add(Me.chkAlarmaKYC)
        Me.GroupBox4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox4.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(520, 347)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 325)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(460, 13)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Nota: Al desmarcar los Checks agrupadores sus checks agrupados se apagarán"
        '
        'chkKYC
        '
        Me.chkKYC.Location = New System.Drawing.Point(16, -1)
        Me.chkKYC.Name = "chkKYC"
        Me.chkKYC.Size = New System.Drawing.Size(48, 15)
        Me.chkKYC.TabIndex = 20
        Me.chkKYC.Tag = ""
        Me.chkKYC.Text = "KYC"
        '
        'chkCteSinKYC
        '
        Me.chkCteSinKYC.Location = New System.Drawing.Point(12, 36)
        Me.chkCteSinKYC.Name = "chkCteSinKYC"
        Me.chkCteSinKYC.Size = New System.Drawing.Size(136, 20)
        Me.chkCteSinKYC.TabIndex = 21
        Me.chkCteSinKYC.Tag = ""
        Me.chkCteSinKYC.Text = "Clientes sin KYC"
        '
        'chkAlarmaKYC
        '
        Me.chkAlarmaKYC.Location = New System.Drawing.Point(12, 56)
        Me.chkAlarmaKYC.Name = "chkAlarmaKYC"
        Me.chkAlarmaKYC.Size = New System.Drawing.Size(128, 20)
        Me.chkAlarmaKYC.TabIndex = 22
        Me.chkAlarmaKYC.Tag = ""
        Me.chkAlarmaKYC.Text = "Alarmas KYC"
        '
        'KYCControles
        '
        Me.KYCControles.BackColor = System.Drawing.Color.White
        Me.KYCControles.Controls.Add(Me.GroupBox6)
        Me.KYCControles.Location = New System.Drawing.Point(4, 22)
        Me.KYCControles.Name = "KYCControles"
        Me.KYCControles.Size = New System.Drawing.Size(642, 366)
        Me.KYCControles.TabIndex = 13
        Me.KYCControles.Text = "KYC Controles"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkCalifRiesgoABC)
        Me.GroupBox6.Controls.Add(Me.chkCalificacionOC)
        Me.GroupBox6.Controls.Add(Me.chkKYCNuevoCliente)
        Me.GroupBox6.Controls.Add(Me.chkKYCEditReg)
        Me.GroupBox6.Controls.Add(Me.pnlPermisosKYCEstatus)
        Me.GroupBox6.Controls.Add(Me.chkKYCEstatus)
        Me.GroupBox6.Controls.Add(Me.btnBorraUno)
        Me.GroupBox6.Controls.Add(Me.btnPasaUno)
        Me.GroupBox6.Controls.Add(Me.btnPasaTodos)
        Me.GroupBox6.Controls.Add(Me.btnBorraTodos)
        Me.GroupBox6.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(614, 338)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = False
        '
        'chkCalifRiesgoABC
        '
        Me.chkCalifRiesgoABC.AutoSize = True
        Me.chkCalifRiesgoABC.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkCalifRiesgoABC.Location = New System.Drawing.Point(161, 270)
        Me.chkCalifRiesgoABC.Name = "chkCalifRiesgoABC"
        Me.chkCalifRiesgoABC.Size = New System.Drawing.Size(130, 17)
        Me.chkCalifRiesgoABC.TabIndex = 66
        Me.chkCalifRiesgoABC.Tag = "181"
        Me.chkCalifRiesgoABC.Text = "Evaluación de Riesgo"
        Me.chkCalifRiesgoABC.UseVisualStyleBackColor = True
        '
        'chkCalificacionOC
        '
        Me.chkCalificacionOC.AutoSize = True
        Me.chkCalificacionOC.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkCalificacionOC.Location = New System.Drawing.Point(6, 314)
        Me.chkCalificacionOC.Name = "chkCalificacionOC"
        Me.chkCalificacionOC.Size = New System.Drawing.Size(137, 17)
        Me.chkCalificacionOC.TabIndex = 65
        Me.chkCalificacionOC.Tag = "164"
        Me.chkCalificacionOC.Text = "Calificación Riesgo O.C"
        Me.chkCalificacionOC.UseVisualStyleBackColor = True
        '
        'chkKYCNuevoCliente
        '
        Me.chkKYCNuevoCliente.AutoSize = True
        Me.chkKYCNuevoCliente.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkKYCNuevoCliente.Location = New System.Drawing.Point(6, 291)
        Me.chkKYCNuevoCliente.Name = "chkKYCNuevoCliente"
        Me.chkKYCNuevoCliente.Size = New System.Drawing.Size(131, 17)
        Me.chkKYCNuevoCliente.TabIndex = 64
        Me.chkKYCNuevoCliente.Tag = "163"
        Me.chkKYCNuevoCliente.Text = "Permite Nuevo Cliente"
        Me.chkKYCNuevoCliente.UseVisualStyleBackColor = True
        '
        'chkKYCEditReg
        '
        Me.chkKYCEditReg.AutoSize = True
        Me.chkKYCEditReg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkKYCEditReg.Location = New System.Drawing.Point(6, 270)
        Me.chkKYCEditReg.Name = "chkKYCEditReg"
        Me.chkKYCEditReg.Size = New System.Drawing.Size(115, 17)
        Me.chkKYCEditReg.TabIndex = 63
        Me.chkKYCEditReg.Text = "Permite Editar KYC"
        Me.chkKYCEditReg.UseVisualStyleBackColor = True
        '
        'pnlPermisosKYCEstatus
        '
        Me.pnlPermisosKYCEstatus.Controls.Add(Me.btnQuitar2)
        Me.pnlPermisosKYCEstatus.Controls.Add(Me.btnQuitar1)
        Me.pnlPermisosKYCEstatus.Controls.Add(Me.btnAdd2)
        Me.pnlPermisosKYCEstatus.Controls.Add(Me.btnAdd1)
        Me.pnlPermisosKYCEstatus.Controls.Add(Me.cmbKYCESTATUS2)
        Me.pnlPermisosKYCEstatus.Controls.Add(Me.cmbKYCESTATUS1)
        Me.pnlPermisosKYCEstatus.Controls.Add(Me.Label9)
        Me.pnlPermisosKYCEstatus.Controls.Add(Me.lstAutorizados)
        Me.pnlPermisosKYCEstatus.Controls.Add(Me.Label10)
        Me.pnlPermisosKYCEstatus.Controls.Add(Me.lstDisponibles)
        Me.pnlPermisosKYCEstatus.Location = New System.Drawing.Point(58, 45)
        Me.pnlPermisosKYCEstatus.Name = "pnlPermisosKYCEstatus"
        Me.pnlPermisosKYCEstatus.Size = New System.Drawing.Size(506, 220)
        Me.pnlPermisosKYCEstatus.TabIndex = 59
        '
        'btnQuitar2
        '
        Me.btnQuitar2.Location = New System.Drawing.Point(416, 64)
        Me.btnQuitar2.Name = "btnQuitar2"
        Me.btnQuitar2.Size = New System.Drawing.Size(75, 23)
        Me.btnQuitar2.TabIndex = 67
        Me.btnQuitar2.Text = "Eliminar"
        Me.btnQuitar2.UseVisualStyleBackColor = True
        '
        'btnQuitar1
        '
        Me.btnQuitar1.Location = New System.Drawing.Point(165, 65)
        Me.btnQuitar1.Name = "btnQuitar1"
        Me.btnQuitar1.Size = New System.Drawing.Size(75, 23)
        Me.btnQuitar1.TabIndex = 66
        Me.btnQuitar1.Text = "Eliminar"
        Me.btnQuitar1.UseVisualStyleBackColor = True
        '
        'btnAdd2
        '
        Me.btnAdd2.Location = New System.Drawing.Point(256, 65)
        Me.btnAdd2.Name = "btnAdd2"
        Me.btnAdd2.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd2.TabIndex = 65
        Me.btnAdd2.Text = "Agregar"
        Me.btnAdd2.UseVisualStyleBackColor = True
        '
        'btnAdd1
        '
        Me.btnAdd1.Location = New System.Drawing.Point(10, 64)
        Me.btnAdd1.Name = "btnAdd1"
        Me.btnAdd1.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd1.TabIndex = 64
        Me.btnAdd1.Text = "Agregar"
        Me.btnAdd1.UseVisualStyleBackColor = True
        '
        'cmbKYCESTATUS2
        '
        Me.cmbKYCESTATUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKYCESTATUS2.FormattingEnabled = True
        Me.cmbKYCESTATUS2.Location = New System.Drawing.Point(256, 38)
        Me.cmbKYCESTATUS2.Name = "cmbKYCESTATUS2"
        Me.cmbKYCESTATUS2.Size = New System.Drawing.Size(229, 21)
        Me.cmbKYCESTATUS2.TabIndex = 63
        '
        'cmbKYCESTATUS1
        '
        Me.cmbKYCESTATUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKYCESTATUS1.FormattingEnabled = True
        Me.cmbKYCESTATUS1.Location = New System.Drawing.Point(10, 38)
        Me.cmbKYCESTATUS1.Name = "cmbKYCESTATUS1"
        Me.cmbKYCESTATUS1.Size = New System.Drawing.Size(229, 21)
        Me.cmbKYCESTATUS1.TabIndex = 62
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(7, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 13)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "Estatus Disponibles"
        '
        'lstAutorizados
        '
        Me.lstAutorizados.FormattingEnabled = True
        Me.lstAutorizados.Location = New System.Drawing.Point(256, 99)
        Me.lstAutorizados.Name = "lstAutorizados"
        Me.lstAutorizados.Size = New System.Drawing.Size(240, 108)
        Me.lstAutorizados.TabIndex = 57
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(253, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(170, 13)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "Estatus Autorizados para Modificar"
        '
        'lstDisponibles
        '
        Me.lstDisponibles.FormattingEnabled = True
        Me.lstDisponibles.Location = New System.Drawing.Point(10, 98)
        Me.lstDisponibles.Name = "lstDisponibles"
        Me.lstDisponibles.Size = New System.Drawing.Size(240, 108)
        Me.lstDisponibles.TabIndex = 55
        '
        'chkKYCEstatus
        '
        Me.chkKYCEstatus.BackColor = System.Drawing.Color.White
        Me.chkKYCEstatus.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkKYCEstatus.Location = New System.Drawing.Point(6, 19)
        Me.chkKYCEstatus.Name = "chkKYCEstatus"
        Me.chkKYCEstatus.Size = New System.Drawing.Size(90, 20)
        Me.chkKYCEstatus.TabIndex = 20
        Me.chkKYCEstatus.Tag = "109"
        Me.chkKYCEstatus.Text = "KYC Estatus"
        Me.chkKYCEstatus.UseVisualStyleBackColor = False
        '
        'btnBorraUno
        '
        Me.btnBorraUno.Location = New System.Drawing.Point(474, 185)
        Me.btnBorraUno.Name = "btnBorraUno"
        Me.btnBorraUno.Size = New System.Drawing.Size(75, 23)
        Me.btnBorraUno.TabIndex = 61
        Me.btnBorraUno.Text = "<"
        Me.btnBorraUno.UseVisualStyleBackColor = True
        Me.btnBorraUno.Visible = False
        '
        'btnPasaUno
        '
        Me.btnPasaUno.Location = New System.Drawing.Point(474, 156)
        Me.btnPasaUno.Name = "btnPasaUno"
        Me.btnPasaUno.Size = New System.Drawing.Size(75, 23)
        Me.btnPasaUno.TabIndex = 60
        Me.btnPasaUno.Text = ">"
        Me.btnPasaUno.UseVisualStyleBackColor = True
        Me.btnPasaUno.Visible = False
        '
        'btnPasaTodos
        '
        Me.btnPasaTodos.Location = New System.Drawing.Point(474, 127)
        Me.btnPasaTodos.Name = "btnPasaTodos"
        Me.btnPasaTodos.Size = New System.Drawing.Size(75, 23)
        Me.btnPasaTodos.TabIndex = 58
        Me.btnPasaTodos.Text = ">>"
        Me.btnPasaTodos.UseVisualStyleBackColor = True
        Me.btnPasaTodos.Visible = False
        '
        'btnBorraTodos
        '
        Me.btnBorraTodos.Location = New System.Drawing.Point(474, 213)
        Me.btnBorraTodos.Name = "btnBorraTodos"
        Me.btnBorraTodos.Size = New System.Drawing.Size(75, 23)
        Me.btnBorraTodos.TabIndex = 59
        Me.btnBorraTodos.Text = "<<"
        Me.btnBorraTodos.UseVisualStyleBackColor = True
        Me.btnBorraTodos.Visible = False
        '
        'SIARA
        '
        Me.SIARA.Controls.Add(Me.GroupBox12)
        Me.SIARA.Location = New System.Drawing.Point(4, 22)
        Me.SIARA.Name = "SIARA"
        Me.SIARA.Size = New System.Drawing.Size(642, 366)
        Me.SIARA.TabIndex = 15
        Me.SIARA.Text = "Contestador de Oficios"
        Me.SIARA.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.chkImportarXML)
        Me.GroupBox12.Controls.Add(Me.chkbusquedaconclt)
        Me.GroupBox12.Controls.Add(Me.chkGenResp)
        Me.GroupBox12.Controls.Add(Me.chkCapturaManual)
        Me.GroupBox12.Controls.Add(Me.chkLogCarga)
        Me.GroupBox12.Controls.Add(Me.chkLogOperResp)
        Me.GroupBox12.Location = New System.Drawing.Point(21, 22)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(600, 323)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        '
        'chkImportarXML
        '
        Me.chkImportarXML.AutoSize = True
        Me.chkImportarXML.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkImportarXML.Location = New System.Drawing.Point(74, 97)
        Me.chkImportarXML.Name = "chkImportarXML"
        Me.chkImportarXML.Size = New System.Drawing.Size(89, 17)
        Me.chkImportarXML.TabIndex = 7
        Me.chkImportarXML.Tag = "142"
        Me.chkImportarXML.Text = "Importar XML"
        Me.chkImportarXML.UseVisualStyleBackColor = True
        '
        'chkbusquedaconclt
        '
        Me.chkbusquedaconclt.AutoSize = True
        Me.chkbusquedaconclt.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkbusquedaconclt.Location = New System.Drawing.Point(313, 97)
        Me.chkbusquedaconclt.Name = "chkbusquedaconclt"
        Me.chkbusquedaconclt.Size = New System.Drawing.Size(216, 17)
        Me.chkbusquedaconclt.TabIndex = 10
        Me.chkbusquedaconclt.Tag = "146"
        Me.chkbusquedaconclt.Text = " Búsqueda de Coincidencias en Clientes"
        Me.chkbusquedaconclt.UseVisualStyleBackColor = True
        '
        'chkGenResp
        '
        Me.chkGenResp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkGenResp.Location = New System.Drawing.Point(313, 202)
        Me.chkGenResp.Name = "chkGenResp"
        Me.chkGenResp.Size = New System.Drawing.Size(158, 24)
        Me.chkGenResp.TabIndex = 12
        Me.chkGenResp.Tag = "149"
        Me.chkGenResp.Text = "Generar Respuesta"
        '
        'chkCapturaManual
        '
        Me.chkCapturaManual.AutoSize = True
        Me.chkCapturaManual.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkCapturaManual.Location = New System.Drawing.Point(74, 206)
        Me.chkCapturaManual.Name = "chkCapturaManual"
        Me.chkCapturaManual.Size = New System.Drawing.Size(101, 17)
        Me.chkCapturaManual.TabIndex = 9
        Me.chkCapturaManual.Tag = "145"
        Me.chkCapturaManual.Text = "Captura Manual"
        Me.chkCapturaManual.UseVisualStyleBackColor = True
        '
        'chkLogCarga
        '
        Me.chkLogCarga.AutoSize = True
        Me.chkLogCarga.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkLogCarga.Location = New System.Drawing.Point(74, 154)
        Me.chkLogCarga.Name = "chkLogCarga"
        Me.chkLogCarga.Size = New System.Drawing.Size(90, 17)
        Me.chkLogCarga.TabIndex = 8
        Me.chkLogCarga.Tag = "144"
        Me.chkLogCarga.Text = "Log de Carga"
        Me.chkLogCarga.UseVisualStyleBackColor = True
        '
        'chkLogOperResp
        '
        Me.chkLogOperResp.AutoSize = True
        Me.chkLogOperResp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkLogOperResp.Location = New System.Drawing.Point(313, 154)
        Me.chkLogOperResp.Name = "chkLogOperResp"
        Me.chkLogOperResp.Size = New System.Drawing.Size(165, 17)
        Me.chkLogOperResp.TabIndex = 11
        Me.chkLogOperResp.Tag = "147"
        Me.chkLogOperResp.Text = "Log de Operación Respuesta"
        Me.chkLogOperResp.UseVisualStyleBackColor = True
        '
        'tlbPermiso
        '
        Me.tlbPermiso.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnGuardar, Me.btnSalir})
        Me.tlbPermiso.ButtonSize = New System.Drawing.Size(75, 40)
        Me.tlbPermiso.DropDownArrows = True
        Me.tlbPermiso.ImageList = Me.ImageList1
        Me.tlbPermiso.Location = New System.Drawing.Point(0, 0)
        Me.tlbPermiso.Name = "tlbPermiso"
        Me.tlbPermiso.ShowToolTips = True
        Me.tlbPermiso.Size = New System.Drawing.Size(676, 42)
        Me.tlbPermiso.TabIndex = 2
        Me.tlbPermiso.Visible = False
        '
        'btnGuardar
        '
        Me.btnGuardar.ImageIndex = 7
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Text = "Guardar"
        '
        'btnSalir
        '
        Me.btnSalir.ImageIndex = 4
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Text = "Salir"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Turquoise
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        '
        'lblIdPerfil
        '
        Me.lblIdPerfil.ForeColor = System.Drawing.SystemColors.Control
        Me.lblIdPerfil.Location = New System.Drawing.Point(16, 56)
        Me.lblIdPerfil.Name = "lblIdPerfil"
        Me.lblIdPerfil.Size = New System.Drawing.Size(40, 23)
        Me.lblIdPerfil.TabIndex = 3
        Me.lblIdPerfil.Text = "Label1"
        Me.lblIdPerfil.Visible = False
        '
        'BntSalie
        '
        Me.BntSalie.BackColor = System.Drawing.Color.Ivory
        Me.BntSalie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BntSalie.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BntSalie.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BntSalie.Image = CType(resources.GetObject("BntSalie.Image"), System.Drawing.Image)
        Me.BntSalie.Location = New System.Drawing.Point(568, 542)
        Me.BntSalie.Name = "BntSalie"
        Me.BntSalie.Size = New System.Drawing.Size(106, 33)
        Me.BntSalie.TabIndex = 102
        Me.BntSalie.Text = "Cerrar"
        Me.BntSalie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BntSalie.UseVisualStyleBackColor = True
        '
        'BtnAlta
        '
        Me.BtnAlta.BackColor = System.Drawing.Color.Ivory
        Me.BtnAlta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAlta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAlta.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BtnAlta.Image = CType(resources.GetObject("BtnAlta.Image"), System.Drawing.Image)
        Me.BtnAlta.Location = New System.Drawing.Point(12, 542)
        Me.BtnAlta.Name = "BtnAlta"
        Me.BtnAlta.Size = New System.Drawing.Size(106, 33)
        Me.BtnAlta.TabIndex = 101
        Me.BtnAlta.Text = "Guardar"
        Me.BtnAlta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAlta.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(170, 65)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 103
        Me.PictureBox1.TabStop = False
        '
        'BtnImprimir
        '
        Me.BtnImprimir.BackColor = System.Drawing.Color.Ivory
        Me.BtnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnImprimir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImprimir.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BtnImprimir.Image = CType(resources.GetObject("BtnImprimir.Image"), System.Drawing.Image)
        Me.BtnImprimir.Location = New System.Drawing.Point(568, 71)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(106, 33)
        Me.BtnImprimir.TabIndex = 109
        Me.BtnImprimir.Text = "Exportar"
        Me.BtnImprimir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnImprimir.UseVisualStyleBackColor = True
        '
        'Permiso
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(676, 587)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.BntSalie)
        Me.Controls.Add(Me.BtnAlta)
        Me.Controls.Add(Me.lblIdPerfil)
        Me.Controls.Add(Me.tlbPermiso)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Permiso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Permisos"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.Modulos.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Reportes.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.Actualizadores.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.Catalogos.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.seguridad.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.ListaRestringuida.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.tabProcesoHit.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TABServer.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gbxLogs.ResumeLayout(False)
        Me.gbxProcs.ResumeLayout(False)
        Me.gbxProcs.PerformLayout()
        Me.gbxAlarmas.ResumeLayout(False)
        Me.gbxContCargas.ResumeLayout(False)
        Me.KYC.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.KYCControles.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.pnlPermisosKYCEstatus.ResumeLayout(False)
        Me.pnlPermisosKYCEstatus.PerformLayout()
        Me.SIARA.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
