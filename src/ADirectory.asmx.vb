Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports x = Microsoft.VisualBasic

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
            Throw New Exception("Please pass the proper username and password for this service.")
        End If
        Return True
    End Function
End Class
