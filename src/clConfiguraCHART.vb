''' <summary>
''' Public class declared here with no members or behavior.
''' </summary>
Public Class clConfiguraCHART

End Class
