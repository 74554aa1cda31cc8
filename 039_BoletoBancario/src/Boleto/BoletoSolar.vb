Imports System.IO
Imports System.Text

Namespace Boleto

    ''' <summary>
    ''' One slip as the screens fill it in (payee, payer, amounts and dates), and the entry to the
    ''' bank that prints it: IncluirTitulo hands the slip to the bank's class (chosen by
    ''' Numero_Banco, or by TipoCobranca where no number is set), which adds it to its grid and, for
    ''' Bradesco, Banco do Brasil and Sicoob, to the shared batch oBoletos; GerarRemessa writes the
    ''' remittance file of the slips included since the last IncluirTitulo(True); LerRetorno reads a
    ''' return file; ImprimirBoletoNet prints a batch to PDF.
    ''' </summary>
    Public Class BoletoSolar

#Region "Compartilhados"

        ''' <summary>The batch of slips that the Bradesco, Banco do Brasil and Sicoob classes build.</summary>
        Public Shared Property oBoletos As New Boleto2Net.Boletos
        ''' <summary>The grid of the bank object that added a slip last.</summary>
        Public Shared Property oDataGrid As DataGridView
        ''' <summary>Set when the slip screen closes.</summary>
        Public Shared Property IMPRIMIU As Boolean
        ''' <summary>The barcode images written for the slip screen, to delete later.</summary>
        Public Shared Property ArquivosBarrasDeletar As New List(Of String)

#End Region

