' Builds the boleto data for one bank. It derives the nosso número and its check digit, the
' 44-character bar code and the digitable line from the parent BoletoSolar. It also writes 400-
' and 240-column remittance records and parses 240-column return lines. FormatarBoleto drives
' formatting in a fixed order because each step reads what the previous one stored on the parent:
' document number, then nosso número, then bar code, then digitable line, then validation.
' AdicionaBoleto formats the parent and appends it as a row to the grid of the form held in
' oFormBoleto, and the Gerar methods read the rows of that same grid back to build the file.
' Mod10, Mod11 and Mod11Base9 supply every check digit, while _CodigoCedenteLimpo and _dacBoleto
' carry intermediate results from one formatting method to the next.
Imports System.Globalization
Imports System.Text
Imports Boleto2Net
Imports Boleto2Net.Util.Extensions.Extensoes
Imports Boleto2Net.Util.Extensions

Namespace Boleto
    ''' <summary>
    ''' Each instance is tied to the single parent passed to its constructor and keeps mutable state
    ''' between calls: the raw cedente code, the bar-code check digit and the form whose grid
    ''' collects rows. Rows added through one instance are read back only by that same instance's
    ''' Gerar methods, so formatting and remittance generation for a batch must share one object.
    ''' </summary>
    Public Class Caixa

#Region "Fields"

        ''' <summary>
        ''' CodigoCedente sem caracteres de preenchimento.
        ''' </summary>
        Dim _CodigoCedenteLimpo As String
        ''' <summary>
        ''' Linha Constante de quando o Tipo de Cobrança é Com Registro
        ''' </summary>
        Private Const IdentificadorTipoCobrancaCarteiraSicgbRg As String = "1"

        ''' <summary>
        ''' Linha Constante de quando o Tipo de Cobrança é Sem Registro
        ''' </summary>
        Private Const IdentificadorTipoCobrancaCarteiraSicgbSr As String = "2"

        ''' <summary>
        ''' Linha Constante de que o Tipo da Emissão é por Conta do Cliente
        ''' </summary>
        Private Const IdentificadorEmissaoCedente As String = "4"

        ''' <summary>
        ''' Dac do Boleto
        ''' </summary>
        Dim _dacBoleto As String = String.Empty

        ''' <summary>
        ''' Código de Protesto
        ''' </summary>
        Dim _protestar As Boolean
        ''' <summary>
        ''' Código de Baixa e Devolução
        ''' </summary>
        Dim _baixaDevolver As Boolean
        ''' <summary>
        ''' Código de Desconto
        ''' </summary>
        Dim _desconto As Boolean

        Dim _diasProtesto As Integer = 0
        Dim _diasDevolucao As Integer = 0
        Dim _diasDesconto As Integer = 0
        ''' <summary>
        ''' Created with the instance and never replaced. Every row AdicionaBoleto adds stays in
        ''' this form's grid, and the header, detail and trailer generators read their data from
        ''' that grid rather than from ParentBoleto.
        ''' </summary>
        Dim oFormBoleto As New frmBoleto1
        Dim oDVnn As String = ""

#End Region

#Region "Properties"

        ''' <summary>
        ''' Linhas do arquivo de retorno.
        ''' </summary>
        Public Property LinhasArquivo() As List(Of String)
            Get
                Return _linhasArquivo
            End Get
            Set(ByVal value As List(Of String))
                _linhasArquivo = value
            End Set
        End Property
        ''' <summary>
        ''' Starts as an empty list, so LinhasArquivo returns a list even before anything is
        ''' assigned; the property simply exposes and replaces this reference.
        ''' </summary>
        Dim _linhasArquivo As New List(Of String)


        ''' <summary>
        ''' Objeto Boleto dono dessa instância do Banco emissor
        ''' </summary>
        Public Property ParentBoleto() As BoletoSolar
            Get
                Return m_Parent
            End Get
            Private Set(ByVal value As BoletoSolar)
                m_Parent = value
            End Set
        End Property
        ''' <summary>
        ''' Backing store for ParentBoleto. The formatting, validation, mapping and remittance
        ''' methods all dereference it, so it has to be set, which only the constructor does through
        ''' the private setter.
        ''' </summary>
        Dim m_Parent As BoletoSolar

        Public Property Modulo() As CalcDigito
            Get
                Return m_Modulo
            End Get
            Set(ByVal value As CalcDigito)
                m_Modulo = value
            End Set
        End Property
        Dim m_Modulo As New CalcDigito

#End Region

#Region "Constructor"

        ''' <summary>
        ''' Binds the instance to its boleto for its whole life; nothing else can change
        ''' ParentBoleto afterwards, so a new instance is needed to work on a different BoletoSolar.
        ''' </summary>
        Public Sub New(ByVal parent As BoletoSolar)
            ParentBoleto = parent
        End Sub

#End Region

