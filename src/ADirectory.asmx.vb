Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols

''' <summary>
''' ASP.NET fills this from the SOAP header of each request into the member named in the SoapHeader
''' attribute. An element the client omits leaves its field Nothing, which Validate rejects.
''' </summary>
Public Class ServiceAuthHeader
    Inherits SoapHeader

    Public userName As String
    Public password As String
End Class

Public Class ServiceAuthHeaderValidation

    ''' <summary>
    ''' Never returns False. Every failed check throws, so callers must treat an exception as
    ''' rejection.
    ''' </summary>
    Public Function Validate(ByVal soapHeader As ServiceAuthHeader) As Boolean
        ' Authentication stays Nothing when the request carries no auth header at all, so this
        ' check has to run before any field is read.
        If soapHeader Is Nothing Then
            Throw New NullReferenceException("No soap header was specified.")
        End If
        If soapHeader.userName Is Nothing Then
            Throw New NullReferenceException("Username was not supplied for authentication in SoapHeader.")
        End If
        If soapHeader.password Is Nothing Then
            Throw New NullReferenceException("Password was not supplied for authentication in SoapHeader.")
        End If

        ' Nulls were rejected above, so an empty string still reaches this comparison and
        ' fails here.
        If soapHeader.userName <> "myusername" Or soapHeader.password <> "mypassword" Then
            ' Or evaluates both comparisons, and a mismatch in either one rejects the call. The
            ' exception text reaches the client as a SOAP fault.
            Throw New Exception("Please pass the proper username and password for this service.")
        End If
        Return True
    End Function
End Class

Public Class ADirectoryService
    Inherits WebService

    Public Authentication As ServiceAuthHeader
    ''' <summary>
    ''' Shared, so the endpoint configuration is read once and the factory is reused by all
    ''' requests. "*" selects the configured client endpoint for the ADirectory.ADirectorySoap
    ''' contract.
    ''' </summary>
    Private Shared Fabrica As New ChannelFactory(Of ADirectory.ADirectorySoap)("*")

    ''' <summary>
    ''' Every web method goes through here, so the header check always runs before a channel to the
    ''' directory service is created. A rejected caller never gets one.
    ''' </summary>
    Private Function Directorio() As ADirectory.ADirectorySoap
        Call New ServiceAuthHeaderValidation().Validate(Authentication)
        Return Fabrica.CreateChannel()
    End Function

    <WebMethod(), SoapHeader("Authentication")>
    Public Function ValidaUsuario(ByVal usuario As String, ByVal password As String) As Boolean
        Return Directorio().ValidaUsuario(New ADirectory.ValidaUsuarioRequest With {.usuario = usuario, .password = password}).ValidaUsuarioResult
    End Function

    <WebMethod(), SoapHeader("Authentication")>
    Public Function ValidaUsuario_Web(ByVal usuario As String, ByVal password As String) As Boolean
        Return Directorio().ValidaUsuario_Web(New ADirectory.ValidaUsuario_WebRequest With {.usuario = usuario, .password = password}).ValidaUsuario_WebResult
    End Function

    <WebMethod(), SoapHeader("Authentication")>
    Public Function ValidaUsuario_ERP(ByVal usuario As String, ByVal password As String) As Boolean
        Return Directorio().ValidaUsuario_ERP(New ADirectory.ValidaUsuario_ERPRequest With {.usuario = usuario, .password = password}).ValidaUsuario_ERPResult
    End Function

    <WebMethod(), SoapHeader("Authentication")>
    Public Function ObtenerUsuario_AD(ByVal usuario As String) As String
        Return Directorio().ObtenerUsuario_AD(New ADirectory.ObtenerUsuario_ADRequest With {.usuario = usuario}).ObtenerUsuario_ADResult
    End Function
End Class
