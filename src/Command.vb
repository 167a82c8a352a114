Imports System.Data.SqlClient

''' <summary>
''' Runs one statement at a time on its own connection: Lee leaves dtReader on the first row of
''' the result, Ejecuta runs a statement that returns no rows.
''' </summary>
Public Class Command
    Public spsql As String
    Public dtReader As SqlDataReader
    Private cn As New SqlConnection

    Public Sub Lee(ByVal sql As String)
        Abre()
        dtReader = New SqlCommand(sql, cn).ExecuteReader(CommandBehavior.CloseConnection)
        dtReader.Read()
    End Sub

    Public Sub Ejecuta(ByVal sql As String)
        Abre()
        Try
            Dim cm As New SqlCommand(sql, cn)
            cm.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Abre()
        If cn.State = ConnectionState.Closed Then
            cn.ConnectionString = strConnection
            cn.Open()
        End If
    End Sub
End Class
