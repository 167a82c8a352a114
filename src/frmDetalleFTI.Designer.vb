<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetalleFTI
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetalleFTI))
        Me.cmdSalir = New System.Windows.Forms.Button
        Me.cmdGen = New System.Windows.Forms.Button
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.TextBox78 = New System.Windows.Forms.TextBox
        Me.TextBox77 = New System.Windows.Forms.TextBox
        Me.TextBox76 = New System.Windows.Forms.TextBox
        Me.TextBox75 = New System.Windows.Forms.TextBox
        Me.TextBox74 = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.TextBox54 = New System.Windows.Forms.TextBox
        Me.TextBox53 = New System.Windows.Forms.TextBox
        Me.TextBox52 = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.TextBox62 = New System.Windows.Forms.TextBox
        Me.TextBox61 = New System.Windows.Forms.TextBox
        Me.TextBox60 = New System.Windows.Forms.TextBox
        Me.TextBox59 = New System.Windows.Forms.TextBox
        Me.TextBox58 = New System.Windows.Forms.TextBox
        Me.TextBox57 = New System.Windows.Forms.TextBox
        Me.TextBox56 = New System.Windows.Forms.TextBox
        Me.TextBox55 = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.TextBox73 = New System.Windows.Forms.TextBox
        Me.TextBox72 = New System.Windows.Forms.TextBox
        Me.TextBox71 = New System.Windows.Forms.TextBox
        Me.TextBox70 = New System.Windows.Forms.TextBox
        Me.TextBox69 = New System.Windows.Forms.TextBox
        Me.TextBox68 = New System.Windows.Forms.TextBox
        Me.TextBox67 = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.TextBox66 = New System.Windows.Forms.TextBox
        Me.TextBox65 = New System.Windows.Forms.TextBox
        Me.TextBox64 = New System.Windows.Forms.TextBox
        Me.TextBox63 = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TextBox51 = New System.Windows.Forms.TextBox
        Me.TextBox50 = New System.Windows.Forms.TextBox
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblmesreportado = New System.Windows.Forms.Label
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage9.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSalir
        '
        Me.cmdSalir.Location = New System.Drawing.Point(636, 420)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 1
        Me.cmdSalir.Text = "Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'cmdGen
        '
        Me.cmdGen.Location = New System.Drawing.Point(555, 420)
        Me.cmdGen.Name = "cmdGen"
        Me.cmdGen.Size = New System.Drawing.Size(75, 23)
        Me.cmdGen.TabIndex = 2
        Me.cmdGen.Text = "Generar"
        Me.cmdGen.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.GroupBox12)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(713, 385)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Teléfono "
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.TextBox78)
        Me.GroupBox12.Controls.Add(Me.TextBox77)
        Me.GroupBox12.Controls.Add(Me.TextBox76)
        Me.GroupBox12.Controls.Add(Me.TextBox75)
        Me.GroupBox12.Controls.Add(Me.TextBox74)
        Me.GroupBox12.Controls.Add(Me.Label74)
        Me.GroupBox12.Controls.Add(Me.Label73)
        Me.GroupBox12.Controls.Add(Me.Label72)
        Me.GroupBox12.Controls.Add(Me.Label71)
        Me.GroupBox12.Controls.Add(Me.Label70)
        Me.GroupBox12.Location = New System.Drawing.Point(42, 79)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(628, 226)
        Me.GroupBox12.TabIndex = 201
        Me.GroupBox12.TabStop = False
        '
        'TextBox78
        '
        Me.TextBox78.Location = New System.Drawing.Point(101, 161)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(185, 20)
        Me.TextBox78.TabIndex = 210
        '
        'TextBox77
        '
        Me.TextBox77.Location = New System.Drawing.Point(418, 109)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(185, 20)
        Me.TextBox77.TabIndex = 209
        '
        'TextBox76
        '
        Me.TextBox76.Location = New System.Drawing.Point(101, 109)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(185, 20)
        Me.TextBox76.TabIndex = 208
        '
        'TextBox75
        '
        Me.TextBox75.Location = New System.Drawing.Point(418, 57)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(185, 20)
        Me.TextBox75.TabIndex = 207
        '
        'TextBox74
        '
        Me.TextBox74.Location = New System.Drawing.Point(101, 57)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(185, 20)
        Me.TextBox74.TabIndex = 206
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label74.Location = New System.Drawing.Point(24, 60)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(52, 13)
        Me.Label74.TabIndex = 205
        Me.Label74.Text = "Teléfono:"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label73.Location = New System.Drawing.Point(316, 60)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(61, 13)
        Me.Label73.TabIndex = 204
        Me.Label73.Text = "Clave país:"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label72.Location = New System.Drawing.Point(24, 112)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(56, 13)
        Me.Label72.TabIndex = 203
        Me.Label72.Text = "Extensión:"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label71.Location = New System.Drawing.Point(316, 112)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(37, 13)
        Me.Label71.TabIndex = 202
        Me.Label71.Text = "e-mail:"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label70.Location = New System.Drawing.Point(24, 164)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(26, 13)
        Me.Label70.TabIndex = 201
        Me.Label70.Text = "Fiel:"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.TabControl3)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(713, 385)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Domicilio"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage5)
        Me.TabControl3.Controls.Add(Me.TabPage7)
        Me.TabControl3.Location = New System.Drawing.Point(11, 3)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(690, 379)
        Me.TabControl3.TabIndex = 196
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox8)
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(682, 353)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Domicilio nacional"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TextBox54)
        Me.GroupBox8.Controls.Add(Me.TextBox53)
        Me.GroupBox8.Controls.Add(Me.TextBox52)
        Me.GroupBox8.Controls.Add(Me.Label58)
        Me.GroupBox8.Controls.Add(Me.Label57)
        Me.GroupBox8.Controls.Add(Me.Label56)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(670, 89)
        Me.GroupBox8.TabIndex = 194
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Unificado"
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(149, 58)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(185, 20)
        Me.TextBox54.TabIndex = 183
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(480, 11)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(185, 20)
        Me.TextBox53.TabIndex = 182
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(149, 14)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(185, 20)
        Me.TextBox52.TabIndex = 181
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label58.Location = New System.Drawing.Point(5, 17)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(95, 13)
        Me.Label58.TabIndex = 180
        Me.Label58.Text = "Domicilio nacional:"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label57.Location = New System.Drawing.Point(350, 14)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(91, 13)
        Me.Label57.TabIndex = 179
        Me.Label57.Text = "Ciudad/población"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label56.Location = New System.Drawing.Point(5, 61)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(70, 13)
        Me.Label56.TabIndex = 178
        Me.Label56.Text = "C.P nacional:"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TextBox62)
        Me.GroupBox9.Controls.Add(Me.TextBox61)
        Me.GroupBox9.Controls.Add(Me.TextBox60)
        Me.GroupBox9.Controls.Add(Me.TextBox59)
        Me.GroupBox9.Controls.Add(Me.TextBox58)
        Me.GroupBox9.Controls.Add(Me.TextBox57)
        Me.GroupBox9.Controls.Add(Me.TextBox56)
        Me.GroupBox9.Controls.Add(Me.TextBox55)
        Me.GroupBox9.Controls.Add(Me.Label55)
        Me.GroupBox9.Controls.Add(Me.Label54)
        Me.GroupBox9.Controls.Add(Me.Label53)
        Me.GroupBox9.Controls.Add(Me.Label52)
        Me.GroupBox9.Controls.Add(Me.Label51)
        Me.GroupBox9.Controls.Add(Me.Label50)
        Me.GroupBox9.Controls.Add(Me.Label69)
        Me.GroupBox9.Controls.Add(Me.Label68)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 114)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(670, 220)
        Me.GroupBox9.TabIndex = 195
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Separado"
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(480, 185)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(185, 20)
        Me.TextBox62.TabIndex = 209
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(149, 185)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(185, 20)
        Me.TextBox61.TabIndex = 208
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(480, 133)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(185, 20)
        Me.TextBox60.TabIndex = 207
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(149, 133)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(185, 20)
        Me.TextBox59.TabIndex = 206
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(480, 81)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(185, 20)
        Me.TextBox58.TabIndex = 205
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(149, 81)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(185, 20)
        Me.TextBox57.TabIndex = 204
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(480, 29)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(185, 20)
        Me.TextBox56.TabIndex = 203
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(149, 29)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(185, 20)
        Me.TextBox55.TabIndex = 202
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label55.Location = New System.Drawing.Point(7, 32)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(139, 13)
        Me.Label55.TabIndex = 201
        Me.Label55.Text = "Entidad federativa nacional:"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label54.Location = New System.Drawing.Point(350, 32)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(70, 13)
        Me.Label54.TabIndex = 200
        Me.Label54.Text = "C.P nacional:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label53.Location = New System.Drawing.Point(5, 84)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(137, 13)
        Me.Label53.TabIndex = 199
        Me.Label53.Text = "Ciudad/población nacional:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label52.Location = New System.Drawing.Point(350, 84)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(110, 13)
        Me.Label52.TabIndex = 198
        Me.Label52.Text = "Delegación/municipio"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label51.Location = New System.Drawing.Point(5, 136)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(88, 13)
        Me.Label51.TabIndex = 197
        Me.Label51.Text = "Colonia nacional:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label50.Location = New System.Drawing.Point(350, 136)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(76, 13)
        Me.Label50.TabIndex = 196
        Me.Label50.Text = "Calle nacional:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label69.Location = New System.Drawing.Point(7, 188)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(96, 13)
        Me.Label69.TabIndex = 195
        Me.Label69.Text = "Num. Ext nacional:"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label68.Location = New System.Drawing.Point(350, 188)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(93, 13)
        Me.Label68.TabIndex = 194
        Me.Label68.Text = "Num. Int nacional:"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox11)
        Me.TabPage7.Controls.Add(Me.GroupBox10)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(682, 353)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "Domicilio extranjero"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.TextBox73)
        Me.GroupBox11.Controls.Add(Me.TextBox72)
        Me.GroupBox11.Controls.Add(Me.TextBox71)
        Me.GroupBox11.Controls.Add(Me.TextBox70)
        Me.GroupBox11.Controls.Add(Me.TextBox69)
        Me.GroupBox11.Controls.Add(Me.TextBox68)
        Me.GroupBox11.Controls.Add(Me.TextBox67)
        Me.GroupBox11.Controls.Add(Me.Label77)
        Me.GroupBox11.Controls.Add(Me.Label76)
        Me.GroupBox11.Controls.Add(Me.Label75)
        Me.GroupBox11.Controls.Add(Me.Label63)
        Me.GroupBox11.Controls.Add(Me.Label62)
        Me.GroupBox11.Controls.Add(Me.Label61)
        Me.GroupBox11.Controls.Add(Me.Label60)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 131)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(670, 211)
        Me.GroupBox11.TabIndex = 189
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Separado"
        '
        'TextBox73
        '
        Me.TextBox73.Location = New System.Drawing.Point(167, 173)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(185, 20)
        Me.TextBox73.TabIndex = 199
        '
        'TextBox72
        '
        Me.TextBox72.Location = New System.Drawing.Point(475, 121)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(185, 20)
        Me.TextBox72.TabIndex = 198
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(167, 121)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(185, 20)
        Me.TextBox71.TabIndex = 197
        '
        'TextBox70
        '
        Me.TextBox70.Location = New System.Drawing.Point(475, 69)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(185, 20)
        Me.TextBox70.TabIndex = 196
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(167, 69)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(185, 20)
        Me.TextBox69.TabIndex = 195
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(475, 17)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(185, 20)
        Me.TextBox68.TabIndex = 194
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(167, 17)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(185, 20)
        Me.TextBox67.TabIndex = 193
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label77.Location = New System.Drawing.Point(10, 124)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(82, 13)
        Me.Label77.TabIndex = 192
        Me.Label77.Text = "Calle extranjero:"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label76.Location = New System.Drawing.Point(368, 124)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(102, 13)
        Me.Label76.TabIndex = 191
        Me.Label76.Text = "Num. Ext extranjero:"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label75.Location = New System.Drawing.Point(10, 176)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(99, 13)
        Me.Label75.TabIndex = 190
        Me.Label75.Text = "Num. Int extranjero:"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label63.Location = New System.Drawing.Point(10, 20)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(140, 13)
        Me.Label63.TabIndex = 189
        Me.Label63.Text = "Estado/provincia extranjero:"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label62.Location = New System.Drawing.Point(368, 20)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(76, 13)
        Me.Label62.TabIndex = 188
        Me.Label62.Text = "C.P extranjero:"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label61.Location = New System.Drawing.Point(10, 72)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(143, 13)
        Me.Label61.TabIndex = 187
        Me.Label61.Text = "Ciudad/población extranjero:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label60.Location = New System.Drawing.Point(368, 72)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(94, 13)
        Me.Label60.TabIndex = 186
        Me.Label60.Text = "Colonia extranjero:"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.TextBox66)
        Me.GroupBox10.Controls.Add(Me.TextBox65)
        Me.GroupBox10.Controls.Add(Me.TextBox64)
        Me.GroupBox10.Controls.Add(Me.TextBox63)
        Me.GroupBox10.Controls.Add(Me.Label67)
        Me.GroupBox10.Controls.Add(Me.Label66)
        Me.GroupBox10.Controls.Add(Me.Label65)
        Me.GroupBox10.Controls.Add(Me.Label64)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 10)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(670, 103)
        Me.GroupBox10.TabIndex = 188
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Unificado"
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(476, 67)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(185, 20)
        Me.TextBox66.TabIndex = 186
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(168, 67)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(185, 20)
        Me.TextBox65.TabIndex = 185
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(476, 15)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(185, 20)
        Me.TextBox64.TabIndex = 184
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(168, 15)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(185, 20)
        Me.TextBox63.TabIndex = 183
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label67.Location = New System.Drawing.Point(12, 18)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(81, 13)
        Me.Label67.TabIndex = 182
        Me.Label67.Text = "País extranjero:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label66.Location = New System.Drawing.Point(369, 18)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(101, 13)
        Me.Label66.TabIndex = 181
        Me.Label66.Text = "Domicilio extranjero:"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label65.Location = New System.Drawing.Point(9, 70)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(143, 13)
        Me.Label65.TabIndex = 180
        Me.Label65.Text = "Ciudad/población extranjero:"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label64.Location = New System.Drawing.Point(369, 70)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(76, 13)
        Me.Label64.TabIndex = 179
        Me.Label64.Text = "C.P extranjero:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TabControl1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(713, 385)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Persona reportada"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(4, 14)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(705, 356)
        Me.TabControl1.TabIndex = 157
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(697, 330)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Persona física"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBox45)
        Me.GroupBox6.Controls.Add(Me.TextBox44)
        Me.GroupBox6.Controls.Add(Me.TextBox43)
        Me.GroupBox6.Controls.Add(Me.TextBox42)
        Me.GroupBox6.Controls.Add(Me.TextBox41)
        Me.GroupBox6.Controls.Add(Me.TextBox40)
        Me.GroupBox6.Controls.Add(Me.TextBox39)
        Me.GroupBox6.Controls.Add(Me.TextBox38)
        Me.GroupBox6.Controls.Add(Me.TextBox37)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label49)
        Me.GroupBox6.Controls.Add(Me.Label48)
        Me.GroupBox6.Controls.Add(Me.Label47)
        Me.GroupBox6.Controls.Add(Me.Label46)
        Me.GroupBox6.Controls.Add(Me.Label45)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Location = New System.Drawing.Point(28, 27)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(640, 276)
        Me.GroupBox6.TabIndex = 156
        Me.GroupBox6.TabStop = False
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(126, 232)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(185, 20)
        Me.TextBox45.TabIndex = 173
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(448, 180)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(185, 20)
        Me.TextBox44.TabIndex = 172
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(126, 180)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(185, 20)
        Me.TextBox43.TabIndex = 171
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(448, 128)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(185, 20)
        Me.TextBox42.TabIndex = 170
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(126, 128)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(185, 20)
        Me.TextBox41.TabIndex = 169
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(448, 76)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(185, 20)
        Me.TextBox40.TabIndex = 168
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(126, 76)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(185, 20)
        Me.TextBox39.TabIndex = 167
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(448, 24)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(185, 20)
        Me.TextBox38.TabIndex = 166
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(126, 24)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(185, 20)
        Me.TextBox37.TabIndex = 165
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label32.Location = New System.Drawing.Point(343, 27)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(86, 13)
        Me.Label32.TabIndex = 164
        Me.Label32.Text = "Apellido paterno:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label31.Location = New System.Drawing.Point(7, 79)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(89, 13)
        Me.Label31.TabIndex = 163
        Me.Label31.Text = "Apellido Materno:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label30.Location = New System.Drawing.Point(343, 79)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(94, 13)
        Me.Label30.TabIndex = 162
        Me.Label30.Text = "Fecha nacimiento:"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label49.Location = New System.Drawing.Point(7, 131)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(32, 13)
        Me.Label49.TabIndex = 161
        Me.Label49.Text = "Curp:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label48.Location = New System.Drawing.Point(343, 131)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(31, 13)
        Me.Label48.TabIndex = 160
        Me.Label48.Text = "RFC:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label47.Location = New System.Drawing.Point(7, 183)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(86, 13)
        Me.Label47.TabIndex = 159
        Me.Label47.Text = "País nacimiento:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label46.Location = New System.Drawing.Point(343, 183)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(95, 13)
        Me.Label46.TabIndex = 158
        Me.Label46.Text = "País nacionalidad:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label45.Location = New System.Drawing.Point(7, 235)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(109, 13)
        Me.Label45.TabIndex = 157
        Me.Label45.Text = "Actividad económica:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label33.Location = New System.Drawing.Point(7, 24)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 13)
        Me.Label33.TabIndex = 156
        Me.Label33.Text = "Nombre:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(697, 330)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Persona moral"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBox51)
        Me.GroupBox7.Controls.Add(Me.TextBox50)
        Me.GroupBox7.Controls.Add(Me.TextBox49)
        Me.GroupBox7.Controls.Add(Me.TextBox48)
        Me.GroupBox7.Controls.Add(Me.TextBox47)
        Me.GroupBox7.Controls.Add(Me.TextBox46)
        Me.GroupBox7.Controls.Add(Me.Label59)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.Label42)
        Me.GroupBox7.Controls.Add(Me.Label41)
        Me.GroupBox7.Location = New System.Drawing.Point(28, 27)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(640, 276)
        Me.GroupBox7.TabIndex = 181
        Me.GroupBox7.TabStop = False
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(440, 179)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(185, 20)
        Me.TextBox51.TabIndex = 191
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(105, 182)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(185, 20)
        Me.TextBox50.TabIndex = 190
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(440, 127)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(185, 20)
        Me.TextBox49.TabIndex = 189
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(105, 130)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(185, 20)
        Me.TextBox48.TabIndex = 188
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(440, 75)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(185, 20)
        Me.TextBox47.TabIndex = 187
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(105, 75)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(185, 20)
        Me.TextBox46.TabIndex = 186
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label59.Location = New System.Drawing.Point(324, 182)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(87, 13)
        Me.Label59.TabIndex = 185
        Me.Label59.Text = "Apoderado legal:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label40.Location = New System.Drawing.Point(16, 185)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(74, 13)
        Me.Label40.TabIndex = 184
        Me.Label40.Text = "Giro mercantil:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label44.Location = New System.Drawing.Point(16, 78)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(71, 13)
        Me.Label44.TabIndex = 183
        Me.Label44.Text = "Razón social:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label43.Location = New System.Drawing.Point(324, 78)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(100, 13)
        Me.Label43.TabIndex = 182
        Me.Label43.Text = "Fecha constitución:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label42.Location = New System.Drawing.Point(16, 133)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(31, 13)
        Me.Label42.TabIndex = 181
        Me.Label42.Text = "RFC:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label41.Location = New System.Drawing.Point(324, 130)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(95, 13)
        Me.Label41.TabIndex = 180
        Me.Label41.Text = "País nacionalidad:"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.TabControl2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(713, 385)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Operación"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox7)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.lblmesreportado)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 115)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(328, 160)
        Me.GroupBox2.TabIndex = 74
        Me.GroupBox2.TabStop = False
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(132, 130)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(185, 20)
        Me.TextBox7.TabIndex = 81
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(132, 19)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(185, 20)
        Me.TextBox1.TabIndex = 65
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(132, 102)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(185, 20)
        Me.TextBox6.TabIndex = 80
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(132, 74)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(185, 20)
        Me.TextBox5.TabIndex = 79
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(132, 46)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(185, 20)
        Me.TextBox4.TabIndex = 78
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(7, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 77
        Me.Label6.Text = "Referencia:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(7, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 76
        Me.Label5.Text = "Fecha:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(7, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "Folio previo:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(7, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 74
        Me.Label3.Text = "Folio consecutivo:"
        '
        'lblmesreportado
        '
        Me.lblmesreportado.AutoSize = True
        Me.lblmesreportado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblmesreportado.Location = New System.Drawing.Point(7, 22)
        Me.lblmesreportado.Name = "lblmesreportado"
        Me.lblmesreportado.Size = New System.Drawing.Size(78, 13)
        Me.lblmesreportado.TabIndex = 72
        Me.lblmesreportado.Text = "Mes reportado:"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Controls.Add(Me.TabPage11)
        Me.TabControl2.Controls.Add(Me.TabPage12)
        Me.TabControl2.Location = New System.Drawing.Point(340, 6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(367, 355)
        Me.TabControl2.TabIndex = 73
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.GroupBox3)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(359, 329)
        Me.TabPage10.TabIndex = 0
        Me.TabPage10.Text = "Tranferencia envío"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.TextBox17)
        Me.GroupBox3.Controls.Add(Me.TextBox16)
        Me.GroupBox3.Controls.Add(Me.TextBox15)
        Me.GroupBox3.Controls.Add(Me.TextBox14)
        Me.GroupBox3.Controls.Add(Me.TextBox13)
        Me.GroupBox3.Controls.Add(Me.TextBox12)
        Me.GroupBox3.Controls.Add(Me.TextBox11)
        Me.GroupBox3.Controls.Add(Me.TextBox10)
        Me.GroupBox3.Controls.Add(Me.TextBox9)
        Me.GroupBox3.Controls.Add(Me.TextBox8)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 14)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(343, 301)
        Me.GroupBox3.TabIndex = 125
        Me.GroupBox3.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(6, 220)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 13)
        Me.Label14.TabIndex = 143
        Me.Label14.Text = "Moneda origen:"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(146, 269)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(185, 20)
        Me.TextBox17.TabIndex = 142
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(146, 241)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(185, 20)
        Me.TextBox16.TabIndex = 141
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(146, 213)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(185, 20)
        Me.TextBox15.TabIndex = 140
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(146, 185)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(185, 20)
        Me.TextBox14.TabIndex = 139
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(146, 157)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(185, 20)
        Me.TextBox13.TabIndex = 138
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(146, 129)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(185, 20)
        Me.TextBox12.TabIndex = 137
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(146, 101)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(185, 20)
        Me.TextBox11.TabIndex = 136
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(146, 73)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(185, 20)
        Me.TextBox10.TabIndex = 135
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(146, 45)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(185, 20)
        Me.TextBox9.TabIndex = 134
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(146, 17)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(185, 20)
        Me.TextBox8.TabIndex = 133
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(6, 278)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 13)
        Me.Label16.TabIndex = 132
        Me.Label16.Text = "Mensaje:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label15.Location = New System.Drawing.Point(6, 249)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(129, 13)
        Me.Label15.TabIndex = 131
        Me.Label15.Text = "Monto instrumento origen:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(6, 191)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 13)
        Me.Label13.TabIndex = 130
        Me.Label13.Text = "Instrumento monetario:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(6, 162)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 13)
        Me.Label12.TabIndex = 129
        Me.Label12.Text = "Operación destino:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(6, 133)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 13)
        Me.Label11.TabIndex = 128
        Me.Label11.Text = "Operación origen:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(6, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 13)
        Me.Label10.TabIndex = 127
        Me.Label10.Text = "Datos destinatario:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(6, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 126
        Me.Label9.Text = "bic aba envío:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(6, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 13)
        Me.Label8.TabIndex = 125
        Me.Label8.Text = "Entidad destino:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(6, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 13)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Corresponsal:"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.GroupBox4)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(359, 329)
        Me.TabPage11.TabIndex = 1
        Me.TabPage11.Text = "Transferencia recepción"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBox19)
        Me.GroupBox4.Controls.Add(Me.TextBox18)
        Me.GroupBox4.Controls.Add(Me.TextBox27)
        Me.GroupBox4.Controls.Add(Me.TextBox26)
        Me.GroupBox4.Controls.Add(Me.TextBox25)
        Me.GroupBox4.Controls.Add(Me.TextBox24)
        Me.GroupBox4.Controls.Add(Me.TextBox23)
        Me.GroupBox4.Controls.Add(Me.TextBox22)
        Me.GroupBox4.Controls.Add(Me.TextBox21)
        Me.GroupBox4.Controls.Add(Me.TextBox20)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 17)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(349, 295)
        Me.GroupBox4.TabIndex = 135
        Me.GroupBox4.TabStop = False
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(147, 13)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(185, 20)
        Me.TextBox19.TabIndex = 166
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(147, 41)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(185, 20)
        Me.TextBox18.TabIndex = 165
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(147, 267)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(185, 20)
        Me.TextBox27.TabIndex = 151
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(147, 239)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(185, 20)
        Me.TextBox26.TabIndex = 150
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(147, 211)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(185, 20)
        Me.TextBox25.TabIndex = 149
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(147, 183)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(185, 20)
        Me.TextBox24.TabIndex = 148
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(147, 155)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(185, 20)
        Me.TextBox23.TabIndex = 147
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(147, 127)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(185, 20)
        Me.TextBox22.TabIndex = 146
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(147, 99)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(185, 20)
        Me.TextBox21.TabIndex = 145
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(147, 71)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(185, 20)
        Me.TextBox20.TabIndex = 144
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label24.Location = New System.Drawing.Point(6, 219)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(86, 13)
        Me.Label24.TabIndex = 143
        Me.Label24.Text = "Moneda destino:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(6, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(110, 13)
        Me.Label29.TabIndex = 142
        Me.Label29.Text = "Nombre corresponsal:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label28.Location = New System.Drawing.Point(6, 132)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(91, 13)
        Me.Label28.TabIndex = 141
        Me.Label28.Text = "Operación origen:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label27.Location = New System.Drawing.Point(6, 103)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(89, 13)
        Me.Label27.TabIndex = 140
        Me.Label27.Text = "Datos ordenante:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label26.Location = New System.Drawing.Point(6, 161)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 13)
        Me.Label26.TabIndex = 139
        Me.Label26.Text = "Operación destino:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label25.Location = New System.Drawing.Point(6, 190)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(114, 13)
        Me.Label25.TabIndex = 138
        Me.Label25.Text = "Instrumento monetario:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label23.Location = New System.Drawing.Point(6, 246)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(97, 13)
        Me.Label23.TabIndex = 137
        Me.Label23.Text = "Monto instrumento:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(6, 275)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 136
        Me.Label22.Text = "Mensaje:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label21.Location = New System.Drawing.Point(6, 45)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(117, 13)
        Me.Label21.TabIndex = 135
        Me.Label21.Text = "Nombre entidad origen:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label19.Location = New System.Drawing.Point(6, 74)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(95, 13)
        Me.Label19.TabIndex = 134
        Me.Label19.Text = "bic aba recepción:"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.GroupBox5)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(359, 329)
        Me.TabPage12.TabIndex = 2
        Me.TabPage12.Text = "Vostro"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBox29)
        Me.GroupBox5.Controls.Add(Me.TextBox28)
        Me.GroupBox5.Controls.Add(Me.TextBox36)
        Me.GroupBox5.Controls.Add(Me.TextBox35)
        Me.GroupBox5.Controls.Add(Me.TextBox34)
        Me.GroupBox5.Controls.Add(Me.TextBox33)
        Me.GroupBox5.Controls.Add(Me.TextBox32)
        Me.GroupBox5.Controls.Add(Me.TextBox31)
        Me.GroupBox5.Controls.Add(Me.TextBox30)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Location = New System.Drawing.Point(11, 30)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(337, 269)
        Me.GroupBox5.TabIndex = 162
        Me.GroupBox5.TabStop = False
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(135, 41)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(185, 20)
        Me.TextBox29.TabIndex = 180
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(135, 13)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(185, 20)
        Me.TextBox28.TabIndex = 179
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(135, 236)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(185, 20)
        Me.TextBox36.TabIndex = 178
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(135, 208)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(185, 20)
        Me.TextBox35.TabIndex = 177
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(135, 180)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(185, 20)
        Me.TextBox34.TabIndex = 176
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(135, 152)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(185, 20)
        Me.TextBox33.TabIndex = 175
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(135, 124)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(185, 20)
        Me.TextBox32.TabIndex = 174
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(135, 96)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(185, 20)
        Me.TextBox31.TabIndex = 173
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(135, 68)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(185, 20)
        Me.TextBox30.TabIndex = 172
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label39.Location = New System.Drawing.Point(6, 99)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(89, 13)
        Me.Label39.TabIndex = 171
        Me.Label39.Text = "Datos ordenante:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label38.Location = New System.Drawing.Point(6, 127)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(91, 13)
        Me.Label38.TabIndex = 170
        Me.Label38.Text = "Operación origen:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label37.Location = New System.Drawing.Point(6, 155)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(83, 13)
        Me.Label37.TabIndex = 169
        Me.Label37.Text = "Entidad destino:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label36.Location = New System.Drawing.Point(6, 183)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(66, 13)
        Me.Label36.TabIndex = 168
        Me.Label36.Text = "Destinatario:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label35.Location = New System.Drawing.Point(6, 211)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(96, 13)
        Me.Label35.TabIndex = 167
        Me.Label35.Text = "Operación destino:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label34.Location = New System.Drawing.Point(6, 239)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(50, 13)
        Me.Label34.TabIndex = 166
        Me.Label34.Text = "Mensaje:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label20.Location = New System.Drawing.Point(6, 71)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 13)
        Me.Label20.TabIndex = 165
        Me.Label20.Text = "bic ava vostro:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label18.Location = New System.Drawing.Point(6, 43)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 13)
        Me.Label18.TabIndex = 162
        Me.Label18.Text = "Nombre entidad:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(6, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 13)
        Me.Label17.TabIndex = 161
        Me.Label17.Text = "Nombre corresponsal:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 68)
        Me.GroupBox1.TabIndex = 63
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Entidad"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(132, 40)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(185, 20)
        Me.TextBox3.TabIndex = 66
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(6, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 64
        Me.Label2.Text = "Clave entidad:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(6, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "Clave órgano regulador:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(132, 14)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(185, 20)
        Me.TextBox2.TabIndex = 73
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage8)
        Me.TabControl.Controls.Add(Me.TabPage9)
        Me.TabControl.Location = New System.Drawing.Point(3, 3)
        Me.TabControl.Multiline = True
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(721, 411)
        Me.TabControl.TabIndex = 0
        '
        'frmDetalleFTI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(723, 452)
        Me.Controls.Add(Me.cmdGen)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.TabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDetalleFTI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Detalle"
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblmesreportado As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
