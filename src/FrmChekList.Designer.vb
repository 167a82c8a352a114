Partial Class FrmChekList
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents GrdBusqueda As System.Windows.Forms.DataGrid
    Friend WithEvents BTCumple As System.Windows.Forms.Button
    Friend WithEvents BTFaltantes As System.Windows.Forms.Button
    Friend WithEvents BTTodos As System.Windows.Forms.Button
    Friend WithEvents BTNCumple As System.Windows.Forms.Button
    Friend WithEvents PNTPPersona As System.Windows.Forms.Panel
    Friend WithEvents PNCumple As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BTCerrar As System.Windows.Forms.Button
    Friend WithEvents RDBFisica As System.Windows.Forms.RadioButton
    Friend WithEvents RDBMoral As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Chart1 As SoftwareFX.ChartFX.Chart
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BTExportar As System.Windows.Forms.Button
    Friend WithEvents BTRef As System.Windows.Forms.Button
    Friend WithEvents LBLComodin As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim SeriesAttributes1 As SoftwareFX.ChartFX.SeriesAttributes = New SoftwareFX.ChartFX.SeriesAttributes
        Dim SeriesAttributes2 As SoftwareFX.ChartFX.SeriesAttributes = New SoftwareFX.ChartFX.SeriesAttributes
        Dim TitleDockable1 As SoftwareFX.ChartFX.TitleDockable = New SoftwareFX.ChartFX.TitleDockable
        Me.GrdBusqueda = New System.Windows.Forms.DataGrid
        Me.BTCerrar = New System.Windows.Forms.Button
        Me.PNTPPersona = New System.Windows.Forms.Panel
        Me.RDBFisica = New System.Windows.Forms.RadioButton
        Me.RDBMoral = New System.Windows.Forms.RadioButton
        Me.PNCumple = New System.Windows.Forms.Panel
        Me.BTTodos = New System.Windows.Forms.Button
        Me.BTNCumple = New System.Windows.Forms.Button
        Me.BTCumple = New System.Windows.Forms.Button
        Me.BTFaltantes = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Chart1 = New SoftwareFX.ChartFX.Chart
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.BTExportar = New System.Windows.Forms.Button
        Me.LBLComodin = New System.Windows.Forms.Label
        Me.BTRef = New System.Windows.Forms.Button
        CType(Me.GrdBusqueda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PNTPPersona.SuspendLayout()
        Me.PNCumple.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrdBusqueda
        '
        Me.GrdBusqueda.BackColor = System.Drawing.Color.AliceBlue
        Me.GrdBusqueda.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.GrdBusqueda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GrdBusqueda.CaptionText = "Resultados"
        Me.GrdBusqueda.DataMember = ""
        Me.GrdBusqueda.FlatMode = True
        Me.GrdBusqueda.HeaderBackColor = System.Drawing.Color.WhiteSmoke
        Me.GrdBusqueda.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.GrdBusqueda.Location = New System.Drawing.Point(136, 16)
        Me.GrdBusqueda.Name = "GrdBusqueda"
        Me.GrdBusqueda.PreferredColumnWidth = 200
        Me.GrdBusqueda.PreferredRowHeight = 8
        Me.GrdBusqueda.ReadOnly = True
        Me.GrdBusqueda.Size = New System.Drawing.Size(464, 320)
        Me.GrdBusqueda.TabIndex = 7
        '
        'BTCerrar
        '
        Me.BTCerrar.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTCerrar.ForeColor = System.Drawing.Color.White
        Me.BTCerrar.Location = New System.Drawing.Point(16, 312)
        Me.BTCerrar.Name = "BTCerrar"
        Me.BTCerrar.Size = New System.Drawing.Size(104, 24)
        Me.BTCerrar.TabIndex = 9
        Me.BTCerrar.Text = "Cerrar"
        Me.BTCerrar.UseVisualStyleBackColor = False
        '
        'PNTPPersona
        '
        Me.PNTPPersona.Controls.Add(Me.RDBFisica)
        Me.PNTPPersona.Controls.Add(Me.RDBMoral)
        Me.PNTPPersona.Location = New System.Drawing.Point(8, 32)
        Me.PNTPPersona.Name = "PNTPPersona"
        Me.PNTPPersona.Size = New System.Drawing.Size(120, 64)
        Me.PNTPPersona.TabIndex = 15
        '
        'RDBFisica
        '
        Me.RDBFisica.Location = New System.Drawing.Point(8, 40)
        Me.RDBFisica.Name = "RDBFisica"
        Me.RDBFisica.Size = New System.Drawing.Size(104, 16)
        Me.RDBFisica.TabIndex = 1
        Me.RDBFisica.Text = "Fisica"
        '
        'RDBMoral
        '
        Me.RDBMoral.Location = New System.Drawing.Point(8, 16)
        Me.RDBMoral.Name = "RDBMoral"
        Me.RDBMoral.Size = New System.Drawing.Size(104, 16)
        Me.RDBMoral.TabIndex = 0
        Me.RDBMoral.Text = "Moral"
        '
        'PNCumple
        '
        Me.PNCumple.Controls.Add(Me.BTTodos)
        Me.PNCumple.Controls.Add(Me.BTNCumple)
        Me.PNCumple.Controls.Add(Me.BTCumple)
        Me.PNCumple.Controls.Add(Me.BTFaltantes)
        Me.PNCumple.Location = New System.Drawing.Point(8, 104)
        Me.PNCumple.Name = "PNCumple"
        Me.PNCumple.Size = New System.Drawing.Size(120, 168)
        Me.PNCumple.TabIndex = 16
        '
        'BTTodos
        '
        Me.BTTodos.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTTodos.ForeColor = System.Drawing.Color.White
        Me.BTTodos.Location = New System.Drawing.Point(8, 128)
        Me.BTTodos.Name = "BTTodos"
        Me.BTTodos.Size = New System.Drawing.Size(104, 32)
        Me.BTTodos.TabIndex = 18
        Me.BTTodos.Text = "Todos"
        Me.BTTodos.UseVisualStyleBackColor = False
        '
        'BTNCumple
        '
        Me.BTNCumple.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTNCumple.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNCumple.ForeColor = System.Drawing.Color.White
        Me.BTNCumple.Location = New System.Drawing.Point(8, 88)
        Me.BTNCumple.Name = "BTNCumple"
        Me.BTNCumple.Size = New System.Drawing.Size(104, 32)
        Me.BTNCumple.TabIndex = 17
        Me.BTNCumple.Text = "No Cumple"
        Me.BTNCumple.UseVisualStyleBackColor = False
        '
        'BTCumple
        '
        Me.BTCumple.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTCumple.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTCumple.ForeColor = System.Drawing.Color.White
        Me.BTCumple.Location = New System.Drawing.Point(8, 48)
        Me.BTCumple.Name = "BTCumple"
        Me.BTCumple.Size = New System.Drawing.Size(104, 32)
        Me.BTCumple.TabIndex = 16
        Me.BTCumple.Text = "Cumple"
        Me.BTCumple.UseVisualStyleBackColor = False
        '
        'BTFaltantes
        '
        Me.BTFaltantes.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTFaltantes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTFaltantes.ForeColor = System.Drawing.Color.White
        Me.BTFaltantes.Location = New System.Drawing.Point(8, 8)
        Me.BTFaltantes.Name = "BTFaltantes"
        Me.BTFaltantes.Size = New System.Drawing.Size(104, 32)
        Me.BTFaltantes.TabIndex = 15
        Me.BTFaltantes.Text = "Faltantes"
        Me.BTFaltantes.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Tipo de Persona"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Chart1)
        Me.GroupBox1.Location = New System.Drawing.Point(608, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 248)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.White
        Me.Chart1.BorderColor = System.Drawing.Color.White
        Me.Chart1.Chart3D = True
        Me.Chart1.DesignTimeData = "C:\Program Files\ChartFX for .NET 6.2\Wizard\PieShadows.txt"
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.Gallery = SoftwareFX.ChartFX.Gallery.Pie
        CType(Me.Chart1.GalleryObj, SoftwareFX.ChartFX.GalleryObj.Pie).DoughnutThickness = CType(50, Short)
        CType(Me.Chart1.GalleryObj, SoftwareFX.ChartFX.GalleryObj.Pie).LineBreak = CType(10, Short)
        Me.Chart1.Location = New System.Drawing.Point(3, 16)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.NSeries = 1
        Me.Chart1.NValues = 3
        Me.Chart1.PointLabels = True
        SeriesAttributes1.Color = System.Drawing.Color.Aqua
        Me.Chart1.Series.AddRange(New SoftwareFX.ChartFX.SeriesAttributes() {SeriesAttributes1, SeriesAttributes2})
        Me.Chart1.Size = New System.Drawing.Size(274, 229)
        Me.Chart1.TabIndex = 19
        Me.Chart1.Titles.AddRange(New SoftwareFX.ChartFX.TitleDockable() {TitleDockable1})
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Red
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(608, 264)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(280, 16)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "NO CUMPLE"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LimeGreen
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(608, 248)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(280, 16)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "CUMPLE"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(608, 280)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(280, 16)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "FALTANTES"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BTExportar
        '
        Me.BTExportar.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTExportar.ForeColor = System.Drawing.Color.White
        Me.BTExportar.Location = New System.Drawing.Point(16, 280)
        Me.BTExportar.Name = "BTExportar"
        Me.BTExportar.Size = New System.Drawing.Size(104, 24)
        Me.BTExportar.TabIndex = 22
        Me.BTExportar.Text = "Exportar"
        Me.BTExportar.UseVisualStyleBackColor = False
        '
        'LBLComodin
        '
        Me.LBLComodin.Location = New System.Drawing.Point(0, 0)
        Me.LBLComodin.Name = "LBLComodin"
        Me.LBLComodin.Size = New System.Drawing.Size(112, 16)
        Me.LBLComodin.TabIndex = 23
        Me.LBLComodin.Text = "Comodin"
        Me.LBLComodin.Visible = False
        Me.LBLComodin.ForeColor = System.Drawing.Color.MidnightBlue
        '
        'BTRef
        '
        Me.BTRef.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTRef.ForeColor = System.Drawing.Color.White
        Me.BTRef.Location = New System.Drawing.Point(608, 304)
        Me.BTRef.Name = "BTRef"
        Me.BTRef.Size = New System.Drawing.Size(280, 30)
        Me.BTRef.TabIndex = 24
        Me.BTRef.Text = "Refrescar"
        Me.BTRef.UseVisualStyleBackColor = False
        '
        'FrmChekList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(896, 349)
        Me.Controls.Add(Me.BTRef)
        Me.Controls.Add(Me.LBLComodin)
        Me.Controls.Add(Me.BTExportar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PNCumple)
        Me.Controls.Add(Me.PNTPPersona)
        Me.Controls.Add(Me.BTCerrar)
        Me.Controls.Add(Me.GrdBusqueda)
        Me.Name = "FrmChekList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ChekList de Documentacion para Compliance"
        CType(Me.GrdBusqueda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PNTPPersona.ResumeLayout(False)
        Me.PNCumple.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
