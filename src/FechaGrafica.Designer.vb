Partial Class FechaGrafica
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents Chart1 As SoftwareFX.ChartFX.Chart
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Chart1 = New SoftwareFX.ChartFX.Chart
        Me.SuspendLayout()
        '
        'Chart1
        '
        Me.Chart1.DesignTimeData = ""
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.Gallery = SoftwareFX.ChartFX.Gallery.Lines
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.MarkerSize = CType(4, Short)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.NSeries = 3
        Me.Chart1.NValues = 10
        Me.Chart1.Size = New System.Drawing.Size(757, 370)
        Me.Chart1.TabIndex = 0
        '
        'FechaGrafica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(757, 370)
        Me.Controls.Add(Me.Chart1)
        Me.Name = "FechaGrafica"
        Me.Text = "Tendencia del Patron Fecha"
        Me.ResumeLayout(False)

    End Sub

End Class
