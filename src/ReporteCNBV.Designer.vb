<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReporteCNBV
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

    Friend WithEvents BTGenerar As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RDBInusual As System.Windows.Forms.RadioButton
    Friend WithEvents RDBRelevante As System.Windows.Forms.RadioButton
    Friend WithEvents BTParametros As System.Windows.Forms.Button
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RD24H As System.Windows.Forms.RadioButton
    Friend WithEvents DTPInicio As System.Windows.Forms.DateTimePicker

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteCNBV))
        Me.BTGenerar = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTPFinal = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BTParametros = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RD24H = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RDBInusual = New System.Windows.Forms.RadioButton()
        Me.RDBRelevante = New System.Windows.Forms.RadioButton()
        Me.DTPInicio = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BTGenerar
        '
        Me.BTGenerar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTGenerar.Location = New System.Drawing.Point(257, 191)
        Me.BTGenerar.Name = "BTGenerar"
        Me.BTGenerar.Size = New System.Drawing.Size(118, 24)
        Me.BTGenerar.TabIndex = 0
        Me.BTGenerar.Text = "Generar Reporte"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(396, 191)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 24)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Cerrar"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Generar Reporte "
        '
        'DTPFinal
        '
        Me.DTPFinal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTPFinal.Location = New System.Drawing.Point(249, 35)
        Me.DTPFinal.Name = "DTPFinal"
        Me.DTPFinal.Size = New System.Drawing.Size(88, 20)
        Me.DTPFinal.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(6, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Fecha Inicial"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.BTParametros)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.DTPInicio)
        Me.GroupBox1.Controls.Add(Me.DTPFinal)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(453, 133)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(180, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 20)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Fecha Final"
        '
        'BTParametros
        '
        Me.BTParametros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTParametros.Location = New System.Drawing.Point(343, 28)
        Me.BTParametros.Name = "BTParametros"
        Me.BTParametros.Size = New System.Drawing.Size(104, 39)
        Me.BTParametros.TabIndex = 15
        Me.BTParametros.Text = "Parámetros"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RD24H)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Controls.Add(Me.RDBInusual)
        Me.Panel1.Controls.Add(Me.RDBRelevante)
        Me.Panel1.Location = New System.Drawing.Point(9, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(424, 51)
        Me.Panel1.TabIndex = 14
        '
        'RD24H
        '
        Me.RD24H.AutoSize = True
        Me.RD24H.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RD24H.ForeColor = System.Drawing.Color.MidnightBlue
        Me.RD24H.Location = New System.Drawing.Point(331, 18)
        Me.RD24H.Name = "RD24H"
        Me.RD24H.Size = New System.Drawing.Size(92, 17)
        Me.RD24H.TabIndex = 4
        Me.RD24H.TabStop = True
        Me.RD24H.Text = "Inusuales 24H"
        Me.RD24H.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButton1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.RadioButton1.Location = New System.Drawing.Point(235, 11)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 30)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Internas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Preocupantes"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RDBInusual
        '
        Me.RDBInusual.AutoSize = True
        Me.RDBInusual.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RDBInusual.ForeColor = System.Drawing.Color.MidnightBlue
        Me.RDBInusual.Location = New System.Drawing.Point(130, 18)
        Me.RDBInusual.Name = "RDBInusual"
        Me.RDBInusual.Size = New System.Drawing.Size(69, 17)
        Me.RDBInusual.TabIndex = 1
        Me.RDBInusual.TabStop = True
        Me.RDBInusual.Text = "Inusuales"
        Me.RDBInusual.UseVisualStyleBackColor = True
        '
        'RDBRelevante
        '
        Me.RDBRelevante.AutoSize = True
        Me.RDBRelevante.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RDBRelevante.ForeColor = System.Drawing.Color.MidnightBlue
        Me.RDBRelevante.Location = New System.Drawing.Point(14, 18)
        Me.RDBRelevante.Name = "RDBRelevante"
        Me.RDBRelevante.Size = New System.Drawing.Size(78, 17)
        Me.RDBRelevante.TabIndex = 0
        Me.RDBRelevante.TabStop = True
        Me.RDBRelevante.Text = "Relevantes"
        Me.RDBRelevante.UseVisualStyleBackColor = True
        '
        'DTPInicio
        '
        Me.DTPInicio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTPInicio.Location = New System.Drawing.Point(86, 35)
        Me.DTPInicio.Name = "DTPInicio"
        Me.DTPInicio.Size = New System.Drawing.Size(88, 20)
        Me.DTPInicio.TabIndex = 13
        '
        'ReporteCNBV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(472, 227)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.BTGenerar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReporteCNBV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ReporteCNBV"
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
