Option Explicit On
Option Strict On

Imports System.Data.SqlClient

Namespace ScreenShot
''' <summary>
''' Reads the ScreenLogger table through a clsComplejo connection opened by sbConectaBD and a
''' SqlDataAdapter shared by both queries.
''' </summary>
Public Class conexion

    Private _adaptador As New SqlDataAdapter
    ''' <summary>
    ''' Each consulta_ScreenLogger call fills this same table, so rows accumulate across calls, and
    ''' lee_ScreenLogger returns this instance.
    ''' </summary>
    Private _screenlogger As New DataTable
    Public Sub New()

    End Sub

    Public Function insert_DatScreenLogger(ByVal Datos As CDatScreenLogger) As Boolean
        insert_DatScreenLogger = True
    End Function

    ''' <summary>
    ''' sWhere is placed as-is between the table name and ORDER BY, so it must be empty or a
    ''' complete WHERE clause. The function returns False only when a SqlException is raised.
    ''' </summary>
    Public Function consulta_ScreenLogger(ByVal sWhere As String) As Boolean
        consulta_ScreenLogger = True
        Dim sSql As String
        sSql = "select Id,Usuario,FechaAcceso as Fecha,Formulario,Accion,Pantalla,Datos from ScreenLogger " & sWhere & " Order by Id"

        Try
            Dim Conex As clsComplejo = New clsComplejo
            Conex.sbConectaBD()
            _adaptador.SelectCommand = New SqlCommand(sSql, Conex.cn)
            _adaptador.Fill(_screenlogger)
        Catch ex As SqlException
            consulta_ScreenLogger = False
            MessageBox.Show("Error al cargar ScreenLogger" & vbNewLine & Err.Description, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally

        End Try

    End Function
    Public ReadOnly Property lee_ScreenLogger() As DataTable
        Get
            Return _screenlogger
        End Get

    End Property


    Public Sub carga_ScreenLogger(ByVal sCol As String, ByVal cmbbox As ComboBox)
        Dim dt As DataTable = New DataTable
        Dim sSql As String
        sSql = "select distinct " & sCol & " from ScreenLogger Union Select 'Todos' Order by " & sCol
        Try

            Dim Conex As clsComplejo = New clsComplejo
            Conex.sbConectaBD()
            _adaptador.SelectCommand = New SqlCommand(sSql, Conex.cn)
            _adaptador.Fill(dt)
            cmbbox.DataSource = dt
            cmbbox.DisplayMember = dt.Columns(sCol).ToString()

            cmbbox.Text = "Todos"

        Catch ex As SqlException
            MessageBox.Show("Error al cargar ScreenLogger " & sCol & vbNewLine & Err.Description, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
    End Sub
End Class
End Namespace
