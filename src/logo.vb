Public Class logo

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub


#End Region

    ''' <summary>
    ''' Having no border or title bar, the splash closes on a click anywhere on it.
    ''' </summary>
    Private Sub logo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Close()
    End Sub


End Class
