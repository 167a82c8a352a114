''' <summary>
''' Window with a cancel button that sets the public pbExportCancel flag, which other code can poll
''' to stop an export.
''' </summary>
Public Class ExcProgreso
    Public pbExportCancel As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        pbExportCancel = True
    End Sub
End Class
