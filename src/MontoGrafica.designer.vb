Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MontoGrafica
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
    Private WithEvents Chart1 As SoftwareFX.ChartFX.Chart
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MontoGrafica))
        Me.Chart1 = New SoftwareFX.ChartFX.Chart
        Me.SuspendLayout()
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Chart1.AxisX.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Chart1.AxisX.LabelAngle = CType(90, Short)
        Me.Chart1.DataEditorObj.ShowHiddenSeries = True
        Me.Chart1.DesignTimeData = ""
        Me.Chart1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Chart1.Gallery = SoftwareFX.ChartFX.Gallery.Lines
        Me.Chart1.LegendBoxObj.AutoSize = False
        Me.Chart1.LegendBoxObj.Height = 0
        Me.Chart1.LegendBoxObj.Width = 0
        Me.Chart1.Location = New System.Drawing.Point(1, 1)
        Me.Chart1.MarkerSize = CType(4, Short)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(1070, 510)
        Me.Chart1.TabIndex = 0
        '
        'MontoGrafica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1074, 523)
        Me.Controls.Add(Me.Chart1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MontoGrafica"
        Me.Text = "Tendencia del Patron Monto"
        Me.ResumeLayout(False)

    End Sub

End Class
