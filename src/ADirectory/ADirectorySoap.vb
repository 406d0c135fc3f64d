Option Strict On
Option Explicit On


Namespace ADirectory
    
    ''' <summary>
    ''' ConfigurationName must match the contract named on the client endpoint in the configuration
    ''' file, or the channel cannot be created.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ADirectory.ADirectorySoap")>  _
    Public Interface ADirectorySoap
        
        ''' <summary>
        ''' Each Action must equal the SOAPAction the service expects. ReplyAction "*" accepts a
        ''' reply carrying any action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ValidaUsuario", ReplyAction:="*")>  _
        Function ValidaUsuario(ByVal request As wsmmmonitoreo.ADirectory.ValidaUsuarioRequest) As wsmmmonitoreo.ADirectory.ValidaUsuarioResponse
        
        ''' <summary>
        ''' These operations differ only in Action and message types. The Action sent is taken from
        ''' the interface method called, not from the request object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ValidaUsuario_Web", ReplyAction:="*")>  _
        Function ValidaUsuario_Web(ByVal request As wsmmmonitoreo.ADirectory.ValidaUsuario_WebRequest) As wsmmmonitoreo.ADirectory.ValidaUsuario_WebResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ValidaUsuario_ERP", ReplyAction:="*")>  _
        Function ValidaUsuario_ERP(ByVal request As wsmmmonitoreo.ADirectory.ValidaUsuario_ERPRequest) As wsmmmonitoreo.ADirectory.ValidaUsuario_ERPResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerUsuario_AD", ReplyAction:="*")>  _
        Function ObtenerUsuario_AD(ByVal request As wsmmmonitoreo.ADirectory.ObtenerUsuario_ADRequest) As wsmmmonitoreo.ADirectory.ObtenerUsuario_ADResponse
    End Interface
    
    ''' <summary>
    ''' WrapperName names the body element that wraps usuario and password. It must equal the
    ''' operation name the service expects, while the class name itself is free to change.
    ''' </summary>
    <MessageContract(WrapperName:="ValidaUsuario")>
    Public Class ValidaUsuarioRequest
        ''' <summary>
        ''' Field names become the child element names inside the wrapper, so renaming a field
        ''' changes what is sent.
        ''' </summary>
        <MessageBodyMember> Public usuario As String
        <MessageBodyMember> Public password As String
    End Class

    ''' <summary>
    ''' Inherits both body fields unchanged. Only WrapperName differs, giving a ValidaUsuario_Web
    ''' wrapper element with the same usuario and password children.
    ''' </summary>
    <MessageContract(WrapperName:="ValidaUsuario_Web")>
    Public Class ValidaUsuario_WebRequest
        Inherits ValidaUsuarioRequest
    End Class

    <MessageContract(WrapperName:="ValidaUsuario_ERP")>
    Public Class ValidaUsuario_ERPRequest
        Inherits ValidaUsuarioRequest
    End Class

    ''' <summary>
    ''' Carries only usuario, so this operation sends no password.
    ''' </summary>
    <MessageContract(WrapperName:="ObtenerUsuario_AD")>
    Public Class ObtenerUsuario_ADRequest
        <MessageBodyMember> Public usuario As String
    End Class

    ''' <summary>
    ''' Without WrapperName the wrapper element defaults to the class name, so the response class
    ''' names must match the reply elements the service returns.
    ''' </summary>
    <MessageContract>
    Public Class ValidaUsuarioResponse
        ''' <summary>
        ''' The field name is the element read from inside the reply wrapper. The web methods in
        ''' ADirectoryService return this value directly.
        ''' </summary>
        <MessageBodyMember> Public ValidaUsuarioResult As Boolean
    End Class

    <MessageContract>
    Public Class ValidaUsuario_WebResponse
        <MessageBodyMember> Public ValidaUsuario_WebResult As Boolean
    End Class

    <MessageContract>
    Public Class ValidaUsuario_ERPResponse
        <MessageBodyMember> Public ValidaUsuario_ERPResult As Boolean
    End Class

    <MessageContract>
    Public Class ObtenerUsuario_ADResponse
        ''' <summary>
        ''' Passed back unchanged to the caller of the ObtenerUsuario_AD web method.
        ''' </summary>
        <MessageBodyMember> Public ObtenerUsuario_ADResult As String
    End Class
End Namespace
