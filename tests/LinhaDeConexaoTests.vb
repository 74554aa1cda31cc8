Imports StringDeConecao
Imports Xunit

Public Class LinhaDeConexaoTests
    <Fact>
    Public Sub ConnectionStringIsSharedByEveryInstance()
        Dim primeira As New LinhaDeConexao()
        primeira.ConnectionString("Data Source=a.mdb")
        Assert.Equal("Data Source=a.mdb", LinhaDeConexao.StringDeConexaoDoSistema)
    End Sub
End Class
