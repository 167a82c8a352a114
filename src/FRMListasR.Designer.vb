<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMListasR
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMListasR))
        Me.grd_Busqueda = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.opt_EstatusTodos = New System.Windows.Forms.RadioButton()
        Me.opt_EstatusInactivo = New System.Windows.Forms.RadioButton()
        Me.opt_EstatusActivo = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmdExportar = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.CmdBusqueda = New System.Windows.Forms.Button()
        Me.chk_Field3 = New System.Windows.Forms.CheckBox()
        Me.chk_Field2 = New System.Windows.Forms.CheckBox()
        Me.chk_Field1 = New System.Windows.Forms.CheckBox()
        Me.chk_Field0 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.opt_Exact = New System.Windows.Forms.RadioButton()
        Me.opt_Contents = New System.Windows.Forms.RadioButton()
        Me.opt_Free = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text_Busqueda = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtpais = New System.Windows.Forms.TextBox()
        Me.cmbPaises = New System.Windows.Forms.ComboBox()
        Me.cmbOrganismo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_Records = New System.Windows.Forms.Label()
        CType(Me.grd_Busqueda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grd_Busqueda
        '
        Me.grd_Busqueda.CaptionHeight = 17
        Me.grd_Busqueda.FilterBar = True
        Me.grd_Busqueda.GroupByCaption = "Drag a column header here to group by that column"
        Me.grd_Busqueda.Images.Add(CType(resources.GetObject("grd_Busqueda.Images"), System.Drawing.Image))
        Me.grd_Busqueda.Location = New System.Drawing.Point(12, 132)
        Me.grd_Busqueda.Name = "grd_Busqueda"
        Me.grd_Busqueda.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grd_Busqueda.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grd_Busqueda.PreviewInfo.ZoomFactor = 75.0R
        Me.grd_Busqueda.PrintInfo.PageSettings = CType(resources.GetObject("grd_Busqueda.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grd_Busqueda.RowHeight = 15
        Me.grd_Busqueda.Size = New System.Drawing.Size(935, 278)
        Me.grd_Busqueda.TabIndex = 59
        Me.grd_Busqueda.Text = "C1TrueDBGrid1"
        Me.grd_Busqueda.PropBag = resources.GetString("grd_Busqueda.PropBag")
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.opt_EstatusTodos)
        Me.Panel2.Controls.Add(Me.opt_EstatusInactivo)
        Me.Panel2.Controls.Add(Me.opt_EstatusActivo)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Location = New System.Drawing.Point(388, 87)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(291, 27)
        Me.Panel2.TabIndex = 22
        '
        'opt_EstatusTodos
        '
        Me.opt_EstatusTodos.AutoSize = True
        Me.opt_EstatusTodos.ForeColor = System.Drawing.Color.MidnightBlue
        Me.opt_EstatusTodos.Location = New System.Drawing.Point(232, 4)
        Me.opt_EstatusTodos.Name = "opt_EstatusTodos"
        Me.opt_EstatusTodos.Size = New System.Drawing.Size(59, 19)
        Me.opt_EstatusTodos.TabIndex = 43
        Me.opt_EstatusTodos.TabStop = True
        Me.opt_EstatusTodos.Text = "Todos"
        Me.opt_EstatusTodos.UseVisualStyleBackColor = True
        '
        'opt_EstatusInactivo
        '
        Me.opt_EstatusInactivo.AutoSize = True
        Me.opt_EstatusInactivo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.opt_EstatusInactivo.Location = New System.Drawing.Point(140, 6)
        Me.opt_EstatusInactivo.Name = "opt_EstatusInactivo"
        Me.opt_EstatusInactivo.Size = New System.Drawing.Size(66, 19)
        Me.opt_EstatusInactivo.TabIndex = 42
        Me.opt_EstatusInactivo.TabStop = True
        Me.opt_EstatusInactivo.Text = "Inactivo"
        Me.opt_EstatusInactivo.UseVisualStyleBackColor = True
        '
        'opt_EstatusActivo
        '
        Me.opt_EstatusActivo.AutoSize = True
        Me.opt_EstatusActivo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.opt_EstatusActivo.Location = New System.Drawing.Point(58, 6)
        Me.opt_EstatusActivo.Name = "opt_EstatusActivo"
        Me.opt_EstatusActivo.Size = New System.Drawing.Size(56, 19)
        Me.opt_EstatusActivo.TabIndex = 41
        Me.opt_EstatusActivo.TabStop = True
        Me.opt_EstatusActivo.Text = "Activo"
        Me.opt_EstatusActivo.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(7, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 15)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Estatus"
        '
        'CmdExportar
        '
        Me.CmdExportar.Location = New System.Drawing.Point(835, 43)
        Me.CmdExportar.Name = "CmdExportar"
        Me.CmdExportar.Size = New System.Drawing.Size(96, 29)
        Me.CmdExportar.TabIndex = 21
        Me.CmdExportar.Text = "Exportar"
        Me.CmdExportar.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(835, 75)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(96, 30)
        Me.cmdClose.TabIndex = 20
        Me.cmdClose.Text = "Cerrar"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'CmdBusqueda
        '
        Me.CmdBusqueda.Location = New System.Drawing.Point(835, 13)
        Me.CmdBusqueda.Name = "CmdBusqueda"
        Me.CmdBusqueda.Size = New System.Drawing.Size(96, 28)
        Me.CmdBusqueda.TabIndex = 19
        Me.CmdBusqueda.Text = "Buscar"
        Me.CmdBusqueda.UseVisualStyleBackColor = True
        '
        'chk_Field3
        '
        Me.chk_Field3.AutoSize = True
        Me.chk_Field3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_Field3.Location = New System.Drawing.Point(728, 51)
        Me.chk_Field3.Name = "chk_Field3"
        Me.chk_Field3.Size = New System.Drawing.Size(107, 19)
        Me.chk_Field3.TabIndex = 14
        Me.chk_Field3.Tag = "Observaciones"
        Me.chk_Field3.Text = "Observaciones"
        Me.chk_Field3.UseVisualStyleBackColor = True
        '
        'chk_Field2
        '
        Me.chk_Field2.AutoSize = True
        Me.chk_Field2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_Field2.Location = New System.Drawing.Point(728, 70)
        Me.chk_Field2.Name = "chk_Field2"
        Me.chk_Field2.Size = New System.Drawing.Size(78, 19)
        Me.chk_Field2.TabIndex = 13
        Me.chk_Field2.Tag = "CmpAux03"
        Me.chk_Field2.Text = "Direccion"
        Me.chk_Field2.UseVisualStyleBackColor = True
        Me.chk_Field2.Visible = False
        '
        'chk_Field1
        '
        Me.chk_Field1.AutoSize = True
        Me.chk_Field1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_Field1.Location = New System.Drawing.Point(728, 87)
        Me.chk_Field1.Name = "chk_Field1"
        Me.chk_Field1.Size = New System.Drawing.Size(52, 19)
        Me.chk_Field1.TabIndex = 12
        Me.chk_Field1.Tag = "observaciones"
        Me.chk_Field1.Text = "Alias"
        Me.chk_Field1.UseVisualStyleBackColor = True
        Me.chk_Field1.Visible = False
        '
        'chk_Field0
        '
        Me.chk_Field0.AutoSize = True
        Me.chk_Field0.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_Field0.Location = New System.Drawing.Point(728, 34)
        Me.chk_Field0.Name = "chk_Field0"
        Me.chk_Field0.Size = New System.Drawing.Size(71, 19)
        Me.chk_Field0.TabIndex = 11
        Me.chk_Field0.Tag = "Nombre"
        Me.chk_Field0.Text = "Nombre"
        Me.chk_Field0.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(725, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 15)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Buscar en:"
        '
        'opt_Exact
        '
        Me.opt_Exact.AutoSize = True
        Me.opt_Exact.ForeColor = System.Drawing.Color.MidnightBlue
        Me.opt_Exact.Location = New System.Drawing.Point(394, 69)
        Me.opt_Exact.Name = "opt_Exact"
        Me.opt_Exact.Size = New System.Drawing.Size(257, 19)
        Me.opt_Exact.TabIndex = 9
        Me.opt_Exact.TabStop = True
        Me.opt_Exact.Text = "Exacta (Todas las palabras suministradas)"
        Me.opt_Exact.UseVisualStyleBackColor = True
        '
        'opt_Contents
        '
        Me.opt_Contents.AutoSize = True
        Me.opt_Contents.ForeColor = System.Drawing.Color.MidnightBlue
        Me.opt_Contents.Location = New System.Drawing.Point(394, 50)
        Me.opt_Contents.Name = "opt_Contents"
        Me.opt_Contents.Size = New System.Drawing.Size(243, 19)
        Me.opt_Contents.TabIndex = 8
        Me.opt_Contents.TabStop = True
        Me.opt_Contents.Text = "Porcentaje (Porcentaje de coincidencia)"
        Me.opt_Contents.UseVisualStyleBackColor = True
        '
        'opt_Free
        '
        Me.opt_Free.AutoSize = True
        Me.opt_Free.ForeColor = System.Drawing.Color.MidnightBlue
        Me.opt_Free.Location = New System.Drawing.Point(394, 32)
        Me.opt_Free.Name = "opt_Free"
        Me.opt_Free.Size = New System.Drawing.Size(326, 19)
        Me.opt_Free.TabIndex = 7
        Me.opt_Free.TabStop = True
        Me.opt_Free.Text = "Aproximada (Req. una coincidencia, por aproximación)"
        Me.opt_Free.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(391, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Precisión"
        '
        'Text_Busqueda
        '
        Me.Text_Busqueda.Location = New System.Drawing.Point(116, 65)
        Me.Text_Busqueda.Name = "Text_Busqueda"
        Me.Text_Busqueda.Size = New System.Drawing.Size(245, 21)
        Me.Text_Busqueda.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtpais)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.CmdExportar)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Controls.Add(Me.CmdBusqueda)
        Me.Panel1.Controls.Add(Me.chk_Field3)
        Me.Panel1.Controls.Add(Me.chk_Field2)
        Me.Panel1.Controls.Add(Me.chk_Field1)
        Me.Panel1.Controls.Add(Me.chk_Field0)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.opt_Exact)
        Me.Panel1.Controls.Add(Me.opt_Contents)
        Me.Panel1.Controls.Add(Me.opt_Free)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Text_Busqueda)
        Me.Panel1.Controls.Add(Me.cmbPaises)
        Me.Panel1.Controls.Add(Me.cmbOrganismo)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(935, 117)
        Me.Panel1.TabIndex = 58
        '
        'txtpais
        '
        Me.txtpais.Location = New System.Drawing.Point(116, 40)
        Me.txtpais.Name = "txtpais"
        Me.txtpais.Size = New System.Drawing.Size(245, 21)
        Me.txtpais.TabIndex = 23
        '
        'cmbPaises
        '
        Me.cmbPaises.FormattingEnabled = True
        Me.cmbPaises.Location = New System.Drawing.Point(116, 39)
        Me.cmbPaises.Name = "cmbPaises"
        Me.cmbPaises.Size = New System.Drawing.Size(245, 23)
        Me.cmbPaises.TabIndex = 4
        Me.cmbPaises.Visible = False
        '
        'cmbOrganismo
        '
        Me.cmbOrganismo.FormattingEnabled = True
        Me.cmbOrganismo.Location = New System.Drawing.Point(116, 13)
        Me.cmbOrganismo.Name = "cmbOrganismo"
        Me.cmbOrganismo.Size = New System.Drawing.Size(245, 23)
        Me.cmbOrganismo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(13, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Nombre/Empresa"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(13, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "País"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(13, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Organismo"
        '
        'lbl_Records
        '
        Me.lbl_Records.AutoSize = True
        Me.lbl_Records.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Records.Location = New System.Drawing.Point(821, 413)
        Me.lbl_Records.Name = "lbl_Records"
        Me.lbl_Records.Size = New System.Drawing.Size(45, 15)
        Me.lbl_Records.TabIndex = 60
        Me.lbl_Records.Text = "Label7"
        Me.lbl_Records.Visible = False
        '
        'FRMListasR
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(957, 439)
        Me.Controls.Add(Me.grd_Busqueda)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbl_Records)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRMListasR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FRMListasR"
        CType(Me.grd_Busqueda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grd_Busqueda As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents opt_EstatusTodos As System.Windows.Forms.RadioButton
    Friend WithEvents opt_EstatusInactivo As System.Windows.Forms.RadioButton
    Friend WithEvents opt_EstatusActivo As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmdExportar As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdBusqueda As System.Windows.Forms.Button
    Friend WithEvents chk_Field3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Field2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Field1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Field0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents opt_Exact As System.Windows.Forms.RadioButton
    Friend WithEvents opt_Contents As System.Windows.Forms.RadioButton
    Friend WithEvents opt_Free As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Text_Busqueda As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbPaises As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOrganismo As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Records As System.Windows.Forms.Label
    Friend WithEvents txtpais As System.Windows.Forms.TextBox
End Class
