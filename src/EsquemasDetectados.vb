''' <summary>
''' A Windows Forms window that builds its controls when created and receives clicks from its
''' toolbar through one event handler.
''' </summary>
Public Class EsquemasDetectados
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        ' The base Form is constructed first, so InitializeComponent can add controls to a fully
        ' initialised window.
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The Handles clause wires this to every button on tlbEsqDet; e.Button identifies which one
    ''' was clicked.
    ''' </summary>
    Private Sub tlbEsqDet_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbEsqDet.ButtonClick

    End Sub

#End Region
End Class
