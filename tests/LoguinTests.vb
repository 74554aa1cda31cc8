Imports Loguin.DAL
Imports Xunit

<Collection("Banco")>
Public Class LoguinTests
    Implements IDisposable

    Private ReadOnly banco As New BancoDeTeste()

    Public Sub Dispose() Implements IDisposable.Dispose
        banco.Dispose()
    End Sub

    <Fact>
    Public Sub UserAddedIsFoundByNameAndPasswordOnly()
        Dim adicionado = New AdicionarKey_UsuarioDao().AdicionarKey_Usuario("ANA", "segredo", 30, 0, True, "VENDAS", "", "", False, "", "", False, 1, "", "", #12/31/2030#)
        Assert.True(adicionado)

        Dim usuario = New UsuarioDao().ObterUsuarioPeloUsuarioESenha("ana", "segredo")
        Assert.Equal(1, usuario.CUsuario)
        Assert.Equal("VENDAS", usuario.Depart)
        Assert.True(usuario.Admin)
        Assert.Equal(#12/31/2030#, New VencimentoSenhaDao().ObterVencimentoSenha("1").ValidadeSenha)

        Assert.Null(New UsuarioDao().ObterUsuarioPeloUsuarioESenha("ANA", "errada"))
        Assert.Equal(2, New AdicionarKey_UsuarioDao().ObterUltimo())
    End Sub
End Class
