<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCartas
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

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BTCerrar As System.Windows.Forms.Button
    Friend WithEvents GrdBusqueda As System.Windows.Forms.DataGrid
    Friend WithEvents BTOtros As System.Windows.Forms.Button
    Friend WithEvents BTAutorizacion2 As System.Windows.Forms.Button
    Friend WithEvents BTBajas As System.Windows.Forms.Button
    Friend WithEvents ChkClientes As System.Windows.Forms.CheckedListBox
    Friend WithEvents BTSel As System.Windows.Forms.Button
    Friend WithEvents BTGen As System.Windows.Forms.Button
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.BTSel = New System.Windows.Forms.Button
        Me.ChkClientes = New System.Windows.Forms.CheckedListBox
        Me.BTGen = New System.Windows.Forms.Button
        Me.BTCerrar = New System.Windows.Forms.Button
        Me.GrdBusqueda = New System.Windows.Forms.DataGrid
        Me.BTOtros = New System.Windows.Forms.Button
        Me.BTAutorizacion2 = New System.Windows.Forms.Button
        Me.BTBajas = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.GrdBusqueda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.BTSel)
        Me.Panel1.Controls.Add(Me.ChkClientes)
        Me.Panel1.Controls.Add(Me.BTGen)
        Me.Panel1.Controls.Add(Me.BTCerrar)
        Me.Panel1.Controls.Add(Me.GrdBusqueda)
        Me.Panel1.Controls.Add(Me.BTOtros)
        Me.Panel1.Controls.Add(Me.BTAutorizacion2)
        Me.Panel1.Controls.Add(Me.BTBajas)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(728, 448)
        Me.Panel1.TabIndex = 0
        '
        'BTSel
        '
        Me.BTSel.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTSel.ForeColor = System.Drawing.Color.White
        Me.BTSel.Location = New System.Drawing.Point(359, 416)
        Me.BTSel.Name = "BTSel"
        Me.BTSel.Size = New System.Drawing.Size(131, 24)
        Me.BTSel.TabIndex = 36
        Me.BTSel.Text = "Seleccionar Todo"
        Me.BTSel.UseVisualStyleBackColor = False
        '
        'ChkClientes
        '
        Me.ChkClientes.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ChkClientes.FormattingEnabled = True
        Me.ChkClientes.Location = New System.Drawing.Point(29, 148)
        Me.ChkClientes.Name = "ChkClientes"
        Me.ChkClientes.Size = New System.Drawing.Size(676, 259)
        Me.ChkClientes.TabIndex = 35
        '
        'BTGen
        '
        Me.BTGen.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTGen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTGen.ForeColor = System.Drawing.Color.White
        Me.BTGen.Location = New System.Drawing.Point(496, 416)
        Me.BTGen.Name = "BTGen"
        Me.BTGen.Size = New System.Drawing.Size(104, 24)
        Me.BTGen.TabIndex = 34
        Me.BTGen.Text = "Generar"
        Me.BTGen.UseVisualStyleBackColor = False
        '
        'BTCerrar
        '
        Me.BTCerrar.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTCerrar.ForeColor = System.Drawing.Color.White
        Me.BTCerrar.Location = New System.Drawing.Point(616, 416)
        Me.BTCerrar.Name = "BTCerrar"
        Me.BTCerrar.Size = New System.Drawing.Size(96, 24)
        Me.BTCerrar.TabIndex = 33
        Me.BTCerrar.Text = "Cerrar"
        Me.BTCerrar.UseVisualStyleBackColor = False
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
        Me.GrdBusqueda.Location = New System.Drawing.Point(20, 91)
        Me.GrdBusqueda.Name = "GrdBusqueda"
        Me.GrdBusqueda.PreferredColumnWidth = 200
        Me.GrdBusqueda.PreferredRowHeight = 8
        Me.GrdBusqueda.ReadOnly = True
        Me.GrdBusqueda.Size = New System.Drawing.Size(696, 43)
        Me.GrdBusqueda.TabIndex = 32
        Me.GrdBusqueda.Visible = False
        '
        'BTOtros
        '
        Me.BTOtros.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTOtros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTOtros.ForeColor = System.Drawing.Color.White
        Me.BTOtros.Location = New System.Drawing.Point(408, 112)
        Me.BTOtros.Name = "BTOtros"
        Me.BTOtros.Size = New System.Drawing.Size(104, 24)
        Me.BTOtros.TabIndex = 31
        Me.BTOtros.Text = "Otros Estatus"
        Me.BTOtros.UseVisualStyleBackColor = False
        Me.BTOtros.Visible = False
        '
        'BTAutorizacion2
        '
        Me.BTAutorizacion2.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTAutorizacion2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTAutorizacion2.ForeColor = System.Drawing.Color.White
        Me.BTAutorizacion2.Location = New System.Drawing.Point(288, 112)
        Me.BTAutorizacion2.Name = "BTAutorizacion2"
        Me.BTAutorizacion2.Size = New System.Drawing.Size(104, 24)
        Me.BTAutorizacion2.TabIndex = 30
        Me.BTAutorizacion2.Text = "Autorizacion"
        Me.BTAutorizacion2.UseVisualStyleBackColor = False
        Me.BTAutorizacion2.Visible = False
        '
        'BTBajas
        '
        Me.BTBajas.BackColor = System.Drawing.Color.MidnightBlue
        Me.BTBajas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTBajas.ForeColor = System.Drawing.Color.White
        Me.BTBajas.Location = New System.Drawing.Point(168, 112)
        Me.BTBajas.Name = "BTBajas"
        Me.BTBajas.Size = New System.Drawing.Size(104, 24)
        Me.BTBajas.TabIndex = 29
        Me.BTBajas.Text = "Bajas"
        Me.BTBajas.UseVisualStyleBackColor = False
        Me.BTBajas.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(168, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(352, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Selecciones el Estatus de los Clientes que desea ver:"
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(712, 61)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Generacion de Cartas para Verificacion de Expedientes"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmCartas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(744, 469)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmCartas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        CType(Me.GrdBusqueda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
