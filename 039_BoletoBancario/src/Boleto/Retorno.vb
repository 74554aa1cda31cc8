' Turns the lines of a bank return file into typed records and then into one flat list of slips. A
' caller builds LeitorRetornoCnab240BancoDoBrasil or LeitorRetornoCnab400BancoDoBrasil with the
' file's lines, calls ProcessarRetorno, and hands the result to a RetornoGenerico constructor,
' which maps each slip to a RetornoDetalheGenerico and names its movement code. The readers cut
' every field by the 1-based inclusive positions of ExtrairValorDaLinha, convert numbers with the
' BoletoBr helpers and divide money fields by 100. In CNAB 240 a segment U is attached to the last
' slip read, so it must follow its segment T.
Namespace Boleto

#Region "CNAB 240"

    ''' <summary>File header (record type 0) of a CNAB 240 return file.</summary>
    Public Class HeaderRetornoCnab240
        Public Property CodigoBanco As Integer
        Public Property LoteServico As String
        Public Property CodigoRegistro As Integer
        Public Property TipoInscricaoEmpresa As Integer
        ''' <summary>
        ''' Kept as text so the leading zeros of the registration number survive.
        ''' </summary>
        Public Property NumeroInscricaoEmpresa As String
        Public Property Convenio As String
        Public Property ConvenioNumeroCobranca As String
        Public Property CedenteCobranca As Integer
        Public Property CarteiraCobranca As Integer
        Public Property VariacaoCarteiraCobranca As Integer
        Public Property CodigoAgencia As Integer
        Public Property DvAgenciaConta As String
        Public Property ContaCorrente As String
        Public Property DvContaCorrente As String
        Public Property NomeDoBeneficiario As String
        Public Property NomeDoBanco As String
        Public Property CodigoRemessaRetorno As Integer
        ''' <summary>
        ''' Holds DateTime.MinValue when the file's date field is zero, blank or not a real date,
        ''' because LerHeader passes the empty Date? through Convert.ToDateTime instead of failing.
        ''' </summary>
        Public Property DataGeracaoGravacao As DateTime
        Public Property HoraGeracaoGravacao As Integer
        Public Property NumeroSequencial As Integer
        Public Property VersaoLayout As String
        Public Property Densidade As String
        Public Property UsoBanco As String
        Public Property UsoEmpresa As String
        Public Property UsoFebraban As String
    End Class

    ''' <summary>Lot header (record type 1).</summary>
    Public Class HeaderLoteRetornoCnab240
        Public Property CodigoBanco As Integer
        Public Property LoteServico As String
        Public Property CodigoRegistro As Integer
        Public Property TipoOperacao As String
        Public Property TipoServico As Integer
        Public Property VersaoLayoutLote As Integer
        Public Property TipoInscricaoEmpresa As Integer
        Public Property NumeroInscricaoEmpresa As String
        Public Property Convenio As String
        Public Property CodigoAgencia As Integer
        Public Property DvCodigoAgencia As String
        Public Property ContaCorrente As String
        Public Property DvContaCorrente As String
        Public Property DvAgenciaConta As String
        Public Property NomeDoBeneficiario As String
        Public Property Mensagem1 As String
        Public Property Mensagem2 As String
        Public Property NumeroRemessaRetorno As String
        Public Property DataGeracaoGravacao As DateTime
        Public Property DataDeCredito As DateTime
    End Class

    ''' <summary>Detail segment T (record type 3): the slip, its payer and the bank's fee.</summary>
    Public Class DetalheSegmentoTRetornoCnab240
        Public Property CodigoBanco As Integer
        Public Property LoteServico As String
        Public Property CodigoRegistro As Integer
        Public Property NumeroRegistro As Integer
        Public Property CodigoSegmento As String
        Public Property CodigoMovimento As Integer
        Public Property Agencia As Integer
        Public Property DigitoAgencia As String
        ''' <summary>
        ''' Long rather than Integer because the account field spans twelve digits (positions 24 to
        ''' 35), more than Integer can hold.
        ''' </summary>
        Public Property ContaCorrente As Long
        Public Property DigitoContaCorrente As String
        Public Property DvAgenciaConta As String
        Public Property IdentificacaoTitulo As String
        Public Property CodigoCarteira As Integer
        Public Property NumeroDocumento As String
        Public Property DataVencimento As DateTime
        ''' <summary>
        ''' In reais after the reader divides the 15-digit field by 100: "000000000012345" gives
        ''' 123.45.
        ''' </summary>
        Public Property ValorTitulo As Decimal
        Public Property BancoCobradorRecebedor As Integer
        Public Property AgenciaCobradoraRecebedora As Integer
        Public Property DvAgenciaCobradoraRecebedora As String
        Public Property IdentificacaoTituloNaEmpresa As String
        Public Property Moeda As Integer
        Public Property TipoInscricaoSacado As Integer
        ''' <summary>
        ''' Long because the payer's registration field has fifteen digits, enough for a CNPJ with
        ''' padding.
        ''' </summary>
        Public Property NumeroInscricaoSacado As Long
        Public Property NomeSacado As String
        Public Property NumeroContrato As Long
        Public Property ValorTarifas As Decimal
        Public Property MotivoOcorrencia As String
        Public Property UsoFebraban As String
    End Class

    ''' <summary>Detail segment U (record type 3): what was paid and when.</summary>
    Public Class DetalheSegmentoURetornoCnab240
        Public Property CodigoBanco As Integer
        Public Property LoteServico As String
        Public Property CodigoRegistro As Integer
        Public Property NumeroRegistro As Integer
        Public Property CodigoSegmento As String
        Public Property CodigoMovimento As Integer
        Public Property JurosMultaEncargos As Decimal
        Public Property ValorDescontoConcedido As Decimal
        Public Property ValorAbatimentoConcedido As Decimal
        Public Property ValorIofRecolhido As Decimal
        Public Property ValorPagoPeloSacado As Decimal
        Public Property ValorLiquidoASerCreditado As Decimal
        Public Property ValorOutrasDespesas As Decimal
        Public Property ValorOutrosCreditos As Decimal
        ''' <summary>
        ''' Like the other dates of the segment, DateTime.MinValue when the file's field is zero or
        ''' blank.
        ''' </summary>
        Public Property DataOcorrencia As DateTime
        Public Property DataCredito As DateTime
        Public Property CodigoOcorrenciaPagador As String
        Public Property DataOcorrenciaPagador As DateTime
        Public Property ValorOcorrenciaPagador As Decimal
        Public Property ComplementoOcorrenciaPagador As String
        Public Property CodigoBancoCompensacao As Integer
        Public Property NossoNumeroBancoCompensacao As String
    End Class

    ''' <summary>Lot trailer (record type 5).</summary>
    Public Class TrailerLoteRetornoCnab240
        Public Property CodigoBanco As Integer
        Public Property LoteServico As String
        Public Property CodigoRegistro As Integer
        ''' <summary>
        ''' Six-digit count read from positions 18 to 23 of the lot trailer; blanks read as 0.
        ''' </summary>
        Public Property QtdRegistrosLote As Integer
    End Class

    ''' <summary>File trailer (record type 9).</summary>
    Public Class TrailerRetornoCnab240
        Public Property CodigoBanco As Integer
        Public Property LoteServico As String
        Public Property CodigoRegistro As Integer
        Public Property QtdLotesArquivo As Integer
        Public Property QtdRegistrosArquivo As Integer
        Public Property QtdContasConc As Integer
    End Class

    ''' <summary>One slip of a CNAB 240 return: its segment T and the segment U that follows it.</summary>
    Public Class DetalheRetornoCnab240
        Public Property SegmentoT As DetalheSegmentoTRetornoCnab240
        ''' <summary>
        ''' Nothing when the file has a segment T with no segment U after it; RetornoGenerico then
        ''' reads an empty segment U in its place.
        ''' </summary>
        Public Property SegmentoU As DetalheSegmentoURetornoCnab240
    End Class

    Public Class RetornoCnab240
        Public Property Header As HeaderRetornoCnab240
        ''' <summary>
        ''' Header, HeaderLote, TrailerLote and Trailer each keep only the last record of their type
        ''' read, so a file with several lots keeps the header and trailer of the last lot while
        ''' RegistrosDetalhe gathers the slips of every lot.
        ''' </summary>
        Public Property HeaderLote As HeaderLoteRetornoCnab240
        ''' <summary>
        ''' Created with the object, so it is never Nothing; one entry per segment T, in file order.
        ''' </summary>
        Public Property RegistrosDetalhe As New List(Of DetalheRetornoCnab240)
        Public Property TrailerLote As TrailerLoteRetornoCnab240
        Public Property Trailer As TrailerRetornoCnab240
    End Class

    ''' <summary>
    ''' Reads a CNAB 240 return file of the FEBRABAN layout (the one Banco do Brasil follows) by the
    ''' record type at position 8 and, in the details, the segment at position 14.
    ''' </summary>
    Public Class LeitorRetornoCnab240BancoDoBrasil

        ''' <summary>
        ''' The caller's list itself, held by reference: ProcessarRetorno reads it only when called,
        ''' so changes made before then are seen, and a Nothing list makes the For Each throw
        ''' NullReferenceException.
        ''' </summary>
        Private ReadOnly _linhas As List(Of String)

        Public Sub New(ByVal linhasArquivo As List(Of String))
            _linhas = linhasArquivo
        End Sub

        ''' <summary>
        ''' Walks the lines once, in order, into a fresh RetornoCnab240 on each call; a bad record
        ''' length, an orphan segment U or a numeric field with non-digit text ends the whole read
        ''' with an exception and no partial result.
        ''' </summary>
        Public Function ProcessarRetorno() As RetornoCnab240
            Dim retorno As New RetornoCnab240
            For Each linha As String In _linhas
                ' Blank lines, such as an empty last line, are skipped before the length check so
                ' they don't abort the read.
                If String.IsNullOrWhiteSpace(linha) Then Continue For
                ' Every other line must be exactly 240 characters, trailing blanks included; a
                ' line one character short or long stops here instead of shifting every field
                ' after it.
                If linha.Length <> 240 Then Throw New Exception("Registro do arquivo de retorno com " & linha.Length & " posições; o layout CNAB 240 pede 240.")
                ' Position 8 holds the record type; a type character not listed here is passed
                ' over without effect.
                Select Case linha.ExtrairValorDaLinha(8, 8)
                    Case "0"
                        retorno.Header = LerHeader(linha)
                    Case "1"
                        retorno.HeaderLote = LerHeaderLote(linha)
                    Case "3"
                        ' Position 14 holds the segment letter, upper-cased so "t" and "T" both
                        ' match; segments other than T and U are passed over.
                        Select Case linha.ExtrairValorDaLinha(14, 14).ToUpper
                            Case "T"
                                ' Each segment T opens a new slip, with SegmentoU left Nothing
                                ' until its U arrives.
                                retorno.RegistrosDetalhe.Add(New DetalheRetornoCnab240 With {.SegmentoT = LerSegmentoT(linha)})
                            Case "U"
                                ' A U is accepted only while the last slip still lacks one: a U
                                ' before any T, or a second U after one T, throws rather than
                                ' being dropped or overwriting the first.
                                If retorno.RegistrosDetalhe.Count = 0 OrElse retorno.RegistrosDetalhe.Last.SegmentoU IsNot Nothing Then
                                    Throw New Exception("Segmento U sem o segmento T que o precede no arquivo de retorno.")
                                End If
                                retorno.RegistrosDetalhe.Last.SegmentoU = LerSegmentoU(linha)
                        End Select
                    Case "5"
                        ' Built inline: from a lot trailer only the bank, the lot and the record
                        ' count are read.
                        retorno.TrailerLote = New TrailerLoteRetornoCnab240 With {
                            .CodigoBanco = linha.ExtrairValorDaLinha(1, 3).BoletoBrToInt(),
                            .LoteServico = linha.ExtrairValorDaLinha(4, 7),
                            .CodigoRegistro = 5,
                            .QtdRegistrosLote = linha.ExtrairValorDaLinha(18, 23).BoletoBrToInt()}
                    Case "9"
                        ' File trailer counts sit in three six-digit fields: lots at 18 to 23,
                        ' records at 24 to 29, accounts at 30 to 35.
                        retorno.Trailer = New TrailerRetornoCnab240 With {
                            .CodigoBanco = linha.ExtrairValorDaLinha(1, 3).BoletoBrToInt(),
                            .LoteServico = linha.ExtrairValorDaLinha(4, 7),
                            .CodigoRegistro = 9,
                            .QtdLotesArquivo = linha.ExtrairValorDaLinha(18, 23).BoletoBrToInt(),
                            .QtdRegistrosArquivo = linha.ExtrairValorDaLinha(24, 29).BoletoBrToInt(),
                            .QtdContasConc = linha.ExtrairValorDaLinha(30, 35).BoletoBrToInt()}
                End Select
            Next
            Return retorno
        End Function

        Private Shared Function LerHeader(ByVal linha As String) As HeaderRetornoCnab240
            ' Each date field goes through ToDateTimeFromDdMmAaaa, whose empty Date? reaches
            ' Convert.ToDateTime as Nothing and becomes DateTime.MinValue, so a zero date such as
            ' "00000000" does not throw; blank numeric fields give 0.
            Return New HeaderRetornoCnab240 With {
                .CodigoBanco = linha.ExtrairValorDaLinha(1, 3).BoletoBrToInt(),
                .LoteServico = linha.ExtrairValorDaLinha(4, 7),
                .CodigoRegistro = 0,
                .TipoInscricaoEmpresa = linha.ExtrairValorDaLinha(18, 18).BoletoBrToInt(),
                .NumeroInscricaoEmpresa = linha.ExtrairValorDaLinha(19, 32),
                .Convenio = linha.ExtrairValorDaLinha(33, 52),
                .CodigoAgencia = linha.ExtrairValorDaLinha(53, 57).BoletoBrToInt(),
                .ContaCorrente = linha.ExtrairValorDaLinha(59, 70),
                .DvContaCorrente = linha.ExtrairValorDaLinha(71, 71),
                .DvAgenciaConta = linha.ExtrairValorDaLinha(72, 72),
                .NomeDoBeneficiario = linha.ExtrairValorDaLinha(73, 102),
                .NomeDoBanco = linha.ExtrairValorDaLinha(103, 132),
                .CodigoRemessaRetorno = linha.ExtrairValorDaLinha(143, 143).BoletoBrToInt(),
                .DataGeracaoGravacao = Convert.ToDateTime(linha.ExtrairValorDaLinha(144, 151).ToDateTimeFromDdMmAaaa()),
                .NumeroSequencial = linha.ExtrairValorDaLinha(158, 163).BoletoBrToInt(),
                .VersaoLayout = linha.ExtrairValorDaLinha(164, 166)}
        End Function

        Private Shared Function LerHeaderLote(ByVal linha As String) As HeaderLoteRetornoCnab240
            ' The company registration here spans positions 19 to 33, one position wider than in
            ' the file header, and the generation and credit dates become DateTime.MinValue when
            ' zero.
            Return New HeaderLoteRetornoCnab240 With {
                .CodigoBanco = linha.ExtrairValorDaLinha(1, 3).BoletoBrToInt(),
                .LoteServico = linha.ExtrairValorDaLinha(4, 7),
                .CodigoRegistro = 1,
                .TipoOperacao = linha.ExtrairValorDaLinha(9, 9),
                .TipoServico = linha.ExtrairValorDaLinha(10, 11).BoletoBrToInt(),
                .NumeroInscricaoEmpresa = linha.ExtrairValorDaLinha(19, 33),
                .Convenio = linha.ExtrairValorDaLinha(34, 53),
                .NomeDoBeneficiario = linha.ExtrairValorDaLinha(74, 103),
                .NumeroRemessaRetorno = linha.ExtrairValorDaLinha(184, 191),
                .DataGeracaoGravacao = Convert.ToDateTime(linha.ExtrairValorDaLinha(192, 199).ToDateTimeFromDdMmAaaa()),
                .DataDeCredito = Convert.ToDateTime(linha.ExtrairValorDaLinha(200, 207).ToDateTimeFromDdMmAaaa())}
        End Function

        Private Shared Function LerSegmentoT(ByVal linha As String) As DetalheSegmentoTRetornoCnab240
            ' Money fields are 15 digits with two implied decimals, each divided by 100; the
            ' account and the payer registration are read as Long because their fields are wider
            ' than Integer allows.
            Return New DetalheSegmentoTRetornoCnab240 With {
                .CodigoBanco = linha.ExtrairValorDaLinha(1, 3).BoletoBrToInt(),
                .LoteServico = linha.ExtrairValorDaLinha(4, 7),
                .CodigoRegistro = 3,
                .NumeroRegistro = linha.ExtrairValorDaLinha(9, 13).BoletoBrToInt(),
                .CodigoSegmento = "T",
                .CodigoMovimento = linha.ExtrairValorDaLinha(16, 17).BoletoBrToInt(),
                .Agencia = linha.ExtrairValorDaLinha(18, 22).BoletoBrToInt(),
                .DigitoAgencia = linha.ExtrairValorDaLinha(23, 23),
                .ContaCorrente = linha.ExtrairValorDaLinha(24, 35).BoletoBrToLong(),
                .DigitoContaCorrente = linha.ExtrairValorDaLinha(36, 36),
                .IdentificacaoTitulo = linha.ExtrairValorDaLinha(38, 57),
                .CodigoCarteira = linha.ExtrairValorDaLinha(58, 58).BoletoBrToInt(),
                .NumeroDocumento = linha.ExtrairValorDaLinha(59, 73),
                .DataVencimento = Convert.ToDateTime(linha.ExtrairValorDaLinha(74, 81).ToDateTimeFromDdMmAaaa()),
                .ValorTitulo = linha.ExtrairValorDaLinha(82, 96).BoletoBrToDecimal() / 100,
                .BancoCobradorRecebedor = linha.ExtrairValorDaLinha(97, 99).BoletoBrToInt(),
                .AgenciaCobradoraRecebedora = linha.ExtrairValorDaLinha(100, 104).BoletoBrToInt(),
                .IdentificacaoTituloNaEmpresa = linha.ExtrairValorDaLinha(106, 130),
                .TipoInscricaoSacado = linha.ExtrairValorDaLinha(133, 133).BoletoBrToInt(),
                .NumeroInscricaoSacado = linha.ExtrairValorDaLinha(134, 148).BoletoBrToLong(),
                .NomeSacado = linha.ExtrairValorDaLinha(149, 188),
                .ValorTarifas = linha.ExtrairValorDaLinha(199, 213).BoletoBrToDecimal() / 100,
                .MotivoOcorrencia = linha.ExtrairValorDaLinha(214, 223)}
        End Function

        Private Shared Function LerSegmentoU(ByVal linha As String) As DetalheSegmentoURetornoCnab240
            ' Eight consecutive 15-digit money fields run from position 18 to 137, each divided by
            ' 100 ("000000000001050" gives 10.50), followed by the occurrence and credit dates,
            ' which become DateTime.MinValue when zero.
            Return New DetalheSegmentoURetornoCnab240 With {
                .CodigoBanco = linha.ExtrairValorDaLinha(1, 3).BoletoBrToInt(),
                .LoteServico = linha.ExtrairValorDaLinha(4, 7),
                .CodigoRegistro = 3,
                .NumeroRegistro = linha.ExtrairValorDaLinha(9, 13).BoletoBrToInt(),
                .CodigoSegmento = "U",
                .CodigoMovimento = linha.ExtrairValorDaLinha(16, 17).BoletoBrToInt(),
                .JurosMultaEncargos = linha.ExtrairValorDaLinha(18, 32).BoletoBrToDecimal() / 100,
                .ValorDescontoConcedido = linha.ExtrairValorDaLinha(33, 47).BoletoBrToDecimal() / 100,
                .ValorAbatimentoConcedido = linha.ExtrairValorDaLinha(48, 62).BoletoBrToDecimal() / 100,
                .ValorIofRecolhido = linha.ExtrairValorDaLinha(63, 77).BoletoBrToDecimal() / 100,
                .ValorPagoPeloSacado = linha.ExtrairValorDaLinha(78, 92).BoletoBrToDecimal() / 100,
                .ValorLiquidoASerCreditado = linha.ExtrairValorDaLinha(93, 107).BoletoBrToDecimal() / 100,
                .ValorOutrasDespesas = linha.ExtrairValorDaLinha(108, 122).BoletoBrToDecimal() / 100,
                .ValorOutrosCreditos = linha.ExtrairValorDaLinha(123, 137).BoletoBrToDecimal() / 100,
                .DataOcorrencia = Convert.ToDateTime(linha.ExtrairValorDaLinha(138, 145).ToDateTimeFromDdMmAaaa()),
                .DataCredito = Convert.ToDateTime(linha.ExtrairValorDaLinha(146, 153).ToDateTimeFromDdMmAaaa())}
        End Function

    End Class

#End Region

#Region "CNAB 400"

    ''' <summary>One slip (detail record 1 or 7) of a CNAB 400 return file.</summary>
    Public Class DetalheRetornoCnab400
        Public Property InscricaoSacado As String
        ''' <summary>
        ''' Text of 17 positions, kept with its leading zeros.
        ''' </summary>
        Public Property NossoNumero As String
        Public Property CodigoOcorrencia As Integer
        ''' <summary>
        ''' Read from a six-position ddMMyy field, so the century comes from the culture's
        ''' two-digit-year rule; a zero date gives DateTime.MinValue.
        ''' </summary>
        Public Property DataOcorrencia As DateTime
        Public Property NumeroDocumento As String
        Public Property DataVencimento As DateTime
        Public Property ValorTitulo As Decimal
        Public Property DataCredito As DateTime
        ''' <summary>
        ''' Seven digits with two implied decimals: "0000250" gives 2.50.
        ''' </summary>
        Public Property ValorTarifa As Decimal
        Public Property ValorRecebido As Decimal
    End Class

    Public Class RetornoCnab400
        ''' <summary>
        ''' Text from positions 77 to 79 of the header record; stays Nothing when the file has no
        ''' type 0 record.
        ''' </summary>
        Public Property CodigoBanco As String
        Public Property RegistrosDetalhe As New List(Of DetalheRetornoCnab400)
    End Class

    ''' <summary>
    ''' Reads a CNAB 400 return file in Banco do Brasil's layout: the bank from the header (positions
    ''' 77 to 79) and one slip from each detail record (type 1 or 7).
    ''' </summary>
    Public Class LeitorRetornoCnab400BancoDoBrasil

        ''' <summary>
        ''' The caller's list, read only when ProcessarRetorno runs.
        ''' </summary>
        Private ReadOnly _linhas As List(Of String)

        Public Sub New(ByVal linhasArquivo As List(Of String))
            _linhas = linhasArquivo
        End Sub

        ''' <summary>
        ''' Builds a fresh result on each call; here the record type is at position 1, and any type
        ''' other than 0, 1 and 7, the trailer included, is passed over.
        ''' </summary>
        Public Function ProcessarRetorno() As RetornoCnab400
            Dim retorno As New RetornoCnab400
            For Each linha As String In _linhas
                If String.IsNullOrWhiteSpace(linha) Then Continue For
                ' Every non-blank line must be exactly 400 characters, or the whole read stops.
                If linha.Length <> 400 Then Throw New Exception("Registro do arquivo de retorno com " & linha.Length & " posições; o layout CNAB 400 pede 400.")
                Select Case linha.ExtrairValorDaLinha(1, 1)
                    Case "0"
                        ' A later header record would replace this value, so only the last one is
                        ' kept.
                        retorno.CodigoBanco = linha.ExtrairValorDaLinha(77, 79)
                    Case "1", "7"
                        ' Detail types 1 and 7 are read with the same positions; money fields have
                        ' two implied decimals and are divided by 100, and the dates are
                        ' six-position ddMMyy fields.
                        retorno.RegistrosDetalhe.Add(New DetalheRetornoCnab400 With {
                            .InscricaoSacado = linha.ExtrairValorDaLinha(4, 17),
                            .NossoNumero = linha.ExtrairValorDaLinha(64, 80),
                            .CodigoOcorrencia = linha.ExtrairValorDaLinha(109, 110).BoletoBrToInt(),
                            .DataOcorrencia = Convert.ToDateTime(linha.ExtrairValorDaLinha(111, 116).ToDateTimeFromDdMmAa()),
                            .NumeroDocumento = linha.ExtrairValorDaLinha(117, 126),
                            .DataVencimento = Convert.ToDateTime(linha.ExtrairValorDaLinha(147, 152).ToDateTimeFromDdMmAa()),
                            .ValorTitulo = linha.ExtrairValorDaLinha(153, 165).BoletoBrToDecimal() / 100,
                            .DataCredito = Convert.ToDateTime(linha.ExtrairValorDaLinha(176, 181).ToDateTimeFromDdMmAa()),
                            .ValorTarifa = linha.ExtrairValorDaLinha(182, 188).BoletoBrToDecimal() / 100,
                            .ValorRecebido = linha.ExtrairValorDaLinha(254, 266).BoletoBrToDecimal() / 100})
                End Select
            Next
            Return retorno
        End Function

    End Class

#End Region

#Region "Genérico"

    ''' <summary>One slip of a return file, whatever its layout, as the settling screen lists it.</summary>
    Public Class RetornoDetalheGenerico
        ''' <summary>
        ''' The text members start as "" so a list shown on screen never meets Nothing, even for a
        ''' member a constructor leaves unset.
        ''' </summary>
        Public Property CodigoDoBanco As String = ""
        Public Property NossoNumero As String = ""
        Public Property NumeroDocumento As String = ""
        Public Property NomeSacado As String = ""
        Public Property InscricaoSacado As String = ""
        Public Property DataVencimento As DateTime
        Public Property ValorDocumento As Decimal
        Public Property ValorRecebido As Decimal
        Public Property ValorTarifaCustas As Decimal
        ''' <summary>
        ''' Nullable, but both constructors always give it a value: a date missing in the file, or a
        ''' CNAB 240 slip with no segment U, arrives as DateTime.MinValue rather than Nothing.
        ''' </summary>
        Public Property DataCredito As Date?
        Public Property CodigoMovimento As String = ""
        Public Property MensagemOcorrenciaRetornoBancario As String = ""
    End Class

    ''' <summary>A return file of either layout as one list of slips.</summary>
    Public Class RetornoGenerico

        Public Property RegistrosDetalhe As New List(Of RetornoDetalheGenerico)

        ''' <summary>
        ''' One entry per slip, in file order; numeric codes go back to fixed-width text, so bank 1
        ''' becomes "001" and movement 6 becomes "06".
        ''' </summary>
        Public Sub New(ByVal retorno As RetornoCnab240)
            For Each detalhe As DetalheRetornoCnab240 In retorno.RegistrosDetalhe
                Dim t As DetalheSegmentoTRetornoCnab240 = detalhe.SegmentoT
                ' A slip whose U never came gets an empty segment U, so ValorRecebido reads 0 and
                ' DataCredito DateTime.MinValue instead of a NullReferenceException.
                Dim u As DetalheSegmentoURetornoCnab240 = If(detalhe.SegmentoU, New DetalheSegmentoURetornoCnab240)
                ' InscricaoSacado: type 1 pads to 11 digits (CPF), any other type to 14 (CNPJ), so
                ' 123 with type 2 gives "00000000000123"; a zero registration gives "" instead of
                ' a row of zeros.
                RegistrosDetalhe.Add(New RetornoDetalheGenerico With {
                    .CodigoDoBanco = t.CodigoBanco.ToString("000"),
                    .NossoNumero = t.IdentificacaoTitulo,
                    .NumeroDocumento = t.NumeroDocumento,
                    .NomeSacado = t.NomeSacado,
                    .InscricaoSacado = If(t.NumeroInscricaoSacado = 0, "", t.NumeroInscricaoSacado.ToString(If(t.TipoInscricaoSacado = 1, "00000000000", "00000000000000"))),
                    .DataVencimento = t.DataVencimento,
                    .ValorDocumento = t.ValorTitulo,
                    .ValorRecebido = u.ValorPagoPeloSacado,
                    .ValorTarifaCustas = t.ValorTarifas,
                    .DataCredito = u.DataCredito,
                    .CodigoMovimento = t.CodigoMovimento.ToString("00"),
                    .MensagemOcorrenciaRetornoBancario = DescricaoMovimento(t.CodigoMovimento)})
            Next
        End Sub

        ''' <summary>
        ''' The bank code comes from the file header, the same for every slip, and "" when there was
        ''' none. InscricaoSacado loses its leading zeros, so "00012345678901" gives "12345678901"
        ''' and all zeros give "". NomeSacado stays "" because the CNAB 400 reader does not read a
        ''' name.
        ''' </summary>
        Public Sub New(ByVal retorno As RetornoCnab400)
            For Each detalhe As DetalheRetornoCnab400 In retorno.RegistrosDetalhe
                RegistrosDetalhe.Add(New RetornoDetalheGenerico With {
                    .CodigoDoBanco = If(retorno.CodigoBanco, ""),
                    .NossoNumero = detalhe.NossoNumero,
                    .NumeroDocumento = detalhe.NumeroDocumento,
                    .InscricaoSacado = detalhe.InscricaoSacado.TrimStart("0"c),
                    .DataVencimento = detalhe.DataVencimento,
                    .ValorDocumento = detalhe.ValorTitulo,
                    .ValorRecebido = detalhe.ValorRecebido,
                    .ValorTarifaCustas = detalhe.ValorTarifa,
                    .DataCredito = detalhe.DataCredito,
                    .CodigoMovimento = detalhe.CodigoOcorrencia.ToString("00"),
                    .MensagemOcorrenciaRetornoBancario = DescricaoMovimento(detalhe.CodigoOcorrencia)})
            Next
        End Sub

        ''' <summary>The FEBRABAN name of a return movement code.</summary>
        Private Shared Function DescricaoMovimento(ByVal codigo As Integer) As String
            ' Both layouts share this one table: 6 gives "Liquidação", while a code not listed,
            ' such as 7, gives "Ocorrência 07".
            Select Case codigo
                Case 2 : Return "Entrada confirmada"
                Case 3 : Return "Entrada rejeitada"
                Case 6 : Return "Liquidação"
                Case 9 : Return "Baixa"
                Case 12 : Return "Confirmação de recebimento de instrução de abatimento"
                Case 14 : Return "Confirmação de recebimento de instrução de alteração de vencimento"
                Case 17 : Return "Liquidação após baixa ou liquidação de título não registrado"
                Case 19 : Return "Confirmação de recebimento de instrução de protesto"
                Case 23 : Return "Remessa a cartório"
                Case 25 : Return "Protestado e baixado"
                Case 28 : Return "Débito de tarifas/custas"
                Case Else : Return "Ocorrência " & codigo.ToString("00")
            End Select
        End Function

    End Class

#End Region

End Namespace
