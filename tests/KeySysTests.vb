' Checks that a configuration key written by IncluirKey_SysBo becomes visible to ConsultaGenerica,
' which answers whether the query's CHAVE column holds the given value.
Imports GENERIC.BLL
Imports Key.BLL
Imports Xunit

<Collection("Banco")>
Public Class KeySysTests
    Implements IDisposable

    Private ReadOnly banco As New BancoDeTeste()

    Public Sub Dispose() Implements IDisposable.Dispose
        banco.Dispose()
    End Sub

    <Fact>
    Public Sub ConfigurationKeyAddedIsFoundByTheGenericQuery()
        ' The check is False first, so the True result afterwards comes from this insert and not
        ' from a row already in the database.
        Assert.False(New ConsultaGenericaBo().ConsultaGenerica("SELECT * FROM KEY_SYS", "CHAVE", "640"))
        Assert.True(New IncluirKey_SysBo().IncluirKey_SysBo(640, "IMPRESSORA", "EPSON", False))
        Assert.True(New ConsultaGenericaBo().ConsultaGenerica("SELECT * FROM KEY_SYS", "CHAVE", "640"))
    End Sub
End Class
