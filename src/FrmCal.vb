''' <summary>
''' Date picker: hands the chosen date back in clsVaribles.FechaComodin as a short date.
''' </summary>
Public Class FrmCal
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        clsVaribles.FechaComodin = Calendario.Value.ToShortDateString
        Me.Close()
    End Sub
End Class
