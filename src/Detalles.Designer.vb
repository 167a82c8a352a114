Imports Microsoft.Office.Interop
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Detalles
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Detalles))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtReportadoPor = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.txtNo_Referencia = New System.Windows.Forms.TextBox()
        Me.cmbEstatus = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblRazon = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.chkListRazon = New System.Windows.Forms.CheckedListBox()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.txtRazon = New System.Windows.Forms.TextBox()
        Me.BtnSal = New System.Windows.Forms.Button()
        Me.BtnGuardar = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnAgregarEvidencia = New System.Windows.Forms.Button()
        Me.btnVerEvidencia = New System.Windows.Forms.Button()
        Me.btnAlarma24h = New System.Windows.Forms.Button()
        Me.chk24H = New System.Windows.Forms.CheckBox()
        Me.btnPersonasRelacionadas = New System.Windows.Forms.Button()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(14, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Reportado por:"
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(14, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Estatus:"
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(14, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "No. Referencia:"
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(14, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Nombre:"
        Me.txtReportadoPor.Location = New System.Drawing.Point(100, 8)
        Me.txtReportadoPor.Name = "txtReportadoPor"
        Me.txtReportadoPor.Size = New System.Drawing.Size(366, 20)
        Me.txtReportadoPor.TabIndex = 5
        Me.txtReportadoPor.Text = "TextBox1"
        Me.txtNombre.Location = New System.Drawing.Point(100, 38)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(366, 20)
        Me.txtNombre.TabIndex = 6
        Me.txtNombre.Text = "TextBox2"
        Me.txtDescripcion.Location = New System.Drawing.Point(6, 140)
        Me.txtDescripcion.MaxLength = 4000
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(460, 63)
        Me.txtDescripcion.TabIndex = 9
        Me.txtNo_Referencia.Location = New System.Drawing.Point(100, 66)
        Me.txtNo_Referencia.Name = "txtNo_Referencia"
        Me.txtNo_Referencia.Size = New System.Drawing.Size(366, 20)
        Me.txtNo_Referencia.TabIndex = 10
        Me.txtNo_Referencia.Text = "TextBox6"
        Me.cmbEstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstatus.Location = New System.Drawing.Point(100, 94)
        Me.cmbEstatus.Name = "cmbEstatus"
        Me.cmbEstatus.Size = New System.Drawing.Size(174, 21)
        Me.cmbEstatus.TabIndex = 11
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(14, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Descripcion:"
        Me.lblRazon.BackColor = System.Drawing.Color.Transparent
        Me.lblRazon.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblRazon.Location = New System.Drawing.Point(14, 206)
        Me.lblRazon.Name = "lblRazon"
        Me.lblRazon.Size = New System.Drawing.Size(40, 16)
        Me.lblRazon.TabIndex = 13
        Me.lblRazon.Text = "Razon:"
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
        Me.chkListRazon.CheckOnClick = True
        Me.chkListRazon.Location = New System.Drawing.Point(6, 236)
        Me.chkListRazon.Name = "chkListRazon"
        Me.chkListRazon.Size = New System.Drawing.Size(449, 64)
        Me.chkListRazon.TabIndex = 15
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.White
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(503, 75)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(50, 40)
        Me.DataGrid1.TabIndex = 16
        Me.txtRazon.Location = New System.Drawing.Point(6, 225)
        Me.txtRazon.MaxLength = 1500
        Me.txtRazon.Multiline = True
        Me.txtRazon.Name = "txtRazon"
        Me.txtRazon.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRazon.Size = New System.Drawing.Size(460, 113)
        Me.txtRazon.TabIndex = 17
        Me.BtnSal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSal.BackColor = System.Drawing.Color.Navy
        Me.BtnSal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSal.ForeColor = System.Drawing.Color.AliceBlue
        Me.BtnSal.Location = New System.Drawing.Point(473, -75)
        Me.BtnSal.Name = "BtnSal"
        Me.BtnSal.Size = New System.Drawing.Size(108, 33)
        Me.BtnSal.TabIndex = 153
        Me.BtnSal.Text = "&Cerrar"
        Me.BtnSal.UseVisualStyleBackColor = False
        Me.BtnGuardar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnGuardar.BackColor = System.Drawing.Color.Navy
        Me.BtnGuardar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnGuardar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BtnGuardar.Location = New System.Drawing.Point(472, 267)
        Me.BtnGuardar.Name = "BtnGuardar"
        Me.BtnGuardar.Size = New System.Drawing.Size(108, 33)
        Me.BtnGuardar.TabIndex = 152
        Me.BtnGuardar.Text = "&Guardar"
        Me.BtnGuardar.UseVisualStyleBackColor = True
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.Navy
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button1.Location = New System.Drawing.Point(472, 308)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 33)
        Me.Button1.TabIndex = 154
        Me.Button1.Text = "&Cerrar"
        Me.Button1.UseVisualStyleBackColor = True
        Me.btnAgregarEvidencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAgregarEvidencia.BackColor = System.Drawing.Color.Navy
        Me.btnAgregarEvidencia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAgregarEvidencia.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnAgregarEvidencia.Location = New System.Drawing.Point(472, 185)
        Me.btnAgregarEvidencia.Name = "btnAgregarEvidencia"
        Me.btnAgregarEvidencia.Size = New System.Drawing.Size(108, 33)
        Me.btnAgregarEvidencia.TabIndex = 160
        Me.btnAgregarEvidencia.Text = "Agregar &Evidencia"
        Me.btnAgregarEvidencia.UseVisualStyleBackColor = True
        Me.btnVerEvidencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerEvidencia.BackColor = System.Drawing.Color.Navy
        Me.btnVerEvidencia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVerEvidencia.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnVerEvidencia.Location = New System.Drawing.Point(472, 226)
        Me.btnVerEvidencia.Name = "btnVerEvidencia"
        Me.btnVerEvidencia.Size = New System.Drawing.Size(108, 33)
        Me.btnVerEvidencia.TabIndex = 161
        Me.btnVerEvidencia.Text = "&Ver Evidencia"
        Me.btnVerEvidencia.UseVisualStyleBackColor = True
        Me.btnAlarma24h.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAlarma24h.BackColor = System.Drawing.Color.Navy
        Me.btnAlarma24h.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAlarma24h.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnAlarma24h.Location = New System.Drawing.Point(472, 2)
        Me.btnAlarma24h.Name = "btnAlarma24h"
        Me.btnAlarma24h.Size = New System.Drawing.Size(108, 33)
        Me.btnAlarma24h.TabIndex = 162
        Me.btnAlarma24h.Text = "&Alarma 24 Horas"
        Me.btnAlarma24h.UseVisualStyleBackColor = True
        Me.btnAlarma24h.Visible = False
        Me.chk24H.AutoSize = True
        Me.chk24H.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk24H.Location = New System.Drawing.Point(302, 98)
        Me.chk24H.Name = "chk24H"
        Me.chk24H.Size = New System.Drawing.Size(102, 17)
        Me.chk24H.TabIndex = 163
        Me.chk24H.Text = "Alarma 24 horas"
        Me.chk24H.UseVisualStyleBackColor = True
        Me.btnPersonasRelacionadas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPersonasRelacionadas.BackColor = System.Drawing.Color.Navy
        Me.btnPersonasRelacionadas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPersonasRelacionadas.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnPersonasRelacionadas.Location = New System.Drawing.Point(472, 140)
        Me.btnPersonasRelacionadas.Name = "btnPersonasRelacionadas"
        Me.btnPersonasRelacionadas.Size = New System.Drawing.Size(108, 39)
        Me.btnPersonasRelacionadas.TabIndex = 164
        Me.btnPersonasRelacionadas.Text = "Personas Relacionadas"
        Me.btnPersonasRelacionadas.UseVisualStyleBackColor = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(583, 343)
        Me.Controls.Add(Me.btnPersonasRelacionadas)
        Me.Controls.Add(Me.chk24H)
        Me.Controls.Add(Me.btnAlarma24h)
        Me.Controls.Add(Me.btnVerEvidencia)
        Me.Controls.Add(Me.btnAgregarEvidencia)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtnSal)
        Me.Controls.Add(Me.BtnGuardar)
        Me.Controls.Add(Me.txtRazon)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.chkListRazon)
        Me.Controls.Add(Me.lblRazon)
        Me.Controls.Add(Me.cmbEstatus)
        Me.Controls.Add(Me.txtNo_Referencia)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.txtReportadoPor)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Detalles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtReportadoPor As System.Windows.Forms.TextBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents txtNo_Referencia As System.Windows.Forms.TextBox
    Friend WithEvents cmbEstatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblRazon As System.Windows.Forms.Label
    Friend WithEvents chkListRazon As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents BtnSal As System.Windows.Forms.Button
    Friend WithEvents BtnGuardar As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnAgregarEvidencia As System.Windows.Forms.Button
    Friend WithEvents btnVerEvidencia As System.Windows.Forms.Button
    Friend WithEvents btnAlarma24h As System.Windows.Forms.Button
    Friend WithEvents chk24H As System.Windows.Forms.CheckBox
    Friend WithEvents btnPersonasRelacionadas As System.Windows.Forms.Button
    Friend WithEvents txtRazon As System.Windows.Forms.TextBox
End Class
