<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CierreGrupal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmbEstatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblRazon As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents BtnGuardar As System.Windows.Forms.Button
    Friend WithEvents btnCerrar As System.Windows.Forms.Button
    Friend WithEvents opfDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLista As System.Windows.Forms.TextBox
    Friend WithEvents BtnA24Hr As System.Windows.Forms.Button
    Friend WithEvents btnAgregarEvidencia As System.Windows.Forms.Button
    Friend WithEvents txtRazon As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CierreGrupal))
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDescripcion = New System.Windows.Forms.TextBox
        Me.cmbEstatus = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblRazon = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtRazon = New System.Windows.Forms.TextBox
        Me.BtnGuardar = New System.Windows.Forms.Button
        Me.btnCerrar = New System.Windows.Forms.Button
        Me.opfDialog = New System.Windows.Forms.OpenFileDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLista = New System.Windows.Forms.TextBox
        Me.BtnA24Hr = New System.Windows.Forms.Button
        Me.btnAgregarEvidencia = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(27, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Estatus:"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(177, 137)
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(494, 63)
        Me.txtDescripcion.TabIndex = 5
        '
        'cmbEstatus
        '
        Me.cmbEstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstatus.Location = New System.Drawing.Point(177, 99)
        Me.cmbEstatus.Name = "cmbEstatus"
        Me.cmbEstatus.Size = New System.Drawing.Size(174, 21)
        Me.cmbEstatus.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(27, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Descripción:"
        '
        'lblRazon
        '
        Me.lblRazon.BackColor = System.Drawing.Color.Transparent
        Me.lblRazon.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblRazon.Location = New System.Drawing.Point(29, 213)
        Me.lblRazon.Name = "lblRazon"
        Me.lblRazon.Size = New System.Drawing.Size(56, 16)
        Me.lblRazon.TabIndex = 6
        Me.lblRazon.Text = "Razón:"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Turquoise
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        '
        'txtRazon
        '
        Me.txtRazon.Location = New System.Drawing.Point(177, 213)
        Me.txtRazon.Multiline = True
        Me.txtRazon.Name = "txtRazon"
        Me.txtRazon.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRazon.Size = New System.Drawing.Size(494, 68)
        Me.txtRazon.TabIndex = 7
        '
        'BtnGuardar
        '
        Me.BtnGuardar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnGuardar.BackColor = System.Drawing.Color.Navy
        Me.BtnGuardar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnGuardar.ForeColor = System.Drawing.Color.AliceBlue
        Me.BtnGuardar.Location = New System.Drawing.Point(703, 170)
        Me.BtnGuardar.Name = "BtnGuardar"
        Me.BtnGuardar.Size = New System.Drawing.Size(108, 33)
        Me.BtnGuardar.TabIndex = 8
        Me.BtnGuardar.Text = "&Guardar"
        Me.BtnGuardar.UseVisualStyleBackColor = False
        '
        'btnCerrar
        '
        Me.btnCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCerrar.BackColor = System.Drawing.Color.Navy
        Me.btnCerrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCerrar.ForeColor = System.Drawing.Color.AliceBlue
        Me.btnCerrar.Location = New System.Drawing.Point(703, 248)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(108, 33)
        Me.btnCerrar.TabIndex = 9
        Me.btnCerrar.Text = "&Cerrar"
        Me.btnCerrar.UseVisualStyleBackColor = False
        '
        'opfDialog
        '
        Me.opfDialog.FileName = "OpenFileDialog1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(27, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(153, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Gestión Grupal Transacciones:"
        '
        'txtLista
        '
        Me.txtLista.Location = New System.Drawing.Point(177, 22)
        Me.txtLista.Multiline = True
        Me.txtLista.Name = "txtLista"
        Me.txtLista.ReadOnly = True
        Me.txtLista.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLista.Size = New System.Drawing.Size(494, 63)
        Me.txtLista.TabIndex = 1
        '
        'BtnA24Hr
        '
        Me.BtnA24Hr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnA24Hr.BackColor = System.Drawing.Color.Navy
        Me.BtnA24Hr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnA24Hr.ForeColor = System.Drawing.Color.AliceBlue
        Me.BtnA24Hr.Location = New System.Drawing.Point(703, 130)
        Me.BtnA24Hr.Name = "BtnA24Hr"
        Me.BtnA24Hr.Size = New System.Drawing.Size(108, 33)
        Me.BtnA24Hr.TabIndex = 156
        Me.BtnA24Hr.Text = "&Alarma 24 Horas"
        Me.BtnA24Hr.UseVisualStyleBackColor = False
        Me.BtnA24Hr.Visible = False
        '
        'btnAgregarEvidencia
        '
        Me.btnAgregarEvidencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAgregarEvidencia.BackColor = System.Drawing.Color.Navy
        Me.btnAgregarEvidencia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAgregarEvidencia.ForeColor = System.Drawing.Color.AliceBlue
        Me.btnAgregarEvidencia.Location = New System.Drawing.Point(703, 209)
        Me.btnAgregarEvidencia.Name = "btnAgregarEvidencia"
        Me.btnAgregarEvidencia.Size = New System.Drawing.Size(108, 33)
        Me.btnAgregarEvidencia.TabIndex = 159
        Me.btnAgregarEvidencia.Text = "Agregar &Evidencia"
        Me.btnAgregarEvidencia.UseVisualStyleBackColor = False
        '
        'CierreGrupal
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(840, 309)
        Me.Controls.Add(Me.btnAgregarEvidencia)
        Me.Controls.Add(Me.BtnA24Hr)
        Me.Controls.Add(Me.txtLista)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCerrar)
        Me.Controls.Add(Me.BtnGuardar)
        Me.Controls.Add(Me.txtRazon)
        Me.Controls.Add(Me.lblRazon)
        Me.Controls.Add(Me.cmbEstatus)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CierreGrupal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