#Region "Cedente"

        Public Property TipoCobranca As Enumeradores.TipoCobranca = Enumeradores.TipoCobranca.Nenhum

        Private _numeroBanco As Integer
        ''' <summary>The bank's number; where none was set, the one of TipoCobranca.</summary>
        Public Property Numero_Banco As Integer
            Get
                If _numeroBanco > 0 Then Return _numeroBanco
                Select Case TipoCobranca
                    Case Enumeradores.TipoCobranca.BancoDoBrasil : Return 1
                    Case Enumeradores.TipoCobranca.Bradesco : Return 237
                    Case Enumeradores.TipoCobranca.CaixaEconomica : Return 104
                    Case Enumeradores.TipoCobranca.HSBC : Return 399
                    Case Enumeradores.TipoCobranca.Sicred : Return 748
                    Case Enumeradores.TipoCobranca.Sicoobi : Return 756
                    Case Else : Return 0
                End Select
            End Get
            Set(ByVal value As Integer)
                _numeroBanco = value
            End Set
        End Property

        ''' <summary>The check digit of the bank's number: módulo 11 with weights 2, 3 and 4 from the
        ''' right, 0 where it gives 10 or 11 (237 gives 2, 001 gives 9).</summary>
        Public ReadOnly Property Digito_Banco As String
            Get
                Dim numero As String = Numero_Banco.ToString("000")
                Dim soma As Integer = 0
                For i As Integer = 0 To 2
                    soma += CInt(numero.Substring(2 - i, 1)) * (i + 2)
                Next
                Dim digito As Integer = 11 - soma Mod 11
                Return If(digito >= 10, "0", digito.ToString)
            End Get
        End Property

        Public ReadOnly Property Nome_Banco As String
            Get
                Select Case Numero_Banco
                    Case 1 : Return "BANCO DO BRASIL"
                    Case 104 : Return "CAIXA ECONÔMICA FEDERAL"
                    Case 237 : Return "BRADESCO"
                    Case 399 : Return "HSBC"
                    Case 748 : Return "SICREDI"
                    Case 756 : Return "SICOOB"
                    Case Else : Return ""
                End Select
            End Get
        End Property

        Public Property Nome_Cedente As String = ""
        Public Property CNPJCPF_Cedente As String = ""
        Public Property TipoInscricao_Cedente As Enumeradores.PessoaCedente
        Public Property CodigoCedente As String = ""
        Public Property CodigoTransmissao As String = ""
        Public Property Agencia_Cedente As String = ""
        Public Property AgenciaDigito_Cedente As String = ""
        Public Property Conta_Cedente As String = ""
        Public Property ContaDigito_Cedente As String = ""
        Public Property Modalidade As String = ""
        Public Property Convenio_Cedente As String = ""
        Public Property ResponEmissao As Enumeradores.ResponEmissao
        Public Property Logradouro_Cedente As String = ""
        Public Property NumeroRes As String = ""
        Public Property Complemento_Cedente As String = ""
        Public Property Bairro_Cedente As String = ""
        Public Property Cidade_Cedente As String = ""
        Public Property UF_Cedente As String = ""
        Public Property CEP_Cedente As String = ""
        Public Property Telefone_Cedente As String = ""
        Public Property TamanhoAgencia As Integer
        Public Property TamanhoConta As Integer
        Public Property TamanhoMaximoNossoNum As Integer
        Public Property CarteiraEnvio As Enumeradores.CarteiraEnvio
        ''' <summary>Cooperative's branch (posto), printed with the payee code by Sicredi.</summary>
        Public Property postoCop As String = ""
        ''' <summary>File of the payee's logo.</summary>
        Public Property logo As String = ""

#End Region

#Region "Sacado"

        Public Property Nome_Sacado As String = ""
        Public Property CNPJCPF_Sacado As String = ""
        Public Property Pessoa_Sacado As Enumeradores.Pessoa
        Public Property Logradouro_Sacado As String = ""
        Public Property Numero_Sacado As String = ""
        Public Property Complemento_Sacado As String = ""
        Public Property Bairro_Sacado As String = ""
        Public Property Cidade_Sacado As String = ""
        Public Property UF_Sacado As String = ""
        Public Property CEP_Sacado As String = ""
        Public Property Email_Sacado As String = ""
        Public Property Fone_Sacado As String = ""

#End Region

#Region "Título"

        Public Property Carteira As String = ""
        Public Property NossoNumero As String = ""
        Public Property DigitoNossoNumero As String = ""
        Public Property SeuNumero As String = ""
        Public Property NumeroDocumento As String = ""
        Public Property Parcela As String = ""
        Public Property TotalParcelas As Integer
        Public Property numeroSequencia As Integer
        ''' <summary>The program's own document that the slip charges.</summary>
        Public Property origem As String = ""
        Public Property TipoDocumento As Enumeradores.TipoDocumento
        Public Property EspecieDoc As String = ""
        Public Property EspecieMod As String = ""
        Public Property Aceite As Enumeradores.AceiteTitulo
        Public Property CaracTitulo As Enumeradores.CaracTitulo
        Public Property OcorrenciaOriginal As Enumeradores.TipoOcorrencia
        Public Property CodigoMora As String = ""
        Public Property CodigoGeracao As String = ""
        Public Property LocalPagamento As String = ""
        Public Property TextoLivre As String = ""
        Public Property Instrucao1 As String = ""
        Public Property Instrucao2 As String = ""
        Public Property TipoDiasProtesto As Enumeradores.TipoDiasIntrucao
        Public Property Mensagem As New List(Of String)
        Public Property Referencia As String = ""
        Public Property Versao As String = ""

        Public Property ValorDocumento As Decimal
        Public Property ValorMoraJuros As Decimal
        Public Property PercentualMulta As Decimal
        Public Property ValorDesconto As Decimal
        Public Property ValorDescontoAntDia As Decimal
        Public Property ValorAbatimento As Decimal
        Public Property ValorIOF As Decimal
        Public Property ValorDespesaCobranca As Decimal
        Public Property ValorOutrasDespesas As Decimal
        Public Property ValorOutrosCreditos As Decimal
        Public Property ValorRecebido As Decimal

        Public Property Vencimento As Date
        Public Property DataDocumento As Date
        Public Property DataProcessamento As Date
        Public Property DataMoraJuros As Date
        Public Property DataDesconto As Date
        Public Property DataAbatimento As Date
        Public Property DataProtesto As Date
        Public Property DataOcorrencia As Date
        Public Property DataCredito As Date
        Public Property DataBaixa As Date
        Public Property DataArquivo As Date

        Public Property MotivoRejeicaoComando As New List(Of String)
        Public Property DescricaoMotivoRejeicaoComando As New List(Of String)

        ''' <summary>Barcode (44 digits) and digitable line, as the bank's class computes them.</summary>
        Public Property CodigoBarraBoleto As String = ""
        Public Property LinhaDigitada As String = ""

        ''' <summary>Records written to the remittance file so far, as the bank's writers count them.</summary>
        Public Property registros As Integer

#End Region

