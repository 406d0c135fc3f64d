' Stand-in for the directory that ADirectory.ADirectorySoap calls.
Public Class ADirectory
    Private Shared ReadOnly Cuentas As New Dictionary(Of String, String) From {{"ana", "clave1"}, {"luis", "clave2"}}

    <Web.Services.WebMethod>
    Public Function ValidaUsuario(usuario As String, password As String) As Boolean
        Return Cuentas.ContainsKey(usuario) AndAlso Cuentas(usuario) = password
    End Function

    <Web.Services.WebMethod>
    Public Function ValidaUsuario_Web(usuario As String, password As String) As Boolean
        Return ValidaUsuario(usuario, password)
    End Function

    <Web.Services.WebMethod>
    Public Function ValidaUsuario_ERP(usuario As String, password As String) As Boolean
        Return ValidaUsuario(usuario, password)
    End Function

    <Web.Services.WebMethod>
    Public Function ObtenerUsuario_AD(usuario As String) As String
        Return If(Cuentas.ContainsKey(usuario), usuario, "")
    End Function
End Class
