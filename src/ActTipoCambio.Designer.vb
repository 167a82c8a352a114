Partial Class ActTipoCambio
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents BntSalie As System.Windows.Forms.Button
    Friend WithEvents BtnAlta As System.Windows.Forms.Button
    Friend WithEvents Btnbaja As System.Windows.Forms.Button
    Friend WithEvents BtnLimpiar As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GridMaster As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents grdTiposCambio As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents cmbMonedas As System.Windows.Forms.ComboBox
    Friend WithEvents txtBX As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As AxMSComCtl2.AxDTPicker
    Friend WithEvents pnlBotones As System.Windows.Forms.Panel
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents txtIdTipoCambio As System.Windows.Forms.TextBox
    Friend WithEvents dtpfecha1 As System.Windows.Forms.DateTimePicker

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ActTipoCambio))
        Me.cmbMonedas = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtBX = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlBotones = New System.Windows.Forms.Panel()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.txtIdTipoCambio = New System.Windows.Forms.TextBox()
        Me.dtpfecha1 = New System.Windows.Forms.DateTimePicker()
        Me.BntSalie = New System.Windows.Forms.Button()
        Me.BtnAlta = New System.Windows.Forms.Button()
        Me.Btnbaja = New System.Windows.Forms.Button()
        Me.BtnLimpiar = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GridMaster = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.grdTiposCambio = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.dtpFecha = New AxMSComCtl2.AxDTPicker()
        Me.pnlBotones.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbMonedas
        '
        Me.cmbMonedas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbMonedas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonedas.Location = New System.Drawing.Point(119, 68)
        Me.cmbMonedas.Name = "cmbMonedas"
        Me.cmbMonedas.Size = New System.Drawing.Size(294, 21)
        Me.cmbMonedas.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(29, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "Moneda:"
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Fecha Tipo de  Cambio:"
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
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
        '
        'txtBX
        '
        Me.txtBX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBX.BackColor = System.Drawing.Color.White
        Me.txtBX.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBX.Location = New System.Drawing.Point(119, 113)
        Me.txtBX.Name = "txtBX"
        Me.txtBX.Size = New System.Drawing.Size(120, 20)
        Me.txtBX.TabIndex = 4
        Me.txtBX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(29, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Valor"
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Location = New System.Drawing.Point(659, 49)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(120, 80)
        Me.pnlBotones.TabIndex = 79
        Me.pnlBotones.Visible = False
        '
        'btnAceptar
        '
        Me.btnAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.ForeColor = System.Drawing.Color.Black
        Me.btnAceptar.Image = CType(resources.GetObject("btnAceptar.Image"), System.Drawing.Image)
        Me.btnAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.Location = New System.Drawing.Point(16, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(96, 23)
        Me.btnAceptar.TabIndex = 2
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAceptar.UseVisualStyleBackColor = False
        Me.btnAceptar.Visible = False
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.ForeColor = System.Drawing.Color.Black
        Me.btnCancelar.Image = CType(resources.GetObject("btnCancelar.Image"), System.Drawing.Image)
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(16, 40)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(96, 23)
        Me.btnCancelar.TabIndex = 3
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = False
        Me.btnCancelar.Visible = False
        '
        'txtIdTipoCambio
        '
        Me.txtIdTipoCambio.BackColor = System.Drawing.Color.White
        Me.txtIdTipoCambio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdTipoCambio.Location = New System.Drawing.Point(675, 188)
        Me.txtIdTipoCambio.Name = "txtIdTipoCambio"
        Me.txtIdTipoCambio.Size = New System.Drawing.Size(104, 20)
        Me.txtIdTipoCambio.TabIndex = 80
        Me.txtIdTipoCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdTipoCambio.Visible = False
        '
        'dtpfecha1
        '
        Me.dtpfecha1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpfecha1.Location = New System.Drawing.Point(179, 26)
        Me.dtpfecha1.Name = "dtpfecha1"
        Me.dtpfecha1.Size = New System.Drawing.Size(234, 20)
        Me.dtpfecha1.TabIndex = 81
        '
        'BntSalie
        '
        Me.BntSalie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BntSalie.BackColor = System.Drawing.Color.Ivory
        Me.BntSalie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BntSalie.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BntSalie.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BntSalie.Image = CType(resources.GetObject("BntSalie.Image"), System.Drawing.Image)
        Me.BntSalie.Location = New System.Drawing.Point(490, 295)
        Me.BntSalie.Name = "BntSalie"
        Me.BntSalie.Size = New System.Drawing.Size(106, 33)
        Me.BntSalie.TabIndex = 95
        Me.BntSalie.Text = "Cerrar"
        Me.BntSalie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BntSalie.UseVisualStyleBackColor = True
        '
        'BtnAlta
        '
        Me.BtnAlta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAlta.BackColor = System.Drawing.Color.Ivory
        Me.BtnAlta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAlta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAlta.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BtnAlta.Image = CType(resources.GetObject("BtnAlta.Image"), System.Drawing.Image)
        Me.BtnAlta.Location = New System.Drawing.Point(490, 217)
        Me.BtnAlta.Name = "BtnAlta"
        Me.BtnAlta.Size = New System.Drawing.Size(106, 33)
        Me.BtnAlta.TabIndex = 93
        Me.BtnAlta.Text = "Guardar"
        Me.BtnAlta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAlta.UseVisualStyleBackColor = True
        '
        'Btnbaja
        '
        Me.Btnbaja.BackColor = System.Drawing.Color.Ivory
        Me.Btnbaja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btnbaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnbaja.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Btnbaja.Image = CType(resources.GetObject("Btnbaja.Image"), System.Drawing.Image)
        Me.Btnbaja.Location = New System.Drawing.Point(649, 310)
        Me.Btnbaja.Name = "Btnbaja"
        Me.Btnbaja.Size = New System.Drawing.Size(106, 33)
        Me.Btnbaja.TabIndex = 92
        Me.Btnbaja.Text = "Baja"
        Me.Btnbaja.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btnbaja.UseVisualStyleBackColor = True
        Me.Btnbaja.Visible = False
        '
        'BtnLimpiar
        '
        Me.BtnLimpiar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnLimpiar.BackColor = System.Drawing.Color.Ivory
        Me.BtnLimpiar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLimpiar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLimpiar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BtnLimpiar.Image = CType(resources.GetObject("BtnLimpiar.Image"), System.Drawing.Image)
        Me.BtnLimpiar.Location = New System.Drawing.Point(490, 256)
        Me.BtnLimpiar.Name = "BtnLimpiar"
        Me.BtnLimpiar.Size = New System.Drawing.Size(106, 33)
        Me.BtnLimpiar.TabIndex = 90
        Me.BtnLimpiar.Text = "Limpiar"
        Me.BtnLimpiar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLimpiar.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.dtpfecha1)
        Me.GroupBox1.Controls.Add(Me.txtBX)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbMonedas)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 173)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(467, 155)
        Me.GroupBox1.TabIndex = 97
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipo de Cambio"
        '
        'GridMaster
        '
        Me.GridMaster.AllowArrows = False
        Me.GridMaster.AllowUpdate = False
        Me.GridMaster.AllowUpdateOnBlur = False
        Me.GridMaster.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridMaster.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridMaster.EditDropDown = False
        Me.GridMaster.FilterBar = True
        Me.GridMaster.GroupByCaption = "Drag a column header here to group by that column"
        Me.GridMaster.Images.Add(CType(resources.GetObject("GridMaster.Images"), System.Drawing.Image))
        Me.GridMaster.Location = New System.Drawing.Point(12, 12)
        Me.GridMaster.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.None
        Me.GridMaster.Name = "GridMaster"
        Me.GridMaster.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.GridMaster.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.GridMaster.PreviewInfo.ZoomFactor = 75.0R
        Me.GridMaster.PrintInfo.PageSettings = CType(resources.GetObject("GridMaster.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.GridMaster.Size = New System.Drawing.Size(472, 145)
        Me.GridMaster.TabIndex = 98
        Me.GridMaster.Text = "C1TrueDBGrid1"
        Me.GridMaster.PropBag = resources.GetString("GridMaster.PropBag")
        '
        'grdTiposCambio
        '
        Me.grdTiposCambio.Name = "grdTiposCambio"
        Me.grdTiposCambio.Visible = False
        '
        'dtpFecha
        '
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Visible = False
        '
        'ActTipoCambio
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(612, 346)
        Me.Controls.Add(Me.GridMaster)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtIdTipoCambio)
        Me.Controls.Add(Me.BntSalie)
        Me.Controls.Add(Me.BtnAlta)
        Me.Controls.Add(Me.Btnbaja)
        Me.Controls.Add(Me.BtnLimpiar)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.grdTiposCambio)
        Me.Controls.Add(Me.dtpFecha)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ActTipoCambio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ActTipoCambio"
        Me.pnlBotones.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GridMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