#Region "Arquivos"

        Public Property LayoutImpressao As Enumeradores.LayoutImpressao
        Public Property LayoutRemessa As Enumeradores.LayoutRemessa
        ''' <summary>Folder of the remittance files; GerarRemessa writes NomeArqRemessa there.</summary>
        Public Property apppath As String = ""
        Public Property DirArqRemessa As String = ""
        Public Property NomeArqRemessa As String = ""
        ''' <summary>The return file; a name without folder is taken from caminhoPastaRetornoPadrao.</summary>
        Public Property NomeArqRetorno As String = ""
        Public Property caminhoPastaRetornoPadrao As String = ""

#End Region

#Region "Banco"

        ''' <summary>The bank's object (Bradesco, BancoDoBrasil, Sicobi, Caixa, HSBC or Sicredi)
        ''' holding the slips included since the last IncluirTitulo(True).</summary>
        Private _banco As Object

        Private Function NovoBanco() As Object
            Select Case Numero_Banco
                Case 1 : Return New BancoDoBrasil(Me)
                Case 104 : Return New Caixa(Me)
                Case 237 : Return New Bradesco(Me)
                Case 399 : Return New HSBC(Me)
                Case 748 : Return New Sicredi(Me)
                Case 756 : Return New Sicobi(Me)
                Case Else : Throw New NotImplementedException("Banco " & Numero_Banco & " não implementado para boletos.")
            End Select
        End Function

        Private ReadOnly Property Banco As Object
            Get
                If _banco Is Nothing Then _banco = NovoBanco()
                Return _banco
            End Get
        End Property

        ''' <summary>Hands this slip to its bank; True starts a new set of slips. False when the bank
        ''' refused the slip.</summary>
        Public Function IncluirTitulo(ByVal primeiro As Boolean) As Boolean
            Try
                If primeiro Then _banco = Nothing
                Banco.AdicionaBoleto()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Writes the remittance file of the slips included, numbered numeroRemessa, into apppath,
        ''' and leaves its name in NomeArqRemessa. Bradesco, Banco do Brasil and Sicoob write the
        ''' batch oBoletos through the bank library; the other banks write their grid in
        ''' LayoutRemessa.
        ''' </summary>
        Public Sub GerarRemessa(ByVal numeroRemessa As String)
            Dim numero As Integer = CInt(Val(numeroRemessa))
            Dim nome As String = String.Format("REMESSA_{0:000}_{1:000000}", Numero_Banco, numero)
            Dim pasta As String = If(String.IsNullOrEmpty(apppath), DirArqRemessa, apppath)
            Select Case Numero_Banco
                Case 237
                    CType(Banco, Bradesco).Imprimir(oBoletos, pasta, nome, "", "", False, True, False, numero)
                Case 1
                    CType(Banco, BancoDoBrasil).Imprimir(oBoletos, pasta, nome, "", "", False, True, False)
                Case 756
                    CType(Banco, Sicobi).Imprimir(oBoletos, pasta, nome, "", "", False, True, False)
                Case Else
                    registros = 0
                    Dim arquivo As New StringBuilder
                    If LayoutRemessa = Enumeradores.LayoutRemessa.CNAB240 Then
                        arquivo.AppendLine(Banco.GerarRegistroHeader240(numero))
                        arquivo.AppendLine(Banco.GerarRegistroTransacao240())
                        arquivo.AppendLine(Banco.GerarRegistroTrailler240(registros))
                    Else
                        arquivo.AppendLine(Banco.GerarRegistroHeader400(numero))
                        arquivo.AppendLine(Banco.GerarRegistroTransacao400())
                        arquivo.AppendLine(Banco.GerarRegistroTrailler400(registros))
                    End If
                    If Not String.IsNullOrEmpty(pasta) Then Directory.CreateDirectory(pasta)
                    File.WriteAllText(Path.Combine(pasta, nome & ".REM"), arquivo.ToString, Encoding.ASCII)
            End Select
            NomeArqRemessa = nome & ".REM"
        End Sub

        ''' <summary>Reads the return file NomeArqRetorno with the bank's reader; Nothing when no file
        ''' was named.</summary>
        Public Function LerRetorno() As RetornoGenerico
            If String.IsNullOrWhiteSpace(NomeArqRetorno) Then Return Nothing
            Dim arquivo As String = NomeArqRetorno
            If Not Path.IsPathRooted(arquivo) AndAlso Not String.IsNullOrEmpty(caminhoPastaRetornoPadrao) Then arquivo = Path.Combine(caminhoPastaRetornoPadrao, arquivo)
            Dim linhas As List(Of String) = File.ReadAllLines(arquivo, Encoding.Default).Where(Function(l) l.Trim <> "").ToList
            Return CType(NovoBanco().LerArquivoRetorno(linhas), RetornoGenerico)
        End Function

        ''' <summary>Prints a batch of Bradesco, Banco do Brasil or Sicoob slips to PDF and/or writes
        ''' its remittance file, as the bank's class does.</summary>
        Public Function ImprimirBoletoNet(ByVal boletos As Boleto2Net.Boletos, ByVal dirArquivoREM As String, ByVal nomeArquivoREM As String, ByVal dirArquivoPDF As String, ByVal nomeArquivoPDF As String, Optional ByVal gerarPDF As Boolean = True, Optional ByVal gerarRemessa As Boolean = False, Optional ByVal ENTREGA As Boolean = True, Optional ByVal numeroRemessa As Integer = 0) As Boolean
            Select Case Numero_Banco
                Case 237
                    Return CType(Banco, Bradesco).Imprimir(boletos, dirArquivoREM, nomeArquivoREM, dirArquivoPDF, nomeArquivoPDF, gerarPDF, gerarRemessa, ENTREGA, numeroRemessa)
                Case 1
                    Return CType(Banco, BancoDoBrasil).Imprimir(boletos, dirArquivoREM, nomeArquivoREM, dirArquivoPDF, nomeArquivoPDF, gerarPDF, gerarRemessa, ENTREGA)
                Case 756
                    Return CType(Banco, Sicobi).Imprimir(boletos, dirArquivoREM, nomeArquivoREM, dirArquivoPDF, nomeArquivoPDF, gerarPDF, gerarRemessa, ENTREGA)
                Case Else
                    Throw New NotImplementedException("Banco " & Numero_Banco & " não imprime pela biblioteca de boletos.")
            End Select
        End Function

