' Message types for a service call named Operacion: the request carries two strings, cadena and
' operacion, and the response carries a DataPRINOVIO whose only content is a DataTable. The
' attributes fix element order, names and namespaces so these types serialize to the wire format
' the service expects, and every member may be null.
Namespace COMERCIAL
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/ServidorPRINOVIO")>  _
    Public Class DataPRINOVIO
        Inherits Object
        
        ''' <summary>
        ''' Backing store of Informacion; only the property setter writes it here.
        ''' </summary>
        Private informacionField As System.Data.DataTable
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
        Public Property Informacion() As System.Data.DataTable
            Get
                Return Me.informacionField
            End Get
            Set
                Me.informacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapped request: both strings travel inside one Operacion element, cadena first (Order 0)
    ''' and operacion second (Order 1).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="Operacion", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class OperacionRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public cadena As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public operacion As String
        
        ''' <summary>
        ''' Leaves both fields null; serialization needs a parameterless constructor to build an
        ''' empty instance before filling it.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal cadena As String, ByVal operacion As String)
            MyBase.New
            Me.cadena = cadena
            Me.operacion = operacion
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper named OperacionResponse whose single body element is OperacionResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="OperacionResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class OperacionResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public OperacionResult As DataPRINOVIO
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Lets a caller build the response around an existing result in one step.
        ''' </summary>
        Public Sub New(ByVal OperacionResult As DataPRINOVIO)
            MyBase.New
            Me.OperacionResult = OperacionResult
        End Sub
    End Class
End Namespace
