' Converts an authorized NF-e, already parsed into the NFe object with its protocol, into a VENDA
' header, a PARCELA list and an ES_PRODUTO list for the caller to save. The results are exposed
' through DetalhesDaVenda, ParcelasDaVenda and ProdutosDaVenda. ImportarNFe first finds the
' recipient by CNPJ/CPF and registers it if it is missing. It then fills the header from the note
' totals, config key 215 and the internal operation row for CCoi. Next it copies the XML into the
' company's authorized folder, reads carrier, volume and payment data, and finally walks the
' caller's product grid rows. CarregaDadosIBGE supplies the city code for a new registration, and
' CarregarStringDeXMLNFe supplies the raw XML text. Before calling, the caller must set
' dtConfigGeral, usuario, DadosEmpresaLogada, LinhaConexao, the shared dt_uninfeEmpresaSelecionada
' and a ParcelasDaVenda list, because this class only adds to that list.
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Key.Entidades
Imports NFe.Classes
Imports DFe.Classes
Imports Solar.Core
Imports Solar.Fiscal
Imports Loguin.Entidades
Imports Cadastro.BLL

Public Class ImportarNFeX
    ''' <summary>
    ''' Reused as the holder of every MetroMessageBox this class shows, in both the product loop and
    ''' CarregaDadosIBGE; each message replaces the previous instance.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form

    ''' <summary>
    ''' Shared by all instances; only Rows(0) is read, and its PastaXmlEnviado column is the root
    ''' under which the protocol XML is filed into Autorizados\&lt;MMyyyy&gt;\.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' DetalhesDaVenda, ProdutosDaVenda and ParcelasDaVenda are the outputs of ImportarNFe; the
    ''' first two are assigned at the end of a successful run, while ParcelasDaVenda is appended to
    ''' and never created here.
    ''' </summary>
    Public DetalhesDaVenda As VENDA
    Public ProdutosDaVenda As List(Of ES_PRODUTO)
    Public ParcelasDaVenda As List(Of PARCELA)
    Private usouEnderecoCobanca As Boolean = False

    ''' <summary>
    ''' dtPessoa holds the recipient row (columns CCLifor, NCLifor, End, EndCob) and is reused by
    ''' the product loop; dtLocalPessoa holds the recipient's registered locals; dtTransportadora
    ''' holds the carrier lookup.
    ''' </summary>
    Private dtPessoa As DataTable = New DataTable
    Private dtLocalPessoa As DataTable = New DataTable
    Private dtTransportadora As DataTable = New DataTable

    ''' <summary>
    ''' Working objects for one import; ImportarNFe sets them to Nothing at the end, so they are
    ''' only valid during a call.
    ''' </summary>
    Private _VENDA As VENDA
    Private _ES_PRODUTOs As List(Of ES_PRODUTO)
    Private _ES_PRODUTO As ES_PRODUTO
    Private _TMP_PRODUTOS_XMLs As List(Of TMP_PRODUTOS_XML)
    Private _TMP_PRODUTOS_XML As TMP_PRODUTOS_XML

    ''' <summary>
    ''' These four entities act as the search criteria for ObterRelacaoClientes and as the record
    ''' for AdicionarCliente; the carrier lookup replaces them after the recipient is settled.
    ''' </summary>
    Private _Pessoa As Pessoa
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor
    Private _Cliente As Cliente
    Private ObterDadosCidadesIBGE As ObterCodigoIBGEBo

    ''' <summary>
    ''' dtConfigGeral must have CHAVE and Dados columns, because it is filtered with "CHAVE = 215"
    ''' to read the cost center.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public permissaoUsuario As DataTable

    ''' <summary>
    ''' Builds the sale in stages: recipient, header, XML filing, carrier, installments, products.
    ''' When apenasProdutos is True and Prot is supplied, it jumps straight to the product loop and
    ''' skips the earlier stages. dtProdutosDGV must be supplied, since the loop reads it without a
    ''' Nothing check.
    ''' </summary>
    Public Function ImportarNFe(
                _NFe As NFe.Classes.NFe,
                CCoi As Integer,
                Prot As NFe.Classes.Protocolo.infProt,
                filename As String,
                Optional apenasProdutos As Boolean = False,
                Optional dtProdutosDGV As DataTable = Nothing
           ) As Boolean

        Dim RetornoVenda As Boolean = False

        Dim dataView As DataView

        Try

            ' Reset on every call so products from a previous import never carry over into
            ' ProdutosDaVenda.
            Me._ES_PRODUTOs = New List(Of ES_PRODUTO)

            If apenasProdutos = True AndAlso Not Prot Is Nothing Then
                GoTo ImportandoProdutos
            End If

            dataView = New DataView(Me.dtConfigGeral)

            Dim CNPJ_CPF As String = ""
            Dim InscricaoEstadual As String = ""

            ' A CNPJ recipient may carry an IE; a CPF recipient never does here, so
            ' InscricaoEstadual stays empty for individuals.
            If _NFe.infNFe.dest.CNPJ Is Nothing Then
                CNPJ_CPF = _NFe.infNFe.dest.CPF
            Else
                CNPJ_CPF = _NFe.infNFe.dest.CNPJ

                If Not _NFe.infNFe.dest.IE Is Nothing Then
                    InscricaoEstadual = _NFe.infNFe.dest.IE
                End If
            End If

            Dim ObterRelacaoClientesBo As ObterRelacaoClientesBo = New ObterRelacaoClientesBo
            Dim ObterRelacaoLocalPessoa As ObterRelacaoClientesBo = New ObterRelacaoClientesBo
            Dim ObterLocalPessoa As ObterLocalClienteBo = New ObterLocalClienteBo
            Dim ObterOperacoesInternas As ObterOperacoesInternasBo = New ObterOperacoesInternasBo
            Dim ObterAdicionarCliente As AdicionarClienteBo = New AdicionarClienteBo

            Me._Pessoa = New Pessoa
            Me._Cliente = New Cliente
            Me._Funcionario = New Funcionario
            Me._Fornecedor = New Fornecedor

            Dim ws As String

            If Not InscricaoEstadual.Trim = "" Then Me._Fornecedor.IE = InscricaoEstadual.Trim

            ' The length decides the field: a 14-character document is treated as a CNPJ and
            ' stored in Cgc; any other length goes to Cpf.
            If CNPJ_CPF.Length = 14 Then
                Me._Cliente.Cgc = CNPJ_CPF
            Else
                Me._Cliente.Cpf = CNPJ_CPF
            End If

            ObterRelacaoClientesBo._Cliente = Me._Cliente
            ObterRelacaoClientesBo._Pessoa = Me._Pessoa
            ObterRelacaoClientesBo._Funcionario = Me._Funcionario
            ObterRelacaoClientesBo._Fornecedor = Me._Fornecedor

            ' The loop searches for the recipient and registers it when absent. After a successful
            ' AdicionarCliente, RetornoVenda is reset and the loop runs again, so dtPessoa ends up
            ' holding the newly created row. The loop exits when the person already exists or when
            ' registration fails.
            Do
                Me.dtPessoa = ObterRelacaoClientesBo.ObterRelacaoClientes("", Nothing, "")

                If Me.dtPessoa.Rows.Count = 0 Then

                    'O trecho Abaixo cadastra a pessoa no banco caso ainda não existe
                    'se for cpf é um cliente (CLI) se for cnpj é um fornecedor (FOR)

                    If CNPJ_CPF.Length = 14 Then
                        Me._Pessoa.Tipo = "FOR"
                        Me._Cliente.Cgc = CNPJ_CPF
                        Me._Fornecedor.DCad = FormatDateTime(Date.Now, 2)
                    Else
                        Me._Pessoa.Tipo = "CLI"
                        Me._Cliente.Cpf = CNPJ_CPF
                        Me._Cliente.DCad = FormatDateTime(Date.Now, 2)
                    End If

                    ' Defaults to 9 (individual). It becomes 1 and Pessoa "J" only when an IE was
                    ' read, so a CNPJ recipient without an IE is registered as "F" with tTributo
                    ' 9.
                    Me._Cliente.tTributo = 9 'Fisica = 9 | Juridica = 1

                    Me._Cliente.Conc = "B" 'A = Consumidor | B = Cliente
                    If InscricaoEstadual.Trim = "" Then
                        Me._Pessoa.Pessoa = "F"
                    Else
                        Me._Pessoa.Pessoa = "J"
                        Me._Cliente.tTributo = 1
                    End If

                    Me._Pessoa.NCliFor = _NFe.infNFe.dest.xNome.Trim
                    Me._Pessoa.Fant = _NFe.infNFe.dest.xNome.Trim
                    Try
                        ' Reads the street from the carrier block; if the note has no carrier or
                        ' no address, the resulting exception falls back to the logged-in
                        ' company's address and district.
                        Me._Pessoa.End = _NFe.infNFe.transp.transporta.xEnder.Trim
                        Me._Pessoa.Bair = _NFe.infNFe.transp.transporta.xEnder.Trim
                    Catch ex As Exception
                        Me._Pessoa.End = Me.DadosEmpresaLogada.End
                        Me._Pessoa.Bair = Me.DadosEmpresaLogada.Bair
                    End Try

                    Me._Pessoa.Cid = _NFe.infNFe.dest.enderDest.xMun.Trim
                    Me._Pessoa.UF = _NFe.infNFe.dest.enderDest.UF.Trim
                    Me._Pessoa.Cep = _NFe.infNFe.dest.enderDest.CEP.Trim
                    ' Passes True, so lookup problems are silent, and an empty or Nothing code is
                    ' stored when the city is not found.
                    Me._Pessoa.NCID = Me.CarregaDadosIBGE(Me._Pessoa.UF, Me._Pessoa.Cid, True) 'OBTEM CODIGO IBGE
                    Me._Pessoa.Lock = False
                    Me._Pessoa.NHabil = False
                    Me._Pessoa.Desab = False
                    Me._Pessoa.CPais = "1058"
                    Me._Pessoa.NPais = "BRASIL"

                    Me._Cliente.IE = IIf(Not _NFe.infNFe.emit.IE Is Nothing, _NFe.infNFe.emit.IE.Trim, "")

                    ' Config key 215 gives the cost center; CInt throws if Dados is not numeric,
                    ' and that surfaces through the outer Catch.
                    ws = "CHAVE = 215"

                    dataView.RowFilter = ws
                    If dataView.Count > 0 Then
                        Me._Pessoa.CCusto = CInt(dataView(0).Row("Dados").ToString)
                    End If

                    ObterAdicionarCliente._Pessoa = Me._Pessoa
                    ObterAdicionarCliente._Cliente = Me._Cliente

                    RetornoVenda = ObterAdicionarCliente.AdicionarCliente

                End If

                If RetornoVenda = False Then
                    Exit Do
                Else
                    RetornoVenda = False
                End If

            Loop

            ' Locals are looked up by the same CNPJ/CPF and IE used for the recipient.
            Me.dtLocalPessoa = ObterLocalPessoa.ObterLocaisCliente(0, "", 0, "", CNPJ_CPF, InscricaoEstadual)

            If Me.dtPessoa.Rows.Count > 0 Then

                ' A registered local is only kept when the note's street matches the person's main
                ' address; otherwise the locals are cleared and the sale gets no CLocal.
                If Me.dtLocalPessoa.Rows.Count > 0 Then
                    If Not _NFe.infNFe.dest.enderDest.xLgr.ToString.Trim = Me.dtPessoa.Rows(0)("End").ToString.Trim Then
                        Me.dtLocalPessoa.Rows.Clear()
                    End If
                End If

                If Me.dtLocalPessoa.Rows.Count = 0 Then
                    ' With no local in use, a street equal to the billing address (EndCob) sets
                    ' usouEnderecoCobanca.
                    If _NFe.infNFe.dest.enderDest.xLgr.ToString.Trim = Me.dtPessoa.Rows(0)("EndCob").ToString.Trim Then
                        usouEnderecoCobanca = True
                    End If
                End If
            End If

            Dim Sigla_Doc As String = ""

            ' The prefix is "NF" for model NF-e and "NC" for any other model; it becomes the start
            ' of VENDA.Doc.
            Select Case _NFe.infNFe.ide.mod


                Case Flags.ModeloDocumento.NFe
                    Sigla_Doc = "NF"

                Case Else
                    Sigla_Doc = "NC"

            End Select

            ' tpNF 0 is an entry note; when its issuer CNPJ differs from the logged company, the
            ' prefix is dropped and Doc holds only the zero-filled number.
            If _NFe.infNFe.ide.tpNF = 0 Then
                If _NFe.infNFe.emit.CNPJ.ToString.Trim <> Me.DadosEmpresaLogada.CGC.Trim Then
                    Sigla_Doc = ""
                End If
            End If

            Me._VENDA = New VENDA

            Me._VENDA.Doc = Sigla_Doc + ZeroFill(_NFe.infNFe.ide.nNF.ToString, 7)

            ' dhEmi is the offset-aware emission time; when it is unset, the date-only dEmi field
            ' is used instead.
            If Not _NFe.infNFe.ide.dhEmi = Nothing Then
                Me._VENDA.DEmis = FormatDateTime(_NFe.infNFe.ide.dhEmi.DateTime, DateFormat.ShortDate)
            Else
                Me._VENDA.DEmis = FormatDateTime(_NFe.infNFe.ide.dEmi, DateFormat.ShortDate)
            End If

            ' Takes Rows(0) without checking, so a failed registration that leaves dtPessoa empty
            ' ends here in the outer Catch.
            Me._VENDA.CCliFor = Me.dtPessoa.Rows(0)("CCLifor").ToString
            Me._VENDA.NCliFor = Me.dtPessoa.Rows(0)("NCLifor").ToString

            If Me.dtLocalPessoa.Rows.Count > 0 Then
                Me._VENDA.CLocal = Me.dtLocalPessoa.Rows(0)("CLocal").ToString
            End If

            Me._VENDA.CVend = Me.usuario.CCLifor
            Me._VENDA.CCoi = CCoi

            ws = "CHAVE = 215"

            dataView.RowFilter = ws

            If dataView.Count > 0 Then
                Me._VENDA.CCusto = CInt(dataView(0).Row("Dados").ToString)
            End If

            'COLOCADO AQUI EM CASO DE ESTAR MODIFICANDO 
            'AO MODIFICAR VAI EXCLUIR TUDO DA VENDA BASEADO NESSE CODIGO DA VENDA
            Me._VENDA.CDiv = 0
            Me._VENDA.CCult = 0
            Me._VENDA.CIndic = 0

            ' Bruto and VDoc are the note total, and SubTot adds the discount back; for example
            ' vNF 90 and vDesc 10 give Bruto 90, SubTot 100, Desc 10 and VDoc 90.
            Me._VENDA.Bruto = FormatNumber(_NFe.infNFe.total.ICMSTot.vNF, 2)
            Me._VENDA.SubTot = FormatNumber(_NFe.infNFe.total.ICMSTot.vNF + _NFe.infNFe.total.ICMSTot.vDesc, 2)
            Me._VENDA.Acresc = 0

            Me._VENDA.iDesc = FormatNumber(_NFe.infNFe.total.ICMSTot.vDesc, 2)
            Me._VENDA.Desc = FormatNumber(_NFe.infNFe.total.ICMSTot.vDesc, 2)

            Me._VENDA.Entrada = 0

            Me._VENDA.VDoc = FormatNumber(Me._VENDA.Bruto, 2)
            Me._VENDA.CDoc = FormatNumber(0, 2)

            Me._VENDA.Obs = _NFe.infNFe.infAdic.infCpl

            Me._VENDA.TRcbto = "NT"

            Me._VENDA.Cheque = False

            Me._VENDA.Cartao = False

            Me._VENDA.CX = False

            Me._VENDA.Banco = False

            Me._VENDA.Duplic = False

            Me._VENDA.Contrato = False

            Me._VENDA.Carteira = True

            Me._VENDA.Boleto = False

            Me._VENDA.BICMS = FormatNumber(_NFe.infNFe.total.ICMSTot.vBC, 2)

            Me._VENDA.VICMS = FormatNumber(_NFe.infNFe.total.ICMSTot.vICMS, 2)

            Me._VENDA.BSTrib = FormatNumber(_NFe.infNFe.total.ICMSTot.vBCST, 2)

            Me._VENDA.VSTrib = FormatNumber(_NFe.infNFe.total.ICMSTot.vST, 2)

            Me._VENDA.VFrete = FormatNumber(_NFe.infNFe.total.ICMSTot.vFrete, 2)

            Me._VENDA.VSeguro = FormatNumber(_NFe.infNFe.total.ICMSTot.vSeg, 2)

            Me._VENDA.VIPI = FormatNumber(_NFe.infNFe.total.ICMSTot.vIPI, 2)

            Me._VENDA.VOutro = FormatNumber(_NFe.infNFe.total.ICMSTot.vOutro, 2)

            Me._VENDA.VISS = 0

            Me._VENDA.VProd = FormatNumber(_NFe.infNFe.total.ICMSTot.vProd, 2)

            Me._VENDA.VServ = 0

            ' Only Rows(0) of the active operations for CCoi is used, for the flags Transf, Devol,
            ' Diverso, Tipo, Fisico, Fiscal, CSTTP and CCOi; if there is no row, an exception
            ' reaches the outer Catch.
            Dim dtCFOP As DataTable = ObterOperacoesInternas.ObterOperacoesInternas(CCoi, "", "", "", ObterOperacoesInternasBo.Apenas.Ativos, "", ObterOperacoesInternasBo.MostrarNFSe.Todos)

            'Modificado de (MOVIMENTO, NORMAL) porque de acordo com a CCoi
            ' q vai ser alocao pra dentro do sistema fiz conforme a tela de vendas fica 

            Me._VENDA.Status = "NORMAL"
            If Not CBool(dtCFOP.Rows(0)("Transf")) AndAlso Not CBool(dtCFOP.Rows(0)("Devol")) AndAlso Not CBool(dtCFOP.Rows(0)("Diverso")) Then
                Me._VENDA.Status = "NORMAL"
            End If

            Me._VENDA.Devol = False

            ' The checks run in order, so later flags win: Diverso beats Devol, which beats
            ' Transf. For example, Transf and Devol both true give Status NF_DEVOL with Devol
            ' True.
            If CBool(dtCFOP.Rows(0)("Transf")) Then
                Me._VENDA.Status = "NF_TRANSF"
            End If

            If CBool(dtCFOP.Rows(0)("Devol")) Then
                Me._VENDA.Status = "NF_DEVOL"
                Me._VENDA.Devol = True
            End If

            If CBool(dtCFOP.Rows(0)("Diverso")) Then
                Me._VENDA.Status = "NF_DIV"
            End If

            Me._VENDA.Close = True

            Me._VENDA.CUsuario = Me.usuario.CUsuario

            'HEmis recebidos no cadastro Lvenda ou VENDA sao passados para outra tabela (VendaHora) É um novo mecanismo para tratamento da hora da venda
            Me._VENDA.HEmis = New Nullable(Of DateTime)(FormatDateTime(Me._VENDA.DEmis, DateFormat.ShortTime))

            Me._VENDA.VdocAp = FormatNumber(Me._VENDA.VDoc, 2)

            Me._VENDA.VDocAV = 0

            Me._VENDA.Desab = False

            Me._VENDA.NFe = True

            Me._VENDA.VimpIMp = 0
            Me._VENDA.VCofins = 0
            Me._VENDA.VirPJ = 0
            Me._VENDA.VCsLL = 0
            Me._VENDA.VPis = 0
            Me._VENDA.VBPisCOfins = 0
            Me._VENDA.NLote = 0
            Me._VENDA.Lote = False

            Me._VENDA.DevolParc = False

            Me._VENDA.CCSTP = dtCFOP.Rows(0)("CSTTP").ToString

            Me._VENDA.ObsTrib = ""

            Me._VENDA.CTEC = 0

            ' The protocol's status code, reason, access key and protocol number are copied so the
            ' sale is recorded as an already authorized NF-e.
            Me._VENDA.NRemNFe = Prot.cStat

            Me._VENDA.StatusRemNFe = "Lote Processado"

            Me._VENDA.StatusNFe = Prot.xMotivo

            Me._VENDA.DocNFe = Prot.chNFe

            Me._VENDA.Contingencia = True

            Me._VENDA.NProt = Prot.nProt

            ' gerando novamente o caminho do protocolo
            Dim mmAA As String
            Dim ArquivoGerado As String

            ' With a dd/MM/yyyy short date, Mid(…,4,2) takes the month digits and the last four
            ' characters give the year, so mmAA has the form MMyyyy.
            mmAA = FormatDateTime(Me._VENDA.DEmis, DateFormat.ShortDate)
            mmAA = Mid(mmAA, 4, 2) + ExtencaoSolar.Right(mmAA, 4)

            ArquivoGerado = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString + "\Autorizados\" + mmAA + "\" + Prot.chNFe + "-procNFe.xml"
            ' File.Copy without overwrite throws on an existing target, so the file is copied only
            ' when missing; re-importing the same key reuses the filed copy, and CaminProt is set
            ' either way.
            If System.IO.File.Exists(ArquivoGerado) = False Then
                ' faz o movimento do arquivo
                If Not System.IO.Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString + "\Autorizados\" + mmAA + "\") = True Then
                    System.IO.Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString + "\Autorizados\" + mmAA + "\")
                End If
                System.IO.File.Copy(filename, ArquivoGerado)
            End If
            Me._VENDA.CaminProt = ArquivoGerado

            ' Stores the NFe node text read from the original file, not from the filed copy.
            Me._VENDA.XMLString = Me.CarregarStringDeXMLNFe(filename)

            Me._VENDA.CCFOPP = 5102

            ' Freight data is filled only when the note has a transp block. Without one, TFrete
            ' and the carrier fields stay unset.
            If Not _NFe.infNFe.transp Is Nothing Then

                If _NFe.infNFe.transp.modFrete <> Informacoes.Transporte.ModalidadeFrete.mfSemFrete Then

                    If Not _NFe.infNFe.transp.transporta Is Nothing Then
                        ' The recipient is already saved, so the entity fields are rebuilt as
                        ' search criteria for the carrier's CNPJ or CPF.
                        Me._Pessoa = Nothing
                        Me._Cliente = Nothing
                        Me._Funcionario = Nothing
                        Me._Fornecedor = Nothing

                        Me._Pessoa = New Pessoa
                        Me._Cliente = New Cliente
                        Me._Funcionario = New Funcionario
                        Me._Fornecedor = New Fornecedor


                        If Not _NFe.infNFe.transp.transporta.CNPJ Is Nothing Then
                            Me._Cliente.Cgc = _NFe.infNFe.transp.transporta.CNPJ
                        Else
                            Me._Cliente.Cpf = _NFe.infNFe.transp.transporta.CPF
                        End If

                        ObterRelacaoLocalPessoa._Cliente = Me._Cliente
                        ObterRelacaoLocalPessoa._Pessoa = Me._Pessoa
                        ObterRelacaoLocalPessoa._Funcionario = Me._Funcionario
                        ObterRelacaoLocalPessoa._Fornecedor = Me._Fornecedor

                        Me.dtTransportadora = ObterRelacaoLocalPessoa.ObterRelacaoClientes("", Nothing, "")

                        ' Carrier fields and the vehicle plate are copied only when the carrier is
                        ' already registered; unknown carriers are not created.
                        If Me.dtTransportadora.Rows.Count > 0 Then
                            Me._VENDA.CTrans = Me.dtTransportadora.Rows(0)("CCLifor").ToString
                            Me._VENDA.NTrans = Me.dtTransportadora.Rows(0)("NCLifor").ToString
                            Me._VENDA.CGCTrans = Me.dtTransportadora.Rows(0)("CPF_CNPJ").ToString
                            Me._VENDA.EndTrans = Me.dtTransportadora.Rows(0)("End").ToString
                            Me._VENDA.CidTrans = Me.dtTransportadora.Rows(0)("Cid").ToString
                            Me._VENDA.UFTrans = Me.dtTransportadora.Rows(0)("UF").ToString
                            Me._VENDA.IETrans = Me.dtTransportadora.Rows(0)("IE").ToString

                            If Not _NFe.infNFe.transp.veicTransp Is Nothing Then
                                Me._VENDA.Placa = _NFe.infNFe.transp.veicTransp.placa
                                Me._VENDA.UFPlaca = _NFe.infNFe.transp.veicTransp.UF
                            End If
                        End If


                        If _NFe.infNFe.transp.vol Is Nothing = False Then

                            Dim vol As List(Of Informacoes.Transporte.vol) = New List(Of Informacoes.Transporte.vol)
                            vol = _NFe.infNFe.transp.vol

                            ' Each volume overwrites the same VENDA fields, so with several vol
                            ' entries only the last one's quantity, species, brand, number and
                            ' weights remain.
                            For Each _vol As Informacoes.Transporte.vol In vol
                                Me._VENDA.Quant = _vol.qVol
                                Me._VENDA.Especie = _vol.esp
                                Me._VENDA.Marca = _vol.marca
                                Me._VENDA.Numero = _vol.nVol
                                Me._VENDA.PBruto = FormatNumber(_vol.pesoB, 2)
                                Me._VENDA.PLiq = FormatNumber(_vol.pesoL, 2)
                            Next

                        End If

                        ' Carrier data maps freight by the recipient to "1" and by the issuer to
                        ' "0"; other modalities leave TFrete as it was. No freight at all maps to
                        ' "9" below.
                        If _NFe.infNFe.transp.modFrete = Informacoes.Transporte.ModalidadeFrete.mfContaDestinatario Then
                            Me._VENDA.TFrete = "1"
                        ElseIf _NFe.infNFe.transp.modFrete = Informacoes.Transporte.ModalidadeFrete.mfContaEmitente Then
                            Me._VENDA.TFrete = "0"
                        End If

                    End If

                    ObterRelacaoLocalPessoa = Nothing
                Else
                    Me._VENDA.TFrete = "9"
                End If

            End If

            Dim numeroParcela As Integer = 1

            ' Duplicates whose due date is today or earlier are skipped; only future ones become
            ' parcels, numbered from the note's nDup.
            If Not _NFe.infNFe.cobr Is Nothing Then
                If Not _NFe.infNFe.cobr.dup Is Nothing Then
                    Dim dup As List(Of Informacoes.Cobranca.dup) = New List(Of Informacoes.Cobranca.dup)
                    dup = _NFe.infNFe.cobr.dup

                    If dup.Count > 0 Then
                        For Each _dup As Informacoes.Cobranca.dup In dup

                            Dim dVenc As String

                            dVenc = InverteDataXML(_dup.dVenc)
                            dVenc = FormatDateTime(dVenc, DateFormat.ShortDate)

                            If DateValue(dVenc) > DateValue(Date.Now) Then
                                Dim _PARCELA As New PARCELA
                                _PARCELA.Doc = _dup.nDup
                                _PARCELA.Valor = FormatNumber(_dup.vDup, 2)
                                _PARCELA.DVenc = FormatDateTime(CDate(dVenc), DateFormat.ShortDate)
                                Me.ParcelasDaVenda.Add(_PARCELA)
                                numeroParcela = numeroParcela + 1
                            End If

                        Next
                    End If

                End If

            End If

            'Antes de usar a variavel cobr tem que carregar as parcelas e ver se tem mais de uma parcela.
            'Caso tenha a parcela mais de uma usar ela assim: AP
            'Caso tenha somente uma parcela usar ela assim: AV

            'Antes usar -cobr- mas usando NF de fornecedor que tem a propria NF como duplicata e nao
            'mostra os dados dessa parcela dentro de dup estava dando uma parcela e o correto seria duas parcelas 
            'na propria NF. Então passei a usar pag.

            If Not _NFe.infNFe.pag Is Nothing Then

                numeroParcela = 1
                Dim pag As List(Of Informacoes.Pagamento.pag) = New List(Of Informacoes.Pagamento.pag)
                pag = _NFe.infNFe.pag

                If pag.Count > 0 Then
                    For Each _pag As Informacoes.Pagamento.pag In pag

                        Dim _PARCELA As New PARCELA
                        ' Each parcel's document is the sale Doc followed by its two-digit index,
                        ' and its due date is the emission date.
                        _PARCELA.Doc = Me._VENDA.Doc + ZeroFill(numeroParcela.ToString, 2)
                        _PARCELA.Valor = FormatNumber(_pag.vPag, 2)
                        _PARCELA.DVenc = FormatDateTime(Me._VENDA.DEmis, DateFormat.ShortDate)
                        Me.ParcelasDaVenda.Add(_PARCELA)
                        numeroParcela = numeroParcela + 1

                    Next
                End If

            End If

            ' numeroParcela ends one above the number of parcels added. For example, one pag entry
            ' leaves it at 2, giving "AP" and NParc 2, while no entries leave it at 1, giving
            ' "AV".
            If numeroParcela > 1 Then
                Me._VENDA.TRcbto = "AP"
            Else
                Me._VENDA.TRcbto = "AV"
            End If

            Me._VENDA.NParc = numeroParcela

            Me._VENDA.FORMA = CInt("160")

            ' Alias is the zero-filled NParc followed by ",00,00", paired with the fixed
            ' ValorAlias "30".
            Me._VENDA.Alias = ZeroFill(numeroParcela.ToString, 2) + ",00,00"
            Me._VENDA.ValorAlias = "30"

' Target of the apenasProdutos jump; from here on the loop relies on _VENDA, dtCFOP and dtPessoa.
ImportandoProdutos:

            Dim dtEstoqueProduto As New DataTable

            ' Rows are read in grid order, and the first row whose CProd is zero or not numeric
            ' (Val gives 0) ends the loop; later rows are ignored.
            For Each linha As DataRow In dtProdutosDGV.Rows

                If Val(linha.Item("CProd")) > 0 Then

                    Me._ES_PRODUTO = New ES_PRODUTO
                    Me._ES_PRODUTO.CProd = linha.Item("CProd")

                    Me._ES_PRODUTO.Doc = Me._VENDA.Doc.Trim
                    Me._ES_PRODUTO.CCOI = dtCFOP.Rows(0)("CCOi").ToString
                    Me._ES_PRODUTO.DEmis = FormatDateTime(Me._VENDA.DEmis, 2)
                    Me._ES_PRODUTO.CCliFor = Me.dtPessoa.Rows(0)("CCLifor").ToString
                    Dim ProdutoDal As New ObterRelacaoProdutos_2Bo
                    ' Each product code is checked against the product registry; the stock row
                    ' supplies Fiscal, Fisico, VVista and Venda values below.
                    dtEstoqueProduto = ProdutoDal.ObterRelacaoProdutos(LinhaConexao, "", CInt(linha.Item("CProd").ToString), "", "", "", "", "M", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                    ProdutoDal = Nothing
                    GC.Collect()

                    ' An unknown product shows a warning naming its code and description, and the
                    ' row is skipped through proximoItem without stopping the import.
                    If dtEstoqueProduto.Rows.Count <= 0 Then
                        frmModalGlobal = New MetroMessageBox("Verifique !!!", "Verifique com o departamento de compras porque o produto" + vbCrLf + CStr(CInt(linha.Item("CProd").ToString)) + "-" + linha.Item("NProd").ToString + vbCrLf + "Não foi localizado em sua base de dados." + vbCrLf + "Este produto não será incluído na relação.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        GoTo proximoItem
                    End If

                    Me._ES_PRODUTO.NProd = linha.Item("NProd").ToString
                    Me._ES_PRODUTO.Ref = linha.Item("Ref").ToString
                    Me._ES_PRODUTO.Un = linha.Item("UN").ToString
                    Me._ES_PRODUTO.QEmb = linha.Item("QCom").ToString
                    Me._ES_PRODUTO.Quant = linha.Item("QCom").ToString.Trim

                    ' Operation type "E" puts the quantity into entry fields and anything else
                    ' into exit fields; the Fisico and Fiscal flags decide whether the physical or
                    ' fiscal quantity is filled.
                    If dtCFOP.Rows(0)("Tipo").ToString = "E" Then
                        Me._ES_PRODUTO.Tipo = "E"

                        If CBool(dtCFOP.Rows(0)("Fisico")) Then
                            Me._ES_PRODUTO.EFisico = linha.Item("QCom").ToString.Trim
                        End If
                        If CBool(dtCFOP.Rows(0)("Fiscal")) Then
                            Me._ES_PRODUTO.EFiscal = linha.Item("QCom").ToString.Trim
                        End If
                    Else
                        Me._ES_PRODUTO.Tipo = "S"

                        If CBool(dtCFOP.Rows(0)("Fisico")) Then
                            Me._ES_PRODUTO.SFisico = linha.Item("QCom").ToString.Trim
                        End If
                        If CBool(dtCFOP.Rows(0)("Fiscal")) Then
                            Me._ES_PRODUTO.SFiscal = linha.Item("QCom").ToString.Trim
                        End If
                    End If


                    Me._ES_PRODUTO.EFisicoP = 0
                    Me._ES_PRODUTO.EFiscalP = 0
                    Me._ES_PRODUTO.SFisicoP = 0
                    Me._ES_PRODUTO.SFiscalP = linha.Item("NCM").ToString

                    Me._ES_PRODUTO.CUn = linha.Item("CMC").ToString
                    Me._ES_PRODUTO.VUn1 = linha.Item("vUnCom").ToString.Trim
                    Me._ES_PRODUTO.VUn2 = linha.Item("vUnCom").ToString.Trim
                    Me._ES_PRODUTO.VTot = linha.Item("vProd").ToString.Trim
                    Me._ES_PRODUTO.ADesc = linha.Item("vDesc").ToString.Trim


                    Me._ES_PRODUTO.CST = linha.Item("CST").ToString
                    Me._ES_PRODUTO.CCFOP = linha.Item("CFOP").ToString
                    Me._ES_PRODUTO.AIPI = linha.Item("pIPI").ToString.Trim
                    Me._ES_PRODUTO.AICMS = linha.Item("pICMS").ToString.Trim
                    Me._ES_PRODUTO.VICMS = linha.Item("vICMS").ToString.Trim

                    Me._ES_PRODUTO.CLote = 0
                    Me._ES_PRODUTO.CGra = 0
                    Me._ES_PRODUTO.CFunc = 0

                    Me._ES_PRODUTO.Espe = 0
                    Me._ES_PRODUTO.Larg = dtEstoqueProduto.Rows(0)("Fiscal").ToString.Trim
                    Me._ES_PRODUTO.Comp = dtEstoqueProduto.Rows(0)("Fisico").ToString.Trim

                    Me._ES_PRODUTO.Retirado = linha.Item("QCom").ToString.Trim

                    Me._ES_PRODUTO.Saldo = 0

                    Me._ES_PRODUTO.Obs = ""

                    Me._ES_PRODUTO.CSerie = 0
                    Me._ES_PRODUTO.chkEdit = False
                    Me._ES_PRODUTO.Origem1 = linha.Item("Origem1").ToString

                    Dim StatusItem As String = ""

                    ' Uses the same precedence as the header status, so each item's Status matches
                    ' VENDA.Status for the same operation.
                    If Not CBool(dtCFOP.Rows(0)("Transf")) AndAlso Not CBool(dtCFOP.Rows(0)("Devol")) AndAlso Not CBool(dtCFOP.Rows(0)("Diverso")) Then
                        StatusItem = "NORMAL"
                    End If

                    If CBool(dtCFOP.Rows(0)("Transf")) Then
                        StatusItem = "NF_TRANSF"
                    End If

                    If CBool(dtCFOP.Rows(0)("Devol")) Then
                        StatusItem = "NF_DEVOL"
                    End If

                    If CBool(dtCFOP.Rows(0)("Diverso")) Then
                        StatusItem = "NF_DIV"
                    End If

                    Me._ES_PRODUTO.Status = StatusItem
                    Me._ES_PRODUTO.Origem = ""

                    Me._ES_PRODUTO.VunAv = dtEstoqueProduto.Rows(0)("VVista").ToString.Trim
                    Me._ES_PRODUTO.VunAp = dtEstoqueProduto.Rows(0)("Venda").ToString.Trim

                    Me._ES_PRODUTO.Desab = False

                    Me._ES_PRODUTO.BCICMS = linha.Item("vBC").ToString.Trim
                    ' pRedBC is the percent reduction of the ICMS base, so the stored base percent
                    ' is its complement; for example pRedBC 30 gives PBCICMS 70.
                    Me._ES_PRODUTO.PBCICMS = 100 - linha.Item("pRedBC").ToString.Trim
                    Me._ES_PRODUTO.VIPI = linha.Item("vIPI").ToString.Trim
                    Me._ES_PRODUTO.BCIPI = linha.Item("vBCIPI").ToString.Trim

                    Me._ES_PRODUTO.BCICMSST = linha.Item("vBCST").ToString.Trim
                    Me._ES_PRODUTO.AICMSST = linha.Item("pICMSST").ToString.Trim
                    Me._ES_PRODUTO.VICMSST = linha.Item("vICMSST").ToString.Trim

                    Me._ES_PRODUTO.VOUTRO = linha.Item("vOutro").ToString.Trim
                    Me._ES_PRODUTO.VFRETE = linha.Item("vFrete").ToString.Trim
                    Me._ES_PRODUTO.VSEGURO = linha.Item("vSeg").ToString.Trim

                    Me._ES_PRODUTO.MI = linha.Item("MI").ToString.Trim

                    Me._ES_PRODUTO.QTRIB = linha.Item("Qtrib").ToString.Trim
                    Me._ES_PRODUTO.VUNTRIB = linha.Item("VUnTrib").ToString.Trim

                    Me._ES_PRODUTO.CSTPIS = linha.Item("CSTPis").ToString
                    Me._ES_PRODUTO.CSTCOFINS = linha.Item("CSTCOFINS").ToString
                    Me._ES_PRODUTO.PRBCICMS = linha.Item("pRedBC").ToString.Trim

                    ' Each product gets its own ES_PRODUTO instance, so the list holds separate
                    ' objects even though the field is reused.
                    Me._ES_PRODUTOs.Add(Me._ES_PRODUTO)

                    dtEstoqueProduto = Nothing
                    GC.Collect()
                Else
                    Exit For
                End If
proximoItem:
            Next

            ' Outputs are published before the working fields are cleared; DetalhesDaVenda keeps
            ' the VENDA object after _VENDA is set to Nothing.
            Me.DetalhesDaVenda = Me._VENDA
            Me.ProdutosDaVenda = Me._ES_PRODUTOs

            'Para Economizar memoria limpar todas variaveis dessa operação
            'e chamar o coletor de lixo do .NET

            Me.dtLocalPessoa = Nothing
            Me.dtPessoa = Nothing
            Me._Pessoa = Nothing
            Me._Cliente = Nothing
            Me._Funcionario = Nothing
            Me._Fornecedor = Nothing
            Me._VENDA = Nothing
            ObterRelacaoClientesBo = Nothing
            ObterLocalPessoa = Nothing
            ObterRelacaoLocalPessoa = Nothing
            ObterOperacoesInternas = Nothing

        Catch ex As Exception

            ' Any failure is rethrown as a plain Exception carrying only the original message, so
            ' callers cannot catch specific exception types from here.
            Throw New Exception(ex.Message)

        Finally
            GC.Collect()
        End Try

        Return RetornoVenda

    End Function
    ''' <summary>
    ''' The node name is GetType(NFe).Name, which is "NFe", so the returned text is that element
    ''' read from the given file by FuncoesXml.
    ''' </summary>
    Public Function CarregarStringDeXMLNFe(arquivoXml As String) As String

        Dim retorno As String

        retorno = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.NFe).Name, arquivoXml)

        Return retorno
    End Function

    ''' <summary>
    ''' Returns the IBGE city code (CCid trimmed) for a UF and city name, or an empty string when
    ''' the lookup finds nothing or fails. Blank UF or city leaves through Exit Function, which
    ''' skips Return retorno and so yields Nothing. Error messages appear only when ocultarMensagem
    ''' is False.
    ''' </summary>
    Private Function CarregaDadosIBGE(strUF As String, strCidade As String, Optional ocultarMensagem As Boolean = True) As String

        Dim retorno As String = ""
        Dim cCid As CLI_IBGE

        Try

            If strUF.Trim = "" OrElse strCidade.Trim = "" Then
                Exit Function
            End If

            Try
                ' A new lookup object is created on each call and kept in the field until the next
                ' call.
                Me.ObterDadosCidadesIBGE = New ObterCodigoIBGEBo
                cCid = Me.ObterDadosCidadesIBGE.ObterCodigoIBGE(strUF.Trim, strCidade.Trim, "")

                If Not cCid Is Nothing Then
                    retorno = cCid.CCid.Trim
                End If

            Catch ex As ObterCodigoIBGEExceprions

                If ocultarMensagem = False Then
                    frmModalGlobal = New MetroMessageBox("Erro Dados IBGE", "Problemas em Carregar Dados do IBGE", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            End Try


        Catch ex As Exception
            If ocultarMensagem = False Then
                frmModalGlobal = New MetroMessageBox("Erro Dados IBGE", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try

        Return retorno
    End Function


End Class
