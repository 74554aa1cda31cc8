Imports Key.DAL

''' <summary>
''' Sets the database path of every user (AlterarCaminhoDadosKey_UsuarioDao). Errors become
''' AlterarCaminhoDadosKey_UsuarioExceptions.
''' </summary>
Public Class AlterarCaminhoDadosKey_UsuarioBo
    Private _caminho As AlterarCaminhoDadosKey_UsuarioDao

    Public Function AlterarCaminhoDadosKey_Usuario(ByVal BANCO As String) As Boolean
        Try
            _caminho = New AlterarCaminhoDadosKey_UsuarioDao()
            Return _caminho.AlterarCaminhoDadosKey_Usuario(BANCO)
        Catch ex As Exception
            Throw New AlterarCaminhoDadosKey_UsuarioExceptions(ex.Message)
        Finally
            _caminho = Nothing
        End Try
    End Function
End Class
