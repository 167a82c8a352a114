' Stands in for the Scripting Runtime (scrrun.dll, COM) that the program reaches late-bound through
' CreateObject("Scripting.FileSystemObject"): only GetFile and File.Delete, on the file system.
Namespace Scripting
    <System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        Public Function GetFile(ByVal ruta As String) As File
            If Not System.IO.File.Exists(ruta) Then Throw New System.IO.FileNotFoundException("File not found", ruta)
            Return New File With {.Path = ruta}
        End Function
    End Class

    Public Class File
        Public Property Path As String

        Public Sub Delete()
            System.IO.File.Delete(Path)
        End Sub
    End Class
End Namespace
