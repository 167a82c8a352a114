<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DormatAccount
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DormatAccount))
        Me.tlbInusualesDivisas = New System.Windows.Forms.ToolBar()
        Me.btnConsultar = New System.Windows.Forms.ToolBarButton()
        Me.btnExportar = New System.Windows.Forms.ToolBarButton()
        Me.btnRefrescar = New System.Windows.Forms.ToolBarButton()
        Me.btnSalir = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Dias = New System.Windows.Forms.Label()
        Me.txt_Dias = New System.Windows.Forms.TextBox()
        Me.opt_All = New System.Windows.Forms.RadioButton()
        Me.opt_Days = New System.Windows.Forms.RadioButton()
        Me.opt_NeverOp = New System.Windows.Forms.RadioButton()
        Me.gpoBox = New System.Windows.Forms.GroupBox()
        Me.DataGrid1 = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.cmbProducto = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpFechaInicio = New System.Windows.Forms.DateTimePicker()
        Me.lblFin = New System.Windows.Forms.Label()
        Me.lblInicio = New System.Windows.Forms.Label()
        Me.dtpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gpoBox.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlbInusualesDivisas
        '
        Me.tlbInusualesDivisas.BackColor = System.Drawing.Color.White
        Me.tlbInusualesDivisas.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnConsultar, Me.btnExportar, Me.btnRefrescar, Me.btnSalir})
        Me.tlbInusualesDivisas.ButtonSize = New System.Drawing.Size(75, 40)
        Me.tlbInusualesDivisas.DropDownArrows = True
        Me.tlbInusualesDivisas.ImageList = Me.ImageList1
        Me.tlbInusualesDivisas.Location = New System.Drawing.Point(0, 0)
        Me.tlbInusualesDivisas.Name = "tlbInusualesDivisas"
        Me.tlbInusualesDivisas.ShowToolTips = True
        Me.tlbInusualesDivisas.Size = New System.Drawing.Size(884, 42)
        Me.tlbInusualesDivisas.TabIndex = 17
        '
        'btnConsultar
        '
        Me.btnConsultar.ImageIndex = 8
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Text = "Buscar"
        '
        'btnExportar
        '
        Me.btnExportar.ImageIndex = 9
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Text = "Exportar"
        '
        'btnRefrescar
        '
        Me.btnRefrescar.ImageIndex = 0
        Me.btnRefrescar.Name = "btnRefrescar"
        Me.btnRefrescar.Text = "Limpiar"
        '
        'btnSalir
        '
        Me.btnSalir.ImageIndex = 4
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Text = "Cerrar"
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
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtCliente)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(366, 108)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(366, 88)
        Me.GroupBox3.TabIndex = 39
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Parametros de consulta"
        Me.GroupBox3.Visible = False
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(4, 40)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(230, 20)
        Me.txtCliente.TabIndex = 34
        Me.txtCliente.Visible = False
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(4, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 11)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Nombre cliente"
        Me.Label1.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_Dias)
        Me.GroupBox1.Controls.Add(Me.txt_Dias)
        Me.GroupBox1.Controls.Add(Me.opt_All)
        Me.GroupBox1.Controls.Add(Me.opt_Days)
        Me.GroupBox1.Controls.Add(Me.opt_NeverOp)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 108)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(350, 88)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Rango "
        '
        'lbl_Dias
        '
        Me.lbl_Dias.AutoSize = True
        Me.lbl_Dias.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Dias.Location = New System.Drawing.Point(186, 22)
        Me.lbl_Dias.Name = "lbl_Dias"
        Me.lbl_Dias.Size = New System.Drawing.Size(92, 13)
        Me.lbl_Dias.TabIndex = 9
        Me.lbl_Dias.Text = "Días en adelante."
        '
        'txt_Dias
        '
        Me.txt_Dias.Location = New System.Drawing.Point(114, 18)
        Me.txt_Dias.MaxLength = 6
        Me.txt_Dias.Name = "txt_Dias"
        Me.txt_Dias.Size = New System.Drawing.Size(66, 20)
        Me.txt_Dias.TabIndex = 8
        Me.txt_Dias.Text = "0"
        Me.txt_Dias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'opt_All
        '
        Me.opt_All.AutoSize = True
        Me.opt_All.ForeColor = System.Drawing.Color.MidnightBlue
        Me.opt_All.Location = New System.Drawing.Point(8, 63)
        Me.opt_All.Name = "opt_All"
        Me.opt_All.Size = New System.Drawing.Size(96, 17)
        Me.opt_All.TabIndex = 7
        Me.opt_All.TabStop = True
        Me.opt_All.Text = "Ambos criterios"
        Me.opt_All.UseVisualStyleBackColor = True
        '
        'opt_Days
        '
        Me.opt_Days.AutoSize = True
        Me.opt_Days.Checked = True
        Me.opt_Days.ForeColor = System.Drawing.Color.MidnightBlue
        Me.opt_Days.Location = New System.Drawing.Point(8, 19)
        Me.opt_Days.Name = "opt_Days"
        Me.opt_Days.Size = New System.Drawing.Size(100, 17)
        Me.opt_Days.TabIndex = 6
        Me.opt_Days.TabStop = True
        Me.opt_Days.Text = "Días sin operar:"
        Me.opt_Days.UseVisualStyleBackColor = True
        '
        'opt_NeverOp
        '
        Me.opt_NeverOp.AutoSize = True
        Me.opt_NeverOp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.opt_NeverOp.Location = New System.Drawing.Point(8, 41)
        Me.opt_NeverOp.Name = "opt_NeverOp"
        Me.opt_NeverOp.Size = New System.Drawing.Size(101, 17)
        Me.opt_NeverOp.TabIndex = 5
        Me.opt_NeverOp.Text = "Sin operaciones"
        Me.opt_NeverOp.UseVisualStyleBackColor = True
        '
        'gpoBox
        '
        Me.gpoBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpoBox.Controls.Add(Me.DataGrid1)
        Me.gpoBox.Location = New System.Drawing.Point(14, 212)
        Me.gpoBox.Name = "gpoBox"
        Me.gpoBox.Size = New System.Drawing.Size(858, 232)
        Me.gpoBox.TabIndex = 40
        Me.gpoBox.TabStop = False
        Me.gpoBox.Text = "Resultados:"
        '
        'DataGrid1
        '
        Me.DataGrid1.FilterBar = True
        Me.DataGrid1.GroupByCaption = "Drag a column header here to group by that column"
        Me.DataGrid1.Images.Add(CType(resources.GetObject("DataGrid1.Images"), System.Drawing.Image))
        Me.DataGrid1.Location = New System.Drawing.Point(6, 19)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DataGrid1.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DataGrid1.PreviewInfo.ZoomFactor = 75.0R
        Me.DataGrid1.PrintInfo.PageSettings = CType(resources.GetObject("DataGrid1.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DataGrid1.Size = New System.Drawing.Size(846, 205)
        Me.DataGrid1.TabIndex = 8
        Me.DataGrid1.Text = "C1TrueDBGrid1"
        Me.DataGrid1.PropBag = resources.GetString("DataGrid1.PropBag")
        '
        'cmbProducto
        '
        Me.cmbProducto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProducto.Location = New System.Drawing.Point(49, 19)
        Me.cmbProducto.Name = "cmbProducto"
        Me.cmbProducto.Size = New System.Drawing.Size(277, 21)
        Me.cmbProducto.TabIndex = 41
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(740, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 12)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Producto"
        Me.Label2.Visible = False
        '
        'dtpFechaInicio
        '
        Me.dtpFechaInicio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFechaInicio.Location = New System.Drawing.Point(816, 116)
        Me.dtpFechaInicio.Name = "dtpFechaInicio"
        Me.dtpFechaInicio.Size = New System.Drawing.Size(104, 20)
        Me.dtpFechaInicio.TabIndex = 43
        Me.dtpFechaInicio.Visible = False
        '
        'lblFin
        '
        Me.lblFin.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFin.Location = New System.Drawing.Point(742, 142)
        Me.lblFin.Name = "lblFin"
        Me.lblFin.Size = New System.Drawing.Size(64, 16)
        Me.lblFin.TabIndex = 46
        Me.lblFin.Text = "Fecha Final"
        Me.lblFin.Visible = False
        '
        'lblInicio
        '
        Me.lblInicio.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblInicio.Location = New System.Drawing.Point(742, 120)
        Me.lblInicio.Name = "lblInicio"
        Me.lblInicio.Size = New System.Drawing.Size(72, 16)
        Me.lblInicio.TabIndex = 45
        Me.lblInicio.Text = "Fecha Inicial"
        Me.lblInicio.Visible = False
        '
        'dtpFechaFin
        '
        Me.dtpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFechaFin.Location = New System.Drawing.Point(818, 138)
        Me.dtpFechaFin.Name = "dtpFechaFin"
        Me.dtpFechaFin.Size = New System.Drawing.Size(104, 20)
        Me.dtpFechaFin.TabIndex = 44
        Me.dtpFechaFin.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbProducto)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(350, 52)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Producto"
        '
        'DormatAccount
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(884, 456)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.dtpFechaInicio)
        Me.Controls.Add(Me.lblFin)
        Me.Controls.Add(Me.lblInicio)
        Me.Controls.Add(Me.dtpFechaFin)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.gpoBox)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tlbInusualesDivisas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "DormatAccount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cuentas Dormidas"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gpoBox.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tlbInusualesDivisas As System.Windows.Forms.ToolBar
    Friend WithEvents btnConsultar As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnExportar As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnRefrescar As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSalir As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents opt_Days As System.Windows.Forms.RadioButton
    Friend WithEvents opt_NeverOp As System.Windows.Forms.RadioButton
    Friend WithEvents opt_All As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_Dias As System.Windows.Forms.Label
    Friend WithEvents txt_Dias As System.Windows.Forms.TextBox
    Friend WithEvents cmbProducto As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFin As System.Windows.Forms.Label
    Friend WithEvents lblInicio As System.Windows.Forms.Label
    Friend WithEvents dtpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGrid1 As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents gpoBox As System.Windows.Forms.GroupBox
End Class
