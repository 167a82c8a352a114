''' <summary>
''' The connection settings that frmConfiguracion edits and saves.
''' </summary>
Public Class ConexionNET
    Public Property MDServidor As String = ""
    Public Property Servidor As String = ""
    Public Property BaseDatos As String = ""
    Public Property Usuario As String = ""
    Public Property Password As String = ""
End Class
