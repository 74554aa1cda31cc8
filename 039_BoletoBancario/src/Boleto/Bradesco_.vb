' Builds and reads collection-slip (boleto) data for one parent BoletoSolar. On the sending side
' it works out the check digits, the displayed nosso número, the barcode and the typed line, then
' stores the result as one row in a form's grid. The Gerar* methods later turn the grid rows into
' CNAB 400 or CNAB 240 remittance text. The caller joins the header, detail and trailer blocks,
' and the record count travels through ParentBoleto.registros. On the return side,
' LerArquivoRetorno picks a 240- or 400-column reader from the first line's length, and the Obter*
' methods parse single CNAB 240 records by fixed columns.
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports System.Linq
Imports BoletoBancario.Boleto.Enumeradores
Imports System.Text
Imports Extencoes_Solar.Solar.Extencao

Namespace Boleto
Public Class Bradesco_
    ''' <summary>
    ''' Holds the barcode check digit that Mod11 produces in FormataCodigoBarra.
    ''' FormataLinhaDigitavel reads it as the fourth group, so the barcode step must run first. It
    ''' is declared without a type, so it is an Object.
    ''' </summary>
    Dim _digitoAutoConferenciaBoleto
    Dim _digitoAutoConferenciaCodigoBarras
    ''' <summary>
    ''' Set by FormatarBoleto to the nosso número check digit, which is either a digit or "P".
    ''' </summary>
    Dim _digitoAutoConferenciaNossoNumero
    ''' <summary>
    ''' Each instance owns its own form. Its GridBoleto gains one row per AdicionaBoleto call and is
    ''' the only data source the Gerar* methods read, so the header, detail and trailer of one file
    ''' must come from the same instance.
    ''' </summary>
    Dim oFormBoleto As New frmBoleto1
    ''' <summary>
    ''' A copy of the nosso número check digit that AdicionaBoleto writes into the grid row. It
    ''' stays empty until FormatarBoleto runs.
    ''' </summary>
    Dim oDVnn As String = ""
    ''' <summary>
    ''' The parent supplies every boleto value read and written here. The setter is private, so this
    ''' link cannot be replaced after construction.
    ''' </summary>
    Sub New(ByVal parent As BoletoBancario.Boleto.BoletoSolar)
        ParentBoleto = parent
    End Sub


#Region "Properties"
    Private _LinhasArquivo As New List(Of String)
    Public Property LinhasArquivo() As List(Of String)
        Get
            Return Me._LinhasArquivo
        End Get
        Set(ByVal value As List(Of String))
            Me._LinhasArquivo = value
        End Set
    End Property
    Private m_Parent As BoletoBancario.Boleto.BoletoSolar
    Public Property ParentBoleto() As BoletoBancario.Boleto.BoletoSolar
        Get
            Return Me.m_Parent
        End Get
        Private Set(ByVal value As BoletoSolar)
            Me.m_Parent = value
        End Set
    End Property
    Private m_Modulo As New CalcDigito
    Public Property Modulo() As CalcDigito
        Get
            Return Me.m_Modulo
        End Get
        Set(ByVal value As CalcDigito)
            Me.m_Modulo = value
        End Set
    End Property
#End Region

#Region "Retorno"

#Region "Arquivo"
    ''' <summary>
    ''' Picks the return-file reader from the length of the first line only: 240 characters use the
    ''' CNAB 240 reader, 400 use the CNAB 400 reader, and any other length throws with that length
    ''' in the message. Later lines are not checked here. Both branches wrap the reader's result in
    ''' a RetornoGenerico, so callers get one type whichever layout arrives.
    ''' </summary>
    Public Function LerArquivoRetorno(ByVal linhasArquivo As List(Of String)) As RetornoGenerico

        ' Null and empty lists are rejected before First is touched; First on an empty list would
        ' throw InvalidOperationException.
        If linhasArquivo Is Nothing OrElse Not linhasArquivo.Any Then
            Throw New ApplicationException("Arquivo informado é inválido.")
        End If

        If linhasArquivo.First.Length = 240 Then
            Dim leitor = New LeitorRetornoCnab240BancoDoBrasil(linhasArquivo)
            Dim retornoCnab = leitor.ProcessarRetorno
            Dim result = New RetornoGenerico(retornoCnab)
            Return result
        ElseIf linhasArquivo.First.Length = 400 Then
            Dim leitor = New LeitorRetornoCnab400BancoDoBrasil(linhasArquivo)
            Dim retornoCnab = leitor.ProcessarRetorno
            Dim result = New RetornoGenerico(retornoCnab)
            Return result
        Else
            Throw New Exception("Arquivo de RETORNO com " & linhasArquivo.First.Length & " posições, não é suportado.")
        End If
    End Function
#End Region

#Region "Header"
    ''' <summary>
    ''' Parses a CNAB 240 file header. Each ExtrairValorDaLinha pair is a 1-based start and end
    ''' column, so (8, 8) is one character and (1, 3) is three. Columns are read without checking
    ''' the line length. Numeric fields go through BoletoBrToInt, while text fields stay as raw,
    ''' space-padded strings.
    ''' </summary>
    Public Function ObterHeader(ByVal linha As String) As HeaderRetornoCnab240

        Dim header As New HeaderRetornoCnab240
        With header
            .CodigoBanco = ExtrairValorDaLinha(linha, 1, 3).BoletoBrToInt()
            .LoteServico = ExtrairValorDaLinha(linha, 4, 7)
            .CodigoRegistro = ExtrairValorDaLinha(linha, 8, 8).BoletoBrToInt()
            .TipoInscricaoEmpresa = ExtrairValorDaLinha(linha, 18, 18).BoletoBrToInt()
            .NumeroInscricaoEmpresa = ExtrairValorDaLinha(linha, 19, 32)
            .Convenio = ExtrairValorDaLinha(linha, 33, 52)
            .ConvenioNumeroCobranca = ExtrairValorDaLinha(linha, 33, 41)
            .CedenteCobranca = ExtrairValorDaLinha(linha, 42, 45).BoletoBrToInt()
            .CarteiraCobranca = ExtrairValorDaLinha(linha, 46, 47).BoletoBrToInt()
            .VariacaoCarteiraCobranca = ExtrairValorDaLinha(linha, 48, 50).BoletoBrToInt()
            .CodigoAgencia = ExtrairValorDaLinha(linha, 53, 57).BoletoBrToInt()
            .DvAgenciaConta = ExtrairValorDaLinha(linha, 58, 58)
            .ContaCorrente = ExtrairValorDaLinha(linha, 59, 70)
            .DvContaCorrente = ExtrairValorDaLinha(linha, 71, 71)
            .DvAgenciaConta = ExtrairValorDaLinha(linha, 72, 72)
            .NomeDoBeneficiario = ExtrairValorDaLinha(linha, 73, 102)
            .NomeDoBanco = ExtrairValorDaLinha(linha, 103, 132)
            .CodigoRemessaRetorno = ExtrairValorDaLinha(linha, 143, 143).BoletoBrToInt()
            ' The 8-column date goes through the extension and then Convert.ToDateTime. A value
            ' that cannot become a date throws and aborts the whole header.
            .DataGeracaoGravacao = Convert.ToDateTime(ExtrairValorDaLinha(linha, 144, 151).ToDateTimeFromDdMmAa())
            .HoraGeracaoGravacao = ExtrairValorDaLinha(linha, 152, 157).BoletoBrToInt()
            .NumeroSequencial = ExtrairValorDaLinha(linha, 158, 163).BoletoBrToInt()
            .VersaoLayout = ExtrairValorDaLinha(linha, 164, 166)
            .Densidade = ExtrairValorDaLinha(linha, 167, 171)
            .UsoBanco = ExtrairValorDaLinha(linha, 172, 191)
            .UsoEmpresa = ExtrairValorDaLinha(linha, 192, 211)
            .UsoFebraban = ExtrairValorDaLinha(linha, 212, 240)
        End With

        Return header
    End Function
#End Region

#Region "Header - Lote"
    ''' <summary>
    ''' Parses the lot header (record type 1) of a CNAB 240 return with the same column convention.
    ''' The two message fields, columns 104–143 and 144–183, are kept as raw 40-character text.
    ''' </summary>
    Public Function ObterHeaderLote(ByVal linha As String) As HeaderLoteRetornoCnab240
        Dim headerLote As New HeaderLoteRetornoCnab240
        With headerLote
            .CodigoBanco = ExtrairValorDaLinha(linha, 1, 3).BoletoBrToInt
            .LoteServico = ExtrairValorDaLinha(linha, 4, 7)
            .CodigoRegistro = ExtrairValorDaLinha(linha, 8, 8).BoletoBrToInt
            .TipoOperacao = ExtrairValorDaLinha(linha, 9, 9)
            .TipoServico = ExtrairValorDaLinha(linha, 10, 11).BoletoBrToInt
            .VersaoLayoutLote = ExtrairValorDaLinha(linha, 14, 16).BoletoBrToInt
            .TipoInscricaoEmpresa = ExtrairValorDaLinha(linha, 18, 18).BoletoBrToInt
            .NumeroInscricaoEmpresa = ExtrairValorDaLinha(linha, 19, 33)
            .Convenio = ExtrairValorDaLinha(linha, 34, 53)
            .CodigoAgencia = ExtrairValorDaLinha(linha, 54, 58).BoletoBrToInt
            .DvCodigoAgencia = ExtrairValorDaLinha(linha, 59, 59)
            .ContaCorrente = ExtrairValorDaLinha(linha, 60, 71)
            .DvContaCorrente = ExtrairValorDaLinha(linha, 72, 72)
            .DvAgenciaConta = ExtrairValorDaLinha(linha, 73, 73)
            .NomeDoBeneficiario = ExtrairValorDaLinha(linha, 74, 103)
            .Mensagem1 = ExtrairValorDaLinha(linha, 104, 143)
            .Mensagem2 = ExtrairValorDaLinha(linha, 144, 183)
            .NumeroRemessaRetorno = ExtrairValorDaLinha(linha, 184, 191)
            ' Both dates are 8-column day-month-four-digit-year fields. A blank or malformed field
            ' makes Convert.ToDateTime throw.
            .DataGeracaoGravacao = Convert.ToDateTime(ExtrairValorDaLinha(linha, 192, 199).ToDateTimeFromDdMmAaaa)
            .DataDeCredito = Convert.ToDateTime(ExtrairValorDaLinha(linha, 200, 207).ToDateTimeFromDdMmAaaa)
        End With

        Return headerLote
    End Function
#End Region

#Region "Detalhe - Segmento T"
    ''' <summary>
    ''' Parses a segment T detail line. It holds the title's identifiers: bank id in columns 38–57,
    ''' document number in 59–73 and the company's own id in 106–130. It also holds payer data and
    ''' the amounts. Money fields carry two implied decimals and are divided by 100, so
    ''' "000000000012345" in columns 82–96 becomes 123.45.
    ''' </summary>
    Public Function ObterRegistrosDetalheT(ByVal linha As String) As DetalheSegmentoTRetornoCnab240
        Dim detalheSegmentoT = New DetalheSegmentoTRetornoCnab240
        With detalheSegmentoT
            .CodigoBanco = ExtrairValorDaLinha(linha, 1, 3).BoletoBrToInt
            .LoteServico = ExtrairValorDaLinha(linha, 4, 7)
            .CodigoRegistro = ExtrairValorDaLinha(linha, 8, 8).BoletoBrToInt
            .NumeroRegistro = ExtrairValorDaLinha(linha, 9, 13).BoletoBrToInt
            .CodigoSegmento = ExtrairValorDaLinha(linha, 14, 14)
            .CodigoMovimento = ExtrairValorDaLinha(linha, 16, 17).BoletoBrToInt
            .Agencia = ExtrairValorDaLinha(linha, 18, 22).BoletoBrToInt
            .DigitoAgencia = ExtrairValorDaLinha(linha, 23, 23)
            .ContaCorrente = ExtrairValorDaLinha(linha, 24, 35).BoletoBrToInt
            .DigitoContaCorrente = ExtrairValorDaLinha(linha, 36, 36)
            .DvAgenciaConta = ExtrairValorDaLinha(linha, 37, 37)
            .IdentificacaoTitulo = ExtrairValorDaLinha(linha, 38, 57)
            .CodigoCarteira = ExtrairValorDaLinha(linha, 58, 58).BoletoBrToInt
            .NumeroDocumento = ExtrairValorDaLinha(linha, 59, 73)
            .ValorTitulo = ExtrairValorDaLinha(linha, 82, 96).BoletoBrToDecimal / 100
            .BancoCobradorRecebedor = ExtrairValorDaLinha(linha, 97, 99).BoletoBrToInt
            .AgenciaCobradoraRecebedora = ExtrairValorDaLinha(linha, 100, 104).BoletoBrToInt
            .DvAgenciaCobradoraRecebedora = ExtrairValorDaLinha(linha, 105, 105)
            .IdentificacaoTituloNaEmpresa = ExtrairValorDaLinha(linha, 106, 130)
            .Moeda = ExtrairValorDaLinha(linha, 131, 132).BoletoBrToInt
            .TipoInscricaoSacado = ExtrairValorDaLinha(linha, 133, 133).BoletoBrToInt
            ' Read as Long because a 15-digit payer document number does not fit in an Integer.
            .NumeroInscricaoSacado = ExtrairValorDaLinha(linha, 134, 148).BoletoBrToLong
            .NomeSacado = ExtrairValorDaLinha(linha, 149, 188)
            .NumeroContrato = ExtrairValorDaLinha(linha, 189, 198).BoletoBrToLong
            .ValorTarifas = ExtrairValorDaLinha(linha, 199, 213).BoletoBrToDecimal / 100
            .MotivoOcorrencia = ExtrairValorDaLinha(linha, 214, 223)
            .UsoFebraban = ExtrairValorDaLinha(linha, 224, 240)
        End With

        Return detalheSegmentoT
    End Function
#End Region

#Region "Detalhe - Segmento U"
    ''' <summary>
    ''' Parses a segment U detail line, which is mostly amounts and dates. Every value field is 15
    ''' columns with two implied decimals and is divided by 100, so "000000000001000" becomes 10.00.
    ''' </summary>
    Public Function ObterRegistrosDetalheU(ByVal linha As String) As DetalheSegmentoURetornoCnab240
        Dim detalheSegmentoU As New DetalheSegmentoURetornoCnab240
        With detalheSegmentoU
            .CodigoBanco = ExtrairValorDaLinha(linha, 1, 3).BoletoBrToInt
            .LoteServico = ExtrairValorDaLinha(linha, 4, 7)
            .CodigoRegistro = ExtrairValorDaLinha(linha, 8, 8).BoletoBrToInt
            .NumeroRegistro = ExtrairValorDaLinha(linha, 9, 13).BoletoBrToInt
            .CodigoSegmento = ExtrairValorDaLinha(linha, 14, 14)
            .CodigoMovimento = ExtrairValorDaLinha(linha, 16, 17).BoletoBrToInt
            .JurosMultaEncargos = ExtrairValorDaLinha(linha, 18, 32).BoletoBrToDecimal / 100
            .ValorDescontoConcedido = ExtrairValorDaLinha(linha, 33, 47).BoletoBrToDecimal / 100
            .ValorAbatimentoConcedido = ExtrairValorDaLinha(linha, 48, 62).BoletoBrToDecimal / 100
            .ValorIofRecolhido = ExtrairValorDaLinha(linha, 63, 77).BoletoBrToDecimal / 100
            .ValorPagoPeloSacado = ExtrairValorDaLinha(linha, 78, 92).BoletoBrToDecimal / 100
            .ValorLiquidoASerCreditado = ExtrairValorDaLinha(linha, 93, 107).BoletoBrToDecimal / 100
            .ValorOutrasDespesas = ExtrairValorDaLinha(linha, 108, 122).BoletoBrToDecimal / 100
            .ValorOutrosCreditos = ExtrairValorDaLinha(linha, 123, 137).BoletoBrToDecimal / 100
            ' Each of the three dates goes through Convert.ToDateTime, so any field the extension
            ' cannot turn into a date throws for the whole line.
            .DataOcorrencia = Convert.ToDateTime(ExtrairValorDaLinha(linha, 138, 145).ToDateTimeFromDdMmAa)
            .DataCredito = Convert.ToDateTime(ExtrairValorDaLinha(linha, 146, 153).ToDateTimeFromDdMmAa)
            .CodigoOcorrenciaPagador = ExtrairValorDaLinha(linha, 154, 157)
            .DataOcorrenciaPagador = Convert.ToDateTime(ExtrairValorDaLinha(linha, 158, 165).ToDateTimeFromDdMmAa)
            .ValorOcorrenciaPagador = ExtrairValorDaLinha(linha, 166, 180).BoletoBrToDecimal / 100
            .ComplementoOcorrenciaPagador = ExtrairValorDaLinha(linha, 181, 210)
            .CodigoBancoCompensacao = ExtrairValorDaLinha(linha, 211, 213).BoletoBrToInt
            .NossoNumeroBancoCompensacao = ExtrairValorDaLinha(linha, 214, 233)
        End With

        Return detalheSegmentoU
    End Function
#End Region

#Region "Trailer - Lote"
    ''' <summary>
    ''' The lot trailer only yields identification and the lot's record count from columns 18–23.
    ''' </summary>
    Public Function ObterTrailerLote(ByVal linha As String) As TrailerLoteRetornoCnab240
        Dim trailerLote As New TrailerLoteRetornoCnab240
        With trailerLote
            .CodigoBanco = ExtrairValorDaLinha(linha, 1, 3).BoletoBrToInt
            .LoteServico = ExtrairValorDaLinha(linha, 4, 7)
            .CodigoRegistro = ExtrairValorDaLinha(linha, 8, 8).BoletoBrToInt
            .QtdRegistrosLote = ExtrairValorDaLinha(linha, 18, 23).BoletoBrToInt
        End With
        Return trailerLote
    End Function
