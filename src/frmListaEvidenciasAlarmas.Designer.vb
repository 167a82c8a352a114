<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListaEvidenciasAlarmas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListaEvidenciasAlarmas))
        Me.grdLista = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.grdLista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdLista
        '
        Me.grdLista.AllowArrows = False
        Me.grdLista.AllowUpdate = False
        Me.grdLista.AllowUpdateOnBlur = False
        Me.grdLista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdLista.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdLista.EditDropDown = False
        Me.grdLista.GroupByCaption = "Drag a column header here to group by that column"
        Me.grdLista.Images.Add(CType(resources.GetObject("grdLista.Images"), System.Drawing.Image))
        Me.grdLista.Location = New System.Drawing.Point(23, 31)
        Me.grdLista.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.None
        Me.grdLista.Name = "grdLista"
        Me.grdLista.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grdLista.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grdLista.PreviewInfo.ZoomFactor = 75
        Me.grdLista.PrintInfo.PageSettings = CType(resources.GetObject("grdLista.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grdLista.Size = New System.Drawing.Size(326, 205)
        Me.grdLista.TabIndex = 3
        Me.grdLista.Text = "C1TrueDBGrid1"
        Me.grdLista.PropBag = resources.GetString("grdLista.PropBag")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Haga doble clic en el archivo deseado para abrirlo: "
        '
        'frmListaEvidenciasAlarmas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(372, 258)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grdLista)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmListaEvidenciasAlarmas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lista Evidencias Alarmas"
        CType(Me.grdLista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdLista As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
