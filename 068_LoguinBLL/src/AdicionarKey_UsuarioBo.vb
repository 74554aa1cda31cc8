' Adds a user by handing every field, unchanged, to a new AdicionarKey_UsuarioDao and returning
' the Boolean that the DAO gives back.
Imports Loguin.DAL

''' <summary>
''' Adds a user to KEY_USUARIO through AdicionarKey_UsuarioDao, which gives it the next code.
''' </summary>
Public Class AdicionarKey_UsuarioBo
    ''' <summary>
    ''' Holds a DAO only while a call runs: it is created at the start and cleared in Finally, so
    ''' nothing is kept between calls, even when the DAO throws.
    ''' </summary>
    Private _usuario As AdicionarKey_UsuarioDao

    ''' <summary>
    ''' DSenha may be omitted and is then passed on as Nothing. Any exception from the DAO reaches
    ''' the caller unchanged.
    ''' </summary>
    Public Function AdicionarKey_Usuario(ByVal NUsuario As String,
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
            _usuario = New AdicionarKey_UsuarioDao()
            Return _usuario.AdicionarKey_Usuario(NUsuario, Senha, Dias, CCliFor, Adm, Depart, TerminalLog, ModuloLog, Logado, ObsLog, Obs, Desab, CCusto, BANCO, LOCAL, DSenha)
        Finally
            _usuario = Nothing
        End Try
    End Function
End Class
