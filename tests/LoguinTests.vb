' Adds one user through the DAO with an encrypted password, then logs in through LoguinBO. It
' checks the user's fields, the password expiry and the code ObterUltimo reports. It also checks
' that a wrong password and a status of True each raise their own exception.
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.BLL
Imports Loguin.DAL
Imports Xunit

<Collection("Banco")>
Public Class LoguinTests
    Implements IDisposable

    Private ReadOnly banco As New BancoDeTeste()

    Public Sub Dispose() Implements IDisposable.Dispose
        banco.Dispose()
    End Sub

    ''' <summary>
    ''' Every password goes through the same EncryptINI call and key, so the stored value and the
    ''' values passed at login can match.
    ''' </summary>
    Private Shared Function Senha(texto As String) As String
        Return ExtencaoSolar.EncryptINI(texto, "SamplepassWord")
    End Function

    <Fact>
    Public Sub UserAddedLogsInWithItsPasswordOnlyWhileEnabled()
        Assert.True(New AdicionarKey_UsuarioDao().AdicionarKey_Usuario("ANA", Senha("segredo"), 30, 0, True, "VENDAS", "", "", False, "", "", False, 1, "", "", #12/31/2030#))

        ' The name is given in lowercase here, yet it still finds the user stored as ANA.
        Dim usuario = New LoguinBO().ObterUsuarioParaLogar("ana", Senha("segredo"))
        Assert.Equal(1, usuario.CUsuario)
        Assert.Equal("VENDAS", usuario.Depart)
        Assert.True(usuario.Admin)
        Assert.Equal(#12/31/2030#, New VencimentoSenhaDao().ObterVencimentoSenha("1").ValidadeSenha)
        ' After the single user with code 1, ObterUltimo returns 2.
        Assert.Equal(2, New AdicionarKey_UsuarioDao().ObterUltimo())

        Assert.Throws(Of UsuarioNaoCadastradoException)(Function() New LoguinBO().ObterUsuarioParaLogar("ANA", Senha("errada")))
        ' Setting the status to True shuts the user out: the correct password now raises the
        ' permissions exception instead of returning the user.
        Assert.True(New AlterarDadosKey_UsuarioBo().AlterarDadosKey_Usuario_Status(1, True))
        Assert.Throws(Of SemPermissoesParaOUsuarioNaoCadastradoException)(Function() New LoguinBO().ObterUsuarioParaLogar("ANA", Senha("segredo")))
    End Sub
End Class
