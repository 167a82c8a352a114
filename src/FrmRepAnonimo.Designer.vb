<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRepAnonimo
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRepAnonimo))
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbEstatus = New System.Windows.Forms.ComboBox
        Me.txtComentarios = New System.Windows.Forms.TextBox
        Me.btnSalir = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnGuardar = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtDatosPersona = New System.Windows.Forms.TextBox
        Me.txtReporte = New System.Windows.Forms.TextBox
        Me.GRDMasterRep = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtIdReporte = New System.Windows.Forms.TextBox
        Me.txtComenAnterior = New System.Windows.Forms.TextBox
        Me.txtEstatusAnterior = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFechaUltMod = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GRDMasterRep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(19, 460)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Estatus Reporte:"
        '
        'cmbEstatus
        '
        Me.cmbEstatus.FormattingEnabled = True
        Me.cmbEstatus.Location = New System.Drawing.Point(111, 457)
        Me.cmbEstatus.Name = "cmbEstatus"
        Me.cmbEstatus.Size = New System.Drawing.Size(194, 21)
        Me.cmbEstatus.TabIndex = 25
        '
        'txtComentarios
        '
        Me.txtComentarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtComentarios.Location = New System.Drawing.Point(3, 16)
        Me.txtComentarios.Multiline = True
        Me.txtComentarios.Name = "txtComentarios"
        Me.txtComentarios.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtComentarios.Size = New System.Drawing.Size(595, 68)
        Me.txtComentarios.TabIndex = 1
        '
        'btnSalir
        '
        Me.btnSalir.Location = New System.Drawing.Point(539, 451)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(73, 31)
        Me.btnSalir.TabIndex = 22
        Me.btnSalir.Text = "Cerrar"
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtComentarios)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 356)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(601, 87)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Comentarios Oficial de Cumplimiento:"
        '
        'btnGuardar
        '
        Me.btnGuardar.Location = New System.Drawing.Point(414, 451)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(107, 31)
        Me.btnGuardar.TabIndex = 21
        Me.btnGuardar.Text = "Guardar Estatus"
        Me.btnGuardar.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtDatosPersona)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 257)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(601, 87)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Datos de la Persona:"
        '
        'txtDatosPersona
        '
        Me.txtDatosPersona.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDatosPersona.Location = New System.Drawing.Point(3, 16)
        Me.txtDatosPersona.Multiline = True
        Me.txtDatosPersona.Name = "txtDatosPersona"
        Me.txtDatosPersona.ReadOnly = True
        Me.txtDatosPersona.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDatosPersona.Size = New System.Drawing.Size(595, 68)
        Me.txtDatosPersona.TabIndex = 1
        '
        'txtReporte
        '
        Me.txtReporte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReporte.Location = New System.Drawing.Point(3, 16)
        Me.txtReporte.Multiline = True
        Me.txtReporte.Name = "txtReporte"
        Me.txtReporte.ReadOnly = True
        Me.txtReporte.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtReporte.Size = New System.Drawing.Size(595, 68)
        Me.txtReporte.TabIndex = 0
        '
        'GRDMasterRep
        '
        Me.GRDMasterRep.AllowUpdate = False
        Me.GRDMasterRep.AllowUpdateOnBlur = False
        Me.GRDMasterRep.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GRDMasterRep.EditDropDown = False
        Me.GRDMasterRep.GroupByCaption = "Drag a column header here to group by that column"
        Me.GRDMasterRep.Images.Add(CType(resources.GetObject("GRDMasterRep.Images"), System.Drawing.Image))
        Me.GRDMasterRep.Location = New System.Drawing.Point(15, 13)
        Me.GRDMasterRep.Name = "GRDMasterRep"
        Me.GRDMasterRep.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.GRDMasterRep.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.GRDMasterRep.PreviewInfo.ZoomFactor = 75
        Me.GRDMasterRep.PrintInfo.PageSettings = CType(resources.GetObject("GRDMasterRep.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.GRDMasterRep.Size = New System.Drawing.Size(601, 146)
        Me.GRDMasterRep.TabIndex = 20
        Me.GRDMasterRep.Text = "C1TrueDBGrid1"
        Me.GRDMasterRep.PropBag = resources.GetString("GRDMasterRep.PropBag")
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtReporte)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 160)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(601, 87)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datos del Reporte:"
        '
        'txtIdReporte
        '
        Me.txtIdReporte.Location = New System.Drawing.Point(442, 483)
        Me.txtIdReporte.Name = "txtIdReporte"
        Me.txtIdReporte.Size = New System.Drawing.Size(23, 20)
        Me.txtIdReporte.TabIndex = 27
        Me.txtIdReporte.Visible = False
        '
        'txtComenAnterior
        '
        Me.txtComenAnterior.Location = New System.Drawing.Point(471, 483)
        Me.txtComenAnterior.Name = "txtComenAnterior"
        Me.txtComenAnterior.Size = New System.Drawing.Size(20, 20)
        Me.txtComenAnterior.TabIndex = 28
        Me.txtComenAnterior.Visible = False
        '
        'txtEstatusAnterior
        '
        Me.txtEstatusAnterior.Location = New System.Drawing.Point(501, 483)
        Me.txtEstatusAnterior.Name = "txtEstatusAnterior"
        Me.txtEstatusAnterior.Size = New System.Drawing.Size(20, 20)
        Me.txtEstatusAnterior.TabIndex = 29
        Me.txtEstatusAnterior.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(19, 487)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Fecha últ. modif:"
        '
        'txtFechaUltMod
        '
        Me.txtFechaUltMod.Location = New System.Drawing.Point(111, 483)
        Me.txtFechaUltMod.Name = "txtFechaUltMod"
        Me.txtFechaUltMod.ReadOnly = True
        Me.txtFechaUltMod.Size = New System.Drawing.Size(194, 20)
        Me.txtFechaUltMod.TabIndex = 31
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(325, 451)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 46)
        Me.Button1.TabIndex = 32
        Me.Button1.Text = "Agregar E-mail"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FrmRepAnonimo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 509)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtFechaUltMod)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtEstatusAnterior)
        Me.Controls.Add(Me.txtComenAnterior)
        Me.Controls.Add(Me.txtIdReporte)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbEstatus)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GRDMasterRep)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "FrmRepAnonimo"
        Me.Text = "Reporte Anónimo"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.GRDMasterRep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbEstatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtComentarios As System.Windows.Forms.TextBox
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDatosPersona As System.Windows.Forms.TextBox
    Friend WithEvents txtReporte As System.Windows.Forms.TextBox
    Friend WithEvents GRDMasterRep As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIdReporte As System.Windows.Forms.TextBox
    Friend WithEvents txtComenAnterior As System.Windows.Forms.TextBox
    Friend WithEvents txtEstatusAnterior As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFechaUltMod As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
