<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRAlarmasKYC
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRAlarmasKYC))
        Me.GRDMasterRep = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.DTPPerfilT = New System.Windows.Forms.DateTimePicker
        Me.BTExportar = New System.Windows.Forms.Button
        Me.BTEjecutar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.CMBTipoReporte = New System.Windows.Forms.ComboBox
        CType(Me.GRDMasterRep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GRDMasterRep
        '
        Me.GRDMasterRep.AllowUpdate = False
        Me.GRDMasterRep.FilterBar = True
        Me.GRDMasterRep.GroupByCaption = "Drag a column header here to group by that column"
        Me.GRDMasterRep.Images.Add(CType(resources.GetObject("GRDMasterRep.Images"), System.Drawing.Image))
        Me.GRDMasterRep.Location = New System.Drawing.Point(8, 99)
        Me.GRDMasterRep.Name = "GRDMasterRep"
        Me.GRDMasterRep.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.GRDMasterRep.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.GRDMasterRep.PreviewInfo.ZoomFactor = 75
        Me.GRDMasterRep.PrintInfo.PageSettings = CType(resources.GetObject("GRDMasterRep.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.GRDMasterRep.Size = New System.Drawing.Size(779, 293)
        Me.GRDMasterRep.TabIndex = 3
        Me.GRDMasterRep.Text = "C1TrueDBGrid1"
        Me.GRDMasterRep.PropBag = resources.GetString("GRDMasterRep.PropBag")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.DTPPerfilT)
        Me.GroupBox1.Controls.Add(Me.BTExportar)
        Me.GroupBox1.Controls.Add(Me.BTEjecutar)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CMBTipoReporte)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(780, 85)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Parámetros"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(358, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 16)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Fecha"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTPPerfilT
        '
        Me.DTPPerfilT.CalendarFont = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPPerfilT.CalendarTitleBackColor = System.Drawing.Color.DarkBlue
        Me.DTPPerfilT.CalendarTitleForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DTPPerfilT.CustomFormat = "MMMM/   yyyy"
        Me.DTPPerfilT.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPPerfilT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPPerfilT.Location = New System.Drawing.Point(391, 45)
        Me.DTPPerfilT.Name = "DTPPerfilT"
        Me.DTPPerfilT.Size = New System.Drawing.Size(203, 22)
        Me.DTPPerfilT.TabIndex = 18
        '
        'BTExportar
        '
        Me.BTExportar.Location = New System.Drawing.Point(695, 38)
        Me.BTExportar.Name = "BTExportar"
        Me.BTExportar.Size = New System.Drawing.Size(81, 31)
        Me.BTExportar.TabIndex = 14
        Me.BTExportar.Text = "Exportar"
        Me.BTExportar.UseVisualStyleBackColor = True
        '
        'BTEjecutar
        '
        Me.BTEjecutar.Location = New System.Drawing.Point(608, 38)
        Me.BTEjecutar.Name = "BTEjecutar"
        Me.BTEjecutar.Size = New System.Drawing.Size(81, 31)
        Me.BTEjecutar.TabIndex = 13
        Me.BTEjecutar.Text = "Buscar"
        Me.BTEjecutar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(-5, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Tipo Alarma"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CMBTipoReporte
        '
        Me.CMBTipoReporte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMBTipoReporte.FormattingEnabled = True
        Me.CMBTipoReporte.Location = New System.Drawing.Point(2, 45)
        Me.CMBTipoReporte.Name = "CMBTipoReporte"
        Me.CMBTipoReporte.Size = New System.Drawing.Size(377, 21)
        Me.CMBTipoReporte.TabIndex = 11
        '
        'FRAlarmasKYC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(795, 400)
        Me.Controls.Add(Me.GRDMasterRep)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRAlarmasKYC"
        Me.Text = "Alarmas Perfil Transaccional"
        CType(Me.GRDMasterRep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GRDMasterRep As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BTEjecutar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CMBTipoReporte As System.Windows.Forms.ComboBox
    Friend WithEvents BTExportar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPPerfilT As System.Windows.Forms.DateTimePicker
End Class
