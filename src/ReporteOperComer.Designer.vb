<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReporteOperComer
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteOperComer))
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.cmbPatron = New System.Windows.Forms.ComboBox()
        Me.cmbCuenta = New System.Windows.Forms.ComboBox()
        Me.cmbCliente = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtpFechaInicio = New System.Windows.Forms.DateTimePicker()
        Me.lblFin = New System.Windows.Forms.Label()
        Me.lblInicio = New System.Windows.Forms.Label()
        Me.dtpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblNumReg = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTranXdia = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.lblMonto = New System.Windows.Forms.Label()
        Me.lblGeografia = New System.Windows.Forms.Label()
        Me.lblFuncionario = New System.Windows.Forms.Label()
        Me.lblHora = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblPais = New System.Windows.Forms.Label()
        Me.lblBanco = New System.Windows.Forms.Label()
        Me.lblOrdBen = New System.Windows.Forms.Label()
        Me.lblDivisa = New System.Windows.Forms.Label()
        Me.lblTipoCambio = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.C1TrueDBGrid1 = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.lblAreaUsuario = New System.Windows.Forms.Label()
        Me.BtnRefres = New System.Windows.Forms.Button()
        Me.BtnExpor = New System.Windows.Forms.Button()
        Me.BtnConsul = New System.Windows.Forms.Button()
        Me.BtnSal = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.C1TrueDBGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Location = New System.Drawing.Point(400, 40)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(130, 21)
        Me.cmbStatus.TabIndex = 38
        '
        'cmbPatron
        '
        Me.cmbPatron.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPatron.DropDownWidth = 220
        Me.cmbPatron.Location = New System.Drawing.Point(400, 20)
        Me.cmbPatron.Name = "cmbPatron"
        Me.cmbPatron.Size = New System.Drawing.Size(130, 21)
        Me.cmbPatron.TabIndex = 36
        '
        'cmbCuenta
        '
        Me.cmbCuenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCuenta.Items.AddRange(New Object() {"", "", "", ""})
        Me.cmbCuenta.Location = New System.Drawing.Point(70, 40)
        Me.cmbCuenta.Name = "cmbCuenta"
        Me.cmbCuenta.Size = New System.Drawing.Size(270, 21)
        Me.cmbCuenta.TabIndex = 32
        '
        'cmbCliente
        '
        Me.cmbCliente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCliente.DropDownWidth = 490
        Me.cmbCliente.Location = New System.Drawing.Point(70, 20)
        Me.cmbCliente.Name = "cmbCliente"
        Me.cmbCliente.Size = New System.Drawing.Size(270, 21)
        Me.cmbCliente.TabIndex = 31
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtpFechaInicio)
        Me.GroupBox1.Controls.Add(Me.lblFin)
        Me.GroupBox1.Controls.Add(Me.lblInicio)
        Me.GroupBox1.Controls.Add(Me.dtpFechaFin)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(190, 70)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Periodo"
        '
        'dtpFechaInicio
        '
        Me.dtpFechaInicio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFechaInicio.Location = New System.Drawing.Point(90, 20)
        Me.dtpFechaInicio.Name = "dtpFechaInicio"
        Me.dtpFechaInicio.Size = New System.Drawing.Size(90, 20)
        Me.dtpFechaInicio.TabIndex = 1
        '
        'lblFin
        '
        Me.lblFin.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFin.Location = New System.Drawing.Point(10, 40)
        Me.lblFin.Name = "lblFin"
        Me.lblFin.Size = New System.Drawing.Size(70, 20)
        Me.lblFin.TabIndex = 4
        Me.lblFin.Text = "Fecha Final"
        Me.lblFin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInicio
        '
        Me.lblInicio.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblInicio.Location = New System.Drawing.Point(10, 20)
        Me.lblInicio.Name = "lblInicio"
        Me.lblInicio.Size = New System.Drawing.Size(70, 20)
        Me.lblInicio.TabIndex = 3
        Me.lblInicio.Text = "Fecha Inicial"
        Me.lblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpFechaFin
        '
        Me.dtpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFechaFin.Location = New System.Drawing.Point(90, 40)
        Me.dtpFechaFin.Name = "dtpFechaFin"
        Me.dtpFechaFin.Size = New System.Drawing.Size(90, 20)
        Me.dtpFechaFin.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(10, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 20)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Cliente"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 20)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Cuenta"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(346, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 20)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Patrón"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(346, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 20)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Estatus"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNumReg
        '
        Me.lblNumReg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNumReg.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumReg.Location = New System.Drawing.Point(5, 546)
        Me.lblNumReg.Name = "lblNumReg"
        Me.lblNumReg.Size = New System.Drawing.Size(245, 15)
        Me.lblNumReg.TabIndex = 44
        Me.lblNumReg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblTranXdia)
        Me.GroupBox2.Controls.Add(Me.lblFecha)
        Me.GroupBox2.Controls.Add(Me.lblMonto)
        Me.GroupBox2.Controls.Add(Me.lblGeografia)
        Me.GroupBox2.Controls.Add(Me.lblFuncionario)
        Me.GroupBox2.Controls.Add(Me.lblHora)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.lblDivisa)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 566)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(956, 50)
        Me.GroupBox2.TabIndex = 43
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Patrones"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(670, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 20)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Monto KYC"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTranXdia
        '
        Me.lblTranXdia.BackColor = System.Drawing.Color.Blue
        Me.lblTranXdia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTranXdia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTranXdia.ForeColor = System.Drawing.Color.White
        Me.lblTranXdia.Location = New System.Drawing.Point(200, 17)
        Me.lblTranXdia.Name = "lblTranXdia"
        Me.lblTranXdia.Size = New System.Drawing.Size(88, 20)
        Me.lblTranXdia.TabIndex = 23
        Me.lblTranXdia.Text = "Trans. por dia"
        Me.lblTranXdia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFecha
        '
        Me.lblFecha.BackColor = System.Drawing.Color.Yellow
        Me.lblFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFecha.Location = New System.Drawing.Point(106, 17)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(88, 20)
        Me.lblFecha.TabIndex = 14
        Me.lblFecha.Text = "Fecha"
        Me.lblFecha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMonto
        '
        Me.lblMonto.BackColor = System.Drawing.Color.Red
        Me.lblMonto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMonto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonto.ForeColor = System.Drawing.Color.White
        Me.lblMonto.Location = New System.Drawing.Point(12, 17)
        Me.lblMonto.Name = "lblMonto"
        Me.lblMonto.Size = New System.Drawing.Size(88, 20)
        Me.lblMonto.TabIndex = 0
        Me.lblMonto.Text = "Monto"
        Me.lblMonto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGeografia
        '
        Me.lblGeografia.BackColor = System.Drawing.Color.Lime
        Me.lblGeografia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeografia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeografia.Location = New System.Drawing.Point(294, 17)
        Me.lblGeografia.Name = "lblGeografia"
        Me.lblGeografia.Size = New System.Drawing.Size(88, 20)
        Me.lblGeografia.TabIndex = 18
        Me.lblGeografia.Text = "Geografia"
        Me.lblGeografia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFuncionario
        '
        Me.lblFuncionario.BackColor = System.Drawing.Color.Pink
        Me.lblFuncionario.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuncionario.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuncionario.ForeColor = System.Drawing.Color.Black
        Me.lblFuncionario.Location = New System.Drawing.Point(388, 16)
        Me.lblFuncionario.Name = "lblFuncionario"
        Me.lblFuncionario.Size = New System.Drawing.Size(88, 20)
        Me.lblFuncionario.TabIndex = 16
        Me.lblFuncionario.Text = "Funcionario"
        Me.lblFuncionario.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHora
        '
        Me.lblHora.BackColor = System.Drawing.Color.Purple
        Me.lblHora.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHora.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHora.ForeColor = System.Drawing.Color.White
        Me.lblHora.Location = New System.Drawing.Point(482, 16)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(88, 20)
        Me.lblHora.TabIndex = 19
        Me.lblHora.Text = "Hora"
        Me.lblHora.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SaddleBrown
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(576, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 20)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Depo / Benef"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPais
        '
        Me.lblPais.BackColor = System.Drawing.Color.Orange
        Me.lblPais.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPais.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPais.Location = New System.Drawing.Point(382, 518)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(88, 20)
        Me.lblPais.TabIndex = 26
        Me.lblPais.Text = "País"
        Me.lblPais.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPais.Visible = False
        '
        'lblBanco
        '
        Me.lblBanco.BackColor = System.Drawing.Color.SkyBlue
        Me.lblBanco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBanco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBanco.Location = New System.Drawing.Point(673, 518)
        Me.lblBanco.Name = "lblBanco"
        Me.lblBanco.Size = New System.Drawing.Size(111, 20)
        Me.lblBanco.TabIndex = 25
        Me.lblBanco.Text = "Banco"
        Me.lblBanco.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBanco.Visible = False
        '
        'lblOrdBen
        '
        Me.lblOrdBen.BackColor = System.Drawing.Color.DarkGreen
        Me.lblOrdBen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOrdBen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOrdBen.ForeColor = System.Drawing.Color.White
        Me.lblOrdBen.Location = New System.Drawing.Point(570, 518)
        Me.lblOrdBen.Name = "lblOrdBen"
        Me.lblOrdBen.Size = New System.Drawing.Size(88, 20)
        Me.lblOrdBen.TabIndex = 21
        Me.lblOrdBen.Text = "Monto Max  Hist"
        Me.lblOrdBen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblOrdBen.Visible = False
        '
        'lblDivisa
        '
        Me.lblDivisa.BackColor = System.Drawing.Color.Gold
        Me.lblDivisa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDivisa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDivisa.Location = New System.Drawing.Point(764, 16)
        Me.lblDivisa.Name = "lblDivisa"
        Me.lblDivisa.Size = New System.Drawing.Size(88, 20)
        Me.lblDivisa.TabIndex = 17
        Me.lblDivisa.Text = "Divisa"
        Me.lblDivisa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTipoCambio
        '
        Me.lblTipoCambio.BackColor = System.Drawing.Color.DarkTurquoise
        Me.lblTipoCambio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTipoCambio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTipoCambio.ForeColor = System.Drawing.Color.Black
        Me.lblTipoCambio.Location = New System.Drawing.Point(288, 518)
        Me.lblTipoCambio.Name = "lblTipoCambio"
        Me.lblTipoCambio.Size = New System.Drawing.Size(88, 20)
        Me.lblTipoCambio.TabIndex = 15
        Me.lblTipoCambio.Text = "Tipo de cambio"
        Me.lblTipoCambio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTipoCambio.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbStatus)
        Me.GroupBox3.Controls.Add(Me.cmbPatron)
        Me.GroupBox3.Controls.Add(Me.cmbCuenta)
        Me.GroupBox3.Controls.Add(Me.cmbCliente)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(210, 20)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(540, 70)
        Me.GroupBox3.TabIndex = 45
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Parametros de consulta"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        '
        'C1TrueDBGrid1
        '
        Me.C1TrueDBGrid1.AllowUpdate = False
        Me.C1TrueDBGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1TrueDBGrid1.GroupByCaption = "Drag a column header here to group by that column"
        Me.C1TrueDBGrid1.Images.Add(CType(resources.GetObject("C1TrueDBGrid1.Images"), System.Drawing.Image))
        Me.C1TrueDBGrid1.Location = New System.Drawing.Point(8, 126)
        Me.C1TrueDBGrid1.Name = "C1TrueDBGrid1"
        Me.C1TrueDBGrid1.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.C1TrueDBGrid1.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.C1TrueDBGrid1.PreviewInfo.ZoomFactor = 75.0R
        Me.C1TrueDBGrid1.PrintInfo.PageSettings = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.C1TrueDBGrid1.Size = New System.Drawing.Size(1070, 389)
        Me.C1TrueDBGrid1.TabIndex = 48
        Me.C1TrueDBGrid1.Text = "C1TrueDBGrid1"
        Me.C1TrueDBGrid1.Visible = False
        Me.C1TrueDBGrid1.PropBag = resources.GetString("C1TrueDBGrid1.PropBag")
        '
        'lblAreaUsuario
        '
        Me.lblAreaUsuario.AutoSize = True
        Me.lblAreaUsuario.Location = New System.Drawing.Point(5, 533)
        Me.lblAreaUsuario.Name = "lblAreaUsuario"
        Me.lblAreaUsuario.Size = New System.Drawing.Size(39, 13)
        Me.lblAreaUsuario.TabIndex = 49
        Me.lblAreaUsuario.Text = "Label5"
        Me.lblAreaUsuario.Visible = False
        '
        'BtnRefres
        '
        Me.BtnRefres.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRefres.BackColor = System.Drawing.Color.Navy
        Me.BtnRefres.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRefres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRefres.ForeColor = System.Drawing.Color.AliceBlue
        Me.BtnRefres.Location = New System.Drawing.Point(970, 90)
        Me.BtnRefres.Name = "BtnRefres"
        Me.BtnRefres.Size = New System.Drawing.Size(108, 33)
        Me.BtnRefres.TabIndex = 153
        Me.BtnRefres.Text = "&Refrescar"
        Me.BtnRefres.UseVisualStyleBackColor = False
        '
        'BtnExpor
        '
        Me.BtnExpor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExpor.BackColor = System.Drawing.Color.Navy
        Me.BtnExpor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExpor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExpor.ForeColor = System.Drawing.Color.AliceBlue
        Me.BtnExpor.Location = New System.Drawing.Point(970, 51)
        Me.BtnExpor.Name = "BtnExpor"
        Me.BtnExpor.Size = New System.Drawing.Size(108, 33)
        Me.BtnExpor.TabIndex = 152
        Me.BtnExpor.Text = "&Exportar"
        Me.BtnExpor.UseVisualStyleBackColor = False
        '
        'BtnConsul
        '
        Me.BtnConsul.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnConsul.BackColor = System.Drawing.Color.Navy
        Me.BtnConsul.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnConsul.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnConsul.ForeColor = System.Drawing.Color.AliceBlue
        Me.BtnConsul.Location = New System.Drawing.Point(970, 12)
        Me.BtnConsul.Name = "BtnConsul"
        Me.BtnConsul.Size = New System.Drawing.Size(108, 33)
        Me.BtnConsul.TabIndex = 151
        Me.BtnConsul.Text = "&Consultar"
        Me.BtnConsul.UseVisualStyleBackColor = False
        '
        'BtnSal
        '
        Me.BtnSal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSal.BackColor = System.Drawing.Color.Navy
        Me.BtnSal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSal.ForeColor = System.Drawing.Color.AliceBlue
        Me.BtnSal.Location = New System.Drawing.Point(970, 576)
        Me.BtnSal.Name = "BtnSal"
        Me.BtnSal.Size = New System.Drawing.Size(108, 33)
        Me.BtnSal.TabIndex = 154
        Me.BtnSal.Text = "&Cerrar"
        Me.BtnSal.UseVisualStyleBackColor = False
        '
        'ReporteOperComer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1084, 650)
        Me.Controls.Add(Me.BtnSal)
        Me.Controls.Add(Me.BtnRefres)
        Me.Controls.Add(Me.BtnExpor)
        Me.Controls.Add(Me.BtnConsul)
        Me.Controls.Add(Me.lblAreaUsuario)
        Me.Controls.Add(Me.C1TrueDBGrid1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblNumReg)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblBanco)
        Me.Controls.Add(Me.lblPais)
        Me.Controls.Add(Me.lblOrdBen)
        Me.Controls.Add(Me.lblTipoCambio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReporteOperComer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte inusuales Depositos y Retiros"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.C1TrueDBGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPatron As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCuenta As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCliente As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpFechaInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFin As System.Windows.Forms.Label
    Friend WithEvents lblInicio As System.Windows.Forms.Label
    Friend WithEvents dtpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblNumReg As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPais As System.Windows.Forms.Label
    Friend WithEvents lblBanco As System.Windows.Forms.Label
    Friend WithEvents lblTranXdia As System.Windows.Forms.Label
    Friend WithEvents lblOrdBen As System.Windows.Forms.Label
    Friend WithEvents lblHora As System.Windows.Forms.Label
    Friend WithEvents lblGeografia As System.Windows.Forms.Label
    Friend WithEvents lblDivisa As System.Windows.Forms.Label
    Friend WithEvents lblFuncionario As System.Windows.Forms.Label
    Friend WithEvents lblTipoCambio As System.Windows.Forms.Label
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents lblMonto As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents C1TrueDBGrid1 As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents lblAreaUsuario As System.Windows.Forms.Label
    Friend WithEvents BtnRefres As System.Windows.Forms.Button
    Friend WithEvents BtnExpor As System.Windows.Forms.Button
    Friend WithEvents BtnConsul As System.Windows.Forms.Button
    Friend WithEvents BtnSal As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
