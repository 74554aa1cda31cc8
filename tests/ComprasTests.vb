' Tests the purchasing services on a new database. Freights must be found by an exact document
' number, each with its own id. Entries must be found by invoice and by a partial responsible
' name, and the next origin must be one more than the highest stored origin.
Imports System.Data.OleDb
Imports Compras.BLL
Imports Key.Entidades
Imports Xunit

<Collection("Banco")>
Public Class ComprasTests
    Implements IDisposable
    ''' <summary>
    ''' Each test gets a new database, and Dispose deletes it. Sharing the "Banco" collection keeps
    ''' these tests from running alongside the other database tests.
    ''' </summary>
    Private ReadOnly banco As New BancoDeTeste()
    Public Sub Dispose() Implements IDisposable.Dispose
        banco.Dispose()
    End Sub

    <Fact>
    Public Sub FreightsSavedForAnEntryAreFoundByItsOriginEachWithItsOwnId()
        ' The two freights carry the documents "000123" and "0001234".
        Assert.True(New AdicionarFreteBo().AdicionarFrete("CT1", "5", "", "TRANSPORTADORA", 10, "", "000123", Date.Today, Nothing, 0))
        Assert.True(New AdicionarFreteBo().AdicionarFrete("CT2", "5", "", "TRANSPORTADORA", 25, "", "0001234", Date.Today, Nothing, 0))
        ' Searching for "000123" returns only CT1, so "0001234" does not match even though it
        ' begins with the same text.
        Dim dt = New ObterRelacaoFretesBo().ObterRelacaoFretes(Nothing, Nothing, Nothing, "", "000123", "", "", "", 0, 0, Nothing, Nothing, 0, False)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("CT1", dt.Rows(0)("CONH"))
        Assert.Equal(10.0, CDbl(dt.Rows(0)("VALOR")))
        ' Freights get their ids in the order they are saved, so CT2 has id 2.
        Assert.Equal(2, CInt(New ObterRelacaoFretesBo().ObterRelacaoFretes(CONH:="CT2").Rows(0)("id")))
    End Sub

    <Fact>
    Public Sub EntriesAreFoundByInvoiceAndByResponsibleAndGiveTheNextOrigin()
        ' Supplier 3 and purchase type 3 are inserted first, because both entries refer to them.
        ' Jet matches the "?" parameter by position.
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & banco.Arquivo)
            cn.Open()
            For Each texto In {"INSERT INTO CLIFOR (CCliFor, NCliFor) VALUES (?, 'FORNECEDOR')", "INSERT INTO COI (CCOI, NCOI) VALUES (?, 'COMPRA')"}
                Dim cmd = New OleDbCommand With {.CommandText = texto, .Connection = cn}
                cmd.Parameters.AddWithValue("?", 3)
                cmd.ExecuteNonQuery()
            Next
        End Using
        ' The second entry's origin, "000099", is lower than the first's, "000123".
        For Each e In {("000123", "Ana Maria", "000123"), ("000999", "Beto", "000099")}
            Dim bo = New AdicionarDetalhesEntradaBo With {._Entrada = New Entrada With {.Doc = e.Item1, .NResp = e.Item2, .Origem = e.Item3, .CCliFor = 3, .CCOI = 3, .DEmis = Date.Today, .DMov = Date.Today, .VDoc = 100}}
            Assert.True(bo.AdicionarDetalhesEntrada())
        Next
        ' The invoice search with "NF000123" finds the entry whose Doc is 000123.
        Dim porNota = New ObterRelacaoComprasBo().ObterRelacaoCompras(Nothing, Nothing, ObterRelacaoComprasBo.oQueBuscar.NotaFiscal, "NF000123")
        Assert.Equal({"000123"}, porNota.Rows.Cast(Of DataRow).Select(Function(r) r("Doc").ToString()))
        ' "Ana" finds "Ana Maria" but not "Beto", so the responsible name is matched in part.
        Dim porResponsavel = New ObterRelacaoComprasBo().ObterRelacaoCompras(Nothing, Nothing, ObterRelacaoComprasBo.oQueBuscar.Todos, "", _responsavel:="Ana")
        Assert.Equal({"000123"}, porResponsavel.Rows.Cast(Of DataRow).Select(Function(r) r("Doc").ToString()))
        ' The highest origin is 123, because 99 is lower, so the next origin is 123 + 1 = 124.
        Assert.Equal(124, New ObtemUltimaOrigemEntradaBo().ObtemUltimaOrigemEntrada())
    End Sub
End Class