#End Region

#Region "Regras do título"

        ''' <summary>The data without which no bank can number the slip.</summary>
        Public Sub ValidaDadosEssenciaisDoBoleto()
            If Carteira Is Nothing Then Throw New ApplicationException("Informe a carteira de cobrança.")
            If String.IsNullOrEmpty(NumeroDocumento) Then Throw New ApplicationException("Número do documento não consta no boleto.")
        End Sub

        ''' <summary>The nosso número as the bank formats it.</summary>
        Public Sub SetNossoNumeroFormatado(ByVal nossoNumeroFormatado As String)
            NossoNumero = nossoNumeroFormatado
        End Sub

        ''' <summary>Adds the cashier's instructions that the slip's discount, fine and interest call for.</summary>
        Public Sub AdicionarMensagensPadroes(ByVal mensagens As List(Of String))
            If ValorDesconto > 0 Then mensagens.Add(String.Format("Conceder desconto de {0} até {1}. ", ValorDesconto.ToString("R$ ##,##0.00"), DataDesconto.ToString("dd/MM/yyyy")))
            If PercentualMulta > 0 Then mensagens.Add(String.Format("Cobrar multa de {0} % após o vencimento. ", FormatNumber(PercentualMulta, 2)))
            If ValorMoraJuros > 0 Then mensagens.Add(String.Format("Cobrar juros de {0} por dia de atraso. ", ValorMoraJuros.ToString("R$ ##,##0.00")))
        End Sub

#End Region

#Region "Campos dos arquivos"

        ''' <summary>
        ''' A field of a fixed-width record: the text cut to <paramref name="tamanhoMaximo"/> from
        ''' <paramref name="inicio"/> (where <paramref name="cortar"/>), and filled with
        ''' <paramref name="caractere"/> up to <paramref name="tamanhoMinimo"/> (where
        ''' <paramref name="completar"/>), on the left when <paramref name="aEsquerda"/> (numbers)
        ''' and on the right otherwise (texts).
        ''' </summary>
        Public Shared Function FitStringLength(ByVal texto As String, ByVal tamanhoMaximo As Integer, ByVal tamanhoMinimo As Integer, ByVal caractere As Char, ByVal inicio As Integer, ByVal cortar As Boolean, ByVal completar As Boolean, ByVal aEsquerda As Boolean) As String
            If texto Is Nothing Then texto = ""
            If cortar AndAlso texto.Length > tamanhoMaximo Then texto = texto.Substring(inicio, tamanhoMaximo)
            If completar AndAlso texto.Length < tamanhoMinimo Then texto = If(aEsquerda, texto.PadLeft(tamanhoMinimo, caractere), texto.PadRight(tamanhoMinimo, caractere))
            Return texto
        End Function

        ''' <summary>Zeros on the left up to <paramref name="tamanho"/> ("15", 4 gives "0015").</summary>
        Public Shared Function FormatCode(ByVal texto As String, ByVal tamanho As Integer) As String
            Return FitStringLength(texto, tamanho, tamanho, "0"c, 0, False, True, True)
        End Function

        ''' <summary>The last <paramref name="tamanho"/> characters of the text, filled with
        ''' <paramref name="caractere"/> on the left (or on the right, where not
        ''' <paramref name="aEsquerda"/>) when shorter.</summary>
        Public Shared Function Right(ByVal texto As String, ByVal tamanho As Integer, ByVal caractere As Char, ByVal aEsquerda As Boolean) As String
            If texto Is Nothing Then texto = ""
            If texto.Length > tamanho Then Return texto.Substring(texto.Length - tamanho)
            Return If(aEsquerda, texto.PadLeft(tamanho, caractere), texto.PadRight(tamanho, caractere))
        End Function

        ''' <summary>A record line with each accented letter replaced by its plain letter and any
        ''' other character outside printable ASCII by a blank, so its length is kept.</summary>
        Public Shared Function SubstituiCaracteresEspeciais(ByVal texto As String) As String
            If texto Is Nothing Then Return ""
            Dim sb As New StringBuilder(texto.Length)
            For Each ch As Char In texto
                Dim simples As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.TirarAcento(ch.ToString)
                Dim c As Char = If(simples.Length = 1, simples(0), " "c)
                sb.Append(If(c < " "c OrElse c > "~"c, " "c, c))
            Next
            Return sb.ToString
        End Function

