' Defines two plain data holders: a list entry that pairs an ordering number and message text with
' a Windows Forms control, and an international transfer record with an id, a date and three free
' string fields. The transfer record keeps its id and date in nullable backing fields, so a record
' can be built without a date.
Imports System

Public Class elementoLista
    Public Orden As Integer
    Public Mensaje As String
    Public ctrl As Windows.Forms.Control
End Class

Public Class transferenciaInternacional
    Private _idTransferncia As System.Nullable(Of Integer)
    Private _fechaTransferencia As System.Nullable(Of DateTime)
    Private _campo1 As String
    Private _campo2 As String
    Private _campo3 As String

    Public Property idTransfencia() As Integer
        Get
            ' Every transfer is built through the constructor, which takes a non-nullable id, so
            ' this backing value is set before it can be read.
            Return Me._idTransferncia.Value
        End Get
        Set(ByVal value As Integer)
            Me._idTransferncia = value
        End Set
    End Property

    Public Property fechaTransferencia() As DateTime
        Get
            ' Nullable.Value throws InvalidOperationException when no date is held. A record built
            ' with Nothing for the date cannot be read here until a date is assigned.
            Return Me._fechaTransferencia.Value
        End Get
        Set(ByVal value As DateTime)
            Me._fechaTransferencia = value
        End Set
    End Property

    Public Property campo1() As String
        Get
            Return Me._campo1
        End Get
        Set(ByVal value As String)
            Me._campo1 = value
        End Set
    End Property

    Public Property campo2() As String
        Get
            Return Me._campo2
        End Get
        Set(ByVal value As String)
            Me._campo2 = value
        End Set
    End Property

    Public Property campo3() As String
        Get
            Return Me._campo3
        End Get
        Set(ByVal value As String)
            Me._campo3 = value
        End Set
    End Property

    Public Sub New(ByVal id As Integer, ByVal fechaTransfe As Nullable(Of DateTime), ByVal c1 As String, ByVal c2 As String, ByVal c3 As String)

        Me._idTransferncia = id
        ' The nullable parameter is stored as given, including Nothing, unlike the property
        ' setter, which only accepts a real DateTime.
        Me._fechaTransferencia = fechaTransfe
        Me._campo1 = c1
        Me._campo2 = c2
        Me._campo3 = c3
    End Sub
End Class
