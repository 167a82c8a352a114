<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNewInsuales
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNewInsuales))
        Me.Label1 = New System.Windows.Forms.Label
        Me.CMBProducto = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.DTMFecha1 = New System.Windows.Forms.DateTimePicker
        Me.DTMFecha2 = New System.Windows.Forms.DateTimePicker
        Me.BTConsultar = New System.Windows.Forms.Button
        Me.BTLimpiar = New System.Windows.Forms.Button
        Me.CHKCap = New System.Windows.Forms.CheckBox
        Me.GridCentral = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.Label6 = New System.Windows.Forms.Label
        Me.BntSalie = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.BtnConsultar = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.CMBCliente = New System.Windows.Forms.ComboBox
        Me.cmbCuenta = New System.Windows.Forms.ComboBox
        CType(Me.GridCentral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(10, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Producto"
        '
        'CMBProducto
        '
        Me.CMBProducto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMBProducto.FormattingEnabled = True
        Me.CMBProducto.Location = New System.Drawing.Point(12, 33)
        Me.CMBProducto.Name = "CMBProducto"
        Me.CMBProducto.Size = New System.Drawing.Size(207, 21)
        Me.CMBProducto.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(235, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Cliente"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(640, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Cuenta"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(13, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Fecha Inicial"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(238, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Fecha Final"
        '
        'DTMFecha1
        '
        Me.DTMFecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTMFecha1.Location = New System.Drawing.Point(14, 79)
        Me.DTMFecha1.Name = "DTMFecha1"
        Me.DTMFecha1.Size = New System.Drawing.Size(205, 20)
        Me.DTMFecha1.TabIndex = 8
        '
        'DTMFecha2
        '
        Me.DTMFecha2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTMFecha2.Location = New System.Drawing.Point(237, 80)
        Me.DTMFecha2.Name = "DTMFecha2"
        Me.DTMFecha2.Size = New System.Drawing.Size(203, 20)
        Me.DTMFecha2.TabIndex = 9
        '
        'BTConsultar
        '
        Me.BTConsultar.Location = New System.Drawing.Point(651, 73)
        Me.BTConsultar.Name = "BTConsultar"
        Me.BTConsultar.Size = New System.Drawing.Size(83, 25)
        Me.BTConsultar.TabIndex = 10
        Me.BTConsultar.Text = "Consultar"
        Me.BTConsultar.UseVisualStyleBackColor = True
        Me.BTConsultar.Visible = False
        '
        'BTLimpiar
        '
        Me.BTLimpiar.Location = New System.Drawing.Point(747, 74)
        Me.BTLimpiar.Name = "BTLimpiar"
        Me.BTLimpiar.Size = New System.Drawing.Size(83, 25)
        Me.BTLimpiar.TabIndex = 11
        Me.BTLimpiar.Text = "Limpiar"
        Me.BTLimpiar.UseVisualStyleBackColor = True
        Me.BTLimpiar.Visible = False
        '
        'CHKCap
        '
        Me.CHKCap.AutoSize = True
        Me.CHKCap.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CHKCap.Location = New System.Drawing.Point(465, 81)
        Me.CHKCap.Name = "CHKCap"
        Me.CHKCap.Size = New System.Drawing.Size(80, 17)
        Me.CHKCap.TabIndex = 12
        Me.CHKCap.Text = "Capturadas"
        Me.CHKCap.UseVisualStyleBackColor = True
        Me.CHKCap.Visible = False
        '
        'GridCentral
        '
        Me.GridCentral.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridCentral.FilterBar = True
        Me.GridCentral.GroupByCaption = "Drag a column header here to group by that column"
        Me.GridCentral.Images.Add(CType(resources.GetObject("GridCentral.Images"), System.Drawing.Image))
        Me.GridCentral.Location = New System.Drawing.Point(12, 106)
        Me.GridCentral.Name = "GridCentral"
        Me.GridCentral.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.GridCentral.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.GridCentral.PreviewInfo.ZoomFactor = 75
        Me.GridCentral.PrintInfo.PageSettings = CType(resources.GetObject("GridCentral.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.GridCentral.Size = New System.Drawing.Size(817, 248)
        Me.GridCentral.TabIndex = 1
        Me.GridCentral.Text = "Resultados"
        Me.GridCentral.PropBag = resources.GetString("GridCentral.PropBag")
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(20, 357)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Label6"
        Me.Label6.Visible = False
        '
        'BntSalie
        '
        Me.BntSalie.BackColor = System.Drawing.Color.Ivory
        Me.BntSalie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BntSalie.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BntSalie.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BntSalie.Location = New System.Drawing.Point(846, 318)
        Me.BntSalie.Name = "BntSalie"
        Me.BntSalie.Size = New System.Drawing.Size(106, 33)
        Me.BntSalie.TabIndex = 106
        Me.BntSalie.Text = "Cerrar"
        Me.BntSalie.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button1.Location = New System.Drawing.Point(846, 279)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(106, 33)
        Me.Button1.TabIndex = 104
        Me.Button1.Text = "Limpiar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BtnConsultar
        '
        Me.BtnConsultar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.BtnConsultar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BtnConsultar.Location = New System.Drawing.Point(846, 240)
        Me.BtnConsultar.Name = "BtnConsultar"
        Me.BtnConsultar.Size = New System.Drawing.Size(106, 33)
        Me.BtnConsultar.TabIndex = 103
        Me.BtnConsultar.Text = "Buscar"
        Me.BtnConsultar.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Ivory
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button2.Location = New System.Drawing.Point(846, 106)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(106, 35)
        Me.Button2.TabIndex = 107
        Me.Button2.Text = "Busqueda por Nombre..."
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'CMBCliente
        '
        Me.CMBCliente.DropDownWidth = 490
        Me.CMBCliente.Location = New System.Drawing.Point(238, 32)
        Me.CMBCliente.Name = "CMBCliente"
        Me.CMBCliente.Size = New System.Drawing.Size(394, 21)
        Me.CMBCliente.TabIndex = 108
        '
        'cmbCuenta
        '
        Me.cmbCuenta.Location = New System.Drawing.Point(643, 32)
        Me.cmbCuenta.Name = "cmbCuenta"
        Me.cmbCuenta.Size = New System.Drawing.Size(190, 21)
        Me.cmbCuenta.TabIndex = 109
        '
        'FrmNewInsuales
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(962, 383)
        Me.Controls.Add(Me.GridCentral)
        Me.Controls.Add(Me.cmbCuenta)
        Me.Controls.Add(Me.CMBCliente)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.BntSalie)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtnConsultar)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CHKCap)
        Me.Controls.Add(Me.BTLimpiar)
        Me.Controls.Add(Me.BTConsultar)
        Me.Controls.Add(Me.DTMFecha2)
        Me.Controls.Add(Me.DTMFecha1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CMBProducto)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNewInsuales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Captura de operaciones inusuales"
        CType(Me.GridCentral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CMBProducto As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DTMFecha1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTMFecha2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents BTConsultar As System.Windows.Forms.Button
    Friend WithEvents BTLimpiar As System.Windows.Forms.Button
    Friend WithEvents CHKCap As System.Windows.Forms.CheckBox
    Friend WithEvents GridCentral As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BntSalie As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BtnConsultar As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CMBCliente As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCuenta As System.Windows.Forms.ComboBox
End Class