#End Region

#Region "Código de barras"

        ' Interleaved 2 of 5: narrow (n) and wide (w) elements of each digit.
        Private Shared ReadOnly PadroesI25 As String() = {"nnwwn", "wnnnw", "nwnnw", "wwnnn", "nnwnw", "wnwnn", "nwwnn", "nnnww", "wnnwn", "nwnwn"}

        ''' <summary>The slip's barcode (Interleaved 2 of 5 of the 44 digits, as FEBRABAN sets it)
        ''' drawn in black on white: start bars, digit pairs as bars and spaces, stop bars.</summary>
        Public Shared Function GeraImagemCodigoBarras(ByVal codigo As String) As Image
            Dim digitos As String = Extencao.OnlyNumbers(codigo)
            If digitos.Length Mod 2 = 1 Then digitos = "0" & digitos
            Const estreita As Integer = 1, larga As Integer = 3, altura As Integer = 50
            Dim elementos As New List(Of Integer) From {estreita, estreita, estreita, estreita}
            For i As Integer = 0 To digitos.Length - 1 Step 2
                Dim barras As String = PadroesI25(AscW(digitos(i)) - AscW("0"c))
                Dim espacos As String = PadroesI25(AscW(digitos(i + 1)) - AscW("0"c))
                For j As Integer = 0 To 4
                    elementos.Add(If(barras(j) = "w"c, larga, estreita))
                    elementos.Add(If(espacos(j) = "w"c, larga, estreita))
                Next
            Next
            elementos.AddRange({larga, estreita, estreita})
            Dim imagem As New Bitmap(elementos.Sum + 20, altura)
            Using g As Graphics = Graphics.FromImage(imagem)
                g.Clear(Color.White)
                Dim x As Integer = 10
                For i As Integer = 0 To elementos.Count - 1
                    If i Mod 2 = 0 Then g.FillRectangle(Brushes.Black, x, 0, elementos(i), altura)
                    x += elementos(i)
                Next
            End Using
            Return imagem
        End Function

#End Region

    End Class

End Namespace