#End Region

#Region "Trailer"
    ''' <summary>
    ''' The file trailer yields the lot count (18–23), the record count (24–29) and the
    ''' QtdContasConc value from columns 30–35.
    ''' </summary>
    Public Function ObterTrailer(ByVal linha As String) As TrailerRetornoCnab240
        Dim trailer As New TrailerRetornoCnab240
        With trailer
            .CodigoBanco = ExtrairValorDaLinha(linha, 1, 3).BoletoBrToInt
            .LoteServico = ExtrairValorDaLinha(linha, 4, 7)
            .CodigoRegistro = ExtrairValorDaLinha(linha, 8, 8).BoletoBrToInt
            .QtdLotesArquivo = ExtrairValorDaLinha(linha, 18, 23).BoletoBrToInt
            .QtdRegistrosArquivo = ExtrairValorDaLinha(linha, 24, 29).BoletoBrToInt
            .QtdContasConc = ExtrairValorDaLinha(linha, 30, 35).BoletoBrToInt
        End With

        Return trailer
    End Function
#End Region
#End Region

#Region "REMESSA"

#Region "Registro Transação"
    ''' <summary>
    ''' Formats the current parent boleto and appends it to the grid as one row. FormatarBoleto runs
    ''' first because the row carries its outputs: barcode, typed line, nosso número check digit and
    ''' CodigoCedente. Calling this twice for the same parent adds two rows.
    ''' </summary>
    Public Sub AdicionaBoleto()
        FormatarBoleto()
        With oFormBoleto
            Dim _x = New List(Of String)()
            ' Default messages go into a scratch list first and are merged into
            ' ParentBoleto.Mensagem only when not already present. This keeps repeated calls for
            ' the same parent from duplicating lines.
            ParentBoleto.AdicionarMensagensPadroes(_x)

            Dim linha As String

            For Each linha In _x
                If Not ParentBoleto.Mensagem.Contains(linha) Then
                    ParentBoleto.Mensagem.Add(linha)
                End If
            Next


            ' Rows.Add fills cells by position, so this value order must match the grid's column
            ' order exactly. The Gerar* methods later read cells by name (for example
            ' "Convenio_Cedente" or "NossoNum_Titulo"), so adding or removing a value here shifts
            ' every later column. NossoNumero, CodigoCedente and Mensagem appear twice because two
            ' columns each take them.
            .GridBoleto.Rows.Add(ParentBoleto.logo, ParentBoleto.CodigoMora, ParentBoleto.Numero_Banco, ParentBoleto.Digito_Banco, ParentBoleto.Nome_Cedente, ParentBoleto.CodigoCedente, ParentBoleto.CodigoTransmissao, ParentBoleto.Agencia_Cedente, ParentBoleto.AgenciaDigito_Cedente, ParentBoleto.Conta_Cedente, ParentBoleto.ContaDigito_Cedente,
                                 ParentBoleto.Modalidade, ParentBoleto.Convenio_Cedente, ParentBoleto.ResponEmissao, Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Cedente), ParentBoleto.TipoInscricao_Cedente, ParentBoleto.Logradouro_Cedente, ParentBoleto.Logradouro_Sacado, ParentBoleto.NumeroRes, ParentBoleto.Complemento_Cedente, ParentBoleto.Bairro_Cedente, ParentBoleto.Cidade_Cedente, ParentBoleto.UF_Cedente,
                                  ParentBoleto.CEP_Cedente, ParentBoleto.Telefone_Cedente, ParentBoleto.Mensagem, ParentBoleto.NossoNumero, ParentBoleto.CodigoCedente, ParentBoleto.CodigoBarraBoleto, ParentBoleto.LinhaDigitada, ParentBoleto.TipoDocumento, ParentBoleto.Vencimento, ParentBoleto.DataDocumento, ParentBoleto.NumeroDocumento, ParentBoleto.TotalParcelas, ParentBoleto.Parcela,
                                  ParentBoleto.EspecieMod, ParentBoleto.EspecieDoc, ParentBoleto.Aceite, ParentBoleto.DataProcessamento, ParentBoleto.NossoNumero, ParentBoleto.Carteira, ParentBoleto.ValorDocumento, "Pagável preferencialmente na Rede Bradesco, Bradesco Expresso",
                                   ParentBoleto.ValorMoraJuros, ParentBoleto.ValorDesconto, ParentBoleto.ValorAbatimento, ParentBoleto.DataMoraJuros, ParentBoleto.DataDesconto, ParentBoleto.DataProtesto, ParentBoleto.DataAbatimento, ParentBoleto.PercentualMulta, ParentBoleto.Mensagem, CInt(ParentBoleto.OcorrenciaOriginal), ParentBoleto.Instrucao1, ParentBoleto.Instrucao2, ParentBoleto.TextoLivre,
                                  ParentBoleto.Nome_Sacado, ParentBoleto.CEP_Sacado, Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Sacado), ParentBoleto.Numero_Sacado, ParentBoleto.Complemento_Sacado, ParentBoleto.Bairro_Sacado, ParentBoleto.Cidade_Sacado, ParentBoleto.UF_Sacado, ParentBoleto.Email_Sacado, ParentBoleto.Fone_Sacado, ParentBoleto.CaracTitulo, ParentBoleto.Pessoa_Sacado, oDVnn, ParentBoleto.numeroSequencia, ParentBoleto.origem, ParentBoleto.postoCop)
        End With
        ' BoletoSolar.oDataGrid is shared. After these two lines it refers to this instance's
        ' grid, so it reflects whichever instance added a boleto most recently.
        BoletoSolar.oDataGrid = New DataGridView
        BoletoSolar.oDataGrid = oFormBoleto.GridBoleto
    End Sub

    ''' <summary>
    ''' Enforces the bank's rules on the parent and normalizes some fields. Accepted carteiras are
    ''' 02, 03, 06, 09 and 19, and 03 and 09 reject a zero value. An agência longer than 4 throws,
    ''' and a shorter one is left-padded with zeros ("12" → "0012"); a conta longer than 7 throws.
    ''' This runs at the end of FormatarBoleto, so its padding and date defaults only affect what is
    ''' read after it.
    ''' </summary>
    Public Sub ValidaBoletoComNormasBanco()
        'arquivo de Remessa

        If ParentBoleto.Carteira <> "02" AndAlso ParentBoleto.Carteira <> "03" AndAlso ParentBoleto.Carteira <> "06" AndAlso ParentBoleto.Carteira <> "09" AndAlso ParentBoleto.Carteira <> "19" Then
            Throw New NotImplementedException("Carteira não implementada. Carteiras implementadas 02, 03, 06, 09, 19.")
        End If

        If ParentBoleto.Carteira = "03" Then
            If ParentBoleto.ValorDocumento = 0 Then
                Throw New NotImplementedException("Para a carteira 03, o valor do boleto n�o pode ser igual a zero")
            End If
        End If

        If ParentBoleto.Carteira = "09" Then
            If ParentBoleto.ValorDocumento = 0 Then
                Throw New NotImplementedException("Para a carteira 09, o valor do boleto não pode ser igual a zero")
            End If
        End If

        If ParentBoleto.Agencia_Cedente.Length > 4 Then
            Throw New NotImplementedException("A quantidade de dígitos da Agência " & Convert.ToString(ParentBoleto.Agencia_Cedente) & ", deve ser de 4 números.")
        Else
            If ParentBoleto.Agencia_Cedente.Length < 4 Then
                ParentBoleto.Agencia_Cedente = ParentBoleto.Agencia_Cedente.PadLeft(4, "0"c)
            End If
        End If

        If ParentBoleto.Conta_Cedente.Length > 7 Then
            Throw New NotImplementedException("A quantidade de dígitos da Conta " & Convert.ToString(ParentBoleto.Conta_Cedente) & ", deve ser de 07 números.")
        Else
            If ParentBoleto.Conta_Cedente.Length < 7 Then


                Dim Conta As String
                Dim contaa = ParentBoleto.Conta_Cedente.ToString
                Conta = contaa
                ParentBoleto.Conta_Cedente = Conta

            End If
        End If

        ' A date equal to Nothing (its default value) is replaced with the current moment, and the
        ' same rule applies to DataDocumento below.
        If ParentBoleto.DataProcessamento = Nothing Then
            ParentBoleto.DataProcessamento = DateTime.Now
        End If

        If ParentBoleto.DataDocumento = Nothing Then
            ParentBoleto.DataDocumento = DateTime.Now
        End If

    End Sub

    ''' <summary>
    ''' The minimum checks before any formatting: carteira must not be Nothing (an empty string
    ''' passes) and the document number must be non-empty.
    ''' </summary>
    Public Sub ValidaDadosEssenciaisDoBoleto()
        If ParentBoleto.Carteira Is Nothing Then
            Throw New ApplicationException("Informe a carteira de cobrança.")
        End If

        If String.IsNullOrEmpty(ParentBoleto.NumeroDocumento) Then
            Throw New ApplicationException("Número do documento não consta no boleto.")
        End If
    End Sub

    ''' <summary>
    ''' Check digit over the carteira followed by the nosso número exactly as given, using weights 2
    ''' to 7 from the right; the algorithm is Mod11Bradesco.
    ''' </summary>
    Public Function CalcularDigitoNossoNumero(ByVal carteira As String, ByVal NossoNumero As String) As String
        Return Mod11Bradesco(carteira & NossoNumero, 7)
    End Function
    ''' <summary>
    ''' The overload FormatarBoleto uses. CInt drops leading zeros, so carteira "09" with nosso
    ''' número "0025" becomes "0925", and a non-numeric nosso número makes CInt throw. Worked
    ''' example from the right: 5·2 + 2·3 + 9·4 + 0·5 = 52, 52 mod 11 = 8, and 11 − 8 gives "3".
    ''' </summary>
    Public Function CalcularDigitoNossoNumero() As String
        Return Mod11Base7Bradesco(ParentBoleto.Carteira & CInt(ParentBoleto.NossoNumero), 7)
    End Function

    ''' <summary>
    ''' Modulus-11 check digit with weights 2, 3 … b starting at the rightmost digit and restarting
    ''' at 2 after b. A remainder of 0 gives "0" and 1 gives "P"; otherwise the result is 11 minus
    ''' the remainder, so the outputs are "0", "P" or "1" to "9". Any non-digit character in seq
    ''' makes Convert.ToInt32 throw.
    ''' </summary>
    Public Shared Function Mod11Base7Bradesco(ByVal seq As String, ByVal b As Integer) As String
        'Módulo 11 Base 7 especifico IMB e Caixa Federal
        Dim soma As Integer = 0
        Dim peso As Integer = 2
        Dim i As Integer
        Dim dv As Integer
        For i = seq.Length To 1 Step -1
            soma += Convert.ToInt32(Mid(seq, i, 1)) * peso

            If peso = b Then     'modulo 7
                peso = 2
            Else
                peso += 1
            End If 'ic
        Next i
        dv = soma Mod 11
        'no Bradesco, Real e Rural quando o DV do Nosso Número é 1 será representado por P
        If dv = 0 Then
            Return "0"
        ElseIf dv = 1 Then
            Return "P"
        Else
            Return (11 - dv).ToString()
        End If
    End Function

    ''' <summary>
    ''' Modulus-11 with weights 7 down to 2 starting at the leftmost digit, wrapping back to 7. A
    ''' remainder of 0 returns 0. A remainder of 1 adds one to the last digit (9 wraps to 0) and
    ''' recomputes recursively; otherwise the result is 11 minus the remainder. Example "123": 7 +
    ''' 12 + 15 = 34, remainder 1, so "124" is tried: 7 + 12 + 20 = 39, remainder 6, result 5.
    ''' </summary>
    Public Shared Function Mod11Base7BRB(ByVal seq As String) As Integer

        Dim soma As Integer = 0
        Dim peso As Integer = 7
        Dim i As Integer
        Dim dv As Integer
        For i = 0 To seq.Length - 1
            soma += Convert.ToInt32(Mid(seq, i + 1, 1)) * peso
            If peso = 2 Then
                peso = 7
            Else
                peso -= 1
            End If 'ic
        Next i
        dv = soma Mod 11
        'real = 11- resto
        If dv > 0 Then
            If dv = 1 Then
                Dim nDv As Integer = BoletoBrToInt(ExtrairValorDaLinha(seq, seq.Length, seq.Length))
                nDv += 1
                If nDv = 10 Then
                    nDv = 0
                End If
                seq = ExtrairValorDaLinha(seq, 1, seq.Length - 1) & nDv
                dv = Mod11Base7BRB(seq)
            Else
                dv = 11 - dv
            End If
        End If
        Return dv
    End Function

    ''' <summary>
    ''' Rejects null, empty and all-zero document numbers ("000" trims to empty). Other values are
    ''' left-padded with zeros to 10 characters, and longer values pass through unchanged.
    ''' </summary>
    Public Sub FormataNumeroDocumento()
        If String.IsNullOrEmpty(ParentBoleto.NumeroDocumento) OrElse String.IsNullOrEmpty(ParentBoleto.NumeroDocumento.TrimStart("0"c)) Then
            Throw New Exception("Número do Documento não foi informado.")
        Else
            ParentBoleto.NumeroDocumento = ParentBoleto.NumeroDocumento.PadLeft(10, "0"c)
        End If
    End Sub
    ''' <summary>
    ''' Builds the displayed nosso número as carteira " / " convenio, a 4-digit date code, a 4-digit
    ''' sequence, then " - " and the DV_NNumero digit. Example: carteira "09", convenio "123", a
    ''' document date on the 75th day of a year ending in 4 (code "0754") and NossoNumero "25" (Val
    ''' gives "0025"). The check-digit input is "0912307540025", the digit is 7, and the result is
    ''' "09 / 12307540025 - 7".
    ''' </summary>
    Public Sub FormataNossoNumero()

        ParentBoleto.SetNossoNumeroFormatado(ExtencaoSolar.ZeroFill(ParentBoleto.NossoNumero, 10))
        Dim nDv = DV_NNumero(ParentBoleto.Carteira & FillLeft(ParentBoleto.Convenio_Cedente, 3, "0"c) & DataVencimento(FormatDateTime(ParentBoleto.DataDocumento, DateFormat.ShortDate)) & ExtencaoSolar.ZeroFill(Val(ParentBoleto.NossoNumero).ToString, 4))

        ParentBoleto.SetNossoNumeroFormatado(FillLeft(ParentBoleto.Carteira, 2, "0"c) & " / " & FillLeft(ParentBoleto.Convenio_Cedente, 3, "0"c) & DataVencimento(FormatDateTime(ParentBoleto.DataDocumento, DateFormat.ShortDate)) & ExtencaoSolar.ZeroFill(Val(ParentBoleto.NossoNumero).ToString, 4) & " - " & nDv)

    End Sub
    ''' <summary>
    ''' Removes every occurrence of each character in Caracteres from Texto. Each pass deletes one
    ''' occurrence, and PosicaoAtual is stepped back so the same character is tried again until
    ''' InStr finds none. Example: ("1.234.5", ".") gives "1234.5", then "12345". With an empty
    ''' Caracteres the loop never runs and the result is an empty string, not Texto.
    ''' </summary>
    Private Function CarRemove(ByVal Texto As String, ByVal Caracteres As String) As String
        Dim PosicaoAtual As Integer, UltimaPosicao As Integer, j As Integer, ContJ As Integer
        Dim NovoTexto As String, Car As String

        NovoTexto = ""

        'Pegar a posição do caracter na String
        For PosicaoAtual = 1 To Len(Caracteres)
            Car = Mid(Caracteres, PosicaoAtual, 1)
            UltimaPosicao = 1
            ContJ = 1

            ' Texto does not change inside the inner loop, so every iteration finds the same
            ' position and the pass removes exactly one occurrence.
            If InStr(ContJ, Texto, Car) > 0 Then
                'Se achar a posição, tirar esse caracter da string

                For j = 1 To Len(Texto)
                    UltimaPosicao = InStr(ContJ, Texto, Car)
                    NovoTexto = Mid(Texto, 1, UltimaPosicao - 1) & Mid(Texto, UltimaPosicao + 1)
                    ContJ = UltimaPosicao
                Next j

                Texto = NovoTexto
                ' Decrementing the loop variable makes Next revisit this character on the
                ' shortened Texto.
                PosicaoAtual -= 1

            Else
                ' This branch copies Texto into the result. That is how earlier removals carry
                ' forward when the current character is absent.
                NovoTexto = Texto
            End If
        Next

        CarRemove = NovoTexto


    End Function

    ''' <summary>
    ''' Modulus-11 over the digits from the right with weights cycling 2 to 7, after spaces and dots
    ''' are removed. A remainder of 0 gives 0, a remainder of 1 (11 − 1 = 10) gives "P", and
    ''' otherwise the result is 11 minus the remainder. Example "0912307540025": the weighted sum is
    ''' 180, 180 mod 11 = 4, so the digit is 7. Any other non-digit left in the string makes the
    ''' multiplication fail to convert.
    ''' </summary>
    Private Function DV_NNumero(ByVal StrNumero As String) As String
        'StrNumero é dada sem DV
        Dim i As Integer, x As Integer, Total As Integer, Peso As Integer
        Dim Numeros As String
        Peso = 2
        Total = 0

        'Formatação do Número, removendo o " " e o "."
        StrNumero = CarRemove(StrNumero, " ")
        StrNumero = CarRemove(StrNumero, ".")
        For i = 1 To Len(StrNumero)

            ' Right(StrNumero, i) followed by its first character is the i-th digit counted from
            ' the right.
            Numeros = Mid(Right(StrNumero, i), 1, 1)

            If Peso > 7 Then
                Peso = 2
                x = 0
            End If

            x = Numeros * Peso
            Total = Total + x
            Peso = Peso + 1
        Next i

        Dim Resultado As Integer
        Resultado = Total Mod 11

        '=====================================================================
        'Se o Resultado = 0 Então o Resto será 0
        'Se o Resultado = 1 Então o Resto será P
        'Se o Resultado > 1 Então o Resto será 11 - Resultado

        If Resultado = 0 Then : DV_NNumero = 0 : Exit Function : End If
        Resultado = 11 - Resultado : If Resultado = 10 Then : DV_NNumero = "P" : Exit Function : End If
        DV_NNumero = Resultado
        '=====================================================================

    End Function


    ''' <summary>
    ''' Turns a date string into a 4-digit code: the day of the year followed by the last digit of
    ''' the year, zero-padded. It slices day, month and year by position, so it assumes the
    ''' short-date format is dd/MM/yyyy. Example: the 75th day of a year ending in 4 gives "75"
    ''' &amp; "4" = 754, formatted as "0754"; day 300 would give four digits without padding.
    ''' </summary>
    Private Function DataVencimento(ByVal DataV As String) As String
        DataV = FormatDateTime(DataV, DateFormat.ShortDate)

        Dim FDataV As String, FatorStr As String, Fator As Integer, sAno As String

        Dim AnoBase As String, TotalDias As String

        'Vamos deixar a data no formato do Visual Basic, para poder pegar o ano
        FDataV = Right(DataV, 4) & "/" & Mid(DataV, 4, 2) & "/" & Left(DataV, 2)

        ' DateDiff from 31 December of the previous year gives the day of the year, counting 1
        ' January as 1.
        AnoBase = Val(Left(FDataV, 4) - 1) & "/12/31"
        TotalDias = Int(DateDiff("d", AnoBase, FDataV))


        'A próxima parte do algoritmo é pegar os 3 primeiros digitos do fator do vencimento e concatenando com a data de vencimento
        FatorStr = Left(TotalDias, 3) + Mid(DataV, 10, 4)

        Fator = CInt(FatorStr)

        'O Fator pode ter 4 dígitos
        'A rotina abaixo é para garantir que o Fator seja mostrado com 4 dígitos.

        sAno = String.Format("{0:0000}", Fator)

        Return sAno

    End Function

    ''' <summary>
    ''' Due-date factor: the number of days from the fixed base date to the due date. Past 9999 days
    ''' the value wraps, because each loop pass moves the base 9000 days later (the expression
    ''' reduces to base + 9000); day 10000 therefore yields 1000. First, a due date more than 5500
    ''' days after or 3000 days before today throws. Today comes from the clock, so the same due
    ''' date can pass or fail depending on when this runs.
    ''' </summary>
    Public Shared Function FatorVencimento(ByVal DataVencimento As DateTime) As Long
        Dim FatorBase As New System.DateTime(1997, 10, 7)
        Dim DataAtual As New System.DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day)
        Dim Dias = DateDiff(DateInterval.Day, DataAtual, DataVencimento)

        If (Dias > 5500) OrElse (Dias < -3000) Then
            Throw New Exception("Data do vencimento fora do range de utilização proposto pela CENEGESC. Comunicado FEBRABAN de n° 082/2012 de 14/06/2012")
        End If

        Do While DataVencimento > FatorBase.AddDays(9999)
            FatorBase = DataVencimento.AddDays(-(DateDiff(DateInterval.Day, FatorBase, DataVencimento) - 9999 - 1 + 1000))
        Loop

        Return DateDiff(DateInterval.Day, FatorBase, DataVencimento)

    End Function
    ''' <summary>
    ''' The same algorithm as Mod11Base7Bradesco written as a While loop. Given the same seq and b,
    ''' both return the same digit or "P".
    ''' </summary>
    Private Function Mod11Bradesco(ByVal seq As String, ByVal b As Integer) As String
        'Módulo 11 Base 7 especifico IMB, CIA e Caixa Federal
        Dim soma As Integer = 0
        Dim peso As Integer = 2
        Dim i As Integer = seq.Length
        While i > 0
            Dim nSeq As Integer = Convert.ToInt32(Mid(seq, i, 1))
            soma += nSeq * peso
            If peso <> b Then
                peso += 1
            Else
                peso = 2
            End If
            i -= 1
        End While
        Dim dv As Integer = soma Mod 11
        Select Case dv
            Case 0
                Mod11Bradesco = "0"

            Case 1
                Mod11Bradesco = "P"

            Case Else
                Dim nDigVerific As Integer
                nDigVerific = 11 - dv
                Mod11Bradesco = nDigVerific.ToString()

        End Select
    End Function

    ''' <summary>
    ''' Barcode check digit: weights 2 to b from the right, then dv = 11 − (sum mod 11). Remainders
    ''' 0, 1 and 10 all produce 1, so the result is always between 1 and 9. Example: remainder 2
    ''' gives 9, and remainder 0 gives 11, which becomes 1.
    ''' </summary>
    Public Shared Function Mod11(ByVal seq As String, ByVal b As Integer) As Integer
        Dim soma As Integer = 0
        Dim peso As Integer = 2
        Dim dv As Integer
        For i As Integer = seq.Length To 1 Step -1
            soma += Convert.ToInt32(Mid(seq, i, 1)) * peso
            If peso = b Then
                peso = 2
            Else
                peso += 1
            End If 'ic
        Next i
        dv = 11 - (soma Mod 11)
        If dv > 9 OrElse dv = 0 OrElse dv = 1 Then
            dv = 1
        End If
        Return dv
    End Function

    ''' <summary>
    ''' Builds the barcode from the bank number, "9", the 4-digit due factor, the 10-digit value in
    ''' cents and the 25-character free field. It then inserts the Mod11 check digit (weights up to
    ''' 9) as the fifth character, giving 44 characters with a 3-digit bank number. Carteira 06 with
    ''' a zero value writes "0000" instead of the factor, and any other carteira throws. The check
    ''' digit is kept in _digitoAutoConferenciaBoleto for the typed line.
    ''' </summary>
    Public Sub FormataCodigoBarra()
        ' "f" gives two decimals, and removing both possible separators leaves the cents whatever
        ' the culture: 1234.5 becomes "123450", then "0000123450" after padding.
        Dim valor = ParentBoleto.ValorDocumento.ToString("f").Replace(",", "").Replace(".", "")
        valor = valor.PadLeft(10, "0"c)

        If ParentBoleto.Carteira = "02" OrElse ParentBoleto.Carteira = "03" OrElse ParentBoleto.Carteira = "09" OrElse ParentBoleto.Carteira = "19" Then
            ParentBoleto.CodigoBarraBoleto = String.Format("{0}{1}{2}{3}{4}", ParentBoleto.Numero_Banco, "9", FatorVencimento(ParentBoleto.Vencimento), valor, FormataCampoLivre())
        ElseIf ParentBoleto.Carteira = "06" Then
            If ParentBoleto.ValorDocumento = 0 Then
                ParentBoleto.CodigoBarraBoleto = String.Format("{0}{1}0000{2}{3}", ParentBoleto.Numero_Banco, "9", valor, FormataCampoLivre())
            Else
                ParentBoleto.CodigoBarraBoleto = String.Format("{0}{1}{2}{3}{4}", ParentBoleto.Numero_Banco, "9", FatorVencimento(ParentBoleto.Vencimento), valor, FormataCampoLivre())
            End If
        Else
            Throw New Exception("Carteira ainda não implementada.")
        End If

        Me._digitoAutoConferenciaBoleto = Mod11(ParentBoleto.CodigoBarraBoleto, 9)

        ' 4 - Digito Verificador do Código de Barras - CÁLCULO MÓDULO 11
        ' Calcula o DV do codigo de barras (posição 5 do código)
        ParentBoleto.CodigoBarraBoleto = Left(ParentBoleto.CodigoBarraBoleto, 4) & Me._digitoAutoConferenciaBoleto & Mid(ParentBoleto.CodigoBarraBoleto, 5, 44)


    End Sub

    ''' <summary>
    ''' Builds the free field: agência padded to 4, carteira, 11 characters of nosso número, conta
    ''' padded to 7, then "0". "/", "-" and spaces are stripped and characters 3–13 kept. For "09 /
    ''' 12307540025 - 7" the stripped text is "09123075400257" and the kept part is "12307540025".
    ''' The padding here works independently of ValidaBoletoComNormasBanco, which pads later.
    ''' </summary>
    Function FormataCampoLivre() As String


        Dim NossoNumero As String = ParentBoleto.NossoNumero.Replace("/", "").Replace("-", "").Replace(" ", "")
        'Exemplo de como deve ser o Nosso Número sem DV
        '09/0000025-0


        'Deve ser utilizado apenas do 3ª ao 12ª dígito
        Dim NN As String = Mid(NossoNumero, 3, 3)
        NN &= Mid(NossoNumero, 6, 4)
        NN &= Mid(NossoNumero, 10, 4)

        Dim CampoLivre As String = String.Format("{0}{1}{2}{3}{4}", ParentBoleto.Agencia_Cedente.PadLeft(4, "0"c), ParentBoleto.Carteira, NN, ParentBoleto.Conta_Cedente.PadLeft(7, "0"c), "0")

        Return CampoLivre
    End Function
    ''' <summary>
    ''' This overload concatenates the caller's parts exactly as given, with no padding or
    ''' stripping, and appends the trailing "0".
    ''' </summary>
    Function FormataCampoLivre(ByVal _Agencia As String, ByVal Carteira As String, ByVal NossoNumero As String, ByVal Conta As String) As String

        Dim CampoLivre As String = String.Format("{0}{1}{2}{3}{4}", _Agencia, Carteira, NossoNumero, Conta, "0")

        Return CampoLivre
    End Function
    ''' <summary>
    ''' Modulus-10 for the typed-line groups. Weights alternate 2 and 1 starting at the rightmost
    ''' digit, and two-digit products are reduced by adding their digits (7·2 = 14 → 5). The result
    ''' is (10 − sum mod 10) mod 10, so a sum ending in 0 gives 0. Example "12": 2·2 + 1·1 = 5,
    ''' result 5.
    ''' </summary>
    Friend Shared Function Mod10(ByVal seq As String) As Integer
        Dim soma As Integer = 0
        Dim peso As Integer = 2
        For i As Integer = seq.Length To 1 Step -1
            Dim digito As Integer = Convert.ToInt32(Mid(seq, i, 1)) * peso
            If digito > 9 Then
                digito = (digito \ 10) + (digito Mod 10)
            End If
            soma += digito

            If peso = 2 Then
                peso = 1
            Else
                peso += 1
            End If
        Next i

        Mod10 = (10 - (soma Mod 10)) Mod 10
    End Function
    ''' <summary>
    ''' Builds the typed line from the barcode, so FormataCodigoBarra must have run; a barcode
    ''' shorter than 44 characters makes Substring throw. Groups 1–3 take barcode positions 1–4 with
    ''' 20–24, then 25–34, then 35–44. Each gets its Mod10 digit and a dot after its fifth
    ''' character. Group 4 is the stored barcode check digit, and group 5 is the factor plus value.
    ''' </summary>
    Public Sub FormataLinhaDigitavel()
        '44 numeros
        '20 numeros do Código de Barras

        'campo1 = 1a5 + cdbar20a24 + "."
        'campo2 = cdbar25a29 + cdbar30a34 + cdbar35a35 + "." 
        'campo3 = cdbar36a39 + cdbar40a44 
        'campo4 = cdbar5 
        'campo5 = cdbar6a19 

        'Parte 1
        Dim parte1 As String = ParentBoleto.CodigoBarraBoleto.Substring(0, 3) 'Banco
        Dim parte2 As String = ParentBoleto.CodigoBarraBoleto.Substring(3, 1)
        Dim parte3 As String = ParentBoleto.CodigoBarraBoleto.Substring(19, 5)
        Dim DAC_p1 As String = Mod10(parte1 + parte2 + parte3).ToString(System.Globalization.CultureInfo.InvariantCulture)
        ' Group 1 is bank and "9", the first free-field character, a dot, the next four
        ' characters, then its check digit, followed by a separating space.
        Dim sParte1 As String = String.Format("{0}{1}{2}.{3}{4} ", parte1, parte2, parte3.Substring(0, 1), parte3.Substring(1, 4), DAC_p1)

        'Parte 2
        Dim parte4 As String = ParentBoleto.CodigoBarraBoleto.Substring(24, 10)
        Dim DAC_p2 As String = Mod10(parte4).ToString(System.Globalization.CultureInfo.InvariantCulture)
        Dim sParte2 As String = String.Format("{0}.{1}{2} ", parte4.Substring(0, 5), parte4.Substring(5, 5), DAC_p2)

        'Parte 3
        Dim parte5 As String = ParentBoleto.CodigoBarraBoleto.Substring(34, 10)
        Dim DAC_p3 As String = Mod10(parte5).ToString(System.Globalization.CultureInfo.InvariantCulture)
        Dim sParte3 As String = String.Format("{0}.{1}{2} ", parte5.Substring(0, 5), parte5.Substring(5, 5), DAC_p3)

        'Parte 4
        Dim parte6 As String = _digitoAutoConferenciaBoleto.ToString.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Dim sParte4 As String = String.Format("{0} ", parte6)

        'Parte 5
        Dim fatorVenc As String = FatorVencimento(ParentBoleto.Vencimento).ToString(System.Globalization.CultureInfo.InvariantCulture)
        Dim valor = ParentBoleto.ValorDocumento.ToString("f").Replace(",", "").Replace(".", "")
        valor = valor.PadLeft(10, "0"c)
        Dim parte7 As String = String.Format("{0}{1}", fatorVenc, valor)


        'OBS: Posição 20 a 44 do Código de Barras é dividido em 3 grupos 

        ParentBoleto.LinhaDigitada = sParte1 & sParte2 & sParte3 & sParte4 & parte7

    End Sub


    ''' <summary>
    ''' Runs the formatting steps in dependency order. First come the essential checks, then the
    ''' nosso número digit (kept in the parent and oDVnn), the document number and the displayed
    ''' nosso número. Next come the barcode, which needs the free field, and the typed line, which
    ''' needs the barcode and its digit. Last come the bank-rule checks and CodigoCedente. Any
    ''' failure throws before AdicionaBoleto adds a row.
    ''' </summary>
    Public Sub FormatarBoleto()

        ValidaDadosEssenciaisDoBoleto()

        _digitoAutoConferenciaNossoNumero = CalcularDigitoNossoNumero()
        ParentBoleto.DigitoNossoNumero = _digitoAutoConferenciaNossoNumero
        oDVnn = ParentBoleto.DigitoNossoNumero

        FormataNumeroDocumento()
        FormataNossoNumero()
        FormataCodigoBarra()
        FormataLinhaDigitavel()

        ValidaBoletoComNormasBanco()

        ' Example: agência "12" with digit "3" and conta "4567" with digit "8" give
        ' "0012-3/0004567-8".
        ParentBoleto.CodigoCedente = String.Format("{0}-{1}/{2}-{3}", ParentBoleto.Agencia_Cedente.PadLeft(4, "0"c), ParentBoleto.AgenciaDigito_Cedente, ParentBoleto.Conta_Cedente.PadLeft(7, "0"c), ParentBoleto.ContaDigito_Cedente)

    End Sub


    ''' <summary>
    ''' CNAB 400 header record built from grid row 0 only. The fixed and fitted pieces add up to 394
    ''' characters before "000001", so the record is 400 characters long and carries sequence number
    ''' 1. Any failure is rethrown with a header-specific message and the original as inner
    ''' exception.
    ''' </summary>
    Public Function GerarRegistroHeader400(ByVal numeroRemessa As Integer) As String

        Dim reg_1_1 As StringBuilder = New StringBuilder
        Dim reg As String 'remessa
        Dim grid_a1 As DataGridView = oFormBoleto.GridBoleto

        Try
            Dim aux_HEADER As String = New String(" "c, 277)
            Dim aux_header_con As String = "01REMESSA01COBRANCA       "                                                'Move aux-modelo-header to linha-trabalho
            aux_header_con += BoletoSolar.FitStringLength(grid_a1.Rows(0).Cells("Convenio_Cedente").Value.ToString, 20, 20, "0"c, 0, True, True, True)    '  & move aux-campo-20 to linha-trabalho (18:20)
            aux_header_con += BoletoSolar.FitStringLength(RemoveCe(grid_a1.Rows(0).Cells("Nome_Cedente").Value).ToString, 30, 30, " "c, 0, True, True, False).ToUpper    '  & move aux-campo-30 to linha-trabalho (39:30)
            aux_header_con += "237"         '  & move '237'        to linha-trabalho (77:03) 
            aux_header_con += "BRADESCO       "                 '  & move 'BRADESCO  ' to linha-trabalho (80:15)
            ' The generation date comes from the clock as ddMMyy, independent of any boleto date.
            aux_header_con += Now.ToString("ddMMyy")                                                                               ' move function current-date(3:6) 
            aux_header_con += "        "             '  & move aux-modelos-01 to linha-trabalho(95:08) 
            aux_header_con += "MX"
            aux_header_con += BoletoSolar.FitStringLength(numeroRemessa.ToString, 7, 7, "0"c, 0, True, True, True)
            aux_header_con += aux_HEADER

            reg = BoletoSolar.SubstituiCaracteresEspeciais(aux_header_con + "000001")

        Catch ex As Exception
            Throw New Exception("Erro ao gerar HEADER do arquivo de remessa do CNAB400.", ex)
        End Try


        Return reg

    End Function
    ''' <summary>
    ''' Builds the CNAB 400 detail records, one per grid row except the last. Records are joined by
    ''' NewLine with no leading or trailing break, so the caller supplies the breaks around the
    ''' header and trailer. Sequence numbers start at 2 because the header is record 1.
    ''' </summary>
    Public Function GerarRegistroTransacao400() As String

        Dim oLinhaExportada As New StringBuilder
        ' Pega o total de registros de detalhe (CNAB400)
        Dim nContReg As Integer = 0
        Dim s As String
        Dim i As Integer

        Dim grid_a1 As DataGridView = oFormBoleto.GridBoleto
        Dim r As Decimal

        ' Stopping at Count − 2 skips the grid's last row, which is treated as the blank new-row.
        For i = 0 To grid_a1.Rows.Count - 2

            If i > 0 Then
                oLinhaExportada.Append(Environment.NewLine)
            Else
                ' nContReg gets its starting value only on the first row. The increment after each
                ' row then numbers the records 2, 3, 4 and so on.
                If nContReg = 0 Then
                    nContReg = 2
                End If
            End If


            Try

                'OBS em campos que não são informados e obrigatórios ou usados pelo siacc, deve-ser colocado 0 (zero)
                'conforme manual pagina 89
                Dim codmovimento As String = String.Empty
                ' Species mapping: DM 01, RC 05, NP 02, NS 03, ND 13, DS 12, LC 08. Any other
                ' species leaves the code empty before it is fitted to two characters. A null cell
                ' makes ToString throw, and the Catch below wraps that.
                If grid_a1.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString = "DM" Then
                    codmovimento = "01"
                ElseIf grid_a1.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString = "RC" Then
                    codmovimento = "05"
                ElseIf grid_a1.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString = "NP" Then
                    codmovimento = "02"
                ElseIf grid_a1.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString = "NS" Then
                    codmovimento = "03"
                ElseIf grid_a1.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString = "ND" Then
                    codmovimento = "13"
                ElseIf grid_a1.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString = "DS" Then
                    codmovimento = "12"
                ElseIf grid_a1.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString = "LC" Then
                    codmovimento = "08"
                End If

                Dim Aux_zero_10 As String
                Dim Aux_branco_25 As String
                Dim Aux_branco_12 As String
                Dim Aux_branco_60 As String
                Dim Aux_branco_10 As String

                ' All five helpers are filled with blanks, including Aux_zero_10.
                Aux_zero_10 = New String(" "c, 10)
                Aux_branco_25 = New String(" "c, 25)
                Aux_branco_12 = New String(" "c, 12)
                Aux_branco_60 = New String(" "c, 60)
                Aux_branco_10 = New String(" "c, 10)

                Dim Aux_Carteira As String = "1"                 '  & move '1'   to linha-trabalho (01:01) Tipo de Registro. Fixar no arquivo "1"
                Aux_Carteira += "00000"                ' & aux-campo-5-zeros (02:05) Campo Reservado 
                Aux_Carteira += " "                  ' & aux-campo-1-branco (07:01) Campo Reservado
                Aux_Carteira += "00000"                 '  & aux-campo-5-zeros (08:05) Campo Reservado
                Aux_Carteira += "0000000"             '  & aux-campo-7-zeros (13:07) Campo Reservado
                Aux_Carteira += " "                              '  & aux-campo-1-branco (20:01) Campo Reservado
                Aux_Carteira += "0"                         ' move '0'   to linha-trabalho (21:01) Campo Reservado(Numeros de taxa de permanencia ou oculto) 
                Aux_Carteira += BoletoSolar.FitStringLength(grid_a1.Rows(i).Cells("Carteira_Titulo").Value.ToString, 3, 3, "0"c, 0, True, True, True)
                Aux_Carteira += BoletoSolar.FitStringLength(grid_a1.Rows(i).Cells("Agencia_Cedente").Value.ToString(), 5, 5, "0"c, 0, True, True, True)
                Aux_Carteira += BoletoSolar.FitStringLength(grid_a1.Rows(i).Cells("Conta_Cedente").Value.ToString(), 7, 7, "0"c, 0, True, True, True)
                Aux_Carteira += BoletoSolar.FitStringLength(grid_a1.Rows(i).Cells("ContaDigito_Cedente").Value.ToString(), 1, 1, "0"c, 0, True, True, True)
                Aux_Carteira += Aux_branco_25
                Aux_Carteira += "000"

                'multa mora

                If Not grid_a1.Rows(i).Cells("PercentualMulta_Titulo").Value > 0D Then   'Código da multa - '0' = NÃO cobrar multa
                    Aux_Carteira += "0"
                    Aux_Carteira += "0000"
                Else
                    Aux_Carteira += "2"
                    r = CDec(grid_a1.Rows(i).Cells("PercentualMulta_Titulo").Value)
                    Aux_Carteira += BoletoSolar.FitStringLength(r.ToString("0.00").Replace(",", ""), 4, 4, "0"c, 0, True, True, True)
                End If

                ' The bank identification is characters 5–15 of the RemoveCe result (Substring(4,
                ' 11)), so it needs at least 15 characters or Substring throws. The check digit is
                ' the last two characters passed through CInt, which drops a leading blank (" 7"
                ' becomes "7"); a "P" digit makes CInt throw.
                Dim nosso_numero2 As String = RemoveCe(grid_a1.Rows(i).Cells("NossoNum_Titulo").Value.ToString).ToString
                nosso_numero2 = nosso_numero2.ToString.Substring(4, 11)
                Aux_Carteira += BoletoSolar.FitStringLength(FillLeft(nosso_numero2.ToString, 11, " "c), 11, 11, "0"c, 0, True, True, True)  ' Identificação do Título no Banco
                Aux_Carteira &= CInt(Right(grid_a1.Rows(i).Cells("NossoNum_Titulo").Value.ToString, 2))

                Aux_Carteira += "0000000000"
                Aux_Carteira += "2"  'Produto
                Aux_Carteira += "N"
                Aux_Carteira += Aux_zero_10

                Aux_Carteira += " "                                             '  & aux-campo-1-branco (110:01) Campo Reservado
                Aux_Carteira += "2" ' 2 com registro
                Aux_Carteira += "  "                   '  & aux-campo-2-branco (112:02) Campo Reservado
                Aux_Carteira += "01"              '  & move function aux (17:02) Código da ocorrência  = registro

                ' The document number is right-aligned to 10 characters with zeros.
                Aux_Carteira += BoletoSolar.Right(grid_a1.Rows(i).Cells("NumeroDocumento_Titulo").Value.ToString, 10, "0"c, True)
                Dim dataAux = CDate(grid_a1.Rows(i).Cells("Vencimento_Titulo").Value)


                Aux_Carteira += dataAux.ToString("ddMMyy")
                r = CDec(grid_a1.Rows(i).Cells("ValorDocumento_Titulo").Value)
                ' Same cents conversion as the fine: 150 becomes "150,00", then "15000", then is
                ' fitted to 13 digits.
                Aux_Carteira += BoletoSolar.FitStringLength(r.ToString("0.00").Replace(",", ""), 13, 13, "0"c, 0, True, True, True)
                Aux_Carteira += "000"
                Aux_Carteira += "00000"
                Aux_Carteira += BoletoSolar.FitStringLength(codmovimento.ToString(), 2, 2, "0"c, 0, True, True, True)
                Aux_Carteira += "N"
                dataAux = CDate(grid_a1.Rows(i).Cells("DataDocumento_Titulo").Value) 'Data de emissão

                Aux_Carteira += dataAux.ToString("ddMMyy")

                Dim codJuros As String = "00"   'instruções de cobrança codigo  '  & aux-campo-2-zeros (149:02) Instruções de cobrança 
                Dim numDias As String = "00"

                Dim JurosMora As String = String.Empty
                Dim codProduto As String = "  "
                ' A protest counts only when a protest date is present and later than the due
                ' date. The day count is turned into text without padding, so 5 days writes "06" +
                ' "5" and 15 days writes "06" + "15". Otherwise "00" + "00" is written.
                If Not Extencao.IsEmpty(grid_a1.Rows(i).Cells("DataProtesto_Titulo").Value.ToString) AndAlso grid_a1.Rows(i).Cells("DataProtesto_Titulo").Value > grid_a1.Rows(i).Cells("Vencimento_Titulo").Value Then

                    Dim diasProtesto As Integer = CInt((DateValue(grid_a1.Rows(i).Cells("DataProtesto_Titulo").Value.ToString) - DateValue(grid_a1.Rows(i).Cells("Vencimento_Titulo").Value)).TotalDays)
                    If diasProtesto > 0 Then
                        codProduto = CInt((DateValue(grid_a1.Rows(i).Cells("DataProtesto_Titulo").Value.ToString) - DateValue(grid_a1.Rows(i).Cells("Vencimento_Titulo").Value)).TotalDays)
                        JurosMora = "06"
                        JurosMora = JurosMora.ToString
                        codProduto = codProduto.ToString
                    Else
                        JurosMora = codJuros.ToString
                        codProduto = numDias.ToString
                    End If
                Else
                    JurosMora = codJuros.ToString
                    codProduto = numDias.ToString
                End If

                codJuros = JurosMora.ToString
                numDias = codProduto.ToString

                Aux_Carteira += codJuros
                Aux_Carteira += numDias

                r = CDec(grid_a1.Rows(i).Cells("ValorMoraJuros_Titulo").Value)

                Aux_Carteira += BoletoSolar.FitStringLength(r.ToString("0.00").Replace(",", ""), 13, 13, "0"c, 0, True, True, True)    '  & aux-valor-zero-13 (167:13) Juros por dia de atraso

                ' Date.MinValue means no discount date and is written as six zeros.
                If Not grid_a1.Rows(i).Cells("DataDesconto_Titulo").Value = Date.MinValue Then
                    dataAux = CDate(grid_a1.Rows(i).Cells("DataDesconto_Titulo").Value)
                    Aux_Carteira += dataAux.ToString("ddMMyy")
                Else
                    Aux_Carteira += "000000"
                End If

                r = CDec(grid_a1.Rows(i).Cells("ValorDesconto_Titulo").Value)
                Aux_Carteira += BoletoSolar.FitStringLength(r.ToString("0.00").Replace(",", ""), 13, 13, "0"c, 0, True, True, True) 'valor desconto  '  & aux-valor-zero-13 (180:13) Valor do desconto
                ' IOF comes from the parent boleto rather than the row, so every row written in
                ' one call carries the same IOF.
                r = ParentBoleto.ValorIOF
                Aux_Carteira += BoletoSolar.FitStringLength(r.ToString("0.00").Replace(",", ""), 13, 13, "0"c, 0, True, True, True)    '  & aux-valor-zero-13 (193:13) Valor do IOF

                r = CDec(grid_a1.Rows(i).Cells("ValorAbatimento_Titulo").Value)
                Aux_Carteira += BoletoSolar.FitStringLength(r.ToString("0.00").Replace(",", ""), 13, 13, "0"c, 0, True, True, True)    '  & aux-valor-zero-13 (206:13) Valor Abatimento

                Dim CnpjCpfClean As String

                ' The CNPJ/CPF is stripped of "/", ".", ",", "-" and spaces. More than 11 digits
                ' (a 14-digit CNPJ) writes "02"; an 11-digit CPF writes "01".
                CnpjCpfClean = CarRemove(grid_a1.Rows(i).Cells("CNPJCPF_Sacado").Value.ToString, "/.,-")
                CnpjCpfClean = CarRemove(CnpjCpfClean.ToString, " ")

                If CnpjCpfClean.Trim.Length > 11 Then
                    Aux_Carteira += "02"         'move '02' to 
                Else
                    Aux_Carteira += "01"        'move '01' 
                End If
                Dim cnpjCPFSacado As String = CnpjCpfClean

                Aux_Carteira += BoletoSolar.FitStringLength(cnpjCPFSacado, 14, 14, "0"c, 0, True, True, True)    '  & move function c-n-p-j-traco (222:14) CNPJ/CPF sacado  
                Aux_Carteira += BoletoSolar.FitStringLength(CStr(grid_a1.Rows(i).Cells("Nome_Sacado").Value).TrimStart(CChar(" ")), 40, 40, " "c, 0, True, True, False).ToUpper
                ' Street, number and district are joined by single spaces, leading blanks are
                ' trimmed, and the result is fitted to 40 upper-case characters. A null cell makes
                ' Trim throw, which the Catch wraps.
                Dim singleLinha = Extencao.FillLeft(String.Format("{0} {1} {2}", grid_a1.Rows(i).Cells("Logradouro_Sacado").Value.Trim, grid_a1.Rows(i).Cells("Numero_Sacado").Value.Trim, grid_a1.Rows(i).Cells("Bairro_Sacado").Value.Trim), 52, " "c)

                Aux_Carteira += BoletoSolar.FitStringLength(singleLinha.TrimStart(CChar(" ")), 40, 40, " "c, 0, True, True, False).ToUpper 'Endereço Sacado 

                Aux_Carteira += BoletoSolar.FitStringLength(Aux_branco_12, 12, 12, " "c, 0, True, True, False)  ' Campo Reservado

                Aux_Carteira += BoletoSolar.FitStringLength(grid_a1.Rows(i).Cells("CEP_Sacado").Value.Replace("-", ""), 8, 8, "0"c, 0, True, True, True)   ' & aux-campo-8-zeros CEP Sacado

                Aux_Carteira += BoletoSolar.FitStringLength(Aux_branco_60, 60, 60, " "c, 0, True, True, False)        ' Campo Reservado. Endereço parte II do sacador avalista
                ' The record's sequence number, six digits, closes the line.
                Aux_Carteira += BoletoSolar.FitStringLength(nContReg.ToString, 6, 6, "0"c, 0, True, True, True)  'aux-contador-registros (395 : 06) Número sequencial - Detalhe

                ' Special characters are substituted on the whole assembled record as the last
                ' step.
                Aux_Carteira = BoletoSolar.SubstituiCaracteresEspeciais(Aux_Carteira)

                s = Aux_Carteira

            Catch ex As Exception

                Throw New Exception("Erro ao gerar DETALHE do arquivo CNAB400.", ex)

            End Try

            ' nContReg is at least 2 here, so each row moves the sequence up by one.
            If nContReg >= 2 Then
                nContReg = nContReg + 1
            End If

            oLinhaExportada.Append(s)

        Next
        grid_a1 = Nothing
        ' registros accumulates: Val keeps its numeric value, and nContReg after n rows is n + 2.
        ' Three rows starting from 0 give 5, counting header, details and trailer. With no rows
        ' nContReg stays 0 and nothing is added.
        ParentBoleto.registros = Val(ParentBoleto.registros) + nContReg
        Return oLinhaExportada.ToString()

    End Function

    ''' <summary>
    ''' CNAB 400 trailer: "9", 393 blanks and a 6-digit number, 400 characters in all. oRegistros is
    ''' written as the trailer's own sequence number.
    ''' </summary>
    Public Function GerarRegistroTrailler400(ByVal oRegistros As Integer) As String
        ' Pega o total de registros em memória

        Dim oLinhaExportada As New StringBuilder
        Dim grid_a1 As DataGridView = oFormBoleto.GridBoleto
        Dim r As String

        Try
            ' Monta o registro de trailler do arquivo

            r = "9"
            r += New String(" "c, 393)
            r += BoletoSolar.FitStringLength(oRegistros.ToString, 6, 6, "0"c, 0, True, True, True)
            r = BoletoSolar.SubstituiCaracteresEspeciais(r)

        Catch ex As Exception

            Throw New Exception("Erro durante a geração do registro TRAILER do arquivo de REMESSA.", ex)

        End Try

        Return r

    End Function
#End Region

#Region "Header 240"

    ''' <summary>
    ''' Builds the CNAB 240 file header and lot header from grid row 0. They are returned as two
    ''' lines separated by NewLine with no trailing break, so the detail block must be joined after
    ''' a line break. The file-header field widths add up to 240.
    ''' </summary>
    Public Function GerarRegistroHeader240(ByVal numeroRemessa As Integer) As String

        Dim oLinhaExportada As New StringBuilder

        With oFormBoleto.GridBoleto
            Dim tipoPessoaCedente As String
            ' Inscription type: Fisica writes "1", Juridica writes "2", and any other value also
            ' writes "1".
            Select Case .Rows(0).Cells("TipoInscricao_Cedente").Value
                Case Enumeradores.PessoaCedente.Fisica
                    tipoPessoaCedente = "1"
                Case Enumeradores.PessoaCedente.Juridica
                    tipoPessoaCedente = "2"
                Case Else
                    tipoPessoaCedente = "1"
            End Select
            Dim CNPJ_Cedente_sSic As String = Extencao.OnlyNumbers(.Rows(0).Cells("CNPJCPF_Cedente").Value.ToString())
            Dim AGC_Cedente_sSic As String = ExtencaoSolar.ZeroFill(Extencao.OnlyNumbers(.Rows(0).Cells("Agencia_Cedente").Value.ToString()), 5)
            Dim Conta_Cedente_sSic As String = ExtencaoSolar.ZeroFill(Extencao.OnlyNumbers(.Rows(0).Cells("Conta_Cedente").Value.ToString()), 12)
            Dim Convenio As String = ExtencaoSolar.ZeroFill(.Rows(0).Cells("Modalidade_Cedente").Value.ToString().Trim, 3)

            'Informação do Banco
            oLinhaExportada.AppendFormat("{0:000}", .Rows(0).Cells("Numero_Banco").Value)
            'Numero do lote
            oLinhaExportada.Append("0000")
            'Tipo de registro
            oLinhaExportada.Append("0")
            'Campo reservado
            oLinhaExportada.Append(FillLeft("", 9, " "c))
            'Indicador tipo de pessoa da empresa - Cedente
            oLinhaExportada.Append(tipoPessoaCedente)
            'CPF/CNPJ da Empresacedente
            oLinhaExportada.Append(FillRight(CNPJ_Cedente_sSic, 14, "0"c))
            'Código do convenio no banco
            oLinhaExportada.Append("COB")
            oLinhaExportada.Append("SAP ")
            'Convenio no banco
            oLinhaExportada.Append(FillLeft(.Rows(0).Cells("Convenio_Cedente").Value.ToString, 13, " "c))
            'Agencia
            oLinhaExportada.Append(AGC_Cedente_sSic)
            'Digito
            oLinhaExportada.Append(FillLeft(.Rows(0).Cells("AgenciaDigito_Cedente").Value.ToString, 1, "0"c))
            'Codigo da Conta
            oLinhaExportada.Append(Conta_Cedente_sSic)
            'Digito
            oLinhaExportada.Append(FillLeft(.Rows(0).Cells("ContaDigito_Cedente").Value.ToString, 1, "0"c))
            'Brancos
            oLinhaExportada.Append(" ")
            'Nome da empresa
            oLinhaExportada.Append(FillLeft(Extencao.RemoveCe(.Rows(0).Cells("Nome_Cedente").Value.ToString()).ToString, 30, " "c).ToUpper)
            'Nome do Banco
            oLinhaExportada.Append(Extencao.FillLeft("HSBC", 30, " "c))
            'Branco
            oLinhaExportada.Append(FillLeft("", 10, " "c))
            'CNAB -> Códigocorrespondente à forma de leiaute que o arquivo deve apresentar. 1 = Nova versão
            oLinhaExportada.Append("1"c)
            'Data de geracao do arquivo
            oLinhaExportada.AppendFormat("{0:ddMMyyyy}", Date.Now)
            'Hora de geracao do arquivo
            oLinhaExportada.AppendFormat("{0:hhmmss}", Date.Now)
            'Numero sequencial do arquivo
            oLinhaExportada.Append(FillRight(numeroRemessa.ToString, 6, "0"c))
            'Layout do Arquivo
            oLinhaExportada.Append("030")
            'Campo reservado para densidade de gravacao
            oLinhaExportada.Append(FillLeft("", 5, "0"c))
            'Campo reservado para uso das Empresas
            oLinhaExportada.Append(FillLeft("", 69, " "c))

            'adiciona nova linha
            oLinhaExportada.Append(System.Environment.NewLine)
            'HEADER DO LOTE - (Opcional)
            'Informação do Banco
            oLinhaExportada.AppendFormat("{0:000}", .Rows(0).Cells("Numero_Banco").Value)
            'Numero do lote
            oLinhaExportada.Append("0001")
            'Tipo de registro
            oLinhaExportada.Append("1"c)
            'Tipo de operação
            oLinhaExportada.Append("R"c)
            'Tipo de serviço
            oLinhaExportada.Append("01")
            'cnab
            oLinhaExportada.Append(FillLeft("", 2, "0"c))
            'Versão do Layout
            oLinhaExportada.Append("010")
            oLinhaExportada.Append(" ")
            'Indicador tipo de pessoa da empresa - Cedente
            oLinhaExportada.Append(tipoPessoaCedente)
            'CPF/CNPJ da Empresacedente
            oLinhaExportada.Append(FillRight(CNPJ_Cedente_sSic, 15, "0"c))
            'Código do convenio no banco
            oLinhaExportada.Append("COB")
            'Campo Reservado
            oLinhaExportada.Append(FillLeft("", 4, " "c))
            oLinhaExportada.Append(FillRight(Conta_Cedente_sSic, 15, "0"c))
            'Agencia
            oLinhaExportada.Append(AGC_Cedente_sSic)
            'Digito
            oLinhaExportada.Append(FillLeft(.Rows(0).Cells("AgenciaDigito_Cedente").Value.ToString, 1, "0"c))
            'Codigo da Conta
            oLinhaExportada.Append(Conta_Cedente_sSic)
            'Digito
            oLinhaExportada.Append(FillLeft(.Rows(0).Cells("ContaDigito_Cedente").Value.ToString, 1, " "c))
            ' DV da Ag/Conta - Cedente (Agência e a conta do Beneficiário)
            oLinhaExportada.Append(FillLeft("", 1, " "c))
            'Nome da empresa
            oLinhaExportada.Append(FillLeft(Extencao.RemoveCe(.Rows(0).Cells("Nome_Cedente").Value.ToString()).ToString, 30, " "c))
            oLinhaExportada.Append(FillLeft("", 40, " "c))
            oLinhaExportada.Append(FillLeft("", 40, " "c))
            'numero sequencial do registro
            oLinhaExportada.Append(FillRight(numeroRemessa.ToString, 8, "0"c))
            'Data de geracao do arquivo
            oLinhaExportada.AppendFormat("{0:ddMMyyyy}", Date.Now)

            oLinhaExportada.Append(FillLeft("", 8, "0"c))
            oLinhaExportada.Append(FillRight("", 33, " "c))

        End With

        Return oLinhaExportada.ToString()
    End Function

#End Region
#Region "Registro 240"

    ''' <summary>
    ''' CNAB 240 detail block. Each grid row up to the first with an empty Agencia_Cedente gets a P
    ''' segment and a Q segment, both numbered from one shared counter, so n boletos are numbered 1
    ''' to 2n. Afterwards registros is set, not added, to 2n + 2, so 3 boletos give 8.
    ''' </summary>
    Public Function GerarRegistroTransacao240() As String
        Dim oLinhaExportada As New StringBuilder

        ' Pega o total de registros de detalhe (CNAB240)
        Dim nRegTipoP As Integer = 0

        With oFormBoleto.GridBoleto

            For i = 0 To .Rows.Count - 2

                ' The first row with an empty agência ends the loop, so filled rows after it are
                ' ignored.
                If Not Extencao.IsEmpty(.Rows(i).Cells("Agencia_Cedente").Value.ToString) Then
                    If i > 0 Then
                        oLinhaExportada.Append(Environment.NewLine)
                    End If

                    ' Obtem dados da conta
                    Dim Agencia_Cedente_sSic As String = ExtencaoSolar.ZeroFill(Extencao.OnlyNumbers(.Rows(i).Cells("Agencia_Cedente").Value.ToString()), 5)
                    Dim Conta_Cedente_sSic As String = ExtencaoSolar.ZeroFill(Extencao.OnlyNumbers(.Rows(i).Cells("Conta_Cedente").Value.ToString()), 12)
                    Dim OcorrenciaRemessa7 As String = String.Empty
                    ' Maps the original occurrence: 1→02, 3→04, 4→05, 7→06, 5→07, 6→08, 8→09,
                    ' 11→10, 13→12, 12→31. Any other value gives 01 (entry).
                    Select Case .Rows(i).Cells("OcorrenciaOriginal_Titulo").Value.ToString
                        Case 1 : OcorrenciaRemessa7 = "02"
                        Case 3 : OcorrenciaRemessa7 = "04"
                        Case 4 : OcorrenciaRemessa7 = "05"
                        Case 7 : OcorrenciaRemessa7 = "06"
                        Case 5 : OcorrenciaRemessa7 = "07"
                        Case 6 : OcorrenciaRemessa7 = "08"
                        Case 8 : OcorrenciaRemessa7 = "09"
                        Case 11 : OcorrenciaRemessa7 = "10"
                        Case 13 : OcorrenciaRemessa7 = "12"
                        Case 12 : OcorrenciaRemessa7 = "31"
                        Case Else : OcorrenciaRemessa7 = "01"
                    End Select
                    Dim Especie_Documento_sSic As String = String.Empty
                    ' Species mapping: DM 02, RC 17, NP 12, NS 16, ND 19, DS 04. Other species
                    ' stay empty.
                    If .Rows(i).Cells("EspecieDoc_Titulo").Value = "DM" Then
                        Especie_Documento_sSic = "02"
                    ElseIf .Rows(i).Cells("EspecieDoc_Titulo").Value = "RC" Then
                        Especie_Documento_sSic = "17"
                    ElseIf .Rows(i).Cells("EspecieDoc_Titulo").Value = "NP" Then
                        Especie_Documento_sSic = "12"
                    ElseIf .Rows(i).Cells("EspecieDoc_Titulo").Value = "NS" Then
                        Especie_Documento_sSic = "16"
                    ElseIf .Rows(i).Cells("EspecieDoc_Titulo").Value = "ND" Then
                        Especie_Documento_sSic = "19"
                    ElseIf .Rows(i).Cells("EspecieDoc_Titulo").Value = "DS" Then
                        Especie_Documento_sSic = "04"
                    End If
                    Dim Aceite_Titulo_sSic As String
                    ' Aceite Sim writes "A", and anything else writes "N".
                    Select Case .Rows(i).Cells("Aceite_Titulo").Value
                        Case Enumeradores.AceiteTitulo.Sim
                            Aceite_Titulo_sSic = "A"
                        Case Else
                            Aceite_Titulo_sSic = "N"
                    End Select
                    Dim ResponEmissao_Cedente_sSic As String = String.Empty
                    ' Responsibility for issuing: CliEmite 22, BancoEmite 11, BancoReemite 41,
                    ' BancoNaoReemite 52. An unmatched value leaves the code empty.
                    Select Case .Rows(i).Cells("ResponEmissao_Cedente").Value
                        Case Enumeradores.ResponEmissao.CliEmite
                            ResponEmissao_Cedente_sSic = "22"
                        Case Enumeradores.ResponEmissao.BancoEmite
                            ResponEmissao_Cedente_sSic = "11"
                        Case Enumeradores.ResponEmissao.BancoReemite
                            ResponEmissao_Cedente_sSic = "41"
                        Case Enumeradores.ResponEmissao.BancoNaoReemite
                            ResponEmissao_Cedente_sSic = "52"

                    End Select
                    Dim TipoCaract_Titulo_sSic As String = String.Empty
                    Select Case .Rows(i).Cells("CaracTitulo").Value
                        Case Enumeradores.CaracTitulo.Simples
                            TipoCaract_Titulo_sSic = "1"
                        Case Enumeradores.CaracTitulo.Vinculada
                            TipoCaract_Titulo_sSic = "2"
                        Case Enumeradores.CaracTitulo.Caucionada
                            TipoCaract_Titulo_sSic = "3"
                        Case Enumeradores.CaracTitulo.Descontada
                            TipoCaract_Titulo_sSic = "4"
                        Case Enumeradores.CaracTitulo.Vendor
                            TipoCaract_Titulo_sSic = "5"
                    End Select
                    Dim Carteira_Titulo_sSic As Object = .Rows(i).Cells("Carteira_Titulo").Value
                    Dim DataMoraJuros_Titulo_sSic As String
                    ' A mora date is kept only when a mora value exists and the date lies after
                    ' the current moment; otherwise it is eight zeros.
                    If .Rows(i).Cells("ValorMoraJuros_Titulo").Value > 0 Then
                        If Not Extencao.IsEmpty(.Rows(i).Cells("DataMoraJuros_Titulo").Value.ToString) AndAlso .Rows(i).Cells("DataMoraJuros_Titulo").Value > Date.Now Then
                            DataMoraJuros_Titulo_sSic = String.Format("{0:ddMMyyyy}", .Rows(i).Cells("DataMoraJuros_Titulo").Value)
                        Else
                            DataMoraJuros_Titulo_sSic = Extencao.FillLeft("", 8, "0"c)
                        End If
                    Else
                        DataMoraJuros_Titulo_sSic = Extencao.FillLeft("", 8, "0"c)
                    End If
                    Dim DataDesconto_Titulo_sSic As String
                    ' Same rule for the discount date; this string is what the P segment writes
                    ' below.
                    If .Rows(i).Cells("ValorDesconto_Titulo").Value > 0 Then
                        If Not Extencao.IsEmpty(.Rows(i).Cells("DataDesconto_Titulo").Value.ToString) AndAlso .Rows(i).Cells("DataDesconto_Titulo").Value > Date.Now Then
                            DataDesconto_Titulo_sSic = String.Format("{0:ddMMyyyy}", .Rows(i).Cells("DataDesconto_Titulo").Value)
                        Else
                            DataDesconto_Titulo_sSic = Extencao.FillLeft("", 8, "0"c)
                        End If
                    Else
                        DataDesconto_Titulo_sSic = Extencao.FillLeft("", 8, "0"c)
                    End If

                    Dim DataProtesto_Titulo_sSic As String
                    If Not Extencao.IsEmpty(.Rows(i).Cells("DataProtesto_Titulo").Value.ToString()) AndAlso .Rows(i).Cells("DataProtesto_Titulo").Value > .Rows(i).Cells("Vencimento_Titulo").Value Then
                        DataProtesto_Titulo_sSic = String.Format("{0:dd}", .Rows(i).Cells("DataProtesto_Titulo").Value.Date.Subtract(.Rows(i).Cells("Vencimento_Titulo").Value.Date))
                    Else
                        DataProtesto_Titulo_sSic = "00"
                    End If

                    ' The shared counter goes up before each segment, so the first P segment is
                    ' record 1.
                    nRegTipoP = nRegTipoP + 1
                    oLinhaExportada.Append(ExtencaoSolar.ZeroFill(.Rows(i).Cells("numero_banco").Value.ToString(), 3)) '          - Código de Banco na Câmara de Compensação
                    '    Lote de Serviço
                    oLinhaExportada.Append("0001")
                    '    Tipo de Registro: 3 (três) - REGISTROS DETALHE
                    oLinhaExportada.Append("3")
                    '    Número sequencial do registro de 1 a 99999  
                    oLinhaExportada.AppendFormat("{0:00000}", nRegTipoP)
                    '    Código do Segmento do Registro Detalhe: "P"
                    oLinhaExportada.Append("P")
                    oLinhaExportada.Append(" ")
                    '    Códigos de Movimento Remessa:
                    ' a) Remessa de Títulos - Carteira Cobrança 00 ou 7
                    '    01 = Entrada de Títulos
                    '    02 = Pedido de Baixa (cancelamento de registro de títulos)
                    '    04 = Concessão de Abatimento
                    '    05 = Cancelamento de Abatimento
                    '    06 = Alteração de Vencimento do Título
                    '    07 = Concessão de Desconto
                    '    08 = Cancelamento de Desconto
                    '    09 = Protestar
                    '    10 = Sustar protesto e baixar título
                    '    11 = Sustar protesto e manter título na carteira
                    'b) Remessa de Documentos
                    '    12 = Cancelar Instrução de Protesto Automático
                    '    51 = Instrução de Protesto
                    '    52 = Cancelar Instrução de Protesto

                    oLinhaExportada.Append(OcorrenciaRemessa7)

                    '    Agencia Mantenedora da Conta
                    oLinhaExportada.Append(Agencia_Cedente_sSic)
                    '    Dígito Verificador da Agencia
                    oLinhaExportada.Append(FillLeft(.Rows(i).Cells("AgenciaDigito_Cedente").Value.ToString(), 1, " "C))
                    '    Número da Conta Corrente
                    oLinhaExportada.Append(FillLeft(Conta_Cedente_sSic, 12, " "c))
                    '    Dígito 'Verificador da Conta
                    oLinhaExportada.Append(FillLeft(.Rows(i).Cells("ContaDigito_Cedente").Value.ToString(), 1, "0"c))
                    '    Dígito Verificador da Ag/Conta : Branco
                    oLinhaExportada.Append(FillLeft("", 1, " "c))
                    '    Identificação do Título no Banco
                    Dim nosso_numero As String = Extencao.RemoveCe(.Rows(i).Cells("NossoNum_Titulo").Value.ToString()).ToString
                    ' The nosso número after RemoveCe is filled to 11 characters with blanks.
                    oLinhaExportada.Append(FillLeft(nosso_numero, 11, " "C))
                    oLinhaExportada.Append(FillLeft("", 9, " "c))
                    oLinhaExportada.Append("1")
                    '    Código da Carteira

                    oLinhaExportada.Append(Carteira_Titulo_sSic)
                    oLinhaExportada.Append("1")
                    oLinhaExportada.Append("2")
                    oLinhaExportada.Append("2")
                    oLinhaExportada.AppendFormat(FillLeft(.Rows(i).Cells("NumeroDocumento_Titulo").Value.ToString(), 15, " "c))
                    '    Data de Vencimento da Conta
                    oLinhaExportada.AppendFormat("{0:ddMMyyyy}", .Rows(i).Cells("Vencimento_Titulo").Value)
                    '    Valor Nominal do Título
                    oLinhaExportada.Append(ToDecimalString(CDec(.Rows(i).Cells("ValorDocumento_Titulo").Value), 15, 2))
                    '    Código Agência Depositária
                    oLinhaExportada.Append(FillLeft("", 5, "0"c))
                    oLinhaExportada.Append(" ")
                    '    Espécie de Documento e Aceite
                    oLinhaExportada.AppendFormat("02")
                    oLinhaExportada.AppendFormat(Aceite_Titulo_sSic)
                    '    Emissào do Título
                    oLinhaExportada.AppendFormat("{0:ddMMyyyy}", .Rows(i).Cells("DataDocumento_Titulo").Value)
                    '    Código de Juros
                    oLinhaExportada.Append(If(.Rows(i).Cells("ValorMoraJuros_Titulo").Value > 0, "1"c, "3"c))
                    '    Preencher com Zeros -> Data de Juros
                    oLinhaExportada.Append("00000000")
                    '    Juros de Mora
                    oLinhaExportada.Append(ToDecimalString(CDec(.Rows(i).Cells("ValorMoraJuros_Titulo").Value), 15, 2))
                    '    Código de Desconto
                    oLinhaExportada.Append("0")
                    '    Data de Desconto
                    oLinhaExportada.Append(If(.Rows(i).Cells("ValorDesconto_Titulo").Value > 0, If(.Rows(i).Cells("DataDesconto_Titulo").Value > Date.Now, DataDesconto_Titulo_sSic, "00000000"), "00000000"))
                    oLinhaExportada.Append(FillLeft("", 15, "0"c))
                    oLinhaExportada.Append(FillLeft("", 15, "0"c))
                    oLinhaExportada.Append(FillLeft("", 15, "0"c))
                    'Informar o numero do documento do contas a receber
                    oLinhaExportada.Append(FillLeft(.Rows(i).Cells("NumeroDocumento_Titulo").Value.ToString() + ("/" + .Rows(i).Cells("Parcela_Titulo").Value.ToString.PadLeft(3, "0"c)), 25, " "c))
                    'Verifica
                    Dim dias As Integer = 0
                    ' Protest code: more than 5 days after the due date gives "1", 1 to 5 days
                    ' gives "3", and no later protest date gives "9" with zero days. The day count
                    ' is filled to 2.
                    If Not Extencao.IsEmpty(.Rows(i).Cells("DataProtesto_Titulo").Value.ToString()) AndAlso .Rows(i).Cells("DataProtesto_Titulo").Value > .Rows(i).Cells("Vencimento_Titulo").Value Then

                        Dim x As Integer = CInt((DateValue(.Rows(i).Cells("DataProtesto_Titulo").Value.ToString) - DateValue(.Rows(i).Cells("Vencimento_Titulo").Value)).TotalDays)
                        If x > 5 Then
                            oLinhaExportada.Append("1"c)
                        ElseIf (x <= 5 OrElse x > 0) Then
                            oLinhaExportada.Append("3"c)
                        Else
                            oLinhaExportada.Append("9"c)
                        End If
                        dias = CInt((DateValue(.Rows(i).Cells("DataProtesto_Titulo").Value.ToString) - DateValue(.Rows(i).Cells("Vencimento_Titulo").Value)).TotalDays)
                    Else
                        oLinhaExportada.Append("9"c)
                    End If
                    oLinhaExportada.Append(Extencao.FillRight(dias.ToString, 2, "0"c))
                    oLinhaExportada.Append("1")
                    'MODALIDADE DO PRODUTO
                    oLinhaExportada.Append(Extencao.FillLeft("", 3, " "c))
                    oLinhaExportada.Append("09")
                    oLinhaExportada.Append(Extencao.FillLeft("", 10, "0"c))
                    oLinhaExportada.Append(" ")


                    ''Iniciando o Registro tipo Q
                    nRegTipoP = nRegTipoP + 1
                    oLinhaExportada.Append(System.Environment.NewLine)
                    oLinhaExportada.Append(ExtencaoSolar.ZeroFill(.Rows(i).Cells("numero_banco").Value.ToString(), 3)) '          - Código de Banco na Câmara de Compensação
                    '    Lote de Serviço
                    oLinhaExportada.Append("0001")
                    '    Tipo de Registro: 3 (três) - REGISTROS DETALHE
                    oLinhaExportada.Append("3")
                    '    Número sequencial do registro de 1 a 99999  
                    oLinhaExportada.AppendFormat("{0:00000}", nRegTipoP)
                    '    Código do Segmento do Registro Detalhe: "Q"
                    oLinhaExportada.Append("Q")
                    oLinhaExportada.Append(" ")
                    oLinhaExportada.Append(OcorrenciaRemessa7)
                    ' Payer type "2" for Juridica and "1" otherwise, followed by the payer
                    ' document digits filled to 15.
                    oLinhaExportada.Append(If(.Rows(i).Cells("Pessoa_Sacado").Value = Enumeradores.Pessoa.Juridica, "2"c, "1"c))
                    oLinhaExportada.Append(FillRight(Extencao.OnlyNumbers(.Rows(i).Cells("CNPJCPF_Sacado").Value.ToString()), 15, "0"c))
                    oLinhaExportada.Append(FillLeft(Extencao.RemoveCe(.Rows(i).Cells("Nome_Sacado").Value.ToString()).ToString, 40, " "c))
                    ' Street, number and complement are joined by spaces and filled to 40. After
                    ' that come district (15), CEP digits (8), city (15) and UF (2).
                    oLinhaExportada.Append(FillLeft(String.Format("{0} {1} {2}", .Rows(i).Cells("Logradouro_Sacado").Value, .Rows(i).Cells("Numero_Sacado").Value, .Rows(i).Cells("Complemento_Sacado").Value), 40, " "c))
                    oLinhaExportada.Append(FillLeft(.Rows(i).Cells("Bairro_Sacado").Value.ToString, 15, " "c))
                    oLinhaExportada.Append(FillRight(Extencao.OnlyNumbers(.Rows(i).Cells("CEP_Sacado").Value.ToString()), 8, "0"c))
                    oLinhaExportada.Append(FillLeft(.Rows(i).Cells("Cidade_Sacado").Value.ToString, 15, " "c))
                    oLinhaExportada.Append(FillLeft(.Rows(i).Cells("UF_Sacado").Value.ToString, 2, " "c))
                    oLinhaExportada.Append("0"c)
                    oLinhaExportada.Append(FillLeft("", 15, "0"c))
                    oLinhaExportada.Append(FillLeft("", 40, " "c))
                    oLinhaExportada.Append(FillLeft("", 3, "0"c))
                    oLinhaExportada.Append(FillLeft("", 20, " "c))
                    oLinhaExportada.Append(FillLeft("", 8, " "c))


                Else
                    ' desconsidera linhas sem dados na grid
                    Exit For
                End If
            Next
            ParentBoleto.registros = Val(nRegTipoP) + 2
        End With
        Return oLinhaExportada.ToString()
    End Function


    ''' <summary>
    ''' Builds the lot trailer and the file trailer. The lot trailer carries oRegistros; the file
    ''' trailer declares one lot and oRegistros + 2 records. Each adds up to 240 characters
    ''' (3+4+1+9+6+217 and 3+4+1+9+6+6+6+205). Example: oRegistros 8 writes "000008" and "000010".
    ''' The bank number is read from grid row 0.
    ''' </summary>
    Public Function GerarRegistroTrailler240(ByVal oRegistros As Integer) As String
        Dim oLinhaExportada As New StringBuilder
        With oFormBoleto.GridBoleto
            'Informação do Banco
            oLinhaExportada.AppendFormat("{0:000}", .Rows(0).Cells("Numero_Banco").Value)
            'Número sequencial do lote de 0001, para o primeiro lote cresce de um em um de lote para lote.
            oLinhaExportada.Append("0001")
            'Tipo de registro: 5 (cinco) - TRAILER DE LOTE
            oLinhaExportada.Append("5"c)
            'campos reservado
            oLinhaExportada.Append(FillLeft("", 9, " "c))
            'quantidade de registro do lote
            oLinhaExportada.AppendFormat("{0:000000}", oRegistros)
            oLinhaExportada.Append(FillLeft("", 217, " "c))
            ' The break between the two trailers is the only line break added, so the returned
            ' text has no trailing newline.
            oLinhaExportada.Append(System.Environment.NewLine)
            'Informação do Banco
            oLinhaExportada.AppendFormat("{0:000}", .Rows(0).Cells("Numero_Banco").Value)
            'Lote de serviço do trailer de arquivo
            oLinhaExportada.Append("9999")
            'Tipo de registro: 9 (nove) - TRAILER DE ARQUIVO
            oLinhaExportada.Append("9"c)
            'campos reservado
            oLinhaExportada.Append(FillLeft("", 9, " "c))
            'qtde
            oLinhaExportada.Append("000001")
            'qtde
            oLinhaExportada.AppendFormat("{0:000000}", oRegistros + 2)
            oLinhaExportada.Append(FillLeft("", 6, "0"c))
            oLinhaExportada.Append(FillLeft("", 205, " "c))

        End With

        Return oLinhaExportada.ToString()

    End Function

#End Region

#End Region

End Class
End Namespace
