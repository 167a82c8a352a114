<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GeografiaGrafica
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents Chart1 As SoftwareFX.ChartFX.Chart
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Title1 As SoftwareFX.ChartFX.TitleDockable = New SoftwareFX.ChartFX.TitleDockable
        Me.Chart1 = New SoftwareFX.ChartFX.Chart
        Me.SuspendLayout()
        '
        'Chart1
        '
        Me.Chart1.BorderEffect = SoftwareFX.ChartFX.BorderEffect.Raised
        Me.Chart1.Chart3D = True
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.NSeries = 3
        Me.Chart1.NValues = 3
        Me.Chart1.Size = New System.Drawing.Size(616, 445)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Titles.AddRange(New SoftwareFX.ChartFX.TitleDockable() {Title1})
        Me.Chart1.ToolBar = True
        '
        'GeografiaGrafica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(616, 445)
        Me.Controls.Add(Me.Chart1)
        Me.Name = "GeografiaGrafica"
        Me.Text = "Tendencia del patron de Geografía"
        Me.ResumeLayout(False)

    End Sub

End Class
