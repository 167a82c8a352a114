Imports ClasesComunes

Partial Public Class FrmDetalle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These four field initializers run before the constructor body, so each instance exists
    ''' before InitializeComponent and before the record id is stored.
    ''' </summary>
    Private clCmp As New clsComplejo
    Private clCmp1 As New clsComplejo
    Private clCmpCombo As New clsComplejo
    Private clCmpGrid As New clsComplejo


    ''' <summary>
    ''' The form has no parameterless constructor, so it can only be opened for a specific record
    ''' id.
    ''' </summary>
    Sub New(ByVal idFDE As Integer)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _idFDE = idFDE

    End Sub

End Class
