' Marks one column of a named DataSet table as hidden and shows any error in a message box.
Imports System.Data
Public Class clOcultarColumna
    'OCULTAR COLUMNAS

    Public Function OcultarColumna(ByVal Nombretabla As String, ByVal NombreColumna As String, ByVal DSx As DataSet)
        Try
            DSx.Tables(Nombretabla).Columns(NombreColumna).ColumnMapping = MappingType.Hidden

        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try

    End Function

End Class
