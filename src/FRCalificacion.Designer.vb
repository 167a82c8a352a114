<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRCalificacion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRCalificacion))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CHKr24 = New System.Windows.Forms.CheckBox()
        Me.TXTTransaccion = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CBEstatus = New System.Windows.Forms.ComboBox()
        Me.TXTRazon = New System.Windows.Forms.TextBox()
        Me.TXTDescripcion = New System.Windows.Forms.TextBox()
        Me.CBPatron = New System.Windows.Forms.ComboBox()
        Me.TXTReferencia = New System.Windows.Forms.TextBox()
        Me.TXTNombre = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BTAceptar = New System.Windows.Forms.Button()
        Me.BtSalir = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CHKr24)
        Me.GroupBox1.Controls.Add(Me.TXTTransaccion)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.CBEstatus)
        Me.GroupBox1.Controls.Add(Me.TXTRazon)
        Me.GroupBox1.Controls.Add(Me.TXTDescripcion)
        Me.GroupBox1.Controls.Add(Me.CBPatron)
        Me.GroupBox1.Controls.Add(Me.TXTReferencia)
        Me.GroupBox1.Controls.Add(Me.TXTNombre)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(658, 349)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datos relacionados a la transacción"
        '
        'CHKr24
        '
        Me.CHKr24.AutoSize = True
        Me.CHKr24.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CHKr24.Location = New System.Drawing.Point(351, 318)
        Me.CHKr24.Name = "CHKr24"
        Me.CHKr24.Size = New System.Drawing.Size(110, 17)
        Me.CHKr24.TabIndex = 20
        Me.CHKr24.Text = "Reporte 24 Horas"
        Me.CHKr24.UseVisualStyleBackColor = True
        Me.CHKr24.Visible = False
        '
        'TXTTransaccion
        '
        Me.TXTTransaccion.Enabled = False
        Me.TXTTransaccion.Location = New System.Drawing.Point(490, 46)
        Me.TXTTransaccion.Name = "TXTTransaccion"
        Me.TXTTransaccion.Size = New System.Drawing.Size(159, 20)
        Me.TXTTransaccion.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(376, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Número Transacción"
        '
        'CBEstatus
        '
        Me.CBEstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBEstatus.FormattingEnabled = True
        Me.CBEstatus.Location = New System.Drawing.Point(80, 316)
        Me.CBEstatus.Name = "CBEstatus"
        Me.CBEstatus.Size = New System.Drawing.Size(218, 21)
        Me.CBEstatus.TabIndex = 12
        '
        'TXTRazon
        '
        Me.TXTRazon.Location = New System.Drawing.Point(79, 215)
        Me.TXTRazon.MaxLength = 1500
        Me.TXTRazon.Multiline = True
        Me.TXTRazon.Name = "TXTRazon"
        Me.TXTRazon.Size = New System.Drawing.Size(571, 92)
        Me.TXTRazon.TabIndex = 11
        '
        'TXTDescripcion
        '
        Me.TXTDescripcion.Location = New System.Drawing.Point(80, 119)
        Me.TXTDescripcion.MaxLength = 4000
        Me.TXTDescripcion.Multiline = True
        Me.TXTDescripcion.Name = "TXTDescripcion"
        Me.TXTDescripcion.Size = New System.Drawing.Size(571, 92)
        Me.TXTDescripcion.TabIndex = 10
        '
        'CBPatron
        '
        Me.CBPatron.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBPatron.FormattingEnabled = True
        Me.CBPatron.Location = New System.Drawing.Point(80, 83)
        Me.CBPatron.Name = "CBPatron"
        Me.CBPatron.Size = New System.Drawing.Size(400, 21)
        Me.CBPatron.TabIndex = 9
        '
        'TXTReferencia
        '
        Me.TXTReferencia.Enabled = False
        Me.TXTReferencia.Location = New System.Drawing.Point(79, 48)
        Me.TXTReferencia.Name = "TXTReferencia"
        Me.TXTReferencia.Size = New System.Drawing.Size(219, 20)
        Me.TXTReferencia.TabIndex = 8
        '
        'TXTNombre
        '
        Me.TXTNombre.Enabled = False
        Me.TXTNombre.Location = New System.Drawing.Point(78, 21)
        Me.TXTNombre.Name = "TXTNombre"
        Me.TXTNombre.Size = New System.Drawing.Size(571, 20)
        Me.TXTNombre.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(8, 320)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Estatus"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(6, 216)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Razón"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(7, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Descripción"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Patrón"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(7, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Referencia"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(7, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nombre"
        '
        'BTAceptar
        '
        Me.BTAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTAceptar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BTAceptar.Location = New System.Drawing.Point(669, 269)
        Me.BTAceptar.Name = "BTAceptar"
        Me.BTAceptar.Size = New System.Drawing.Size(106, 33)
        Me.BTAceptar.TabIndex = 6
        Me.BTAceptar.Text = "Grabar"
        Me.BTAceptar.UseVisualStyleBackColor = True
        '
        'BtSalir
        '
        Me.BtSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtSalir.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BtSalir.Location = New System.Drawing.Point(669, 308)
        Me.BtSalir.Name = "BtSalir"
        Me.BtSalir.Size = New System.Drawing.Size(106, 33)
        Me.BtSalir.TabIndex = 21
        Me.BtSalir.Text = "Cerrar"
        Me.BtSalir.UseVisualStyleBackColor = True
        '
        'FRCalificacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(791, 361)
        Me.Controls.Add(Me.BtSalir)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BTAceptar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRCalificacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calificación de la transacción"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CBPatron As System.Windows.Forms.ComboBox
    Friend WithEvents TXTReferencia As System.Windows.Forms.TextBox
    Friend WithEvents TXTNombre As System.Windows.Forms.TextBox
    Friend WithEvents BTAceptar As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CBEstatus As System.Windows.Forms.ComboBox
    Friend WithEvents TXTRazon As System.Windows.Forms.TextBox
    Friend WithEvents TXTDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents TXTTransaccion As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CHKr24 As System.Windows.Forms.CheckBox
    Friend WithEvents BtSalir As System.Windows.Forms.Button
End Class
