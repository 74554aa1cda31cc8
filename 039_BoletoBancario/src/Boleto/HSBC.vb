' Formats boletos of the "CSB" and "CNR" carteiras for a parent BoletoSolar, reads bank return
' files, and writes remittance files in 240- and 400-column layouts. AdicionaBoleto drives the
' generation path. FormatarBoleto rewrites the parent's nosso número, bar code, typeable line and
' document number through the Formata* methods and check-digit helpers, and the result is then
' copied as one row into the grid of this instance's private frmBoleto1. The Gerar* remittance
' methods read those grid rows back by column name, so at least one boleto must be added before
' any header is generated. FormataCodigoBarra leaves the bar code's general check digit in a field
' that FormataLinhaDigitavel reads, which fixes the order of those two calls. LerArquivoRetorno
' and the Obter* functions work the other way, turning fixed-column return lines into header,
' segment and trailer objects.
Imports BoletoNet
Imports BoletoBancario.Boleto
Imports BoletoBancario.Extencoes
Imports System.Globalization
Imports System.Text

Namespace Boleto
''' <summary>
''' One instance serves one BoletoSolar. Its form's grid gains one row per AdicionaBoleto call and
''' is the only data source for the remittance generators.
''' </summary>
Public Class HSBC
    ''' <summary>
    ''' Declared without a type, so both fields hold Object. FormataCodigoBarra stores the bar
    ''' code's general check digit in _digitoAutoConferenciaCodigoBarras, and FormataLinhaDigitavel
    ''' later places it in the CSB typeable line. _dacNossoNumero keeps the CSB nosso-número digit
    ''' computed in FormataNossoNumero.
    ''' </summary>
    Private _dacNossoNumero, _digitoAutoConferenciaCodigoBarras
    ''' <summary>
    ''' Created with the instance and never replaced. The rows AdicionaBoleto adds and the rows the
    ''' Gerar* methods read all live in this form's GridBoleto.
    ''' </summary>
    Dim oFormBoleto As New frmBoleto1
#Region "VARIAVEIS"

    ''' <summary>
    ''' Written into each grid row by AdicionaBoleto, right after Pessoa_Sacado; it starts empty.
    ''' </summary>
    Dim oDVnn As String = ""

#End Region

#Region "PROPRIEDADES"
    ''' <summary>
    ''' Holds lines for callers. LerArquivoRetorno works on its own parameter and does not read this
    ''' list.
    ''' </summary>
    Public Property LinhasArquivo As List(Of String) = New List(Of String)()

    Private m_Parent As BoletoSolar
    ''' <summary>
    ''' Set only by the constructor. Every formatting step reads its inputs from this object and
    ''' writes its results back into it.
    ''' </summary>
    Public Property ParentBoleto() As BoletoSolar
        Get
            Return m_Parent
        End Get
        Private Set(value As BoletoSolar)
            m_Parent = value
        End Set
    End Property

    Private m_Modulo As New CalcDigito
    ''' <summary>
    ''' Shared by MontarCampoNossoNumero and CalcularDigitoVerificador. Each use calls
    ''' CalculoPadrao, sets Documento, calls Calcular and then reads DigitoFinal, so the calculator
    ''' must not be driven from two places at once.
    ''' </summary>
    Public Property Modulo() As CalcDigito
        Get
            Return m_Modulo
        End Get
        Set(value As CalcDigito)
            m_Modulo = value
        End Set
    End Property
#End Region

