' Passes user changes to AlterarDadosKey_UsuarioDao. One method sends a full set of fields for the
' user CUsuario, and the other sends only the disabled flag. Each call creates a new DAO and
' clears it afterwards.
Imports Loguin.DAL

''' <summary>
''' Changes a user of KEY_USUARIO, or only disables or enables it (AlterarDadosKey_UsuarioDao).
''' </summary>
Public Class AlterarDadosKey_UsuarioBo
    ''' <summary>
    ''' Set at the start of each call and reset to Nothing in Finally, so the object never carries a
    ''' DAO from one call to the next.
    ''' </summary>
    Private _usuario As AlterarDadosKey_UsuarioDao

    ''' <summary>
    ''' Sends all fields unchanged, with DSenha left as Nothing when omitted, and returns the DAO's
    ''' Boolean. Errors are not caught and reach the caller.
    ''' </summary>
    Public Function AlterarDadosKey_Usuario(ByVal CUsuario As Integer,
                                   ByVal NUsuario As String,
                                   ByVal Senha As String,
                                   ByVal Dias As Integer,
                                   ByVal CCliFor As Integer,
                                   ByVal Adm As Boolean,
                                   ByVal Depart As String,
                                   ByVal TerminalLog As String,
                                   ByVal ModuloLog As String,
                                   ByVal Logado As Boolean,
                                   ByVal ObsLog As String,
                                   ByVal Obs As String,
                                   ByVal Desab As Boolean,
                                   ByVal CCusto As Integer,
                                   ByVal BANCO As String,
                                   ByVal LOCAL As String,
                          Optional ByVal DSenha As Date? = Nothing) As Boolean
        Try
            _usuario = New AlterarDadosKey_UsuarioDao()
            Return _usuario.AlterarDadosKey_Usuario(CUsuario, NUsuario, Senha, Dias, CCliFor, Adm, Depart, TerminalLog, ModuloLog, Logado, ObsLog, Obs, Desab, CCusto, BANCO, LOCAL, DSenha)
        Finally
            _usuario = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Disables or enables the user by changing only Desab. The other fields are not sent.
    ''' </summary>
    Public Function AlterarDadosKey_Usuario_Status(ByVal CUsuario As Integer, ByVal Desab As Boolean) As Boolean
        Try
            _usuario = New AlterarDadosKey_UsuarioDao()
            Return _usuario.AlterarDadosKey_Usuario_Status(CUsuario, Desab)
        Finally
            _usuario = Nothing
        End Try
    End Function
End Class
