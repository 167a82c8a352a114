<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InusualesDivisas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InusualesDivisas))
        Me.dtpFechaInicio = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.lblInicio = New System.Windows.Forms.Label()
        Me.lblFin = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbCliente = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblIntegracion = New System.Windows.Forms.Label()
        Me.lblTranXdia = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.lblMonto = New System.Windows.Forms.Label()
        Me.lblHora = New System.Windows.Forms.Label()
        Me.lblFuncionario = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblGeografia = New System.Windows.Forms.Label()
        Me.lblPais = New System.Windows.Forms.Label()
        Me.lblBanco = New System.Windows.Forms.Label()
        Me.lblOrdBen = New System.Windows.Forms.Label()
        Me.lblDivisa = New System.Windows.Forms.Label()
        Me.lblTipoCambio = New System.Windows.Forms.Label()
        Me.lblNumReg = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbCuenta = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.cmbPatron = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1TrueDBGrid1 = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.lblAreaUsuario = New System.Windows.Forms.Label()
        Me.BtnConsul = New System.Windows.Forms.Button()
        Me.BtnExpor = New System.Windows.Forms.Button()
        Me.BtnRefres = New System.Windows.Forms.Button()
        Me.BtnSal = New System.Windows.Forms.Button()
        Me.BtnGrupal = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.C1TrueDBGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpFechaInicio
        '
        Me.dtpFechaInicio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFechaInicio.Location = New System.Drawing.Point(90, 20)
        Me.dtpFechaInicio.Name = "dtpFechaInicio"
        Me.dtpFechaInicio.Size = New System.Drawing.Size(90, 20)
        Me.dtpFechaInicio.TabIndex = 1
        '
        'dtpFechaFin
        '
        Me.dtpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFechaFin.Location = New System.Drawing.Point(90, 40)
        Me.dtpFechaFin.Name = "dtpFechaFin"
        Me.dtpFechaFin.Size = New System.Drawing.Size(90, 20)
        Me.dtpFechaFin.TabIndex = 2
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtpFechaInicio)
        Me.GroupBox1.Controls.Add(Me.lblFin)
        Me.GroupBox1.Controls.Add(Me.lblInicio)
        Me.GroupBox1.Controls.Add(Me.dtpFechaFin)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(190, 70)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Periodo"
        '
        'cmbCliente
        '
        Me.cmbCliente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCliente.DropDownWidth = 490
        Me.cmbCliente.Location = New System.Drawing.Point(70, 20)
        Me.cmbCliente.Name = "cmbCliente"
        Me.cmbCliente.Size = New System.Drawing.Size(270, 21)
        Me.cmbCliente.TabIndex = 6
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lblIntegracion)
        Me.GroupBox2.Controls.Add(Me.lblTranXdia)
        Me.GroupBox2.Controls.Add(Me.lblFecha)
        Me.GroupBox2.Controls.Add(Me.lblMonto)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 559)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(740, 57)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Patrones"
        '
        'lblIntegracion
        '
        Me.lblIntegracion.BackColor = System.Drawing.Color.Silver
        Me.lblIntegracion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIntegracion.Location = New System.Drawing.Point(304, 20)
        Me.lblIntegracion.Name = "lblIntegracion"
        Me.lblIntegracion.Size = New System.Drawing.Size(88, 20)
        Me.lblIntegracion.TabIndex = 29
        Me.lblIntegracion.Text = "Inte / Disp"
        Me.lblIntegracion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTranXdia
        '
        Me.lblTranXdia.BackColor = System.Drawing.Color.Blue
        Me.lblTranXdia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTranXdia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTranXdia.ForeColor = System.Drawing.Color.White
        Me.lblTranXdia.Location = New System.Drawing.Point(210, 20)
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
        Me.lblFecha.Location = New System.Drawing.Point(116, 20)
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
        Me.lblMonto.Location = New System.Drawing.Point(20, 20)
        Me.lblMonto.Name = "lblMonto"
        Me.lblMonto.Size = New System.Drawing.Size(88, 20)
        Me.lblMonto.TabIndex = 0
        Me.lblMonto.Text = "Monto"
        Me.lblMonto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHora
        '
        Me.lblHora.BackColor = System.Drawing.Color.Purple
        Me.lblHora.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHora.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHora.ForeColor = System.Drawing.Color.White
        Me.lblHora.Location = New System.Drawing.Point(215, 621)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(88, 20)
        Me.lblHora.TabIndex = 19
        Me.lblHora.Text = "Hora"
        Me.lblHora.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHora.Visible = False
        '
        'lblFuncionario
        '
        Me.lblFuncionario.BackColor = System.Drawing.Color.Pink
        Me.lblFuncionario.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuncionario.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuncionario.Location = New System.Drawing.Point(23, 621)
        Me.lblFuncionario.Name = "lblFuncionario"
        Me.lblFuncionario.Size = New System.Drawing.Size(88, 20)
        Me.lblFuncionario.TabIndex = 16
        Me.lblFuncionario.Text = "Funcionario"
        Me.lblFuncionario.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFuncionario.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SaddleBrown
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(570, 522)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 20)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Depo / Benef"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Visible = False
        '
        'lblGeografia
        '
        Me.lblGeografia.BackColor = System.Drawing.Color.Lime
        Me.lblGeografia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeografia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeografia.Location = New System.Drawing.Point(664, 522)
        Me.lblGeografia.Name = "lblGeografia"
        Me.lblGeografia.Size = New System.Drawing.Size(88, 20)
        Me.lblGeografia.TabIndex = 18
        Me.lblGeografia.Text = "Geografia"
        Me.lblGeografia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGeografia.Visible = False
        '
        'lblPais
        '
        Me.lblPais.BackColor = System.Drawing.Color.Orange
        Me.lblPais.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPais.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPais.Location = New System.Drawing.Point(194, 522)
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
        Me.lblBanco.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBanco.Location = New System.Drawing.Point(288, 522)
        Me.lblBanco.Name = "lblBanco"
        Me.lblBanco.Size = New System.Drawing.Size(88, 20)
        Me.lblBanco.TabIndex = 25
        Me.lblBanco.Text = "Banco"
        Me.lblBanco.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBanco.Visible = False
        '
        'lblOrdBen
        '
        Me.lblOrdBen.BackColor = System.Drawing.Color.DarkGreen
        Me.lblOrdBen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOrdBen.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOrdBen.ForeColor = System.Drawing.Color.White
        Me.lblOrdBen.Location = New System.Drawing.Point(476, 522)
        Me.lblOrdBen.Name = "lblOrdBen"
        Me.lblOrdBen.Size = New System.Drawing.Size(88, 20)
        Me.lblOrdBen.TabIndex = 21
        Me.lblOrdBen.Text = " Ord / Ben"
        Me.lblOrdBen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblOrdBen.Visible = False
        '
        'lblDivisa
        '
        Me.lblDivisa.BackColor = System.Drawing.Color.Gold
        Me.lblDivisa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDivisa.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDivisa.Location = New System.Drawing.Point(100, 522)
        Me.lblDivisa.Name = "lblDivisa"
        Me.lblDivisa.Size = New System.Drawing.Size(88, 20)
        Me.lblDivisa.TabIndex = 17
        Me.lblDivisa.Text = "Divisa"
        Me.lblDivisa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDivisa.Visible = False
        '
        'lblTipoCambio
        '
        Me.lblTipoCambio.BackColor = System.Drawing.Color.DarkTurquoise
        Me.lblTipoCambio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTipoCambio.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTipoCambio.ForeColor = System.Drawing.Color.Black
        Me.lblTipoCambio.Location = New System.Drawing.Point(382, 522)
        Me.lblTipoCambio.Name = "lblTipoCambio"
        Me.lblTipoCambio.Size = New System.Drawing.Size(88, 20)
        Me.lblTipoCambio.TabIndex = 15
        Me.lblTipoCambio.Text = "Tipo de cambio"
        Me.lblTipoCambio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTipoCambio.Visible = False
        '
        'lblNumReg
        '
        Me.lblNumReg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNumReg.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumReg.Location = New System.Drawing.Point(802, 536)
        Me.lblNumReg.Name = "lblNumReg"
        Me.lblNumReg.Size = New System.Drawing.Size(270, 20)
        Me.lblNumReg.TabIndex = 26
        Me.lblNumReg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbCuenta)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.cmbStatus)
        Me.GroupBox3.Controls.Add(Me.cmbCliente)
        Me.GroupBox3.Controls.Add(Me.cmbPatron)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(210, 20)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(540, 70)
        Me.GroupBox3.TabIndex = 31
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Parametros de consulta"
        '
        'cmbCuenta
        '
        Me.cmbCuenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCuenta.Items.AddRange(New Object() {"", "", "", ""})
        Me.cmbCuenta.Location = New System.Drawing.Point(70, 40)
        Me.cmbCuenta.Name = "cmbCuenta"
        Me.cmbCuenta.Size = New System.Drawing.Size(270, 21)
        Me.cmbCuenta.TabIndex = 31
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 20)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Cuenta"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(346, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 20)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Estatus"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.ItemHeight = 13
        Me.cmbStatus.Location = New System.Drawing.Point(400, 40)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(130, 21)
        Me.cmbStatus.TabIndex = 13
        '
        'cmbPatron
        '
        Me.cmbPatron.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPatron.DropDownWidth = 220
        Me.cmbPatron.ItemHeight = 13
        Me.cmbPatron.Location = New System.Drawing.Point(400, 20)
        Me.cmbPatron.Name = "cmbPatron"
        Me.cmbPatron.Size = New System.Drawing.Size(130, 21)
        Me.cmbPatron.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(346, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 20)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Patrón"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(10, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 20)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Cliente"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1TrueDBGrid1
        '
        Me.C1TrueDBGrid1.AllowUpdate = False
        Me.C1TrueDBGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1TrueDBGrid1.GroupByCaption = "Drag a column header here to group by that column"
        Me.C1TrueDBGrid1.Images.Add(CType(resources.GetObject("C1TrueDBGrid1.Images"), System.Drawing.Image))
        Me.C1TrueDBGrid1.Location = New System.Drawing.Point(10, 130)
        Me.C1TrueDBGrid1.Name = "C1TrueDBGrid1"
        Me.C1TrueDBGrid1.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.C1TrueDBGrid1.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.C1TrueDBGrid1.PreviewInfo.ZoomFactor = 75.0R
        Me.C1TrueDBGrid1.PrintInfo.PageSettings = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.C1TrueDBGrid1.Size = New System.Drawing.Size(1068, 389)
        Me.C1TrueDBGrid1.TabIndex = 33
        Me.C1TrueDBGrid1.Text = "C1TrueDBGrid1"
        Me.C1TrueDBGrid1.Visible = False
        Me.C1TrueDBGrid1.PropBag = resources.GetString("C1TrueDBGrid1.PropBag")
        '
        'lblAreaUsuario
        '
        Me.lblAreaUsuario.AutoSize = True
        Me.lblAreaUsuario.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblAreaUsuario.Location = New System.Drawing.Point(12, 543)
        Me.lblAreaUsuario.Name = "lblAreaUsuario"
        Me.lblAreaUsuario.Size = New System.Drawing.Size(39, 13)
        Me.lblAreaUsuario.TabIndex = 34
        Me.lblAreaUsuario.Text = "Label5"
        Me.lblAreaUsuario.Visible = False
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
        Me.BtnConsul.TabIndex = 148
        Me.BtnConsul.Text = "&Consultar"
        Me.BtnConsul.UseVisualStyleBackColor = False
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
        Me.BtnExpor.TabIndex = 149
        Me.BtnExpor.Text = "&Exportar"
        Me.BtnExpor.UseVisualStyleBackColor = False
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
        Me.BtnRefres.TabIndex = 150
        Me.BtnRefres.Text = "&Refrescar"
        Me.BtnRefres.UseVisualStyleBackColor = False
        '
        'BtnGrupal
        '
        Me.BtnGrupal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnGrupal.BackColor = System.Drawing.Color.Navy
        Me.BtnGrupal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnGrupal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGrupal.ForeColor = System.Drawing.Color.AliceBlue
        Me.BtnGrupal.Location = New System.Drawing.Point(970, 129)
        Me.BtnGrupal.Name = "BtnGrupal"
        Me.BtnGrupal.Size = New System.Drawing.Size(108, 33)
        Me.BtnGrupal.TabIndex = 152
        Me.BtnGrupal.Text = "&Gestión Grupal"
        Me.BtnGrupal.UseVisualStyleBackColor = False
        '
        'BtnSal
        '
        Me.BtnSal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSal.BackColor = System.Drawing.Color.Navy
        Me.BtnSal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSal.ForeColor = System.Drawing.Color.AliceBlue
        Me.BtnSal.Location = New System.Drawing.Point(970, 566)
        Me.BtnSal.Name = "BtnSal"
        Me.BtnSal.Size = New System.Drawing.Size(108, 33)
        Me.BtnSal.TabIndex = 151
        Me.BtnSal.Text = "&Cerrar"
        Me.BtnSal.UseVisualStyleBackColor = False
        '
        'InusualesDivisas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1084, 650)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.BtnSal)
        Me.Controls.Add(Me.BtnGrupal)
        Me.Controls.Add(Me.lblHora)
        Me.Controls.Add(Me.lblBanco)
        Me.Controls.Add(Me.lblFuncionario)
        Me.Controls.Add(Me.lblOrdBen)
        Me.Controls.Add(Me.lblPais)
        Me.Controls.Add(Me.lblGeografia)
        Me.Controls.Add(Me.BtnRefres)
        Me.Controls.Add(Me.BtnExpor)
        Me.Controls.Add(Me.lblTipoCambio)
        Me.Controls.Add(Me.BtnConsul)
        Me.Controls.Add(Me.lblAreaUsuario)
        Me.Controls.Add(Me.C1TrueDBGrid1)
        Me.Controls.Add(Me.lblDivisa)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblNumReg)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "InusualesDivisas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte inusuales Mercado de Capitales"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.C1TrueDBGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpFechaInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblInicio As System.Windows.Forms.Label
    Friend WithEvents lblFin As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblNumReg As System.Windows.Forms.Label
    Friend WithEvents cmbCliente As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCuenta As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPatron As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonto As System.Windows.Forms.Label
    Friend WithEvents lblGeografia As System.Windows.Forms.Label
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents lblPais As System.Windows.Forms.Label
    Friend WithEvents lblBanco As System.Windows.Forms.Label
    Friend WithEvents lblTranXdia As System.Windows.Forms.Label
    Friend WithEvents lblOrdBen As System.Windows.Forms.Label
    Friend WithEvents lblHora As System.Windows.Forms.Label
    Friend WithEvents lblDivisa As System.Windows.Forms.Label
    Friend WithEvents lblFuncionario As System.Windows.Forms.Label
    Friend WithEvents lblTipoCambio As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents C1TrueDBGrid1 As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents lblAreaUsuario As System.Windows.Forms.Label
    Friend WithEvents BtnConsul As System.Windows.Forms.Button
    Friend WithEvents BtnExpor As System.Windows.Forms.Button
    Friend WithEvents BtnRefres As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblIntegracion As System.Windows.Forms.Label
    Friend WithEvents BtnSal As System.Windows.Forms.Button
    Friend WithEvents BtnGrupal As System.Windows.Forms.Button
End Class
