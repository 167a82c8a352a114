<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAgentes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAgentes))
        Me.GridMaster = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbOficina = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbAgencia = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLinea = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbAplicativo = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BntSalie = New System.Windows.Forms.Button()
        Me.BtnAlta = New System.Windows.Forms.Button()
        Me.Btnbaja = New System.Windows.Forms.Button()
        Me.BtnLimpiar = New System.Windows.Forms.Button()
        CType(Me.GridMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridMaster
        '
        Me.GridMaster.AllowArrows = False
        Me.GridMaster.AllowUpdate = False
        Me.GridMaster.AllowUpdateOnBlur = False
        Me.GridMaster.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridMaster.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridMaster.EditDropDown = False
        Me.GridMaster.GroupByCaption = "Drag a column header here to group by that column"
        Me.GridMaster.Images.Add(CType(resources.GetObject("GridMaster.Images"), System.Drawing.Image))
        Me.GridMaster.Location = New System.Drawing.Point(12, 12)
        Me.GridMaster.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.None
        Me.GridMaster.Name = "GridMaster"
        Me.GridMaster.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.GridMaster.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.GridMaster.PreviewInfo.ZoomFactor = 75.0R
        Me.GridMaster.PrintInfo.PageSettings = CType(resources.GetObject("GridMaster.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.GridMaster.Size = New System.Drawing.Size(559, 145)
        Me.GridMaster.TabIndex = 112
        Me.GridMaster.Text = "C1TrueDBGrid1"
        Me.GridMaster.PropBag = resources.GetString("GridMaster.PropBag")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbOficina)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbAgencia)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtid)
        Me.GroupBox1.Controls.Add(Me.txtNombre)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtLinea)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbAplicativo)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 173)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(554, 139)
        Me.GroupBox1.TabIndex = 111
        Me.GroupBox1.TabStop = False
        '
        'cmbOficina
        '
        Me.cmbOficina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOficina.Location = New System.Drawing.Point(85, 77)
        Me.cmbOficina.Name = "cmbOficina"
        Me.cmbOficina.Size = New System.Drawing.Size(181, 21)
        Me.cmbOficina.TabIndex = 85
        Me.cmbOficina.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(25, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 86
        Me.Label6.Text = "Oficina"
        Me.Label6.Visible = False
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        '
        'cmbAgencia
        '
        Me.cmbAgencia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAgencia.Location = New System.Drawing.Point(367, 77)
        Me.cmbAgencia.Name = "cmbAgencia"
        Me.cmbAgencia.Size = New System.Drawing.Size(181, 21)
        Me.cmbAgencia.TabIndex = 83
        Me.cmbAgencia.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(286, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 84
        Me.Label2.Text = "Agencia"
        Me.Label2.Visible = False
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        '
        'txtid
        '
        Me.txtid.Enabled = False
        Me.txtid.Location = New System.Drawing.Point(85, 39)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(125, 20)
        Me.txtid.TabIndex = 82
        '
        'txtNombre
        '
        Me.txtNombre.BackColor = System.Drawing.Color.LightGray
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Location = New System.Drawing.Point(85, 112)
        Me.txtNombre.MaxLength = 240
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(463, 20)
        Me.txtNombre.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Nombre:"
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Id:"
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        '
        'txtLinea
        '
        Me.txtLinea.BackColor = System.Drawing.Color.White
        Me.txtLinea.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLinea.Location = New System.Drawing.Point(405, 39)
        Me.txtLinea.MaxLength = 4
        Me.txtLinea.Name = "txtLinea"
        Me.txtLinea.Size = New System.Drawing.Size(120, 20)
        Me.txtLinea.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(286, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 13)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "Linea De Negocio:"
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        '
        'cmbAplicativo
        '
        Me.cmbAplicativo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAplicativo.Location = New System.Drawing.Point(367, 154)
        Me.cmbAplicativo.Name = "cmbAplicativo"
        Me.cmbAplicativo.Size = New System.Drawing.Size(181, 21)
        Me.cmbAplicativo.TabIndex = 1
        Me.cmbAplicativo.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(298, 162)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "Aplicativo"
        Me.Label4.Visible = False
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        '
        'BntSalie
        '
        Me.BntSalie.BackColor = System.Drawing.Color.Ivory
        Me.BntSalie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BntSalie.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BntSalie.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BntSalie.Image = CType(resources.GetObject("BntSalie.Image"), System.Drawing.Image)
        Me.BntSalie.Location = New System.Drawing.Point(584, 278)
        Me.BntSalie.Name = "BntSalie"
        Me.BntSalie.Size = New System.Drawing.Size(106, 33)
        Me.BntSalie.TabIndex = 109
        Me.BntSalie.Text = "Cerrar"
        Me.BntSalie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BntSalie.UseVisualStyleBackColor = True
        '
        'BtnAlta
        '
        Me.BtnAlta.BackColor = System.Drawing.Color.Ivory
        Me.BtnAlta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAlta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAlta.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BtnAlta.Image = CType(resources.GetObject("BtnAlta.Image"), System.Drawing.Image)
        Me.BtnAlta.Location = New System.Drawing.Point(584, 161)
        Me.BtnAlta.Name = "BtnAlta"
        Me.BtnAlta.Size = New System.Drawing.Size(106, 33)
        Me.BtnAlta.TabIndex = 108
        Me.BtnAlta.Text = "Grabar"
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
        Me.Btnbaja.Location = New System.Drawing.Point(584, 200)
        Me.Btnbaja.Name = "Btnbaja"
        Me.Btnbaja.Size = New System.Drawing.Size(106, 33)
        Me.Btnbaja.TabIndex = 107
        Me.Btnbaja.Text = "Baja"
        Me.Btnbaja.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btnbaja.UseVisualStyleBackColor = True
        '
        'BtnLimpiar
        '
        Me.BtnLimpiar.BackColor = System.Drawing.Color.Ivory
        Me.BtnLimpiar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLimpiar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLimpiar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.BtnLimpiar.Image = CType(resources.GetObject("BtnLimpiar.Image"), System.Drawing.Image)
        Me.BtnLimpiar.Location = New System.Drawing.Point(584, 239)
        Me.BtnLimpiar.Name = "BtnLimpiar"
        Me.BtnLimpiar.Size = New System.Drawing.Size(106, 33)
        Me.BtnLimpiar.TabIndex = 106
        Me.BtnLimpiar.Text = "Limpiar"
        Me.BtnLimpiar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLimpiar.UseVisualStyleBackColor = True
        '
        'FrmAgentes
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(702, 324)
        Me.Controls.Add(Me.GridMaster)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BntSalie)
        Me.Controls.Add(Me.BtnAlta)
        Me.Controls.Add(Me.Btnbaja)
        Me.Controls.Add(Me.BtnLimpiar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmAgentes"
        Me.Text = "Catalogo Agentes"
        CType(Me.GridMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridMaster As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLinea As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbAplicativo As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BntSalie As System.Windows.Forms.Button
    Friend WithEvents BtnAlta As System.Windows.Forms.Button
    Friend WithEvents Btnbaja As System.Windows.Forms.Button
    Friend WithEvents BtnLimpiar As System.Windows.Forms.Button
    Friend WithEvents cmbOficina As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbAgencia As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
