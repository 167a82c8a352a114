' Defines a WCF client proxy and the data contract it sends. ZenlerioResponseDTO carries three
' optional strings, and DataContractSerializer serializes them. Each setter raises PropertyChanged
' when it is given a different reference, and incoming members the class doesn't know are kept
' through ExtensionData. ServiceMTmessageIntegratorClient inherits ClientBase, whose constructors
' pick the endpoint either from configuration or from an explicit binding and address. Its one
' operation forwards the DTO over the channel and returns the service's string reply.
Option Strict On
Option Explicit On


Namespace ServiceMT
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ZenlerioResponseDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfMTmessageIntegratorLib.DataOb"& _ 
        "jects")>  _
    Public Class ZenlerioResponseDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Kept out of binary serialization. The data contract serializer stores unrecognized
        ''' incoming members in this object, so they survive being read and then written back.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary payloads that lack this field still deserialize without error.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CommentsField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MtMessageIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Comments() As String
            Get
                Return Me.CommentsField
            End Get
            Set
                ' The comparison is by reference, not by string content. Assigning an equal but
                ' distinct string instance still raises PropertyChanged, while assigning the same
                ' instance, or Nothing over Nothing, raises nothing.
                If (Object.ReferenceEquals(Me.CommentsField, value) <> true) Then
                    Me.CommentsField = value
                    Me.RaisePropertyChanged("Comments")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MtMessageId() As String
            Get
                Return Me.MtMessageIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MtMessageIdField, value) <> true) Then
                    Me.MtMessageIdField = value
                    Me.RaisePropertyChanged("MtMessageId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Response() As String
            Get
                Return Me.ResponseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResponseField, value) <> true) Then
                    Me.ResponseField = value
                    Me.RaisePropertyChanged("Response")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The event's delegate is copied to a local first. This way, a handler removed on
            ' another thread between the check and the call cannot cause a NullReferenceException.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing, and no event is raised.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ServiceMTmessageIntegratorClient
        Inherits System.ServiceModel.ClientBase(Of CLIENTE.ServiceMT.IServiceMTmessageIntegrator)
        Implements CLIENTE.ServiceMT.IServiceMTmessageIntegrator
        
        ''' <summary>
        ''' Uses the single endpoint configured for this contract. ClientBase throws if
        ''' configuration holds none or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named client endpoint from configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the named endpoint's configured binding and behaviors but replaces its address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file, because the binding and address are both supplied in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function SetZenlerioResponse(ByVal zenlerioResponse As CLIENTE.ServiceMT.ZenlerioResponseDTO) As String Implements CLIENTE.ServiceMT.IServiceMTmessageIntegrator.SetZenlerioResponse
            ' Communication failures surface as exceptions from this call, not as a returned
            ' string.
            Return MyBase.Channel.SetZenlerioResponse(zenlerioResponse)
        End Function
    End Class
End Namespace
