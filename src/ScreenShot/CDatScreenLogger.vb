Option Explicit On
Option Strict On

Namespace ScreenShot
''' <summary>
''' Data holder for one screen-log entry. ScreenLogger.ScreenLog fills every property except Id and
''' passes the object to conexion.insert_DatScreenLogger, so Id stays 0 on that path.
''' </summary>
Public Class CDatScreenLogger

    Private _Id As Integer
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            _Id = value
        End Set
    End Property
    Private _Usuario As String
    Public Property Usuario() As String
        Get
            Return _Usuario
        End Get
        Set(ByVal value As String)
            _Usuario = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the full Now() value taken at the start of ScreenLog.
    ''' </summary>
    Private _FechaAcceso As Date
    Public Property FechaAcceso() As Date
        Get
            Return _FechaAcceso
        End Get
        Set(ByVal value As Date)
            _FechaAcceso = value
        End Set
    End Property
    Private _Formulario As String
    Public Property Formulario() As String
        Get
            Return _Formulario
        End Get
        Set(ByVal value As String)
            _Formulario = value
        End Set
    End Property
    Private _Accion As String
    Public Property Accion() As String
        Get
            Return _Accion
        End Get
        Set(ByVal value As String)
            _Accion = value
        End Set
    End Property
    ''' <summary>
    ''' ScreenLog always stores an empty string here.
    ''' </summary>
    Private _Pantalla As String
    Public Property Pantalla() As String
        Get
            Return _Pantalla
        End Get
        Set(ByVal value As String)
            _Pantalla = value
        End Set
    End Property
    ''' <summary>
    ''' Comma-separated "name = 'value'" pairs in tab order, built by ScreenLog with the trailing
    ''' comma removed, or empty when no control supplied a value.
    ''' </summary>
    Private _Datos As String
    Public Property Datos() As String
        Get
            Return _Datos
        End Get
        Set(ByVal value As String)
            _Datos = value
        End Set
    End Property
End Class
End Namespace
