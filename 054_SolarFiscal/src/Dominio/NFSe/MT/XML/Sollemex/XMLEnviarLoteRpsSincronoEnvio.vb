' Builds the synchronous batch-submission XML for one service invoice. The constructor creates an
' empty LoteRps and an empty CLI_IBGE; CarregarXMLGerarNfseEnvio then reads the emitter, the NFSe
' settings and the sale, service and customer DataTables, fills the batch header and one Rps
' (values, ISS, provider, taker, address, contact, tax regime) and appends it to LoteRps.ListaRps.
' While filling the taker address it calls DadosIBGE, which overwrites the shared DadosIBGE_ field
' that the builder reads right after. Only LoteRps is public, so it alone is serialized.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Runtime.CompilerServices
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports Solar.Fiscal.Dominio.Util
Imports Cadastro.BLL

Namespace Dominio.NFSe.MT.XML.Sollemex
    <XmlRoot("EnviarLoteRpsSincronoEnvio", Namespace:="http://www.abrasf.org.br/nfse.xsd")> _
    Public Class XMLEnviarLoteRpsSincronoEnvio
        Inherits AbstractXML(Of XMLEnviarLoteRpsSincronoEnvio)

        ''' <summary>
        ''' DadosIBGE_ starts as an empty CLI_IBGE rather than Nothing, and LoteRps arrives with its
        ''' CpfCnpj and ListaRps already built.
        ''' </summary>
        Sub New()
            DadosIBGE_ = New CLI_IBGE
            Me.LoteRps = New LoteRps
        End Sub
        Private _LoteRps As LoteRps

        <XmlElement("LoteRps")> _
        Public Property LoteRps() As LoteRps
            Get
                Return _LoteRps
            End Get
            Set(value As LoteRps)
                _LoteRps = value
            End Set
        End Property

        ''' <summary>
        ''' Private fields are ignored by XmlSerializer, so this lookup state never reaches the XML;
        ''' DadosIBGE_ holds the result of the latest DadosIBGE call.
        ''' </summary>
        Private DadosIBGE_ As Key.Entidades.CLI_IBGE
        Private ObterDadosCidadesIBGE As ObterCodigoIBGEBo
        ''' <summary>
        ''' Looks up the IBGE data by trimmed UF and city name, with an empty third argument, using
        ''' a new BO on each call. Any failure, including a Nothing uf or cidade reaching Trim, is
        ''' rethrown as a new Exception with the original message appended.
        ''' </summary>
        Public Sub DadosIBGE(uf As String, cidade As String)
            Try
                ObterDadosCidadesIBGE = New Cadastro.BLL.ObterCodigoIBGEBo
                DadosIBGE_ = ObterDadosCidadesIBGE.ObterCodigoIBGE(uf.Trim, cidade.Trim, "")
            Catch ex As Exception
                Throw New Exception("Não conseguimos obter o código do Ibge para o cadastro" & vbCrLf + ex.Message)
            End Try
        End Sub
        ''' <summary>
        ''' Fills LoteRps for a single RPS. venda and dtPessoa need at least one row because row 0
        ''' is read without a check; servicos may be empty, which gives zero amounts and a
        ''' description made only of the observation text.
        ''' </summary>
        Public Sub CarregarXMLGerarNfseEnvio(emitente As Key_Empresa, kEY_NFSe As KEY_NFSe, venda As DataTable, servicos As DataTable, ambiente As Enums.TipoAmbienteNFSe, iSSRetido As Boolean, dtPessoa As DataTable, Optional nNumeroLote As String = "", Optional dtLocalCliente As DataTable = Nothing, Optional UsarEnderecoCobranca As Boolean = False)
            Dim _CPFEmitente As Boolean = False

            ' An 11-character CGC is treated as a CPF; any other length, including empty or
            ' Nothing, goes to the CNPJ branches. Example: a 14-digit CGC is written to Cnpj.
            If emitente.CGC IsNot Nothing AndAlso emitente.CGC <> "" AndAlso emitente.CGC.Length = 11 Then
                _CPFEmitente = True
            End If

            Dim _NumeroLote As String = ""

            ' A non-blank nNumeroLote wins, trimmed: " 45 " becomes "45". Otherwise the number
            ' comes from the sale's Doc column through PegaNUmerodeumaString and CInt, so that
            ' result must convert to an Integer. The same value is reused as the RPS number.
            If nNumeroLote.Trim <> "" Then
                _NumeroLote = nNumeroLote.Trim
            Else
                _NumeroLote = CInt(PegaNUmerodeumaString(venda.Rows(0)("Doc").ToString))
            End If

            Me.LoteRps.id = "ID0001" 'Lote RPS - Identificação do lote de RPS a ser enviado
            Me.LoteRps.Versao = "2.01"
            Me.LoteRps.NumeroLote = _NumeroLote 'Número de Lote  - Número do Lote de RPS a ser enviado (área de uso da Prefeitura)
            If Not _CPFEmitente Then
                Me.LoteRps.CpfCnpj.Cnpj = emitente.CGC 'CPF ou CNPJ  - CPF ou CNPJ do Prestador
            Else
                Me.LoteRps.CpfCnpj.Cpf = emitente.CGC 'CPF ou CNPJ  - CPF ou CNPJ do Prestador
            End If
            Me.LoteRps.InscricaoMunicipal = emitente.IM 'Inscrição Municipal do Prestador
            Me.LoteRps.QuantidadeRps = "1" 'Quantidade de RPS  - Quantidade de RPS incluídos no Lote


            ' The Rps is added to ListaRps only at the end, so an exception midway leaves the
            ' header above filled but the list unchanged.
            Dim rpX As New Rps

            'identificação do declaração de prestação de serviço!
            rpX.InfDeclaracaoPrestacaoServico.Id = "ID01" ' Identificação da declaração de prestação de serviço:  - ID da Declaração de Prestação de Serviço (identificador da assinatura digital



            'Dados básicos do RPS (Recibo Provisório de Serviços) Substituição Nota!
            rpX.InfDeclaracaoPrestacaoServico.Rps.Id = "NFSe1" & kEY_NFSe.Serie & Helpers.GetIntString(venda.Rows(0)("Doc").ToString) ' Identificação do RPS:  - Identificador único do RPS, deve ser atribuído pelo contribuinte
            rpX.InfDeclaracaoPrestacaoServico.Rps.IdentificacaoRps.Numero = _NumeroLote 'Número do RPS  - Número de série do RPS 
            rpX.InfDeclaracaoPrestacaoServico.Rps.IdentificacaoRps.Serie = kEY_NFSe.Serie.ToString 'Série do RPS  - Série do RPS onde é gerado o documento
            rpX.InfDeclaracaoPrestacaoServico.Rps.IdentificacaoRps.Tipo = "1" 'Tipo do RPS:  - 1 – RPS             -  Tipo fixo
            rpX.InfDeclaracaoPrestacaoServico.Rps.DataEmissao = Helpers.FormataDataAgili(venda.Rows(0)("DEmis").ToString)
            rpX.InfDeclaracaoPrestacaoServico.Rps.Status = "1" 'Status do RPS:  - Apenas um status:  - 1 – A emitir

            'Dados de competencia
            rpX.InfDeclaracaoPrestacaoServico.Competencia = Helpers.FormataDataAgili(venda.Rows(0)("DEmis").ToString)

            ' Totals the service lines: VTot values and ADesc discounts are summed separately, and
            ' each NProd is wrapped in parentheses to start the description.
            Dim nValorDescLinha As Double = 0
            Dim nValorProd As Double = 0
            Dim _Disciminacao As String = ""
            For Each Linha As DataRow In servicos.Rows
                nValorProd += isNumero(Linha("VTot").ToString)
                nValorDescLinha += isNumero(Linha("ADesc").ToString)
                _Disciminacao += "(" & Linha("NProd").ToString & ")   "
            Next
            ' Adding the discounts back gives the gross value, and the discount total is sent
            ' separately. Example: VTot 90 and 50 with ADesc 10 and 0 give ValorServicos 150 and
            ' DescontoIncondicionado 10.
            nValorProd = nValorProd + nValorDescLinha

            ' These constructors must already create Valores, IdentificacaoTomador with its
            ' CpfCnpj, and Endereco, because those are written below without being created here.
            rpX.InfDeclaracaoPrestacaoServico.Servico = New Servico
            rpX.InfDeclaracaoPrestacaoServico.Prestador = New Prestador
            rpX.InfDeclaracaoPrestacaoServico.Tomador = New Tomador

            rpX.InfDeclaracaoPrestacaoServico.Servico.Valores.ValorServicos = Helpers.ToTsValor(nValorProd.ToString) 'Valor dos Serviços  - Valor total dos serviço
            rpX.InfDeclaracaoPrestacaoServico.Servico.Valores.ValorDeducoes = Helpers.ToTsValor(kEY_NFSe.ValorDeducoes.ToString)
            rpX.InfDeclaracaoPrestacaoServico.Servico.Valores.ValorPis = Helpers.ToTsValor(kEY_NFSe.ValorPis.ToString)
            rpX.InfDeclaracaoPrestacaoServico.Servico.Valores.ValorCofins = Helpers.ToTsValor(kEY_NFSe.ValorCofins.ToString)
            rpX.InfDeclaracaoPrestacaoServico.Servico.Valores.ValorInss = Helpers.ToTsValor(kEY_NFSe.ValorInss.ToString)
            rpX.InfDeclaracaoPrestacaoServico.Servico.Valores.ValorIr = Helpers.ToTsValor(kEY_NFSe.ValorIr.ToString)
            rpX.InfDeclaracaoPrestacaoServico.Servico.Valores.ValorCsll = Helpers.ToTsValor(kEY_NFSe.ValorCsll.ToString)
            rpX.InfDeclaracaoPrestacaoServico.Servico.Valores.OutrasRetencoes = "0.00"
            rpX.InfDeclaracaoPrestacaoServico.Servico.Valores.DescontoIncondicionado = Helpers.ToTsValor(nValorDescLinha.ToString)
            rpX.InfDeclaracaoPrestacaoServico.Servico.Valores.DescontoCondicionado = "0.00"

            ' Not withheld: IssRetido is 2, with rate and ISS value set to 0.00. Withheld:
            ' IssRetido is 1, the rate comes from AliquotaISSQN and ResponsavelRetencao is 1.
            If (iSSRetido = False) = True Then
                rpX.InfDeclaracaoPrestacaoServico.Servico.IssRetido = "2"
                rpX.InfDeclaracaoPrestacaoServico.Servico.Valores.Aliquota = "0.00"
                rpX.InfDeclaracaoPrestacaoServico.Servico.Valores.ValorIss = "0.00"
            Else
                rpX.InfDeclaracaoPrestacaoServico.Servico.IssRetido = "1"
                rpX.InfDeclaracaoPrestacaoServico.Servico.Valores.Aliquota = Helpers.ToTsValor(kEY_NFSe.AliquotaISSQN)
                rpX.InfDeclaracaoPrestacaoServico.Servico.ResponsavelRetencao = "1"
            End If

            rpX.InfDeclaracaoPrestacaoServico.Servico.ItemListaServico = ZeroFill(kEY_NFSe.ItemLei116, 4)
            rpX.InfDeclaracaoPrestacaoServico.Servico.CodigoCnae = kEY_NFSe.CCnae
            rpX.InfDeclaracaoPrestacaoServico.Servico.CodigoTributacaoMunicipio = ZeroFill(kEY_NFSe.ItemLei116, 4)

            ' The cleaned Obs text follows the product list, with a COMPLEMENTO prefix when it is
            ' not blank. At exactly 300 characters it is cut into three 100-character pieces, each
            ' trimmed and joined by two spaces; any other length is appended whole. An empty Obs
            ' adds nothing, and the final Trim removes the trailing spaces of the last product
            ' entry.
            Dim _Discriminaco As String = PreparaStringNFe(venda.Rows(0)("Obs").ToString.Trim, True)
            If Len(_Discriminaco) <> 300 Then
                _Disciminacao += IIf(_Discriminaco.Trim <> "", " COMPLEMENTO: ", "") + _Discriminaco
            Else 'criar para ter mais linhas
                _Disciminacao += IIf(_Discriminaco.Trim <> "", " COMPLEMENTO: ", "") + _Discriminaco.Substring(0, 100).Trim + "  " + _
                    _Discriminaco.Substring(100, 100).Trim + "  " + _
                    _Discriminaco.Substring(200, 100).Trim
            End If
            rpX.InfDeclaracaoPrestacaoServico.Servico.Discriminacao = _Disciminacao.Trim

            ' Outside production the emitter's CCid is sent; in production a fixed code is used.
            ' MunicipioIncidencia below follows the same rule.
            If ambiente <> Enums.TipoAmbienteNFSe.Producao Then
                rpX.InfDeclaracaoPrestacaoServico.Servico.CodigoMunicipio = emitente.CCid.ToString 'hl
            Else
                rpX.InfDeclaracaoPrestacaoServico.Servico.CodigoMunicipio = "5107602"
            End If
            rpX.InfDeclaracaoPrestacaoServico.Servico.ExigibilidadeISS = kEY_NFSe.ExigibilidadeISSQN

            'Caso o código do serviço possua alíquota específica por município de incidência do ISSQN *
            'Código do município incidente do ISSQN  - Código numérico de acordo com o IBGE
            If ambiente <> Enums.TipoAmbienteNFSe.Producao Then
                rpX.InfDeclaracaoPrestacaoServico.Servico.MunicipioIncidencia = emitente.CCid
            Else
                rpX.InfDeclaracaoPrestacaoServico.Servico.MunicipioIncidencia = 5107602
            End If

            ' The provider uses the same _CPFEmitente decision as the batch header, so both carry
            ' the CGC in the same field.
            If Not _CPFEmitente Then
                rpX.InfDeclaracaoPrestacaoServico.Prestador.CpfCnpj.Cnpj = emitente.CGC ' CNPJ  - CNPJ do Prestador
            Else
                rpX.InfDeclaracaoPrestacaoServico.Prestador.CpfCnpj.Cpf = emitente.CGC ' CPF  - CPF do Prestador
            End If
            rpX.InfDeclaracaoPrestacaoServico.Prestador.InscricaoMunicipal = emitente.IM 'IM  - Inscrição Municipal do Prestador

            ' The taker is written as a CPF only when the cleaned CPF column has 11 characters;
            ' otherwise the cleaned CGC column goes to Cnpj, even when it is empty.
            If PreparaStringNFe(dtPessoa.Rows(0)("CPF").ToString, True).ToString.Length = 11 Then
                rpX.InfDeclaracaoPrestacaoServico.Tomador.IdentificacaoTomador.CpfCnpj.Cpf = PreparaStringNFe(dtPessoa.Rows(0)("CPF").ToString, True)
            Else
                rpX.InfDeclaracaoPrestacaoServico.Tomador.IdentificacaoTomador.CpfCnpj.Cnpj = PreparaStringNFe(dtPessoa.Rows(0)("CGC").ToString, True)
            End If
            rpX.InfDeclaracaoPrestacaoServico.Tomador.RazaoSocial = PreparaStringNFe(dtPessoa.Rows(0)("NCliFor").ToString, True) 'Razão Social ou Nome do Tomador


            ' Address source, in order: the service location row in dtLocalCliente, then the
            ' billing columns when UsarEnderecoCobranca is True, then the customer's main address.
            ' Numero is "SN" in all three branches.
            If dtLocalCliente IsNot Nothing AndAlso dtLocalCliente.Rows.Count > 0 Then
                'gravar o local para onde foi mandando o serviço
                rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Logradouro = PreparaStringNFe(dtLocalCliente.Rows(0)("CLI_LOCAL.End").ToString, True).ToStringOrNull
                rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Numero = "SN".ToStringOrNull
                rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Bairro = PreparaStringNFe(dtLocalCliente.Rows(0)("CLI_LOCAL.Bair").ToString, True).ToStringOrNull

                ' DadosIBGE runs before DadosIBGE_.CCid is read, and it runs in production too, so
                ' a failed lookup throws even though production sends a fixed code.
                Call DadosIBGE(dtLocalCliente.Rows(0)("CLI_LOCAL.UF").ToString, dtLocalCliente.Rows(0)("CLI_LOCAL.Cid").ToString)
                If ambiente <> Enums.TipoAmbienteNFSe.Producao Then
                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.CodigoMunicipio = DadosIBGE_.CCid
                Else
                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.CodigoMunicipio = "5107602"
                End If

                rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Uf = dtLocalCliente.Rows(0)("CLI_LOCAL.UF").ToString
                rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.CodigoPais = 1058  '1058 Brasil
                rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Cep = PreparaStringNFe(dtLocalCliente.Rows(0)("CLI_LOCAL.CEP").ToString, True).ToStringOrNull
            Else
                If UsarEnderecoCobranca = True Then

                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Logradouro = PreparaStringNFe(dtPessoa.Rows(0)("EndCob").ToString, True).ToStringOrNull
                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Numero = "SN".ToStringOrNull
                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Bairro = PreparaStringNFe(dtPessoa.Rows(0)("BairCob").ToString, True).ToStringOrNull

                    Call DadosIBGE(dtPessoa.Rows(0)("UFCob").ToString, dtPessoa.Rows(0)("CidCob").ToString)
                    If ambiente <> Enums.TipoAmbienteNFSe.Producao Then
                        rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.CodigoMunicipio = DadosIBGE_.CCid
                    Else
                        rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.CodigoMunicipio = "5107602"
                    End If
                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Uf = dtPessoa.Rows(0)("UFCob").ToString
                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.CodigoPais = 1058  '1058 Brasil
                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Cep = PreparaStringNFe(dtPessoa.Rows(0)("CEPCob").ToString, True).ToStringOrNull
                Else
                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Logradouro = PreparaStringNFe(dtPessoa.Rows(0)("End").ToString, True).ToStringOrNull
                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Numero = "SN".ToStringOrNull
                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Bairro = PreparaStringNFe(dtPessoa.Rows(0)("Bair").ToString, True).ToStringOrNull

                    ' This branch makes no IBGE lookup: outside production it uses the customer's
                    ' NCid column, and in production a fixed code that differs from the one in the
                    ' other two branches.
                    If ambiente <> Enums.TipoAmbienteNFSe.Producao Then
                        rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.CodigoMunicipio = PreparaStringNFe(dtPessoa.Rows(0)("NCid").ToString, True)
                    Else
                        rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.CodigoMunicipio = "5103403"
                    End If
                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Uf = dtPessoa.Rows(0)("UF").ToString
                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.CodigoPais = 1058  '1058 Brasil
                    rpX.InfDeclaracaoPrestacaoServico.Tomador.Endereco.Cep = PreparaStringNFe(dtPessoa.Rows(0)("CEP").ToString, True).ToStringOrNull
                End If
            End If

            ' A Contato is created when either the cleaned phone or the cleaned email is not
            ' Nothing after ToStringOrNull; only Telefone is filled in it.
            If Not ((PreparaStringNFe(dtPessoa.Rows(0)("Fone1").ToString, True, True).ToStringOrNull Is Nothing) AndAlso (PreparaStringNFe(dtPessoa.Rows(0)("Email").ToString, True, True).ToStringOrNull Is Nothing)) Then
                rpX.InfDeclaracaoPrestacaoServico.Tomador.Contato = New Contato With {
                    .Telefone = PreparaStringNFe(dtPessoa.Rows(0)("Fone1").ToString, True).ToStringOrNull
                }
            End If


            rpX.InfDeclaracaoPrestacaoServico.RegimeEspecialTributacao = kEY_NFSe.RegimeEspecialTributacao

            rpX.InfDeclaracaoPrestacaoServico.RegimeEspecialTributacao = kEY_NFSe.RegimeEspecialTributacao

            ' PrefixoNFe 1 or 2 gives OptanteSimplesNacional 1, any other number gives 2; a
            ' PrefixoNFe that CInt cannot convert throws.
            If CInt(emitente.PrefixoNFe) = 1 OrElse CInt(emitente.PrefixoNFe) = 2 Then
                rpX.InfDeclaracaoPrestacaoServico.OptanteSimplesNacional = "1" '1 – Sim In 2 – Não
            Else
                rpX.InfDeclaracaoPrestacaoServico.OptanteSimplesNacional = "2" ' 2 – Não
            End If
            rpX.InfDeclaracaoPrestacaoServico.IncentivoFiscal = kEY_NFSe.BeneficioProcesso

            ' Each call adds one more Rps to ListaRps and overwrites the header fields set above.
            Me.LoteRps.ListaRps.Rps.Add(rpX)
        End Sub
    End Class
End Namespace
