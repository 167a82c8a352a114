<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientesBol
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblOrganismo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tlbInusualesDivisas As System.Windows.Forms.ToolBar
    Friend WithEvents btnConsultar As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnExportar As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSalir As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblNombreFigura As System.Windows.Forms.Label
    Friend WithEvents btnRefrescar As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents cmbPorcentaje As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPais As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOrganismo As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblfecha As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents dataGrid1 As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents lblResultados As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientesBol))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.cmbPorcentaje = New System.Windows.Forms.ComboBox()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.cmbOrganismo = New System.Windows.Forms.ComboBox()
        Me.lblOrganismo = New System.Windows.Forms.Label()
        Me.lblNombreFigura = New System.Windows.Forms.Label()
        Me.cmbPais = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dataGrid1 = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.lblResultados = New System.Windows.Forms.Label()
        Me.tlbInusualesDivisas = New System.Windows.Forms.ToolBar()
        Me.btnConsultar = New System.Windows.Forms.ToolBarButton()
        Me.btnExportar = New System.Windows.Forms.ToolBarButton()
        Me.btnRefrescar = New System.Windows.Forms.ToolBarButton()
        Me.btnSalir = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblfecha = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.cmbStatus)
        Me.GroupBox1.Controls.Add(Me.txtCliente)
        Me.GroupBox1.Controls.Add(Me.cmbPorcentaje)
        Me.GroupBox1.Controls.Add(Me.lblPorcentaje)
        Me.GroupBox1.Controls.Add(Me.cmbOrganismo)
        Me.GroupBox1.Controls.Add(Me.lblOrganismo)
        Me.GroupBox1.Controls.Add(Me.lblNombreFigura)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(882, 60)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Parámetros de búsqueda"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblStatus.Location = New System.Drawing.Point(309, 16)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(42, 13)
        Me.lblStatus.TabIndex = 9
        Me.lblStatus.Text = "Estatus"
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Location = New System.Drawing.Point(309, 33)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(121, 21)
        Me.cmbStatus.TabIndex = 8
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(446, 34)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(164, 20)
        Me.txtCliente.TabIndex = 6
        '
        'cmbPorcentaje
        '
        Me.cmbPorcentaje.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPorcentaje.Location = New System.Drawing.Point(172, 34)
        Me.cmbPorcentaje.Name = "cmbPorcentaje"
        Me.cmbPorcentaje.Size = New System.Drawing.Size(121, 21)
        Me.cmbPorcentaje.TabIndex = 5
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblPorcentaje.Location = New System.Drawing.Point(172, 16)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(58, 16)
        Me.lblPorcentaje.TabIndex = 4
        Me.lblPorcentaje.Text = "Porcentaje"
        '
        'cmbOrganismo
        '
        Me.cmbOrganismo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrganismo.Location = New System.Drawing.Point(6, 35)
        Me.cmbOrganismo.Name = "cmbOrganismo"
        Me.cmbOrganismo.Size = New System.Drawing.Size(160, 21)
        Me.cmbOrganismo.TabIndex = 1
        '
        'lblOrganismo
        '
        Me.lblOrganismo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblOrganismo.Location = New System.Drawing.Point(6, 16)
        Me.lblOrganismo.Name = "lblOrganismo"
        Me.lblOrganismo.Size = New System.Drawing.Size(62, 16)
        Me.lblOrganismo.TabIndex = 0
        Me.lblOrganismo.Text = "Organismo"
        '
        'lblNombreFigura
        '
        Me.lblNombreFigura.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblNombreFigura.Location = New System.Drawing.Point(446, 16)
        Me.lblNombreFigura.Name = "lblNombreFigura"
        Me.lblNombreFigura.Size = New System.Drawing.Size(132, 16)
        Me.lblNombreFigura.TabIndex = 7
        Me.lblNombreFigura.Text = "Cliente"
        Me.lblNombreFigura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPais
        '
        Me.cmbPais.Location = New System.Drawing.Point(836, 38)
        Me.cmbPais.Name = "cmbPais"
        Me.cmbPais.Size = New System.Drawing.Size(122, 21)
        Me.cmbPais.TabIndex = 3
        Me.cmbPais.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(801, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "País"
        Me.Label2.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dataGrid1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 132)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(882, 278)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Resultados"
        '
        'dataGrid1
        '
        Me.dataGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGrid1.CaptionHeight = 17
        Me.dataGrid1.FilterBar = True
        Me.dataGrid1.GroupByCaption = "Drag a column header here to group by that column"
        Me.dataGrid1.Images.Add(CType(resources.GetObject("dataGrid1.Images"), System.Drawing.Image))
        Me.dataGrid1.Location = New System.Drawing.Point(6, 21)
        Me.dataGrid1.Name = "dataGrid1"
        Me.dataGrid1.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.dataGrid1.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.dataGrid1.PreviewInfo.ZoomFactor = 75.0R
        Me.dataGrid1.PrintInfo.PageSettings = CType(resources.GetObject("dataGrid1.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.dataGrid1.RowHeight = 15
        Me.dataGrid1.Size = New System.Drawing.Size(870, 251)
        Me.dataGrid1.TabIndex = 61
        Me.dataGrid1.Text = "C1TrueDBGrid1"
        Me.dataGrid1.PropBag = resources.GetString("dataGrid1.PropBag")
        '
        'lblResultados
        '
        Me.lblResultados.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblResultados.Location = New System.Drawing.Point(15, 414)
        Me.lblResultados.Name = "lblResultados"
        Me.lblResultados.Size = New System.Drawing.Size(134, 12)
        Me.lblResultados.TabIndex = 2
        Me.lblResultados.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlbInusualesDivisas
        '
        Me.tlbInusualesDivisas.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnConsultar, Me.btnExportar, Me.btnRefrescar, Me.btnSalir})
        Me.tlbInusualesDivisas.ButtonSize = New System.Drawing.Size(75, 40)
        Me.tlbInusualesDivisas.DropDownArrows = True
        Me.tlbInusualesDivisas.ImageList = Me.ImageList1
        Me.tlbInusualesDivisas.Location = New System.Drawing.Point(0, 0)
        Me.tlbInusualesDivisas.Name = "tlbInusualesDivisas"
        Me.tlbInusualesDivisas.ShowToolTips = True
        Me.tlbInusualesDivisas.Size = New System.Drawing.Size(906, 42)
        Me.tlbInusualesDivisas.TabIndex = 15
        '
        'btnConsultar
        '
        Me.btnConsultar.ImageIndex = 1
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Text = "Buscar"
        '
        'btnExportar
        '
        Me.btnExportar.ImageIndex = 2
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Text = "Exportar"
        '
        'btnRefrescar
        '
        Me.btnRefrescar.ImageIndex = 0
        Me.btnRefrescar.Name = "btnRefrescar"
        Me.btnRefrescar.Text = "Refrescar"
        '
        'btnSalir
        '
        Me.btnSalir.ImageIndex = 3
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Text = "Cerrar"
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
        'lblfecha
        '
        Me.lblfecha.AutoSize = True
        Me.lblfecha.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblfecha.Location = New System.Drawing.Point(12, 111)
        Me.lblfecha.Name = "lblfecha"
        Me.lblfecha.Size = New System.Drawing.Size(39, 13)
        Me.lblfecha.TabIndex = 16
        Me.lblfecha.Text = "Label4"
        Me.lblfecha.Visible = False
        '
        'ClientesBol
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(906, 440)
        Me.Controls.Add(Me.lblResultados)
        Me.Controls.Add(Me.lblfecha)
        Me.Controls.Add(Me.tlbInusualesDivisas)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmbPais)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ClientesBol"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clientes boletinados"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