#Region " Construtor "
    ''' <summary>
    ''' Binds the instance to its parent for its whole life, since the property setter is private.
    ''' </summary>
    Sub New(ByVal parent As BoletoSolar)
        ParentBoleto = parent
    End Sub
#End Region

#Region "CARREGA"
    ''' <summary>
    ''' Picks a parser by the length of the first line only. A 240-character line goes to the
    ''' 240-column return reader and a 400-character line to the 400-column reader, and both results
    ''' are wrapped in a RetornoGenerico. A first line of 241 characters, for example, raises an
    ''' exception whose message carries 241. Later lines are not length-checked here.
    ''' </summary>
    Public Function LerArquivoRetorno(linhasArquivo As List(Of String)) As RetornoGenerico
        ' Nothing or an empty list is rejected before First is called, so First never fails for
        ' lack of elements.
        If linhasArquivo Is Nothing OrElse Not linhasArquivo.Any() Then
            Throw New ApplicationException("Arquivo informado é inválido.")
        End If

        If linhasArquivo.First.Length = 240 Then
            Dim leitor As New LeitorRetornoCnab240BancoDoBrasil(linhasArquivo)
            Dim retorno As RetornoCnab240 = leitor.ProcessarRetorno

            Return New RetornoGenerico(retorno)
        ElseIf linhasArquivo.First.Length = 400 Then
            Dim leitor As New LeitorRetornoCnab400BancoDoBrasil(linhasArquivo)
            Dim retorno As RetornoCnab400 = leitor.ProcessarRetorno

            Return New RetornoGenerico(retorno)
        Else
            Throw New Exception("Arquivo de RETORNO com " & linhasArquivo.First.Length & " posições, não é suportado.")
        End If
    End Function

#Region "RETORNO 240"
    ''' <summary>
    ''' Maps the 240-column file header using start and end column pairs passed to
    ''' ExtrairValorDaLinha; a pair such as 8, 8 names a one-character field. Numeric fields go
    ''' through BoletoBrToInt. Text fields, including the agreement and account numbers, stay as
    ''' read, so their leading zeros survive.
    ''' </summary>
    Function ObterHeader(ByVal linha As String) As HeaderRetornoCnab240
        Dim header As New HeaderRetornoCnab240 With {
                                                        .CodigoBanco = ExtrairValorDaLinha(linha, 1, 3).BoletoBrToInt(),
                                                        .LoteServico = ExtrairValorDaLinha(linha, 4, 7),
                                                        .CodigoRegistro = ExtrairValorDaLinha(linha, 8, 8).BoletoBrToInt(),
                                                        .TipoInscricaoEmpresa = ExtrairValorDaLinha(linha, 18, 18).BoletoBrToInt(),
                                                        .NumeroInscricaoEmpresa = ExtrairValorDaLinha(linha, 19, 32),
                                                        .Convenio = ExtrairValorDaLinha(linha, 33, 52),
                                                        .ConvenioNumeroCobranca = ExtrairValorDaLinha(linha, 33, 41),
                                                        .CedenteCobranca = ExtrairValorDaLinha(linha, 42, 45).BoletoBrToInt(),
                                                        .CarteiraCobranca = ExtrairValorDaLinha(linha, 46, 47).BoletoBrToInt(),
                                                        .VariacaoCarteiraCobranca = ExtrairValorDaLinha(linha, 48, 50).BoletoBrToInt(),
                                                        .CodigoAgencia = ExtrairValorDaLinha(linha, 53, 57).BoletoBrToInt(),
                                                        .DvAgenciaConta = ExtrairValorDaLinha(linha, 58, 58),
                                                        .ContaCorrente = ExtrairValorDaLinha(linha, 59, 70),
                                                        .DvContaCorrente = ExtrairValorDaLinha(linha, 71, 71)
                                                    }
        ' DvAgenciaConta was first filled from column 58 inside the initializer. This later
        ' assignment from column 72 replaces it, so column 72 is the value kept.
        header.DvAgenciaConta = ExtrairValorDaLinha(linha, 72, 72)
        header.NomeDoBeneficiario = ExtrairValorDaLinha(linha, 73, 102)
        header.NomeDoBanco = ExtrairValorDaLinha(linha, 103, 132)
        header.CodigoRemessaRetorno = ExtrairValorDaLinha(linha, 143, 143).BoletoBrToInt()
        ' The eight-character date passes through the extension and then Convert.ToDateTime, so a
        ' value that cannot be parsed throws and no header is returned.
        header.DataGeracaoGravacao = Convert.ToDateTime(ExtrairValorDaLinha(linha, 144, 151).ToDateTimeFromDdMmAa())
        header.HoraGeracaoGravacao = ExtrairValorDaLinha(linha, 152, 157).BoletoBrToInt()
        header.NumeroSequencial = ExtrairValorDaLinha(linha, 158, 163).BoletoBrToInt()
        header.VersaoLayout = ExtrairValorDaLinha(linha, 164, 166)
        header.Densidade = ExtrairValorDaLinha(linha, 167, 171)
        header.UsoBanco = ExtrairValorDaLinha(linha, 172, 191)
        header.UsoEmpresa = ExtrairValorDaLinha(linha, 192, 211)
        header.UsoFebraban = ExtrairValorDaLinha(linha, 212, 240)

        Return header
    End Function

    ''' <summary>
    ''' Maps the lot header line. From the inscription number on, its columns are shifted by one
    ''' relative to the file header (19-33 instead of 19-32), so the two parsers are not
    ''' interchangeable.
    ''' </summary>
    Public Function ObterHeaderLote(linha As String) As HeaderLoteRetornoCnab240
        Dim headerLote As New HeaderLoteRetornoCnab240
        headerLote.CodigoBanco = ExtrairValorDaLinha(linha, 1, 3).BoletoBrToInt()
        headerLote.LoteServico = ExtrairValorDaLinha(linha, 4, 7)
        headerLote.CodigoRegistro = ExtrairValorDaLinha(linha, 8, 8).BoletoBrToInt()
        headerLote.TipoOperacao = ExtrairValorDaLinha(linha, 9, 9)
        headerLote.TipoServico = ExtrairValorDaLinha(linha, 10, 11).BoletoBrToInt()
        headerLote.VersaoLayoutLote = ExtrairValorDaLinha(linha, 14, 16).BoletoBrToInt()
        headerLote.TipoInscricaoEmpresa = ExtrairValorDaLinha(linha, 18, 18).BoletoBrToInt()
        headerLote.NumeroInscricaoEmpresa = ExtrairValorDaLinha(linha, 19, 33)
        headerLote.Convenio = ExtrairValorDaLinha(linha, 34, 53)
        headerLote.CodigoAgencia = ExtrairValorDaLinha(linha, 54, 58).BoletoBrToInt()
        headerLote.DvCodigoAgencia = ExtrairValorDaLinha(linha, 59, 59)
        headerLote.ContaCorrente = ExtrairValorDaLinha(linha, 60, 71)
        headerLote.DvContaCorrente = ExtrairValorDaLinha(linha, 72, 72)
        headerLote.DvAgenciaConta = ExtrairValorDaLinha(linha, 73, 73)
        headerLote.NomeDoBeneficiario = ExtrairValorDaLinha(linha, 74, 103)
        headerLote.Mensagem1 = ExtrairValorDaLinha(linha, 104, 143)
        headerLote.Mensagem2 = ExtrairValorDaLinha(linha, 144, 183)
        headerLote.NumeroRemessaRetorno = ExtrairValorDaLinha(linha, 184, 191)
        ' Both dates pass through Convert.ToDateTime, so either one failing to parse throws for
        ' the whole lot header.
        headerLote.DataGeracaoGravacao = Convert.ToDateTime(ExtrairValorDaLinha(linha, 192, 199).ToDateTimeFromDdMmAaaa())
        headerLote.DataDeCredito = Convert.ToDateTime(ExtrairValorDaLinha(linha, 200, 207).ToDateTimeFromDdMmAaaa())

        Return headerLote
    End Function



    ''' <summary>
    ''' Maps a T segment. Amounts are stored as whole cents without a decimal separator, so each is
    ''' divided by 100: a field "000000000012345" becomes 123.45. The payer's 15-digit inscription
    ''' and the contract number go through BoletoBrToLong because 15 digits exceed the Integer
    ''' range.
    ''' </summary>
    Public Function ObterRegistrosDetalheT(ByVal linha As String) As DetalheSegmentoTRetornoCnab240
        Dim segmentoT As New DetalheSegmentoTRetornoCnab240
        segmentoT.CodigoBanco = ExtrairValorDaLinha(linha, 1, 3).BoletoBrToInt()
        segmentoT.LoteServico = ExtrairValorDaLinha(linha, 4, 7)
        segmentoT.CodigoRegistro = ExtrairValorDaLinha(linha, 8, 8).BoletoBrToInt()
        segmentoT.NumeroRegistro = ExtrairValorDaLinha(linha, 9, 13).BoletoBrToInt()
        segmentoT.CodigoSegmento = ExtrairValorDaLinha(linha, 14, 14)
        segmentoT.CodigoMovimento = ExtrairValorDaLinha(linha, 16, 17).BoletoBrToInt()
        segmentoT.Agencia = ExtrairValorDaLinha(linha, 18, 22).BoletoBrToInt()
        segmentoT.DigitoAgencia = ExtrairValorDaLinha(linha, 23, 23)
        segmentoT.ContaCorrente = ExtrairValorDaLinha(linha, 24, 35).BoletoBrToInt()
        segmentoT.DigitoContaCorrente = ExtrairValorDaLinha(linha, 36, 36)
        segmentoT.DvAgenciaConta = ExtrairValorDaLinha(linha, 37, 37)
        ' Kept as text, so the title identifier's leading zeros are preserved.
        segmentoT.IdentificacaoTitulo = ExtrairValorDaLinha(linha, 38, 57)
        segmentoT.CodigoCarteira = ExtrairValorDaLinha(linha, 58, 58).BoletoBrToInt()
        segmentoT.NumeroDocumento = ExtrairValorDaLinha(linha, 59, 73)
        segmentoT.ValorTitulo = ExtrairValorDaLinha(linha, 82, 96).BoletoBrToDecimal() / 100
        segmentoT.BancoCobradorRecebedor = ExtrairValorDaLinha(linha, 97, 99).BoletoBrToInt()
        segmentoT.AgenciaCobradoraRecebedora = ExtrairValorDaLinha(linha, 100, 104).BoletoBrToInt()
        segmentoT.DvAgenciaCobradoraRecebedora = ExtrairValorDaLinha(linha, 105, 105)
        segmentoT.IdentificacaoTituloNaEmpresa = ExtrairValorDaLinha(linha, 106, 130)
        segmentoT.Moeda = ExtrairValorDaLinha(linha, 131, 132).BoletoBrToInt()
        segmentoT.TipoInscricaoSacado = ExtrairValorDaLinha(linha, 133, 133).BoletoBrToInt()
        segmentoT.NumeroInscricaoSacado = ExtrairValorDaLinha(linha, 134, 148).BoletoBrToLong()
        segmentoT.NomeSacado = ExtrairValorDaLinha(linha, 149, 188)
        segmentoT.NumeroContrato = ExtrairValorDaLinha(linha, 189, 198).BoletoBrToLong()
        segmentoT.ValorTarifas = ExtrairValorDaLinha(linha, 199, 213).BoletoBrToDecimal() / 100
        segmentoT.MotivoOcorrencia = ExtrairValorDaLinha(linha, 214, 223)
        segmentoT.UsoFebraban = ExtrairValorDaLinha(linha, 224, 240)

        Return segmentoT
    End Function

    ''' <summary>
    ''' Maps a U segment: eight money fields in cents, each divided by 100, then the occurrence and
    ''' credit dates and the payer-occurrence block.
    ''' </summary>
    Public Function ObterRegistrosDetalheU(ByVal linha As String) As DetalheSegmentoURetornoCnab240
        Dim segmentoU As New DetalheSegmentoURetornoCnab240
        segmentoU.CodigoBanco = ExtrairValorDaLinha(linha, 1, 3).BoletoBrToInt()
        segmentoU.LoteServico = ExtrairValorDaLinha(linha, 4, 7)
        segmentoU.CodigoRegistro = ExtrairValorDaLinha(linha, 8, 8).BoletoBrToInt()
        segmentoU.NumeroRegistro = ExtrairValorDaLinha(linha, 9, 13).BoletoBrToInt()
        segmentoU.CodigoSegmento = ExtrairValorDaLinha(linha, 14, 14)
        segmentoU.CodigoMovimento = ExtrairValorDaLinha(linha, 16, 17).BoletoBrToInt()
        segmentoU.JurosMultaEncargos = ExtrairValorDaLinha(linha, 18, 32).BoletoBrToDecimal() / 100
        segmentoU.ValorDescontoConcedido = ExtrairValorDaLinha(linha, 33, 47).BoletoBrToDecimal() / 100
        segmentoU.ValorAbatimentoConcedido = ExtrairValorDaLinha(linha, 48, 62).BoletoBrToDecimal() / 100
        segmentoU.ValorIofRecolhido = ExtrairValorDaLinha(linha, 63, 77).BoletoBrToDecimal() / 100
        segmentoU.ValorPagoPeloSacado = ExtrairValorDaLinha(linha, 78, 92).BoletoBrToDecimal() / 100
        segmentoU.ValorLiquidoASerCreditado = ExtrairValorDaLinha(linha, 93, 107).BoletoBrToDecimal() / 100
        segmentoU.ValorOutrasDespesas = ExtrairValorDaLinha(linha, 108, 122).BoletoBrToDecimal() / 100
        segmentoU.ValorOutrosCreditos = ExtrairValorDaLinha(linha, 123, 137).BoletoBrToDecimal() / 100
        ' These eight-column dates use the two-digit-year extension, unlike the lot header's
        ' dates. All three conversions throw if their text cannot be parsed.
        segmentoU.DataOcorrencia = Convert.ToDateTime(ExtrairValorDaLinha(linha, 138, 145).ToDateTimeFromDdMmAa())
        segmentoU.DataCredito = Convert.ToDateTime(ExtrairValorDaLinha(linha, 146, 153).ToDateTimeFromDdMmAa())
        segmentoU.CodigoOcorrenciaPagador = ExtrairValorDaLinha(linha, 154, 157)
        segmentoU.DataOcorrenciaPagador = Convert.ToDateTime(ExtrairValorDaLinha(linha, 158, 165).ToDateTimeFromDdMmAa())
        segmentoU.ValorOcorrenciaPagador = ExtrairValorDaLinha(linha, 166, 180).BoletoBrToDecimal() / 100
        segmentoU.ComplementoOcorrenciaPagador = ExtrairValorDaLinha(linha, 181, 210)
        segmentoU.CodigoBancoCompensacao = ExtrairValorDaLinha(linha, 211, 213).BoletoBrToInt()
        segmentoU.NossoNumeroBancoCompensacao = ExtrairValorDaLinha(linha, 214, 233)

        Return segmentoU
    End Function

    ''' <summary>
    ''' Reads only the fixed identification columns and the lot's record count at columns 18-23.
    ''' </summary>
    Function ObterTrailerLote(ByVal linha As String) As TrailerLoteRetornoCnab240
        Dim trailerLote As New TrailerLoteRetornoCnab240
        trailerLote.CodigoBanco = ExtrairValorDaLinha(linha, 1, 3).BoletoBrToInt()
        trailerLote.LoteServico = ExtrairValorDaLinha(linha, 4, 7)
        trailerLote.CodigoRegistro = ExtrairValorDaLinha(linha, 8, 8).BoletoBrToInt()
        trailerLote.QtdRegistrosLote = ExtrairValorDaLinha(linha, 18, 23).BoletoBrToInt()
        Return trailerLote
    End Function

    ''' <summary>
    ''' Reads the file trailer's three six-digit counters at 18-23, 24-29 and 30-35; BoletoBrToInt
    ''' turns "000012" into 12.
    ''' </summary>
    Function ObterTrailer(ByVal linha As String) As TrailerRetornoCnab240
        Dim trailer As New TrailerRetornoCnab240
        trailer.CodigoBanco = ExtrairValorDaLinha(linha, 1, 3).BoletoBrToInt()
        trailer.LoteServico = ExtrairValorDaLinha(linha, 4, 7)
        trailer.CodigoRegistro = ExtrairValorDaLinha(linha, 8, 8).BoletoBrToInt()
        trailer.QtdLotesArquivo = ExtrairValorDaLinha(linha, 18, 23).BoletoBrToInt()
        trailer.QtdRegistrosArquivo = ExtrairValorDaLinha(linha, 24, 29).BoletoBrToInt()
        trailer.QtdContasConc = ExtrairValorDaLinha(linha, 30, 35).BoletoBrToInt()

        Return trailer
    End Function
#End Region
#End Region

#Region "GERAR"
    ''' <summary>
    ''' Formats the parent's boleto, then appends it as one row of the form grid. The row holds
    ''' every value the remittance generators later look up by column name.
    ''' </summary>
    Public Sub AdicionaBoleto()

        ' Runs first so that the grid receives the finished nosso número, bar code and typeable
        ' line. Any exception here leaves the grid without a new row.
        FormatarBoleto()
        With oFormBoleto
            Dim Mensagens2 As New List(Of String)
            ' Default messages are gathered in a scratch list and merged one by one, skipping
            ' those already present. Calling AdicionaBoleto again for the same parent therefore
            ' does not duplicate them.
            ParentBoleto.AdicionarMensagensPadroes(Mensagens2)
            For Each msg As String In Mensagens2
                If Not ParentBoleto.Mensagem.Contains(msg) Then ParentBoleto.Mensagem.Add(msg)
            Next
            ' Rows.Add fills cells in column order, so this argument list must follow the column
            ' order of GridBoleto, which the Gerar* methods then read by column name. CNR titles
            ' get an empty value where other carteiras get "PD". Mensagem and NossoNumero are each
            ' passed twice, for two different columns.
            .GridBoleto.Rows.Add(ParentBoleto.logo, ParentBoleto.CodigoMora, ParentBoleto.Numero_Banco, ParentBoleto.Digito_Banco, ParentBoleto.Nome_Cedente, ParentBoleto.CodigoCedente, ParentBoleto.CodigoTransmissao,
                                 ParentBoleto.Agencia_Cedente, ParentBoleto.AgenciaDigito_Cedente, ParentBoleto.Conta_Cedente, ParentBoleto.ContaDigito_Cedente, ParentBoleto.Modalidade,
                                 ParentBoleto.Convenio_Cedente, ParentBoleto.ResponEmissao, ParentBoleto.CNPJCPF_Cedente.FormataCPFCNPJ_BOL,
                                 ParentBoleto.TipoInscricao_Cedente, ParentBoleto.Logradouro_Cedente, ParentBoleto.Logradouro_Sacado, ParentBoleto.NumeroRes,
                                 ParentBoleto.Complemento_Cedente, ParentBoleto.Bairro_Cedente, ParentBoleto.Cidade_Cedente, ParentBoleto.UF_Cedente,
                                 ParentBoleto.CEP_Cedente, ParentBoleto.Telefone_Cedente, ParentBoleto.Mensagem, ParentBoleto.NossoNumero, ParentBoleto.CodigoCedente, ParentBoleto.CodigoBarraBoleto, ParentBoleto.LinhaDigitada,
                                 ParentBoleto.TipoDocumento, ParentBoleto.Vencimento, ParentBoleto.DataDocumento,
                                 ParentBoleto.NumeroDocumento, ParentBoleto.TotalParcelas, ParentBoleto.Parcela,
                                 ParentBoleto.EspecieMod,
                                 IIf(ParentBoleto.Carteira = "CNR", "", "PD"),
                                 ParentBoleto.Aceite,
                                 ParentBoleto.DataProcessamento,
                                 ParentBoleto.NossoNumero,
                                 ParentBoleto.Carteira,
                                 ParentBoleto.ValorDocumento,
                                 "PAGAR EM QUALQUER AGÊNCIA BANCARIA ATÉ O VENCIMENTO OU CANAIS ELETRONICOS DO HSBC",
                                 ParentBoleto.ValorMoraJuros,
                                 ParentBoleto.ValorDesconto,
                                 ParentBoleto.ValorAbatimento,
                                 ParentBoleto.DataMoraJuros,
                                 ParentBoleto.DataDesconto,
                                 ParentBoleto.DataProtesto,
                                 ParentBoleto.DataAbatimento,
                                 ParentBoleto.PercentualMulta,
                                 ParentBoleto.Mensagem,
                                 CInt(ParentBoleto.OcorrenciaOriginal),
                                 ParentBoleto.Instrucao1,
                                 ParentBoleto.Instrucao2,
                                 ParentBoleto.TextoLivre,
                                 ParentBoleto.Nome_Sacado,
                                 ParentBoleto.CEP_Sacado,
                                 ParentBoleto.CNPJCPF_Sacado.FormataCPFCNPJ_BOL,
                                 ParentBoleto.Numero_Sacado,
                                 ParentBoleto.Complemento_Sacado,
                                 ParentBoleto.Bairro_Sacado,
                                 ParentBoleto.Cidade_Sacado,
                                 ParentBoleto.UF_Sacado,
                                 ParentBoleto.Email_Sacado,
                                 ParentBoleto.Fone_Sacado,
                                 ParentBoleto.CaracTitulo,
                                 ParentBoleto.Pessoa_Sacado,
                                 oDVnn,
                                 ParentBoleto.numeroSequencia,
                                 ParentBoleto.origem,
                                 ParentBoleto.postoCop
                                )
        End With

        ' The shared BoletoSolar.oDataGrid ends up referring to this form's grid object itself, so
        ' later additions to this grid are visible through it.
        BoletoSolar.oDataGrid = New DataGridView
        BoletoSolar.oDataGrid = oFormBoleto.GridBoleto
    End Sub

    ''' <summary>
    ''' First CNR type-4 digit: Mod11Base9 over the payer code exactly as given.
    ''' </summary>
    Public Function CalculaPrimeiroDigitoVerificadorCnrTipo4(ByVal codigoPagador As String) As String
        Return Mod11Base9(codigoPagador).ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Concatenates three parsed Long values and runs Mod11Base9 over the resulting text. Each
    ''' Long.Parse drops leading zeros before the parts are joined. Payer code "0000000012345",
    ''' first digit "6" and the literal "4" give 1234564; a beneficiary code "0123456" gives 123456;
    ''' a ddMMyy text whose day is below 10 loses its first zero. Any part that is not numeric
    ''' throws FormatException.
    ''' </summary>
    Public Function CalculaSegundoDigitoVerificadorCnrTipo4(ByVal codigoPagador As String, ByVal primeiroDigitoVerificador As String, _
                                                            ByVal codigoBeneficiario As String, ByVal dataVencimento As Date) As String
        Return Mod11Base9((Long.Parse(codigoPagador & primeiroDigitoVerificador & "4") & _
                           Long.Parse(codigoBeneficiario) & _
                           Long.Parse(dataVencimento.ToString("ddMMyy"))).ToString(CultureInfo.InvariantCulture)).ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Builds the 44-digit bar code for the parent: a 43-digit body that depends on the carteira,
    ''' then the general check digit inserted at position 5. The value field is the amount with two
    ''' decimals and no separator, padded to 10: 150.5 gives "150.50", then "15050", then
    ''' "0000015050". Any failure surfaces as the wrapped exception.
    ''' </summary>
    Public Sub FormataCodigoBarra()
        Try
            Dim CodBarra As String
            ' Removes the slash and every occurrence of the trimmed agency from CodigoCedente:
            ' "1234/5678901" with agency "1234" leaves "5678901". Replace removes all occurrences,
            ' so agency digits repeated inside the code number are dropped as well.
            Dim sAgencia As String = ParentBoleto.CodigoCedente.ToString().Replace("/", "").Replace(ParentBoleto.Agencia_Cedente.Trim(), "")
            Dim Valor As String = ParentBoleto.ValorDocumento.ToString("f").Replace(",", "").Replace(".", "").PadLeft(10, "0")

            ' For CSB the nosso número is rewritten first (cedente digits, sequence and digit).
            ' The body is then bank, "9", factor, value, that nosso número, agency, account padded
            ' to 7, and "001". With an 11-character nosso número and a 4-digit agency this makes
            ' 43 digits.
            If ParentBoleto.Carteira = "CSB" Then
                FormataNossoNumero()
                CodBarra = ParentBoleto.Numero_Banco & "9" & FatorVencimento(ParentBoleto.Vencimento) & Valor & ParentBoleto.NossoNumero & ParentBoleto.Agencia_Cedente & ParentBoleto.Conta_Cedente.PadLeft(7, "0") & "001"
            End If

            ' For CNR the body is bank, "9", factor, value, the seven-digit code from sAgencia,
            ' the document number padded to 13, the four-digit day-of-year code, and a final "2":
            ' 3+1+4+10+7+13+4+1 = 43 digits. FormataLinhaDigitavel and ValidaBoletoHSBC later
            ' slice these positions by index.
            If ParentBoleto.Carteira = "CNR" Then
                CodBarra = (ParentBoleto.Numero_Banco & "9" & FatorVencimento(ParentBoleto.Vencimento) & Valor & sAgencia.PadLeft(7, "0") & ParentBoleto.NumeroDocumento.PadLeft(13, "0") & DataVencimento(ParentBoleto.Vencimento) & "2")
            End If

            ' Calculo_DV11 sees a 43-character body and applies its bar-code rule. The digit goes
            ' between the first four characters and the rest, giving 44 characters. CarRemove
            ' strips any space the digit's text may carry.
            _digitoAutoConferenciaCodigoBarras = CarRemove(Calculo_DV11(CodBarra), " ")
            Dim Temp = (Left(CodBarra, 4) & _digitoAutoConferenciaCodigoBarras & Mid(CodBarra, 5, 44))
            ParentBoleto.CodigoBarraBoleto = Temp
        Catch ex As Exception
            Throw New Exception("Falha ao formatar código de barras.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the typeable line from values set earlier. It needs the CSB nosso número from
    ''' FormataNossoNumero and both the bar code and its general check digit from
    ''' FormataCodigoBarra, so it must run after both.
    ''' </summary>
    Public Sub FormataLinhaDigitavel()
        Dim sAgencia As String = ParentBoleto.CodigoCedente.ToString().Replace("/", "").Replace(ParentBoleto.Agencia_Cedente.Trim(), "")
        ' sConta holds the nosso número padded to 13, and the local NossoNumero holds sAgencia
        ' padded to 7. Only the CNR branch reads sConta.
        Dim sConta As String = ParentBoleto.NossoNumero.PadLeft(13, "0")
        Dim NossoNumero As String = sAgencia.PadLeft(7, "0")
        Dim DigitoNosso As String = ParentBoleto.DigitoNossoNumero
        Dim sLinha1 As String = String.Empty
        Dim sLinha2 As String = String.Empty
        Dim sLinha3 As String = String.Empty
        Dim sLinha4 As String = String.Empty

        ' CSB expects the 11-character nosso número left by FormataNossoNumero. Substring(5, 5)
        ' needs at least 10 characters, and shorter text throws ArgumentOutOfRangeException.
        If ParentBoleto.Carteira = "CSB" Then

            ' primeira linha
            Dim Parte1 As String = ParentBoleto.Numero_Banco.ToString().PadLeft(3, "0")
            Dim Parte2 As String = "9"
            Dim Parte3 As String = ParentBoleto.NossoNumero.Substring(0, 5)
            ' Field 1 is bank, "9" and the first five nosso-número digits followed by their Mod10
            ' digit, shown as five characters, a dot and five characters. For the digits "45",
            ' Mod10 weighs 5×2 = 10 as 1+0 = 1 and 4×1 = 4, sums 5 and returns 5.
            Dim DV1 As String = Mod10(Parte1 + Parte2 + Parte3).ToString(CultureInfo.InvariantCulture)
            sLinha1 = String.Format("{0}{1}{2}.", Parte1, Parte2, Parte3.Substring(0, 1))
            sLinha1 += String.Format("{0}{1} ", Parte3.Substring(1, 4), DV1)

            ' segunda linha
            Dim Parte5 As String = ParentBoleto.NossoNumero.Substring(5, 5) & DigitoNosso
            Dim Parte6 As String = ParentBoleto.Agencia_Cedente.PadLeft(4, "0")
            ' Field 2 hashes nosso-número positions 6 to 10 plus DigitoNossoNumero, which is the
            ' same digit that ends the 11-character nosso número, followed by the agency padded to
            ' 4.
            Dim DV2 As String = Mod10(Parte5 & Parte6).ToString(CultureInfo.InvariantCulture)
            sLinha2 = String.Format("{0}.", Parte5.Substring(0, 5))
            sLinha2 += String.Format("{0}{1}{2} ", Parte5.Substring(5, 1), Parte6, DV2)

            ' terceira linha
            Dim Parte7 As String = ParentBoleto.Conta_Cedente.PadLeft(7, "0")
            ' Field 3 is the seven-digit account and the fixed "001", matching the end of the CSB
            ' bar code body, with their Mod10 digit.
            Dim DV3 As String = Mod10(Parte7 & "001").ToString(CultureInfo.InvariantCulture)
            sLinha3 = String.Format("{0}.", Parte7.Substring(0, 5))
            sLinha3 += String.Format("{0}001{1}", Parte7.Substring(5, 2), DV3)
        End If

        'CNR
        If ParentBoleto.Carteira = "CNR" Then

            ' primeira linha
            Dim Parte1 As String = Left(ParentBoleto.CodigoBarraBoleto, 4)
            ' The CNR fields are cut from the 44-digit bar code. Positions 1-4 are bank and
            ' currency, 5 is the general check digit, 6-19 are factor and value, 20-26 the
            ' seven-digit code, 27-39 the document number, and 40-44 the date code and "2". Field
            ' 1 takes positions 1-4 and 20-24.
            Dim Parte2 As String = Mid(ParentBoleto.CodigoBarraBoleto, 20, 5)
            ' Calculo_DV10 returns an empty string for non-numeric text, which would leave the
            ' field one character short.
            Dim Dv1a As String = CarRemove(Calculo_DV10(Parte1 & Parte2), " ")
            Dim linha1Temp As String = CarRemove((Parte1 & Parte2 & Dv1a), " ")
            Dim Parte1Aux As String = Mid(linha1Temp, 1, 5)
            Dim Parte2Aux As String = Mid(linha1Temp, 6, 11)
            sLinha1 = Parte1Aux & "." & Parte2Aux

            ' segunda linha
            Dim Parte3 As String = Mid(ParentBoleto.CodigoBarraBoleto, 25, 10)
            ' Field 2 covers bar-code positions 25-34: the last two digits of the seven-digit code
            ' and the first eight of the document number.
            Dim Dv3 As String = CarRemove(Calculo_DV10(Trim(Parte3)), " ")
            Dim linha3Temp As String = CarRemove((Parte3 & Dv3), " ")
            Dim Parte3Aux As String = Mid(linha3Temp, 1, 5)
            Dim Parte4Aux As String = Mid(linha3Temp, 6, 11)
            sLinha2 = Parte3Aux & "." & Parte4Aux

            ' terceira linha
            Dim Parte5 As String = Mid(ParentBoleto.CodigoBarraBoleto, 35, 10)
            ' Field 3 covers positions 35-44: the last five document digits, the date code and the
            ' final "2", followed by their digit.
            Dim linha5Temp As String = (Parte5 & Calculo_DV10(Trim(Parte5)))
            sLinha3 = Left(linha5Temp, 5) & "." & Mid(linha5Temp, 6, 6)

            ' quarta linha
            Dim Parte6 As String = Mid(ParentBoleto.CodigoBarraBoleto, 5, 1)
            ' Field 4 is the general check digit at position 5. Field 5 is the 14 digits of factor
            ' and value, copied without a check digit of their own.
            Dim dv4 As String = Parte6
            Dim Parte7 As String = Mid(ParentBoleto.CodigoBarraBoleto, 6, 14)
            Dim Dv5 As String = Parte7
            ' The five fields are joined with single spaces; this is the value the CNR carteira
            ' finally stores.
            sLinha4 = sLinha1 & " " & sLinha2 & " " & sLinha3 & " " & dv4 & " " & Dv5

            ' parte 
            Dim Parte1B As String = ParentBoleto.Numero_Banco.ToString().PadLeft(3, "0")
            Dim Parte2B As String = "9"
            Dim Parte3B As String = sAgencia.Substring(0, 5)
            Dim DV1B As String = Mod10(Parte1B & Parte2B & Parte3B).ToString(CultureInfo.InvariantCulture)
            sLinha1 = String.Format("{0}{1}{2}.", Parte1B, Parte2B, Parte3B.Substring(0, 1))
            sLinha1 += String.Format("{0}{1} ", Parte3B.Substring(1, 4), DV1B)

            ' segunda linha
            Dim Parte4B As String = Right(sAgencia.Trim, 2)
            Dim Parte5B As String = sConta.Substring(0, 8)
            Dim DV2B As String = Mod10(Parte4B & Parte5B).ToString(CultureInfo.InvariantCulture)

            sLinha2 = String.Format("{0}{1}.", Parte4B, Parte5B.Substring(0, 3))
            sLinha2 += String.Format("{0}{1} ", Parte5B.Substring(3, 5), DV2B)

            ' terceira linha
            Dim Parte6B As String = sConta.Substring(8, 5)
            ' Day of year followed by the last digit of the two-digit year, padded to 4, then "2".
            ' Day 45 in a year whose yy ends in 5 gives "455", then "0455", then "04552".
            ' DataVencimento builds the same code for the bar code.
            Dim Parte7B As String = (ParentBoleto.Vencimento.DayOfYear & ParentBoleto.Vencimento.ToString("yy").Substring(1, 1)).ToString.PadLeft(4, "0") & "2"
            Dim DV3B As String = Mod10(Parte6B & Parte7B).ToString(CultureInfo.InvariantCulture)

            sLinha3 = String.Format("{0}.", Parte6B)
            sLinha3 += String.Format("{0}{1}", Parte7B, DV3B)
        End If

        ' Carries the general check digit with a space on each side, as used in the CSB layout.
        Dim sLinha5 As String
        sLinha5 = String.Format(" {0} ", _digitoAutoConferenciaCodigoBarras)

        ' Factor and value padded to 10 form the 14-digit last field; factor 1000 and 150.50 give
        ' "10000000015050".
        Dim Parte8 As String = FatorVencimento(ParentBoleto.Vencimento).ToString(CultureInfo.InvariantCulture)
        Dim Parte9 As String = ParentBoleto.ValorDocumento.ToString("f").Replace(",", "").Replace(".", "")

        Parte9 = Parte9.PadLeft(10, "0")
        Dim sLinha As String = Parte8 & Parte9

        ' CSB joins the fields directly because each sLinha already ends with its own separator.
        ' Other carteiras take sLinha4.
        If ParentBoleto.Carteira = "CSB" Then
            ParentBoleto.LinhaDigitada = sLinha1 & sLinha2 & sLinha3 & sLinha5 & sLinha
        Else
            ParentBoleto.LinhaDigitada = sLinha4
        End If
    End Sub

    ''' <summary>
    ''' Modulus 11 over the digits read right to left with weights 2 to 9, restarting at 2 after 9;
    ''' spaces and dots are removed first. The weight lives in a String and relies on implicit
    ''' numeric conversion for both the comparison and the increment.
    ''' </summary>
    Private Function Calculo_DV11(ByVal StrNumero As String) As String
        Dim i As Integer, dv As Integer, Total As Integer, whosenumber As String
        Dim dois As String = "2"
        Total = 0
        StrNumero = CarRemove(StrNumero, " ")
        StrNumero = CarRemove(StrNumero, ".")
        For i = 1 To Len(StrNumero)
            whosenumber = Mid(Right(StrNumero, i), 1, 1)
            If dois > 9 Then
                dois = "2"
                dv = 0
            End If
            dv = whosenumber * dois
            Total = Total + dv
            dois = dois + 1
        Next i
        ' A 43-character input is a bar code body: remainders 0, 1 and 10 give "1" and any other
        ' gives 11 minus it, so the digit is never 0. Other lengths give "X" for remainder 1, "0"
        ' for remainder 0, and 11 minus the remainder otherwise. For "261533" the weighted sum is
        ' 3×2 + 3×3 + 5×4 + 1×5 + 6×6 + 2×7 = 90, remainder 2, digit 9.
        Dim resultado1 As String = Total Mod 11
        If Len(StrNumero) = 43 Then
            If resultado1 = 0 Or resultado1 = "X" Or resultado1 = 1 Or resultado1 > 9 Then
                Return "1"
            Else
                Return 11 - resultado1
            End If
        Else
            If resultado1 = 1 Then
                Return "X"
            ElseIf resultado1 = 0 Then
                Return resultado1
            Else
                Return 11 - resultado1
            End If
        End If
    End Function

    ''' <summary>
    ''' Modulus 10 over the digits right to left with alternating weights 2 and 1, adding the two
    ''' digits of any product above 9. Non-numeric input returns an empty string instead of a digit.
    ''' </summary>
    Private Function Calculo_DV10(ByVal StrNumero As String) As String

        Dim m As Integer = 2
        Dim mult As Integer = 0
        Dim Total As Integer = 0
        Dim ValCodigo As Integer = 0

        If Not IsNumeric(StrNumero) Then
            Return ""
        Else
            m = 2
            Total = 0
            For i As Integer = Len(StrNumero) To 1 Step -1
                ValCodigo = CType(Val(Mid(StrNumero, i, 1)) * m, Integer)
                If ValCodigo > 9 Then ValCodigo = CType(Val(Left(ValCodigo, 1)) + Val(Microsoft.VisualBasic.Right(ValCodigo, 1)), Integer)
                Total = Total + ValCodigo
                m = IIf(m = 2, 1, 2)
            Next
            ' A total that is already a multiple of 10 gives 0; otherwise the result is the
            ' distance to the next multiple, so a total of 23 gives 7.
            mult = Total Mod 10
            If mult = 0 Then
                Return mult
            Else
                Return 10 - mult
            End If
        End If
    End Function

    ''' <summary>
    ''' Modulus 11 over the key read right to left with weights 2 to 9 repeating. The result is "0"
    ''' when 11 minus the remainder is at most 1, otherwise that difference; remainder 3 gives "8".
    ''' Any non-digit character makes Convert.ToInt32 throw, and the catch returns an error message
    ''' in place of a digit, so callers must check the returned text.
    ''' </summary>
    Public Shared Function RetornaDigitoVerificadorCteModulo11(chaveAcesso As String) As String
        Dim soma As Integer = 0
        Dim mult As Integer = 2

        Try
            chaveAcesso.ToCharArray().Reverse.ToList().ForEach(Sub(f)
                                                                   soma += Convert.ToInt32(f.ToString()) * mult
                                                                   mult = If(mult = 9, 2, mult + 1)
                                                               End Sub)
            Return If(11 - soma Mod 11 <= 1, "0", (11 - soma Mod 11).ToString())
        Catch
            Return "ERRO: A chave de acesso deve conter apenas números."
        End Try
    End Function

    ''' <summary>
    ''' Weights run from 9 down to 2 over the digits read right to left, then restart at 9. The
    ''' digit is the remainder itself, with 0 and 10 both mapped to 0: "123" gives 3×9 + 2×8 + 1×7 =
    ''' 50, remainder 6, digit 6.
    ''' </summary>
    Public Shared Function ModuloHSBC(ByVal cTexto As String) As Integer
        Dim base As Integer = 0
        Dim peso As Integer = 9
        For Fator As Integer = cTexto.Length - 1 To 0 Step -1
            Dim Resultado As Integer = Integer.Parse(cTexto.Substring(Fator, 1)) * peso
            'SOMA
            base += Resultado
            'DIMINUI O PESO
            peso -= 1
            If peso < 2 Then peso = 9
        Next

        Dim restoDivisao As Integer = base Mod 11
        Select Case restoDivisao

            Case 0, 10 : Return 0
            Case Else : Return restoDivisao
        End Select
    End Function

    ''' <summary>
    ''' Rewrites the parent's nosso número in place according to the carteira. For CSB it also
    ''' changes CodigoCedente, so it must run only once per boleto; that is why FormatarBoleto
    ''' leaves the CSB call to FormataCodigoBarra.
    ''' </summary>
    Public Sub FormataNossoNumero()
        ' "0000" trims to empty and counts as missing. This check runs before the carteira is
        ' looked at, so it applies to CSB as well.
        If String.IsNullOrEmpty(ParentBoleto.NumeroDocumento) _
                OrElse String.IsNullOrEmpty(ParentBoleto.NumeroDocumento.TrimStart(New Char() {"0"c})) Then
            Throw New Exception("Sequencial Nosso Número não foi informado.")
        End If

        Dim sAgencia As String = ParentBoleto.CodigoCedente.ToString().Replace("/", "").Replace(ParentBoleto.Agencia_Cedente.Trim(), "")

        Try
            Select Case ParentBoleto.Carteira.ToUpper
                Case "CSB"
                    ' The sequence is parsed as an Integer and zero-filled to 5. FormatarBoleto
                    ' already padded it to 13 characters, so "0000000012345" becomes "12345". Text
                    ' that is not an Integer throws and is rethrown as the wrapped error.
                    ParentBoleto.NossoNumero = (CInt(ParentBoleto.NossoNumero)).ToString().ZeroFill_BOL(5)
                    ' Only the last five characters of the cedente code remain, both for the digit
                    ' and for the later bar code.
                    ParentBoleto.CodigoCedente = Right(ParentBoleto.CodigoCedente, 5)
                    ' CLng drops leading zeros of cedente plus sequence. This leaves the digit
                    ' unchanged, because weights start from the right and zeros add nothing. The
                    ' result is cedente 5 + sequence 5 + digit 1 = 11 characters, the length
                    ' FormataLinhaDigitavel and ValidaBoleto expect.
                    _dacNossoNumero = DigitoModulo112a7(CLng(ParentBoleto.CodigoCedente & ParentBoleto.NossoNumero))
                    ParentBoleto.DigitoNossoNumero = _dacNossoNumero
                    ParentBoleto.NossoNumero = String.Format("{0}{1}", ParentBoleto.CodigoCedente & ParentBoleto.NossoNumero, _dacNossoNumero)

                Case "CNR"

                    Dim mNossoNumero As String = ""
                    Dim NossoNumero As String = ""
                    ' For CNR, the document number padded to 13 gets an inverted modulus-11 digit
                    ' and a literal "4". "12345" weighs 5×9 + 4×8 + 3×7 + 2×6 + 1×5 = 115,
                    ' remainder 5, so the nosso número becomes "000000001234554".
                    mNossoNumero = ParentBoleto.NumeroDocumento.PadLeft(13, "0")
                    Dim seqNossoNumero As String = Me.Calculo_DV11_Invertido(mNossoNumero)
                    ParentBoleto.DigitoNossoNumero = seqNossoNumero
                    NossoNumero = mNossoNumero.PadLeft(13, "0") & seqNossoNumero & "4"
                    ' The day is the first two characters of the culture's date text, which is the
                    ' day only under a day-first short date format. The month comes from the Date
                    ' itself.
                    Dim mDiaVencimento As String = Left(ParentBoleto.Vencimento.ToString, 2).PadLeft(2, "0")
                    Dim MesVencimento As String = ParentBoleto.Vencimento.Month.ToString.PadLeft(2, "0")

                    ' The second digit comes from the numeric sum of three values, not their
                    ' concatenation: the 15-digit nosso número, the account, and ddMMyy, each
                    ' parsed with CInt. The nosso número must fit an Integer, so document numbers
                    ' of 21474837 and above always overflow once the digit and "4" are appended,
                    ' and they surface as the wrapped error.
                    Dim DV2 As String = CStr(Me.SomaDV(CInt(NossoNumero), CInt(ParentBoleto.Conta_Cedente.PadLeft(7, "0")), CInt(mDiaVencimento & MesVencimento & ParentBoleto.Vencimento.Year.ToString.Right(2))))

                    ' The sum's inverted modulus-11 digit closes the CNR nosso número at 16
                    ' characters.
                    NossoNumero = NossoNumero & Me.Calculo_DV11_Invertido(DV2)
                    ParentBoleto.NossoNumero = NossoNumero

                Case Else
                    ' Carteira is compared upper-cased here, while ValidaBoleto and the other
                    ' methods compare it as stored.
                    Throw New NotImplementedException("Carteira não implementada.  Use CSB ou CNR")
            End Select
        Catch ex As Exception
            Throw New Exception("Erro ao formatar nosso número", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Weights 2 to 7 repeat from the rightmost digit. The digit is ten times the sum modulo 11,
    ''' with 10 mapped to 0: 12345 weighs 5×2 + 4×3 + 3×4 + 2×5 + 1×6 = 50, and 500 mod 11 = 5.
    ''' </summary>
    Public Shared Function DigitoModulo112a7(intNumero As Long) As Integer
        Dim multiplicadores As Integer() = New Integer() {2, 3, 4, 5, 6, 7, 2, 3, 4, 5, 6, 7}
        Dim strNumero As String = intNumero.ToString()
        If strNumero.Length > 16 Then
            Throw New Exception("Número não suportado pela função!")
        End If
        Dim resultado As Integer = 0
        Dim multinum As Integer = 0
        For n As Integer = strNumero.Length - 1 To 0 Step -1
            resultado += Convert.ToInt32(strNumero(n).ToString()) * multiplicadores(multinum)
            multinum += 1
        Next
        Dim digito As Integer = (resultado * 10) Mod 11
        Select Case digito
            Case 10
                digito = 0
            Case Else
                digito = digito
        End Select
        Return digito
    End Function

    ''' <summary>
    ''' For CSB, a nosso número shorter than six characters is prefixed with the agreement padded to
    ''' 5; otherwise its last ten characters are used. The calculator's digit, with final multiplier
    ''' 7, is appended. Other carteiras get the nosso número, a hyphen, and the three characters
    ''' from CalcularDigitoVerificador.
    ''' </summary>
    Public Function MontarCampoNossoNumero() As String
        Dim mNossoNumero As String

        If ParentBoleto.Carteira.Trim = "CSB" Then
            mNossoNumero = If(ParentBoleto.NossoNumero.Length < 6, ParentBoleto.Convenio_Cedente.ZeroFill_BOL(5) & ParentBoleto.NossoNumero.Right(5), ParentBoleto.NossoNumero.Right(10))
            'Calcular Digito
            Modulo.CalculoPadrao()
            Modulo.MultiplicadorFinal = 7

            Modulo.Documento = mNossoNumero
            Modulo.Calcular()

            Return mNossoNumero.Right(10) & Modulo.DigitoFinal
        Else
            Return ParentBoleto.NossoNumero & "-" & CalcularDigitoVerificador()
        End If
    End Function

    ''' <summary>
    ''' Returns three characters. The first is a digit over the 13-digit sequence, the second a
    ''' literal "4", and the third a digit over sequence, first digit, "4", CodigoCedente and the
    ''' ddMMyy due date, in that order. Both digits come from the shared Modulo through the local
    ''' Modulo11 lambda.
    ''' </summary>
    Public Function CalcularDigitoVerificador() As String
        Dim Modulo11 = Function(aNumero As String)
                           Modulo.CalculoPadrao()
                           Modulo.Documento = aNumero.Trim()
                           Modulo.Calcular()
                           Return Modulo.DigitoFinal.ToString()
                       End Function

        ' The last 13 characters, zero-filled back to 13 if shorter.
        Dim seqNossoNumero As String = ParentBoleto.NossoNumero.Right(13).ZeroFill_BOL(13)
        Dim dac_NossoNumero As String = Modulo11(seqNossoNumero)
        Dim dac_Beneficiario As String = CStr(dac_NossoNumero) & "4"
        Dim dataVencimento As String = ParentBoleto.Vencimento.ToString("ddMMyy")
        Dim banco As String = ParentBoleto.CodigoCedente
        Dim sequencia As String = CStr(seqNossoNumero) & dac_Beneficiario

        seqNossoNumero = sequencia & banco & dataVencimento
        Dim dac As String = Modulo11(seqNossoNumero)
        Dim nossonumeroCalculado = dac_Beneficiario & CStr(dac)

        Return nossonumeroCalculado
    End Function

    ''' <summary>
    ''' Adds the three values. Val converts each through text to Double, and the total is stored
    ''' back in an Integer, so a sum above the Integer range throws OverflowException.
    ''' </summary>
    Private Function SomaDV(ByVal Val1 As Integer, ByVal Val2 As Integer, ByVal Val3 As Integer) As Integer

        Dim Total As Integer = 0
        Total = Val(Val1) + Val(Val2) + Val(Val3)
        Return Total
    End Function

    ''' <summary>
    ''' Removes every occurrence of each character listed in Caracteres from Texto;
    ''' CarRemove("1.234,5", ",.") returns "12345".
    ''' </summary>
    Private Function CarRemove(ByVal Texto As String, ByVal Caracteres As String) As String

        Dim i As Integer, j As Integer, intS As Integer, intK As Integer
        Dim vChar As String, TextoAux As String = ""

        ' Removendo conteudo do campo
        For i = 1 To Len(Caracteres)
            vChar = Mid(Caracteres, i, 1)
            intK = 1
            intS = 1

            ' Se existir pelo menos uma cacactere da string
            If InStr(intS, Texto, vChar) > 0 Then

                ' Removendo os caracteres
                For j = 1 To Len(Texto)
                    ' Texto does not change inside this loop, so each pass finds the same first
                    ' occurrence and the loop drops only that one. Texto is then updated and i is
                    ' stepped back, so the outer loop retries the same character until InStr finds
                    ' none.
                    intK = InStr(intS, Texto, vChar)
                    TextoAux = Mid(Texto, 1, intK - 1) & Mid(Texto, intK + 1)
                    intS = intK
                Next j

                Texto = TextoAux

                i = i - 1

                ' Caracter nao encontrado
            Else
                ' When the character is absent, the text passes through unchanged to the next
                ' character or to the result.
                TextoAux = Texto
            End If
        Next i

        CarRemove = TextoAux

    End Function

    ''' <summary>
    ''' Weights run from 9 down to 2 over the digits read right to left, restarting at 9; spaces and
    ''' dots are removed first. The digit is the remainder, with 0 and 10 both giving "0", the same
    ''' rule as ModuloHSBC: "12" gives 2×9 + 1×8 = 26, remainder 4, digit "4".
    ''' </summary>
    Private Function Calculo_DV11_Invertido(ByVal StrNumero As String) As String

        Dim i As Integer, dv As Integer, Total As Integer, whosenumber As String
        Dim dois As Integer
        dois = 9
        Total = 0
        Dim TextoAux As String = ""
        StrNumero = CarRemove(StrNumero, " ")
        StrNumero = CarRemove(StrNumero, ".")
        For i = 1 To Len(StrNumero)
            whosenumber = Mid(Right(StrNumero, i), 1, 1)
            If dois < 2 Then
                dois = 9
                dv = 0
            End If
            dv = whosenumber * dois
            Total = Total + dv
            dois = dois - 1
        Next i
        Dim resultado1 As Integer = Total Mod 11
        If resultado1 = 0 Or resultado1 = 10 Then
            TextoAux = 0
        Else
            TextoAux = resultado1
        End If
        Calculo_DV11_Invertido = TextoAux
    End Function

    ''' <summary>
    ''' A number with no non-zero digit is rejected. Otherwise it is padded to 13 characters, the
    ''' width used by CNR positions 27-39 and by ValidaBoletoHSBC.
    ''' </summary>
    Public Sub FormataNumeroDocumento()
        If String.IsNullOrEmpty(ParentBoleto.NumeroDocumento) OrElse String.IsNullOrEmpty(ParentBoleto.NumeroDocumento.TrimStart(New Char() {"0"c})) Then
            Throw New Exception("Número do Documento não foi informado.")
        End If

        ParentBoleto.NumeroDocumento = ParentBoleto.NumeroDocumento.PadLeft(13, "0")
    End Sub

    ''' <summary>
    ''' Left-pads with zeros; text already at or above the length is returned unchanged.
    ''' </summary>
    Friend Function FormatCode(text As String, length As Integer) As String
        Return text.PadLeft(length, "0")
    End Function

    ''' <summary>
    ''' Fixes the order of the formatting steps. It pads the nosso número, then builds the bar code
    ''' (which for CSB also rewrites the nosso número) and runs the parent's validation. After that
    ''' it formats the document number, the CNR nosso número and the typeable line, checks the
    ''' carteira, and finally sets the cedente code for display.
    ''' </summary>
    Public Sub FormatarBoleto()
        ' A nosso número shorter than 13 is zero-padded, so "12345" becomes "0000000012345", the
        ' form FormataNossoNumero later parses for CSB.
        If ParentBoleto.NossoNumero.Trim.Length < 13 Then
            ParentBoleto.NossoNumero = FormatCode(ParentBoleto.NossoNumero, 13)
        End If
        ' Runs before FormataNumeroDocumento, so the CNR bar code pads the document number itself
        ' with PadLeft(13).
        FormataCodigoBarra()
        ParentBoleto.ValidaDadosEssenciaisDoBoleto()
        FormataNumeroDocumento()
        ' CSB is skipped because FormataCodigoBarra already called FormataNossoNumero. A second
        ' call would parse the 11-character result again and truncate the cedente code a second
        ' time.
        If ParentBoleto.Carteira.Trim() <> "CSB" Then
            FormataNossoNumero()
        End If
        ' Needs the bar code and, for CSB, the rewritten nosso número, so it follows both.
        FormataLinhaDigitavel()
        ValidaBoleto()

        ' The cedente code is reformatted only after every digit and line has been computed from
        ' its earlier value. Other carteiras get the agency padded to 4, a slash, and the code
        ' padded to 7, as in "1234/0012345".
        If ParentBoleto.Carteira <> "CNR" Then
            ParentBoleto.CodigoCedente = String.Format("{0}/{1}", _
                           ParentBoleto.Agencia_Cedente.PadLeft(4, "0"), _
                            ParentBoleto.CodigoCedente.PadLeft(7, "0"))
        Else
            ParentBoleto.CodigoCedente = ParentBoleto.CodigoCedente.PadLeft(7, "0")
            ' CNR boletos are cross-checked against the bar code just built, with "9" as the
            ' expected currency character. Any mismatch stops formatting with an exception before
            ' AdicionaBoleto adds a row.
            If Not ValidaBoletoHSBC(ParentBoleto.Numero_Banco, _
                       ParentBoleto.DataDocumento, _
                      ParentBoleto.Vencimento, _
                     ParentBoleto.ValorDocumento, _
                     ParentBoleto.Convenio_Cedente, _
                     ParentBoleto.NumeroDocumento, _
                     ParentBoleto.Agencia_Cedente, _
                     ParentBoleto.Conta_Cedente, _
                     ParentBoleto.Carteira, _
                     "9") Then Throw New Exception("O Boleto está incorreto.")
        End If
    End Sub

    ''' <summary>
    ''' Adds the factor's days to the same base date FatorVencimento counts from and returns the
    ''' current culture's short date text.
    ''' </summary>
    Private Function ReverteFTVencimento(ByVal FTVenc As String) As String
        Dim DtBaseFT As String = "07/10/1997"
        Dim FT As Integer = CInt(FTVenc)

        Return FormatDateTime(DateAdd("d", FT, DtBaseFT), 2)

    End Function

    ''' <summary>
    ''' Compares six slices of ParentBoleto.CodigoBarraBoleto with the given values. Despite its
    ''' name, erros counts matches, and the result is True only when all six match.
    ''' </summary>
    Public Function ValidaBoletoHSBC(ByVal BancoCedente As String, _
                                     ByVal Emissao As String, _
                                     ByVal VencimentoDoc As String, _
                                     ByVal ValorDoc As String, _
                                     ByVal Convenio As String, _
                                     ByVal NumeroDoc As String, _
                                     ByVal AgenciaCedente As String, _
                                     ByVal ContaCedente As String, _
                                     ByVal Carteira As String, _
                                     ByVal Moeda As String) As Boolean
        Dim erros As Byte = 0

        ' Positions 1-3 must equal the bank number text, and position 4 the currency argument.
        If Mid(ParentBoleto.CodigoBarraBoleto, 1, 3) = BancoCedente Then ' Codigo do Banco na Conta do Cedente
            erros = erros + 1
        End If

        If Mid(ParentBoleto.CodigoBarraBoleto, 4, 1) = Moeda Then ' Codigo da Moeda
            erros = erros + 1
        End If


        ' Positions 6-9 hold the due-date factor. Turned back into short date text, it must equal
        ' VencimentoDoc, which arrives as the Date converted to String.
        If ReverteFTVencimento(Mid(ParentBoleto.CodigoBarraBoleto, 6, 4)) = VencimentoDoc Then ' Fator de Vencimento
            erros = erros + 1
        End If

        ' The value is compared as digits only, zero-filled to 10, against positions 10-19.
        Dim iNumeroDoc As String = CarRemove(ValorDoc, ",. ")
        iNumeroDoc = iNumeroDoc.ToString.ZeroFill_BOL(10)
        If Mid(ParentBoleto.CodigoBarraBoleto, 10, 10) = iNumeroDoc Then ' Valor Nominal
            erros = erros + 1
        End If

        ' Positions 27-39 carry the 13-digit document number in the CNR layout.
        If Mid(ParentBoleto.CodigoBarraBoleto, 27, 13) = NumeroDoc.ToString.ZeroFill_BOL(13) Then ' Nro do Documento
            erros = erros + 1
        End If

        ' Positions 20-26 must equal the account as a seven-digit number. In the CNR body these
        ' positions hold the code derived from CodigoCedente in FormataCodigoBarra, so the two
        ' must agree.
        If Mid(ParentBoleto.CodigoBarraBoleto, 20, 7) = CInt(ContaCedente).ToString.ZeroFill_BOL(7) Then ' Conta do Cedente
            erros = erros + 1
        End If


        If erros = 6 Then
            Return True
        Else
            Return False
        End If
    End Function

#Region "CALCULOS"

    ''' <summary>
    ''' Weights are assigned left to right, starting from 1 + length mod (lim - 1), stepping down
    ''' and wrapping from 2 back to lim, which makes the rightmost digit weigh 2. flag = 1 returns
    ''' the raw remainder; otherwise remainders 0, 1 and 10 give 1 and others give 11 minus the
    ''' remainder. "123" with lim 9 starts at weight 4 and sums 1×4 + 2×3 + 3×2 = 16, remainder 5,
    ''' digit 6.
    ''' </summary>
    Public Shared Function Mod11(ByVal seq As String, ByVal lim As Integer, ByVal flag As Integer) As Integer
        Dim _total As Integer = 0, _mult As Integer = 0, _peso As Integer = 1, _mod As Integer = 0, _resto As Integer = 0
        Dim digito As String = String.Empty
        'Selecionar o primeiro peso
        _mult = 1 + (seq.Length Mod (lim - 1))
        ' A length that is a multiple of lim - 1 would start at weight 1, so it starts at lim
        ' instead.
        If _mult = 1 Then
            _mult = lim
        End If
        'Inicio do loop para multiplicação do seq

        While _peso <= seq.Length
            digito = Mid(seq, _peso, 1)
            _total += Convert.ToInt32(digito) * _mult
            _mult -= 1
            If _mult = 1 Then
                _mult = lim
            End If
            _peso += 1
        End While

        _resto = _total Mod 11

        If flag = 1 Then
            Return _resto
        End If
        ' Calcula resto
        Select Case _resto

            Case 0, 1, 10
                _mod = 1
            Case Else
                _mod = 11 - _resto
        End Select
        Return _mod
    End Function

    ''' <summary>
    ''' Weights go from 2 up to b from the right, then back to 2. The digit is 11 minus the
    ''' remainder, with results above 9 or equal to 0 or 1 replaced by 1. "123" with b = 9 sums 16,
    ''' remainder 5, digit 6.
    ''' </summary>
    Public Shared Function Mod11(ByVal seq As String, ByVal b As Integer) As Integer
        Dim soma As Integer = 0
        Dim peso As Integer = 2
        Dim bkpPeso As Integer = b
        For n As Integer = seq.Length To 1 Step -1
            soma += Convert.ToInt32(Mid(seq, n, 1)) * peso
            If peso = bkpPeso Then
                peso = 2
            Else
                peso += 1
            End If
        Next
        Dim digito As Integer = 11 - (soma Mod 11)
        If digito > 9 OrElse digito = 0 OrElse digito = 1 Then
            digito = 1
        End If
        Return digito
    End Function

    ''' <summary>
    ''' Weights alternate 2 and 1 from the rightmost digit, and two-digit products are reduced to
    ''' the sum of their digits. The result is the distance to the next multiple of 10, or 0 for an
    ''' exact multiple: "123" gives 6 + 2 + 2 = 10 and digit 0.
    ''' </summary>
    Friend Overloads Shared Function Mod10(ByVal seq As String) As Integer
        Dim peso As Integer = 2
        Dim soma As Integer = 0
        Dim total As Integer
        Dim unidade As Integer

        For n As Integer = seq.Length To 1 Step -1
            total = Convert.ToInt32(Mid(seq, n, 1)) * peso
            If total > 9 Then
                total = total \ 10 + total Mod 10
            End If
            soma += total
            If peso = 2 Then
                peso = 1
            Else
                peso += 1
            End If
        Next

        unidade = soma Mod 10
        Return (10 - unidade) Mod 10
    End Function

    ''' <summary>
    ''' Weights go from 2 to 9 from the right, restarting at 2. A sum below 11 returns 11 minus the
    ''' sum directly, so "12" (2×2 + 1×3 = 7) gives 4, and a sum of 0 or 1 gives 11 or 10. Otherwise
    ''' 11 minus the remainder is used, and results above 9 become 0.
    ''' </summary>
    Public Overloads Shared Function Mod11Base9(ByVal seq As String) As Integer
        Dim soma As Integer = 0
        Dim peso As Integer = 2
        Dim baseMult As Integer = 9

        For n As Integer = seq.Length - 1 To 0 Step -1
            Dim comp As String = Convert.ToString(seq(n))
            soma += Convert.ToInt32(comp) * peso

            If peso < baseMult Then
                peso = peso + 1
            Else
                peso = 2
            End If
        Next

        Dim digito As Integer

        If soma < 11 Then
            digito = 11 - soma
            Return digito
        End If

        Dim mod11 As Integer = soma Mod 11
        digito = 11 - mod11

        If digito > 9 OrElse digito = 0 Then
            digito = 0
        End If

        Return digito
    End Function

    ''' <summary>
    ''' Counts days from the base date to the due date. Due dates more than 5500 days after today,
    ''' or more than 3000 days before it, are rejected first. Past 9999 days the base is moved so
    ''' the count restarts at 1000: a due date 10000 days after the base gives 10000 - 9999 - 1 +
    ''' 1000 = 1000, and 10500 days gives 1500.
    ''' </summary>
    Public Shared Function FatorVencimento(ByVal DataVencimento As Date) As Long

        Dim DataBase As New Date(1997, 10, 7)
        ' Today without its time of day, so the range check counts whole days.
        Dim Hoje As New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day)
        Dim DV As Long
        DV = DateDiff(DateInterval.Day, Hoje, DataVencimento)

        If DV > 5500 OrElse DV < -3000 Then
            Throw New Exception("Data do vencimento fora do range de utilização proposto pela CENEGESC. Comunicado FEBRABAN de n° 082/2012 de 14/06/2012")
        End If
        'Se a data do boleto estiver fora do range de até 9999 dias, partir da data base  
        While DataVencimento > DataBase.AddDays(9999)
            Dim Qtd_Ajuste As Long
            Qtd_Ajuste = DateDiff(DateInterval.Day, DataBase, DataVencimento)
            Qtd_Ajuste = (((Qtd_Ajuste - 9999) - 1) + 1000)
            DataBase = DataVencimento.AddDays(-Qtd_Ajuste)
        End While
        Return (DateDiff(DateInterval.Day, DataBase, DataVencimento))
    End Function

    ''' <summary>
    ''' Builds the day-of-year code used in the CNR bar code, assuming the short date text is
    ''' day-first with a four-digit year. It rebuilds year/month/day, counts days from the previous
    ''' year's last day, and appends character 10 of the short date, which is the year's last digit.
    ''' Day 45 with a year ending in 5 gives 455, formatted as "0455".
    ''' </summary>
    Private Function DataVencimento(ByVal DataV As String)
        Dim Dataf As String
        DataV = FormatDateTime(DataV, 2)
        Dim s As String = Right(DataV, 4) & "/" & Mid(DataV, 4, 2) & "/" & Left(DataV, 2)
        Dim Dtjulano As String = Val(Left(s, 4) - 1) & "/12/31"
        Dim vDataJ As String = Int(DateDiff("d", Dtjulano, s))
        Dim vDate As Integer = CInt(Left(vDataJ, 3) & Mid(DataV, 10, 4))
        Dataf = String.Format("{0:0000}", vDate)
        Return Dataf
    End Function

    ''' <summary>
    ''' Runs the final checks after formatting. Carteira must be exactly "CSB" or "CNR"
    ''' (case-sensitive here), and the nosso número must not be empty. A CSB nosso número over 11
    ''' characters is rejected, and one under 10 is stored padded to 10 through
    ''' SetNossoNumeroFormatado. An unset document date becomes the current date and time.
    ''' </summary>
    Public Sub ValidaBoleto()

        If Not ParentBoleto.Carteira.Equals("CSB") And Not ParentBoleto.Carteira.Equals("CNR") Then
            Throw New NotImplementedException("Carteira n�o implementada. Utilize a carteira 'CSB' ou 'CNR'.")
        End If
        If ParentBoleto.NossoNumero = String.Empty Then
            Throw New NotImplementedException("Nosso número inválido")
        End If
        If ParentBoleto.Carteira.Equals("CSB") Then
            If ParentBoleto.NossoNumero.Length > 11 Then
                Throw New NotImplementedException("A quantidade de dígitos do nosso número para a carteira " & Convert.ToString(ParentBoleto.Carteira) & ", são 10 números.")
            ElseIf ParentBoleto.NossoNumero.Length < 10 Then
                ParentBoleto.SetNossoNumeroFormatado(ParentBoleto.NossoNumero.PadLeft(10, "0"c))
            End If
        End If

        If ParentBoleto.DataDocumento = Date.MinValue Then
            ParentBoleto.DataDocumento = Date.Now
        End If
    End Sub

    ''' <summary>
    ''' Weights go from 2 up to b from the right, restarting at 2. Remainders 0 and 1 give 0; others
    ''' give 11 minus the remainder: "123" with b = 9 sums 16, remainder 5, digit 6.
    ''' </summary>
    Protected Shared Function Mod11Hsbc(ByVal seq As String, ByVal b As Integer) As Integer
        Dim soma As Integer = 0
        Dim peso As Integer = 2
        Dim bkpPeso As Integer = b
        For n As Integer = seq.Length To 1 Step -1
            soma += Convert.ToInt32(Mid(seq, n, 1)) * peso
            If peso = bkpPeso Then
                peso = 2
            Else
                peso += 1
            End If
        Next
        Dim digito As Integer = CType(soma Mod 11, Integer)
        If digito = 0 OrElse digito = 1 Then
            digito = 0
        Else
            digito = CType(11 - digito, Integer)
        End If
        Return digito
    End Function

#End Region

#End Region

#Region "REMESSA CNAB 400"

    ''' <summary>
    ''' Builds the 400-column file header from row 0 of the grid, so AdicionaBoleto must have run at
    ''' least once. An agreement longer than six characters switches to the seven-digit form: zeros
    ''' go in the six-character agreement field, and the agreement follows 22 blanks near the end.
    ''' Both forms add up to 107 columns, then 287 (22 + 7 + 258, or 287 blanks), then the six-digit
    ''' sequence 000001, for 400.
    ''' </summary>
    Public Function GerarRegistroHeader400(ByVal numeroRemessa As Integer) As String
        Dim header As New StringBuilder
        With oFormBoleto
            Dim IsConvenio7Digitos As Boolean = (.GridBoleto.Rows(0).Cells("Convenio_Cedente").Value.ToString.Length > 6)
            Dim Agencia As String = .GridBoleto.Rows(0).Cells("Agencia_Cedente").Value.ToString.OnlyNumbers.ZeroFill_BOL(4)
            Dim Conta As String = .GridBoleto.Rows(0).Cells("Conta_Cedente").Value.ToString.OnlyNumbers
            ' After OnlyNumbers, the account is parsed and printed with eight digits, so 123456
            ' becomes "00123456".
            Conta = String.Format("{0:00000000}", Conta.Trim.BoletoBrToInt)
            Dim CarteiraFull As String = Conta.Trim.FillLeft(8, " ")

            'Header Lote
            header.Append("0") '1 - Identificação do Registro Header: 0
            header.Append("1") '2 - Identificação do Arquivo Remessa: 1
            header.Append("REMESSA") '3 - Literal Remessa: 'REMESSA'
            header.Append("01") '4 - Código de Serviço: 01
            header.Append("COBRANCA".FillLeft(15, " ")) '5 - Literal de Serviço: 'COBRANCA'
            header.Append(Agencia) '6 - Prefixo da Agência
            header.Append(.GridBoleto.Rows(0).Cells("AgenciaDigito_Cedente").Value.ToString.FillLeft(1, " ")) '7 - Dígito Verificador do Prefixo da Agência
            header.Append(Conta) '8 - Número da Conta Corrente
            header.Append(.GridBoleto.Rows(0).Cells("ContaDigito_Cedente").Value.ToString.FillLeft(1, " ")) '9 - Dígito Verificador da Conta Corrente
            If IsConvenio7Digitos Then
                header.Append("000000")
            Else
                header.Append(.GridBoleto.Rows(0).Cells("Convenio_Cedente").Value.ToString.FillRight(6, "0")) '10 - Convênio
            End If

            header.Append(RemoveCe(.GridBoleto.Rows(0).Cells("Nome_Cedente").Value).ToString().FillLeft(30, " ")) '11 - Razão Social
            header.AppendFormat("{0:000}", .GridBoleto.Rows(0).Cells("Numero_Banco").Value) '12 - Número do Banco
            header.Append("BANCO DO BRASIL".FillLeft(15, " ")) '13 - Nome do Banco
            ' The recording date is the current clock date in ddMMyy.
            header.AppendFormat("{0:ddMMyy}", DateTime.Now) '14 - Data da Gravação: 'ddmmaa'
            header.AppendFormat("{0:0000000}", numeroRemessa) '15 - Número Seqüencial da remessa
            If IsConvenio7Digitos Then
                header.Append("".FillRight(22, " "))
                header.Append(.GridBoleto.Rows(0).Cells("Convenio_Cedente").Value.ToString.FillRight(7, "0")) 'Número do Convênio de Cobrança
                header.Append("".FillRight(258, " ")) '16 - Complemento do Registro: Preencher com brancos
            Else
                header.Append("".FillRight(287, " ")) '16 - Complemento do Registro: Preencher com brancos
            End If

            header.AppendFormat("{0:000000}", 1) '17 - Número Seqüencial do Registro: '000001'
        End With

        Return header.ToString
    End Function


    ''' <summary>
    ''' Writes one 400-column detail record per grid row, skipping the grid's last row; in a
    ''' DataGridView that allows adding rows, that row is the empty new-row entry. Records are
    ''' separated by new lines and numbered from 2, after the header's 1. The last number used is
    ''' added to ParentBoleto.registros for the trailer.
    ''' </summary>
    Public Function GerarRegistroTransacao400() As String
        Dim trans As New StringBuilder
        Dim contSeq As Integer = 0
        With oFormBoleto
            For l1 As Integer = 0 To .GridBoleto.Rows.Count - 2
                If l1 > 0 Then trans.Append(Environment.NewLine)
                Dim RespEmissao As String = .GridBoleto.Rows(l1).Cells("ResponEmissao_Cedente").Value
                Dim Carteira As String = .GridBoleto.Rows(l1).Cells("Carteira_Titulo").Value.ToString()
                Dim NossoNumero As String
                Dim DigitoVerifNossoNumero As String


                ' For carteiras 11, 31 and 51, and for 12, 15 and 17 when the emission
                ' responsibility is not 0, the nosso número is sent as twenty zeros without a
                ' digit. Otherwise it comes from the grid row, with its digit from a separate
                ' column.
                If Carteira = 11 OrElse Carteira = 31 OrElse Carteira = 51 OrElse ((Carteira = 12 OrElse Carteira = 15 OrElse Carteira = 17) AndAlso RespEmissao <> 0) Then
                    NossoNumero = "00000000000000000000"
                    DigitoVerifNossoNumero = String.Empty
                Else
                    NossoNumero = .GridBoleto.Rows(l1).Cells("NossoNum_Titulo").Value.ToString()
                    DigitoVerifNossoNumero = .GridBoleto.Rows(l1).Cells("dv_NossoNUmero").Value.ToString()
                End If


                'Cabeçalho cedente
                Dim TemConvenioMaiorIgual7Digitos As Boolean = (.GridBoleto.Rows(l1).Cells("Convenio_Cedente").Value.ToString.Length > 6)
                Dim Agencia As String = .GridBoleto.Rows(l1).Cells("Agencia_Cedente").Value.ToString.OnlyNumbers.ZeroFill_BOL(4)
                Dim Conta As String = .GridBoleto.Rows(l1).Cells("Conta_Cedente").Value.ToString.OnlyNumbers
                Conta = String.Format("{0:00000000}", Conta.Trim.BoletoBrToInt)
                Dim CarteiraFull As String = Conta.Trim.FillLeft(8, " ")
                Dim CodigoModalidade As String = .GridBoleto.Rows(l1).Cells("Modalidade_Cedente").Value.ToString().ZeroFill_BOL(3)

                'Cabeçalho Titulo
                Dim CodigoOcorrenciaOriginal As String = .GridBoleto.Rows(l1).Cells("OcorrenciaOriginal_Titulo").Value.ToString()

                'Corrigindo o codigo de ocorrencia
                Select Case CodigoOcorrenciaOriginal
                    ' Maps the grid's occurrence number to the remittance movement code. For
                    ' example, 1 becomes "02", both 10 and 11 become "10", and any unlisted value,
                    ' including 0, becomes "01".
                    Case 1
                        CodigoOcorrenciaOriginal = "02"
                    Case 3
                        CodigoOcorrenciaOriginal = "04"
                    Case 4
                        CodigoOcorrenciaOriginal = "05"
                    Case 7
                        CodigoOcorrenciaOriginal = "06"
                    Case 16
                        CodigoOcorrenciaOriginal = "07"
                    Case 14
                        CodigoOcorrenciaOriginal = "08"
                    Case 8
                        CodigoOcorrenciaOriginal = "09"
                    Case 10
                        CodigoOcorrenciaOriginal = "10"
                    Case 11
                        CodigoOcorrenciaOriginal = "10"
                    Case 12
                        CodigoOcorrenciaOriginal = "11"
                    Case 13
                        CodigoOcorrenciaOriginal = "12"
                    Case 5
                        CodigoOcorrenciaOriginal = "31"
                    Case 6
                        CodigoOcorrenciaOriginal = "32"
                    Case 33
                        CodigoOcorrenciaOriginal = "40"
                    Case Else
                        CodigoOcorrenciaOriginal = "01"
                End Select
                Dim Aceite = .GridBoleto.Rows(l1).Cells("Aceite_Titulo").Value.ToString()
                ' Only the exact text "Sim" yields acceptance "A"; anything else, including an
                ' empty cell, yields "N".
                If Aceite = "Sim" Then
                    Aceite = 0
                Else
                    Aceite = 1
                End If
                Select Case Aceite

                    Case 0
                        Aceite = "A"

                    Case Else
                        Aceite = "N"
                End Select
                Dim BancoCobradorRecebedor As String = String.Empty
                Dim TipoEspecie As String = .GridBoleto.Rows(l1).Cells("EspecieDoc_Titulo").Value.ToString()
                ' Species codes map to two-digit values. An unlisted species leaves the string
                ' empty, and it is written through FillRight(2, "0").
                Select Case TipoEspecie
                    Case "DM"
                        BancoCobradorRecebedor = "01"
                    Case "RC"
                        BancoCobradorRecebedor = "05"
                    Case "NP"
                        BancoCobradorRecebedor = "02"
                    Case "NS"
                        BancoCobradorRecebedor = "03"
                    Case "ND"
                        BancoCobradorRecebedor = "13"
                    Case "DS"
                        BancoCobradorRecebedor = "12"
                    Case "LC"
                        BancoCobradorRecebedor = "08"

                End Select

                Dim CarteiraRemessaRetorno As String = .GridBoleto.Rows(l1).Cells("Carteira_Titulo").Value.ToString()
                ' Only carteiras 11 and 17 send a five-character variation code, chosen by the
                ' title characteristic; all other cases send five blanks.
                Select Case .GridBoleto.Rows(l1).Cells("Carteira_Titulo").Value.ToString()
                    Case 11, 17
                        Select Case .GridBoleto.Rows(l1).Cells("CaracTitulo").Value
                            Case Enumeradores.CaracTitulo.Simples : CarteiraRemessaRetorno = "     "
                            Case Enumeradores.CaracTitulo.Descontada : CarteiraRemessaRetorno = "04DSC"
                            Case Enumeradores.CaracTitulo.Vendor : CarteiraRemessaRetorno = "08VDR"
                            Case Enumeradores.CaracTitulo.Vinculada : CarteiraRemessaRetorno = "02VIN"
                            Case Else : CarteiraRemessaRetorno = "     "
                        End Select
                    Case Else
                        CarteiraRemessaRetorno = "     "
                End Select

                Dim Instrucao As String = String.Empty
                Dim NumeroPrazoOperacao As String = "  "

                ' When a protest date later than the due date exists, the whole-day gap selects
                ' the instruction pair. Gaps of 3, 4, 5 and 6 require a specific first
                ' instruction, and any other gap uses 06 whenever the first instruction is
                ' non-empty. Without such a protest date, the grid cell Instrucao1_Titulo is
                ' overwritten with "07", and that change stays in the grid for later calls.
                Dim Dias As Integer

                'Corrige data do protesto
                If Not IsEmpty(.GridBoleto.Rows(l1).Cells("DataProtesto_Titulo").Value.ToString()) AndAlso .GridBoleto.Rows(l1).Cells("DataProtesto_Titulo").Value > .GridBoleto.Rows(l1).Cells("Vencimento_Titulo").Value Then

                    ' TotalDays is a Double stored in an Integer; dates three days apart give 3.
                    Dias = (DateValue(.GridBoleto.Rows(l1).Cells("DataProtesto_Titulo").Value.ToString()) - DateValue(.GridBoleto.Rows(l1).Cells("Vencimento_Titulo").Value)).TotalDays
                    'Corrige codigo da instrucao 
                    Select Case Dias
                        Case 3
                            If Not String.IsNullOrEmpty(.GridBoleto.Rows(l1).Cells("Instrucao1_Titulo").Value.ToString()) AndAlso .GridBoleto.Rows(l1).Cells("Instrucao1_Titulo").Value.ToString = "03" Then
                                Instrucao = String.Format("03{0}", .GridBoleto.Rows(l1).Cells("Instrucao2_Titulo").Value.ToString.FillRight(2, "0"))
                            End If
                        Case 4
                            If Not String.IsNullOrEmpty(.GridBoleto.Rows(l1).Cells("Instrucao1_Titulo").Value.ToString()) AndAlso .GridBoleto.Rows(l1).Cells("Instrucao1_Titulo").Value.ToString = "04" Then
                                Instrucao = String.Format("04{0}", .GridBoleto.Rows(l1).Cells("Instrucao2_Titulo").Value.ToString.FillRight(2, "0"))
                            End If
                        Case 5
                            If Not String.IsNullOrEmpty(.GridBoleto.Rows(l1).Cells("Instrucao1_Titulo").Value.ToString()) AndAlso .GridBoleto.Rows(l1).Cells("Instrucao1_Titulo").Value.ToString = "05" Then
                                Instrucao = String.Format("05{0}", .GridBoleto.Rows(l1).Cells("Instrucao2_Titulo").Value.ToString.FillRight(2, "0"))
                            End If
                        Case 6
                            If Not String.IsNullOrEmpty(.GridBoleto.Rows(l1).Cells("Instrucao1_Titulo").Value.ToString()) AndAlso .GridBoleto.Rows(l1).Cells("Instrucao1_Titulo").Value.ToString = "05" Then
                                Instrucao = String.Format("06{0}", .GridBoleto.Rows(l1).Cells("Instrucao2_Titulo").Value.ToString.FillRight(2, "0"))
                            End If
                        Case Else
                            If Not String.IsNullOrEmpty(.GridBoleto.Rows(l1).Cells("Instrucao1_Titulo").Value.ToString()) Then
                                Instrucao = String.Format("06{0}", .GridBoleto.Rows(l1).Cells("Instrucao2_Titulo").Value.ToString.FillRight(2, "0"))
                            End If
                    End Select
                Else
                    .GridBoleto.Rows(l1).Cells("Instrucao1_Titulo").Value = "07"
                    'Se não possui protesto, ficaremos com o codigo de baixa 
                    Instrucao = String.Format("{0}{1}", .GridBoleto.Rows(l1).Cells("Instrucao1_Titulo").Value.ToString().FillRight(2, "0"), .GridBoleto.Rows(l1).Cells("Instrucao2_Titulo").Value.ToString().FillRight(2, "0"))
                    NumeroPrazoOperacao = "  "
                End If

                ' Despite its name, this carries the discount deadline. It is "000000" without a
                ' discount, the discount date in ddMMyy when that date is after the cutoff
                ' literal, and "777777" when a discount has no usable date.
                Dim CodigoProtesto = "000000"
                If .GridBoleto.Rows(l1).Cells("ValorDesconto_Titulo").Value > 0 Then
                    If .GridBoleto.Rows(l1).Cells("DataDesconto_Titulo").Value > #1/1/2000# Then
                        CodigoProtesto = String.Format("{0:ddMMyy}", .GridBoleto.Rows(l1).Cells("DataDesconto_Titulo").Value)
                    Else : CodigoProtesto = "777777"
                    End If
                End If


                Dim identPessoaSacado As String = .GridBoleto.Rows(l1).Cells("Pessoa_Sacado").Value.ToString()
                ' Any text other than "Juridica" matches the first case, so individuals and empty
                ' cells both map to "01".
                Select Case identPessoaSacado
                    Case Is <> "Juridica"
                        identPessoaSacado = "01"
                    Case "Juridica"
                        identPessoaSacado = "02"
                    Case Else
                        identPessoaSacado = "00"
                End Select

                Dim identPessoaCedente As String = .GridBoleto.Rows(l1).Cells("TipoInscricao_Cedente").Value.ToString()
                Select Case identPessoaCedente
                    Case Is <> "Juridica"
                        identPessoaCedente = "01"
                    Case "Juridica"
                        identPessoaCedente = "02"
                End Select

                Dim segundaMensagemAcima62 As String = String.Empty

                ' The record type is "7" for agreements longer than six characters and "1"
                ' otherwise, matching the header's choice.
                If TemConvenioMaiorIgual7Digitos Then
                    trans.Append("7")
                Else
                    trans.Append("1")
                End If
                trans.Append(identPessoaCedente) '2 - Tipo de Inscrição
                trans.Append(.GridBoleto.Rows(l1).Cells("CNPJCPF_Cedente").Value.ToString.OnlyNumbers.ZeroFill_BOL(14)) '3 - Número de Inscrição
                trans.Append(Agencia) '4 - Prefixo da Agência
                trans.Append(.GridBoleto.Rows(l1).Cells("AgenciaDigito_Cedente").Value.ToString.FillLeft(1, " ")) '5 - Dígito Verificador do Prefixo da Agência
                trans.Append(Conta) '6 - Número da Conta Corrente
                trans.Append(.GridBoleto.Rows(l1).Cells("ContaDigito_Cedente").Value.ToString.FillLeft(1, " ")) '7 - Dígito Verificador da Conta Corrente
                If TemConvenioMaiorIgual7Digitos Then
                    trans.Append(.GridBoleto.Rows(l1).Cells("Convenio_Cedente").Value.ToString.FillRight(7, " "))
                Else
                    trans.Append(.GridBoleto.Rows(l1).Cells("Convenio_Cedente").Value.ToString.FillRight(6, " ")) '8 - Código da Operação do Banco
                End If
                trans.Append(.GridBoleto.Rows(l1).Cells("NumeroDocumento_Titulo").Value.ToString.FillLeft(25, " ")) '9 - Número de Controle
                'nossonumero com 17 posições => covenio + nnumero completo
                If TemConvenioMaiorIgual7Digitos Then
                    ' With a seven-digit agreement the nosso número is zero-filled to 17;
                    ' otherwise it is padded to 11 and its digit appended.
                    trans.Append(NossoNumero.ZeroFill_BOL(17)) '10 - Nosso Número
                Else
                    trans.Append(NossoNumero.FillRight(11, " ") & DigitoVerifNossoNumero) '10 - Nosso Número
                End If
                trans.AppendFormat("0000{0}{1}", "".FillRight(7, " "), CodigoModalidade) '11 - Número da Carteira de Cobrança
                If TemConvenioMaiorIgual7Digitos Then
                    trans.Append("".ZeroFill_BOL(7))
                Else
                    trans.Append("".ZeroFill_BOL(13)) '12 - Fixo: '0000000000000'
                End If
                trans.Append(CarteiraRemessaRetorno) '13 - Carteira
                trans.Append(.GridBoleto.Rows(l1).Cells("Carteira_Titulo").Value.ToString) '14 - Carteira do título
                trans.Append(CodigoOcorrenciaOriginal) '15 - Código de Ocorrência
                trans.Append(.GridBoleto.Rows(l1).Cells("NumeroDocumento_Titulo").Value.ToString.FillLeft(10, " ")) 'Número do Documento
                trans.AppendFormat("{0:ddMMyy}", .GridBoleto.Rows(l1).Cells("Vencimento_Titulo").Value) '16 - Data de Vencimento
                trans.Append(ToDecimalString(.GridBoleto.Rows(l1).Cells("ValorDocumento_Titulo").Value, 13, 2)) '17 - Valor do Título
                trans.Append("0010000 ") '18 - Número do Banco, 19 - Prefixo da Agência, 20 - Dígito Verificador do Prefixo da Agência
                trans.Append(BancoCobradorRecebedor.FillRight(2, "0") & Aceite) '21 - Espécie do Título, 22 - Aceite
                trans.AppendFormat("{0:ddMMyy}", .GridBoleto.Rows(l1).Cells("DataDocumento_Titulo").Value) '24 - Data de Emissão do Título
                trans.Append(Instrucao)
                trans.Append(ToDecimalString(.GridBoleto.Rows(l1).Cells("ValorMoraJuros_Titulo").Value, 13, 2)) 'Juros de mora por dia de atraso
                trans.Append(CodigoProtesto) '26 - Data limite para concessão de desconto
                trans.Append(ToDecimalString(.GridBoleto.Rows(l1).Cells("ValorDesconto_Titulo").Value, 13, 2))
                ' The IOF value comes from the parent boleto, not from the row, so every record
                ' carries the parent's value.
                trans.Append(ToDecimalString(ParentBoleto.ValorIOF, 13, 2)) 'Valor do IOF
                trans.Append(ToDecimalString(.GridBoleto.Rows(l1).Cells("ValorAbatimento_Titulo").Value, 13, 2))
                trans.Append(identPessoaSacado) '32 - Código de Inscrição
                trans.Append(FillRight(OnlyNumbers(.GridBoleto.Rows(l1).Cells("CNPJCPF_Sacado").Value), 14, "0")) '33 
                trans.Append(FillLeft(RemoveCe(.GridBoleto.Rows(l1).Cells("Nome_Sacado").Value), 37, " "))
                trans.Append("".FillLeft(3, " "))
                trans.Append(String.Format("{0} {1} {2}", .GridBoleto.Rows(l1).Cells("Logradouro_Sacado").Value.Trim(), .GridBoleto.Rows(l1).Cells("Numero_Sacado").Value.Trim(), .GridBoleto.Rows(l1).Cells("Bairro_Sacado").Value.Trim()).FillLeft(52, " "))
                trans.Append(FillRight(OnlyNumbers(.GridBoleto.Rows(l1).Cells("CEP_Sacado").Value), 8, " "))
                trans.Append(FillLeft(.GridBoleto.Rows(l1).Cells("Cidade_Sacado").Value.Trim, 15, " "))
                trans.Append(FillLeft(.GridBoleto.Rows(l1).Cells("UF_Sacado").Value, 2, " "))
                trans.Append(segundaMensagemAcima62.FillLeft(40, " "))
                trans.Append(NumeroPrazoOperacao.FillRight(2, "0") & " ") '40 - Número de dias para protesto, 41 - Branco
                trans.Append("")

                'Numero de sequência
                If l1 = 0 Then
                    ' The header is record 1, so the first detail is 2 and each following one adds
                    ' 1.
                    contSeq = 2
                Else
                    contSeq += 1
                End If
                trans.AppendFormat("{0:000000}", contSeq) '42 - Número Seqüencial do Registro
            Next
        End With

        ' Val reads the existing count as a number, so the last detail number is added to whatever
        ' registros already held.
        ParentBoleto.registros = Val(ParentBoleto.registros) + contSeq

        Return trans.ToString
    End Function

    ''' <summary>
    ''' Closes the 400-column file with "9", 393 blanks and a six-digit sequence one above
    ''' oRegistros; passing the last detail number, for example 5, gives 000006.
    ''' </summary>
    Public Function GerarRegistroTrailler400(ByVal oRegistros As Integer) As String
        Dim trailer As New StringBuilder
        With oFormBoleto
            trailer.Append("9") ' 1 - Identificação do Registro Trailer: 9 
            trailer.Append("".FillRight(393, " "))
            trailer.AppendFormat("{0:000000}", oRegistros + 1) 'Número Seqüencial do Registro
        End With

        Return trailer.ToString
    End Function

