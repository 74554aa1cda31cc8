''' <summary>
''' Sets the path of the company's database (BANCO) of every user of KEY_USUARIO.
''' </summary>
Public Class AlterarCaminhoDadosKey_UsuarioDao
    Public Function AlterarCaminhoDadosKey_Usuario(ByVal BANCO As String) As Boolean
        Executar("UPDATE KEY_USUARIO SET BANCO = ?", BANCO.Trim())
        Return True
    End Function
End Class
