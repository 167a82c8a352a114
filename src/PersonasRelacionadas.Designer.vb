<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PersonasRelacionadas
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
    Friend WithEvents tlbOperatividadBaja As System.Windows.Forms.ToolBar
    Friend WithEvents btnSalir As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnNuevo As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnEliminar As System.Windows.Forms.ToolBarButton
    Friend WithEvents dtgPersonas As C1.Win.C1TrueDBGrid.C1TrueDBGrid

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PersonasRelacionadas))
        Me.tlbOperatividadBaja = New System.Windows.Forms.ToolBar
        Me.btnNuevo = New System.Windows.Forms.ToolBarButton
        Me.btnEliminar = New System.Windows.Forms.ToolBarButton
        Me.btnSalir = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.dtgPersonas = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        CType(Me.dtgPersonas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlbOperatividadBaja
        '
        Me.tlbOperatividadBaja.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnNuevo, Me.btnEliminar, Me.btnSalir})
        Me.tlbOperatividadBaja.ButtonSize = New System.Drawing.Size(75, 40)
        Me.tlbOperatividadBaja.DropDownArrows = True
        Me.tlbOperatividadBaja.ImageList = Me.ImageList1
        Me.tlbOperatividadBaja.Location = New System.Drawing.Point(0, 0)
        Me.tlbOperatividadBaja.Name = "tlbOperatividadBaja"
        Me.tlbOperatividadBaja.ShowToolTips = True
        Me.tlbOperatividadBaja.Size = New System.Drawing.Size(967, 42)
        Me.tlbOperatividadBaja.TabIndex = 0
        Me.tlbOperatividadBaja.Wrappable = False
        '
        'btnNuevo
        '
        Me.btnNuevo.ImageIndex = 6
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Text = "Nuevo"
        '
        'btnEliminar
        '
        Me.btnEliminar.ImageIndex = 1
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Text = "Eliminar"
        '
        'btnSalir
        '
        Me.btnSalir.ImageIndex = 4
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Text = "Salir"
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
        'dtgPersonas
        '
        Me.dtgPersonas.GroupByCaption = "Drag a column header here to group by that column"
        Me.dtgPersonas.Images.Add(CType(resources.GetObject("dtgPersonas.Images"), System.Drawing.Image))
        Me.dtgPersonas.Location = New System.Drawing.Point(12, 57)
        Me.dtgPersonas.Name = "dtgPersonas"
        Me.dtgPersonas.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.dtgPersonas.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.dtgPersonas.PreviewInfo.ZoomFactor = 75
        Me.dtgPersonas.PrintInfo.PageSettings = CType(resources.GetObject("dtgPersonas.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.dtgPersonas.Size = New System.Drawing.Size(943, 234)
        Me.dtgPersonas.TabIndex = 42
        Me.dtgPersonas.Text = "C1TrueDBGrid1"
        Me.dtgPersonas.PropBag = resources.GetString("dtgPersonas.PropBag")
        '
        'PersonasRelacionadas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(967, 308)
        Me.Controls.Add(Me.dtgPersonas)
        Me.Controls.Add(Me.tlbOperatividadBaja)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PersonasRelacionadas"
        Me.Text = "Personas Relacionadas"
        CType(Me.dtgPersonas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
