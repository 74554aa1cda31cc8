Imports Vendas.DAL

''' <summary>
''' Reads one document, or the documents of a period, through ObterDadosDocumentoDao into a DataSet
''' with the tables Pessoa, Detalhes, ES_PRODUTOS, PARCELAS and FINANCEIRO.
''' </summary>
Public Class ObterDadosDocumentoBo
    Private _ObterDadosDocumento As ObterDadosDocumentoDao
    Private dsDocumento As DataSet

    ''' <summary>
    ''' NFe to PedidoEOS carry the values of ObterDadosDocumentoDao.mTipoDoc and filter the product
    ''' lines as the DAO does; the other names filter nothing. ES, with NotasEnvenenadas, takes the
    ''' fiscal lines of both sales and purchases.
    ''' </summary>
    Public Enum TipoDoc
        NFe
        NFCe
        Ambos
        Qualquer
        NaoFiscal
        NFeNFCe
        Pedido
        OS
        ORCAMENTO
        PedidoEOS
        VENDA
        ES
        AReceber
        Fatura
        ComECF
        OrcamentoLiberados
        DespesasLazer
        DFE
        Todos = Qualquer
        Ambas = Ambos
    End Enum

    ''' <summary>
    ''' Venda to Todas carry the values of ObterDadosDocumentoDao.TipoVenda; the other names filter
    ''' nothing.
    ''' </summary>
    Public Enum TipoVenda
        Venda
        Diverso
        Transferencia
        Devolucao
        Todas
        Descendente
        DespesasLazer
        Todos = Todas
        Qualquer = Todas
    End Enum

    ''' <summary>
    ''' TipoDocumento is VENDA for sales; any other text reads the purchase tables. itens = True
    ''' reads only the product lines (table ES_PRODUTOS); otherwise the person, the header, the
    ''' product lines, the instalments and the payables of the documents are read, in that order.
    ''' NotasEnvenenadas keeps only the product lines of fiscal operations. The fourth argument is
    ''' taken by no DAO query. A failure raises ObterDadosDocumentoExceptions.
    ''' </summary>
    Public Function ObterDadosDocumento(Optional ByVal dInicio As Date? = Nothing,
                                        Optional ByVal dTFim As Date? = Nothing,
                                        Optional ByVal Doc As String = "",
                                        Optional ByVal Reserva As String = "",
                                        Optional ByVal TipoDocumento As String = "VENDA",
                                        Optional ByVal Origem As String = "",
                                        Optional ByVal oLike As Boolean = True,
                                        Optional ByVal CClifor As Integer = 0,
                                        Optional ByVal itens As Boolean = False,
                                        Optional ByVal NotasEnvenenadas As Boolean = False,
                                        Optional ByVal oID As Integer = 0,
                                        Optional ByVal porOnde As String = "DEmis",
                                        Optional ByVal removerInventarios As Boolean = False,
                                        Optional ByVal removerExclusoes As Boolean = False,
                                        Optional ByVal CProd As Integer = 0,
                                        Optional ByVal naOrdemProd As String = "",
                                        Optional ByVal oCFOP As String = "",
                                        Optional ByVal aCST As String = "",
                                        Optional ByVal nPRod As String = "",
                                        Optional ByVal nCFOP As String = "",
                                        Optional ByVal vProd As Double = 0,
                                        Optional ByVal refprod As String = "",
                                        Optional ByVal tipoPoM As String = "",
                                        Optional ByVal CGRU As Integer? = Nothing,
                                        Optional ByVal CSUB As Integer? = Nothing,
                                        Optional ByVal CSEC As Integer? = Nothing,
                                        Optional ByVal oParametro As String = "",
                                        Optional ByVal buscarOque As String = "",
                                        Optional ByVal naOrdem As String = "",
                                        Optional ByVal tipo As TipoDoc = TipoDoc.Qualquer,
                                        Optional ByVal apenasCoiComissao As Boolean? = Nothing,
                                        Optional ByVal local As String = "",
                                        Optional ByVal local2 As String = "",
                                        Optional ByVal oTipoVenda As TipoVenda = TipoVenda.Todas,
                                        Optional ByVal CVend As Integer = 0) As DataSet
        Try
            _ObterDadosDocumento = New ObterDadosDocumentoDao
            dsDocumento = New DataSet

            If Not itens Then
                AdicionaTabela("Pessoa", _ObterDadosDocumento.ObterDadosPessoaDocumento(dInicio, dTFim, Doc, TipoDocumento, oID, CVend))
                AdicionaTabela("Detalhes", _ObterDadosDocumento.ObterDadosDetalhesDocumento(dInicio, dTFim, Doc, TipoDocumento, oLike, oID, porOnde, oParametro, buscarOque, naOrdem, apenasCoiComissao, CVend))
            End If

            Dim produtos As DataTable = ObterProdutos(dInicio, dTFim, Doc, TipoDocumento, CClifor, oLike, NotasEnvenenadas, porOnde, removerInventarios, removerExclusoes, CProd, naOrdemProd, oCFOP, aCST, nPRod, nCFOP, vProd, refprod, tipoPoM, CGRU, CSUB, CSEC, tipo, local, local2, oTipoVenda)
            ' The DAO's fiscal filter keeps one side a call (NF for sales, COMPRA otherwise), so
            ' ES reads the purchase side as well.
            If tipo = TipoDoc.ES AndAlso NotasEnvenenadas Then
                produtos.Merge(ObterProdutos(dInicio, dTFim, Doc, If(TipoDocumento.Trim() = "VENDA", "COMPRAS", "VENDA"), CClifor, oLike, NotasEnvenenadas, porOnde, removerInventarios, removerExclusoes, CProd, naOrdemProd, oCFOP, aCST, nPRod, nCFOP, vProd, refprod, tipoPoM, CGRU, CSUB, CSEC, tipo, local, local2, oTipoVenda))
            End If
            AdicionaTabela("ES_PRODUTOS", produtos)

            If Not itens Then
                AdicionaTabela("PARCELAS", _ObterDadosDocumento.ObterDadosParcelaDocumento(Doc, Origem, oLike))
                AdicionaTabela("FINANCEIRO", _ObterDadosDocumento.ObterDadosFinanceiroDocumento(Doc, Origem, oLike))
            End If

            Return dsDocumento
        Catch ex As Exception
            Throw New ObterDadosDocumentoExceptions(ex.Message)
        Finally
            _ObterDadosDocumento = Nothing
            GC.Collect()
        End Try
    End Function

    Private Function ObterProdutos(dInicio As Date?, dTFim As Date?, Doc As String, TipoDocumento As String, CClifor As Integer, oLike As Boolean,
                                   docFiscal As Boolean, porOnde As String, removerInventarios As Boolean, removerExclusoes As Boolean, CProd As Integer,
                                   naOrdemProd As String, oCFOP As String, aCST As String, nPRod As String, nCFOP As String, vProd As Double,
                                   refprod As String, tipoPoM As String, CGRU As Integer?, CSUB As Integer?, CSEC As Integer?, tipo As TipoDoc,
                                   local As String, local2 As String, oTipoVenda As TipoVenda) As DataTable
        Return _ObterDadosDocumento.ObterDadosProdutosDocumento(dInicio, dTFim, Doc, TipoDocumento, CClifor, oLike, docFiscal, porOnde, removerInventarios, removerExclusoes,
                                                               CProd, naOrdemProd, oCFOP, aCST, nPRod, nCFOP, vProd, refprod, tipoPoM, CGRU, CSUB, CSEC,
                                                               CType(tipo, ObterDadosDocumentoDao.mTipoDoc), local, local2,
                                                               CType(oTipoVenda, ObterDadosDocumentoDao.TipoVenda))
    End Function

    Private Sub AdicionaTabela(ByVal nome As String, ByVal tabela As DataTable)
        tabela.TableName = nome
        dsDocumento.Tables.Add(tabela)
    End Sub
End Class
