' Tests the sales business objects against a test database created for each test instance and
' released in Dispose. The Item helper saves an outgoing product line for a document. The tests
' then read items back by document, change one item's thickness, derive the next proposal number
' from the saved ones, and save a service order to check its city and notes columns.
Imports Key.Entidades
Imports Vendas.BLL
Imports Xunit

<Collection("Banco")>
Public Class VendasTests
    Implements IDisposable
    Private ReadOnly banco As New BancoDeTeste()
    Public Sub Dispose() Implements IDisposable.Dispose
        banco.Dispose()
    End Sub

    Private Shared Sub Item(doc As String, cprod As Integer, quant As Double, vun As Double, Optional espe As Double = 0)
        ' VTot is quant times vun, so 2 at 5.5 gives 11. The item is dated today and typed S.
        Dim bo = New AdicionarES_PRODUTOBo With {._ES_PRODUTO = New ES_PRODUTO With {.Doc = doc, .Tipo = "S", .DEmis = Date.Today, .CProd = cprod, .NProd = "PRODUTO " & cprod, .Quant = quant, .VUn1 = vun, .VTot = quant * vun, .Espe = espe, .Desab = False}}
        Assert.True(bo.AdicionarES_PRODUTO())
    End Sub

    <Fact>
    Public Sub SaleItemsAreListedUnderTheirOwnDocument()
        ' NF000124 is added with the same product, so the listing must filter by document and not
        ' by product.
        Item("NF000123", 10, 2, 5.5)
        Item("NF000123", 11, 1, 7)
        Item("NF000124", 10, 3, 5.5)
        Dim dt = New ObterRelacaoProdutosDocumentoBo().ObterRelacaoProdutosDocumentos("NF000123")
        Assert.Equal({10, 11}, dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("CProd"))))
        Assert.Equal(11.0, CDbl(dt.Rows(0)("VTot")))
        ' The Venda column of the second item shows its unit price of 7.
        Assert.Equal(7.0, CDbl(dt.Rows(1)("Venda")))
    End Sub

    <Fact>
    Public Sub ItemChangeWritesTheThicknessItWasGiven()
        Item("NF000123", 10, 2, 5.5, espe:=1)
        Dim id = CInt(New ObterRelacaoProdutosDocumentoBo().ObterRelacaoProdutosDocumentos("NF000123").Rows(0)("ID"))
        ' Only ID, Doc and Espe are set. The test checks that the thickness changes from 1 to 2.5.
        Dim bo = New AlterarItemES_PRODUTOBo With {._ES_PRODUTO = New ES_PRODUTO With {.ID = id, .Doc = "NF000123", .Espe = 2.5}}
        Assert.True(bo.AlterarItemES_PRODUTO(id))
        Assert.Equal(2.5, CDbl(New ObterRelacaoProdutosDocumentoBo().ObterRelacaoProdutosDocumentos("NF000123").Rows(0)("Espe")))
    End Sub

    <Fact>
    Public Sub NextProposalNumberSkipsTheProposalsAlreadySaved()
        Dim venda = New AdicionarDetalhesVendaBo With {._Venda = New VENDA With {.Doc = "OR0000012", .DEmis = Date.Today}}
        Assert.True(venda.AdicionarDetalhesVenda())
        ' With OR0000012 saved, the next proposal number is 13, one past the number in the saved
        ' document.
        Assert.Equal(13, New ObterUltimoDocBo().ObterUltimoDoc("PROPOSTA"))
        venda = New AdicionarDetalhesVendaBo With {._Venda = New VENDA With {.Doc = "OR0000014", .DEmis = Date.Today}}
        Assert.True(venda.AdicionarDetalhesVenda())
        ' After OR0000014 is saved the answer is 15, so the count follows the highest saved
        ' number, not the last answer plus one.
        Assert.Equal(15, New ObterUltimoDocBo().ObterUltimoDoc("PROPOSTA"))
    End Sub

    <Fact>
    Public Sub ServiceOrderCityStaysOutOfItsNotes()
        Dim bo = New AdicionarDetalhesTMP_DOSBo With {._Venda = New TMP_DOS With {.Doc = "OS0000001", .DEmis = Date.Today, .Cid = "CUIABA", .Desab = False}}
        Assert.True(bo.AdicionarDetalhesTMP_DOS())
        Dim dt = New ObterRelacaoTMP_DOSBo().ObterRelacaoTMP_DOS("OS0000001")
        Assert.Equal("CUIABA", dt.Rows(0)("Cid"))
        ' ToString turns an empty or missing ObsOS into an empty string, so this check shows the
        ' city was not copied into the notes.
        Assert.Equal("", dt.Rows(0)("ObsOS").ToString())
    End Sub
End Class
