Partial Class FrmAvisos
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CmbOrg = New System.Windows.Forms.ComboBox()
        Me.BtnEliminar = New System.Windows.Forms.Button()
        Me.BtnGuardar = New System.Windows.Forms.Button()
        Me.BtnGenerar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbInst = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DtpFechaConvenio = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbVigencia = New System.Windows.Forms.ComboBox()
        Me.TxtObjeto = New System.Windows.Forms.TextBox()
        Me.GbFechas = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DtpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DtpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GbP = New System.Windows.Forms.GroupBox()
        Me.TxtCurp = New System.Windows.Forms.MaskedTextBox()
        Me.TxtRFC = New System.Windows.Forms.MaskedTextBox()
        Me.CmdQuitar = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DgvPersonas = New System.Windows.Forms.DataGridView()
        Me.nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.appat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.apmat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rfc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.curp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtApMat = New System.Windows.Forms.TextBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.CmdAgregar = New System.Windows.Forms.Button()
        Me.TxtApPat = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GbPE = New System.Windows.Forms.GroupBox()
        Me.CmdQuitarE = New System.Windows.Forms.Button()
        Me.TxtCargo = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dgvPersonasE = New System.Windows.Forms.DataGridView()
        Me.nombree = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.appate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.apmate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cargoe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtApMatE = New System.Windows.Forms.TextBox()
        Me.TxtNombreE = New System.Windows.Forms.TextBox()
        Me.CmdAgregarE = New System.Windows.Forms.Button()
        Me.TxtApPatE = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GbTD = New System.Windows.Forms.GroupBox()
        Me.RDBSeparado = New System.Windows.Forms.RadioButton()
        Me.RDBUnificado = New System.Windows.Forms.RadioButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtCiudadU = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtColoniaU = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.GRPDomicilioUnificado = New System.Windows.Forms.GroupBox()
        Me.TxtCPU = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtDomicilioU = New System.Windows.Forms.TextBox()
        Me.CmbPaisU = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GRPDomicilioSeparado = New System.Windows.Forms.GroupBox()
        Me.TxtNumIntS = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtNumExtS = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TxtCalleS = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtCPS = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.CmbPaisS = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TxtCiudadS = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtColoniaS = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtEstadoS = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtNombreEFE = New System.Windows.Forms.TextBox()
        Me.ChkHistoria = New System.Windows.Forms.CheckBox()
        Me.BtnNuevo = New System.Windows.Forms.Button()
        Me.OFDRutas = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DgvAvisos = New System.Windows.Forms.DataGridView()
        Me.BtnEnviado = New System.Windows.Forms.Button()
        Me.GbFechas.SuspendLayout()
        Me.GbP.SuspendLayout()
        CType(Me.DgvPersonas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbPE.SuspendLayout()
        CType(Me.dgvPersonasE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbTD.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GRPDomicilioUnificado.SuspendLayout()
        Me.GRPDomicilioSeparado.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvAvisos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmbOrg
        '
        Me.CmbOrg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOrg.FormattingEnabled = True
        Me.CmbOrg.Location = New System.Drawing.Point(12, 25)
        Me.CmbOrg.Name = "CmbOrg"
        Me.CmbOrg.Size = New System.Drawing.Size(208, 21)
        Me.CmbOrg.TabIndex = 1
        '
        'BtnEliminar
        '
        Me.BtnEliminar.Location = New System.Drawing.Point(113, 414)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(94, 24)
        Me.BtnEliminar.TabIndex = 41
        Me.BtnEliminar.Text = "Eliminar"
        Me.BtnEliminar.UseVisualStyleBackColor = True
        '
        'BtnGuardar
        '
        Me.BtnGuardar.Location = New System.Drawing.Point(13, 414)
        Me.BtnGuardar.Name = "BtnGuardar"
        Me.BtnGuardar.Size = New System.Drawing.Size(94, 24)
        Me.BtnGuardar.TabIndex = 40
        Me.BtnGuardar.Text = "Guardar"
        Me.BtnGuardar.UseVisualStyleBackColor = True
        '
        'BtnGenerar
        '
        Me.BtnGenerar.Location = New System.Drawing.Point(748, 569)
        Me.BtnGenerar.Name = "BtnGenerar"
        Me.BtnGenerar.Size = New System.Drawing.Size(94, 24)
        Me.BtnGenerar.TabIndex = 45
        Me.BtnGenerar.Text = "Generar Archivo"
        Me.BtnGenerar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(10, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Clave Organismo Regulador"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(223, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Clave Institución de Crédito"
        '
        'CmbInst
        '
        Me.CmbInst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbInst.FormattingEnabled = True
        Me.CmbInst.Location = New System.Drawing.Point(226, 25)
        Me.CmbInst.Name = "CmbInst"
        Me.CmbInst.Size = New System.Drawing.Size(206, 21)
        Me.CmbInst.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(435, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Fecha Firma del Convenio"
        '
        'DtpFechaConvenio
        '
        Me.DtpFechaConvenio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFechaConvenio.Location = New System.Drawing.Point(438, 25)
        Me.DtpFechaConvenio.Name = "DtpFechaConvenio"
        Me.DtpFechaConvenio.Size = New System.Drawing.Size(116, 20)
        Me.DtpFechaConvenio.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(571, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Vigencia"
        '
        'CmbVigencia
        '
        Me.CmbVigencia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbVigencia.FormattingEnabled = True
        Me.CmbVigencia.Location = New System.Drawing.Point(574, 25)
        Me.CmbVigencia.Name = "CmbVigencia"
        Me.CmbVigencia.Size = New System.Drawing.Size(113, 21)
        Me.CmbVigencia.TabIndex = 4
        '
        'TxtObjeto
        '
        Me.TxtObjeto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtObjeto.Location = New System.Drawing.Point(12, 75)
        Me.TxtObjeto.MaxLength = 300
        Me.TxtObjeto.Multiline = True
        Me.TxtObjeto.Name = "TxtObjeto"
        Me.TxtObjeto.Size = New System.Drawing.Size(470, 30)
        Me.TxtObjeto.TabIndex = 7
        '
        'GbFechas
        '
        Me.GbFechas.Controls.Add(Me.Label13)
        Me.GbFechas.Controls.Add(Me.DtpFechaFin)
        Me.GbFechas.Controls.Add(Me.Label12)
        Me.GbFechas.Controls.Add(Me.DtpFechaIni)
        Me.GbFechas.Location = New System.Drawing.Point(693, 9)
        Me.GbFechas.Name = "GbFechas"
        Me.GbFechas.Size = New System.Drawing.Size(229, 55)
        Me.GbFechas.TabIndex = 29
        Me.GbFechas.TabStop = False
        Me.GbFechas.Text = "Fechas Vigencia del Convenio"
        Me.GbFechas.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(110, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Fin"
        '
        'DtpFechaFin
        '
        Me.DtpFechaFin.CustomFormat = "dd/MM/yyyy"
        Me.DtpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFechaFin.Location = New System.Drawing.Point(113, 30)
        Me.DtpFechaFin.Name = "DtpFechaFin"
        Me.DtpFechaFin.Size = New System.Drawing.Size(90, 20)
        Me.DtpFechaFin.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(5, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Inicio"
        '
        'DtpFechaIni
        '
        Me.DtpFechaIni.CustomFormat = "dd/MM/yyyy"
        Me.DtpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFechaIni.Location = New System.Drawing.Point(8, 30)
        Me.DtpFechaIni.Name = "DtpFechaIni"
        Me.DtpFechaIni.Size = New System.Drawing.Size(90, 20)
        Me.DtpFechaIni.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(12, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Objeto del Convenio"
        '
        'GbP
        '
        Me.GbP.Controls.Add(Me.TxtCurp)
        Me.GbP.Controls.Add(Me.TxtRFC)
        Me.GbP.Controls.Add(Me.CmdQuitar)
        Me.GbP.Controls.Add(Me.Label10)
        Me.GbP.Controls.Add(Me.Label6)
        Me.GbP.Controls.Add(Me.DgvPersonas)
        Me.GbP.Controls.Add(Me.TxtApMat)
        Me.GbP.Controls.Add(Me.TxtNombre)
        Me.GbP.Controls.Add(Me.CmdAgregar)
        Me.GbP.Controls.Add(Me.TxtApPat)
        Me.GbP.Controls.Add(Me.Label9)
        Me.GbP.Controls.Add(Me.Label7)
        Me.GbP.Controls.Add(Me.Label8)
        Me.GbP.Location = New System.Drawing.Point(13, 111)
        Me.GbP.Name = "GbP"
        Me.GbP.Size = New System.Drawing.Size(470, 144)
        Me.GbP.TabIndex = 30
        Me.GbP.TabStop = False
        Me.GbP.Text = "Personas Autorizadas  para Realizar Intercambio de Información (Banco Ejemplo)"
        '
        'TxtCurp
        '
        Me.TxtCurp.HidePromptOnLeave = True
        Me.TxtCurp.Location = New System.Drawing.Point(141, 112)
        Me.TxtCurp.Mask = ">LLLL000000LLLLLL00"
        Me.TxtCurp.Name = "TxtCurp"
        Me.TxtCurp.ResetOnSpace = False
        Me.TxtCurp.Size = New System.Drawing.Size(113, 20)
        Me.TxtCurp.TabIndex = 12
        '
        'TxtRFC
        '
        Me.TxtRFC.HidePromptOnLeave = True
        Me.TxtRFC.Location = New System.Drawing.Point(141, 89)
        Me.TxtRFC.Mask = ">LLLL000000AAA"
        Me.TxtRFC.Name = "TxtRFC"
        Me.TxtRFC.ResetOnSpace = False
        Me.TxtRFC.Size = New System.Drawing.Size(100, 20)
        Me.TxtRFC.TabIndex = 11
        '
        'CmdQuitar
        '
        Me.CmdQuitar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdQuitar.Location = New System.Drawing.Point(243, 85)
        Me.CmdQuitar.Name = "CmdQuitar"
        Me.CmdQuitar.Size = New System.Drawing.Size(24, 27)
        Me.CmdQuitar.TabIndex = 14
        Me.CmdQuitar.Text = "x"
        Me.CmdQuitar.UseVisualStyleBackColor = True
        Me.CmdQuitar.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(9, 115)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(132, 13)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "CURP Persona Autorizada"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(9, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(123, 13)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "RFC Persona Autorizada"
        '
        'DgvPersonas
        '
        Me.DgvPersonas.AllowUserToAddRows = False
        Me.DgvPersonas.AllowUserToDeleteRows = False
        Me.DgvPersonas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPersonas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombre, Me.appat, Me.apmat, Me.rfc, Me.curp})
        Me.DgvPersonas.Location = New System.Drawing.Point(273, 14)
        Me.DgvPersonas.Name = "DgvPersonas"
        Me.DgvPersonas.ReadOnly = True
        Me.DgvPersonas.RowHeadersVisible = False
        Me.DgvPersonas.RowTemplate.Height = 18
        Me.DgvPersonas.Size = New System.Drawing.Size(183, 118)
        Me.DgvPersonas.TabIndex = 15
        '
        'nombre
        '
        Me.nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.nombre.HeaderText = "Nombre"
        Me.nombre.Name = "nombre"
        Me.nombre.ReadOnly = True
        Me.nombre.Width = 69
        '
        'appat
        '
        Me.appat.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.appat.HeaderText = "Ap. Paterno"
        Me.appat.Name = "appat"
        Me.appat.ReadOnly = True
        Me.appat.Width = 88
        '
        'apmat
        '
        Me.apmat.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.apmat.HeaderText = "Ap. Materno"
        Me.apmat.Name = "apmat"
        Me.apmat.ReadOnly = True
        Me.apmat.Width = 90
        '
        'rfc
        '
        Me.rfc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.rfc.HeaderText = "RFC"
        Me.rfc.Name = "rfc"
        Me.rfc.ReadOnly = True
        Me.rfc.Width = 53
        '
        'curp
        '
        Me.curp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.curp.HeaderText = "CURP"
        Me.curp.Name = "curp"
        Me.curp.ReadOnly = True
        Me.curp.Width = 62
        '
        'TxtApMat
        '
        Me.TxtApMat.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtApMat.Location = New System.Drawing.Point(73, 63)
        Me.TxtApMat.MaxLength = 60
        Me.TxtApMat.Name = "TxtApMat"
        Me.TxtApMat.Size = New System.Drawing.Size(152, 20)
        Me.TxtApMat.TabIndex = 10
        '
        'TxtNombre
        '
        Me.TxtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNombre.Location = New System.Drawing.Point(73, 14)
        Me.TxtNombre.MaxLength = 60
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(152, 20)
        Me.TxtNombre.TabIndex = 8
        '
        'CmdAgregar
        '
        Me.CmdAgregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAgregar.Location = New System.Drawing.Point(243, 52)
        Me.CmdAgregar.Name = "CmdAgregar"
        Me.CmdAgregar.Size = New System.Drawing.Size(24, 27)
        Me.CmdAgregar.TabIndex = 13
        Me.CmdAgregar.Text = ">"
        Me.CmdAgregar.UseVisualStyleBackColor = True
        '
        'TxtApPat
        '
        Me.TxtApPat.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtApPat.Location = New System.Drawing.Point(74, 38)
        Me.TxtApPat.MaxLength = 60
        Me.TxtApPat.Name = "TxtApPat"
        Me.TxtApPat.Size = New System.Drawing.Size(151, 20)
        Me.TxtApPat.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(9, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Ap. Materno"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(9, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Ap. Paterno"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(9, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Nombre"
        '
        'GbPE
        '
        Me.GbPE.Controls.Add(Me.CmdQuitarE)
        Me.GbPE.Controls.Add(Me.TxtCargo)
        Me.GbPE.Controls.Add(Me.Label17)
        Me.GbPE.Controls.Add(Me.dgvPersonasE)
        Me.GbPE.Controls.Add(Me.TxtApMatE)
        Me.GbPE.Controls.Add(Me.TxtNombreE)
        Me.GbPE.Controls.Add(Me.CmdAgregarE)
        Me.GbPE.Controls.Add(Me.TxtApPatE)
        Me.GbPE.Controls.Add(Me.Label14)
        Me.GbPE.Controls.Add(Me.Label15)
        Me.GbPE.Controls.Add(Me.Label16)
        Me.GbPE.Location = New System.Drawing.Point(486, 112)
        Me.GbPE.Name = "GbPE"
        Me.GbPE.Size = New System.Drawing.Size(433, 143)
        Me.GbPE.TabIndex = 34
        Me.GbPE.TabStop = False
        Me.GbPE.Text = "Personas Autorizadas  para Realizar Intercambio de Información (Entidad Extranjera" &
    ")"
        '
        'CmdQuitarE
        '
        Me.CmdQuitarE.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdQuitarE.Location = New System.Drawing.Point(196, 100)
        Me.CmdQuitarE.Name = "CmdQuitarE"
        Me.CmdQuitarE.Size = New System.Drawing.Size(24, 27)
        Me.CmdQuitarE.TabIndex = 22
        Me.CmdQuitarE.Text = "x"
        Me.CmdQuitarE.UseVisualStyleBackColor = True
        Me.CmdQuitarE.Visible = False
        '
        'TxtCargo
        '
        Me.TxtCargo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCargo.Location = New System.Drawing.Point(74, 86)
        Me.TxtCargo.MaxLength = 60
        Me.TxtCargo.Name = "TxtCargo"
        Me.TxtCargo.Size = New System.Drawing.Size(111, 20)
        Me.TxtCargo.TabIndex = 20
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(33, 89)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 42
        Me.Label17.Text = "Cargo"
        '
        'dgvPersonasE
        '
        Me.dgvPersonasE.AllowUserToAddRows = False
        Me.dgvPersonasE.AllowUserToDeleteRows = False
        Me.dgvPersonasE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPersonasE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombree, Me.appate, Me.apmate, Me.cargoe})
        Me.dgvPersonasE.Location = New System.Drawing.Point(226, 14)
        Me.dgvPersonasE.Name = "dgvPersonasE"
        Me.dgvPersonasE.ReadOnly = True
        Me.dgvPersonasE.RowHeadersVisible = False
        Me.dgvPersonasE.RowTemplate.Height = 18
        Me.dgvPersonasE.Size = New System.Drawing.Size(201, 122)
        Me.dgvPersonasE.TabIndex = 23
        '
        'nombree
        '
        Me.nombree.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.nombree.HeaderText = "Nombre"
        Me.nombree.Name = "nombree"
        Me.nombree.ReadOnly = True
        Me.nombree.Width = 69
        '
        'appate
        '
        Me.appate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.appate.HeaderText = "Ap. Paterno"
        Me.appate.Name = "appate"
        Me.appate.ReadOnly = True
        Me.appate.Width = 88
        '
        'apmate
        '
        Me.apmate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.apmate.HeaderText = "Ap. Materno"
        Me.apmate.Name = "apmate"
        Me.apmate.ReadOnly = True
        Me.apmate.Width = 90
        '
        'cargoe
        '
        Me.cargoe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.cargoe.HeaderText = "Cargo"
        Me.cargoe.Name = "cargoe"
        Me.cargoe.ReadOnly = True
        Me.cargoe.Width = 60
        '
        'TxtApMatE
        '
        Me.TxtApMatE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtApMatE.Location = New System.Drawing.Point(73, 63)
        Me.TxtApMatE.MaxLength = 60
        Me.TxtApMatE.Name = "TxtApMatE"
        Me.TxtApMatE.Size = New System.Drawing.Size(111, 20)
        Me.TxtApMatE.TabIndex = 19
        '
        'TxtNombreE
        '
        Me.TxtNombreE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNombreE.Location = New System.Drawing.Point(73, 14)
        Me.TxtNombreE.MaxLength = 60
        Me.TxtNombreE.Name = "TxtNombreE"
        Me.TxtNombreE.Size = New System.Drawing.Size(111, 20)
        Me.TxtNombreE.TabIndex = 17
        '
        'CmdAgregarE
        '
        Me.CmdAgregarE.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAgregarE.Location = New System.Drawing.Point(196, 59)
        Me.CmdAgregarE.Name = "CmdAgregarE"
        Me.CmdAgregarE.Size = New System.Drawing.Size(24, 27)
        Me.CmdAgregarE.TabIndex = 21
        Me.CmdAgregarE.Text = ">"
        Me.CmdAgregarE.UseVisualStyleBackColor = True
        '
        'TxtApPatE
        '
        Me.TxtApPatE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtApPatE.Location = New System.Drawing.Point(74, 38)
        Me.TxtApPatE.MaxLength = 60
        Me.TxtApPatE.Name = "TxtApPatE"
        Me.TxtApPatE.Size = New System.Drawing.Size(110, 20)
        Me.TxtApPatE.TabIndex = 18
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(9, 66)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Ap. Materno"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label15.Location = New System.Drawing.Point(9, 41)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(63, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Ap. Paterno"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(9, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 13)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Nombre"
        '
        'GbTD
        '
        Me.GbTD.Controls.Add(Me.RDBSeparado)
        Me.GbTD.Controls.Add(Me.RDBUnificado)
        Me.GbTD.Location = New System.Drawing.Point(12, 261)
        Me.GbTD.Name = "GbTD"
        Me.GbTD.Size = New System.Drawing.Size(271, 39)
        Me.GbTD.TabIndex = 44
        Me.GbTD.TabStop = False
        Me.GbTD.Text = "Tipo de Domicilio Entidad Extranjera"
        '
        'RDBSeparado
        '
        Me.RDBSeparado.AutoSize = True
        Me.RDBSeparado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.RDBSeparado.Location = New System.Drawing.Point(139, 15)
        Me.RDBSeparado.Name = "RDBSeparado"
        Me.RDBSeparado.Size = New System.Drawing.Size(116, 17)
        Me.RDBSeparado.TabIndex = 25
        Me.RDBSeparado.TabStop = True
        Me.RDBSeparado.Text = "Domicilio Separado"
        Me.RDBSeparado.UseVisualStyleBackColor = True
        '
        'RDBUnificado
        '
        Me.RDBUnificado.AutoSize = True
        Me.RDBUnificado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.RDBUnificado.Location = New System.Drawing.Point(12, 15)
        Me.RDBUnificado.Name = "RDBUnificado"
        Me.RDBUnificado.Size = New System.Drawing.Size(115, 17)
        Me.RDBUnificado.TabIndex = 24
        Me.RDBUnificado.TabStop = True
        Me.RDBUnificado.Text = "Domicilio Unificado"
        Me.RDBUnificado.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label20.Location = New System.Drawing.Point(184, 58)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(99, 13)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "Ciudad o Poblacion"
        '
        'TxtCiudadU
        '
        Me.TxtCiudadU.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCiudadU.Location = New System.Drawing.Point(187, 72)
        Me.TxtCiudadU.MaxLength = 70
        Me.TxtCiudadU.Name = "TxtCiudadU"
        Me.TxtCiudadU.Size = New System.Drawing.Size(378, 20)
        Me.TxtCiudadU.TabIndex = 29
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label21.Location = New System.Drawing.Point(568, 57)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(42, 13)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "Colonia"
        '
        'TxtColoniaU
        '
        Me.TxtColoniaU.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtColoniaU.Location = New System.Drawing.Point(571, 72)
        Me.TxtColoniaU.MaxLength = 40
        Me.TxtColoniaU.Name = "TxtColoniaU"
        Me.TxtColoniaU.Size = New System.Drawing.Size(177, 20)
        Me.TxtColoniaU.TabIndex = 30
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBox16)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.TextBox17)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.TextBox18)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.TextBox19)
        Me.GroupBox6.Location = New System.Drawing.Point(13, 293)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(851, 112)
        Me.GroupBox6.TabIndex = 48
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Domicilio Unificado"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(461, 74)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(377, 20)
        Me.TextBox16.TabIndex = 47
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label23.Location = New System.Drawing.Point(430, 77)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 46
        Me.Label23.Text = "C.P."
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(461, 48)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(377, 20)
        Me.TextBox17.TabIndex = 45
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label24.Location = New System.Drawing.Point(415, 51)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(42, 13)
        Me.Label24.TabIndex = 44
        Me.Label24.Text = "Colonia"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(461, 14)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(378, 20)
        Me.TextBox18.TabIndex = 43
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label25.Location = New System.Drawing.Point(358, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(99, 13)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "Ciudad o Poblacion"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label26.Location = New System.Drawing.Point(8, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(49, 13)
        Me.Label26.TabIndex = 41
        Me.Label26.Text = "Domicilio"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(11, 33)
        Me.TextBox19.MaxLength = 400
        Me.TextBox19.Multiline = True
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(341, 69)
        Me.TextBox19.TabIndex = 40
        '
        'GRPDomicilioUnificado
        '
        Me.GRPDomicilioUnificado.Controls.Add(Me.TxtCPU)
        Me.GRPDomicilioUnificado.Controls.Add(Me.Label22)
        Me.GRPDomicilioUnificado.Controls.Add(Me.Label19)
        Me.GRPDomicilioUnificado.Controls.Add(Me.TxtDomicilioU)
        Me.GRPDomicilioUnificado.Controls.Add(Me.CmbPaisU)
        Me.GRPDomicilioUnificado.Controls.Add(Me.Label32)
        Me.GRPDomicilioUnificado.Controls.Add(Me.GroupBox6)
        Me.GRPDomicilioUnificado.Controls.Add(Me.TxtColoniaU)
        Me.GRPDomicilioUnificado.Controls.Add(Me.Label21)
        Me.GRPDomicilioUnificado.Controls.Add(Me.TxtCiudadU)
        Me.GRPDomicilioUnificado.Controls.Add(Me.Label20)
        Me.GRPDomicilioUnificado.Location = New System.Drawing.Point(13, 306)
        Me.GRPDomicilioUnificado.Name = "GRPDomicilioUnificado"
        Me.GRPDomicilioUnificado.Size = New System.Drawing.Size(906, 102)
        Me.GRPDomicilioUnificado.TabIndex = 45
        Me.GRPDomicilioUnificado.TabStop = False
        Me.GRPDomicilioUnificado.Text = "Domicilio Entidad Financiera Extranjera Unificado"
        Me.GRPDomicilioUnificado.Visible = False
        '
        'TxtCPU
        '
        Me.TxtCPU.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCPU.Location = New System.Drawing.Point(570, 32)
        Me.TxtCPU.MaxLength = 12
        Me.TxtCPU.Name = "TxtCPU"
        Me.TxtCPU.Size = New System.Drawing.Size(162, 20)
        Me.TxtCPU.TabIndex = 27
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(570, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(27, 13)
        Me.Label22.TabIndex = 61
        Me.Label22.Text = "C.P."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label19.Location = New System.Drawing.Point(8, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(129, 13)
        Me.Label19.TabIndex = 60
        Me.Label19.Text = "Domicilio (Calle y Número)"
        '
        'TxtDomicilioU
        '
        Me.TxtDomicilioU.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDomicilioU.Location = New System.Drawing.Point(11, 29)
        Me.TxtDomicilioU.MaxLength = 400
        Me.TxtDomicilioU.Multiline = True
        Me.TxtDomicilioU.Name = "TxtDomicilioU"
        Me.TxtDomicilioU.Size = New System.Drawing.Size(553, 26)
        Me.TxtDomicilioU.TabIndex = 26
        '
        'CmbPaisU
        '
        Me.CmbPaisU.FormattingEnabled = True
        Me.CmbPaisU.Location = New System.Drawing.Point(10, 72)
        Me.CmbPaisU.Name = "CmbPaisU"
        Me.CmbPaisU.Size = New System.Drawing.Size(166, 21)
        Me.CmbPaisU.TabIndex = 28
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label32.Location = New System.Drawing.Point(9, 58)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 13)
        Me.Label32.TabIndex = 57
        Me.Label32.Text = "País"
        '
        'GRPDomicilioSeparado
        '
        Me.GRPDomicilioSeparado.Controls.Add(Me.TxtNumIntS)
        Me.GRPDomicilioSeparado.Controls.Add(Me.Label36)
        Me.GRPDomicilioSeparado.Controls.Add(Me.TxtNumExtS)
        Me.GRPDomicilioSeparado.Controls.Add(Me.Label37)
        Me.GRPDomicilioSeparado.Controls.Add(Me.TxtCalleS)
        Me.GRPDomicilioSeparado.Controls.Add(Me.Label35)
        Me.GRPDomicilioSeparado.Controls.Add(Me.TxtCPS)
        Me.GRPDomicilioSeparado.Controls.Add(Me.Label31)
        Me.GRPDomicilioSeparado.Controls.Add(Me.CmbPaisS)
        Me.GRPDomicilioSeparado.Controls.Add(Me.Label18)
        Me.GRPDomicilioSeparado.Controls.Add(Me.GroupBox7)
        Me.GRPDomicilioSeparado.Controls.Add(Me.TxtCiudadS)
        Me.GRPDomicilioSeparado.Controls.Add(Me.Label38)
        Me.GRPDomicilioSeparado.Controls.Add(Me.TxtColoniaS)
        Me.GRPDomicilioSeparado.Controls.Add(Me.Label33)
        Me.GRPDomicilioSeparado.Controls.Add(Me.Label34)
        Me.GRPDomicilioSeparado.Controls.Add(Me.TxtEstadoS)
        Me.GRPDomicilioSeparado.Location = New System.Drawing.Point(12, 306)
        Me.GRPDomicilioSeparado.Name = "GRPDomicilioSeparado"
        Me.GRPDomicilioSeparado.Size = New System.Drawing.Size(909, 102)
        Me.GRPDomicilioSeparado.TabIndex = 46
        Me.GRPDomicilioSeparado.TabStop = False
        Me.GRPDomicilioSeparado.Text = "Domicilio Entidad Financiera Extranjera Separado"
        Me.GRPDomicilioSeparado.Visible = False
        '
        'TxtNumIntS
        '
        Me.TxtNumIntS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNumIntS.Location = New System.Drawing.Point(405, 32)
        Me.TxtNumIntS.MaxLength = 40
        Me.TxtNumIntS.Name = "TxtNumIntS"
        Me.TxtNumIntS.Size = New System.Drawing.Size(78, 20)
        Me.TxtNumIntS.TabIndex = 28
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label36.Location = New System.Drawing.Point(404, 16)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(79, 13)
        Me.Label36.TabIndex = 63
        Me.Label36.Text = "Número Interior"
        '
        'TxtNumExtS
        '
        Me.TxtNumExtS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNumExtS.Location = New System.Drawing.Point(317, 32)
        Me.TxtNumExtS.MaxLength = 40
        Me.TxtNumExtS.Name = "TxtNumExtS"
        Me.TxtNumExtS.Size = New System.Drawing.Size(81, 20)
        Me.TxtNumExtS.TabIndex = 27
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label37.Location = New System.Drawing.Point(316, 16)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(82, 13)
        Me.Label37.TabIndex = 61
        Me.Label37.Text = "Número Exterior"
        '
        'TxtCalleS
        '
        Me.TxtCalleS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCalleS.Location = New System.Drawing.Point(6, 32)
        Me.TxtCalleS.MaxLength = 70
        Me.TxtCalleS.Name = "TxtCalleS"
        Me.TxtCalleS.Size = New System.Drawing.Size(305, 20)
        Me.TxtCalleS.TabIndex = 26
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label35.Location = New System.Drawing.Point(6, 16)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(30, 13)
        Me.Label35.TabIndex = 59
        Me.Label35.Text = "Calle"
        '
        'TxtCPS
        '
        Me.TxtCPS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCPS.Location = New System.Drawing.Point(489, 32)
        Me.TxtCPS.MaxLength = 12
        Me.TxtCPS.Name = "TxtCPS"
        Me.TxtCPS.Size = New System.Drawing.Size(95, 20)
        Me.TxtCPS.TabIndex = 29
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label31.Location = New System.Drawing.Point(489, 16)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(27, 13)
        Me.Label31.TabIndex = 57
        Me.Label31.Text = "C.P."
        '
        'CmbPaisS
        '
        Me.CmbPaisS.FormattingEnabled = True
        Me.CmbPaisS.Location = New System.Drawing.Point(6, 71)
        Me.CmbPaisS.Name = "CmbPaisS"
        Me.CmbPaisS.Size = New System.Drawing.Size(166, 21)
        Me.CmbPaisS.TabIndex = 30
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label18.Location = New System.Drawing.Point(3, 55)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 13)
        Me.Label18.TabIndex = 55
        Me.Label18.Text = "País"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBox20)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.TextBox21)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.TextBox22)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.Label30)
        Me.GroupBox7.Controls.Add(Me.TextBox23)
        Me.GroupBox7.Location = New System.Drawing.Point(13, 293)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(851, 112)
        Me.GroupBox7.TabIndex = 48
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Domicilio Unificado"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(461, 74)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(377, 20)
        Me.TextBox20.TabIndex = 47
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label27.Location = New System.Drawing.Point(430, 77)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 13)
        Me.Label27.TabIndex = 46
        Me.Label27.Text = "C.P."
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(461, 48)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(377, 20)
        Me.TextBox21.TabIndex = 45
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label28.Location = New System.Drawing.Point(415, 51)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(42, 13)
        Me.Label28.TabIndex = 44
        Me.Label28.Text = "Colonia"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(461, 14)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(378, 20)
        Me.TextBox22.TabIndex = 43
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(358, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(99, 13)
        Me.Label29.TabIndex = 42
        Me.Label29.Text = "Ciudad o Poblacion"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label30.Location = New System.Drawing.Point(8, 17)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(49, 13)
        Me.Label30.TabIndex = 41
        Me.Label30.Text = "Domicilio"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(11, 33)
        Me.TextBox23.MaxLength = 400
        Me.TextBox23.Multiline = True
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(341, 69)
        Me.TextBox23.TabIndex = 40
        '
        'TxtCiudadS
        '
        Me.TxtCiudadS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCiudadS.Location = New System.Drawing.Point(351, 72)
        Me.TxtCiudadS.MaxLength = 70
        Me.TxtCiudadS.Name = "TxtCiudadS"
        Me.TxtCiudadS.Size = New System.Drawing.Size(217, 20)
        Me.TxtCiudadS.TabIndex = 32
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label38.Location = New System.Drawing.Point(571, 55)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(42, 13)
        Me.Label38.TabIndex = 44
        Me.Label38.Text = "Colonia"
        '
        'TxtColoniaS
        '
        Me.TxtColoniaS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtColoniaS.Location = New System.Drawing.Point(574, 71)
        Me.TxtColoniaS.MaxLength = 40
        Me.TxtColoniaS.Name = "TxtColoniaS"
        Me.TxtColoniaS.Size = New System.Drawing.Size(267, 20)
        Me.TxtColoniaS.TabIndex = 33
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label33.Location = New System.Drawing.Point(348, 55)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 13)
        Me.Label33.TabIndex = 42
        Me.Label33.Text = "Ciudad"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label34.Location = New System.Drawing.Point(177, 55)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(96, 13)
        Me.Label34.TabIndex = 41
        Me.Label34.Text = "Estado o Provincia"
        '
        'TxtEstadoS
        '
        Me.TxtEstadoS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtEstadoS.Location = New System.Drawing.Point(178, 71)
        Me.TxtEstadoS.MaxLength = 70
        Me.TxtEstadoS.Multiline = True
        Me.TxtEstadoS.Name = "TxtEstadoS"
        Me.TxtEstadoS.Size = New System.Drawing.Size(167, 21)
        Me.TxtEstadoS.TabIndex = 31
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(483, 59)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(185, 13)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Nombre Entidad Financiera Extranjera"
        '
        'TxtNombreEFE
        '
        Me.TxtNombreEFE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNombreEFE.Location = New System.Drawing.Point(486, 75)
        Me.TxtNombreEFE.MaxLength = 300
        Me.TxtNombreEFE.Multiline = True
        Me.TxtNombreEFE.Name = "TxtNombreEFE"
        Me.TxtNombreEFE.Size = New System.Drawing.Size(430, 30)
        Me.TxtNombreEFE.TabIndex = 16
        '
        'ChkHistoria
        '
        Me.ChkHistoria.AutoSize = True
        Me.ChkHistoria.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ChkHistoria.Location = New System.Drawing.Point(839, 419)
        Me.ChkHistoria.Name = "ChkHistoria"
        Me.ChkHistoria.Size = New System.Drawing.Size(82, 17)
        Me.ChkHistoria.TabIndex = 43
        Me.ChkHistoria.Text = "Ver Historial"
        Me.ChkHistoria.UseVisualStyleBackColor = True
        '
        'BtnNuevo
        '
        Me.BtnNuevo.Location = New System.Drawing.Point(213, 414)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(94, 24)
        Me.BtnNuevo.TabIndex = 42
        Me.BtnNuevo.Text = "Nuevo"
        Me.BtnNuevo.UseVisualStyleBackColor = True
        '
        'OFDRutas
        '
        Me.OFDRutas.AddExtension = False
        Me.OFDRutas.AutoUpgradeEnabled = False
        Me.OFDRutas.CheckFileExists = False
        Me.OFDRutas.DereferenceLinks = False
        Me.OFDRutas.FileName = "CFDI"
        Me.OFDRutas.RestoreDirectory = True
        Me.OFDRutas.ValidateNames = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(858, 569)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 24)
        Me.Button2.TabIndex = 49
        Me.Button2.Text = "Cerrar"
        '
        'DgvAvisos
        '
        Me.DgvAvisos.AllowUserToAddRows = False
        Me.DgvAvisos.AllowUserToDeleteRows = False
        Me.DgvAvisos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvAvisos.Location = New System.Drawing.Point(13, 444)
        Me.DgvAvisos.Name = "DgvAvisos"
        Me.DgvAvisos.ReadOnly = True
        Me.DgvAvisos.RowTemplate.Height = 18
        Me.DgvAvisos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvAvisos.Size = New System.Drawing.Size(909, 118)
        Me.DgvAvisos.TabIndex = 44
        '
        'BtnEnviado
        '
        Me.BtnEnviado.Location = New System.Drawing.Point(313, 414)
        Me.BtnEnviado.Name = "BtnEnviado"
        Me.BtnEnviado.Size = New System.Drawing.Size(94, 24)
        Me.BtnEnviado.TabIndex = 50
        Me.BtnEnviado.Text = "Enviado"
        Me.BtnEnviado.UseVisualStyleBackColor = True
        '
        'FrmAvisos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 605)
        Me.Controls.Add(Me.BtnEnviado)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.BtnNuevo)
        Me.Controls.Add(Me.ChkHistoria)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtNombreEFE)
        Me.Controls.Add(Me.GbTD)
        Me.Controls.Add(Me.GbPE)
        Me.Controls.Add(Me.GbP)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GbFechas)
        Me.Controls.Add(Me.TxtObjeto)
        Me.Controls.Add(Me.CmbVigencia)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DtpFechaConvenio)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbInst)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnGenerar)
        Me.Controls.Add(Me.BtnGuardar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Controls.Add(Me.CmbOrg)
        Me.Controls.Add(Me.DgvAvisos)
        Me.Controls.Add(Me.GRPDomicilioSeparado)
        Me.Controls.Add(Me.GRPDomicilioUnificado)
        Me.Name = "FrmAvisos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Avisos"
        Me.GbFechas.ResumeLayout(False)
        Me.GbFechas.PerformLayout()
        Me.GbP.ResumeLayout(False)
        Me.GbP.PerformLayout()
        CType(Me.DgvPersonas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbPE.ResumeLayout(False)
        Me.GbPE.PerformLayout()
        CType(Me.dgvPersonasE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbTD.ResumeLayout(False)
        Me.GbTD.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GRPDomicilioUnificado.ResumeLayout(False)
        Me.GRPDomicilioUnificado.PerformLayout()
        Me.GRPDomicilioSeparado.ResumeLayout(False)
        Me.GRPDomicilioSeparado.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvAvisos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
