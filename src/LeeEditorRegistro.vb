''' <summary>
''' Reads the connection settings that frmConfiguracion saves under the application key
''' "ZenleRioAgro" and builds the connection string from them.
''' </summary>
Public Class LeeEditorRegistro
    Public Const Aplicacion As String = "ZenleRioAgro"

    ''' <summary>
    ''' Connection string for the settings section named by ambiente ("Conexion").
    ''' </summary>
    Public Function cad(ByVal ambiente As String) As String
        Return "data source=" & GetSetting(Aplicacion, ambiente, "Servidor") & ";initial catalog=" & _
            GetSetting(Aplicacion, ambiente, "BaseDatos") & ";password=" & DesEncripta(GetSetting(Aplicacion, ambiente, "Password")) & _
            ";persist security info=True;user id=" & GetSetting(Aplicacion, ambiente, "Usuario") & ";workstation id=;packet size=4096"
    End Function
End Class

''' <summary>
''' The reversible encoding of the saved database password.
''' </summary>
Public Module Encriptacion
    Private Const Clave As String = "ZENLERIO"

    Public Function Encripta(ByVal texto As String) As String
        Return Convert.ToBase64String(Mezcla(System.Text.Encoding.UTF8.GetBytes(texto)))
    End Function

    Public Function DesEncripta(ByVal texto As String) As String
        Return System.Text.Encoding.UTF8.GetString(Mezcla(Convert.FromBase64String(texto)))
    End Function

    Private Function Mezcla(ByVal datos As Byte()) As Byte()
        For i As Integer = 0 To datos.Length - 1
            datos(i) = datos(i) Xor CByte(AscW(Clave(i Mod Clave.Length)))
        Next
        Return datos
    End Function
End Module