#Region "Methods"


        ''' <summary>
        ''' Weights cycle 2 to 9 walking from the first character to the last, the opposite
        ''' direction from Mod11Base9. The result is 11 minus the weighted sum mod 11, with 10 and
        ''' 11 turned into 0, so the returned value is always between 0 and 9.
        ''' </summary>
        Public Shared Function Mod11(ByVal seq As String) As Integer
            Dim _digito As Integer
            Dim total As Integer = 0
            Dim peso As Integer = 2
            Dim baseLocal As Integer = 9
            'multiplicação de cada algarismo pelo respectivo multiplicador (2,3,4,5,6,7,8,9,2,3,...)
            'após a multiplicação soma-se os produtos
            For i As Integer = 0 To seq.Length - 1
                total += Convert.ToInt32(seq(i)) * peso
                ' After weight 9 the weight wraps back to 2, so a 10-character input uses weights
                ' 2,3,4,5,6,7,8,9 and then 2,3.
                If peso < baseLocal Then
                    peso += 1
                Else
                    peso = 2
                End If
            Next
            ' 5- A -subtração da base 11 pelo resto da divisão (representa o dígito do nosso número):
            _digito = 11 - (total Mod 11)

            ' Remainders 0 and 1 give 11 and 10, which are not single digits, so both collapse to
            ' 0.
            If _digito > 9 Then
                _digito = 0
            End If
            Return _digito

        End Function

        ''' <summary>
        ''' Calcula o digito verificador de um determinado número, segundo o padrão do Modulo10
        ''' Ver: http://boleto2net.wikidot.com/como-implementar-um-novo-banco
        ''' </summary>
        ''' <param name="seq">Sequência de números a ser calculada.</param>      
        Friend Shared Function Mod10(ByVal seq As String) As Integer
            ' Walks from the rightmost digit with weights alternating 2,1,2,1 and reduces a
            ' two-digit product to the sum of its digits, so 8*2=16 counts as 7. Example "1234":
            ' 4*2=8, 3*1=3, 2*2=4, 1*1=1, total 16, digit (10-6) mod 10 = 4. FormataLinhaDigitavel
            ' uses it for the check digit of each of its first three groups.
            Dim _digito As Integer 'dv 
            Dim total As Integer = 0 'Total 
            Dim peso As Integer = 2 'peso (2-1)
            Dim mult As Integer
            'multiplica cada algarismo pelo seu respectivo multiplicador (1,2,1,2,1,...),
            'iniciando da direita para esquerda, do digito mais próximo para o mais a distante
            'se o produto tiver 2 algarismos, some-os para achar o resultado do produto
            'finalmente some todos os algarismos de todos os produtos para achar o total

            For i As Integer = seq.Length To 1 Step -1
                ' Mid is 1-based, so i runs from seq.Length down to 1. A character that is not a
                ' digit makes Convert.ToInt32 throw a FormatException, and an empty seq skips the
                ' loop and yields 0.
                mult = Convert.ToInt32(Mid(seq, i, 1)) * peso
                If mult > 9 Then
                    mult = mult \ 10 + mult Mod 10
                End If
                total += mult

                ' Weight 2 becomes 1 here and weight 1 becomes 2 through the increment, so the
                ' weights strictly alternate.
                If peso = 2 Then
                    peso = 1
                Else
                    peso += 1
                End If
            Next

            ' The outer Mod 10 turns a total that is already a multiple of 10 into digit 0 instead
            ' of 10; e.g. "123" gives 3*2+2*1+1*2=10 and digit 0.
            _digito = (10 - (total Mod 10)) Mod 10

            Return _digito
        End Function

        ''' <summary>
        ''' Weights run from 2 up to b and restart at 2, starting at the rightmost digit.
        ''' FormataCodigoBarra calls it with b = 9 over the 43 bar-code characters that exclude the
        ''' general check digit. Example with b = 9 and "123": 3*2 + 2*3 + 1*4 = 16, 16 mod 11 = 5,
        ''' result 6. Results 10 and 11, from remainders 1 and 0, are returned as 1, so the digit is
        ''' always between 1 and 9 and never 0.
        ''' </summary>
        Public Shared Function Mod11(ByVal seq As String, ByVal b As Integer) As Integer
            Dim _digito As Integer
            Dim total As Integer = 0
            Dim peso As Integer = 2
            'multiplica cada algarismo pelo seu respectivo multiplicador (2 até b, reiniciando em 2),
            'iniciando da direita para esquerda, do digito mais próximo para o mais a distante
            'finalmente some todos os produtos para achar o total


            For i As Integer = seq.Length To 1 Step -1
                total += Convert.ToInt32(Mid(seq, i, 1)) * peso

                ' The weight resets once it reaches b; with b = 9 the sequence from the right is
                ' 2..9, 2..9 and so on.
                If peso = b Then
                    peso = 2
                Else
                    peso += 1
                End If
            Next
            _digito = 11 - (total Mod 11)

            Select Case _digito
                Case 1
                    Return 1
                Case 0, 10, 11
                    Return 1
                Case Else
                    Return _digito
            End Select
        End Function

        ''' <summary>
        ''' Base 9 é Utilizada em: Sicredi, Banco do Brasil, Banco do Nordeste para calcular:
        ''' Dígito do nosso número, Dígito da agência (depende do banco), Dígito da conta corrente (depende do banco), 
        ''' Dígito da Conta cedente (depende do banco),Dígito verificador do banrisul (Agencia e Cedente), Dígito verificador geral de todos os bancos
        ''' Calcula o digito verificador de um determinado número, segundo o padrão do Modulo11 BASE9
        ''' Ver: http://boleto2net.wikidot.com/como-implementar-um-novo-banco
        ''' </summary>
        ''' <param name="seq">Sequência de números a ser calculada.</param>      
        Public Shared Function Mod11Base9(ByVal seq As String) As Integer
            ' Weights 2 to 9 repeat from the rightmost digit. Example "000123": 3*2 + 2*3 + 1*4 =
            ' 16, 16 mod 11 = 5, digit 6. With "123456" the total is 77, remainder 0, and 11 - 0 =
            ' 11, which the final test turns into 0. This routine gives the cedente code digit,
            ' the nosso número digit and the 25th character of the bar-code free field.
            Dim _digito As Integer
            Dim total As Integer = 0
            Dim peso As Integer = 2
            Dim baseLocal As Integer = 9 'base9

            'multiplicação de cada algarismo pelo respectivo multiplicador (2,3,4,5,6,7,8,9,2,3,...)
            'multiplicação iniciando-se da direita para esquerda, do dígito menos significativo
            'para o mais significativo
            'após a multiplicação soma-se os produtos

            For i As Integer = seq.Length - 1 To 0 Step -1
                ' seq(i) is a Char; turning it into a one-character String first makes
                ' Convert.ToInt32 parse it as a digit, and a non-digit character throws a
                ' FormatException.
                Dim s As String = Convert.ToString(seq(i))
                total += Convert.ToInt32(s) * peso
                If peso < baseLocal Then
                    peso += 1
                Else
                    peso = 2
                End If
            Next

            ' Subtração da base 11 pelo resto da divisão do total por 11 (representa o dígito do nosso número)
            If total < 11 Then
                _digito = 11 - total
                Return _digito
            End If
            ' Remainders 0 and 1 produce 11 and 10; the test below maps both to 0 so the digit
            ' stays a single character.
            _digito = 11 - (total Mod 11)
            ' Se o resultado for maior que 9 ou zero, o dígito será 0 (ZERO)
            If _digito > 9 OrElse _digito = 0 Then
                _digito = 0
            End If

            Return _digito
        End Function

        ''' <summary>
        ''' Obtem o Fator de Vencimento do Boleto. 
        ''' </summary>
        ''' <param name="dataParaCalculo">Data do vencimento.</param>
        Public Shared Function FatorVencimento(ByVal dataParaCalculo As DateTime) As Long
            ' The returned factor is the number of days from this base date to the due date,
            ' shifted by the loop below once it would exceed four digits.
            Dim dataBase As DateTime = New DateTime(1997, 10, 7)
            ' Today's date with the time removed; it is used only for the range check below and
            ' has no effect on the returned factor.
            Dim dataVencimento As DateTime = New DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day)
            ' Days from today to the due date, positive for future dates. A due date more than
            ' 5500 days ahead or more than 3000 days in the past raises an exception, so both
            ' FormataCodigoBarra and FormataLinhaDigitavel fail for such boletos.
            Dim fator As Long = DateDiff(DateInterval.Day, dataVencimento, dataParaCalculo)

            'Data do vencimento fora do range de utilização proposto pela CENEGESC
            '"…A partir de 22 de Fevereiro de 2025, ao usar esta nova fórmula, o fator de vencimento volta a ser zero.
            'Dessa forma, a varíável de dias a ser somada em 21/02/2025 é equivalente a [9999 - 1000 = 8999].
            'Por sua vez, em 22/02/2025 a nova data-base será igual a [07/10/1997  + 8999 = 22/02/2025] e 
            'a diferença em dias entre esta data-base e o vencimento do título será igual a [22/02/2025 – 22/02/25 = 0]."


            If fator > 5500 OrElse fator < -3000 Then Throw New Exception("Data do vencimento fora do range de utilização proposto pela CENEGESC. Comunicado FEBRABAN de n° 082/2012 de 14/06/2012")

            ' Each pass moves the base forward by exactly 9000 days: the new base is
            ' dataParaCalculo minus (days - 9999 - 1 + 1000), which equals the old base plus 9000.
            ' A due date 10000 days after the base therefore yields factor 1000 instead of 10000.
            ' The loop repeats until the factor is at most 9999, keeping it to four digits for the
            ' bar code.
            While dataParaCalculo > dataBase.AddDays(9999)
                dataBase = dataParaCalculo.AddDays(-(DateDiff(DateInterval.Day, dataBase, dataParaCalculo) - 9999 - 1 + 1000))
            End While

            Return DateDiff(DateInterval.Day, dataBase, dataParaCalculo)
        End Function

        ''' <summary>
        ''' Rechecks the carteira and nosso número rules of FormataCodigoBarra and adds the cedente
        ''' checks. It reads _CodigoCedenteLimpo, which FormataCodigoBarra or FormatarBoleto fills,
        ''' so calling it before either leaves that field Nothing and its Trim call throws
        ''' NullReferenceException.
        ''' </summary>
        Public Sub ValidaBoletoComNormasBanco()

            If ParentBoleto.Carteira Is Nothing Then
                Throw New Exception("Carteira de cobrança não especificada")
            End If

            ' Carteira "2" is treated as sem registro (SR) and every other value, blanks included,
            ' as registrada (RG). As a result the Select below accepts any carteira that is not
            ' Nothing.
            Dim carteiras As String = ParentBoleto.Carteira.Trim
            If carteiras.Trim = "2" Then
                carteiras = "SR"
            Else
                carteiras = "RG"
            End If
            Select Case carteiras

                Case "SR"
                Case "RG"

                Case Else

                    Throw New Exception("Carteira cobrança com código: " & Convert.ToString(ParentBoleto.Carteira) & " não é suportada.")
            End Select

            ' 19 is the length FormataNossoNumero produces: a 2-character prefix, 15 digits, a
            ' dash and one check digit.
            If ParentBoleto.NossoNumero.Length <> 19 Then
                Throw New Exception("Nosso Número Formatado não pode ter tamanho diferente de 19 dígitos.")
            End If

            If String.IsNullOrEmpty(ParentBoleto.CodigoCedente) Then
                Throw New Exception("Código do cedente não foi informado.")
            End If

            ' The cached code was left-padded to 6, and PadLeft leaves longer strings unchanged.
            ' So an original cedente code of more than 6 characters reaches this test intact and
            ' is rejected.
            If _CodigoCedenteLimpo.Trim.Length > 6 Then
                Throw New Exception("O código do cedente deve no máximo 6 dígitos")
            End If

        End Sub

        ''' <summary>
        ''' Formats the parent, merges its default messages and appends one grid row per call. The
        ''' remittance generators later emit one record, or one P/Q pair, for each of those rows.
        ''' </summary>
        Public Sub AdicionaBoleto()
            ' Formatting runs first so the row captures the formatted CodigoCedente, NossoNumero,
            ' CodigoBarraBoleto and LinhaDigitada rather than the raw input; any validation
            ' failure throws before a row is added.
            FormatarBoleto()
            Dim BoletoX As frmBoleto1 = oFormBoleto

            Dim aMensagemPadrao As New List(Of String)
            ParentBoleto.AdicionarMensagensPadroes(aMensagemPadrao)

            ' Messages already present are skipped, so calling this again for the same parent does
            ' not duplicate them in Mensagem.
            For Each mensagem As String In aMensagemPadrao
                If Not ParentBoleto.Mensagem.Contains(mensagem) Then
                    ParentBoleto.Mensagem.Add(mensagem)
                End If
            Next

            ' Rows.Add takes these values positionally, so their order must match the grid's
            ' column order. The generators later read the cells by column names such as
            ' NossoNum_Titulo and Carteira_Titulo. CodigoBarraBoleto, NossoNumero and Mensagem
            ' each appear twice, filling two different columns.
            With BoletoX.GridBoleto
                .Rows.Add(ParentBoleto.logo, ParentBoleto.CodigoMora, ParentBoleto.Numero_Banco, ParentBoleto.Digito_Banco, _
                             ParentBoleto.Nome_Cedente, ParentBoleto.CodigoBarraBoleto, ParentBoleto.CodigoTransmissao, _
                              ParentBoleto.Agencia_Cedente, ParentBoleto.AgenciaDigito_Cedente, ParentBoleto.Conta_Cedente, _
                              ParentBoleto.ContaDigito_Cedente, ParentBoleto.Modalidade, ParentBoleto.Convenio_Cedente, _
                              ParentBoleto.ResponEmissao, _
                              Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Cedente), ParentBoleto.TipoInscricao_Cedente, _
                              ParentBoleto.Logradouro_Cedente, ParentBoleto.Logradouro_Sacado, ParentBoleto.NumeroRes, _
                              ParentBoleto.Complemento_Cedente, ParentBoleto.Bairro_Cedente, _
                              ParentBoleto.Cidade_Cedente, ParentBoleto.UF_Cedente, _
                              ParentBoleto.CEP_Cedente, ParentBoleto.Telefone_Cedente, ParentBoleto.Mensagem, _
                              ParentBoleto.NossoNumero, _
                              ParentBoleto.CodigoCedente, ParentBoleto.CodigoBarraBoleto, ParentBoleto.LinhaDigitada, _
                               ParentBoleto.TipoDocumento, ParentBoleto.Vencimento, ParentBoleto.DataDocumento, _
                              ParentBoleto.NumeroDocumento, ParentBoleto.TotalParcelas, ParentBoleto.Parcela, _
                              ParentBoleto.EspecieMod, ParentBoleto.EspecieDoc, _
                              ParentBoleto.Aceite, ParentBoleto.DataProcessamento, ParentBoleto.NossoNumero, _
                              ParentBoleto.Carteira, ParentBoleto.ValorDocumento,
                              ParentBoleto.LocalPagamento, _
                              ParentBoleto.ValorMoraJuros, ParentBoleto.ValorDesconto, ParentBoleto.ValorAbatimento, _
                              ParentBoleto.DataMoraJuros, ParentBoleto.DataDesconto, ParentBoleto.DataProtesto, _
                              ParentBoleto.DataAbatimento, ParentBoleto.PercentualMulta, _
                              ParentBoleto.Mensagem, _
                              CInt(ParentBoleto.OcorrenciaOriginal), _
                              ParentBoleto.Instrucao1, ParentBoleto.Instrucao2, ParentBoleto.TextoLivre, _
                              ParentBoleto.Nome_Sacado, ParentBoleto.CEP_Sacado, _
                              Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Sacado), ParentBoleto.Numero_Sacado, _
                              ParentBoleto.Complemento_Sacado, ParentBoleto.Bairro_Sacado, _
                              ParentBoleto.Cidade_Sacado, ParentBoleto.UF_Sacado,
                              ParentBoleto.Email_Sacado, ParentBoleto.Fone_Sacado, _
                              ParentBoleto.CaracTitulo, ParentBoleto.Pessoa_Sacado, oDVnn, ParentBoleto.numeroSequencia, ParentBoleto.origem)
            End With
            BoletoSolar.oDataGrid = New DataGridView
            ' Publishes the form's grid through the shared BoletoSolar.oDataGrid member, so code
            ' reading that member sees the same rows this instance accumulates.
            BoletoSolar.oDataGrid = oFormBoleto.GridBoleto
            ' Clears only the local variable; the added row stays in oFormBoleto's grid for the
            ' Gerar methods.
            BoletoX = Nothing
        End Sub

        ''' <summary>
        ''' Runs the formatting chain in the order its steps depend on. FormataNumeroDocumento pads
        ''' the document number that FormataNossoNumero checks. FormataNossoNumero produces the
        ''' 19-character value FormataCodigoBarra requires. FormataCodigoBarra stores the bar code
        ''' and _dacBoleto that FormataLinhaDigitavel slices. Validation comes last because it needs
        ''' the _CodigoCedenteLimpo that FormataCodigoBarra fills.
        ''' </summary>
        Public Sub FormatarBoleto()
            ParentBoleto.ValidaDadosEssenciaisDoBoleto()
            FormataNumeroDocumento()
            FormataNossoNumero()
            FormataCodigoBarra()
            FormataLinhaDigitavel()

            ValidaBoletoComNormasBanco()

            'formata o Código da Cedente
            'Agencia e codigo do beneficiario
            Dim codigoCedenteLocal As String = ParentBoleto.CodigoCedente.PadLeft(6, "0"c) 'Completa com zero a esquerda para ficar com 6 digitos
            ' A VB comparison of a string with Nothing is also true for an empty string, so an
            ' empty cache is refilled. Once filled, the raw code is reused on later calls because
            ' CodigoCedente is overwritten below with the agency/code-dv text, which must not be
            ' padded and check-digited again.
            If _CodigoCedenteLimpo = Nothing Then
                _CodigoCedenteLimpo = codigoCedenteLocal
            End If
            'dv do bloco 2

            Dim dvCodigoCedenteLocal As String = Mod11Base9(_CodigoCedenteLimpo).ToString(Globalization.CultureInfo.InvariantCulture)

            ' Example: agency "12" and cedente "123". The cached code is "000123" and its
            ' Mod11Base9 digit is 6 (3*2+2*3+1*4=16, 16 mod 11=5, 11-5=6), so CodigoCedente
            ' becomes "0012/000123-6".
            ParentBoleto.CodigoCedente = String.Format("{0}/{1}-{2}", ParentBoleto.Agencia_Cedente.PadLeft(4, "0"c), _
                                                    _CodigoCedenteLimpo, dvCodigoCedenteLocal)
        End Sub

        ''' <summary>
        ''' Assembles the 44-character bar code from bank (3), currency 9 (1), general check digit
        ''' (1), due-date factor (4) and amount (10), followed by a 25-character free field built
        ''' from the cedente code and the nosso número. It also stores the general check digit in
        ''' _dacBoleto for FormataLinhaDigitavel. NossoNumero must already be the 19-character
        ''' formatted value, so FormataNossoNumero has to run first.
        ''' </summary>
        Public Sub FormataCodigoBarra()
            'Este método pode ser chamado sem que a linha digitável esteja formatada
            If ParentBoleto.Carteira Is Nothing Then
                Throw New Exception("Carteira de cobrança não especificada")
            End If


            Dim carteiras As String = ParentBoleto.Carteira.Trim
            If carteiras.Trim = "2" Then
                carteiras = "SR"
            Else
                carteiras = "RG"
            End If
            Select Case carteiras

                Case "SR"
                Case "RG"

                Case Else

                    Throw New Exception("Carteira cobrança com código: " & Convert.ToString(ParentBoleto.Carteira) & " não é suportada.")
            End Select

            If ParentBoleto.NossoNumero.Length <> 19 Then
                Throw New Exception("Nosso Número Formatado não pode ter tamanho diferente de 19 dígitos.")
            End If

            ' CStr keeps Numero_Banco as given; the 44-character layout and the positions
            ' FormataLinhaDigitavel slices assume it has exactly 3 digits.
            Dim codigoBanco As String = CStr(ParentBoleto.Numero_Banco)
            Dim moeda As String = CStr(9)
            ' Throws when the due date is outside the range FatorVencimento accepts. The factor is
            ' inserted without padding, so the positions hold only when it has four digits.
            Dim fator As Long = FatorVencimento(ParentBoleto.Vencimento)

            'valor nominal do titulo
            'Formata valor do título.
            'Preenchimento do Campo Valor: Campo numérico com a quantidade de casas decimais 
            'correspondente à moeda, informada na posição 10 do código de barras, sem separadores
            'e com zeros à esquerda.
            Dim valorBoleto As String = ParentBoleto.ValorDocumento.ToString("f").Replace(",", "").Replace(".", "")
            ' Example: ValorDocumento 150.5 formats as "150.50" or "150,50" depending on culture;
            ' removing both separators gives "15050", padded to "0000015050". PadLeft does not
            ' truncate, so an amount of more than 10 digits lengthens the bar code.
            valorBoleto = valorBoleto.PadLeft(10, "0"c)

            ' The first 17 characters drop the dash and the check digit, leaving the 2-character
            ' prefix (14 or 24) plus the 15 sequence digits.
            Dim codigoCobrancaLocal As String = ParentBoleto.NossoNumero.Substring(0, 17)

            ' Fills the cache with the cedente code padded to 6. Inside FormatarBoleto this step
            ' runs before FormatarBoleto's own padding step, so this is where the cache is
            ' normally set.
            If _CodigoCedenteLimpo = Nothing Then
                _CodigoCedenteLimpo = ParentBoleto.CodigoCedente.PadLeft(6, "0"c)
            End If
            Dim codigoCedente As String = _CodigoCedenteLimpo
            'dv do bloco 2
            Dim dvCodigoCedente As String = Mod11Base9(codigoCedente).ToString(Globalization.CultureInfo.InvariantCulture)


            ' Characters 2 to 4 of the 17, i.e. the first three digits after the prefix; with
            ' "14000008901234567" this is "000".
            Dim dvizinha As String = codigoCobrancaLocal.Substring(2, 3)


            Dim codResponEmissao As String

            ' Carteira SR writes "2" into the free field and RG writes "1".
            Select Case carteiras.Trim
                Case "SR"
                    codResponEmissao = IdentificadorTipoCobrancaCarteiraSicgbSr 'Constante Definida
                Case "RG"
                    codResponEmissao = IdentificadorTipoCobrancaCarteiraSicgbRg 'Constante Definida

                Case Else
                    codResponEmissao = ParentBoleto.Carteira

            End Select

            ' Characters 5 to 7 and 8 to 16 of the 17; with "14000008901234567" they are "008" and
            ' "901234567".
            Dim ordemCobrancaLocal As String = codigoCobrancaLocal.Substring(5, 3)
            Dim numDocLocal As String = codigoCobrancaLocal.Substring(8, 9)

            ' Free field before its own digit, 24 characters: cedente code (6), its check digit
            ' (1), 3 digits, the SR/RG marker (1), 3 digits, the constant 4 (1) and 9 digits.
            ' Mod11Base9 of these 24 gives the 25th character.
            Dim comDv As String = String.Format("{0}{1}{2}{3}{4}{5}{6}", codigoCedente, dvCodigoCedente, dvizinha, codResponEmissao, ordemCobrancaLocal, IdentificadorEmissaoCedente, numDocLocal)

            Dim dvComDv As String = Mod11Base9(comDv).ToString(Globalization.CultureInfo.InvariantCulture)

            Dim codBarraSemDv As String = String.Format("{0}{1}", comDv, dvComDv)

            ' 43 characters: bank, currency, factor, amount and the 25-character free field. The
            ' general check digit is computed over this string and then inserted at index 4 of the
            ' final bar code.
            Dim codBarraComDv As String = String.Format("{0}{1}{2}{3}{4}", codigoBanco, moeda, fator, valorBoleto, codBarraSemDv)

            ' Mod11 with weights 2 to 9 maps results 10 and 11 to 1, so this digit is never 0.
            Dim dv As String = Mod11(codBarraComDv, 9).ToString(Globalization.CultureInfo.InvariantCulture)
            ' Kept for FormataLinhaDigitavel, which prints it as the fourth group of the digitable
            ' line.
            _dacBoleto = dv
            'representação numérica com dv do vencimento e valor
            ParentBoleto.CodigoBarraBoleto = String.Format("{0}{1}{2}{3}{4}{5}", codigoBanco, moeda, dv, fator, valorBoleto, codBarraSemDv)
        End Sub
        ''' <summary>
        ''' Builds the digitable line from CodigoBarraBoleto and _dacBoleto, so FormataCodigoBarra
        ''' must run first on the same instance. The result has five space-separated groups: bank
        ''' and currency with the first 5 free-field characters plus a Mod10 digit; the next 10
        ''' free-field characters plus a Mod10 digit; the last 10 plus a Mod10 digit; the general
        ''' check digit; and the 4-digit factor followed by the 10-digit amount.
        ''' </summary>
        Public Sub FormataLinhaDigitavel()
            Dim lindig As String = String.Empty
            Dim random As String = String.Empty
            Dim vencimento As String = String.Empty
            Dim valor As String = String.Empty

            Dim carteiras As String = String.Empty
            Dim lindig1 As String = String.Empty
            Dim lindig2 As String = String.Empty
            Dim lindig3 As String = String.Empty
            Dim lindig4 As String = String.Empty

            ' Inside FormatarBoleto, FormataCodigoBarra has already required a length of 19, so
            ' this branch is the one taken there.
            If ParentBoleto.NossoNumero.Length = 17 Or ParentBoleto.NossoNumero.Length = 19 Then

                ' Bar-code indices 0 to 3 hold bank and currency and 19 to 23 the start of the
                ' free field; the Mod10 digit covers all 9 characters together.
                lindig1 = ParentBoleto.CodigoBarraBoleto.Substring(0, 4)
                lindig2 = ParentBoleto.CodigoBarraBoleto.Substring(19, 5)

                lindig3 = Mod10(lindig1 & lindig2).ToString(Globalization.CultureInfo.InvariantCulture)
                lindig = lindig1 & lindig2 & lindig3
                ' Example with bank 123 and free field starting "00012": "123900012" has Mod10
                ' total 24 and digit 6, so the group is written as "12390.00126 ".
                lindig = lindig.Substring(0, 5) & "." & lindig.Substring(5) & " "

                ' Free-field characters 6 to 15, bar-code indices 24 to 33, with their own Mod10
                ' digit, split 5 + 5 with the digit at the end.
                lindig1 = ParentBoleto.CodigoBarraBoleto.Substring(24, 10)
                lindig2 = Mod10(lindig1).ToString(Globalization.CultureInfo.InvariantCulture)
                random = String.Format("{0}.{1}{2} ", lindig1.Substring(0, 5), lindig1.Substring(5, 5), lindig2)

                ' The last 10 free-field characters, indices 34 to 43; a bar code shorter than 44
                ' characters makes Substring throw here.
                lindig1 = ParentBoleto.CodigoBarraBoleto.Substring(34, 10)
                lindig2 = Mod10(lindig1).ToString(Globalization.CultureInfo.InvariantCulture)
                vencimento = String.Format("{0}.{1}{2} ", lindig1.Substring(0, 5), lindig1.Substring(5, 5), lindig2)

                ' The general check digit comes from the field rather than from CodigoBarraBoleto,
                ' so it reflects the last FormataCodigoBarra run on this instance.
                Dim DAC As String = _dacBoleto
                valor = String.Format("{0} ", DAC)


                ' Indices 5 to 8 hold the factor and 9 to 18 the amount, joined without a
                ' separator: factor 1000 and amount 0000015050 give "10000000015050".
                lindig1 = ParentBoleto.CodigoBarraBoleto.Substring(5, 4)
                lindig2 = ParentBoleto.CodigoBarraBoleto.Substring(9, 10)
                lindig4 = String.Format("{0}{1}", lindig1, lindig2)

            Else

                ' Layout for other nosso número lengths: the first group uses the same bar-code
                ' positions but splits them 3 + 1 + 5 before adding the Mod10 digit.
                lindig1 = ParentBoleto.CodigoBarraBoleto.Substring(0, 3)
                lindig2 = ParentBoleto.CodigoBarraBoleto.Substring(3, 1)
                lindig3 = ParentBoleto.CodigoBarraBoleto.Substring(19, 5)
                lindig4 = Mod10(lindig1 & lindig2 & lindig3).ToString(Globalization.CultureInfo.InvariantCulture)
                lindig = String.Format("{0}{1}{2}.{3}{4} ", lindig1, lindig2, lindig3.Substring(0, 1), lindig3.Substring(1, 4), lindig4)

                '02: Posição 20 à 23 (4 posições) - 4 primeiros dígitos do campo livre
                '03: Posição 24 à 33 (10 posições) - Restante do campo livre (posições 5 à 14)
                '04: Posição 34 à 43 (10 posições) - Restante do campo livre (posições 15 à 24)

                carteiras = ParentBoleto.CodigoBarraBoleto.Substring(24, 10)
                lindig2 = Mod10(carteiras).ToString(Globalization.CultureInfo.InvariantCulture)
                random = String.Format("{0}.{1}{2} ", carteiras.Substring(0, 5), carteiras.Substring(5, 5), lindig2)

                carteiras = ParentBoleto.CodigoBarraBoleto.Substring(34, 10)
                lindig2 = Mod10(carteiras).ToString(Globalization.CultureInfo.InvariantCulture)
                vencimento = String.Format("{0}.{1}{2} ", carteiras.Substring(0, 5), carteiras.Substring(5, 5), lindig2)

                Dim DAC As String = _dacBoleto
                ' In this branch the check-digit group also gets a leading space.
                valor = String.Format(" {0} ", DAC)

                ' Factor and amount are recomputed from the parent here rather than sliced from
                ' the bar code.
                Dim fator As Long = FatorVencimento(ParentBoleto.Vencimento)

                'valor nominal do titulo
                Dim valorBoleto As String = ParentBoleto.ValorDocumento.ToString("f").Replace(",", "").Replace(".", "")
                valorBoleto = valorBoleto.PadLeft(10, "0"c)

                ' A zero amount is written as "000" instead of ten zeros, so the last group
                ' becomes the factor followed by 000.
                If Convert.ToInt64(valorBoleto) = 0 Then
                    valorBoleto = "000"
                End If

                lindig4 = String.Format("{0}{1}", fator, valorBoleto)

            End If
            'string sequencia montada
            ParentBoleto.LinhaDigitada = lindig & random & vencimento & valor & lindig4
        End Sub

        ''' <summary>
        ''' Formata nosso número de acordo. Acordo do Boleto no códgio do Banco.
        ''' </summary>
        Public Sub FormataNossoNumero()


            'Campo Nosso Número: Identificação do título no Banco.
            'Nosso Número - 17 posições, sendo 
            '01: Posição 17 - Rateio de crédito - 1: com rateio; 2: sem rateio
            '02: Posição 18 - Emissão do Bloqueto - Indica quem emitiu o bloqueto. 
            ' G: Beneciário Cl: Cliente CX: Caixa
            '03: Posição 19 à 20 (2 posições) - Códigos de Carteiras: CR: Registrada SR: Sem Registro.
            '04: Posição 21 à 40 (20 posições) - Números Sequencial

            If String.IsNullOrEmpty(ParentBoleto.NumeroDocumento) Then
                Throw New Exception("Sequencial nosso número não pode estar em branco.")
            End If

            ' FormataNumeroDocumento has already padded the number to at least 10 characters, so
            ' only an original of more than 15 characters fails here.
            If ParentBoleto.NumeroDocumento.Length > 15 Then
                Throw New Exception("Sequencial nosso número não pode exceder 15 dígitos.")
            End If


            ' Carteira is trimmed without a Nothing check; within FormatarBoleto this runs before
            ' FormataCodigoBarra's check, so a missing carteira fails here first with
            ' NullReferenceException.
            Dim carteiras As String = ParentBoleto.Carteira.Trim
            If carteiras.Trim = "2" Then
                carteiras = "SR"
            Else
                carteiras = "RG"
            End If

            ' NumeroDocumento is replaced by the last 10 characters of the current NossoNumero,
            ' left-padded to 15. For example, NossoNumero "12345678901234567" gives "8901234567"
            ' and then "000008901234567".
            ParentBoleto.NumeroDocumento = Right(ParentBoleto.NossoNumero, 10).PadLeft(15, "0"c)
            Dim aux As String

            ' RG prefixes 14 and SR prefixes 24, giving 17 characters. The check digit is computed
            ' over NossoNumero as read back after the first SetNossoNumeroFormatado call and
            ' appended after a dash, 19 characters in all. Example: "14000008901234567" has a
            ' weighted total of 192, 192 mod 11 = 5, digit 6, so the result is
            ' "14000008901234567-6".
            If carteiras.Equals("RG") Then
                'Caso seja Com Registro deverá ser Preenchido o Número Sequencial de 15 dígitos
                ParentBoleto.SetNossoNumeroFormatado("14" & Convert.ToString(ParentBoleto.NumeroDocumento))

                'Calcula o dígito verificador
                aux = Mod11Base9(ParentBoleto.NossoNumero).ToString(Globalization.CultureInfo.InvariantCulture)
                ParentBoleto.SetNossoNumeroFormatado(String.Format("{0}-{1}", ParentBoleto.NossoNumero, aux))

            ElseIf carteiras.Equals("SR") Then
                'Caso seja Sem Registro deverá ser Preenchido o Número Sequencial de 15 dígitos
                ParentBoleto.SetNossoNumeroFormatado("24" & Convert.ToString(ParentBoleto.NumeroDocumento))

                'Calcula o dígito verificador
                aux = Mod11Base9(ParentBoleto.NossoNumero).ToString(Globalization.CultureInfo.InvariantCulture)
                ' Same digit rule as the RG branch; only the 24 prefix differs.
                ParentBoleto.SetNossoNumeroFormatado(String.Format("{0}-{1}", ParentBoleto.NossoNumero, aux))
            Else

                Throw New Exception("Erro ao formatar nosso número")
            End If
        End Sub

        ''' <summary>
        ''' Formata o número do documento.
        ''' </summary>
        Public Sub FormataNumeroDocumento()
            ' Rejects Nothing, empty and all-zero values such as "000", for which TrimStart leaves
            ' an empty string. Valid input is left-padded to 10, so "123" becomes "0000000123",
            ' and longer values stay as they are.
            If String.IsNullOrEmpty(ParentBoleto.NumeroDocumento) OrElse String.IsNullOrEmpty(ParentBoleto.NumeroDocumento.TrimStart("0"c)) Then
                Throw New Exception("Número do Documento não foi informado.")
            End If
            ParentBoleto.NumeroDocumento = ParentBoleto.NumeroDocumento.PadLeft(10, "0"c)
        End Sub

        ''' <summary>
        ''' Maps the library's document-kind enum to the numeric code, description and abbreviation
        ''' used for this bank, returning a new object on every call. Any kind without a case
        ''' throws, and the message names the bank number and the kind.
        ''' </summary>
        Public Function ObtemEspecieDocumento(ByVal especie As Enumeradores.EnumEspecieDocumento) As IEspecieDocumento
            Select Case especie
                Case Enumeradores.EnumEspecieDocumento.Cheque
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 1,
                        .Descricao = "Cheque",
                        .Sigla = "CH"
                    }

                Case Enumeradores.EnumEspecieDocumento.DuplicataMercantil
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 2,
                        .Descricao = "Duplicata mercantil",
                        .Sigla = "DM"
                    }

                Case Enumeradores.EnumEspecieDocumento.DuplicataMercantilIndicacao
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 3,
                        .Descricao = "Duplicata Mercatil p/ Indicação",
                        .Sigla = "DMI"
                    }

                Case Enumeradores.EnumEspecieDocumento.DuplicataServico
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 4,
                        .Descricao = "Duplicata de Serviço",
                        .Sigla = "DS"
                    }

                Case Enumeradores.EnumEspecieDocumento.DuplicataServicoIndicacao
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 5,
                        .Descricao = "Duplicata de Serviço p/ Indicação",
                        .Sigla = "DSI"
                    }

                Case Enumeradores.EnumEspecieDocumento.DuplicataRural
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 6,
                        .Descricao = "Duplicata Rural",
                        .Sigla = "DR"
                    }

                Case Enumeradores.EnumEspecieDocumento.LetraCambio
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 7,
                        .Descricao = "Letra de Câmbio",
                        .Sigla = "LC"
                    }

                Case Enumeradores.EnumEspecieDocumento.NotaCreditoComercial
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 8,
                        .Descricao = "Nota de Crédito Comercial",
                        .Sigla = "NCC"
                    }

                Case Enumeradores.EnumEspecieDocumento.NotaCreditoExportacao
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 9,
                        .Descricao = "Nota de Crédito a Exportação",
                        .Sigla = "NCE"
                    }

                Case Enumeradores.EnumEspecieDocumento.NotaCreditoIndustrial
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 10,
                        .Descricao = "Nota de Crédito Industrial",
                        .Sigla = "NCI"
                    }

                Case Enumeradores.EnumEspecieDocumento.NotaCreditoRural
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 11,
                        .Descricao = "Nota de Crédito Rural",
                        .Sigla = "NCR"
                    }

                Case Enumeradores.EnumEspecieDocumento.NotaPromissoria
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 12,
                        .Descricao = "Nota Promissória",
                        .Sigla = "NP"
                    }

                Case Enumeradores.EnumEspecieDocumento.NotaPromissoriaRural
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 13,
                        .Descricao = "Nota Promissória Rural",
                        .Sigla = "NPR"
                    }

                Case Enumeradores.EnumEspecieDocumento.TriplicataMercantil
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 14,
                        .Descricao = "Triplicata Mercantil",
                        .Sigla = "TM"
                    }

                Case Enumeradores.EnumEspecieDocumento.TriplicataServico
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 15,
                        .Descricao = "Triplicata de Serviço",
                        .Sigla = "TS"
                    }

                Case Enumeradores.EnumEspecieDocumento.NotaDeSeguro
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 16,
                        .Descricao = "Nota de Seguro",
                        .Sigla = "NS"
                    }

                Case Enumeradores.EnumEspecieDocumento.Recibo
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 17,
                        .Descricao = "Recibo",
                        .Sigla = "RC"
                    }

                Case Enumeradores.EnumEspecieDocumento.Fatura
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 18,
                        .Descricao = "Fatura",
                        .Sigla = "FAT"
                    }

                Case Enumeradores.EnumEspecieDocumento.NotaDebito
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 19,
                        .Descricao = "Nota de Débito",
                        .Sigla = "ND"
                    }

                Case Enumeradores.EnumEspecieDocumento.ApoliceSeguro
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 20,
                        .Descricao = "Apólice de Seguro",
                        .Sigla = "AP"
                    }

                Case Enumeradores.EnumEspecieDocumento.MensalidadeEscolar
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 21,
                        .Descricao = "Mensalidade Escolar",
                        .Sigla = "ME"
                    }

                Case Enumeradores.EnumEspecieDocumento.ParcelaConsorcio
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 22,
                        .Descricao = "Parcela de Consórcio",
                        .Sigla = "PC"
                    }

                Case Enumeradores.EnumEspecieDocumento.NotaFiscal
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 23,
                        .Descricao = "Nota Fiscal",
                        .Sigla = "NF"
                    }

                Case Enumeradores.EnumEspecieDocumento.DocumentoDivida
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 24,
                        .Descricao = "Documento de Dívida",
                        .Sigla = "DD"
                    }

                Case Enumeradores.EnumEspecieDocumento.CedulaProdutoRural
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 25,
                        .Descricao = "cédula de Produto Rural",
                        .Sigla = "CPR"
                    }

                ' Outros jumps to code 99, so the codes run 1 to 25 and then 99.
                Case Enumeradores.EnumEspecieDocumento.Outros
                    Return New EspecieDocumento(especie) With {
                        .Codigo = 99,
                        .Descricao = "Outros",
                        .Sigla = "OU"
                    }

                Case Else
                    Throw New Exception(String.Format("Não foi possível obter instrução padronizada. Banco: {0} Código Espécie: {1}", ParentBoleto.Numero_Banco, especie.ToString))
            End Select
        End Function

        ''' <summary>
        ''' Returns a fixed instruction code with a text built from valorInstrucao or diasInstrucao,
        ''' copying QtdDias and Valor through unchanged. Instruction types without a case throw, and
        ''' the message includes the bank number, the type and the value.
        ''' </summary>
        Public Function ObtemInstrucaoPadronizada(ByVal tipoInstrucao As Enumeradores.EnumTipoInstrucao, ByVal valorInstrucao As Double, ByVal dataInstrucao As DateTime, ByVal diasInstrucao As Integer) As IInstrucao
            Select Case tipoInstrucao
                ' MultaVencimento and Protestar both use code 9. The Protestar text uses
                ' valorInstrucao as its day count, while the cases for codes 81, 82, 91 and 92 use
                ' diasInstrucao.
                Case Enumeradores.EnumTipoInstrucao.MultaVencimento
                    Return New InstrucaoPadronizada With {
                        .Codigo = 9,
                        .QtdDias = diasInstrucao,
                        .Valor = valorInstrucao,
                        .TextoInstrucao = "Após vencimento cobrar Multa de " & valorInstrucao & "%"
                    }
                Case Enumeradores.EnumTipoInstrucao.Protestar
                    Return New InstrucaoPadronizada With {
                        .Codigo = 9,
                        .QtdDias = diasInstrucao,
                        .Valor = valorInstrucao,
                        .TextoInstrucao = "Protestar após " & valorInstrucao & " dias úteis."
                    }

                Case Enumeradores.EnumTipoInstrucao.NaoProtestar
                    Return New InstrucaoPadronizada With {
                        .Codigo = 10,
                        .QtdDias = diasInstrucao,
                        .Valor = valorInstrucao,
                        .TextoInstrucao = "Não protestar."
                    }

                Case Enumeradores.EnumTipoInstrucao.DescontoPorDia
                    Return New InstrucaoPadronizada With {
                        .Codigo = 30,
                        .QtdDias = diasInstrucao,
                        .Valor = valorInstrucao,
                        .TextoInstrucao = "Importância por dia de desconto."
                    }

                Case Enumeradores.EnumTipoInstrucao.ProtestoFinsFalimentares
                    Return New InstrucaoPadronizada With {
                        .Codigo = 42,
                        .QtdDias = diasInstrucao,
                        .Valor = valorInstrucao,
                        .TextoInstrucao = "Protesto para fins falimentares"
                    }

                Case Enumeradores.EnumTipoInstrucao.ProtestarAposNDiasCorridos
                    Return New InstrucaoPadronizada With {
                        .Codigo = 81,
                        .QtdDias = diasInstrucao,
                        .Valor = valorInstrucao,
                        .TextoInstrucao = "Protestar após " & diasInstrucao & " dias corridos do vencimento."
                    }

                Case Enumeradores.EnumTipoInstrucao.ProtestarAposNDiasUteis
                    Return New InstrucaoPadronizada With {
                        .Codigo = 82,
                        .QtdDias = diasInstrucao,
                        .Valor = valorInstrucao,
                        .TextoInstrucao = "Protestar após " & diasInstrucao & " dias úteis do vencimento."
                    }

                Case Enumeradores.EnumTipoInstrucao.NaoReceberAposOVencimento
                    Return New InstrucaoPadronizada With {
                        .Codigo = 91,
                        .QtdDias = diasInstrucao,
                        .Valor = valorInstrucao,
                        .TextoInstrucao = "Não receber após " & diasInstrucao & " dias do vencimento."
                    }

                Case Enumeradores.EnumTipoInstrucao.DevolverAposNDias
                    Return New InstrucaoPadronizada With {
                        .Codigo = 92,
                        .QtdDias = diasInstrucao,
                        .Valor = valorInstrucao,
                        .TextoInstrucao = "Devolver após " & diasInstrucao & " dias do vencimento."
                    }
                ' Code 998 is written for interest after the due date, with valorInstrucao shown
                ' as a percentage in the text.
                Case Enumeradores.EnumTipoInstrucao.JurosdeMora
                    Return New InstrucaoPadronizada With {
                        .Codigo = 998,
                        .QtdDias = diasInstrucao,
                        .Valor = valorInstrucao,
                        .TextoInstrucao = "Após vencimento cobrar juros de " & valorInstrucao & "%"
                    }
                Case Else
                    Throw New Exception(String.Format("Não foi possível obter instrução padronizada. Banco: {0} Código Instrução: {1} Qtd Dias/Valor: {2}", ParentBoleto.Numero_Banco, tipoInstrucao, valorInstrucao))
            End Select
        End Function

        ''' <summary>
        ''' Translates the library's remittance occurrence enum into this bank's movement code and
        ''' description. The CodigoOcorrencia constructor receives the enum's integer value, while
        ''' Codigo holds the bank code, which may differ from it. Occurrences without a case throw
        ''' with the bank number and occurrence name.
        ''' </summary>
        Public Function ObtemCodigoOcorrencia(ByVal ocorrencia As Enumeradores.EnumCodigoOcorrenciaRemessa, ByVal valorOcorrencia As Double, ByVal dataOcorrencia As DateTime) As ICodigoOcorrencia
            Select Case ocorrencia
                Case Enumeradores.EnumCodigoOcorrenciaRemessa.Registro
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 1,
                        .Descricao = "Entrada de Título"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.Baixa
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 2,
                        .Descricao = "Pedido de Baixa"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.ConcessaoDeAbatimento
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 4,
                        .Descricao = "Concessão de Abatimento"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.CancelamentoDeAbatimento
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 5,
                        .Descricao = "Cancelamento de Abatimento"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.AlteracaoDeVencimento
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 6,
                        .Descricao = "Alteração de Vencimento"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.ConcessaoDeDesconto
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 7,
                        .Descricao = "Concessão de Desconto"
                        }


                Case Enumeradores.EnumCodigoOcorrenciaRemessa.CancelamentoDeDesconto
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 8,
                        .Descricao = "Cancelamento de Desconto"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.Protesto
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 9,
                        .Descricao = "Protestar"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.SustarProtestoEBaixarTitulo
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 10,
                        .Descricao = "Sustar Protesto e Baixar Título"
                        }
                Case Enumeradores.EnumCodigoOcorrenciaRemessa.SustarProtestoEManterEmCarteira
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 11,
                        .Descricao = "Sustar Protesto e Manter em Carteira"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.AlteracaoDeJurosDeMora
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 12,
                        .Descricao = "Alteração de Juros de Mora"
                        }


                Case Enumeradores.EnumCodigoOcorrenciaRemessa.DispensarCobrancaDeJurosDeMora
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 13,
                        .Descricao = "Dispensar cobrança de Juros de Mora"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.AlteracaoDeValorPercentualDeMulta
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 14,
                        .Descricao = "Alteração de Valor/Percentual de Multa"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.DispensarCobrancaDeMulta
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 15,
                        .Descricao = "Dispensar Cobrança de Multa"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.AlteracaoDoValorDeDesconto
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 16,
                        .Descricao = "Alteração do Valor de Desconto"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.NaoConcederDesconto
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 17,
                        .Descricao = "Não Conceder Desconto"
                        }


                Case Enumeradores.EnumCodigoOcorrenciaRemessa.AlteracaoDoValorDeAbatimento
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 18,
                        .Descricao = "Alteração do Valor de Abatimento"
                        }

                ' Codes jump from 18 to 31 and then use 33 to 40; no enum case here produces the
                ' values in between.
                Case Enumeradores.EnumCodigoOcorrenciaRemessa.AlteracaoDeOutrosDados
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 31,
                        .Descricao = "Alteração de Outros Dados"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.AlteracaoDosDadosDoRateioDeCredito
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 33,
                        .Descricao = "Alteração dos Dados do Rateio de Crédito"
                        }


                Case Enumeradores.EnumCodigoOcorrenciaRemessa.CancelamentoDoRateioDeCredito
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 34,
                        .Descricao = "Pedido de Cancelamento dos Dados do Rateio de Crédito"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.InclusaoNoBancoDeSacados
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 36,
                        .Descricao = "Inclusão no Banco de Sacados"
                        }


                Case Enumeradores.EnumCodigoOcorrenciaRemessa.AlteracaoNoBancoDeSacados
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 37,
                        .Descricao = "Alteração no Banco de Sacados"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.ExclusaoNoBancoDeSacados
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 38,
                        .Descricao = "Exclusão no Banco de Sacados"
                        }

                Case Enumeradores.EnumCodigoOcorrenciaRemessa.Servicos
                    Return New CodigoOcorrencia(CType(ocorrencia, Integer)) With {
                        .Codigo = 40,
                        .Descricao = "Serviços"
                        }

                Case Else
                    Throw New Exception(String.Format("Não foi possível obter Código de Comando/Movimento/Ocorrência. Banco: {0} Código: {1}", ParentBoleto.Numero_Banco, ocorrencia.ToString))
            End Select
        End Function

        ''' <summary>
        ''' Lê o arquivo em formato de string (linhas) e exibe o objeto Retorno correspondente.
        ''' </summary>
        ''' <param name="linhasArquivo">Todo o conteúdo do arquivo que está sendo processado.</param>
        ''' <returns>Retorno com informações para baixa no sistema legado</returns>
        Public Function LerArquivoRetorno(ByVal linhasArquivo As List(Of String)) As RetornoGenerico
            ' Nothing and an empty list both raise ApplicationException before any line is
            ' inspected.
            If linhasArquivo Is Nothing Then Throw New ApplicationException("Arquivo informado é inválido.")
            If Not linhasArquivo.Any Then Throw New ApplicationException("Arquivo informado é inválido.")

            ' The layout is chosen from the length of the first line alone: 240 uses the
            ' 240-column reader and 400 the 400-column reader. Any other length throws, with that
            ' length in the message. Either result is wrapped in RetornoGenerico, so callers
            ' handle one type.
            If linhasArquivo.First.Length = 240 Then
                Dim leitorRetornoBanco As New LeitorRetornoCnab240BancoDoBrasil(linhasArquivo)
                Dim RetornoCnab As RetornoCnab240 = leitorRetornoBanco.ProcessarRetorno()

                Dim RetornoDeu As New RetornoGenerico(RetornoCnab)
                Return RetornoDeu

            ElseIf linhasArquivo.First.Length = 400 Then

                Dim leitorRetornoBanco As New LeitorRetornoCnab400BancoDoBrasil(linhasArquivo)
                Dim RetornoCnab As RetornoCnab400 = leitorRetornoBanco.ProcessarRetorno()
                Dim RetornoDeu As New RetornoGenerico(RetornoCnab)
                Return RetornoDeu
            Else

                Throw New Exception("Arquivo de RETORNO com " & linhasArquivo.First.Length & " posições, não é suportado.")
            End If
        End Function

        ''' <summary>
        ''' Parses the file header of a 240-column return line by start and end column, 1-based and
        ''' inclusive, with ranges running contiguously up to 240. Numeric fields go through
        ''' BoletoBrToInt, and text fields are kept as extracted.
        ''' </summary>
        Public Function ObterHeader(ByVal linha As String) As HeaderRetornoCnab240
            Dim header = New HeaderRetornoCnab240 With {
                .CodigoBanco = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 1, 3)),
                .LoteServico = Extencao.ExtrairValorDaLinha(linha, 4, 7),
                .CodigoRegistro = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 8, 8)),
                .TipoInscricaoEmpresa = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 18, 18)),
                .NumeroInscricaoEmpresa = Extencao.ExtrairValorDaLinha(linha, 19, 32),
                .Convenio = Extencao.ExtrairValorDaLinha(linha, 33, 52),
                .ConvenioNumeroCobranca = Extencao.ExtrairValorDaLinha(linha, 33, 41),
                .CedenteCobranca = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 42, 45)),
                .CarteiraCobranca = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 46, 47)),
                .VariacaoCarteiraCobranca = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 48, 50)),
                .CodigoAgencia = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 53, 57)),
                .DvAgenciaConta = Extencao.ExtrairValorDaLinha(linha, 58, 58),
                .ContaCorrente = Extencao.ExtrairValorDaLinha(linha, 59, 70),
                .DvContaCorrente = Extencao.ExtrairValorDaLinha(linha, 71, 71)
            }
            ' This replaces the DvAgenciaConta value taken from column 58 in the initializer with
            ' the one at column 72.
            header.DvAgenciaConta = Extencao.ExtrairValorDaLinha(linha, 72, 72)
            header.NomeDoBeneficiario = Extencao.ExtrairValorDaLinha(linha, 73, 102)
            header.NomeDoBanco = Extencao.ExtrairValorDaLinha(linha, 103, 132)
            header.CodigoRemessaRetorno = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 143, 143))
            header.DataGeracaoGravacao = Convert.ToDateTime(Extencao.ToDateTimeFromDdMmAa(Extencao.ExtrairValorDaLinha(linha, 144, 151)))
            header.HoraGeracaoGravacao = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 152, 157))
            header.NumeroSequencial = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 158, 163))
            header.VersaoLayout = Extencao.ExtrairValorDaLinha(linha, 164, 166)
            header.Densidade = Extencao.ExtrairValorDaLinha(linha, 167, 171)
            header.UsoBanco = Extencao.ExtrairValorDaLinha(linha, 172, 191)
            header.UsoEmpresa = Extencao.ExtrairValorDaLinha(linha, 192, 211)
            header.UsoFebraban = Extencao.ExtrairValorDaLinha(linha, 212, 240)
            Return header
        End Function

        ''' <summary>
        ''' Parses the batch header. Its columns match the second line GerarRegistroHeader240
        ''' writes: the beneficiary name at 74 to 103, the two 40-column messages at 104 to 183, the
        ''' remittance number at 184 to 191 and the recording date at 192 to 199.
        ''' </summary>
        Public Function ObterHeaderLote(ByVal linha As String) As HeaderLoteRetornoCnab240
            Dim HeaderLoteRetornoCnab240 As New HeaderLoteRetornoCnab240 With {
                .CodigoBanco = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 1, 3)),
                .LoteServico = Extencao.ExtrairValorDaLinha(linha, 4, 7),
                .CodigoRegistro = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 8, 8)),
                .TipoOperacao = Extencao.ExtrairValorDaLinha(linha, 9, 9),
                .TipoServico = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 10, 11)),
                .VersaoLayoutLote = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 14, 16)),
                .TipoInscricaoEmpresa = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 18, 18)),
                .NumeroInscricaoEmpresa = Extencao.ExtrairValorDaLinha(linha, 19, 33),
                .Convenio = Extencao.ExtrairValorDaLinha(linha, 34, 53), 'Provavelmente campo não utilizado pela Caixa.
                .CodigoAgencia = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 54, 58)),
                .DvCodigoAgencia = Extencao.ExtrairValorDaLinha(linha, 59, 59),
                .ContaCorrente = Extencao.ExtrairValorDaLinha(linha, 60, 71),
                .DvContaCorrente = Extencao.ExtrairValorDaLinha(linha, 72, 72),
                .DvAgenciaConta = Extencao.ExtrairValorDaLinha(linha, 73, 73),
                .NomeDoBeneficiario = Extencao.ExtrairValorDaLinha(linha, 74, 103),
                .Mensagem1 = Extencao.ExtrairValorDaLinha(linha, 104, 143),
                .Mensagem2 = Extencao.ExtrairValorDaLinha(linha, 144, 183),
                .NumeroRemessaRetorno = Extencao.ExtrairValorDaLinha(linha, 184, 191),
                .DataGeracaoGravacao = Convert.ToDateTime(Extencao.ToDateTimeFromDdMmAaaa(Extencao.ExtrairValorDaLinha(linha, 192, 199))),
                .DataDeCredito = Convert.ToDateTime(Extencao.ToDateTimeFromDdMmAaaa(Extencao.ExtrairValorDaLinha(linha, 200, 207)))
            }

            Return HeaderLoteRetornoCnab240
        End Function

        ''' <summary>
        ''' Parses a segment T line. Amounts carry two implied decimals and are divided by 100, so
        ''' "000000000015050" in columns 82 to 96 gives a ValorTitulo of 150.50. Column 15 and
        ''' columns 74 to 81 are not read.
        ''' </summary>
        Public Function ObterRegistrosDetalheT(ByVal linha As String) As DetalheSegmentoTRetornoCnab240
            Dim _registros As New DetalheSegmentoTRetornoCnab240 With {
                .CodigoBanco = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 1, 3)),
                .LoteServico = Extencao.ExtrairValorDaLinha(linha, 4, 7),
                .CodigoRegistro = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 8, 8)),
                .NumeroRegistro = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 9, 13)),
                .CodigoSegmento = Extencao.ExtrairValorDaLinha(linha, 14, 14),
                .CodigoMovimento = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 16, 17)),
                .Agencia = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 18, 22)),
                .DigitoAgencia = Extencao.ExtrairValorDaLinha(linha, 23, 23),
                .ContaCorrente = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 24, 35)),
                .DigitoContaCorrente = Extencao.ExtrairValorDaLinha(linha, 36, 36),
                .DvAgenciaConta = Extencao.ExtrairValorDaLinha(linha, 37, 37),
                .IdentificacaoTitulo = Extencao.ExtrairValorDaLinha(linha, 38, 57),
                .CodigoCarteira = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 58, 58)),
                .NumeroDocumento = Extencao.ExtrairValorDaLinha(linha, 59, 73),
                .ValorTitulo = Extencao.BoletoBrToDecimal(Extencao.ExtrairValorDaLinha(linha, 82, 96)) / 100,
                .BancoCobradorRecebedor = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 97, 99)),
                .AgenciaCobradoraRecebedora = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 100, 104)),
                .DvAgenciaCobradoraRecebedora = Extencao.ExtrairValorDaLinha(linha, 105, 105),
                .IdentificacaoTituloNaEmpresa = Extencao.ExtrairValorDaLinha(linha, 106, 130),
                .Moeda = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 131, 132)),
                .TipoInscricaoSacado = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 133, 133)),
                .NumeroInscricaoSacado = Extencao.BoletoBrToLong(Extencao.ExtrairValorDaLinha(linha, 134, 148)),
                .NomeSacado = Extencao.ExtrairValorDaLinha(linha, 149, 188),
                .NumeroContrato = Extencao.BoletoBrToLong(Extencao.ExtrairValorDaLinha(linha, 189, 198)),
                .ValorTarifas = Extencao.BoletoBrToDecimal(Extencao.ExtrairValorDaLinha(linha, 199, 213)) / 100,
                .MotivoOcorrencia = Extencao.ExtrairValorDaLinha(linha, 214, 223),
                .UsoFebraban = Extencao.ExtrairValorDaLinha(linha, 224, 240)
            }

            Return _registros
        End Function

        ''' <summary>
        ''' Parses a segment U line. Each monetary field is 15 columns with two implied decimals,
        ''' divided by 100. Column 15 is skipped and nothing past column 233 is read.
        ''' </summary>
        Public Function ObterRegistrosDetalheU(ByVal linha As String) As DetalheSegmentoURetornoCnab240
            Dim DetalheSegmentoURetornoCnab240 As New DetalheSegmentoURetornoCnab240 With {
                .CodigoBanco = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 1, 3)),
                .LoteServico = Extencao.ExtrairValorDaLinha(linha, 4, 7),
                .CodigoRegistro = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 8, 8)),
                .NumeroRegistro = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 9, 13)),
                .CodigoSegmento = Extencao.ExtrairValorDaLinha(linha, 14, 14),
                .CodigoMovimento = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 16, 17)),
                .JurosMultaEncargos = Extencao.BoletoBrToDecimal(Extencao.ExtrairValorDaLinha(linha, 18, 32)) / 100,
                .ValorDescontoConcedido = Extencao.BoletoBrToDecimal(Extencao.ExtrairValorDaLinha(linha, 33, 47)) / 100,
                .ValorAbatimentoConcedido = Extencao.BoletoBrToDecimal(Extencao.ExtrairValorDaLinha(linha, 48, 62)) / 100,
                .ValorIofRecolhido = Extencao.BoletoBrToDecimal(Extencao.ExtrairValorDaLinha(linha, 63, 77)) / 100,
                .ValorPagoPeloSacado = Extencao.BoletoBrToDecimal(Extencao.ExtrairValorDaLinha(linha, 78, 92)) / 100,
                .ValorLiquidoASerCreditado = Extencao.BoletoBrToDecimal(Extencao.ExtrairValorDaLinha(linha, 93, 107)) / 100,
                .ValorOutrasDespesas = Extencao.BoletoBrToDecimal(Extencao.ExtrairValorDaLinha(linha, 108, 122)) / 100,
                .ValorOutrosCreditos = Extencao.BoletoBrToDecimal(Extencao.ExtrairValorDaLinha(linha, 123, 137)) / 100,
                .DataOcorrencia = Convert.ToDateTime(Extencao.ToDateTimeFromDdMmAa(Extencao.ExtrairValorDaLinha(linha, 138, 145))),
                .DataCredito = Convert.ToDateTime(Extencao.ToDateTimeFromDdMmAa(Extencao.ExtrairValorDaLinha(linha, 146, 153))),
                .CodigoOcorrenciaPagador = Extencao.ExtrairValorDaLinha(linha, 154, 157),
                .DataOcorrenciaPagador = Convert.ToDateTime(Extencao.ToDateTimeFromDdMmAa(Extencao.ExtrairValorDaLinha(linha, 158, 165))),
                .ValorOcorrenciaPagador = Extencao.BoletoBrToDecimal(Extencao.ExtrairValorDaLinha(linha, 166, 180)) / 100,
                .ComplementoOcorrenciaPagador = Extencao.ExtrairValorDaLinha(linha, 181, 210),
                .CodigoBancoCompensacao = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 211, 213)),
                .NossoNumeroBancoCompensacao = Extencao.ExtrairValorDaLinha(linha, 214, 233)
            }

            Return DetalheSegmentoURetornoCnab240
        End Function

        ''' <summary>
        ''' Reads only the identification fields and the batch record count at columns 18 to 23, the
        ''' columns where GerarRegistroTrailler240 writes oRegistros in the batch trailer.
        ''' </summary>
        Public Function ObterTrailerLote(ByVal linha As String) As TrailerLoteRetornoCnab240
            Dim TrailerLoteRetornoCnab240 As New TrailerLoteRetornoCnab240 With {
                .CodigoBanco = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 1, 3)),
                .LoteServico = Extencao.ExtrairValorDaLinha(linha, 4, 7),
                .CodigoRegistro = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 8, 8)),
                .QtdRegistrosLote = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 18, 23))
            }

            Return TrailerLoteRetornoCnab240
        End Function

        ''' <summary>
        ''' Reads the batch count at columns 18 to 23 and the record count at 24 to 29.
        ''' GerarRegistroTrailler240 writes 000001 and oRegistros + 2 in those same columns of its
        ''' file trailer.
        ''' </summary>
        Public Function ObterTrailer(ByVal linha As String) As TrailerRetornoCnab240
            Dim trailer = New TrailerRetornoCnab240 With {
                .CodigoBanco = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 1, 3)),
                .LoteServico = Extencao.ExtrairValorDaLinha(linha, 4, 7),
                .CodigoRegistro = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 8, 8)),
                .QtdLotesArquivo = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 18, 23)),
                .QtdRegistrosArquivo = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 24, 29)),
                .QtdContasConc = Extencao.BoletoBrToInt(Extencao.ExtrairValorDaLinha(linha, 30, 35))
            }


            Return trailer
        End Function

#Region "Leiaute de Arquivo CNAB400"

        'CODIGO DE TRANSMISSÃO
        'POSICAO 79 A 94


        Public Function GerarRegistroHeader400(ByVal numeroRemessa As Integer) As String
            ' Builds the 400-column header from row 0 of oFormBoleto's grid, so a boleto must have
            ' been added through AdicionaBoleto first or reading row 0 fails. The widths add up to
            ' 400: 1+1+7+2+15+4+1+8+1+6+30+3+15+6+7 = 107, then a 287-column tail and the record
            ' number 000001.
            Dim _header As New StringBuilder
            Dim _BoletoGeral As DataGridView = oFormBoleto.GridBoleto

            ' A convenio longer than 6 characters switches to the 7-character layout: six zeros
            ' here, and the convenio written after 22 blanks near the end of the line. Shorter
            ' convenios go into the 6-column slot, filled with zeros, and the tail is 287 blanks.
            ' Either way the tail is 287 columns, since 22 + 7 + 258 = 287.
            Dim _ConvenioAux As Boolean = (_BoletoGeral.Rows(0).Cells("Convenio_Cedente").Value.ToString.Length > 6)

            Dim IdentificacaoCedente As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(_BoletoGeral.Rows(0).Cells("Agencia_Cedente").Value.ToString), 4)

            Dim numerContafinal As String = Extencao.OnlyNumbers(_BoletoGeral.Rows(0).Cells("Conta_Cedente").Value.ToString)
            ' BoletoBrToInt drops any leading zeros before the 8-digit format, so "12345" and
            ' "012345" both become "00012345".
            numerContafinal = String.Format("{0:00000000}", Extencao.BoletoBrToInt(numerContafinal.Trim))
            Extencao.FillLeft(numerContafinal.Trim, 8, " "c)

            _header.Append("0"c) ' Identificação do Registro Header
            _header.Append("1"c) ' Tipo de Operação
            _header.Append("REMESSA") ' Identificação por Extenso do Tipo de Operação
            _header.Append("01") ' Identificação do Tipo de Serviço
            _header.Append(Extencao.FillLeft("COBRANCA", 15, " "c)) ' Identificação por Extenso do Tipo de Serviço
            _header.Append(IdentificacaoCedente) 'Agencia do Cedente
            _header.Append(Extencao.FillLeft(_BoletoGeral.Rows(0).Cells("AgenciaDigito_Cedente").Value.ToString, 1, " "c)) 'DAC da Agencia
            _header.Append(numerContafinal) 'Conta Corrente Mantenedora Serviço

            _header.Append(Extencao.FillLeft(_BoletoGeral.Rows(0).Cells("ContaDigito_Cedente").Value.ToString, 1, " "c)) 'DAC da Conta Corrente

            If _ConvenioAux = True Then

                _header.Append("000000") 'zeros
            Else

                _header.Append(Extencao.FillRight(_BoletoGeral.Rows(0).Cells("Convenio_Cedente").Value.ToString, 6, "0"c))
            End If

            _header.Append(Extencao.FillLeft(Extencao.RemoveCe(_BoletoGeral.Rows(0).Cells("Nome_Cedente").Value).ToString, 30, " "c)) 'Nome da Empresa

            _header.AppendFormat("{0:000}", _BoletoGeral.Rows(0).Cells("Numero_Banco").Value) 'Cód.do Banco na Câmara de Compensação

            _header.Append(Extencao.FillLeft("BANCO DO BRASIL", 15, " "c)) 'Nome por Extenso do Banco
            ' ddMMyy from the current clock, so the header carries the day it was generated, not a
            ' boleto date.
            _header.AppendFormat("{0:ddMMyy}", DateTime.Now) 'Data da Gravação do Arquivo
            ' numeroRemessa is formatted to at least 7 digits; a larger number widens the line.
            _header.AppendFormat("{0:0000000}", numeroRemessa) 'Número Sequencial da Remessa do Dia

            If _ConvenioAux = True Then
                _header.Append(Extencao.FillRight("", 22, " "c))
                _header.Append(Extencao.FillRight(_BoletoGeral.Rows(0).Cells("Convenio_Cedente").Value.ToString, 7, "0"c)) 'Numero do convenio
                _header.Append(Extencao.FillRight("", 258, " "c))
            Else
                _header.Append(Extencao.FillRight("", 287, " "c))
            End If

            ' The header is always record 1; GerarRegistroTransacao400 starts its own numbering at
            ' 2.
            _header.AppendFormat("{0:000000}", 1) 'Numero Sequencial do Registro nnnnnn

            _BoletoGeral = Nothing

            Return _header.ToString

        End Function

        Public Function GerarRegistroTransacao400() As String
            ' Emits one 400-column detail record per grid row, separated by NewLine. Data comes
            ' from the row's named cells rather than from ParentBoleto, except ValorIOF. The loop
            ' stops at Rows.Count - 2, leaving the grid's last row out; that row is the new-row
            ' placeholder when the grid allows user additions.
            Dim _transacao As New StringBuilder
            Dim nResponsavelEmissao As String
            Dim TipoCobranca As String
            Dim nDvNossoNumero As String
            Dim _sequencialRegistro As Integer = 0
            Dim _BoletoGeral As DataGridView = oFormBoleto.GridBoleto
            For i As Integer = 0 To _BoletoGeral.Rows.Count - 2

                If i > 0 Then
                    _transacao.Append(Environment.NewLine)
                End If

                ' Cell values are Objects and are compared with numbers below through late
                ' binding, so ResponEmissao_Cedente and Carteira_Titulo must hold values
                ' convertible to numbers.
                nResponsavelEmissao = _BoletoGeral.Rows(i).Cells("ResponEmissao_Cedente").Value

                Dim carteira As String = _BoletoGeral.Rows(i).Cells("Carteira_Titulo").Value.ToString

                ' With VB operator precedence the test reads: carteira is 11, 31 or 51, or
                ' carteira is 12, 15 or 17 with a non-zero ResponEmissao. Those rows send 20 zeros
                ' and no check digit in the nosso número field. All other rows send the grid's
                ' NossoNum_Titulo and dv_NossoNUmero.
                If Not (carteira <> 11 _
                AndAlso carteira <> 31 _
                AndAlso carteira <> 51) _
                OrElse (carteira = 12 OrElse carteira = 15 OrElse carteira = 17) AndAlso nResponsavelEmissao <> 0 Then
                    TipoCobranca = "00000000000000000000"
                    nDvNossoNumero = String.Empty
                Else
                    TipoCobranca = _BoletoGeral.Rows(i).Cells("NossoNum_Titulo").Value.ToString
                    nDvNossoNumero = _BoletoGeral.Rows(i).Cells("dv_NossoNUmero").Value.ToString

                End If

                ' Decided for each row, so the record type and nosso número width follow that
                ' row's convenio length; the header decided the same thing from row 0 only.
                Dim _ConvenioAux As Boolean = (_BoletoGeral.Rows(i).Cells("Convenio_Cedente").Value.ToString.Length > 6)

                Dim IdentificacaoCedente As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(_BoletoGeral.Rows(i).Cells("Agencia_Cedente").Value.ToString), 4)

                Dim numerContafinal As String = Extencao.OnlyNumbers(_BoletoGeral.Rows(i).Cells("Conta_Cedente").Value.ToString)

                numerContafinal = String.Format("{0:00000000}", Extencao.BoletoBrToInt(numerContafinal.Trim))
                Extencao.FillLeft(numerContafinal.Trim, 8, " "c)

                Dim ModalidadeCobranca As String = Extencao.ZeroFill_BOL(_BoletoGeral.Rows(i).Cells("Modalidade_Cedente").Value.ToString(), 3)
                Dim codigomovimento As String = _BoletoGeral.Rows(i).Cells("OcorrenciaOriginal_Titulo").Value.ToString

                Dim ControleParticipante As String
                Dim CodigoMoraJuros As String
                Dim NumerodocumentoEmissorDesagendado As String
                Dim PercentualMulta As String
                Dim MotivoNomeAlegacao As String
                Dim BrancosnRecebimento As String
                Dim Aux_Mensagem As String
                Dim TipoInscricaoCedente As String


                ' Translates the stored occurrence number into the 400-column movement code.
                ' Numbers 10 and 11 both become 10, and any number not listed, 0 included, becomes
                ' 01.
                Select Case codigomovimento
                    Case 1
                        codigomovimento = "02"
                    Case 3
                        codigomovimento = "04"

                    Case 4
                        codigomovimento = "05"
                    Case 7
                        codigomovimento = "06"
                    Case 16
                        codigomovimento = "07"
                    Case 14
                        codigomovimento = "08"
                    Case 8
                        codigomovimento = "09"
                    Case 10
                        codigomovimento = "10"
                    Case 11
                        codigomovimento = "10"
                    Case 12
                        codigomovimento = "11"
                    Case 13
                        codigomovimento = "12"
                    Case 5 'Alteração de vencimento
                        codigomovimento = "31"
                    Case 6 'Instrução de vencimento
                        codigomovimento = "32"
                    Case 33
                        codigomovimento = "40"


                    Case Else
                        codigomovimento = "01"
                End Select

                ' "Sim" becomes A and any other text N, going through the 0/1 intermediate value.
                ControleParticipante = _BoletoGeral.Rows(i).Cells("Aceite_Titulo").Value.ToString
                '                               A = ACEITE
                '                               N = NAO ACEITE

                If ControleParticipante = "Sim" Then
                    ControleParticipante = 0
                Else
                    ControleParticipante = 1
                End If

                Select Case ControleParticipante
                    Case 0
                        ControleParticipante = "A"
                    Case Else
                        ControleParticipante = "N"
                End Select

                ' Species codes: DM 01, NP 02, NS 03, RC 05, LC 08, DS 12, ND 13. Any other
                ' species leaves this empty, and the write further down pads it with zeros to 2
                ' characters.
                CodigoMoraJuros = String.Empty

                'TIPO DE DOCUMENTO
                Select Case _BoletoGeral.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString

                    Case "DM"
                        CodigoMoraJuros = "01"
                    Case "RC"
                        CodigoMoraJuros = "05"
                    Case "NP"
                        CodigoMoraJuros = "02"
                    Case "NS"
                        CodigoMoraJuros = "03"
                    Case "ND"
                        CodigoMoraJuros = "13" ''nota de debito
                    Case "DS"
                        CodigoMoraJuros = "12"
                    Case "LC"
                        CodigoMoraJuros = "08"
                End Select
                '12-CARACTERISTICAS DA COBRANCA
                NumerodocumentoEmissorDesagendado = _BoletoGeral.Rows(i).Cells("Carteira_Titulo").Value.ToString

                ' Only carteiras 11 and 17 look at CaracTitulo. Simples writes five blanks, while
                ' Descontada, Vendor and Vinculada write 04DSC, 08VDR and 02VIN. Every other case
                ' writes five blanks, so the field is always 5 characters.
                Select Case _BoletoGeral.Rows(i).Cells("Carteira_Titulo").Value.ToString

                    Case 11, 17 ' Modalidade Simples/Rápida
                        Select Case _BoletoGeral.Rows(i).Cells("CaracTitulo").Value
                            Case Enumeradores.CaracTitulo.Simples
                                NumerodocumentoEmissorDesagendado = "     "
                            Case Enumeradores.CaracTitulo.Descontada
                                NumerodocumentoEmissorDesagendado = "04DSC"
                            Case Enumeradores.CaracTitulo.Vendor
                                NumerodocumentoEmissorDesagendado = "08VDR"
                            Case Enumeradores.CaracTitulo.Vinculada
                                NumerodocumentoEmissorDesagendado = "02VIN"
                            Case Else
                                NumerodocumentoEmissorDesagendado = "     "
                        End Select
                    Case Else
                        NumerodocumentoEmissorDesagendado = "     "
                End Select
                Aux_Mensagem = String.Empty
                PercentualMulta = "  "
                'Instrução/Alegações 1 e 2
                '   407 a 414 Instrução/Alegação 1
                '   415 a 416 VN = Valor Nominal
                '   417      Branco
                '   418 a 420 = %Juros       Percentual de Juros de Mora ao Dia
                '   421 a 422                Instrução/Alegação
                '   423 a 424                Núemro de dias de prazo
                If Not Extencao.IsEmpty(_BoletoGeral.Rows(i).Cells("DataProtesto_Titulo").Value.ToString) AndAlso _BoletoGeral.Rows(i).Cells("DataProtesto_Titulo").Value > _BoletoGeral.Rows(i).Cells("Vencimento_Titulo").Value Then

                    ' Days between the protest date and the due date. For 3, 4 and 5 days that
                    ' number is written as a two-digit code followed by Instrucao2_Titulo, but
                    ' only when Instrucao1_Titulo holds the same code. The 6-day case tests
                    ' Instrucao1_Titulo for 05, and any other count needs it to be non-empty; both
                    ' write 06. When no test passes, Aux_Mensagem stays empty.
                    Select Case CInt((DateValue(_BoletoGeral.Rows(i).Cells("DataProtesto_Titulo").Value.ToString) - DateValue(_BoletoGeral.Rows(i).Cells("Vencimento_Titulo").Value)).TotalDays)
                        Case 3
                            If Not String.IsNullOrEmpty(_BoletoGeral.Rows(i).Cells("Instrucao1_Titulo").Value.ToString) AndAlso _BoletoGeral.Rows(i).Cells("Instrucao1_Titulo").Value.ToString = "03" Then 'Instrução
                                Aux_Mensagem = String.Format("03{0}", Extencao.FillRight(_BoletoGeral.Rows(i).Cells("Instrucao2_Titulo").Value.ToString, 2, "0"c))
                            End If
                        Case 4
                            If Not String.IsNullOrEmpty(_BoletoGeral.Rows(i).Cells("Instrucao1_Titulo").Value.ToString) AndAlso _BoletoGeral.Rows(i).Cells("Instrucao1_Titulo").Value.ToString = "04" Then  'Instrução
                                Aux_Mensagem = String.Format("04{0}", Extencao.FillRight(_BoletoGeral.Rows(i).Cells("Instrucao2_Titulo").Value.ToString, 2, "0"c))
                            End If
                        Case 5
                            If Not String.IsNullOrEmpty(_BoletoGeral.Rows(i).Cells("Instrucao1_Titulo").Value.ToString) AndAlso _BoletoGeral.Rows(i).Cells("Instrucao1_Titulo").Value.ToString = "05" Then 'Instrução
                                Aux_Mensagem = String.Format("05{0}", Extencao.FillRight(_BoletoGeral.Rows(i).Cells("Instrucao2_Titulo").Value.ToString, 2, "0"c))
                            End If
                        Case 6
                            If Not String.IsNullOrEmpty(_BoletoGeral.Rows(i).Cells("Instrucao1_Titulo").Value.ToString) AndAlso _BoletoGeral.Rows(i).Cells("Instrucao1_Titulo").Value.ToString = "05" Then 'Instrução
                                Aux_Mensagem = String.Format("06{0}", Extencao.FillRight(_BoletoGeral.Rows(i).Cells("Instrucao2_Titulo").Value.ToString, 2, "0"c))
                            End If
                        Case Else
                            If Not String.IsNullOrEmpty(_BoletoGeral.Rows(i).Cells("Instrucao1_Titulo").Value.ToString) Then
                                Aux_Mensagem = String.Format("06{0}", Extencao.FillRight(_BoletoGeral.Rows(i).Cells("Instrucao2_Titulo").Value.ToString, 2, "0"c))
                            End If
                    End Select
                Else
                    'ASSUMO QUE NÃO VAI PROTESTAR NO ATO

                    _BoletoGeral.Rows(i).Cells("Instrucao1_Titulo").Value = "07"

                    ' The line above writes 07 into the grid cell itself, so the change persists
                    ' in the row. The instruction field then becomes 07 followed by
                    ' Instrucao2_Titulo padded to 2.
                    Aux_Mensagem = String.Format("{0}{1}", Extencao.FillRight(_BoletoGeral.Rows(i).Cells("Instrucao1_Titulo").Value.ToString, 2, "0"c), Extencao.FillRight(_BoletoGeral.Rows(i).Cells("Instrucao2_Titulo").Value.ToString, 2, "0"c))
                    PercentualMulta = "  "
                End If

                ' Six zeros when there is no discount. With a discount, the field holds the
                ' discount date as ddMMyy when that date is later than the cutoff in the code, and
                ' 777777 otherwise.
                MotivoNomeAlegacao = "000000"
                If _BoletoGeral.Rows(i).Cells("ValorDesconto_Titulo").Value > 0 Then
                    If _BoletoGeral.Rows(i).Cells("DataDesconto_Titulo").Value > New DateTime(2000, 1, 1) Then
                        MotivoNomeAlegacao = String.Format("{0:ddMMyy}", _BoletoGeral.Rows(i).Cells("DataDesconto_Titulo").Value)
                    Else
                        MotivoNomeAlegacao = "777777"
                    End If
                End If


                ' Any value other than "Juridica", an empty one included, gives 01; "Juridica"
                ' gives 02.
                BrancosnRecebimento = _BoletoGeral.Rows(i).Cells("Pessoa_Sacado").Value.ToString
                Select Case BrancosnRecebimento
                    Case Is <> "Juridica"
                        BrancosnRecebimento = "01"
                    Case "Juridica"
                        BrancosnRecebimento = "02"
                    Case Else
                        BrancosnRecebimento = "00"

                End Select

                ' Same rule for the cedente: "Juridica" gives 02, and anything else gives 01.
                TipoInscricaoCedente = _BoletoGeral.Rows(i).Cells("TipoInscricao_Cedente").Value.ToString
                Select Case TipoInscricaoCedente
                    Case Is <> "Juridica"
                        TipoInscricaoCedente = "01"
                    Case "Juridica"
                        TipoInscricaoCedente = "02"
                End Select

                Dim CodigoInstituicao As String = String.Empty

                ' Record type 7 for convenios longer than 6 characters and 1 otherwise, the same
                ' test the header applies to row 0.
                If _ConvenioAux = True Then
                    _transacao.Append("7"c)
                Else
                    _transacao.Append("1"c)
                End If

                _transacao.Append(TipoInscricaoCedente)
                _transacao.Append(Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(_BoletoGeral.Rows(i).Cells("CNPJCPF_Cedente").Value.ToString), 14))

                _transacao.Append(IdentificacaoCedente)
                _transacao.Append(Extencao.FillLeft(_BoletoGeral.Rows(i).Cells("AgenciaDigito_Cedente").Value.ToString, 1, " "c))
                _transacao.Append(numerContafinal)
                _transacao.Append(Extencao.FillLeft(_BoletoGeral.Rows(i).Cells("ContaDigito_Cedente").Value.ToString, 1, " "c))
                If _ConvenioAux = True Then

                    _transacao.Append(Extencao.FillRight(_BoletoGeral.Rows(i).Cells("Convenio_Cedente").Value.ToString, 7, " "c))
                Else
                    _transacao.Append(Extencao.FillRight(_BoletoGeral.Rows(i).Cells("Convenio_Cedente").Value.ToString, 6, " "c))
                End If

                _transacao.Append(Extencao.FillLeft(_BoletoGeral.Rows(i).Cells("NumeroDocumento_Titulo").Value.ToString, 25, " "c))

                ' A 7-character convenio carries a 17-digit zero-filled nosso número. Otherwise 11
                ' columns are followed by the separate check digit, which is empty for the rows
                ' the earlier test zeroed.
                If _ConvenioAux = True Then

                    _transacao.Append(Extencao.ZeroFill_BOL(TipoCobranca, 17))
                Else
                    _transacao.Append(Extencao.FillRight(TipoCobranca, 11, " "c) & nDvNossoNumero)
                End If
                _transacao.AppendFormat("0000{0}{1}", Extencao.FillRight("", 7, " "c), ModalidadeCobranca)
                If _ConvenioAux = True Then
                    _transacao.Append(Extencao.ZeroFill_BOL("", 7))
                Else
                    _transacao.Append(Extencao.ZeroFill_BOL("", 13))
                End If
                '16-CARTEIRA
                _transacao.Append(NumerodocumentoEmissorDesagendado)
                ' Carteira_Titulo is written exactly as stored, so its width decides where every
                ' later field of the record falls.
                _transacao.Append(_BoletoGeral.Rows(i).Cells("Carteira_Titulo").Value.ToString)
                '18-CODIGO DA OCORRENCIA
                _transacao.Append(codigomovimento)
                '19-NUMERO DO DOCUMENTO

                _transacao.Append(Extencao.FillLeft(_BoletoGeral.Rows(i).Cells("NumeroDocumento_Titulo").Value.ToString, 10, " "c))
                '20-DATA DE VENCIMENTO
                _transacao.AppendFormat("{0:ddMMyy}", _BoletoGeral.Rows(i).Cells("Vencimento_Titulo").Value)
                '21-VALOR DO TITULO
                _transacao.Append(Extencao.ToDecimalString(CType(_BoletoGeral.Rows(i).Cells("ValorDocumento_Titulo").Value, Decimal), 13, 2))
                '22-CODIGO DO BANCO
                _transacao.Append("0010000 ")
                ' The species code padded to 2, immediately followed by A or N from the acceptance
                ' flag.
                _transacao.Append(Extencao.FillRight(CodigoMoraJuros, 2, "0"c) & ControleParticipante) 'ESPECIE E TIPO

                _transacao.AppendFormat("{0:ddMMyy}", _BoletoGeral.Rows(i).Cells("DataDocumento_Titulo").Value)
                _transacao.Append(Aux_Mensagem)
                _transacao.Append(Extencao.ToDecimalString(CType(_BoletoGeral.Rows(i).Cells("ValorMoraJuros_Titulo").Value, Decimal), 13, 2))

                _transacao.Append(MotivoNomeAlegacao)

                _transacao.Append(Extencao.ToDecimalString(CType(_BoletoGeral.Rows(i).Cells("ValorDesconto_Titulo").Value, Decimal), 13, 2))
                ' ValorIOF comes from ParentBoleto rather than from the row, so every record in
                ' the loop gets the same IOF amount.
                _transacao.Append(Extencao.ToDecimalString(ParentBoleto.ValorIOF, 13, 2))
                _transacao.Append(Extencao.ToDecimalString(CType(_BoletoGeral.Rows(i).Cells("ValorAbatimento_Titulo").Value, Decimal), 13, 2))

                _transacao.Append(BrancosnRecebimento)

                ' Only the digits of the sacado's CPF/CNPJ, filled with zeros to 14 columns.
                _transacao.Append(Extencao.FillRight(Extencao.OnlyNumbers(_BoletoGeral.Rows(i).Cells("CNPJCPF_Sacado").Value), 14, "0"c))
                _transacao.Append(Extencao.FillLeft(Extencao.RemoveCe(_BoletoGeral.Rows(i).Cells("Nome_Sacado").Value), 37, " "c))

                _transacao.Append(Extencao.FillLeft("", 3, " "c))
                ' Street, number and district joined by spaces into 52 columns. The Trim() calls
                ' on cell values are late bound, so those cells must hold strings.
                _transacao.Append(Extencao.FillLeft(String.Format("{0} {1} {2}", _BoletoGeral.Rows(i).Cells("Logradouro_Sacado").Value.Trim(), _BoletoGeral.Rows(i).Cells("Numero_Sacado").Value.Trim(), _BoletoGeral.Rows(i).Cells("Bairro_Sacado").Value.Trim()), 52, " "c))
                _transacao.Append(Extencao.FillRight(Extencao.OnlyNumbers(_BoletoGeral.Rows(i).Cells("CEP_Sacado").Value), 8, " "c))
                _transacao.Append(Extencao.FillLeft(CStr(_BoletoGeral.Rows(i).Cells("Cidade_Sacado").Value.Trim()), 15, " "c))
                _transacao.Append(Extencao.FillLeft(CStr(_BoletoGeral.Rows(i).Cells("UF_Sacado").Value), 2, " "c))
                _transacao.Append(Extencao.FillLeft(CodigoInstituicao, 40, " "c))
                _transacao.Append(Extencao.FillRight(PercentualMulta, 2, "0"c) & " ")
                _transacao.Append("")

                ' The header is record 1, so the first detail is 2 and each following row adds 1;
                ' with three rows the numbers are 2, 3 and 4.
                If i = 0 Then
                    _sequencialRegistro = 2
                Else
                    _sequencialRegistro += 1
                End If

                _transacao.AppendFormat("{0:000000}", _sequencialRegistro) 'Numero Sequencial do Registro nnnnnn


            Next i

            _BoletoGeral = Nothing
            ' Adds the last record number to the parent's running count, so three rows add 4. Val
            ' reads a non-numeric current value as 0.
            ParentBoleto.registros = Val(ParentBoleto.registros) + _sequencialRegistro

            Return _transacao.ToString

        End Function

        Public Function GerarRegistroTrailler400(ByVal oRegistros As Integer) As String
            ' A 400-column trailer: "9", 393 blanks and the record number oRegistros + 1. Passing
            ' 4, for the header plus three details, writes 000005.
            Dim _trailer As New StringBuilder
            Dim _BoletoGeral As DataGridView = oFormBoleto.GridBoleto
            _trailer.Append("9"c)
            _trailer.Append(Extencao.FillRight("", 393, " "c)) 'Brancos
            _trailer.AppendFormat("{0:000000}", oRegistros + 1)
            _BoletoGeral = Nothing
            Return _trailer.ToString
        End Function

#End Region

#Region "Leiaute de Arquivo CNAB240"

        'CODIGO DE TRANSMISSÃO
        'POSICAO 73 A 92



        Public Function GerarRegistroHeader240(ByVal numeroRemessa As Integer) As String
            ' Produces two 240-column lines separated by NewLine, both from row 0 of the grid: the
            ' file header, then the header of batch 0001, the batch the detail and trailer methods
            ' also use.
            Dim _header As New StringBuilder
            Dim _BoletoGeral As DataGridView = oFormBoleto.GridBoleto

            Dim TipoInscricao As String
            ' Compared against the PessoaCedente enum; a value that is neither Fisica nor Juridica
            ' is sent as 1.
            Select Case _BoletoGeral.Rows(0).Cells("TipoInscricao_Cedente").Value
                Case Enumeradores.PessoaCedente.Fisica
                    TipoInscricao = "1"
                Case Enumeradores.PessoaCedente.Juridica
                    TipoInscricao = "2"
                Case Else
                    TipoInscricao = "1"
            End Select
            Dim numeroInscricaoEmpresa As String = Extencao.OnlyNumbers(_BoletoGeral.Rows(0).Cells("CNPJCPF_Cedente").Value.ToString)
            Dim agencia As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(_BoletoGeral.Rows(0).Cells("Agencia_Cedente").Value.ToString), 5)
            Dim conta As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(_BoletoGeral.Rows(0).Cells("Conta_Cedente").Value.ToString), 12)
            Dim carteira As String = Extencao.ZeroFill_BOL(_BoletoGeral.Rows(0).Cells("Modalidade_Cedente").Value.ToString.Trim(), 3)

            _header.AppendFormat("{0:000}", _BoletoGeral.Rows(0).Cells("Numero_Banco").Value)  ' Nº do banco
            _header.Append("0000") ' Nº do lote (Preencher com zeros)
            _header.Append("0") ' Tipo de registro (Preencher com zeros)
            _header.Append(Extencao.FillLeft("", 9, " "c)) ' Uso exclusivo FEBRABAN/CNAB (Brancos)
            _header.Append(TipoInscricao) ' Tipo de inscrição
            _header.Append(Extencao.FillRight(numeroInscricaoEmpresa, 14, "0"c)) ' CPF/CNPJ (Preencher com o CNPJ do cliente)
            _header.Append(Extencao.FillLeft("", 20, "0"c)) ' Código do convênio no banco (Preencher com zeros)
            _header.Append(agencia) ' Agência mantenedora da conta corrente
            _header.Append(Extencao.FillLeft(_BoletoGeral.Rows(0).Cells("AgenciaDigito_Cedente").Value.ToString, 1, "0"c)) ' Dígito da agência

            ' Convenio_Cedente is appended without padding, so the line is 240 columns only when
            ' it has 6 characters; the other fields add up to 234.
            _header.Append(_BoletoGeral.Rows(0).Cells("Convenio_Cedente").Value.ToString) ' Código do beneficiário
            _header.Append(Extencao.FillLeft("", 7, "0"c)) ' zeros
            _header.Append("0") ' DAC 0

            _header.Append(Extencao.FillLeft(Extencao.RemoveCe(_BoletoGeral.Rows(0).Cells("Nome_Cedente").Value.ToString).ToString, 30, " "c).ToUpper) ' Nome do cliente
            _header.Append(Extencao.FillLeft("CAIXA ECONOMICA FEDERAL", 30, " "c)) ' Nome do banco (CAIXA ECONÔMICA FEDERAL)
            _header.Append(Extencao.FillLeft("", 10, " "c)) ' Uso exclusivo FEBRABAN/CNAB (Brancos)
            _header.Append("1"c) ' Código de arquivo ( 1=Remessa / 2=Retorno )
            _header.AppendFormat("{0:ddMMyyyy}", DateTime.Now) ' Data de geração do arquivo
            _header.AppendFormat("{0:HHmmss}", DateTime.Now) ' Horário de geração do arquivo
            _header.Append(Extencao.FillRight(numeroRemessa.ToString, 6, "0"c)) ' Nº seqüêncial de remessa/retorno
            _header.Append("050") ' Nº da versão do layout do arquivo (Preencher com "050")
            _header.Append(Extencao.FillLeft("", 5, "0"c)) ' Densidade de gravação do arquivo (Preencher com zeros)
            _header.Append(Extencao.FillLeft("", 20, " "c)) ' Reservado para o banco (Brancos)
            _header.Append(Extencao.FillLeft("REMESSA-PRODUCAO", 20, " "c)) ' Reservado para a empresa
            _header.Append(Extencao.FillLeft("V215", 4, " "c)) ' Nº da versão do layout (SIGCB)
            _header.Append(Extencao.FillLeft("", 25, " "c)) ' Uso exclusivo FEBRABAN/CNAB (Brancos)
            _header.Append(Environment.NewLine)

            '#######################################################################################################################################################

            _header.AppendFormat("{0:000}", _BoletoGeral.Rows(0).Cells("Numero_Banco").Value)  ' Nº do banco
            ' The batch header fields add up to 240. The company number takes 15 columns here
            ' against 14 in the file header, and the convenio is filled to 6 in both of its slots.
            _header.Append("0001") ' Nº do lote
            _header.Append("1"c) ' Tipo de registro (Preencher com "1")
            _header.Append("R"c) ' Tipo de operação (Preencher com "R" )
            _header.Append("01") ' Tipo de serviço Preencher com "01")
            _header.Append("00") ' Uso exclusivo FEBRABAN/CNAB
            _header.Append("030") ' Nº da versão do layout do lote (Preencher com "030")
            _header.Append(" ") ' Uso exclusivo FEBRABAN/CNAB (Brancos)
            _header.Append(TipoInscricao) ' Tipo de inscrição
            _header.Append(Extencao.FillRight(numeroInscricaoEmpresa, 15, "0"c)) ' Nº de inscrição da empresa (Preencher com o CNPJ da empresa)
            _header.Append(Extencao.FillRight(_BoletoGeral.Rows(0).Cells("Convenio_Cedente").Value.ToString, 6, "0"c)) ' Código do convênio no banco
            _header.Append(Extencao.FillLeft("", 14, "0"c)) ' Uso exclusivo CAIXA (Preencher com zeros)
            _header.Append(agencia) ' Agência mantenedora da conta corrente
            _header.Append(Extencao.FillLeft(_BoletoGeral.Rows(0).Cells("AgenciaDigito_Cedente").Value.ToString, 1, "0"c)) ' Dígito da agência
            _header.Append(Extencao.FillRight(_BoletoGeral.Rows(0).Cells("Convenio_Cedente").Value.ToString, 6, "0"c)) ' Código do beneficiário
            _header.Append(Extencao.FillLeft("", 7, "0"c)) ' zeros
            _header.Append("0") ' DAC (Preencher com 0)
            _header.Append(Extencao.FillLeft(Extencao.RemoveCe(_BoletoGeral.Rows(0).Cells("Nome_Cedente").Value.ToString).ToString, 30, " "c)) ' Nome do cliente
            _header.Append(Extencao.FillLeft("", 40, " "c)) ' Mensagem 1
            _header.Append(Extencao.FillLeft("", 40, " "c)) ' Mensagem 2
            ' numeroRemessa takes 8 columns here and 6 in the file header.
            _header.Append(Extencao.FillRight(numeroRemessa.ToString, 8, "0"c)) ' Nº Remessa/Retorno
            _header.AppendFormat("{0:ddMMyyyy}", DateTime.Now) ' Data de gravação
            _header.Append(Extencao.FillLeft("", 8, "0"c))
            _header.Append(Extencao.FillLeft("", 33, " "c)) ' Uso exclusivo FEBRABAN/CNAB (Brancos)


            _BoletoGeral = Nothing

            Return _header.ToString

        End Function

        Public Function GerarRegistroTransacao240() As String
            ' Writes a P segment and a Q segment for each grid row, both in batch 0001, numbered
            ' consecutively from 1 across the batch: the first row gets 1 and 2, the second 3 and
            ' 4. Processing stops at the first row whose Agencia_Cedente is empty, and rows after
            ' it are ignored.
            Dim _transacao As New StringBuilder
            Dim _sequencialRegistro As Integer = 0
            Dim _BoletoGeral As DataGridView = oFormBoleto.GridBoleto
            ' Like the 400-column generator, the loop stops one row before Rows.Count.
            For i As Integer = 0 To _BoletoGeral.Rows.Count - 2
                If Not Extencao.IsEmpty(_BoletoGeral.Rows(i).Cells("Agencia_Cedente").Value.ToString) Then
                    If i > 0 Then
                        _transacao.Append(Environment.NewLine)
                    End If

                    Dim agencia As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(_BoletoGeral.Rows(i).Cells("Agencia_Cedente").Value.ToString), 5)
                    Dim conta As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(_BoletoGeral.Rows(i).Cells("Conta_Cedente").Value.ToString), 12)
                    'Código do movimento Se você quiser fazer um pedido de protesto, o Código do movimento deverá ser 09.

                    Dim CodigoMovimento As String = String.Empty
                    ' Movement codes here differ from GerarRegistroTransacao400 for several
                    ' occurrence numbers: 5 gives 07 here and 31 there, 6 gives 08 here and 32
                    ' there, and 12 gives 31 here and 11 there. Numbers not listed give 01.
                    Select Case _BoletoGeral.Rows(i).Cells("OcorrenciaOriginal_Titulo").Value.ToString
                        Case 1
                            CodigoMovimento = "02" 'Entrada de Título.
                        Case 3
                            CodigoMovimento = "04" 'Concessão de Desconto Efetivação de alteração do desconto.

                        Case 4
                            CodigoMovimento = "05" 'Não considerado
                        Case 7
                            CodigoMovimento = "06" 'Liquidação Liquidação de Título.Liquidação de parcela.
                        Case 5
                            CodigoMovimento = "07" 'Cancelamento de Desconto.
                        Case 6
                            CodigoMovimento = "08" 'Alteração de Vencimento.
                        Case 8
                            CodigoMovimento = "09" 'Pedido de Baixa.
                        Case 11
                            CodigoMovimento = "10"
                        Case 13
                            CodigoMovimento = "12"

                        Case 12
                            CodigoMovimento = "31" 'Instrução Genérica
                        Case Else
                            CodigoMovimento = "01"
                    End Select

                    ' DM 02, RC 17, NP 12, NS 16, ND 19, DS 04. Any other species leaves the code
                    ' empty, and it is appended as is.
                    Dim Aux_CodigoEspecieTitulo As String = String.Empty
                    If _BoletoGeral.Rows(i).Cells("EspecieDoc_Titulo").Value = "DM" Then
                        Aux_CodigoEspecieTitulo = "02"
                    Else
                        If _BoletoGeral.Rows(i).Cells("EspecieDoc_Titulo").Value = "RC" Then
                            Aux_CodigoEspecieTitulo = "17"
                        Else
                            If _BoletoGeral.Rows(i).Cells("EspecieDoc_Titulo").Value = "NP" Then
                                Aux_CodigoEspecieTitulo = "12"
                            End If

                            If _BoletoGeral.Rows(i).Cells("EspecieDoc_Titulo").Value = "NS" Then
                                Aux_CodigoEspecieTitulo = "16"
                            End If

                            If _BoletoGeral.Rows(i).Cells("EspecieDoc_Titulo").Value = "ND" Then
                                Aux_CodigoEspecieTitulo = "19" ''nota de debito
                            End If

                            If _BoletoGeral.Rows(i).Cells("EspecieDoc_Titulo").Value = "DS" Then
                                Aux_CodigoEspecieTitulo = "04"
                            End If

                        End If
                    End If

                    Dim ControleParticipante As String

                    ' Compared against the AceiteTitulo enum, whereas the 400-column generator
                    ' compares the text "Sim".
                    Select Case _BoletoGeral.Rows(i).Cells("Aceite_Titulo").Value
                        Case Enumeradores.AceiteTitulo.Sim
                            ControleParticipante = "A"
                        Case Else
                            ControleParticipante = "N"
                    End Select


                    'Exemplo CNAB:    7 = COM REGISTRO/EMISSÃO CLIENTE  (BOLETO classico) 
                    '                 4 = COM REGISTRO/EMISSÃO BANCO (BOLETO BANCARIO)
                    Dim IdentificacaoDistribuicao As String = String.Empty

                    Select Case _BoletoGeral.Rows(i).Cells("ResponEmissao_Cedente").Value
                        Case Enumeradores.ResponEmissao.CliEmite
                            IdentificacaoDistribuicao = "22" 'Banco envia e cliente distribui
                        Case Enumeradores.ResponEmissao.BancoEmite
                            IdentificacaoDistribuicao = "11" 'Banco envia e banco distribui
                        Case Enumeradores.ResponEmissao.BancoReemite
                            IdentificacaoDistribuicao = "41" 'Banco reemite
                        Case Enumeradores.ResponEmissao.BancoNaoReemite
                            IdentificacaoDistribuicao = "52" 'Banco não reemite
                    End Select

                    Dim TipoDesconto As String = String.Empty
                    Select Case _BoletoGeral.Rows(i).Cells("CaracTitulo").Value
                        Case Enumeradores.CaracTitulo.Simples
                            TipoDesconto = "1"
                        Case Enumeradores.CaracTitulo.Vinculada
                            TipoDesconto = "2"
                        Case Enumeradores.CaracTitulo.Caucionada
                            TipoDesconto = "3"
                        Case Enumeradores.CaracTitulo.Descontada
                            TipoDesconto = "4"
                        Case Enumeradores.CaracTitulo.Vendor
                            TipoDesconto = "5"

                    End Select

                    Dim CodigoCarteira As String

                    If (_BoletoGeral.Rows(i).Cells("Carteira_Titulo").Value = 11 OrElse _BoletoGeral.Rows(i).Cells("Carteira_Titulo").Value = 12 OrElse _BoletoGeral.Rows(i).Cells("Carteira_Titulo").Value = 17) AndAlso (TipoDesconto = "1") Then
                        CodigoCarteira = "1"
                    ElseIf ((_BoletoGeral.Rows(i).Cells("Carteira_Titulo").Value = 11 OrElse _BoletoGeral.Rows(i).Cells("Carteira_Titulo").Value = 17) AndAlso (TipoDesconto = "2" OrElse TipoDesconto = "3")) OrElse _BoletoGeral.Rows(i).Cells("Carteira_Titulo").Value = 31 Then
                        CodigoCarteira = TipoDesconto
                    ElseIf ((_BoletoGeral.Rows(i).Cells("Carteira_Titulo").Value = 11 OrElse _BoletoGeral.Rows(i).Cells("Carteira_Titulo").Value = 17) AndAlso TipoDesconto = "4") OrElse _BoletoGeral.Rows(i).Cells("Carteira_Titulo").Value = 51 Then
                        CodigoCarteira = TipoDesconto
                    Else
                        CodigoCarteira = "7"
                    End If

                    Dim Aux_CodigoMora As String = String.Empty
                    Dim Aux_CodigoDesconto As String = String.Empty

                    ' A mora date is sent only when there is interest and the date is still in the
                    ' future; otherwise eight zeros.
                    If _BoletoGeral.Rows(i).Cells("ValorMoraJuros_Titulo").Value > 0 Then
                        If Not Extencao.IsEmpty(_BoletoGeral.Rows(i).Cells("DataMoraJuros_Titulo").Value.ToString) AndAlso _BoletoGeral.Rows(i).Cells("DataMoraJuros_Titulo").Value > DateTime.Now Then
                            Aux_CodigoMora = String.Format("{0:ddMMyyyy}", _BoletoGeral.Rows(i).Cells("DataMoraJuros_Titulo").Value)
                        Else
                            Aux_CodigoMora = Extencao.FillLeft("", 8, "0"c)
                        End If
                    Else
                        Aux_CodigoMora = Extencao.FillLeft("", 8, "0"c)
                    End If

                    ' Same rule for the discount date: a positive discount with a future date, or
                    ' eight zeros.
                    If _BoletoGeral.Rows(i).Cells("ValorDesconto_Titulo").Value > 0 Then
                        If Not Extencao.IsEmpty(_BoletoGeral.Rows(i).Cells("DataDesconto_Titulo").Value.ToString) AndAlso _BoletoGeral.Rows(i).Cells("DataDesconto_Titulo").Value > DateTime.Now Then
                            Aux_CodigoDesconto = String.Format("{0:ddMMyyyy}", _BoletoGeral.Rows(i).Cells("DataDesconto_Titulo").Value)
                        Else
                            Aux_CodigoDesconto = Extencao.FillLeft("", 8, "0"c)
                        End If
                    Else
                        Aux_CodigoDesconto = Extencao.FillLeft("", 8, "0"c)
                    End If

                    Dim Aux_QtdeDiasProtestoBaixa As String

                    If Not Extencao.IsEmpty(_BoletoGeral.Rows(i).Cells("DataProtesto_Titulo").Value.ToString) AndAlso _BoletoGeral.Rows(i).Cells("DataProtesto_Titulo").Value > _BoletoGeral.Rows(i).Cells("Vencimento_Titulo").Value Then
                        Aux_QtdeDiasProtestoBaixa = String.Format("{0:dd}", _BoletoGeral.Rows(i).Cells("DataProtesto_Titulo").Value.Date.Subtract(_BoletoGeral.Rows(i).Cells("Vencimento_Titulo").Value.Date()))
                    Else
                        Aux_QtdeDiasProtestoBaixa = "00"
                    End If

                    ' The counter advances before each segment, so P takes an odd number and the
                    ' following Q the next even one.
                    _sequencialRegistro = _sequencialRegistro + 1
                    _transacao.Append(Extencao.ZeroFill_BOL(_BoletoGeral.Rows(i).Cells("numero_banco").Value.ToString, 3))  ' Nº do banco
                    _transacao.Append("0001") ' Nº do lote
                    _transacao.Append("3") ' Tipo de registro (Preencher com '3')
                    _transacao.AppendFormat("{0:00000}", _sequencialRegistro) ' Nº seqüêncial do registro
                    _transacao.Append("P") ' Seguimento (Preencher com "P")
                    _transacao.Append(" ") ' Uso exclusivo FEBRABAN/CNAB (Brancos)
                    _transacao.Append(CodigoMovimento) ' Código de movimento

                    _transacao.Append(agencia) ' Agência mantenedora da conta corrente
                    _transacao.Append(Extencao.FillLeft(_BoletoGeral.Rows(i).Cells("AgenciaDigito_Cedente").Value.ToString, 1, "0"c))
                    _transacao.Append(Extencao.FillLeft(_BoletoGeral.Rows(i).Cells("Convenio_Cedente").Value.ToString, 6, " "c)) ' Código do Cedente  ( igual feito no header )

                    _transacao.Append(Extencao.FillLeft("", 8, "0"c)) ' Não preencher no arquivo de remessa/retorno.
                    _transacao.Append(Extencao.FillLeft("", 3, "0"c)) 'Não preencher no arquivo de remessa/retorno.

                    ' Fixed modality 14, followed by characters 3 to 19 of the nosso número fitted
                    ' to 15 columns. Substring(2, 17) needs NossoNum_Titulo to have at least 19
                    ' characters, the length FormataNossoNumero produces.
                    _transacao.Append("14") 'Modalidades:
                    '14 – Com Registro Emitido pelo Beneficiário
                    '6V – Com Registro Emitido pela CAIXA

                    _transacao.Append(Extencao.FillLeft(_BoletoGeral.Rows(i).Cells("NossoNum_Titulo").Value.ToString.Substring(2, 17), 15, "0"c))

                    '10-CODIGO DE LOTE
                    _transacao.Append("1"c)
                    '11-CODIGO DE DESCONTO
                    _transacao.Append("1")
                    '13-ESCOLHA/NAO ESCOLHA DE OFERTA
                    _transacao.Append("2")
                    '14-EMISSAO BLOQUETO COM/SEM VALOR
                    _transacao.Append("2")


                    _transacao.Append("0") ' Uso exclusivo CAIXA (Preencher com "0")

                    _transacao.AppendFormat(Extencao.FillLeft(_BoletoGeral.Rows(i).Cells("NumeroDocumento_Titulo").Value.ToString, 11, "0"c)) ' Nº do documento
                    _transacao.Append(Extencao.FillLeft("", 4, " "c)) ' Uso exclusivo FEBRABAN/CNAB (Brancos)
                    _transacao.AppendFormat("{0:ddMMyyyy}", _BoletoGeral.Rows(i).Cells("Vencimento_Titulo").Value) ' Data do vencimento do título
                    ' The amount is written as 15 digits with 2 implied decimals, the convention
                    ' DetalheT reverses by dividing by 100.
                    _transacao.Append(Extencao.ToDecimalString(CType(_BoletoGeral.Rows(i).Cells("ValorDocumento_Titulo").Value, Decimal), 15, 2)) ' Valor do titulo
                    _transacao.Append(Extencao.FillLeft("", 6, "0"c)) ' Agencia depositário (Preencher com zeros)

                    _transacao.Append(Aux_CodigoEspecieTitulo) 'Espécie do Documento

                    _transacao.AppendFormat(ControleParticipante) ' Identificação do titulo (ACEITE)

                    _transacao.AppendFormat("{0:ddMMyyyy}", _BoletoGeral.Rows(i).Cells("DataDocumento_Titulo").Value) ' Data da emissão do boleto
                    ' Interest code 1 when ValorMoraJuros_Titulo is positive and 3 otherwise; the
                    ' amount follows as 15 digits, or 15 zeros when there is no interest.
                    _transacao.Append(If(_BoletoGeral.Rows(i).Cells("ValorMoraJuros_Titulo").Value > 0, "1"c, "3"c)) 'Código para juros de mora
                    _transacao.Append(Extencao.ZeroFill_BOL(Aux_CodigoMora, 8)) 'Data dos juros de mora
                    _transacao.Append(If(_BoletoGeral.Rows(i).Cells("ValorMoraJuros_Titulo").Value > 0, Extencao.ToDecimalString(CType(_BoletoGeral.Rows(i).Cells("ValorMoraJuros_Titulo").Value, Decimal), 15, 2), "000000000000000")) 'V COM DUAS CASAS DECIMAIS
                    '8-IDT OPER DESCONTO= ZERO (0)
                    _transacao.Append("0")
                    ' 9-DT OPER DESC: Se idt=0, preencher com ZEROS. Formatar no layout: 99999999 (ddmmaaaa)
                    _transacao.Append(If(_BoletoGeral.Rows(i).Cells("ValorDesconto_Titulo").Value > 0, (If(_BoletoGeral.Rows(i).Cells("DataDesconto_Titulo").Value > DateTime.Now, Aux_CodigoDesconto, "00000000")), "00000000")) 'Dt Desconto
                    ' 10-VL DESC: Se idt=0, preencher com ZEROS. Formatar no layout: 999999999999999 (2 decimais)
                    _transacao.Append(Extencao.FillLeft("", 15, "0"c)) ' Valor do desconto (Preencher com zeros)
                    _transacao.Append(Extencao.FillLeft("", 15, "0"c)) ' Valor do IOF (Preencher com zeros)
                    ' 11-IDT VL ABAT: Se idt=0, preencher com ZEROS.
                    _transacao.Append(Extencao.FillLeft("", 15, "0"c))
                    ' 12-ID TIT BENEF
                    _transacao.Append(Extencao.FillLeft(_BoletoGeral.Rows(i).Cells("NumeroDocumento_Titulo").Value.ToString & "/" & _BoletoGeral.Rows(i).Cells("Parcela_Titulo").Value.ToString.PadLeft(3, "0"c), 25, " "c)) ' Nº do documento / parcela

                    Dim QtdeDiasProtesto As Integer = 0

                    If Not Extencao.IsEmpty(_BoletoGeral.Rows(i).Cells("DataProtesto_Titulo").Value.ToString) AndAlso _BoletoGeral.Rows(i).Cells("DataProtesto_Titulo").Value > _BoletoGeral.Rows(i).Cells("Vencimento_Titulo").Value Then


                        ' Protest code: more than 5 days between the due date and the protest date
                        ' writes 1, and any other later date writes 2. A missing protest date, or
                        ' one not after the due date, writes 3 with a day count of 0. The day
                        ' count is then padded to 2 columns.
                        Dim DiasProtesto As Integer = (DateValue(_BoletoGeral.Rows(i).Cells("DataProtesto_Titulo").Value.ToString()) - DateValue(_BoletoGeral.Rows(i).Cells("Vencimento_Titulo").Value)).TotalDays()

                        If DiasProtesto > 5 Then
                            _transacao.Append("1"c) 'Protestar
                        ElseIf DiasProtesto <= 5 OrElse DiasProtesto > 0 Then
                            _transacao.Append("2"c) 'Protestar
                        Else
                            _transacao.Append("3"c)
                        End If
                        QtdeDiasProtesto = (DateValue(_BoletoGeral.Rows(i).Cells("DataProtesto_Titulo").Value.ToString()) - DateValue(_BoletoGeral.Rows(i).Cells("Vencimento_Titulo").Value)).TotalDays()

                    Else
                        _transacao.Append("3"c)
                    End If

                    _transacao.Append(Extencao.FillRight(QtdeDiasProtesto.ToString, 2, "0"c))
                    '  Prazo de baixa 1: Dias de Baixa
                    '   2: Quantidade de dias
                    '3: Não baixar / Não devolver

                    If QtdeDiasProtesto > 0 Then
                        ' With a protest day count, the write-off code is 2 with 000 days; without
                        ' one, it is 1 with 050 days.
                        _transacao.Append("2")
                    Else
                        _transacao.Append("1")
                    End If
                    'Prazo de baixa  
                    If QtdeDiasProtesto > 0 Then
                        _transacao.Append("000")
                    Else
                        _transacao.Append("050")
                    End If

                    _transacao.Append("09") 'código para moeda, ex.: 09
                    _transacao.Append(Extencao.FillLeft("", 10, "0"c)) 'Uso Exclusivo CNAB
                    _transacao.Append(" ")

                    ' Second increment for this row, giving the Q segment the number after its P
                    ' segment.
                    _sequencialRegistro = _sequencialRegistro + 1
                    _transacao.Append(Environment.NewLine)

                    _transacao.Append(Extencao.ZeroFill_BOL(_BoletoGeral.Rows(i).Cells("numero_banco").Value.ToString, 3))  ' Nº do banco
                    _transacao.Append("0001") ' Nº do lote
                    _transacao.Append("3") ' Tipo de registro (Preencher com '3')
                    _transacao.AppendFormat("{0:00000}", _sequencialRegistro) ' Nº seqüêncial do registro
                    _transacao.Append("Q") ' Seguimento (Preencher com "Q")
                    _transacao.Append(" ") ' Uso exclusivo FEBRABAN/CNAB (Brancos)
                    _transacao.Append(CodigoMovimento) ' Código de movimento

                    Dim Sacado_Juridica As Boolean = False
                    ' A cleaned document of exactly 14 characters is sent as inscription type 2
                    ' and anything else as 1. PreparaStringNFe is used only for this length test,
                    ' and the number written below uses OnlyNumbers.
                    Select Case Extencao.PreparaStringNFe(_BoletoGeral.Rows(i).Cells("CNPJCPF_Sacado").Value.trim.ToString, True).Length
                        Case Is = 14 'Juridica
                            Sacado_Juridica = False
                        Case Else 'Fisica
                            Sacado_Juridica = True
                    End Select

                    _transacao.Append(If(Sacado_Juridica = False, "2"c, "1"c)) ' Tipo de inscrição (Preencher com "1" – CPF Fisíca ou "2" - CNPJ Juridica)
                    ' Only the digits of the sacado's document, filled with zeros to 15 columns.
                    _transacao.Append(Extencao.FillRight(Extencao.OnlyNumbers(_BoletoGeral.Rows(i).Cells("CNPJCPF_Sacado").Value.ToString), 15, "0"c)) ' Nº de inscrição
                    _transacao.Append(Extencao.FillLeft(Extencao.RemoveCe(_BoletoGeral.Rows(i).Cells("Nome_Sacado").Value.ToString).ToString, 40, " "c)) ' Nome do cliente (Preencher com o nome do cliente)
                    ' Street, number and complement joined by spaces and fitted to 40 columns; the
                    ' district follows in its own 15-column field.
                    _transacao.Append(Extencao.FillLeft(String.Format("{0} {1} {2}", _BoletoGeral.Rows(i).Cells("Logradouro_Sacado").Value, _BoletoGeral.Rows(i).Cells("Numero_Sacado").Value, _BoletoGeral.Rows(i).Cells("Complemento_Sacado").Value), 40, " "c))
                    _transacao.Append(Extencao.FillLeft(_BoletoGeral.Rows(i).Cells("Bairro_Sacado").Value.ToString, 15, " "c))
                    _transacao.Append(Extencao.FillRight(Extencao.OnlyNumbers(_BoletoGeral.Rows(i).Cells("CEP_Sacado").Value.ToString), 8, "0"c))
                    _transacao.Append(Extencao.FillLeft(_BoletoGeral.Rows(i).Cells("Cidade_Sacado").Value.ToString, 15, " "c))
                    _transacao.Append(Extencao.FillLeft(_BoletoGeral.Rows(i).Cells("UF_Sacado").Value.ToString, 2, " "c))

                    _transacao.Append("0"c) 'CDTPESAC
                    _transacao.Append(Extencao.FillLeft("", 15, "0"c))
                    _transacao.Append(Extencao.FillLeft("", 40, " "c))
                    '037 a 039 Código do Banco para Débito Automático CAIXA (Débito) 421        

                    _transacao.Append(Extencao.FillLeft("", 3, "0"c))
                    '040 a 059 Agência e Conta Corrente para Débito (Débito) 424        
                    '060 a 067 Data do Débito (Débito)                             
                    _transacao.Append(Extencao.FillLeft("", 20, " "c))

                    '068 a 068 Uso Livre Banco                              
                    _transacao.Append(Extencao.FillLeft("", 8, " "c))
                Else
                    ' The first row with an empty agency ends the whole loop, so none of the rows
                    ' after it are written.
                    Exit For
                End If
            Next i
            _BoletoGeral = Nothing


            ' Record count for the trailer: the detail segments plus 2, so three rows give 6
            ' segments and 8. This replaces the parent's count instead of adding to it as the
            ' 400-column generator does.
            ParentBoleto.registros = Val(_sequencialRegistro) + 2
            Return _transacao.ToString

        End Function

        Public Function GerarRegistroTrailler240(ByVal oRegistros As Integer) As String
            ' Two 240-column lines. The first is the batch trailer for batch 0001, with oRegistros
            ' as its count. The second is the file trailer, with batch 9999, one batch and
            ' oRegistros + 2 records. Passing 8 writes 000008 and 000010. Both lines read
            ' Numero_Banco from row 0, so the grid must not be empty.
            Dim _trailer As New StringBuilder
            Dim _BoletoGeral As DataGridView = oFormBoleto.GridBoleto
            _trailer.AppendFormat("{0:000}", _BoletoGeral.Rows(0).Cells("Numero_Banco").Value)
            _trailer.Append("0001")
            _trailer.Append("5"c)
            _trailer.Append(Extencao.FillLeft("", 9, " "c))
            ' Columns 18 to 23, where ObterTrailerLote reads QtdRegistrosLote.
            _trailer.AppendFormat("{0:000000}", oRegistros)
            _trailer.Append(Extencao.FillLeft("", 6, "0"c))
            _trailer.Append(Extencao.FillLeft("", 17, "0"c))
            _trailer.Append(Extencao.FillLeft("", 6, "0"c))
            _trailer.Append(Extencao.FillLeft("", 17, "0"c))
            _trailer.Append(Extencao.FillLeft("", 6, "0"c))
            _trailer.Append(Extencao.FillLeft("", 17, "0"c))
            _trailer.Append(Extencao.FillLeft("", 31, " "c))
            _trailer.Append(Extencao.FillLeft("", 117, " "c))
            _trailer.Append(Environment.NewLine)

            '######################################################################################################################################################
            _trailer.AppendFormat("{0:000}", _BoletoGeral.Rows(0).Cells("Numero_Banco").Value)
            _trailer.Append("9999")
            _trailer.Append("9"c)
            _trailer.Append(Extencao.FillLeft("", 9, " "c))
            ' Batch count fixed at 1, matching the single batch 0001 the other 240-column methods
            ' write; ObterTrailer reads it as QtdLotesArquivo.
            _trailer.Append("000001")
            _trailer.AppendFormat("{0:000000}", oRegistros + 2)
            _trailer.Append(Extencao.FillLeft("", 6, " "c))
            _trailer.Append(Extencao.FillLeft("", 205, " "c))
            _BoletoGeral = Nothing
            Return _trailer.ToString
        End Function

#End Region


#End Region


    End Class
End Namespace
