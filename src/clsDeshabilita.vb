''' <summary>
''' Enables and disables the controls of a screen: the sbDesHabilitaControles and
''' sbHabilitaControles of clsComplejo.
''' </summary>
Public Class clsDeshabilita
    Inherits clsComplejo
End Class