#End Region

#Region "REMESSA CNAB 240"

    ''' <summary>
    ''' Returns two 240-column lines separated by a new line: the file header and the header of lot
    ''' 0001. Both read row 0 of the grid, so at least one boleto must have been added. The file
    ''' header's parts sum to 240: 3+4+1+9+1+14+3+4+13+5+1+12+1+1+30+30+10+1+8+6+6+3+5+1+11+1+56.
    ''' </summary>
    Public Function GerarRegistroHeader240(ByVal numeroRemessa As Integer) As String
        Dim header As New StringBuilder
        With oFormBoleto
            Dim tipoCedente As String
            ' Cedente type 1 covers individuals and any unrecognised value; type 2 covers
            ' companies.
            Select Case .GridBoleto.Rows(0).Cells("TipoInscricao_Cedente").Value
                Case Enumeradores.PessoaCedente.Fisica : tipoCedente = "1"
                Case Enumeradores.PessoaCedente.Juridica : tipoCedente = "2"
                Case Else : tipoCedente = "1"
            End Select
            Dim documentoCedente As String = .GridBoleto.Rows(0).Cells("CNPJCPF_Cedente").Value.ToString.OnlyNumbers
            Dim Agencia As String = .GridBoleto.Rows(0).Cells("Agencia_Cedente").Value.ToString.OnlyNumbers.ZeroFill_BOL(5)
            Dim Conta As String = .GridBoleto.Rows(0).Cells("Conta_Cedente").Value.ToString.OnlyNumbers.ZeroFill_BOL(12)
            Dim CodigoModalidade As String = .GridBoleto.Rows(0).Cells("Modalidade_Cedente").Value.ToString.Trim().ZeroFill_BOL(3)

            'Header
            header.AppendFormat("{0:000}", .GridBoleto.Rows(0).Cells("Numero_Banco").Value) '01 - Código do Banco na compensação
            header.Append("0000") '02 - Lote de Serviço: '0000'
            header.Append("0") '03 - Tipo de Registro: '0'
            header.Append("".FillLeft(9, " ")) '04 - Reservado (uso Banco): brancos
            header.Append(tipoCedente) '05 - Tipo de inscrição da empresa
            header.Append(documentoCedente.FillRight(14, "0")) '06 - Número de inscrição da empresa
            header.Append("COB") '07 - Código do convênio no banco: preencher com 'COB'
            header.Append("".FillLeft(4, " ")) '08 - Reservado (uso Banco): brancos
            ' The account, zero-padded to 12, appears twice: once filled to 13 in the agreement
            ' area, and again as the 12-digit account field.
            header.Append(Conta.FillRight(13, "0"))
            header.Append(Agencia) 'Número da agência
            header.Append(.GridBoleto.Rows(0).Cells("AgenciaDigito_Cedente").Value.ToString.FillLeft(1, "0")) 'Dígito verificador da agência
            header.Append(Conta) 'Número da conta corrente
            header.Append(.GridBoleto.Rows(0).Cells("ContaDigito_Cedente").Value.ToString.FillLeft(1, "0")) 'Dígito verificador da conta corrente
            header.Append("".FillLeft(1, " ")) 'Dígito verificador da agência / conta: ' '
            header.Append(RemoveCe(.GridBoleto.Rows(0).Cells("Nome_Cedente").Value.ToString).ToString.FillLeft(30, " ").ToUpper) 'Razão Social
            header.Append("HSBC".FillLeft(30, " ")) 'Nome do Banco
            header.Append("".FillLeft(10, " ")) 'Uso Exclusivo FEBRABAN: Brancos. 
            header.Append("1") 'Código Remessa / Retorno: '1' = Remessa
            header.AppendFormat("{0:ddMMyyyy}", DateTime.Now) 'Data de Geração do Arquivo: 'ddmmaaaa'
            header.AppendFormat("{0:hhmmss}", DateTime.Now) 'Hora de Geração do Arquivo: 'hhmmss'
            header.Append(numeroRemessa.ToString.FillRight(6, "0")) 'N° Seqüencial do Arquivo
            header.Append("010") 'N° de Versão do layout do Arquivo
            header.Append("01600") 'Densidade de Gravação do Arquivo: '01600'
            header.Append("N")
            header.Append("".FillLeft(11, " "))
            header.Append("S")
            header.Append("".FillLeft(56, " ")) 'Uso Reservado FEBRABAN: Brancos.
            header.Append(Environment.NewLine)

            'Header Lote
            header.AppendFormat("{0:000}", .GridBoleto.Rows(0).Cells("Numero_Banco").Value) ' 1-3 - Código do Banco na compensação
            header.Append("0001") '4-7 - Lote de Serviço: '0001'
            header.Append("1") '8 - Tipo de Registro
            header.Append("R") '9 - Tipo de Operação: 'R'
            header.Append("01") '10-11 - Tipo de Serviço: '01' (Cobrança)
            header.Append("".FillLeft(2, "0")) '12-13
            header.Append("010") '14-16 - Nº da Versão do Lay-out do Lote: '010'
            header.Append(" ")
            header.Append(tipoCedente) ' 18 - Tipo de Inscrição da Empresa ( 1 = CPF; 2 = CNPJ )
            header.Append(documentoCedente.FillRight(15, "0")) ' 19-33 - Número de Inscrição da Empresa
            header.Append("COB") ' 34-36 - Código do Convênio no Banco
            header.Append("".FillLeft(4, " ")) '37-40 - Brancos
            header.Append(Conta.FillRight(13, "0")) '41-53 - Conta Corrente
            header.Append(Agencia) ' 54-58 - Código da Agência
            header.Append(.GridBoleto.Rows(0).Cells("AgenciaDigito_Cedente").Value.ToString.FillLeft(1, "0")) ' 59 - Dígito Verificador da Agência
            header.Append(Conta) ' 60-71 - Conta Corrente
            header.Append(.GridBoleto.Rows(0).Cells("ContaDigito_Cedente").Value.ToString.FillLeft(1, " ")) ' 72 - Dígito Verificador da Conta
            header.Append("".FillLeft(1, " ")) '73 - Dígito Verificador da Ag/Conta: ' '
            header.Append(RemoveCe(.GridBoleto.Rows(0).Cells("Nome_Cedente").Value.ToString()).ToString.FillLeft(30, " ")) '74-103 - Nome do Cedente
            header.Append("".FillLeft(40, " ")) '104-143 - Mensagem 1
            header.Append("".FillLeft(40, " ")) '144-183 - Mensagem 2
            header.Append(numeroRemessa.ToString.FillRight(8, "0")) '184-191 - Número Remessa/Retorno
            header.AppendFormat("{0:ddMMyyyy}", DateTime.Now) '192-199 - Data de Gravação Remessa/Retorno
            header.Append("".FillLeft(8, "0")) '200-207 - Data do Crédito: '00000000'
            header.Append("".FillRight(33, " ")) '208-240 - Uso Reservado FEBRABAN: Brancos
        End With

        Return header.ToString
    End Function
    ''' <summary>
    ''' Writes a P and a Q segment for each grid row until the first row with an empty agency, which
    ''' ends the loop. Segment numbers run 1, 2, 3 and so on across both kinds, so the nth row's P
    ''' is 2n - 1 and its Q is 2n.
    ''' </summary>
    Public Function GerarRegistroTransacao240() As String
        Dim trans As New StringBuilder
        Dim contSeq As Integer = 0
        With oFormBoleto
            For l1 As Integer = 0 To .GridBoleto.Rows.Count - 2
                If Not IsEmpty(.GridBoleto.Rows(l1).Cells("Agencia_Cedente").Value.ToString()) Then

                    If l1 > 0 Then trans.Append(Environment.NewLine)

                    'Cabeçalho cedente
                    Dim Agencia As String = .GridBoleto.Rows(l1).Cells("Agencia_Cedente").Value.ToString().OnlyNumbers.ZeroFill_BOL(5)
                    Dim Conta As String = .GridBoleto.Rows(l1).Cells("Conta_Cedente").Value.ToString().OnlyNumbers.ZeroFill_BOL(12)

                    'Cabeçalho Titulo
                    Dim CodigoOcorrenciaOriginal As String = .GridBoleto.Rows(l1).Cells("OcorrenciaOriginal_Titulo").Value.ToString()
                    ' Movement codes here differ from the 400-column table: for example, 5 becomes
                    ' "07", 6 becomes "08" and 12 becomes "31". Unlisted values become "01".
                    Select Case CodigoOcorrenciaOriginal
                        Case 1
                            CodigoOcorrenciaOriginal = "02"
                        Case 3
                            CodigoOcorrenciaOriginal = "04"
                        Case 4
                            CodigoOcorrenciaOriginal = "05"
                        Case 7
                            CodigoOcorrenciaOriginal = "06"
                        Case 5
                            CodigoOcorrenciaOriginal = "07"
                        Case 6
                            CodigoOcorrenciaOriginal = "08"
                        Case 8
                            CodigoOcorrenciaOriginal = "09"
                        Case 11
                            CodigoOcorrenciaOriginal = "10"
                        Case 13
                            CodigoOcorrenciaOriginal = "12"
                        Case 12
                            CodigoOcorrenciaOriginal = "31"
                        Case Else
                            CodigoOcorrenciaOriginal = "01"
                    End Select

                    'Especie do Documento
                    Dim EspecieDoc As String = String.Empty
                    If .GridBoleto.Rows(l1).Cells("EspecieDoc_Titulo").Value = "DM" Then
                        EspecieDoc = "02"
                    ElseIf .GridBoleto.Rows(l1).Cells("EspecieDoc_Titulo").Value = "RC" Then
                        EspecieDoc = "17"
                    ElseIf .GridBoleto.Rows(l1).Cells("EspecieDoc_Titulo").Value = "NP" Then
                        EspecieDoc = "12"
                    ElseIf .GridBoleto.Rows(l1).Cells("EspecieDoc_Titulo").Value = "NS" Then
                        EspecieDoc = "16"
                    ElseIf .GridBoleto.Rows(l1).Cells("EspecieDoc_Titulo").Value = "ND" Then
                        EspecieDoc = "19"
                    ElseIf .GridBoleto.Rows(l1).Cells("EspecieDoc_Titulo").Value = "DS" Then
                        EspecieDoc = "04"
                    End If

                    Dim Aceite = .GridBoleto.Rows(l1).Cells("Aceite_Titulo").Value
                    Select Case Aceite
                        Case Enumeradores.AceiteTitulo.Sim
                            Aceite = "A"

                        Case Else
                            Aceite = "N"
                    End Select

                    Dim TipoDoc As String = String.Empty
                    Select Case .GridBoleto.Rows(l1).Cells("ResponEmissao_Cedente").Value
                        Case Enumeradores.ResponEmissao.CliEmite
                            TipoDoc = "22"

                        Case Enumeradores.ResponEmissao.BancoEmite
                            TipoDoc = "11"

                        Case Enumeradores.ResponEmissao.BancoReemite
                            TipoDoc = "41"

                        Case Enumeradores.ResponEmissao.BancoNaoReemite
                            TipoDoc = "52"

                    End Select

                    Dim TipoTitulo As String = String.Empty
                    Select Case .GridBoleto.Rows(l1).Cells("CaracTitulo").Value
                        Case Enumeradores.CaracTitulo.Simples
                            TipoTitulo = "1"

                        Case Enumeradores.CaracTitulo.Vinculada
                            TipoTitulo = "2"

                        Case Enumeradores.CaracTitulo.Caucionada
                            TipoTitulo = "3"

                        Case Enumeradores.CaracTitulo.Descontada
                            TipoTitulo = "4"

                        Case Enumeradores.CaracTitulo.Vendor
                            TipoTitulo = "5"

                    End Select

                    Dim DataJuros As String
                    Dim ComJuros = .GridBoleto.Rows(l1).Cells("Carteira_Titulo").Value
                    If .GridBoleto.Rows(l1).Cells("ValorMoraJuros_Titulo").Value > 0 Then
                        If Not IsEmpty(.GridBoleto.Rows(l1).Cells("DataMoraJuros_Titulo").Value.ToString()) AndAlso .GridBoleto.Rows(l1).Cells("DataMoraJuros_Titulo").Value > Date.Now Then
                            DataJuros = String.Format("{0:ddMMyyyy}", .GridBoleto.Rows(l1).Cells("DataMoraJuros_Titulo").Value)
                        Else
                            DataJuros = "".FillLeft(8, "0")
                        End If
                    Else
                        DataJuros = "".FillLeft(8, "0")
                    End If

                    ' A discount date is kept only when a discount exists and its date is later
                    ' than now; otherwise the field is eight zeros.
                    Dim DataDesconto As String
                    If .GridBoleto.Rows(l1).Cells("ValorDesconto_Titulo").Value > 0 Then
                        If Not IsEmpty(.GridBoleto.Rows(l1).Cells("DataDesconto_Titulo").Value.ToString()) AndAlso .GridBoleto.Rows(l1).Cells("DataDesconto_Titulo").Value > Date.Now Then
                            DataDesconto = String.Format("{0:ddMMyyyy}", .GridBoleto.Rows(l1).Cells("DataDesconto_Titulo").Value)
                        Else
                            DataDesconto = "".FillLeft(8, "0")
                        End If
                    Else
                        DataDesconto = "".FillLeft(8, "0")
                    End If

                    Dim Protesto As String
                    If Not IsEmpty(.GridBoleto.Rows(l1).Cells("DataProtesto_Titulo").Value.ToString()) AndAlso .GridBoleto.Rows(l1).Cells("DataProtesto_Titulo").Value > .GridBoleto.Rows(l1).Cells("Vencimento_Titulo").Value Then
                        Protesto = String.Format("{0:dd}", .GridBoleto.Rows(l1).Cells("DataProtesto_Titulo").Value.Date.Subtract(.GridBoleto.Rows(l1).Cells("Vencimento_Titulo").Value.Date))
                    Else
                        Protesto = "00"
                    End If

                    ' Incremented before the P segment is written and again before the Q segment,
                    ' so each pair gets consecutive numbers.
                    contSeq += 1

                    'Detalhe P
                    trans.Append(.GridBoleto.Rows(l1).Cells("numero_banco").Value.ToString().ZeroFill_BOL(3)) ' 1-3 - Código do Banco
                    trans.Append("0001") '4-7 - Lote de Serviço: '0001' 
                    trans.Append("3") '8 - Tipo de Registro: '3' 
                    trans.AppendFormat("{0:00000}", contSeq) '9-13 - Nº Sequencial do Registro
                    trans.Append("P") '14 - Código Segmento do Registro Detalhe: 'P'
                    trans.Append(" ") '15 - Brancos
                    trans.Append(CodigoOcorrenciaOriginal) '16-17 - Código de Movimento de Remessa
                    trans.Append(Agencia) '18-22 - Código da Agência Mantenedora da Conta
                    trans.Append(.GridBoleto.Rows(l1).Cells("AgenciaDigito_Cedente").Value.ToString.FillLeft(1, " ")) '23 - Dígito Verificador da Agência
                    trans.Append(Conta.FillLeft(12, " ")) '24-35 - Número da Conta Corrente
                    trans.Append(.GridBoleto.Rows(l1).Cells("ContaDigito_Cedente").Value.ToString.FillLeft(1, "0")) '36 - Dígito Verificador da Conta Corrente
                    trans.Append("".FillLeft(1, " ")) '37 - Dígito Verificador da Ag/Conta: ' '
                    'nosso numero deve ter 11 posições
                    trans.Append(RemoveCe(.GridBoleto.Rows(l1).Cells("NossoNum_Titulo").Value.ToString).ToString.FillLeft(11, " ")) 'Código do Título no Banco
                    trans.Append("".FillLeft(9, " "))
                    trans.Append("1") 'Carteira: 1=simples, 2=vinculada, 3=caucionada, 4=descontada
                    trans.Append("1") 'Forma de cadastramento
                    trans.Append("1") 'Tipo de Documento
                    trans.Append("2") 'Identificação de Emissão do Título: 2 = Cliente Emite
                    trans.Append("2") 'Identificação da Entrega: 2 = Cliente Distribui
                    trans.AppendFormat(.GridBoleto.Rows(l1).Cells("NumeroDocumento_Titulo").Value.ToString().FillLeft(15, " ")) 'Número do Documento
                    trans.AppendFormat("{0:ddMMyyyy}", .GridBoleto.Rows(l1).Cells("Vencimento_Titulo").Value) 'Data de Vencimento do Título
                    trans.Append(ToDecimalString(.GridBoleto.Rows(l1).Cells("ValorDocumento_Titulo").Value, 15, 2)) 'Valor Nominal do Título
                    trans.Append("".FillLeft(5, "0")) 'Agência Encarregada da Cobrança: '00000'
                    trans.Append(" ") 'Dígito Verificador da Agência: ' ' 
                    trans.AppendFormat("02") 'Espécie do Título: '02' Duplicata Mercantil
                    trans.AppendFormat("N") 'Aceite
                    trans.AppendFormat("{0:ddMMyyyy}", .GridBoleto.Rows(l1).Cells("DataDocumento_Titulo").Value) 'Data da Emissão do Título
                    'Tem Juros?
                    trans.Append(If(.GridBoleto.Rows(l1).Cells("ValorMoraJuros_Titulo").Value > 0, "1"c, "3"c)) 'Código dos Juros de Mora
                    ' The interest date field is sent as zeros. The code before it is 1 when a
                    ' mora value exists and 3 otherwise.
                    trans.Append("00000000") 'Data dos Juros de Mora: '00000000'
                    trans.Append(ToDecimalString(.GridBoleto.Rows(l1).Cells("ValorMoraJuros_Titulo").Value, 15, 2)) 'Juros de Mora por Dia/Taxa
                    trans.Append("0") 'Código do Desconto 1: '0'
                    ' Applies the same rule that built DataDesconto: the date goes out only for a
                    ' positive discount whose date is in the future.
                    trans.Append(If(.GridBoleto.Rows(l1).Cells("ValorDesconto_Titulo").Value > 0, (If(.GridBoleto.Rows(l1).Cells("DataDesconto_Titulo").Value > Date.Now, DataDesconto, "00000000")), "00000000")) 'Data do Desconto 1
                    trans.Append("".FillLeft(15, "0")) 'Valor/Percentual a ser Concedido
                    trans.Append("".FillLeft(15, "0")) 'Valor do IOF a ser Recolhido
                    trans.Append("".FillLeft(15, "0")) 'Valor do Abatimento
                    ' The identification is the document number, a slash and the parcel padded to
                    ' three digits, as in "123/002", filled to 25.
                    trans.Append((.GridBoleto.Rows(l1).Cells("NumeroDocumento_Titulo").Value.ToString() & "/" & .GridBoleto.Rows(l1).Cells("Parcela_Titulo").Value.ToString().PadLeft(3, "0"c)).FillLeft(25, " ")) 'Identificação do Título na Empresa
                    Dim Dias As Integer = 0
                    ' Protest code "1" means a protest date more than five days after the due
                    ' date, "2" means one to five days, and "3" means no later protest date. The
                    ' day count follows in two characters and stays 0 without a protest. Ten days
                    ' after the due date gives "1" followed by 10.
                    If Not IsEmpty(.GridBoleto.Rows(l1).Cells("DataProtesto_Titulo").Value.ToString()) AndAlso .GridBoleto.Rows(l1).Cells("DataProtesto_Titulo").Value > .GridBoleto.Rows(l1).Cells("Vencimento_Titulo").Value Then
                        Select Case CInt((DateValue(.GridBoleto.Rows(l1).Cells("DataProtesto_Titulo").Value.ToString()) - DateValue(.GridBoleto.Rows(l1).Cells("Vencimento_Titulo").Value)).TotalDays)
                            Case Is > 5
                                trans.Append("1")
                            Case Is <= 5
                                trans.Append("2")
                            Case Else
                                trans.Append("3")
                        End Select
                        Dias = (DateValue(.GridBoleto.Rows(l1).Cells("DataProtesto_Titulo").Value.ToString()) - DateValue(.GridBoleto.Rows(l1).Cells("Vencimento_Titulo").Value)).TotalDays
                    Else
                        trans.Append("3")
                    End If
                    trans.Append(Dias.ToString().FillRight(2, "0")) 'Número de Dias para Protesto
                    trans.Append("1") 'Código para Baixa/Devolução: '1' (baixar/devolver)
                    trans.Append("".FillLeft(3, " ")) 'Número de Dias para Baixa/Devolução: '   '
                    trans.Append("09") 'Código de Moeda: '09' (Real)
                    trans.Append("".FillLeft(10, "0")) 'Uso Exclusivo da empresa
                    trans.Append(" ") 'Uso Exclusivo da FEBRABAN/CNAB: Brancos
                    contSeq += 1

                    'Detalhe Q
                    trans.Append(Environment.NewLine)
                    trans.Append(.GridBoleto.Rows(l1).Cells("numero_banco").Value.ToString().ZeroFill_BOL(3)) ' 1-3 - Código do Banco
                    trans.Append("0001") '4-7 - Lote de Serviço: '0001' 
                    trans.Append("3") '8 - Tipo de Registro: '3' 
                    trans.AppendFormat("{0:00000}", contSeq) '9-13 - Nº Sequencial do Registro
                    trans.Append("Q") '14 - Código Segmento do Registro Detalhe: 'Q'
                    trans.Append(" ") '15 - Brancos
                    trans.Append(CodigoOcorrenciaOriginal) '16-17 - Código de Movimento de Remessa
                    ' Compares the cell with the Juridica enum value; anything else is sent as
                    ' type 1.
                    trans.Append(If(.GridBoleto.Rows(l1).Cells("Pessoa_Sacado").Value = Enumeradores.Pessoa.Juridica, "2", "1")) 'Tipo de inscrição do Pagador: Juridica=2 fisica=1
                    trans.Append(.GridBoleto.Rows(l1).Cells("CNPJCPF_Sacado").Value.ToString.OnlyNumbers.FillRight(15, "0")) 'Número de Inscrição do Pagador
                    trans.Append(RemoveCe(.GridBoleto.Rows(l1).Cells("Nome_Sacado").Value.ToString()).ToString.FillLeft(40, " ")) 'Nome do Pagador
                    trans.Append(String.Format("{0} {1} {2}", .GridBoleto.Rows(l1).Cells("Logradouro_Sacado").Value, .GridBoleto.Rows(l1).Cells("Numero_Sacado").Value, .GridBoleto.Rows(l1).Cells("Complemento_Sacado").Value).FillLeft(38, " ")) 'Endereço Completo
                    trans.Append("".FillLeft(2, " "))
                    trans.Append(.GridBoleto.Rows(l1).Cells("Bairro_Sacado").Value.ToString.FillLeft(15, " ")) 'Bairro
                    trans.Append(.GridBoleto.Rows(l1).Cells("CEP_Sacado").Value.ToString.OnlyNumbers.FillRight(8, "0")) 'CEP
                    trans.Append(.GridBoleto.Rows(l1).Cells("Cidade_Sacado").Value.ToString.FillLeft(15, " ")) 'Cidade
                    trans.Append(.GridBoleto.Rows(l1).Cells("UF_Sacado").Value.ToString.FillLeft(2, " ")) 'Estado
                    trans.Append("0") 'Tipo do sacador avalista
                    trans.Append("".FillLeft(15, "0")) 'Número de Inscrição do sacador avalista
                    trans.Append("".FillLeft(40, " ")) 'Nome do sacador avalista
                    trans.Append("".FillLeft(3, "0")) 'Código do Banco Correspondente na compensação: opcional
                    trans.Append("".FillLeft(20, " ")) 'Nosso Número no Banco Correspondente: opcional
                    trans.Append("".FillLeft(8, " ")) 'Uso do Banco: opcional

                Else
                    Exit For
                End If
            Next
        End With

        ' The count is replaced rather than added to: segment records plus 2.
        ParentBoleto.registros = Val(contSeq) + 2

        Return trans.ToString
    End Function

    ''' <summary>
    ''' Writes the lot trailer only: bank, lot 0001, type 5, nine blanks and oRegistros as six
    ''' digits, padded with 92 zeros and 125 blanks to 3 + 4 + 1 + 9 + 6 + 92 + 125 = 240 columns.
    ''' </summary>
    Public Function GerarRegistroTrailler240(ByVal oRegistros As Integer) As String
        Dim trailler As New StringBuilder
        With oFormBoleto
            'Trailer do lote
            trailler.AppendFormat("{0:000}", .GridBoleto.Rows(0).Cells("Numero_Banco").Value) '01 - Código do Banco na compensação
            trailler.Append("0001") '02 - Lote de Serviço: '0001'
            trailler.Append("5") '03 - Tipo de Registro: '5'
            trailler.Append("".FillLeft(9, " ")) '04 - Reservado (uso Banco): brancos
            trailler.AppendFormat("{0:000000}", oRegistros) '05 - Quantidade de registros
            trailler.Append("".FillLeft(92, "0"))
            trailler.Append("".FillLeft(125, " "))
        End With

        Return trailler.ToString
    End Function

#End Region

End Class
End Namespace
