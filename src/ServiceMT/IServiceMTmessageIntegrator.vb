Namespace ServiceMT

    ''' <summary>
    ''' Contract of the integrator service that receives the HIT decisions.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ServiceMT.IServiceMTmessageIntegrator")> _
    Public Interface IServiceMTmessageIntegrator

        <System.ServiceModel.OperationContractAttribute()> _
        Function SetZenlerioResponse(ByVal zenlerioResponse As CLIENTE.ServiceMT.ZenlerioResponseDTO) As String
    End Interface
End Namespace
