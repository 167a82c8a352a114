' Stands in for the ServiceMT message integrator, the WCF service that passes the HIT decisions on to the payment
' systems. It takes SetZenlerioResponse over basicHttpBinding at http://127.0.0.1:<SERVICEMT_PORT>/ServiceMTmessageIntegrator
' (8733 by default), appends each decision to the file SERVICEMT_LOG (recibidos.txt by default) and answers OK.
Imports System.IO
Imports System.Runtime.Serialization
Imports System.ServiceModel

<DataContract(Name:="ZenlerioResponseDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfMTmessageIntegratorLib.DataObjects")>
Public Class ZenlerioResponseDTO
    <DataMember> Public Property Comments As String
    <DataMember> Public Property MtMessageId As String
    <DataMember> Public Property Response As String
End Class

<ServiceContract(Name:="IServiceMTmessageIntegrator", [Namespace]:="http://tempuri.org/")>
Public Interface IServiceMTmessageIntegrator
    <OperationContract> Function SetZenlerioResponse(ByVal zenlerioResponse As ZenlerioResponseDTO) As String
End Interface

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single)>
Public Class Integrador
    Implements IServiceMTmessageIntegrator

    Private ReadOnly archivo As String

    Public Sub New(ByVal archivo As String)
        Me.archivo = archivo
    End Sub

    ' A decision needs the message it answers and the answer itself; anything else is refused with its reason.
    Public Function SetZenlerioResponse(ByVal zenlerioResponse As ZenlerioResponseDTO) As String Implements IServiceMTmessageIntegrator.SetZenlerioResponse
        If zenlerioResponse Is Nothing OrElse String.IsNullOrWhiteSpace(zenlerioResponse.MtMessageId) Then Return "Mensaje sin identificador"
        If String.IsNullOrWhiteSpace(zenlerioResponse.Response) Then Return "Mensaje " & zenlerioResponse.MtMessageId & " sin respuesta"
        File.AppendAllText(archivo, String.Join(vbTab, Date.Now.ToString("s"), zenlerioResponse.MtMessageId, zenlerioResponse.Response,
                                                zenlerioResponse.Comments) & Environment.NewLine)
        Return "OK"
    End Function
End Class

Module Programa
    Sub Main()
        Dim puerto = If(Environment.GetEnvironmentVariable("SERVICEMT_PORT"), "8733")
        Dim archivo = Path.GetFullPath(If(Environment.GetEnvironmentVariable("SERVICEMT_LOG"), "recibidos.txt"))
        Dim host As New ServiceHost(New Integrador(archivo))
        host.AddServiceEndpoint(GetType(IServiceMTmessageIntegrator), New BasicHttpBinding(),
                                "http://127.0.0.1:" & puerto & "/ServiceMTmessageIntegrator")
        host.Open()
        Console.WriteLine("ServiceMT en http://127.0.0.1:" & puerto & "/ServiceMTmessageIntegrator, decisiones en " & archivo)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
