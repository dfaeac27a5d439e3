' Client side of the PRINOVIO service, built on the WCF ClientBase, with message contracts for the
' DevuelveDTS call and the ErrorPRINOVIO data contract. Each operation has two entry points. One
' takes the request message and sends it over the channel. The other fills a new request from
' plain strings, calls the first one through the interface, and returns the reply's single result
' field. Element names, namespaces and member order in the attributes define the wire format, so
' they have to agree with the service's contract.
Option Strict On
Option Explicit On


Namespace COMERCIAL
    ''' <summary>
    ''' IsWrapped places the four body fields inside one element named DevuelveDTS, in the Order set
    ''' on each field.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="DevuelveDTS", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class DevuelveDTSRequest
        
        ''' <summary>
        ''' IsNullable makes a Nothing string go out as an explicit nil element instead of being
        ''' left out.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public cadena As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public campos As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public tabla As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public condicion As String
        
        ''' <summary>
        ''' The empty constructor lets the DevuelveDTS overload below create a request and then set
        ''' its fields one at a time.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal cadena As String, ByVal campos As String, ByVal tabla As String, ByVal condicion As String)
            MyBase.New
            Me.cadena = cadena
            Me.campos = campos
            Me.tabla = tabla
            Me.condicion = condicion
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DevuelveDTSResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DevuelveDTSResponse
        
        ''' <summary>
        ''' The reply's only body member; the string-based DevuelveDTS overload returns it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public DevuelveDTSResult As COMERCIAL.DataPRINOVIO
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal DevuelveDTSResult As COMERCIAL.DataPRINOVIO)
            MyBase.New
            Me.DevuelveDTSResult = DevuelveDTSResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ServicioPRINOVIOClient
        Inherits System.ServiceModel.ClientBase(Of COMERCIAL.IServicioPRINOVIO)
        Implements COMERCIAL.IServicioPRINOVIO
        
        ''' <summary>
        ''' Takes the endpoint for IServicioPRINOVIO from the application configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a named endpoint from configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the named endpoint's binding settings but sends to remoteAddress instead of the
        ''' configured address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code, without reading configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function Operacion(ByVal request As COMERCIAL.OperacionRequest) As COMERCIAL.OperacionResponse Implements COMERCIAL.IServicioPRINOVIO.Operacion
            Return MyBase.Channel.Operacion(request)
        End Function
        
        ''' <summary>
        ''' The parameter is called operacion1 so it does not clash with the method name; its value
        ''' goes into the request's operacion field.
        ''' </summary>
        Public Function Operacion(ByVal cadena As String, ByVal operacion1 As String) As COMERCIAL.DataPRINOVIO
            Dim inValue As COMERCIAL.OperacionRequest = New COMERCIAL.OperacionRequest()
            inValue.cadena = cadena
            inValue.operacion = operacion1
            ' The cast sends the call to the interface implementation above, which does the actual
            ' sending.
            Dim retVal As COMERCIAL.OperacionResponse = CType(Me,COMERCIAL.IServicioPRINOVIO).Operacion(inValue)
            Return retVal.OperacionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DevuelveDTS(ByVal request As COMERCIAL.DevuelveDTSRequest) As COMERCIAL.DevuelveDTSResponse Implements COMERCIAL.IServicioPRINOVIO.DevuelveDTS
            Return MyBase.Channel.DevuelveDTS(request)
        End Function
        
        ''' <summary>
        ''' Copies the four strings unchanged into a DevuelveDTSRequest and returns only the
        ''' DevuelveDTSResult of the reply.
        ''' </summary>
        Public Function DevuelveDTS(ByVal cadena As String, ByVal campos As String, ByVal tabla As String, ByVal condicion As String) As COMERCIAL.DataPRINOVIO
            Dim inValue As COMERCIAL.DevuelveDTSRequest = New COMERCIAL.DevuelveDTSRequest()
            inValue.cadena = cadena
            inValue.campos = campos
            inValue.tabla = tabla
            inValue.condicion = condicion
            Dim retVal As COMERCIAL.DevuelveDTSResponse = CType(Me,COMERCIAL.IServicioPRINOVIO).DevuelveDTS(inValue)
            Return retVal.DevuelveDTSResult
        End Function
    End Class
End Namespace

Namespace COMERCIAL.ServidorPRINOVIO
    
    ''' <summary>
    ''' Name and Namespace must match the service's type for incoming replies to fill this class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ErrorPRINOVIO", [Namespace]:="http://schemas.datacontract.org/2004/07/ServidorPRINOVIO")>  _
    Public Class ErrorPRINOVIO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Holds received members that this class does not declare, so they are kept if the object
        ''' is sent back.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private MensajeField As String
        
        Private tituloField As String
        
        <System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the wire member name is exactly the property name: Mensaje here and
        ''' titulo below.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Mensaje() As String
            Get
                Return Me.MensajeField
            End Get
            Set
                Me.MensajeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property titulo() As String
            Get
                Return Me.tituloField
            End Get
            Set
                Me.tituloField = value
            End Set
        End Property
    End Class
End Namespace
