''' <summary>
''' Server and database of the session, shown in the status bar.
''' </summary>
Public Class dmModulo
    Public Shared _Servidor As String
    Public Shared _DB As String
End Class
