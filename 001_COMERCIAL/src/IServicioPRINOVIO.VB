Namespace COMERCIAL
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="IServicioPRINOVIO")>  _
    Public Interface IServicioPRINOVIO
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IServicioPRINOVIO/Operacion", ReplyAction:="http://tempuri.org/IServicioPRINOVIO/OperacionResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(COMERCIAL.ServidorPRINOVIO.ErrorPRINOVIO), Action:="http://tempuri.org/IServicioPRINOVIO/OperacionErrorPRINOVIOFault", Name:="ErrorPRINOVIO", [Namespace]:="http://schemas.datacontract.org/2004/07/ServidorPRINOVIO"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function Operacion(ByVal request As COMERCIAL.OperacionRequest) As COMERCIAL.OperacionResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IServicioPRINOVIO/DevuelveDTS", ReplyAction:="http://tempuri.org/IServicioPRINOVIO/DevuelveDTSResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(COMERCIAL.ServidorPRINOVIO.ErrorPRINOVIO), Action:="http://tempuri.org/IServicioPRINOVIO/DevuelveDTSErrorPRINOVIOFault", Name:="ErrorPRINOVIO", [Namespace]:="http://schemas.datacontract.org/2004/07/ServidorPRINOVIO"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function DevuelveDTS(ByVal request As COMERCIAL.DevuelveDTSRequest) As COMERCIAL.DevuelveDTSResponse
        
    End Interface
    
End Namespace
