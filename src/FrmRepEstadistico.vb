''' <summary>
''' Windows form whose exit button click handler calls Close, shutting this form when that button is
''' pressed.
''' </summary>
Public Class FrmRepEstadistico

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Close()
    End Sub

    Private Sub btnConsulta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConsulta.Click

    End Sub
End Class
