Option Strict On
Option Explicit On


Namespace ServiceReference1
    
    ''' <summary>
    ''' Request message for the call. Because IsWrapped is false, no extra wrapper element is added,
    ''' so the single body member below becomes the SOAP body element itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetTicketNamesRequest
        
        ''' <summary>
        ''' Written as the GetTicketNames element in the SOAP body, so this name and namespace must
        ''' match the operation element the server expects.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetTicketNames", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As BelveVan.ServiceReference1.GetTicketNamesRequestBody
        
        ''' <summary>
        ''' Leaves Body Nothing, so the caller must set it before sending, as GetTicketNames at the
        ''' end of this document does.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The namespace must match the server's XML namespace, or fields are silently ignored.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetTicketNamesRequestBody
        
        ''' <summary>
        ''' A Nothing barcode is left out of the request instead of being sent as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public barcode As String
        
        ''' <summary>
        ''' Leaves barcode Nothing, which the member's EmitDefaultValue setting turns into an
        ''' omitted element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' GetTicketNames uses this constructor to put the caller's barcode string into the request
        ''' body unchanged.
        ''' </summary>
        Public Sub New(ByVal barcode As String)
            MyBase.New
            Me.barcode = barcode
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply counterpart of GetTicketNamesRequest. The same unwrapped layout means the Body member
    ''' is read straight from the SOAP body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetTicketNamesResponse
        
        ''' <summary>
        ''' The message is unwrapped, so this member's name and namespace form the SOAP response
        ''' body element. Renaming either stops the reply from deserializing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetTicketNamesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As BelveVan.ServiceReference1.GetTicketNamesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds a reply from a body already in hand, instead of setting Body after construction.
        ''' </summary>
        Public Sub New(ByVal Body As BelveVan.ServiceReference1.GetTicketNamesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Data contract for the reply content, which is a single result string.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetTicketNamesResponseBody
        
        ''' <summary>
        ''' Stays Nothing when the server's reply has no result element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetTicketNamesResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' A Nothing result is left out when serialized, matching how a missing result element
        ''' reads back as Nothing.
        ''' </summary>
        Public Sub New(ByVal GetTicketNamesResult As String)
            MyBase.New
            Me.GetTicketNamesResult = GetTicketNamesResult
        End Sub
    End Class
    
    ''' <summary>
    ''' ClientBase builds the channel from this contract. The client endpoint in configuration must
    ''' use ConfigurationName as its contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ServiceReference1.Service1Soap")>  _
    Public Interface Service1Soap
        
        ''' <summary>
        ''' Action must equal the server's SOAP action for this call. ReplyAction "*" accepts a
        ''' reply carrying any action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetTicketNames", ReplyAction:="*")>  _
        Function GetTicketNames(ByVal request As BelveVan.ServiceReference1.GetTicketNamesRequest) As BelveVan.ServiceReference1.GetTicketNamesResponse
    End Interface
    
    ''' <summary>
    ''' Callers use the string-based GetTicketNames. It builds the message objects and calls through
    ''' the interface implementation, which hands them to the channel.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Service1SoapClient
        Inherits System.ServiceModel.ClientBase(Of BelveVan.ServiceReference1.Service1Soap)
        Implements BelveVan.ServiceReference1.Service1Soap
        
        ''' <summary>
        ''' Reads the endpoint from the application's configuration. ClientBase needs exactly one
        ''' client endpoint for the Service1Soap contract name there, or this constructor throws.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Hidden from the editor so callers see only the string overload. It forwards the message
        ''' to the channel that ClientBase creates from the endpoint settings.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BelveVan_ServiceReference1_Service1Soap_GetTicketNames(ByVal request As BelveVan.ServiceReference1.GetTicketNamesRequest) As BelveVan.ServiceReference1.GetTicketNamesResponse Implements BelveVan.ServiceReference1.Service1Soap.GetTicketNames
            Return MyBase.Channel.GetTicketNames(request)
        End Function
        
        Public Function GetTicketNames(ByVal barcode As String) As String
            Dim inValue As BelveVan.ServiceReference1.GetTicketNamesRequest = New BelveVan.ServiceReference1.GetTicketNamesRequest()
            inValue.Body = New BelveVan.ServiceReference1.GetTicketNamesRequestBody(barcode)
            ' The cast is needed because the interface method is implemented under another name.
            ' Within this class, GetTicketNames resolves to the string overload, so only the
            ' interface reaches the channel call.
            Dim retVal As BelveVan.ServiceReference1.GetTicketNamesResponse = CType(Me,BelveVan.ServiceReference1.Service1Soap).GetTicketNames(inValue)
            ' Example: GetTicketNames("123") sends a request whose barcode element is "123". It
            ' returns the reply's result string, or Nothing when the reply has no result element.
            Return retVal.Body.GetTicketNamesResult
        End Function
    End Class
    
End Namespace
