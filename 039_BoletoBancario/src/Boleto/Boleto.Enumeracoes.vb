' Holds the fixed vocabularies the boleto code passes around: file and print layouts, payer and
' document kinds, collection instructions, and the occurrence codes for outgoing request files and
' incoming return files. Every enum is nested in Enumeradores, so callers reach them as
' Enumeradores.Name. Most members take implicit values counted from zero in declaration order, so
' the order matters whenever a value is cast to Integer or stored. A few enums pin explicit
' numbers or character codes instead. The import supplies DescriptionAttribute, which appears on
' two members of CategoriaLancamento.
Imports System.ComponentModel

Namespace Boleto
''' <summary>
''' Enumeradores has no fields or methods and serves only as an outer scope, so values read as
''' Enumeradores.TipoArquivo.Cnab400 and the like; an instance can be created but carries nothing.
''' </summary>
Public Class Enumeradores
    ''' <summary>
    ''' Implicit values give Modulo11 = 0, Modulo10PIS = 1 and Modulo10 = 2. The enum holds no
    ''' arithmetic of its own, so a caller must switch on the member to pick the digit routine.
    ''' </summary>
    Enum CalcDigFormula
        Modulo11
        Modulo10PIS
        Modulo10
    End Enum

    ''' <summary>
    ''' Explicit values make CInt(TipoArquivo.Cnab400) return 400 and Cnab240 return 240, while
    ''' Outro is 9. A cast from an arbitrary integer such as 300 still succeeds and yields an
    ''' unnamed value, so check input with [Enum].IsDefined.
    ''' </summary>
    Enum TipoArquivo
        Cnab240 = 240
        Cnab400 = 400
        Outro = 9
    End Enum

    ''' <summary>
    ''' Unlike TipoArquivo, these members use implicit values: CNAB240 is 0, CNAB400 is 1 and DBT627
    ''' is 2. Converting between the two enums must go by member name, never by integer.
    ''' </summary>
    Enum LayoutRemessa
        CNAB240
        CNAB400
        DBT627
    End Enum

    ''' <summary>
    ''' LayoutImpressao and LayoutBoleto overlap but differ in order. Here Entrega = 2 and Fatura =
    ''' 3, while in LayoutBoleto Fatura = 2 and PadraoEntrega = 3, so a direct integer cast from
    ''' this enum to LayoutBoleto turns Entrega into Fatura.
    ''' </summary>
    Enum LayoutImpressao
        Normal
        Carne
        Entrega
        Fatura
    End Enum

    Enum LayoutBoleto
        Padrao
        Carne
        Fatura
        PadraoEntrega
    End Enum

    ''' <summary>
    ''' Fisica is 0 here, but PessoaCedente puts Juridica first, so Pessoa.Fisica and
    ''' PessoaCedente.Juridica share the value 0. Map by name when moving a payer type to a
    ''' beneficiary type, and note that Outras (2) has no counterpart in PessoaCedente.
    ''' </summary>
    Enum Pessoa
        Fisica
        Juridica
        Outras
    End Enum

    Enum PessoaCedente
        Juridica
        Fisica
    End Enum

    ''' <summary>
    ''' Imprimir and AceiteTitulo both make the affirmative member 0 and the negative member 1,
    ''' which is the reverse of Boolean conversion. CBool(Imprimir.Sim) is therefore False, so
    ''' compare against the members and not against True.
    ''' </summary>
    Enum Imprimir
        Sim
        Nao
    End Enum

    Enum AceiteTitulo
        Sim
        Nao
    End Enum

    ''' <summary>
    ''' Asc returns the character code, so Isento is 83 and NaoIsento is 78. ChrW(CInt(value)) gives
    ''' back "S" or "N" directly, which lets the member be written as a one-letter field without a
    ''' lookup table.
    ''' </summary>
    Enum IsencaoCpmf
        Isento = Asc("S")
        NaoIsento = Asc("N")
    End Enum

    Enum TipoComplementoLancamento
        SemInformacaoComplementoLancamento
        IdentificacaoOrigemLancamento
    End Enum

    ''' <summary>
    ''' Values are grouped by hundreds: every debit member lies in 101 to 122 and every credit
    ''' member in 201 to 219. As a result, value \ 100 returns 1 for a debit and 2 for a credit; for
    ''' example, CreditoLiquidoDeCobranca = 202 gives 2. No member has 116, so CType(116,
    ''' CategoriaLancamento) yields an unnamed value.
    ''' </summary>
    Enum CategoriaLancamento
        ''' <summary>
        ''' Only this member and DebitoTarifas carry a DescriptionAttribute. Reading the attribute
        ''' through reflection returns "Cheques" or "Tarifas" for them and finds nothing on any
        ''' other member, so display code needs a fallback such as the member name.
        ''' </summary>
        <Description("Cheques")> DebitoCheques = 101
        DebitoEncargos = 102
        DebitoEstornos = 103
        DebitoLancamentoAvisado = 104
        <Description("Tarifas")> DebitoTarifas = 105
        DebitoAplicacao = 106
        DebitoEmprestimoOuFinanciamento = 107
        DebitoCambio = 108
        DebitoCpmf = 109
        DebitoIof = 110
        DebitoImpostoRenda = 111
        DebitoPagamentoFornecedores = 112
        DebitoPagamentosSalario = 113
        DebitoSaqueEletronico = 114
        DebitoAcoes = 115
        DebitoTransferenciaEntreContas = 117
        DebitoDevolucaoCompensacao = 118
        DebitoDevolucaoChequeDepositado = 119
        DebitoTransferenciaInterbancariaDocTed = 120
        DebitoAntecipacaoAFornecedores = 121
        DebitoOcAerops = 122
        CreditoDepositos = 201
        CreditoLiquidoDeCobranca = 202
        CreditoDevolucaoDeCheques = 203
        CreditoEstornos = 204
        CreditoLancamentoAvisado = 205
        CreditoResgateDeAplicacao = 206
        CreditoEmprestimoOuFinanciamento = 207
        CreditoCambio = 208
        CreditoTransferenciaInterbancariaDocTed = 209
        CreditoAcoes = 210
        CreditoDividendos = 211
        CreditoSeguro = 212
        CreditoTransferenciaEntreContas = 213
        CreditoDepositosEspeciais = 214
        CreditoDevolucaoDaCompensacao = 215
        CreditoOct = 216
        CreditoPagamentosFornecedores = 217
        CreditoPagamentosDiversos = 218
        CreditoPagamentosSalarios = 219
    End Enum

    ''' <summary>
    ''' TipoDocumento and CarteiraEnvio each have two members with implicit values 0 and 1, so
    ''' Tradicional and Banco are what an unassigned field of these types holds.
    ''' </summary>
    Enum TipoDocumento
        Tradicional
        Escritural
    End Enum

    Enum CarteiraEnvio
        Banco
        Cedente
    End Enum

    ''' <summary>
    ''' CaracTitulo and ResponEmissao also count from 0, so Simples and CliEmite double as the
    ''' defaults of unassigned fields.
    ''' </summary>
    Enum CaracTitulo
        Simples
        Caucionada
        Descontada
        Vendor
        Vinculada
    End Enum

    Enum ResponEmissao
        CliEmite
        BancoEmite
        BancoNaoReemite
        BancoReemite
    End Enum

    ''' <summary>
    ''' Values run from Cheque = 0 in declaration order; for example, Outros is 23 and NotaFiscal is
    ''' 24. Inserting a member anywhere but the end renumbers every member after it and changes the
    ''' meaning of any integer already stored. The trailing comments on the last three members don't
    ''' affect their values.
    ''' </summary>
    Enum EnumEspecieDocumento
        Cheque
        DuplicataMercantil
        DuplicataMercantilIndicacao
        DuplicataServico
        DuplicataServicoIndicacao
        DuplicataRural
        DuplicataPrestacao
        LetraCambio
        NotaCreditoComercial
        NotaCreditoExportacao
        NotaCreditoIndustrial
        NotaCreditoRural
        NotaPromissoria
        NotaPromissoriaRural
        TriplicataMercantil
        TriplicataServico
        NotaSeguro
        Recibo
        Fatura
        NotaDebito
        ApoliceSeguro
        MensalidadeEscolar
        ParcelaConsorcio
        Outros
        NotaFiscal
        DocumentoDivida
        LetraCambio353
        LetraCambio008
        NotaPromissoariaDireta
        Contrato
        Cosseguros
        EncargosCondominais
        ContaPrestacaoServicos
        Diversos
        CobrancaSeriada
        NotaDeSeguro
        CedulaProdutoRural
        Warrant
        DAU 'Imposto
        DAE 'Imposto
        DAM 'Imposto
    End Enum

    Enum TipoDiasIntrucao
        Corridos
        Uteis
    End Enum

    ''' <summary>
    ''' Members whose names contain N or V carry no day count or percentage, since an enum member is
    ''' only an integer, so that number has to travel in a separate field. Values follow declaration
    ''' order from Protestar = 0, so new instructions belong at the end.
    ''' </summary>
    Enum EnumTipoInstrucao
        Protestar
        NaoProtestar
        NaoReceberAposOVencimento
        ProtestarAposNDiasCorridos
        ProtestarAposNDiasUteis
        NaoReceberAposNDiasCorridos 'NaoReceberAposNDiasCorridos NN = Número de dias corridos para aceitar recebimento após vencimento
        NaoReceberAposNDiasUteis
        DevolverAposNDias 'NN = Número de dias corridos para devolução 
        DevolverApos90Dias
        MultaVencimento
        JurosdeMora
        DescontoPorDia
        CobrarJurosApos7DiasVencimento
        ''' <summary>
        ''' SemInstrucoes (13) and NaoHaInstrucoes (16) are separate values, so a test for "no
        ''' instruction" has to accept both.
        ''' </summary>
        SemInstrucoes
        ImportanciaPorDiaDeAtrasoAPartirDeDDMMAA
        NoVencimentoPagavelEmQualquerAgencia
        NaoHaInstrucoes
        BaixarAposQuinzeDiasDoVencto
        BaixarAposTrintaDiasDoVencto
        NaoBaixar
        NaoCobrarJurosDeMora
        MultaPercentualVencimento
        MultaPorDiaVencimento
        MultaPorDiaCorrido
        MultaPorDiaUtil
        JurosSoAposData
        ConcederAbatimento
        AposVencimentoMulta10PorCento
        ConcederDescontoPagoAposVencimento
        NaoReceberAntesDoVencimento
        NaoReceberAntesdoVencimentoOu10DiasApos
        AposVencimentoMulta20PorCentoMaisMora
        AbatimentoDesconto
        TituloSujeitoAProtestoAposVencimento
        AposVencimentoMulta2PorCento
        MultaDeVPorCentoAposNDiasCorridos
        MultaDeVPorCentoAposNDiasUteis
        ProtestarAposNDiasCorridosNGM
        ProtestarAposNDiasUteisNGM
        CobrarEncargosApos5DiaVencimento
        CobrarEncargosApos10DiaVencimento
        CobrarEncargosApos15DiaVencimento
        ProtestoFinsFalimentares
        ProtestarApos3DiasUteis
        ProtestarApos4DiasUteis
        ProtestarApos5DiasUteis
        ConcederDescontoAte
        Devolver
        Baixar
        EntregarAoSacado
        MultaDeVPorCentoSobreValorTitulo
        MultaDeVPorCentoSobreValorTituloMaisEncargos
        MultaDeVPorCentoAposNDiasCorridosValorTituloMaisEncargos
        CobrarJurosMaisVariacaoIDTR50
    End Enum

    ''' <summary>
    ''' Values are explicit and not contiguous: 3 to 7, then 9 and 23. The integer can be written
    ''' out as the instruction code, but 8 and 10 to 22 are undefined, and converting them yields
    ''' unnamed values.
    ''' </summary>
    Enum Instrucao1
        Protestar_caso_não_pago_em_NN_dias_após_vencimento = 9 '1 dígito
        Protestar_no_3º_dia_util_após_vencimento = 3
        Protestar_no_4º_dia_util_após_vencimento = 4
        Protestar_no_5º_dia_util_após_vencimento = 5
        Protestar_no_6º_dia_util_após_vencimento = 6
        Não_protestar = 7
        ''' <summary>
        ''' Shares the value 23 with Instrucao3_BanrriSul.Não_protestar, so either member casts to
        ''' the same integer.
        ''' </summary>
        Não_protestar_BanrriSul = 23
    End Enum

    ''' <summary>
    ''' Identifiers containing letters such as ã and º are valid in Visual Basic, but code that
    ''' refers to them must keep the exact spelling, accents included.
    ''' </summary>
    Enum Instrucao2_BanrriSul
        Protestar_caso_não_pago_em_NN_dias_após_vencimento = 18 '1 dígito
    End Enum

    Enum Instrucao3_BanrriSul
        Não_protestar = 23
    End Enum

    ''' <summary>
    ''' Nenhum is 0, so an unset filter field means neither PDF nor HTML.
    ''' </summary>
    Enum BoletoFCFiltro
        Nenhum
        PDF
        HTML
    End Enum

    ''' <summary>
    ''' The explicit values 68 and 67 replace 0 and 1. An unassigned field of this type holds 0,
    ''' which matches neither member.
    ''' </summary>
    Enum TipoLancamento
        Debito = 68
        Credito = 67
    End Enum

    ''' <summary>
    ''' Nenhum sits at position 4, not 0, so an unassigned TipoCobranca field defaults to
    ''' BancoDoBrasil (0) rather than Nenhum. Test for Nenhum explicitly instead of relying on the
    ''' default.
    ''' </summary>
    Enum TipoCobranca
        BancoDoBrasil
        Bradesco
        CaixaEconomica
        HSBC
        Nenhum
        Sicred
        Sicoobi
    End Enum

    ''' <summary>
    ''' Request members with the Remessa prefix occupy 0 to 37, and return members start at 38 with
    ''' RetornoRegistroConfirmado. Only the prefix tells the two groups apart, and inserting a
    ''' member among the Remessa members shifts every Retorno value as well.
    ''' </summary>
    Enum TipoOcorrencia
        RemessaRegistrar
        RemessaBaixar
        RemessaDebitarEmConta
        RemessaConcederAbatimento
        RemessaCancelarAbatimento
        RemessaConcederDesconto
        RemessaCancelarDesconto
        RemessaAlterarVencimento
        RemessaProtestar
        RemessaSustarProtesto
        RemessaCancelarInstrucaoProtestoBaixa
        RemessaCancelarInstrucaoProtesto
        RemessaDispensarJuros
        RemessaAlterarNomeEnderecoSacado
        RemessaAlterarNumeroControle
        RemessaOutrasOcorrencias
        RemessaAlterarControleParticipante
        RemessaAlterarSeuNumero
        RemessaTransfCessaoCreditoIDProd10
        RemessaTransferenciaCarteira
        RemessaDevTransferenciaCarteira
        RemessaDesagendarDebitoAutomatico
        RemessaAcertarRateioCredito
        RemessaCancelarRateioCredito
        RemessaAlterarUsoEmpresa
        RemessaNaoProtestar
        RemessaProtestoFinsFalimentares
        RemessaBaixaporPagtoDiretoCedente
        RemessaCancelarInstrucao
        RemessaAlterarVencSustarProtesto
        RemessaCedenteDiscordaSacado
        RemessaCedenteSolicitaDispensaJuros
        RemessaOutrasAlteracoes
        RemessaAlterarModalidade
        RemessaAlterarExclusivoCliente
        RemessaNaoCobrarJurosMora
        RemessaCobrarJurosMora
        RemessaAlterarValorTitulo
        RetornoRegistroConfirmado
        RetornoTransferenciaCarteira
        RetornoTransferenciaCarteiraEntrada
        RetornoTransferenciaCarteiraBaixa
        RetornoTransferenciaCedente
        RetornoRegistroRecusado
        RetornoComandoRecusado
        RetornoLiquidado
        RetornoLiquidadoEmCartorio
        RetornoLiquidadoParcialmente
        RetornoLiquidadoSaldoRestante
        RetornoLiquidadoSemRegistro
        RetornoLiquidadoPorConta
        RetornoLiquidadoAposBaixaOuNaoRegistro 'Alteração Bradesco 02032016
        RetornoBaixaRejeitada 'Alteração Bradesco 02032016
        RetornoBaixaSolicitada
        RetornoBaixado
        RetornoBaixaAutomatica
        RetornoBaixadoViaArquivo
        RetornoBaixadoInstAgencia
        RetornoBaixadoPorDevolucao 'Alteração Cooperativa
        RetornoBaixadoFrancoPagamento 'Alteração Cooperativa
        RetornoBaixaPorProtesto
        RetornoBaixaSimples 'Alteração Banco do Brasil
        RetornoBaixaPorTerSidoLiquidado 'Alteração Banco do Brasil
        RetornoBaixaOuLiquidacaoEstornada
        RetornoBaixaTransferenciaParaDesconto 'Alteração BrBrasil 27/02/2012
        RetornoBaixaCreditoCCAtravesSispag 'Alteração BrBrasil 27/02/2012
        RetornoBaixaCreditoCCAtravesSispagSemTituloCorresp 'Alteração BrBrasil 27/02/2012
        RetornoTituloEmSer 'Alteração Caixa Econômica
        RetornoTituloNaoExiste 'Alteração Caixa Econômica 05/07/2011
        RetornoTituloPagoEmCheque 'Alteração Caixa Econômica 05/07/2011
        RetornoTituloPagamentoCancelado 'Alteração Caixa Econômica 05/07/2011
        RetornoTituloJaBaixado 'Alteração Caixa Econômica 05/07/2011
        RetornoTituloSustadoJudicialmente 'Alteração Caixa Econômica 05/07/2011
        RetornoRecebimentoInstrucaoBaixar
        RetornoRecebimentoInstrucaoConcederAbatimento
        RetornoRecebimentoInstrucaoCancelarAbatimento
        RetornoRecebimentoInstrucaoConcederDesconto
        RetornoRecebimentoInstrucaoCancelarDesconto
        RetornoRecebimentoInstrucaoAlterarDados
        RetornoRecebimentoInstrucaoAlterarVencimento
        RetornoRecebimentoInstrucaoProtestar
        RetornoRecebimentoInstrucaoSustarProtesto
        RetornoRecebimentoInstrucaoNaoProtestar
        RetornoRecebimentoInstrucaoAlterarNomeSacado
        RetornoRecebimentoInstrucaoAlterarEnderecoSacado
        RetornoRecebimentoInstrucaoAlterarTipoCobranca
        RetornoRecebimentoInstrucaoAlterarValorTitulo 'Alteração BrBrasil 27/02/2012
        RetornoRecebimentoInstrucaoAlterarJuros 'Alteração BrBrasil 27/02/2012
        RetornoRecebimentoInstrucaoDispensarJuros
        RetornoAbatimentoConcedido
        RetornoAbatimentoCancelado
        RetornoDescontoConcedido
        RetornoDescontoCancelado
        RetornoDadosAlterados
        RetornoVencimentoAlterado
        RetornoAlteracaoDadosNovaEntrada
        RetornoAlteracaoDadosBaixa
        RetornoAlteracaoDadosRejeitados
        RetornoAlteracaoOutrosDadosRejeitada 'Alteração BrBrasil 27/02/2012
        RetornoAlteracaoUsoCedente 'Alteração Cooperativa
        RetornoAlteracaoDataEmissao 'Alteração Cooperativa
        RetornoAlteracaoEspecie 'Alteração Cooperativa
        RetornoAlteracaoSeuNumero 'Alteração Cooperativa
        RetornoProtestado
        RetornoProtestoSustado
        RetornoProtestoOuSustacaoEstornado
        RetornoInstrucaoProtestoRejeitadaSustadaOuPendente
        RetornoInstrucaoRejeitada 'Alteração BrBrasil 27/02/2012
        RetornoInstrucaoCancelada 'Alteração BrBrasil 27/02/2012
        RetornoDebitoEmConta
        RetornoDebitoDiretoAutorizado
        RetornoDebitoDiretoNaoAutorizado
        RetornoNomeSacadoAlterado
        RetornoEnderecoSacadoAlterado
        RetornoEncaminhadoACartorio
        RetornoEntradaEmCartorio 'Alteração Banco do Brasil
        RetornoRetiradoDeCartorio
        RetornoJurosDispensados
        RetornoDespesasProtesto
        RetornoDespesasSustacaoProtesto
        RetornoCustasSustacao
        RetornoCustasProtesto
        RetornoCustasCartorioDistribuidor
        RetornoCustasEdital
        RetornoCustasSustacaoJudicial 'Alteração BrBrasil 27/02/2012
        RetornoCustasIrregularidade 'Alteração BrBrasil 27/02/2012
        RetornoAcertoDepositaria
        RetornoAcertoControleParticipante
        RetornoAcertoDadosRateioCredito
        RetornoEntradaRejeitaCEPIrregular 'Alteração Cooperativa
        RetornoEntradaConfirmadaRateioCredito 'Alteração Cooperativa
        RetornoEntradaRegistradaAguardandoAvaliacao 'Alteração Cooperativa
        RetornoEntradaRejeitadaCarne 'Alteração Cooperativa
        RetornoEntradaBorderoManual 'Alteração Banco do Brasil
        RetornoDesagendamentoDebitoAutomatico
        RetornoEstornoPagamento
        RetornoSustadoJudicial 'Alteração Cooperativa
        RetornoManutencaoTituloVencido 'Alteração Banco do Brasil
        RetornoTipoCobrancaAlterado
        RetornoCancelamentoDadosRateio
        RetornoOutrasOcorrencias
        RetornoOcorrenciasDoSacado
        RetornoCobrancaContratual
        RetornoTarifaExtratoPosicao
        RetornoTarifaDeRelacaoDasLiquidacoes 'Alteração Caixa Econômica 05/07/2011
        RetornoTarifaDeManutencaoDeTitulosVencidos 'Alteração Caixa Econômica 05/07/2011
        RetornoTarifaEmissaoBoletoEnvioDuplicata
        RetornoTarifaInstrucao
        RetornoTarifaOcorrencias
        RetornoTarifaAvisoCobranca
        RetornoTarifaMensalEmissaoBoletoEnvioDuplicata
        RetornoTarifaMensalRefEntradasBancosCorrespCarteira
        RetornoTarifaMensalBaixasCarteira
        RetornoTarifaMensalBaixasBancosCorrespCarteira
        RetornoTarifaMensalLiquidacoesCarteira
        RetornoTarifaMensalLiquidacoesBancosCorrespCarteira
        RetornoTarifaEmissaoAvisoMovimentacaoTitulos
        RetornoDebitoTarifas
        RetornoDebitoCustasAntecipadas
        RetornoDebitoMensalTarifasExtradoPosicao 'Alteração Caixa Econômica 05/07/2011
        RetornoDebitoMensalTarifasOutrasInstrucoes 'Alteração Caixa Econômica 05/07/2011
        RetornoDebitoMensalTarifasManutencaoTitulosVencidos 'Alteração Caixa Econômica 05/07/2011
        RetornoDebitoMensalTarifasOutrasOcorrencias 'Alteração Caixa Econômica 05/07/2011
        RetornoDebitoMensalTarifasProtestos 'Alteração Caixa Econômica 05/07/2011
        RetornoDebitoMensalTarifasSustacaoProtestos 'Alteração Caixa Econômica 05/07/2011
        RetornoDebitoMensalTarifaAvisoMovimentacaoTitulos 'Alteração Caixa Econômica 05/07/2011
        RetornoChequeDevolvido
        RetornoChequeCompensado
        RetornoConfirmacaoEntradaCobrancaSimples
        RetornoAlegacaoDoSacado
        RetornoDespesaCartorio
        RetornoEqualizacaoVendor 'Alteração BrBrasil 29/02/2012
    End Enum

    ''' <summary>
    ''' Values 0 to 3 follow declaration order, then Outros jumps to 9, so 4 to 8 are undefined.
    ''' IsentoOuNaoInformado at 0 is also the value of an unset field.
    ''' </summary>
    Enum TipoInscricao
        IsentoOuNaoInformado
        Cpf
        CgcOuCnpj
        PisOuPasep
        Outros = 9
    End Enum

    ''' <summary>
    ''' These members overlap in meaning with the Retorno members of TipoOcorrencia but are numbered
    ''' differently. RetRegistroConfirmado is 1 here while TipoOcorrencia.RetornoRegistroConfirmado
    ''' is 38, and RetTituloNaoExiste leads at 0, so translate between the two enums by member, not
    ''' by casting.
    ''' </summary>
    Enum EnumCodigoOcorrenciaRetorno
        RetTituloNaoExiste
        RetRegistroConfirmado
        RetRegistroRecusado
        RetComandoRecusado
        RetLiquidado
        RetLiquidadoEmCartorio
        RetLiquidadoParcialmente
        RetLiquidadoSaldoRestante
        RetLiquidadoSemRegistro
        RetLiquidadoPorConta
        RetBaixaSolicitada
        RetBaixado
        RetJaBaixado
        RetBaixaAutomatica
        RetBaixadoPorDevolucao 'Alteração Cooperativa
        RetBaixadoFrancoPagamento 'Alteração Cooperativa
        RetBaixaPorProtesto
        RetRecebimentoInstrucaoBaixar
        RetBaixaOuLiquidacaoEstornada
        RetTituloEmSer 'Alteração Caixa Econômica
        RetRecebimentoInstrucaoConcederAbatimento
        RetAbatimentoConcedido
        RetRecebimentoInstrucaoCancelarAbatimento
        RetAbatimentoCancelado
        RetRecebimentoInstrucaoConcederDesconto
        RetDescontoConcedido
        RetRecebimentoInstrucaoCancelarDesconto
        RetDescontoCancelado
        RetRecebimentoInstrucaoAlterarDados
        RetDadosAlterados
        RetRecebimentoInstrucaoAlterarVencimento
        RetVencimentoAlterado
        RetAlteracaoDadosNovaEntrada
        RetAlteracaoDadosBaixa
        RetRecebimentoInstrucaoProtestar
        RetNaoProtestar
        RetProtestado
        RetRecebimentoInstrucaoSustarProtesto
        RetProtestoSustado
        RetInstrucaoProtestoRejeitadaSustadaOuPendente
        RetDebitoEmConta
        RetRecebimentoInstrucaoAlterarNomeSacado
        RetNomeSacadoAlterado
        RetRecebimentoInstrucaoAlterarEnderecoSacado
        RetEnderecoSacadoAlterado
        RetEncaminhadoACartorio
        RetRetiradoDeCartorio
        RetRecebimentoInstrucaoDispensarJuros
        RetJurosDispensados
        RetManutencaoTituloVencido 'Alteração Banco do Brasil
        RetRecebimentoInstrucaoAlterarTipoCobranca
        RetTipoCobrancaAlterado
        RetDespesasProtesto
        RetDespesasSustacaoProtesto
        RetDebitoCustasAntecipadas
        RetCustasCartorioDistribuidor
        RetCustasEdital
        RetProtestoOuSustacaoEstornado
        RetDebitoTarifas
        RetAcertoDepositaria
        RetProrrogVencto
        RetConfirmacaoProtesto
        RetTituloDdaReconhecido
        RetTituloDdaNaoReconhecido
        RetTituloDdaRecusado
        RetOutrasOcorrencias
    End Enum

    ''' <summary>
    ''' Blank lines and comments between groups don't restart numbering. Registro is 0,
    ''' PedidoDeDebitoEmConta is 11, and AlteracaoDeDataConcessaoDesconto, after the first blank
    ''' line, is 12. These values are unrelated to the Remessa members of TipoOcorrencia; for
    ''' example, NaoProtestar is 3 here but TipoOcorrencia.RemessaNaoProtestar is 25.
    ''' </summary>
    Enum EnumCodigoOcorrenciaRemessa

        Registro
        Baixa
        Protesto
        NaoProtestar
        AlteracaoDeOutrosDados
        CancelamentoDoRateioDeCredito
        SustarProtesto
        ProtestoParaFinsFalimentares
        ConcessaoDeDescontoComData
        CobrarMulta
        DispensarMulta
        PedidoDeDebitoEmConta

        AlteracaoDeDataConcessaoDesconto
        DispensarIndexador
        DispensarPrazoLimiteRecebimento
        AlteracaoPrazoLimiteRecebimento
        AlteracaoModalidade
        AlteracaoNomeEEnderecoSacado
        AlteracaoDaIdentificacaoDotituloNaEmpresa
        AlteracaoSeuNumero
        ConcessaoDeAbatimento
        CancelamentoDeAbatimento

        'Alteração de vencimento
        AlteracaoDeVencimento

        'Concessão de desconto
        ConcessaoDeDesconto
        CancelamentoDeDesconto

        'Sustar protesto
        SustarProtestoEBaixarTitulo
        SustarProtestoEManterEmCarteira

        AlteracaoDeJurosDeMora
        DispensarCobrancaDeJurosDeMora
        AlteracaoDeValorPercentualDeMulta
        DispensarCobrancaDeMulta

        AlteracaoDoValorDeDesconto
        NaoConcederDesconto

        AlteracaoDoValorDeAbatimento

        AlteracaoDosDadosDoRateioDeCredito
        InclusaoNoBancoDeSacados
        AlteracaoNoBancoDeSacados
        ExclusaoNoBancoDeSacados
        Servicos
        AlteracaoDoControleDoParticipante
        TransferenciaCessaoCredito
        TransferenciaEntreCarteiras
        DevTransferenciaEntreCarteiras
        DesagendamentoDoDebitoAutomatico

        AcertoNosDadosDoRateioDeCredito
        ExclusaoDeSacadorAvalista

        BaixaPorTerSidoPagoDiretamenteAoCedente
        CancelamentoDeInstrucao

        'Alteração do vencimento e sustar protesto automaticamente
        AlteracaoDoVencimentoESustarProtesto

        CedenteNaoConcordaComAlegacaoDoSacado
        CedenteSolicitaDispensaDeJuros

        'Alteração de dias para envio a cartório
        AlteracaoDeDiasParaEnvioACartorio

        InclusaoDePagadorNoBoleto
        ExclusaoDePagadorNoBoleto

        Reemissao
        EntradaDeTitulosComParcelasFaltantes

        'Alinhamento ao manual FEBRABAN (versão de 2010)
        'http://www.febraban.org.br/Arquivof/2843Layout%20de%20Arquivos%20CNAB%20400.pdf	
        TransferenciaParaDesconto
        NaoCobrarJurosDeMora

        CancelamentoDescontoFixo
        CancelamentoDescontoDiario

        ''' <summary>
        ''' Last member; codes added after it leave every existing value unchanged, which keeps
        ''' stored integers meaningful.
        ''' </summary>
        AlteracaoDeVencimentoComData

    End Enum

End Class
End Namespace
