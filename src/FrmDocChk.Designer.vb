<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDocChk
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
        Me.Label14 = New System.Windows.Forms.Label
        Me.DTPfecha_vigencia = New System.Windows.Forms.DateTimePicker
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel25 = New System.Windows.Forms.Panel
        Me.RDBExento = New System.Windows.Forms.RadioButton
        Me.RDBvigente = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.BTFecha = New System.Windows.Forms.Button
        Me.TXT0FechaId = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel26 = New System.Windows.Forms.Panel
        Me.RDBExento2 = New System.Windows.Forms.RadioButton
        Me.RDBvigente2 = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.BTFecha2 = New System.Windows.Forms.Button
        Me.TXT0FechaId2 = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel27 = New System.Windows.Forms.Panel
        Me.RDBExento3 = New System.Windows.Forms.RadioButton
        Me.RDBvigente3 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.BTFecha3 = New System.Windows.Forms.Button
        Me.TXT0FechaId3 = New System.Windows.Forms.TextBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel28 = New System.Windows.Forms.Panel
        Me.RDBExento4 = New System.Windows.Forms.RadioButton
        Me.RDBvigente4 = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.BTFecha4 = New System.Windows.Forms.Button
        Me.TXT0FechaId4 = New System.Windows.Forms.TextBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel29 = New System.Windows.Forms.Panel
        Me.RDBExento5 = New System.Windows.Forms.RadioButton
        Me.RDBvigente5 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.BTFecha5 = New System.Windows.Forms.Button
        Me.TXT0FechaId5 = New System.Windows.Forms.TextBox
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Panel30 = New System.Windows.Forms.Panel
        Me.RDBExento6 = New System.Windows.Forms.RadioButton
        Me.RDBvigente6 = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.BTFecha6 = New System.Windows.Forms.Button
        Me.TXT0FechaId6 = New System.Windows.Forms.TextBox
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Panel31 = New System.Windows.Forms.Panel
        Me.RDBExento7 = New System.Windows.Forms.RadioButton
        Me.RDBvigente7 = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.BTFecha7 = New System.Windows.Forms.Button
        Me.TXT0FechaId7 = New System.Windows.Forms.TextBox
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.Panel32 = New System.Windows.Forms.Panel
        Me.RDBExento8 = New System.Windows.Forms.RadioButton
        Me.RDBvigente8 = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.BTFecha8 = New System.Windows.Forms.Button
        Me.TXT0FechaId8 = New System.Windows.Forms.TextBox
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Panel33 = New System.Windows.Forms.Panel
        Me.RDBExento9 = New System.Windows.Forms.RadioButton
        Me.RDBvigente9 = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.BTFecha9 = New System.Windows.Forms.Button
        Me.TXT0FechaId9 = New System.Windows.Forms.TextBox
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.Panel34 = New System.Windows.Forms.Panel
        Me.RDBExento10 = New System.Windows.Forms.RadioButton
        Me.RDBvigente10 = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.BTFecha10 = New System.Windows.Forms.Button
        Me.TXT0FechaId10 = New System.Windows.Forms.TextBox
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.Panel35 = New System.Windows.Forms.Panel
        Me.RDBExento11 = New System.Windows.Forms.RadioButton
        Me.RDBvigente11 = New System.Windows.Forms.RadioButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel22 = New System.Windows.Forms.Panel
        Me.BTFecha11 = New System.Windows.Forms.Button
        Me.TXT0FechaId11 = New System.Windows.Forms.TextBox
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.Panel36 = New System.Windows.Forms.Panel
        Me.RDBExento12 = New System.Windows.Forms.RadioButton
        Me.RDBvigente12 = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.BTFecha12 = New System.Windows.Forms.Button
        Me.TXT0FechaId12 = New System.Windows.Forms.TextBox
        Me.BTCancelar = New System.Windows.Forms.Button
        Me.BTActuaizar = New System.Windows.Forms.Button
        Me.Panel37 = New System.Windows.Forms.Panel
        Me.Panel38 = New System.Windows.Forms.Panel
        Me.RDBExento14 = New System.Windows.Forms.RadioButton
        Me.RDBvigente14 = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel39 = New System.Windows.Forms.Panel
        Me.BTFecha14 = New System.Windows.Forms.Button
        Me.TXT0FechaId14 = New System.Windows.Forms.TextBox
        Me.Panel40 = New System.Windows.Forms.Panel
        Me.Panel41 = New System.Windows.Forms.Panel
        Me.RDBExento13 = New System.Windows.Forms.RadioButton
        Me.RDBvigente13 = New System.Windows.Forms.RadioButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.Panel42 = New System.Windows.Forms.Panel
        Me.BTFecha13 = New System.Windows.Forms.Button
        Me.TXT0FechaId13 = New System.Windows.Forms.TextBox
        Me.Panel43 = New System.Windows.Forms.Panel
        Me.Panel44 = New System.Windows.Forms.Panel
        Me.RDBExento15 = New System.Windows.Forms.RadioButton
        Me.RDBvigente15 = New System.Windows.Forms.RadioButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel45 = New System.Windows.Forms.Panel
        Me.BTFecha15 = New System.Windows.Forms.Button
        Me.TXT0FechaId15 = New System.Windows.Forms.TextBox
        Me.Panel46 = New System.Windows.Forms.Panel
        Me.Panel47 = New System.Windows.Forms.Panel
        Me.RDBExento16 = New System.Windows.Forms.RadioButton
        Me.RDBvigente16 = New System.Windows.Forms.RadioButton
        Me.Label17 = New System.Windows.Forms.Label
        Me.Panel48 = New System.Windows.Forms.Panel
        Me.BTFecha16 = New System.Windows.Forms.Button
        Me.TXT0FechaId16 = New System.Windows.Forms.TextBox
        Me.Panel2.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.Panel38.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.Panel40.SuspendLayout()
        Me.Panel41.SuspendLayout()
        Me.Panel42.SuspendLayout()
        Me.Panel43.SuspendLayout()
        Me.Panel44.SuspendLayout()
        Me.Panel45.SuspendLayout()
        Me.Panel46.SuspendLayout()
        Me.Panel47.SuspendLayout()
        Me.Panel48.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(13, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(229, 16)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "Ultima Fecha de Verificacion"
        '
        'DTPfecha_vigencia
        '
        Me.DTPfecha_vigencia.Enabled = False
        Me.DTPfecha_vigencia.Location = New System.Drawing.Point(13, 39)
        Me.DTPfecha_vigencia.Name = "DTPfecha_vigencia"
        Me.DTPfecha_vigencia.Size = New System.Drawing.Size(224, 20)
        Me.DTPfecha_vigencia.TabIndex = 45
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Panel25)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel2.Location = New System.Drawing.Point(13, 73)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(760, 32)
        Me.Panel2.TabIndex = 47
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.RDBExento)
        Me.Panel25.Controls.Add(Me.RDBvigente)
        Me.Panel25.Location = New System.Drawing.Point(360, 3)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(244, 25)
        Me.Panel25.TabIndex = 51
        '
        'RDBExento
        '
        Me.RDBExento.Checked = True
        Me.RDBExento.Location = New System.Drawing.Point(5, 3)
        Me.RDBExento.Name = "RDBExento"
        Me.RDBExento.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento.TabIndex = 3
        Me.RDBExento.TabStop = True
        Me.RDBExento.Text = "Exento de Vigencia"
        '
        'RDBvigente
        '
        Me.RDBvigente.Location = New System.Drawing.Point(127, 2)
        Me.RDBvigente.Name = "RDBvigente"
        Me.RDBvigente.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente.TabIndex = 2
        Me.RDBvigente.Text = "Fecha de Vigencia"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Acta Constitutiva"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BTFecha)
        Me.Panel1.Controls.Add(Me.TXT0FechaId)
        Me.Panel1.Location = New System.Drawing.Point(606, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(146, 29)
        Me.Panel1.TabIndex = 49
        Me.Panel1.Visible = False
        '
        'BTFecha
        '
        Me.BTFecha.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha.Name = "BTFecha"
        Me.BTFecha.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha.TabIndex = 53
        Me.BTFecha.Text = ". . ."
        Me.BTFecha.UseVisualStyleBackColor = True
        '
        'TXT0FechaId
        '
        Me.TXT0FechaId.Enabled = False
        Me.TXT0FechaId.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId.Name = "TXT0FechaId"
        Me.TXT0FechaId.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId.TabIndex = 52
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Panel26)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel3.Location = New System.Drawing.Point(13, 108)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(760, 32)
        Me.Panel3.TabIndex = 48
        '
        'Panel26
        '
        Me.Panel26.Controls.Add(Me.RDBExento2)
        Me.Panel26.Controls.Add(Me.RDBvigente2)
        Me.Panel26.Location = New System.Drawing.Point(356, 2)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(245, 25)
        Me.Panel26.TabIndex = 52
        '
        'RDBExento2
        '
        Me.RDBExento2.Location = New System.Drawing.Point(10, 4)
        Me.RDBExento2.Name = "RDBExento2"
        Me.RDBExento2.Size = New System.Drawing.Size(118, 18)
        Me.RDBExento2.TabIndex = 3
        Me.RDBExento2.Text = "Exento de Vigencia"
        '
        'RDBvigente2
        '
        Me.RDBvigente2.Location = New System.Drawing.Point(131, 2)
        Me.RDBvigente2.Name = "RDBvigente2"
        Me.RDBvigente2.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente2.TabIndex = 2
        Me.RDBvigente2.Text = "Fecha de Vigencia"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(8, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Poderes"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.BTFecha2)
        Me.Panel4.Controls.Add(Me.TXT0FechaId2)
        Me.Panel4.Location = New System.Drawing.Point(606, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(146, 29)
        Me.Panel4.TabIndex = 49
        Me.Panel4.Visible = False
        '
        'BTFecha2
        '
        Me.BTFecha2.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha2.Name = "BTFecha2"
        Me.BTFecha2.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha2.TabIndex = 53
        Me.BTFecha2.Text = ". . ."
        Me.BTFecha2.UseVisualStyleBackColor = True
        '
        'TXT0FechaId2
        '
        Me.TXT0FechaId2.Enabled = False
        Me.TXT0FechaId2.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId2.Name = "TXT0FechaId2"
        Me.TXT0FechaId2.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId2.TabIndex = 52
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Panel27)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel5.Location = New System.Drawing.Point(13, 143)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(760, 32)
        Me.Panel5.TabIndex = 49
        '
        'Panel27
        '
        Me.Panel27.Controls.Add(Me.RDBExento3)
        Me.Panel27.Controls.Add(Me.RDBvigente3)
        Me.Panel27.Location = New System.Drawing.Point(356, 3)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(248, 25)
        Me.Panel27.TabIndex = 53
        '
        'RDBExento3
        '
        Me.RDBExento3.Checked = True
        Me.RDBExento3.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento3.Name = "RDBExento3"
        Me.RDBExento3.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento3.TabIndex = 3
        Me.RDBExento3.TabStop = True
        Me.RDBExento3.Text = "Exento de Vigencia"
        '
        'RDBvigente3
        '
        Me.RDBvigente3.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente3.Name = "RDBvigente3"
        Me.RDBvigente3.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente3.TabIndex = 2
        Me.RDBvigente3.Text = "Fecha de Vigencia"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(8, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "RFC"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.BTFecha3)
        Me.Panel6.Controls.Add(Me.TXT0FechaId3)
        Me.Panel6.Location = New System.Drawing.Point(606, 2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(146, 29)
        Me.Panel6.TabIndex = 49
        Me.Panel6.Visible = False
        '
        'BTFecha3
        '
        Me.BTFecha3.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha3.Name = "BTFecha3"
        Me.BTFecha3.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha3.TabIndex = 53
        Me.BTFecha3.Text = ". . ."
        Me.BTFecha3.UseVisualStyleBackColor = True
        '
        'TXT0FechaId3
        '
        Me.TXT0FechaId3.Enabled = False
        Me.TXT0FechaId3.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId3.Name = "TXT0FechaId3"
        Me.TXT0FechaId3.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId3.TabIndex = 52
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Panel28)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel7.Location = New System.Drawing.Point(13, 178)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(760, 32)
        Me.Panel7.TabIndex = 50
        '
        'Panel28
        '
        Me.Panel28.Controls.Add(Me.RDBExento4)
        Me.Panel28.Controls.Add(Me.RDBvigente4)
        Me.Panel28.Location = New System.Drawing.Point(356, 3)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(248, 25)
        Me.Panel28.TabIndex = 54
        '
        'RDBExento4
        '
        Me.RDBExento4.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento4.Name = "RDBExento4"
        Me.RDBExento4.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento4.TabIndex = 3
        Me.RDBExento4.Text = "Exento de Vigencia"
        '
        'RDBvigente4
        '
        Me.RDBvigente4.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente4.Name = "RDBvigente4"
        Me.RDBvigente4.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente4.TabIndex = 2
        Me.RDBvigente4.Text = "Fecha de Vigencia"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(8, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(172, 13)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Identificaciones de los Apoderados"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.BTFecha4)
        Me.Panel8.Controls.Add(Me.TXT0FechaId4)
        Me.Panel8.Location = New System.Drawing.Point(606, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(146, 29)
        Me.Panel8.TabIndex = 49
        Me.Panel8.Visible = False
        '
        'BTFecha4
        '
        Me.BTFecha4.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha4.Name = "BTFecha4"
        Me.BTFecha4.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha4.TabIndex = 53
        Me.BTFecha4.Text = ". . ."
        Me.BTFecha4.UseVisualStyleBackColor = True
        '
        'TXT0FechaId4
        '
        Me.TXT0FechaId4.Enabled = False
        Me.TXT0FechaId4.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId4.Name = "TXT0FechaId4"
        Me.TXT0FechaId4.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId4.TabIndex = 52
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Panel29)
        Me.Panel9.Controls.Add(Me.Label5)
        Me.Panel9.Controls.Add(Me.Panel10)
        Me.Panel9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel9.Location = New System.Drawing.Point(13, 214)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(760, 32)
        Me.Panel9.TabIndex = 51
        '
        'Panel29
        '
        Me.Panel29.Controls.Add(Me.RDBExento5)
        Me.Panel29.Controls.Add(Me.RDBvigente5)
        Me.Panel29.Location = New System.Drawing.Point(355, 2)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(248, 25)
        Me.Panel29.TabIndex = 55
        '
        'RDBExento5
        '
        Me.RDBExento5.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento5.Name = "RDBExento5"
        Me.RDBExento5.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento5.TabIndex = 3
        Me.RDBExento5.Text = "Exento de Vigencia"
        '
        'RDBvigente5
        '
        Me.RDBvigente5.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente5.Name = "RDBvigente5"
        Me.RDBvigente5.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente5.TabIndex = 2
        Me.RDBvigente5.Text = "Fecha de Vigencia"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(9, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(330, 13)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Identificaciones de los Personas Autorizadas a celebrar Operaciones"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.BTFecha5)
        Me.Panel10.Controls.Add(Me.TXT0FechaId5)
        Me.Panel10.Location = New System.Drawing.Point(603, 2)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(146, 29)
        Me.Panel10.TabIndex = 49
        Me.Panel10.Visible = False
        '
        'BTFecha5
        '
        Me.BTFecha5.Location = New System.Drawing.Point(98, 2)
        Me.BTFecha5.Name = "BTFecha5"
        Me.BTFecha5.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha5.TabIndex = 53
        Me.BTFecha5.Text = ". . ."
        Me.BTFecha5.UseVisualStyleBackColor = True
        '
        'TXT0FechaId5
        '
        Me.TXT0FechaId5.Enabled = False
        Me.TXT0FechaId5.Location = New System.Drawing.Point(6, 4)
        Me.TXT0FechaId5.Name = "TXT0FechaId5"
        Me.TXT0FechaId5.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId5.TabIndex = 52
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Panel30)
        Me.Panel11.Controls.Add(Me.Label6)
        Me.Panel11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel11.Location = New System.Drawing.Point(13, 249)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(760, 32)
        Me.Panel11.TabIndex = 52
        '
        'Panel30
        '
        Me.Panel30.Controls.Add(Me.RDBExento6)
        Me.Panel30.Controls.Add(Me.RDBvigente6)
        Me.Panel30.Location = New System.Drawing.Point(354, 2)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(248, 25)
        Me.Panel30.TabIndex = 55
        '
        'RDBExento6
        '
        Me.RDBExento6.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento6.Name = "RDBExento6"
        Me.RDBExento6.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento6.TabIndex = 3
        Me.RDBExento6.Text = "Exento de Vigencia"
        '
        'RDBvigente6
        '
        Me.RDBvigente6.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente6.Name = "RDBvigente6"
        Me.RDBvigente6.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente6.TabIndex = 2
        Me.RDBvigente6.Text = "Fecha de Vigencia"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(8, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(329, 13)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Identificaciones de los Personas Autorizadas a cofirmar Operaciones"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.BTFecha6)
        Me.Panel12.Controls.Add(Me.TXT0FechaId6)
        Me.Panel12.Location = New System.Drawing.Point(618, 248)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(146, 29)
        Me.Panel12.TabIndex = 49
        Me.Panel12.Visible = False
        '
        'BTFecha6
        '
        Me.BTFecha6.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha6.Name = "BTFecha6"
        Me.BTFecha6.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha6.TabIndex = 53
        Me.BTFecha6.Text = ". . ."
        Me.BTFecha6.UseVisualStyleBackColor = True
        '
        'TXT0FechaId6
        '
        Me.TXT0FechaId6.Enabled = False
        Me.TXT0FechaId6.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId6.Name = "TXT0FechaId6"
        Me.TXT0FechaId6.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId6.TabIndex = 52
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.Panel31)
        Me.Panel13.Controls.Add(Me.Label7)
        Me.Panel13.Controls.Add(Me.Panel14)
        Me.Panel13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel13.Location = New System.Drawing.Point(13, 285)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(760, 32)
        Me.Panel13.TabIndex = 53
        '
        'Panel31
        '
        Me.Panel31.Controls.Add(Me.RDBExento7)
        Me.Panel31.Controls.Add(Me.RDBvigente7)
        Me.Panel31.Location = New System.Drawing.Point(354, 3)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(248, 25)
        Me.Panel31.TabIndex = 55
        '
        'RDBExento7
        '
        Me.RDBExento7.Checked = True
        Me.RDBExento7.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento7.Name = "RDBExento7"
        Me.RDBExento7.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento7.TabIndex = 3
        Me.RDBExento7.TabStop = True
        Me.RDBExento7.Text = "Exento de Vigencia"
        '
        'RDBvigente7
        '
        Me.RDBvigente7.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente7.Name = "RDBvigente7"
        Me.RDBvigente7.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente7.TabIndex = 2
        Me.RDBvigente7.Text = "Fecha de Vigencia"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(8, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 13)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Comprobante de Domicilio"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.BTFecha7)
        Me.Panel14.Controls.Add(Me.TXT0FechaId7)
        Me.Panel14.Location = New System.Drawing.Point(605, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(146, 29)
        Me.Panel14.TabIndex = 49
        Me.Panel14.Visible = False
        '
        'BTFecha7
        '
        Me.BTFecha7.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha7.Name = "BTFecha7"
        Me.BTFecha7.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha7.TabIndex = 53
        Me.BTFecha7.Text = ". . ."
        Me.BTFecha7.UseVisualStyleBackColor = True
        '
        'TXT0FechaId7
        '
        Me.TXT0FechaId7.Enabled = False
        Me.TXT0FechaId7.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId7.Name = "TXT0FechaId7"
        Me.TXT0FechaId7.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId7.TabIndex = 52
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.Panel32)
        Me.Panel15.Controls.Add(Me.Label8)
        Me.Panel15.Controls.Add(Me.Panel16)
        Me.Panel15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel15.Location = New System.Drawing.Point(13, 321)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(760, 32)
        Me.Panel15.TabIndex = 54
        '
        'Panel32
        '
        Me.Panel32.Controls.Add(Me.RDBExento8)
        Me.Panel32.Controls.Add(Me.RDBvigente8)
        Me.Panel32.Location = New System.Drawing.Point(353, 1)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(248, 25)
        Me.Panel32.TabIndex = 55
        '
        'RDBExento8
        '
        Me.RDBExento8.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento8.Name = "RDBExento8"
        Me.RDBExento8.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento8.TabIndex = 3
        Me.RDBExento8.Text = "Exento de Vigencia"
        '
        'RDBvigente8
        '
        Me.RDBvigente8.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente8.Name = "RDBvigente8"
        Me.RDBvigente8.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente8.TabIndex = 2
        Me.RDBvigente8.Text = "Fecha de Vigencia"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(8, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(236, 13)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "Carta con instrucciones de liquidacion estandard"
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.BTFecha8)
        Me.Panel16.Controls.Add(Me.TXT0FechaId8)
        Me.Panel16.Location = New System.Drawing.Point(605, 1)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(146, 29)
        Me.Panel16.TabIndex = 49
        Me.Panel16.Visible = False
        '
        'BTFecha8
        '
        Me.BTFecha8.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha8.Name = "BTFecha8"
        Me.BTFecha8.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha8.TabIndex = 53
        Me.BTFecha8.Text = ". . ."
        Me.BTFecha8.UseVisualStyleBackColor = True
        '
        'TXT0FechaId8
        '
        Me.TXT0FechaId8.Enabled = False
        Me.TXT0FechaId8.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId8.Name = "TXT0FechaId8"
        Me.TXT0FechaId8.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId8.TabIndex = 52
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.Panel33)
        Me.Panel17.Controls.Add(Me.Label9)
        Me.Panel17.Controls.Add(Me.Panel18)
        Me.Panel17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel17.Location = New System.Drawing.Point(13, 356)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(760, 32)
        Me.Panel17.TabIndex = 55
        '
        'Panel33
        '
        Me.Panel33.Controls.Add(Me.RDBExento9)
        Me.Panel33.Controls.Add(Me.RDBvigente9)
        Me.Panel33.Location = New System.Drawing.Point(352, 2)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(248, 25)
        Me.Panel33.TabIndex = 55
        '
        'RDBExento9
        '
        Me.RDBExento9.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento9.Name = "RDBExento9"
        Me.RDBExento9.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento9.TabIndex = 3
        Me.RDBExento9.Text = "Exento de Vigencia"
        '
        'RDBvigente9
        '
        Me.RDBvigente9.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente9.Name = "RDBvigente9"
        Me.RDBvigente9.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente9.TabIndex = 2
        Me.RDBvigente9.Text = "Fecha de Vigencia"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(8, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(318, 13)
        Me.Label9.TabIndex = 50
        Me.Label9.Text = "Contrato Marco para Celebrar Operaciones de Mercado de Dinero"
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.BTFecha9)
        Me.Panel18.Controls.Add(Me.TXT0FechaId9)
        Me.Panel18.Location = New System.Drawing.Point(605, 2)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(146, 29)
        Me.Panel18.TabIndex = 49
        Me.Panel18.Visible = False
        '
        'BTFecha9
        '
        Me.BTFecha9.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha9.Name = "BTFecha9"
        Me.BTFecha9.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha9.TabIndex = 53
        Me.BTFecha9.Text = ". . ."
        Me.BTFecha9.UseVisualStyleBackColor = True
        '
        'TXT0FechaId9
        '
        Me.TXT0FechaId9.Enabled = False
        Me.TXT0FechaId9.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId9.Name = "TXT0FechaId9"
        Me.TXT0FechaId9.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId9.TabIndex = 52
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.Panel34)
        Me.Panel19.Controls.Add(Me.Label10)
        Me.Panel19.Controls.Add(Me.Panel20)
        Me.Panel19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel19.Location = New System.Drawing.Point(13, 391)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(760, 32)
        Me.Panel19.TabIndex = 56
        '
        'Panel34
        '
        Me.Panel34.Controls.Add(Me.RDBExento10)
        Me.Panel34.Controls.Add(Me.RDBvigente10)
        Me.Panel34.Location = New System.Drawing.Point(352, 2)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(248, 25)
        Me.Panel34.TabIndex = 55
        '
        'RDBExento10
        '
        Me.RDBExento10.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento10.Name = "RDBExento10"
        Me.RDBExento10.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento10.TabIndex = 3
        Me.RDBExento10.Text = "Exento de Vigencia"
        '
        'RDBvigente10
        '
        Me.RDBvigente10.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente10.Name = "RDBvigente10"
        Me.RDBvigente10.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente10.TabIndex = 2
        Me.RDBvigente10.Text = "Fecha de Vigencia"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(8, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(275, 13)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "Contrato Marco para Celebrar Operaciones de Derivadas"
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.BTFecha10)
        Me.Panel20.Controls.Add(Me.TXT0FechaId10)
        Me.Panel20.Location = New System.Drawing.Point(604, 0)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(146, 29)
        Me.Panel20.TabIndex = 49
        Me.Panel20.Visible = False
        '
        'BTFecha10
        '
        Me.BTFecha10.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha10.Name = "BTFecha10"
        Me.BTFecha10.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha10.TabIndex = 53
        Me.BTFecha10.Text = ". . ."
        Me.BTFecha10.UseVisualStyleBackColor = True
        '
        'TXT0FechaId10
        '
        Me.TXT0FechaId10.Enabled = False
        Me.TXT0FechaId10.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId10.Name = "TXT0FechaId10"
        Me.TXT0FechaId10.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId10.TabIndex = 52
        '
        'Panel21
        '
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Controls.Add(Me.Panel35)
        Me.Panel21.Controls.Add(Me.Label11)
        Me.Panel21.Controls.Add(Me.Panel22)
        Me.Panel21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel21.Location = New System.Drawing.Point(13, 425)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(760, 32)
        Me.Panel21.TabIndex = 57
        '
        'Panel35
        '
        Me.Panel35.Controls.Add(Me.RDBExento11)
        Me.Panel35.Controls.Add(Me.RDBvigente11)
        Me.Panel35.Location = New System.Drawing.Point(353, 1)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(248, 25)
        Me.Panel35.TabIndex = 55
        '
        'RDBExento11
        '
        Me.RDBExento11.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento11.Name = "RDBExento11"
        Me.RDBExento11.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento11.TabIndex = 3
        Me.RDBExento11.Text = "Exento de Vigencia"
        '
        'RDBvigente11
        '
        Me.RDBvigente11.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente11.Name = "RDBvigente11"
        Me.RDBvigente11.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente11.TabIndex = 2
        Me.RDBvigente11.Text = "Fecha de Vigencia"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(8, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 13)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "Estados Financieros"
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.BTFecha11)
        Me.Panel22.Controls.Add(Me.TXT0FechaId11)
        Me.Panel22.Location = New System.Drawing.Point(603, 1)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(146, 29)
        Me.Panel22.TabIndex = 49
        Me.Panel22.Visible = False
        '
        'BTFecha11
        '
        Me.BTFecha11.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha11.Name = "BTFecha11"
        Me.BTFecha11.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha11.TabIndex = 53
        Me.BTFecha11.Text = ". . ."
        Me.BTFecha11.UseVisualStyleBackColor = True
        '
        'TXT0FechaId11
        '
        Me.TXT0FechaId11.Enabled = False
        Me.TXT0FechaId11.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId11.Name = "TXT0FechaId11"
        Me.TXT0FechaId11.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId11.TabIndex = 52
        '
        'Panel23
        '
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.Panel36)
        Me.Panel23.Controls.Add(Me.Label12)
        Me.Panel23.Controls.Add(Me.Panel24)
        Me.Panel23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel23.Location = New System.Drawing.Point(13, 460)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(760, 32)
        Me.Panel23.TabIndex = 58
        '
        'Panel36
        '
        Me.Panel36.Controls.Add(Me.RDBExento12)
        Me.Panel36.Controls.Add(Me.RDBvigente12)
        Me.Panel36.Location = New System.Drawing.Point(352, 2)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(248, 25)
        Me.Panel36.TabIndex = 55
        '
        'RDBExento12
        '
        Me.RDBExento12.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento12.Name = "RDBExento12"
        Me.RDBExento12.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento12.TabIndex = 3
        Me.RDBExento12.Text = "Exento de Vigencia"
        '
        'RDBvigente12
        '
        Me.RDBvigente12.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente12.Name = "RDBvigente12"
        Me.RDBvigente12.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente12.TabIndex = 2
        Me.RDBvigente12.Text = "Fecha de Vigencia"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(8, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 13)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "Estructura Accionaria"
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.BTFecha12)
        Me.Panel24.Controls.Add(Me.TXT0FechaId12)
        Me.Panel24.Location = New System.Drawing.Point(603, 1)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(146, 29)
        Me.Panel24.TabIndex = 49
        Me.Panel24.Visible = False
        '
        'BTFecha12
        '
        Me.BTFecha12.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha12.Name = "BTFecha12"
        Me.BTFecha12.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha12.TabIndex = 53
        Me.BTFecha12.Text = ". . ."
        Me.BTFecha12.UseVisualStyleBackColor = True
        '
        'TXT0FechaId12
        '
        Me.TXT0FechaId12.Enabled = False
        Me.TXT0FechaId12.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId12.Name = "TXT0FechaId12"
        Me.TXT0FechaId12.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId12.TabIndex = 52
        '
        'BTCancelar
        '
        Me.BTCancelar.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTCancelar.ForeColor = System.Drawing.Color.White
        Me.BTCancelar.Location = New System.Drawing.Point(665, 639)
        Me.BTCancelar.Name = "BTCancelar"
        Me.BTCancelar.Size = New System.Drawing.Size(104, 32)
        Me.BTCancelar.TabIndex = 60
        Me.BTCancelar.Text = "Salir"
        Me.BTCancelar.UseVisualStyleBackColor = False
        '
        'BTActuaizar
        '
        Me.BTActuaizar.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTActuaizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTActuaizar.ForeColor = System.Drawing.Color.White
        Me.BTActuaizar.Location = New System.Drawing.Point(559, 639)
        Me.BTActuaizar.Name = "BTActuaizar"
        Me.BTActuaizar.Size = New System.Drawing.Size(104, 32)
        Me.BTActuaizar.TabIndex = 59
        Me.BTActuaizar.Text = "Grabar"
        Me.BTActuaizar.UseVisualStyleBackColor = False
        '
        'Panel37
        '
        Me.Panel37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel37.Controls.Add(Me.Panel38)
        Me.Panel37.Controls.Add(Me.Label13)
        Me.Panel37.Controls.Add(Me.Panel39)
        Me.Panel37.Location = New System.Drawing.Point(13, 531)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(760, 32)
        Me.Panel37.TabIndex = 62
        '
        'Panel38
        '
        Me.Panel38.Controls.Add(Me.RDBExento14)
        Me.Panel38.Controls.Add(Me.RDBvigente14)
        Me.Panel38.Location = New System.Drawing.Point(352, 2)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(248, 25)
        Me.Panel38.TabIndex = 55
        '
        'RDBExento14
        '
        Me.RDBExento14.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento14.Name = "RDBExento14"
        Me.RDBExento14.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento14.TabIndex = 3
        Me.RDBExento14.Text = "Exento de Vigencia"
        '
        'RDBvigente14
        '
        Me.RDBvigente14.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente14.Name = "RDBvigente14"
        Me.RDBvigente14.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente14.TabIndex = 2
        Me.RDBvigente14.Text = "Fecha de Vigencia"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(8, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(305, 13)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "Constancia del Resultado de la Visita para Corroborar los Datos"
        '
        'Panel39
        '
        Me.Panel39.Controls.Add(Me.BTFecha14)
        Me.Panel39.Controls.Add(Me.TXT0FechaId14)
        Me.Panel39.Location = New System.Drawing.Point(603, 1)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(146, 29)
        Me.Panel39.TabIndex = 49
        Me.Panel39.Visible = False
        '
        'BTFecha14
        '
        Me.BTFecha14.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha14.Name = "BTFecha14"
        Me.BTFecha14.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha14.TabIndex = 53
        Me.BTFecha14.Text = ". . ."
        Me.BTFecha14.UseVisualStyleBackColor = True
        '
        'TXT0FechaId14
        '
        Me.TXT0FechaId14.Enabled = False
        Me.TXT0FechaId14.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId14.Name = "TXT0FechaId14"
        Me.TXT0FechaId14.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId14.TabIndex = 52
        '
        'Panel40
        '
        Me.Panel40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel40.Controls.Add(Me.Panel41)
        Me.Panel40.Controls.Add(Me.Label15)
        Me.Panel40.Controls.Add(Me.Panel42)
        Me.Panel40.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Panel40.Location = New System.Drawing.Point(13, 496)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(760, 32)
        Me.Panel40.TabIndex = 61
        '
        'Panel41
        '
        Me.Panel41.Controls.Add(Me.RDBExento13)
        Me.Panel41.Controls.Add(Me.RDBvigente13)
        Me.Panel41.Location = New System.Drawing.Point(353, 1)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(248, 25)
        Me.Panel41.TabIndex = 55
        '
        'RDBExento13
        '
        Me.RDBExento13.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento13.Name = "RDBExento13"
        Me.RDBExento13.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento13.TabIndex = 3
        Me.RDBExento13.Text = "Exento de Vigencia"
        '
        'RDBvigente13
        '
        Me.RDBvigente13.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente13.Name = "RDBvigente13"
        Me.RDBvigente13.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente13.TabIndex = 2
        Me.RDBvigente13.Text = "Fecha de Vigencia"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label15.Location = New System.Drawing.Point(8, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(248, 13)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "Constancia del Resultado de la Entrevista Personal"
        '
        'Panel42
        '
        Me.Panel42.Controls.Add(Me.BTFecha13)
        Me.Panel42.Controls.Add(Me.TXT0FechaId13)
        Me.Panel42.Location = New System.Drawing.Point(603, 1)
        Me.Panel42.Name = "Panel42"
        Me.Panel42.Size = New System.Drawing.Size(146, 29)
        Me.Panel42.TabIndex = 49
        Me.Panel42.Visible = False
        '
        'BTFecha13
        '
        Me.BTFecha13.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha13.Name = "BTFecha13"
        Me.BTFecha13.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha13.TabIndex = 53
        Me.BTFecha13.Text = ". . ."
        Me.BTFecha13.UseVisualStyleBackColor = True
        '
        'TXT0FechaId13
        '
        Me.TXT0FechaId13.Enabled = False
        Me.TXT0FechaId13.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId13.Name = "TXT0FechaId13"
        Me.TXT0FechaId13.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId13.TabIndex = 52
        '
        'Panel43
        '
        Me.Panel43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel43.Controls.Add(Me.Panel44)
        Me.Panel43.Controls.Add(Me.Label16)
        Me.Panel43.Controls.Add(Me.Panel45)
        Me.Panel43.Location = New System.Drawing.Point(12, 566)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(760, 32)
        Me.Panel43.TabIndex = 63
        '
        'Panel44
        '
        Me.Panel44.Controls.Add(Me.RDBExento15)
        Me.Panel44.Controls.Add(Me.RDBvigente15)
        Me.Panel44.Location = New System.Drawing.Point(352, 2)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(248, 25)
        Me.Panel44.TabIndex = 55
        '
        'RDBExento15
        '
        Me.RDBExento15.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento15.Name = "RDBExento15"
        Me.RDBExento15.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento15.TabIndex = 3
        Me.RDBExento15.Text = "Exento de Vigencia"
        '
        'RDBvigente15
        '
        Me.RDBvigente15.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente15.Name = "RDBvigente15"
        Me.RDBvigente15.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente15.TabIndex = 2
        Me.RDBvigente15.Text = "Fecha de Vigencia"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(8, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 13)
        Me.Label16.TabIndex = 50
        Me.Label16.Text = "Identificacion"
        '
        'Panel45
        '
        Me.Panel45.Controls.Add(Me.BTFecha15)
        Me.Panel45.Controls.Add(Me.TXT0FechaId15)
        Me.Panel45.Location = New System.Drawing.Point(603, 1)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(146, 29)
        Me.Panel45.TabIndex = 49
        Me.Panel45.Visible = False
        '
        'BTFecha15
        '
        Me.BTFecha15.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha15.Name = "BTFecha15"
        Me.BTFecha15.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha15.TabIndex = 53
        Me.BTFecha15.Text = ". . ."
        Me.BTFecha15.UseVisualStyleBackColor = True
        '
        'TXT0FechaId15
        '
        Me.TXT0FechaId15.Enabled = False
        Me.TXT0FechaId15.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId15.Name = "TXT0FechaId15"
        Me.TXT0FechaId15.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId15.TabIndex = 52
        '
        'Panel46
        '
        Me.Panel46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel46.Controls.Add(Me.Panel47)
        Me.Panel46.Controls.Add(Me.Label17)
        Me.Panel46.Controls.Add(Me.Panel48)
        Me.Panel46.Location = New System.Drawing.Point(13, 601)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(760, 32)
        Me.Panel46.TabIndex = 64
        '
        'Panel47
        '
        Me.Panel47.Controls.Add(Me.RDBExento16)
        Me.Panel47.Controls.Add(Me.RDBvigente16)
        Me.Panel47.Location = New System.Drawing.Point(352, 2)
        Me.Panel47.Name = "Panel47"
        Me.Panel47.Size = New System.Drawing.Size(248, 25)
        Me.Panel47.TabIndex = 55
        '
        'RDBExento16
        '
        Me.RDBExento16.Location = New System.Drawing.Point(9, 2)
        Me.RDBExento16.Name = "RDBExento16"
        Me.RDBExento16.Size = New System.Drawing.Size(119, 18)
        Me.RDBExento16.TabIndex = 3
        Me.RDBExento16.Text = "Exento de Vigencia"
        '
        'RDBvigente16
        '
        Me.RDBvigente16.Location = New System.Drawing.Point(134, 2)
        Me.RDBvigente16.Name = "RDBvigente16"
        Me.RDBvigente16.Size = New System.Drawing.Size(115, 20)
        Me.RDBvigente16.TabIndex = 2
        Me.RDBvigente16.Text = "Fecha de Vigencia"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(8, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(187, 13)
        Me.Label17.TabIndex = 50
        Me.Label17.Text = "Clave Unica de Registro de Poblacion"
        '
        'Panel48
        '
        Me.Panel48.Controls.Add(Me.BTFecha16)
        Me.Panel48.Controls.Add(Me.TXT0FechaId16)
        Me.Panel48.Location = New System.Drawing.Point(603, 1)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(146, 29)
        Me.Panel48.TabIndex = 49
        Me.Panel48.Visible = False
        '
        'BTFecha16
        '
        Me.BTFecha16.Location = New System.Drawing.Point(95, 2)
        Me.BTFecha16.Name = "BTFecha16"
        Me.BTFecha16.Size = New System.Drawing.Size(47, 25)
        Me.BTFecha16.TabIndex = 53
        Me.BTFecha16.Text = ". . ."
        Me.BTFecha16.UseVisualStyleBackColor = True
        '
        'TXT0FechaId16
        '
        Me.TXT0FechaId16.Enabled = False
        Me.TXT0FechaId16.Location = New System.Drawing.Point(5, 4)
        Me.TXT0FechaId16.Name = "TXT0FechaId16"
        Me.TXT0FechaId16.Size = New System.Drawing.Size(85, 20)
        Me.TXT0FechaId16.TabIndex = 52
        '
        'FrmDocChk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(781, 680)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel46)
        Me.Controls.Add(Me.Panel43)
        Me.Controls.Add(Me.Panel37)
        Me.Controls.Add(Me.Panel40)
        Me.Controls.Add(Me.BTCancelar)
        Me.Controls.Add(Me.BTActuaizar)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel23)
        Me.Controls.Add(Me.Panel21)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.DTPfecha_vigencia)
        Me.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Name = "FrmDocChk"
        Me.Text = "FrmDocChk"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel29.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel33.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel34.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        Me.Panel38.ResumeLayout(False)
        Me.Panel39.ResumeLayout(False)
        Me.Panel39.PerformLayout()
        Me.Panel40.ResumeLayout(False)
        Me.Panel40.PerformLayout()
        Me.Panel41.ResumeLayout(False)
        Me.Panel42.ResumeLayout(False)
        Me.Panel42.PerformLayout()
        Me.Panel43.ResumeLayout(False)
        Me.Panel43.PerformLayout()
        Me.Panel44.ResumeLayout(False)
        Me.Panel45.ResumeLayout(False)
        Me.Panel45.PerformLayout()
        Me.Panel46.ResumeLayout(False)
        Me.Panel46.PerformLayout()
        Me.Panel47.ResumeLayout(False)
        Me.Panel48.ResumeLayout(False)
        Me.Panel48.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DTPfecha_vigencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha2 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha3 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha4 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId4 As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha5 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId5 As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha6 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId6 As System.Windows.Forms.TextBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha7 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId7 As System.Windows.Forms.TextBox
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha8 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId8 As System.Windows.Forms.TextBox
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha9 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId9 As System.Windows.Forms.TextBox
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha10 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId10 As System.Windows.Forms.TextBox
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha11 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId11 As System.Windows.Forms.TextBox
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha12 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId12 As System.Windows.Forms.TextBox
    Friend WithEvents BTCancelar As System.Windows.Forms.Button
    Friend WithEvents BTActuaizar As System.Windows.Forms.Button
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente As System.Windows.Forms.RadioButton
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento2 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento3 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente3 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento4 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente4 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento5 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente5 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento6 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente6 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento7 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente7 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento8 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente8 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento9 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente9 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento10 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente10 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento11 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente11 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento12 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente12 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel37 As System.Windows.Forms.Panel
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento14 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente14 As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel39 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha14 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId14 As System.Windows.Forms.TextBox
    Friend WithEvents Panel40 As System.Windows.Forms.Panel
    Friend WithEvents Panel41 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento13 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente13 As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel42 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha13 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId13 As System.Windows.Forms.TextBox
    Friend WithEvents Panel43 As System.Windows.Forms.Panel
    Friend WithEvents Panel44 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento15 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente15 As System.Windows.Forms.RadioButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel45 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha15 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId15 As System.Windows.Forms.TextBox
    Friend WithEvents Panel46 As System.Windows.Forms.Panel
    Friend WithEvents Panel47 As System.Windows.Forms.Panel
    Friend WithEvents RDBExento16 As System.Windows.Forms.RadioButton
    Friend WithEvents RDBvigente16 As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel48 As System.Windows.Forms.Panel
    Friend WithEvents BTFecha16 As System.Windows.Forms.Button
    Friend WithEvents TXT0FechaId16 As System.Windows.Forms.TextBox
End Class
