' Holds one SqlConnection per instance and opens it with the connection string that
' LeeEditorRegistro.cad returns for the given environment name. sbCierraCn closes the same
' connection.
Option Explicit On

Imports System.Data.SqlClient

Namespace ExecConexion
Public Class ClassCon
    Public Indice As Integer
    Public cnString As String
    Public lsSQL As String
    Public cn As New SqlConnection
    '   MICROSOFT SQL
    Public Sub ConectaBD(sAmbienteConexion As String)
        Try
            ' Checking for Closed lets repeated calls reuse an already open connection. Errors are
            ' only shown in a message box and not rethrown, so callers must check cn.State
            ' themselves.
            If cn.State = ConnectionState.Closed Then

                Dim wf As New LeeEditorRegistro
                Dim strCad As String
                strCad = wf.cad(sAmbienteConexion)
                cn.ConnectionString = strCad
                cn.Open()

            End If

        Catch Ex As Exception
            MessageBox.Show("error en ClsComplejo; ConectaBD: " & Ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub sbCierraCn()

        cn.Close()

    End Sub
End Class
End Namespace
