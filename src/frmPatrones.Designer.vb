<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatrones
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatrones))
        Me.GrdPatrones = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.cmdSalir = New System.Windows.Forms.Button
        Me.cmdGuardar = New System.Windows.Forms.Button
        Me.lblProducto = New System.Windows.Forms.Label
        Me.lblPatron = New System.Windows.Forms.Label
        Me.cboPatron = New System.Windows.Forms.ComboBox
        Me.cboProducto = New System.Windows.Forms.ComboBox
        Me.cmdLimpiar = New System.Windows.Forms.Button
        CType(Me.GrdPatrones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrdPatrones
        '
        Me.GrdPatrones.FilterBar = True
        Me.GrdPatrones.GroupByCaption = "Drag a column header here to group by that column"
        Me.GrdPatrones.Images.Add(CType(resources.GetObject("GrdPatrones.Images"), System.Drawing.Image))
        Me.GrdPatrones.Location = New System.Drawing.Point(12, 62)
        Me.GrdPatrones.Name = "GrdPatrones"
        Me.GrdPatrones.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.GrdPatrones.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.GrdPatrones.PreviewInfo.ZoomFactor = 75
        Me.GrdPatrones.PrintInfo.PageSettings = CType(resources.GetObject("GrdPatrones.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.GrdPatrones.Size = New System.Drawing.Size(419, 306)
        Me.GrdPatrones.TabIndex = 8
        Me.GrdPatrones.Text = "C1TrueDBGrid1"
        Me.GrdPatrones.PropBag = resources.GetString("GrdPatrones.PropBag")
        '
        'cmdSalir
        '
        Me.cmdSalir.AutoSize = True
        Me.cmdSalir.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdSalir.Image = My.Resources.Resources.botonExit
        Me.cmdSalir.Location = New System.Drawing.Point(323, 374)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(106, 31)
        Me.cmdSalir.TabIndex = 9
        Me.cmdSalir.Text = "Salir"
        Me.cmdSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'cmdGuardar
        '
        Me.cmdGuardar.AutoSize = True
        Me.cmdGuardar.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdGuardar.Image = My.Resources.Resources.botonOK
        Me.cmdGuardar.Location = New System.Drawing.Point(211, 374)
        Me.cmdGuardar.Name = "cmdGuardar"
        Me.cmdGuardar.Size = New System.Drawing.Size(106, 31)
        Me.cmdGuardar.TabIndex = 10
        Me.cmdGuardar.Text = "Guardar"
        Me.cmdGuardar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdGuardar.UseVisualStyleBackColor = True
        '
        'lblProducto
        '
        Me.lblProducto.AutoSize = True
        Me.lblProducto.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblProducto.Location = New System.Drawing.Point(12, 9)
        Me.lblProducto.Name = "lblProducto"
        Me.lblProducto.Size = New System.Drawing.Size(50, 13)
        Me.lblProducto.TabIndex = 33
        Me.lblProducto.Text = "Producto"
        '
        'lblPatron
        '
        Me.lblPatron.AutoSize = True
        Me.lblPatron.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblPatron.Location = New System.Drawing.Point(231, 9)
        Me.lblPatron.Name = "lblPatron"
        Me.lblPatron.Size = New System.Drawing.Size(38, 13)
        Me.lblPatron.TabIndex = 34
        Me.lblPatron.Text = "Patron"
        '
        'cboPatron
        '
        Me.cboPatron.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPatron.FormattingEnabled = True
        Me.cboPatron.Location = New System.Drawing.Point(234, 35)
        Me.cboPatron.Name = "cboPatron"
        Me.cboPatron.Size = New System.Drawing.Size(195, 21)
        Me.cboPatron.TabIndex = 35
        '
        'cboProducto
        '
        Me.cboProducto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProducto.FormattingEnabled = True
        Me.cboProducto.Location = New System.Drawing.Point(15, 35)
        Me.cboProducto.Name = "cboProducto"
        Me.cboProducto.Size = New System.Drawing.Size(213, 21)
        Me.cboProducto.TabIndex = 36
        '
        'cmdLimpiar
        '
        Me.cmdLimpiar.AutoSize = True
        Me.cmdLimpiar.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdLimpiar.Image = My.Resources.Resources.botonErase
        Me.cmdLimpiar.Location = New System.Drawing.Point(12, 374)
        Me.cmdLimpiar.Name = "cmdLimpiar"
        Me.cmdLimpiar.Size = New System.Drawing.Size(106, 31)
        Me.cmdLimpiar.TabIndex = 37
        Me.cmdLimpiar.Text = "Limpiar"
        Me.cmdLimpiar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdLimpiar.UseVisualStyleBackColor = True
        '
        'frmPatrones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(439, 412)
        Me.Controls.Add(Me.cmdLimpiar)
        Me.Controls.Add(Me.cboProducto)
        Me.Controls.Add(Me.cboPatron)
        Me.Controls.Add(Me.lblPatron)
        Me.Controls.Add(Me.lblProducto)
        Me.Controls.Add(Me.cmdGuardar)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.GrdPatrones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPatrones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Patrones"
        CType(Me.GrdPatrones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrdPatrones As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents cmdGuardar As System.Windows.Forms.Button
    Friend WithEvents lblProducto As System.Windows.Forms.Label
    Friend WithEvents lblPatron As System.Windows.Forms.Label
    Friend WithEvents cboPatron As System.Windows.Forms.ComboBox
    Friend WithEvents cboProducto As System.Windows.Forms.ComboBox
    Friend WithEvents cmdLimpiar As System.Windows.Forms.Button
End Class
