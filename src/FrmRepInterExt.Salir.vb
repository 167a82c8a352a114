' Closes this form when Button2 is clicked, via its Click handler.
Partial Public Class FrmRepInterExt
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
