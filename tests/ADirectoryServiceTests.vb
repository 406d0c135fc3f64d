''' <summary>
''' Calls ADirectoryService with an authentication header set and checks that each validation method
''' and the user lookup give answers matching the accounts held in ADirectory. After the header's
''' password is emptied, the same lookup is expected to throw.
''' </summary>
Public Class ADirectoryServiceTests
    <Xunit.Fact>
    Public Sub AnswersThroughTheDirectory()
        Dim servicio As New wsmmmonitoreo.ADirectoryService With {.Authentication = New wsmmmonitoreo.ServiceAuthHeader With {.userName = "myusername", .password = "mypassword"}}
        Xunit.Assert.True(servicio.ValidaUsuario("ana", "clave1"))
        Xunit.Assert.False(servicio.ValidaUsuario_Web("ana", "mala"))
        Xunit.Assert.True(servicio.ValidaUsuario_ERP("luis", "clave2"))
        Xunit.Assert.Equal("ana", servicio.ObtenerUsuario_AD("ana"))
        servicio.Authentication.password = ""
        Xunit.Assert.ThrowsAny(Of Exception)(Function() servicio.ObtenerUsuario_AD("ana"))
    End Sub
End Class
