Partial Public Class frmChequeCaja_Detalle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the screen and then locks the certificate identification fields, so they always end up
    ''' disabled whatever state CargarForma leaves them in.
    ''' </summary>
    Private Sub frmChequeCaja_Detalle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        CargarForma()

        '#####  Seccion de Identificación del certificado

        txtClvOrgReg.Enabled = False
        ' Enabled = False rather than ReadOnly: the boxes grey out and cannot take focus, so the
        ' user can neither edit nor select their text. Code can still set their Text.
        txtFolCons.Enabled = False
        txtFolioPrevio.Enabled = False
        txtEntidad.Enabled = False

    End Sub

End Class
