<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMFraccionadas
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMFraccionadas))
        Me.tlbCliente = New System.Windows.Forms.ToolBar
        Me.btnBuscar = New System.Windows.Forms.ToolBarButton
        Me.btnExportar = New System.Windows.Forms.ToolBarButton
        Me.btnLimpiar = New System.Windows.Forms.ToolBarButton
        Me.btnSalir = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PersistentRepository1 = New DevExpress.XtraEditors.Repository.PersistentRepository
        Me.dtpFechaInicial = New System.Windows.Forms.DateTimePicker
        Me.dtpFechaFinal = New System.Windows.Forms.DateTimePicker
        Me.dgvFraccionada = New System.Windows.Forms.DataGridView
        Me.cboEstatus = New System.Windows.Forms.ComboBox
        Me.lblEstatus = New System.Windows.Forms.Label
        Me.lblFrac = New System.Windows.Forms.Label
        Me.lblDetFra = New System.Windows.Forms.Label
        Me.txtTotFrac = New System.Windows.Forms.TextBox
        Me.txtTotFraccionada = New System.Windows.Forms.TextBox
        Me.Flgdetalle = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.cmbCliente = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboProducto = New System.Windows.Forms.ComboBox
        Me.txtCuenta = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.dgvFraccionada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Flgdetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlbCliente
        '
        Me.tlbCliente.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tlbCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlbCliente.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnBuscar, Me.btnExportar, Me.btnLimpiar, Me.btnSalir})
        Me.tlbCliente.ButtonSize = New System.Drawing.Size(75, 40)
        Me.tlbCliente.DropDownArrows = True
        Me.tlbCliente.ImageList = Me.ImageList1
        Me.tlbCliente.Location = New System.Drawing.Point(0, 0)
        Me.tlbCliente.Name = "tlbCliente"
        Me.tlbCliente.ShowToolTips = True
        Me.tlbCliente.Size = New System.Drawing.Size(875, 43)
        Me.tlbCliente.TabIndex = 0
        '
        'btnBuscar
        '
        Me.btnBuscar.ImageIndex = 1
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Text = "Buscar"
        '
        'btnExportar
        '
        Me.btnExportar.ImageIndex = 2
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Text = "Exportar"
        '
        'btnLimpiar
        '
        Me.btnLimpiar.ImageIndex = 3
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Text = "Limpiar"
        '
        'btnSalir
        '
        Me.btnSalir.ImageIndex = 0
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
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(28, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Cliente:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(282, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Fecha Final:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(28, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Fecha Inicial:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpFechaInicial
        '
        Me.dtpFechaInicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaInicial.Location = New System.Drawing.Point(134, 57)
        Me.dtpFechaInicial.Name = "dtpFechaInicial"
        Me.dtpFechaInicial.Size = New System.Drawing.Size(120, 20)
        Me.dtpFechaInicial.TabIndex = 2
        '
        'dtpFechaFinal
        '
        Me.dtpFechaFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaFinal.Location = New System.Drawing.Point(382, 56)
        Me.dtpFechaFinal.Name = "dtpFechaFinal"
        Me.dtpFechaFinal.Size = New System.Drawing.Size(120, 20)
        Me.dtpFechaFinal.TabIndex = 4
        '
        'dgvFraccionada
        '
        Me.dgvFraccionada.AllowUserToAddRows = False
        Me.dgvFraccionada.AllowUserToDeleteRows = False
        Me.dgvFraccionada.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvFraccionada.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvFraccionada.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFraccionada.Location = New System.Drawing.Point(31, 143)
        Me.dgvFraccionada.Name = "dgvFraccionada"
        Me.dgvFraccionada.RowTemplate.Height = 18
        Me.dgvFraccionada.RowTemplate.ReadOnly = True
        Me.dgvFraccionada.Size = New System.Drawing.Size(816, 157)
        Me.dgvFraccionada.TabIndex = 11
        '
        'cboEstatus
        '
        Me.cboEstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEstatus.FormattingEnabled = True
        Me.cboEstatus.Location = New System.Drawing.Point(134, 113)
        Me.cboEstatus.Name = "cboEstatus"
        Me.cboEstatus.Size = New System.Drawing.Size(215, 21)
        Me.cboEstatus.TabIndex = 6
        '
        'lblEstatus
        '
        Me.lblEstatus.AutoSize = True
        Me.lblEstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstatus.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblEstatus.Location = New System.Drawing.Point(28, 117)
        Me.lblEstatus.Name = "lblEstatus"
        Me.lblEstatus.Size = New System.Drawing.Size(49, 13)
        Me.lblEstatus.TabIndex = 5
        Me.lblEstatus.Text = "Estatus"
        '
        'lblFrac
        '
        Me.lblFrac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFrac.AutoSize = True
        Me.lblFrac.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFrac.Location = New System.Drawing.Point(696, 306)
        Me.lblFrac.Name = "lblFrac"
        Me.lblFrac.Size = New System.Drawing.Size(98, 13)
        Me.lblFrac.TabIndex = 14
        Me.lblFrac.Text = "Total Fraccionadas"
        Me.lblFrac.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDetFra
        '
        Me.lblDetFra.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDetFra.AutoSize = True
        Me.lblDetFra.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblDetFra.Location = New System.Drawing.Point(696, 509)
        Me.lblDetFra.Name = "lblDetFra"
        Me.lblDetFra.Size = New System.Drawing.Size(67, 13)
        Me.lblDetFra.TabIndex = 16
        Me.lblDetFra.Text = "Total Detalle"
        '
        'txtTotFrac
        '
        Me.txtTotFrac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotFrac.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotFrac.Enabled = False
        Me.txtTotFrac.Location = New System.Drawing.Point(804, 306)
        Me.txtTotFrac.Name = "txtTotFrac"
        Me.txtTotFrac.Size = New System.Drawing.Size(38, 13)
        Me.txtTotFrac.TabIndex = 15
        Me.txtTotFrac.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotFraccionada
        '
        Me.txtTotFraccionada.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotFraccionada.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotFraccionada.Enabled = False
        Me.txtTotFraccionada.Location = New System.Drawing.Point(804, 512)
        Me.txtTotFraccionada.Name = "txtTotFraccionada"
        Me.txtTotFraccionada.Size = New System.Drawing.Size(38, 13)
        Me.txtTotFraccionada.TabIndex = 17
        Me.txtTotFraccionada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Flgdetalle
        '
        Me.Flgdetalle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flgdetalle.CaptionHeight = 17
        Me.Flgdetalle.GroupByCaption = "Drag a column header here to group by that column"
        Me.Flgdetalle.Images.Add(CType(resources.GetObject("Flgdetalle.Images"), System.Drawing.Image))
        Me.Flgdetalle.Location = New System.Drawing.Point(31, 327)
        Me.Flgdetalle.Name = "Flgdetalle"
        Me.Flgdetalle.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.Flgdetalle.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.Flgdetalle.PreviewInfo.ZoomFactor = 75
        Me.Flgdetalle.PrintInfo.PageSettings = CType(resources.GetObject("Flgdetalle.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.Flgdetalle.RowHeight = 15
        Me.Flgdetalle.Size = New System.Drawing.Size(816, 162)
        Me.Flgdetalle.TabIndex = 13
        Me.Flgdetalle.Text = "Resultados"
        Me.Flgdetalle.PropBag = resources.GetString("Flgdetalle.PropBag")
        '
        'cmbCliente
        '
        Me.cmbCliente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCliente.DropDownWidth = 490
        Me.cmbCliente.Location = New System.Drawing.Point(134, 86)
        Me.cmbCliente.Name = "cmbCliente"
        Me.cmbCliente.Size = New System.Drawing.Size(368, 21)
        Me.cmbCliente.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(558, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Producto:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboProducto
        '
        Me.cboProducto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProducto.FormattingEnabled = True
        Me.cboProducto.Location = New System.Drawing.Point(631, 56)
        Me.cboProducto.Name = "cboProducto"
        Me.cboProducto.Size = New System.Drawing.Size(216, 21)
        Me.cboProducto.TabIndex = 19
        '
        'txtCuenta
        '
        Me.txtCuenta.Location = New System.Drawing.Point(632, 87)
        Me.txtCuenta.Name = "txtCuenta"
        Me.txtCuenta.Size = New System.Drawing.Size(215, 20)
        Me.txtCuenta.TabIndex = 38
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(558, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Cuenta:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FRMFraccionadas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(875, 545)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCuenta)
        Me.Controls.Add(Me.cboProducto)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbCliente)
        Me.Controls.Add(Me.Flgdetalle)
        Me.Controls.Add(Me.txtTotFraccionada)
        Me.Controls.Add(Me.txtTotFrac)
        Me.Controls.Add(Me.lblDetFra)
        Me.Controls.Add(Me.lblFrac)
        Me.Controls.Add(Me.lblEstatus)
        Me.Controls.Add(Me.cboEstatus)
        Me.Controls.Add(Me.dgvFraccionada)
        Me.Controls.Add(Me.dtpFechaFinal)
        Me.Controls.Add(Me.dtpFechaInicial)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tlbCliente)
        Me.ForeColor = System.Drawing.Color.MidnightBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRMFraccionadas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Reporte Fraccionadas"
        CType(Me.dgvFraccionada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Flgdetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbCliente As System.Windows.Forms.ComboBox
    Friend WithEvents Flgdetalle As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents txtTotFraccionada As System.Windows.Forms.TextBox
    Friend WithEvents txtTotFrac As System.Windows.Forms.TextBox
    Friend WithEvents lblDetFra As System.Windows.Forms.Label
    Friend WithEvents lblFrac As System.Windows.Forms.Label
    Friend WithEvents lblEstatus As System.Windows.Forms.Label
    Friend WithEvents cboEstatus As System.Windows.Forms.ComboBox
    Friend WithEvents dgvFraccionada As System.Windows.Forms.DataGridView
    Friend WithEvents dtpFechaFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents tlbCliente As System.Windows.Forms.ToolBar
    Friend WithEvents btnBuscar As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnExportar As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnLimpiar As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSalir As System.Windows.Forms.ToolBarButton
    Friend WithEvents PersistentRepository1 As DevExpress.XtraEditors.Repository.PersistentRepository
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboProducto As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
