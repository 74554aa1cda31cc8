' Reads bank return files, computes the boleto's identifying numbers, and writes remittance files
' in 400- and 240-column layouts. LerArquivoRetorno picks a reader by the width of the first line,
' and the Obter* methods parse single 240-column lines by fixed column ranges. ValidaBoleto
' normalizes the parent BoletoSolar, completes the nosso número with its check digit, and builds
' the barcode and typed line. AdicionaBoleto runs that validation and appends the boleto as one
' row of the form's GridBoleto. The Gerar* methods read those rows back by column name, so every
' boleto must be added before a remittance is generated. The detail generators also store a record
' count in ParentBoleto.registros.
Imports System
Imports System.Collections.Generic
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text
Imports System.Runtime.InteropServices
Namespace Boleto

    Public Class Sicredi

#Region "Atributos"
        ''' <summary>
        ''' Each instance owns one form, and its GridBoleto is the shared store: AdicionaBoleto
        ''' appends rows to it and every Gerar* method reads them back. The rows therefore live as
        ''' long as this Sicredi object.
        ''' </summary>
        Private oFormBoleto As New frmBoleto1
        ''' <summary>
        ''' Passed as a grid cell value by AdicionaBoleto. Nothing in this class assigns it, so
        ''' every row added receives the empty string.
        ''' </summary>
        Private oDVnn As String = ""
        ''' <summary>
        ''' Backing list for LinhasArquivo. LerArquivoRetorno works on its own argument and does not
        ''' read this field.
        ''' </summary>
        Private _linhasArquivo As New List(Of String)
#End Region
#Region "Propriedades"

        Public Property LinhasArquivo As List(Of String)
            Get
                Return _linhasArquivo
            End Get
            Set(value As List(Of String))
                _linhasArquivo = value
            End Set
        End Property
#End Region

#Region "Metodos"

        ''' <summary>
        ''' Chooses the reader from the width of the first line alone: 240 characters goes to the
        ''' 240-column reader and 400 to the 400-column reader. The whole list is handed to that
        ''' reader, and its result is wrapped in a RetornoGenerico so callers get one type for both
        ''' layouts.
        ''' </summary>
        Public Function LerArquivoRetorno(linhasArquivo As List(Of String)) As RetornoGenerico

            ' A Nothing or empty list is rejected before First() is reached, because First()
            ' throws on an empty sequence.
            If linhasArquivo Is Nothing OrElse Not linhasArquivo.Any() Then
                Throw New ApplicationException("Arquivo informado é inválido.")
            End If

            If linhasArquivo.First().Length() = 240 Then
                Dim leitorCnab240 As New LeitorRetornoCnab240BancoDoBrasil(linhasArquivo)
                Dim retornoCnab240 = leitorCnab240.ProcessarRetorno()

                Dim retornoGenerico As New RetornoGenerico(retornoCnab240)

                Return retornoGenerico
            Else
                ' Example: a first line of 400 characters fails the 240 test and lands here. A
                ' 250-character line falls through to the exception below, whose message includes
                ' the length.
                If linhasArquivo.First().Length() = 400 Then
                    Dim leitorCnab400 As New LeitorRetornoCnab400BancoDoBrasil(linhasArquivo)
                    Dim retornoCnab400 = leitorCnab400.ProcessarRetorno()
                    Dim retornoGenerico As New RetornoGenerico(retornoCnab400)

                    Return retornoGenerico
                Else
                    Throw New Exception("Arquivo de RETORNO com " & linhasArquivo.First().Length() & " posições, não é suportado.")
                End If
            End If

        End Function



        ''' <summary>
        ''' Parses a 240-column file header by start and end columns through ExtrairValorDaLinha,
        ''' converting numeric fields with BoletoBrToInt. The ranges line up with the first record
        ''' GerarRegistroHeader240 writes, e.g. the bank code in 1-3, the generation date in 144-151
        ''' and the sequence in 158-163. Columns 9-17 and 133-142 are not read.
        ''' </summary>
        Public Function ObterHeader(linha As String) As HeaderRetornoCnab240
            Dim headerRetorno As New HeaderRetornoCnab240() With {
            .CodigoBanco = linha.ExtrairValorDaLinha(1, 3).BoletoBrToInt(),
            .LoteServico = linha.ExtrairValorDaLinha(4, 7),
            .CodigoRegistro = linha.ExtrairValorDaLinha(8, 8).BoletoBrToInt(),
            .TipoInscricaoEmpresa = linha.ExtrairValorDaLinha(18, 18).BoletoBrToInt(),
            .NumeroInscricaoEmpresa = linha.ExtrairValorDaLinha(19, 32),
            .Convenio = linha.ExtrairValorDaLinha(33, 52),
            .ConvenioNumeroCobranca = linha.ExtrairValorDaLinha(33, 41),
            .CedenteCobranca = linha.ExtrairValorDaLinha(42, 45).BoletoBrToInt(),
            .CarteiraCobranca = linha.ExtrairValorDaLinha(46, 47).BoletoBrToInt(),
            .VariacaoCarteiraCobranca = linha.ExtrairValorDaLinha(48, 50).BoletoBrToInt(),
            .CodigoAgencia = linha.ExtrairValorDaLinha(53, 57).BoletoBrToInt(),
            .DvAgenciaConta = linha.ExtrairValorDaLinha(58, 58),
            .ContaCorrente = linha.ExtrairValorDaLinha(59, 70),
            .DvContaCorrente = linha.ExtrairValorDaLinha(71, 71)
        }

            ' Runs after the initializer, so DvAgenciaConta ends up holding column 72 and the
            ' column 58 value assigned above is replaced.
            headerRetorno.DvAgenciaConta = linha.ExtrairValorDaLinha(72, 72)

            headerRetorno.NomeDoBeneficiario = linha.ExtrairValorDaLinha(73, 102)
            headerRetorno.NomeDoBanco = linha.ExtrairValorDaLinha(103, 132)
            headerRetorno.CodigoRemessaRetorno = linha.ExtrairValorDaLinha(143, 143).BoletoBrToInt()
            headerRetorno.DataGeracaoGravacao = Convert.ToDateTime(linha.ExtrairValorDaLinha(144, 151).ToDateTimeFromDdMmAa())
            headerRetorno.HoraGeracaoGravacao = linha.ExtrairValorDaLinha(152, 157).BoletoBrToInt()
            headerRetorno.NumeroSequencial = linha.ExtrairValorDaLinha(158, 163).BoletoBrToInt()
            headerRetorno.VersaoLayout = linha.ExtrairValorDaLinha(164, 166)
            headerRetorno.Densidade = linha.ExtrairValorDaLinha(167, 171)
            headerRetorno.UsoBanco = linha.ExtrairValorDaLinha(172, 191)
            headerRetorno.UsoEmpresa = linha.ExtrairValorDaLinha(192, 211)
            headerRetorno.UsoFebraban = linha.ExtrairValorDaLinha(212, 240)

            Return headerRetorno
        End Function

        ''' <summary>
        ''' Parses the 240-column lot header. These ranges match the second record
        ''' GerarRegistroHeader240 writes: the remittance number in 184-191, the generation date in
        ''' 192-199 and the credit date in 200-207, which that generator leaves as zeros.
        ''' </summary>
        Public Function ObterHeaderLote(linha As String) As HeaderLoteRetornoCnab240
            Dim headerLoteRetorno As New HeaderLoteRetornoCnab240() With {
            .CodigoBanco = linha.ExtrairValorDaLinha(1, 3).BoletoBrToInt(),
            .LoteServico = linha.ExtrairValorDaLinha(4, 7),
            .CodigoRegistro = linha.ExtrairValorDaLinha(8, 8).BoletoBrToInt(),
            .TipoOperacao = linha.ExtrairValorDaLinha(9, 9),
            .TipoServico = linha.ExtrairValorDaLinha(10, 11).BoletoBrToInt(),
            .VersaoLayoutLote = linha.ExtrairValorDaLinha(14, 16).BoletoBrToInt(),
            .TipoInscricaoEmpresa = linha.ExtrairValorDaLinha(18, 18).BoletoBrToInt(),
            .NumeroInscricaoEmpresa = linha.ExtrairValorDaLinha(19, 33),
            .Convenio = linha.ExtrairValorDaLinha(34, 53),
            .CodigoAgencia = linha.ExtrairValorDaLinha(54, 58).BoletoBrToInt(),
            .DvCodigoAgencia = linha.ExtrairValorDaLinha(59, 59),
            .ContaCorrente = linha.ExtrairValorDaLinha(60, 71),
            .DvContaCorrente = linha.ExtrairValorDaLinha(72, 72),
            .DvAgenciaConta = linha.ExtrairValorDaLinha(73, 73),
            .NomeDoBeneficiario = linha.ExtrairValorDaLinha(74, 103),
            .Mensagem1 = linha.ExtrairValorDaLinha(104, 143),
            .Mensagem2 = linha.ExtrairValorDaLinha(144, 183),
            .NumeroRemessaRetorno = linha.ExtrairValorDaLinha(184, 191),
            .DataGeracaoGravacao = Convert.ToDateTime(linha.ExtrairValorDaLinha(192, 199).ToDateTimeFromDdMmAaaa()),
            .DataDeCredito = Convert.ToDateTime(linha.ExtrairValorDaLinha(200, 207).ToDateTimeFromDdMmAaaa())
            }

            Return headerLoteRetorno
        End Function

        ''' <summary>
        ''' Parses segment T of a return detail. Money fields are 15 digits with two implied
        ''' decimals and are divided by 100, so 000000000012345 in columns 82-96 gives a ValorTitulo
        ''' of 123.45. Column 15 and columns 74-81 are not read.
        ''' </summary>
        Public Function ObterRegistrosDetalheT(linha As String) As DetalheSegmentoTRetornoCnab240
            Dim segmentoTRetorno As New DetalheSegmentoTRetornoCnab240() With {
            .CodigoBanco = linha.ExtrairValorDaLinha(1, 3).BoletoBrToInt(),
            .LoteServico = linha.ExtrairValorDaLinha(4, 7),
            .CodigoRegistro = linha.ExtrairValorDaLinha(8, 8).BoletoBrToInt(),
            .NumeroRegistro = linha.ExtrairValorDaLinha(9, 13).BoletoBrToInt(),
            .CodigoSegmento = linha.ExtrairValorDaLinha(14, 14),
            .CodigoMovimento = linha.ExtrairValorDaLinha(16, 17).BoletoBrToInt(),
            .Agencia = linha.ExtrairValorDaLinha(18, 22).BoletoBrToInt(),
            .DigitoAgencia = linha.ExtrairValorDaLinha(23, 23),
            .ContaCorrente = linha.ExtrairValorDaLinha(24, 35).BoletoBrToInt(),
            .DigitoContaCorrente = linha.ExtrairValorDaLinha(36, 36),
            .DvAgenciaConta = linha.ExtrairValorDaLinha(37, 37),
            .IdentificacaoTitulo = linha.ExtrairValorDaLinha(38, 57),
            .CodigoCarteira = linha.ExtrairValorDaLinha(58, 58).BoletoBrToInt(),
            .NumeroDocumento = linha.ExtrairValorDaLinha(59, 73),
            .ValorTitulo = linha.ExtrairValorDaLinha(82, 96).BoletoBrToDecimal() / 100,
            .BancoCobradorRecebedor = linha.ExtrairValorDaLinha(97, 99).BoletoBrToInt(),
            .AgenciaCobradoraRecebedora = linha.ExtrairValorDaLinha(100, 104).BoletoBrToInt(),
            .DvAgenciaCobradoraRecebedora = linha.ExtrairValorDaLinha(105, 105),
            .IdentificacaoTituloNaEmpresa = linha.ExtrairValorDaLinha(106, 130),
            .Moeda = linha.ExtrairValorDaLinha(131, 132).BoletoBrToInt(),
            .TipoInscricaoSacado = linha.ExtrairValorDaLinha(133, 133).BoletoBrToInt(),
            .NumeroInscricaoSacado = linha.ExtrairValorDaLinha(134, 148).BoletoBrToLong(),
            .NomeSacado = linha.ExtrairValorDaLinha(149, 188),
            .NumeroContrato = linha.ExtrairValorDaLinha(189, 198).BoletoBrToLong(),
            .ValorTarifas = linha.ExtrairValorDaLinha(199, 213).BoletoBrToDecimal() / 100,
            .MotivoOcorrencia = linha.ExtrairValorDaLinha(214, 223),
            .UsoFebraban = linha.ExtrairValorDaLinha(224, 240)
}

            Return segmentoTRetorno
        End Function

        ''' <summary>
        ''' Parses segment U, which carries the settlement amounts. Eight 15-digit money fields run
        ''' back to back from column 18 to 137, each divided by 100 as in segment T. Three dates and
        ''' the payer-occurrence fields follow; columns 234-240 are not read.
        ''' </summary>
        Public Function ObterRegistrosDetalheU(linha As String) As DetalheSegmentoURetornoCnab240
            Dim segmentoUretorno As New DetalheSegmentoURetornoCnab240() With {
            .CodigoBanco = linha.ExtrairValorDaLinha(1, 3).BoletoBrToInt(),
            .LoteServico = linha.ExtrairValorDaLinha(4, 7),
            .CodigoRegistro = linha.ExtrairValorDaLinha(8, 8).BoletoBrToInt(),
            .NumeroRegistro = linha.ExtrairValorDaLinha(9, 13).BoletoBrToInt(),
            .CodigoSegmento = linha.ExtrairValorDaLinha(14, 14),
            .CodigoMovimento = linha.ExtrairValorDaLinha(16, 17).BoletoBrToInt(),
            .JurosMultaEncargos = linha.ExtrairValorDaLinha(18, 32).BoletoBrToDecimal() / 100,
            .ValorDescontoConcedido = linha.ExtrairValorDaLinha(33, 47).BoletoBrToDecimal() / 100,
            .ValorAbatimentoConcedido = linha.ExtrairValorDaLinha(48, 62).BoletoBrToDecimal() / 100,
            .ValorIofRecolhido = linha.ExtrairValorDaLinha(63, 77).BoletoBrToDecimal() / 100,
            .ValorPagoPeloSacado = linha.ExtrairValorDaLinha(78, 92).BoletoBrToDecimal() / 100,
            .ValorLiquidoASerCreditado = linha.ExtrairValorDaLinha(93, 107).BoletoBrToDecimal() / 100,
            .ValorOutrasDespesas = linha.ExtrairValorDaLinha(108, 122).BoletoBrToDecimal() / 100,
            .ValorOutrosCreditos = linha.ExtrairValorDaLinha(123, 137).BoletoBrToDecimal() / 100,
            .DataOcorrencia = Convert.ToDateTime(linha.ExtrairValorDaLinha(138, 145).ToDateTimeFromDdMmAa()),
            .DataCredito = Convert.ToDateTime(linha.ExtrairValorDaLinha(146, 153).ToDateTimeFromDdMmAa()),
            .CodigoOcorrenciaPagador = linha.ExtrairValorDaLinha(154, 157),
            .DataOcorrenciaPagador = Convert.ToDateTime(linha.ExtrairValorDaLinha(158, 165).ToDateTimeFromDdMmAa()),
            .ValorOcorrenciaPagador = linha.ExtrairValorDaLinha(166, 180).BoletoBrToDecimal() / 100,
            .ComplementoOcorrenciaPagador = linha.ExtrairValorDaLinha(181, 210),
            .CodigoBancoCompensacao = linha.ExtrairValorDaLinha(211, 213).BoletoBrToInt(),
            .NossoNumeroBancoCompensacao = linha.ExtrairValorDaLinha(214, 233)
            }

            Return segmentoUretorno
        End Function

        ''' <summary>
        ''' Reads only the identification columns and the lot record count in columns 18-23. The
        ''' totals GerarRegistroTrailler240 zero-fills from column 24 to 115 are not parsed.
        ''' </summary>
        Public Function ObterTrailerLote(linha As String) As TrailerLoteRetornoCnab240
            Dim trailerLoteRetorno As New TrailerLoteRetornoCnab240() With {
            .CodigoBanco = linha.ExtrairValorDaLinha(1, 3).BoletoBrToInt(),
            .LoteServico = linha.ExtrairValorDaLinha(4, 7),
            .CodigoRegistro = linha.ExtrairValorDaLinha(8, 8).BoletoBrToInt(),
            .QtdRegistrosLote = linha.ExtrairValorDaLinha(18, 23).BoletoBrToInt()
            }
            Return trailerLoteRetorno
        End Function

        ''' <summary>
        ''' Reads the file trailer counts: lots in 18-23, records in 24-29 and accounts in 30-35.
        ''' GerarRegistroTrailler240 writes 000001 and its record count into the first two of these.
        ''' </summary>
        Public Function ObterTrailer(linha As String) As TrailerRetornoCnab240
            Dim trailer As New TrailerRetornoCnab240() With {
            .CodigoBanco = linha.ExtrairValorDaLinha(1, 3).BoletoBrToInt(),
            .LoteServico = linha.ExtrairValorDaLinha(4, 7),
            .CodigoRegistro = linha.ExtrairValorDaLinha(8, 8).BoletoBrToInt(),
            .QtdLotesArquivo = linha.ExtrairValorDaLinha(18, 23).BoletoBrToInt(),
            .QtdRegistrosArquivo = linha.ExtrairValorDaLinha(24, 29).BoletoBrToInt(),
            .QtdContasConc = linha.ExtrairValorDaLinha(30, 35).BoletoBrToInt()
            }

            Return trailer
        End Function

        ''' <summary>
        ''' Created with the instance and replaceable through Modulo. The check-digit routines in
        ''' this class compute their digits inline rather than through this object.
        ''' </summary>
        Private m_Modulo As New CalcDigito
        Public Property Modulo() As CalcDigito

            Get
                Return m_Modulo
            End Get
            Set(ByVal value As CalcDigito)
                m_Modulo = value
            End Set
        End Property


        ''' <summary>
        ''' The boleto every method here reads and that ValidaBoleto, the Formata* methods and the
        ''' detail generators write back into. The setter is private, so only the constructor
        ''' assigns it.
        ''' </summary>
        Private m_Parent As BoletoSolar
        Public Property ParentBoleto() As BoletoSolar

            Get
                Return m_Parent
            End Get
            Private Set(ByVal value As BoletoSolar)
                m_Parent = value
            End Set
        End Property

        ''' <summary>
        ''' Binds this instance to one BoletoSolar for its lifetime. A Nothing parent is stored as
        ''' is, and the first member access through ParentBoleto then raises a
        ''' NullReferenceException.
        ''' </summary>
        Public Sub New(ByVal parent As BoletoSolar)

            ParentBoleto = parent

        End Sub

        ''' <summary>
        ''' Validates and formats the parent boleto, checks that its typed line has 47 digits,
        ''' merges the standard messages, then appends one row of boleto data to the grid the Gerar*
        ''' methods read. When the length check fails, the user sees a message box, no row is added,
        ''' and that boleto is absent from any remittance generated afterwards.
        ''' </summary>
        Public Sub AdicionaBoleto()
            ' Must come first: it completes the nosso número and builds CodigoBarraBoleto and
            ' LinhaDigitada, which are checked below and stored in the row.
            ValidaBoleto()

            ' The typed line is reduced to bare digits before it is counted. After
            ' PreparaStringNFe and PegaNUmerodeumaString, dots, dashes, spaces and slashes are
            ' removed. The line FormataLinhaDigitavel builds then has 10 + 11 + 11 + 1 + 14 = 47
            ' digits.
            Dim linha As String = ParentBoleto.LinhaDigitada
            linha = Extencao.PreparaStringNFe(linha, True)
            linha = PegaNUmerodeumaString(linha)
            linha = linha.Replace(".", "").Replace("-", "").Replace(" ", "").Replace("  ", "").Replace("/", "")
            If linha.Length <> 47 Then
                MsgBox("Sua linha digitada tem a quantidade de caracteres diferente de 47" & vbNewLine & "Isto indica que algum dado no cadastro de sua conta bancária no sistema está com espaços no inicio ou fim e isto interfere no resultado de sua linha digitada.", MsgBoxStyle.Critical, "Ajuste os dados bancários no sistema para prosseguir.")

                Exit Sub
            End If

            With Me.oFormBoleto
                ' AdicionarMensagensPadroes fills a scratch list, and only items not already in
                ' ParentBoleto.Mensagem are appended. Calling AdicionaBoleto again for the same
                ' parent therefore does not duplicate the standard messages.
                Dim complemento_msg As New List(Of String)
                ParentBoleto.AdicionarMensagensPadroes(complemento_msg)
                For Each item In complemento_msg
                    If Not ParentBoleto.Mensagem.Contains(item) Then
                        ParentBoleto.Mensagem.Add(item)
                    End If
                Next
                With .GridBoleto

                    ' Rows.Add fills cells by position, so this argument order must match the
                    ' grid's column order exactly. The Gerar* methods read the same values back by
                    ' column names such as Carteira_Titulo and NossoNum_Titulo. NossoNumero,
                    ' Mensagem and CodigoCedente are each passed twice, filling two columns each.
                    .Rows.Add(ParentBoleto.logo, ParentBoleto.CodigoMora, ParentBoleto.Numero_Banco, ParentBoleto.Digito_Banco, ParentBoleto.Nome_Cedente, _
                              ParentBoleto.CodigoCedente, ParentBoleto.CodigoTransmissao, ParentBoleto.Agencia_Cedente, ParentBoleto.AgenciaDigito_Cedente, _
                              ParentBoleto.Conta_Cedente, ParentBoleto.ContaDigito_Cedente, ParentBoleto.Modalidade, ParentBoleto.Convenio_Cedente, _
                              ParentBoleto.ResponEmissao, Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Cedente), ParentBoleto.TipoInscricao_Cedente, _
                              ParentBoleto.Logradouro_Cedente, ParentBoleto.Logradouro_Sacado, ParentBoleto.NumeroRes,
                              ParentBoleto.Complemento_Cedente, ParentBoleto.Bairro_Cedente, _
                              ParentBoleto.Cidade_Cedente, ParentBoleto.UF_Cedente, ParentBoleto.CEP_Cedente, ParentBoleto.Telefone_Cedente, _
                               ParentBoleto.Mensagem, ParentBoleto.NossoNumero, ParentBoleto.CodigoCedente, ParentBoleto.CodigoBarraBoleto, _
                              ParentBoleto.LinhaDigitada, ParentBoleto.TipoDocumento, _
                              ParentBoleto.Vencimento, ParentBoleto.DataDocumento, ParentBoleto.NumeroDocumento, ParentBoleto.TotalParcelas, _
                              ParentBoleto.Parcela, ParentBoleto.EspecieMod, ParentBoleto.EspecieDoc, ParentBoleto.Aceite, ParentBoleto.DataProcessamento, _
                              ParentBoleto.NossoNumero, ParentBoleto.Carteira, ParentBoleto.ValorDocumento, ParentBoleto.LocalPagamento, ParentBoleto.ValorMoraJuros, _
                              ParentBoleto.ValorDesconto, ParentBoleto.ValorAbatimento, ParentBoleto.DataMoraJuros, ParentBoleto.DataDesconto, _
                              ParentBoleto.DataProtesto, ParentBoleto.DataAbatimento, ParentBoleto.PercentualMulta, ParentBoleto.Mensagem, _
                              CInt(ParentBoleto.OcorrenciaOriginal), ParentBoleto.Instrucao1, ParentBoleto.Instrucao2, ParentBoleto.TextoLivre, ParentBoleto.Nome_Sacado, _
                              ParentBoleto.CEP_Sacado, Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Sacado), ParentBoleto.Numero_Sacado, ParentBoleto.Complemento_Sacado, _
                              ParentBoleto.Bairro_Sacado, ParentBoleto.Cidade_Sacado, ParentBoleto.UF_Sacado, ParentBoleto.Email_Sacado, ParentBoleto.Fone_Sacado, _
                              ParentBoleto.CaracTitulo, ParentBoleto.Pessoa_Sacado, oDVnn, ParentBoleto.numeroSequencia, ParentBoleto.origem, ParentBoleto.postoCop)

                End With

                ' After both assignments, the shared BoletoSolar.oDataGrid refers to this form's
                ' grid, so code reading that shared field sees the rows added here. The grid
                ' created in the first assignment is replaced at once.
                BoletoSolar.oDataGrid = New DataGridView
                BoletoSolar.oDataGrid = oFormBoleto.GridBoleto

            End With
        End Sub 'AdicionaBoleto

        ''' <summary>
        ''' Returns the due-date factor: the number of days from a base date to the due date, with
        ''' the base moved forward whenever the count would pass 9999. Being Shared, it depends only
        ''' on its argument and the current date.
        ''' </summary>
        Public Shared Function FatorVencimento(ByVal DataVencimento As Date) As Long
            Const cBaseAntiga As Date = #10/7/1997#                         'Data base utilizada pelo Banco do Brasil até 21/02/2025
            Dim cBase As Date = cBaseAntiga
            ' Today's date without a time part, so the range check below counts whole days from
            ' today to the due date.
            Dim cDataAtual As Date = New Date(Now.Year, Now.Month, Now.Day)
            Dim intFatorAtual As Long = DateDiff(DateInterval.Day, cDataAtual, DataVencimento)

            'Pela resolução do BC (Banco Central), nao deve ser incluidos boletos
            'vencendo em mais de '5 anos', após o fator máximo atingido '9999', 
            'que ocorrerá em 20/02/2025, para qualquer data além de 09/12/2000.
            'COMUNICADO FEBRABAN 082/2012 de 14/06/2012
            If intFatorAtual > 5500 OrElse intFatorAtual < -3000 Then
                ' Rejects due dates more than 5500 days after or more than 3000 days before today.
                ' Both limits are measured from today, not from the factor base.
                Throw New Exception("Data do vencimento fora do range de utilização proposto pela CENEGESC. Comunicado FEBRABAN de n° 082/2012 de 14/06/2012")
            End If

            ' Each pass moves the base so the new count is the old one minus 9000, because diff -
            ' 9999 - 1 + 1000 equals diff - 9000. A due date 10000 days after the base gives
            ' factor 1000, and one 9999 days after never enters the loop.
            While DataVencimento > cBase.AddDays(9999)
                cBase = DataVencimento.AddDays(-(DateDiff(DateInterval.Day, cBase, DataVencimento) - 9999 - 1 + 1000))
            End While

            ' Example: a due date 6535 days after the base returns 6535, which FormataCodigoBarra
            ' places right after the currency digit.
            Return DateDiff(DateInterval.Day, cBase, DataVencimento)

        End Function 'FatorVencimento

        ''' <summary>
        ''' Splits a field after its fifth character for display, e.g. 123456789 becomes 12345.6789.
        ''' Input shorter than five characters makes Substring throw.
        ''' </summary>
        Private Function FormataCampoLD(ByVal campo As String) As String
            Return String.Format("{0}.{1}", campo.Substring(0, 5), campo.Substring(5))
        End Function

        ''' <summary>
        ''' Builds the barcode from the parent in this order: the bank code as three digits, a fixed
        ''' 9, the due-date factor, the ten-digit amount, then a free field followed by its own
        ''' check digit. The general check digit is then inserted at the fifth position. NossoNumero
        ''' must still be unformatted here, which is why ValidaBoleto calls this before
        ''' FormataNossoNumero.
        ''' </summary>
        Public Sub FormataCodigoBarra()

            ' ToString("f") gives two decimals with the current culture's separator, so both comma
            ' and dot are removed. For example, 65 becomes 65.00 or 65,00, then 6500, which
            ' FormatCode brings to the ten-digit field as in 0000006500.
            Dim v_Valor As String = ParentBoleto.ValorDocumento.ToString("f")  ' Formata duas casas decimais
            v_Valor = v_Valor.Replace(",", "")
            v_Valor = v_Valor.Replace(".", "")
            v_Valor = BoletoSolar.FormatCode(v_Valor, 10)
            ' The free field joins carteira, a fixed 1, the nine-character nosso número
            ' ValidaBoleto leaves, agência, posto, conta and a fixed 10. digSicredi in non-barcode
            ' mode then supplies its check digit, where a result of 10 or 11 becomes 0.
            Dim campoLivre As String = ParentBoleto.Carteira & "1" & ParentBoleto.NossoNumero & ParentBoleto.Agencia_Cedente & ParentBoleto.postoCop & ParentBoleto.Conta_Cedente & "10"
            Dim DV_campoLivre As String = digSicredi(campoLivre, False).ToString()

            ' With a 25-character free field including its digit, this string has 3 + 1 + 4 + 10 +
            ' 25 = 43 characters. That is the barcode without its general check digit, which is
            ' computed over exactly these characters.
            ParentBoleto.CodigoBarraBoleto = String.Format("{0}{1}{2}{3}{4}{5}", BoletoSolar.FormatCode(ParentBoleto.Numero_Banco.ToString(), 3), "9", FatorVencimento(ParentBoleto.Vencimento), v_Valor, campoLivre, digSicredi(campoLivre, False).ToString())
            '---------
            Dim DV = digSicredi(ParentBoleto.CodigoBarraBoleto, True)
            ' This keeps the general digit within 1 to 9, the same range digSicredi's barcode mode
            ' produces.
            If DV = 0 OrElse DV > 9 Then
                DV = 1
            End If

            ' Inserts the digit after the first four characters: Left 4 keeps the bank code and
            ' the 9, and Right 39 takes everything after them in a 43-character string, giving 4 +
            ' 1 + 39 = 44. With any other length, Right 39 no longer starts at the fifth
            ' character.
            ParentBoleto.CodigoBarraBoleto = Microsoft.VisualBasic.Left(ParentBoleto.CodigoBarraBoleto, 4) & DV & Microsoft.VisualBasic.Right(ParentBoleto.CodigoBarraBoleto, 39)
        End Sub


        ''' <summary>
        ''' Modulo 10 check digit for the typed-line blocks. Digits are weighted 2, 1, 2, 1 from the
        ''' right, and two-digit products are replaced by the sum of their digits. The result is 10
        ''' minus the total mod 10, or 0 when the total is a multiple of 10. For 7489: 9x2=18 gives
        ''' 9, then 8, 8 and 7 make 32, so the digit is 8.
        ''' </summary>
        Public Function Mod10Sicredi(ByVal seq As String) As Integer
            Dim Total_Calculado As Integer = 0
            Dim Total_Pos As Integer
            Dim Constante As Integer
            Dim Total_Res As Integer
            Dim Res_Div As Integer

            ' Input IsNumeric rejects skips the calculation, and the function ends without
            ' assigning a result, so it returns the Integer default 0.
            If Not IsNumeric(seq) Then
                seq = ""
            Else
                Constante = 2
                Total_Calculado = 0

                For Total_Pos = Len(seq) To 1 Step -1
                    Total_Res = Val(Mid(seq, Total_Pos, 1)) * Constante
                    'Verifica se o Total Resultante é maior que 9 e soma os  
                    'quocientes das dezenas

                    If Total_Res > 9 Then
                        ' The product is at most 18, so adding its first and last characters gives
                        ' the digit sum, e.g. 14 gives 1 + 4 = 5.
                        Total_Res = Val(Microsoft.VisualBasic.Left(Total_Res, 1)) + Val(Extencao.Right(Total_Res, 1))
                    End If
                    Total_Calculado = Total_Calculado + Total_Res
                    ' The weight alternates after every digit, so the rightmost digit always gets
                    ' 2.
                    Constante = IIf(Constante = 2, 1, 2)
                Next

                ' A total of 30 gives remainder 0 and digit 0; a total of 32 gives 10 - 2 = 8. The
                ' value passes through the String variable seq before it is returned as an
                ' Integer.
                Res_Div = Total_Calculado Mod 10
                If Res_Div <> 0 Then
                    seq = 10 - Res_Div
                Else
                    seq = Res_Div
                End If

                Mod10Sicredi = seq

                Return Mod10Sicredi
            End If
        End Function

        ''' <summary>
        ''' Returns how far soma is below the next multiple of 10 by counting up in steps of ten.
        ''' For example, 23 gives 30 - 23 = 7, 30 gives 0, and 0 gives 0 because the loop never
        ''' runs.
        ''' </summary>
        Protected Shared Function Multiplo10(ByVal soma As Integer) As Integer
            Dim resto As Integer = 0
            While resto < soma
                resto = resto + 10
            End While

            resto = resto - soma

            Return resto
        End Function

        ''' <summary>
        ''' Adds the first digit of the number's text to the rest of that text, so 14 gives 1 + 4 =
        ''' 5. At least two digits are required, since a one-digit value leaves an empty unit part
        ''' that Convert.ToInt32 cannot parse.
        ''' </summary>
        Public Function SomaDezena(ByVal dezena As Integer) As Integer
            Dim sDezena As String = dezena.ToString()
            Dim iDez As Integer = Convert.ToInt32(sDezena.Substring(0, 1))
            Dim iUni As Integer = Convert.ToInt32(sDezena.Substring(1))

            Return iDez + iUni
        End Function

        ''' <summary>
        ''' Modulo 11 check digit for both the free field and the whole barcode. Digits are weighted
        ''' 2 to 9 from the right, restarting at 2 after 9, and the digit is 11 minus the sum mod
        ''' 11. For 123: 3x2 + 2x3 + 1x4 = 16, 16 mod 11 = 5, digit 6. Non-digit characters count as
        ''' 0 through Val.
        ''' </summary>
        Public Function digSicredi(ByVal seq As String, Optional ByVal blnCodigoBarras As Boolean = False) As Integer
            Dim Resultado As Long
            Dim Peso As Integer = 2
            Dim numero As Long
            'Mult. seq. com numero
            For i = Len(seq) To 1 Step -1
                Resultado = Resultado + Val(Mid(seq, i, 1)) * Peso
                'incremeta o peso.
                Peso = IIf(Peso >= 9, 2, Peso + 1)
            Next
            'Calcula o digito de mod11
            numero = 11 - (Resultado - (Resultado \ 11) * 11)
            '-----------
            ' EXCECO
            ' Os digitos de mod11 sao  especiais. 0 = 1
            ' somente se for para codigo de barras
            ' e 10 = 1 senão não for.
            If numero > 9 Then numero = 0
            ' Remainders 0 and 1 give 11 and 10, which the previous statement turns into 0. Only
            ' when blnCodigoBarras is True does that 0 become 1, so the free-field digit may be 0
            ' but the barcode digit never is.
            If blnCodigoBarras = True And numero = 0 Then numero = 1

            digSicredi = numero
        End Function

        ''' <summary>
        ''' Rewrites NossoNumero for display as two characters, a slash, six characters, a dash and
        ''' the rest, so 240000015 becomes 24/000001-5. It needs at least eight characters. It must
        ''' run after the barcode is built, or the separators would be copied into the free field.
        ''' </summary>
        Public Sub FormataNossoNumero()
            Dim v_nn As String
            v_nn = ParentBoleto.NossoNumero
            ParentBoleto.NossoNumero = String.Format("{0}/{1}-{2}", v_nn.Substring(0, 2), v_nn.Substring(2, 6), v_nn.Substring(8))

        End Sub

        ''' <summary>
        ''' Builds the typed line from CodigoBarraBoleto, which must already hold 44 characters. The
        ''' free field is split into blocks of 9, 10 and 10 characters, each followed by its
        ''' Mod10Sicredi digit. The general check digit and the factor plus amount come after them.
        ''' </summary>
        Public Sub FormataLinhaDigitavel()
            '7489.49251 69008.26008 45030.746019 4 65350000006500
            Dim p1 = "7489" & ParentBoleto.CodigoBarraBoleto.Substring(19, 5)
            ' The first block uses the fixed prefix 7489 instead of the barcode's first four
            ' characters, followed by barcode characters at zero-based 19-23. Its digit is
            ' computed over all nine characters.
            Dim D1 As Integer = Mod10Sicredi(p1)
            p1 = FormataCampoLD(p1) & D1.ToString()

            ' Zero-based 24-33 and then 34-43 form the second and third blocks, so the whole free
            ' field appears across the three blocks.
            Dim p2 = ParentBoleto.CodigoBarraBoleto.Substring(24, 10)
            Dim D2 = Mod10Sicredi(p2)
            p2 = FormataCampoLD(p2) & D2.ToString()

            Dim p3 = ParentBoleto.CodigoBarraBoleto.Substring(34, 10)
            Dim D3 = Mod10Sicredi(p3)
            p3 = FormataCampoLD(p3) & D3.ToString()

            ' The general check digit FormataCodigoBarra inserted at zero-based index 4.
            Dim p4 = ParentBoleto.CodigoBarraBoleto.Substring(4, 1)

            ' Fourteen characters: the four-digit factor followed by the ten-digit amount, e.g.
            ' 6535 and 0000006500 give 65350000006500.
            Dim p5 = ParentBoleto.CodigoBarraBoleto.Substring(5, 14)

            ' The spaces and the dots from FormataCampoLD are the only separators, and
            ' AdicionaBoleto strips them again before checking for 47 digits.
            ParentBoleto.LinhaDigitada = p1 & " " & p2 & " " & p3 & " " & p4 & " " & p5
        End Sub

        ''' <summary>
        ''' Prepares the parent before formatting: pads agência and conta, sets the payment place,
        ''' builds or completes the nosso número with its check digit, and defaults missing dates.
        ''' It then runs the barcode, typed-line and nosso-número formatting in an order where each
        ''' step reads what the previous one left.
        ''' </summary>
        Public Sub ValidaBoleto()


            ' Values shorter than four or five characters are widened with FormatCode, so the free
            ' field and DigNossoNumeroSicredi see fixed-width agência and conta. Longer values are
            ' kept as they are.
            If ParentBoleto.Agencia_Cedente.Length < 4 Then
                ParentBoleto.Agencia_Cedente = BoletoSolar.FormatCode(ParentBoleto.Agencia_Cedente, 4)
            End If
            If ParentBoleto.Conta_Cedente.Length < 5 Then
                ParentBoleto.Conta_Cedente = BoletoSolar.FormatCode(ParentBoleto.Conta_Cedente, 5)
            End If
            ' Only the exact prefix text gets the bank name appended. Any other value, including
            ' one already completed by an earlier call, is replaced by the fixed cooperative
            ' wording.
            If ParentBoleto.LocalPagamento = "Até o vencimento, preferencialmente no " Then
                ParentBoleto.LocalPagamento &= ParentBoleto.Nome_Banco
            Else
                ParentBoleto.LocalPagamento = "PAGÁVEL PREFERENCIALMENTE NAS COOPERATIVAS DE CRÉDITO"
            End If
            ' A value under six characters is expanded to a two-digit year, the trimmed convênio
            ' and the value zero-filled to five digits. The year comes from DataOcorrencia, or
            ' from the current date when the two agree. For example, year 24, convênio 1 and 15
            ' give 24100015. A convênio longer than one character makes the result longer than
            ' eight, which the next check rejects.
            If ParentBoleto.NossoNumero.Length < 6 Then
                Dim DtDoc As Date = FormatDateTime(ParentBoleto.DataOcorrencia, DateFormat.ShortDate)
                Dim Ano_DataDoc = DtDoc.ToString("yy")
                Dim Ano_Atual = DateTime.Now.ToString("yy")
                If Ano_DataDoc <> Ano_Atual Then
                    ParentBoleto.NossoNumero = DtDoc.ToString("yy") & ParentBoleto.Convenio_Cedente.Trim & ZeroFill_BOL(ParentBoleto.NossoNumero, 5)
                Else
                    ParentBoleto.NossoNumero = DateTime.Now.ToString("yy") & ParentBoleto.Convenio_Cedente.Trim & ZeroFill_BOL(ParentBoleto.NossoNumero, 5)
                End If
            End If

            ' After expansion, the value must be non-zero and at most eight characters long, or
            ' the exception below is raised. Non-numeric text already fails inside CInt.
            If CInt(ParentBoleto.NossoNumero) = 0 OrElse ParentBoleto.NossoNumero.Length > 8 Then
                Throw New NotImplementedException("Nosso número inválido")
            End If

            ' A six-digit value gets the current two-digit year in front before its digit is
            ' computed, and an eight-digit value gets only the digit. Either way, NossoNumero ends
            ' with the nine characters FormataCodigoBarra and FormataNossoNumero work with. A
            ' seven-character value passes through without a digit.
            If ParentBoleto.NossoNumero.Length = 6 Then
                ParentBoleto.NossoNumero = DateTime.Now.ToString("yy") & ParentBoleto.NossoNumero
                ' DigNossoNumeroSicredi reads NossoNumero from the parent, so the year must be
                ' prefixed before this call and the digit appended only after it.
                ParentBoleto.DigitoNossoNumero = DigNossoNumeroSicredi()
                ParentBoleto.NossoNumero &= ParentBoleto.DigitoNossoNumero
            ElseIf ParentBoleto.NossoNumero.Length = 8 Then

                ParentBoleto.DigitoNossoNumero = DigNossoNumeroSicredi()
                ParentBoleto.NossoNumero &= ParentBoleto.DigitoNossoNumero
            End If


            ' A Date compared with Nothing tests for its default value, so only unset dates are
            ' replaced with the current time.
            If ParentBoleto.DataProcessamento = Nothing Then
                ParentBoleto.DataProcessamento = DateTime.Now
            End If
            If ParentBoleto.DataDocumento = Nothing Then
                ParentBoleto.DataDocumento = DateTime.Now
            End If
            ' The barcode uses the nine-digit nosso número, the typed line is cut from the
            ' barcode, and the slash-and-dash display format is applied last.
            FormataCodigoBarra()
            FormataLinhaDigitavel()
            FormataNossoNumero()
        End Sub


        ''' <summary>
        ''' Computes the nosso número check digit over agência, posto, cedente code and nosso
        ''' número, concatenated in that order. It uses the same 2-to-9 weighting from the right and
        ''' the 11-minus-remainder rule as digSicredi, with 10 and 11 mapped to 0 and no barcode
        ''' exception. For a base of 12: 2x2 + 1x3 = 7, and 11 - 7 gives digit 4.
        ''' </summary>
        Public Function DigNossoNumeroSicredi() As String

            Dim Base As String

            Dim Mult As Integer
            Dim Total As Long
            Dim Num As Long

            Dim Peso As Integer

            Dim Agencia As String
            Dim Posto As String
            Dim Cedente As String
            Dim NossoNumero As String

            Agencia = ParentBoleto.Agencia_Cedente
            Posto = ParentBoleto.postoCop
            Cedente = ParentBoleto.CodigoCedente
            NossoNumero = ParentBoleto.NossoNumero
            Base = Agencia & Posto & Cedente & NossoNumero

            ' Any runtime error from here on jumps to the label below, which returns whatever the
            ' function variable holds at that moment.
            On Error GoTo DigNossoNumeroSicredi_Error

            Peso = 2
            Total = 0
            For Mult = Len(Base) To 1 Step -1
                Total = Total + (Val(Mid(Base, Mult, 1)) * Peso)

                Peso = IIf(Peso >= 9, 2, Peso + 1)
            Next
            Num = 11 - (Total - (Total \ 11) * 11)
            If Num > 9 Then Num = 0
            DigNossoNumeroSicredi = Num

' The normal path also falls through this label, so both paths leave through the same Return, with
' the Long digit turned into text, e.g. 4 becomes "4".
DigNossoNumeroSicredi_Error:
            Return DigNossoNumeroSicredi.ToString()
        End Function

        ''' <summary>
        ''' Builds the 400-column remittance header from the first grid row, so AdicionaBoleto must
        ''' have added at least one row. Both branches total 400 columns: 26 of fixed text, then 4,
        ''' 1, 8, 1, 6, 30, 3, 15, 6 and 7 for the account, name, bank, date and number fields, then
        ''' 287 of filler and 6 for the sequence.
        ''' </summary>
        Public Function GerarRegistroHeader400(ByVal numeroRemessa As Integer) As String

            Dim header400 = New Text.StringBuilder

            Dim Header As DataGridView = oFormBoleto.GridBoleto

            ' A convênio longer than six characters selects the extended layout. It writes zeros
            ' in the six-character convênio slot and places a seven-character convênio inside the
            ' filler instead.
            Dim usarTamanhoEstendido As Boolean = Header.Rows(0).Cells("Convenio_Cedente").Value.ToString().Length > 6

            Dim v_agencia As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(Header.Rows(0).Cells("Agencia_Cedente").Value.ToString()), 4)
            Dim v_conta As String = Extencao.OnlyNumbers(Header.Rows(0).Cells("Conta_Cedente").Value.ToString)
            ' Only digits are kept, and the account is rewritten as eight zero-padded digits, so
            ' 12345-6 becomes 123456 and then 00123456.
            v_conta = String.Format("{0:00000000}", Extencao.BoletoBrToInt(v_conta.Trim))

            Extencao.FillLeft(v_conta.Trim, 8, " "c)

            '' ''Registro tipo "Header de remessa"
            header400.Append("0"c) '1
            header400.Append("1"c) '2
            header400.Append("REMESSA") '3-9
            header400.Append("01") '10-11
            header400.Append(Extencao.FillLeft("COBRANCA", 15, " "c))
            header400.Append(v_agencia)
            header400.Append(Extencao.FillLeft(Header.Rows(0).Cells("AgenciaDigito_Cedente").Value.ToString(), 1, " "c))
            header400.Append(v_conta)
            header400.Append(Extencao.FillLeft(Header.Rows(0).Cells("ContaDigito_Cedente").Value.ToString(), 1, " "c))
            If usarTamanhoEstendido Then
                header400.Append("000000")
            Else

                header400.Append(Extencao.FillRight(Header.Rows(0).Cells("Convenio_Cedente").Value.ToString(), 6, "0"c))

            End If
            header400.Append(Extencao.FillLeft(RemoveCe(Header.Rows(0).Cells("Nome_Cedente").Value).ToString(), 30, " "c))
            header400.AppendFormat("{0:000}", Header.Rows(0).Cells("Numero_Banco").Value)
            header400.Append(Extencao.FillLeft("BANCO SICREDI", 15, " "c))
            ' The header date is the moment of generation with a two-digit year, not a date stored
            ' on the boleto.
            header400.AppendFormat("{0:ddMMyy}", DateTime.Now)
            header400.AppendFormat("{0:0000000}", numeroRemessa)
            ' The extended branch spends the 287 filler characters as 22 blanks, 7 convênio
            ' characters and 258 blanks, so both branches reach column 394 before the sequence.
            If usarTamanhoEstendido Then
                header400.Append(Extencao.FillRight("", 22, " "c))
                header400.Append(Extencao.FillRight(Header.Rows(0).Cells("Convenio_Cedente").Value.ToString(), 7, "0"c))
                header400.Append(Extencao.FillRight("", 258, " "c))

            Else
                header400.Append(Extencao.FillRight("", 287, " "c))
            End If
            ' The header is always record 1; GerarRegistroTransacao400 starts its numbering at 2.
            header400.AppendFormat("{0:000000}", 1)


            Header = Nothing

            Return header400.ToString()

        End Function
        ''' <summary>
        ''' Writes one 400-column detail record per grid row, joined by line breaks. Grid values are
        ''' translated into codes for occurrence, acceptance, document species, carteira and protest
        ''' instructions. The upper bound Rows.Count - 2 leaves the grid's final row out. The IOF
        ''' amount is taken from ParentBoleto, not from the row, so every record carries the same
        ''' IOF value.
        ''' </summary>
        Public Function GerarRegistroTransacao400() As String

            Dim transacao400 As New Text.StringBuilder

            Dim contadorDeSequencia As Int32 = 0

            Dim oDataGrid As DataGridView = oFormBoleto.GridBoleto

            For i As Integer = 0 To oDataGrid.Rows.Count() - 2

                ' The break goes before every record except the first, so the result has no
                ' trailing line break.
                If i > 0 Then transacao400.Append(Environment.NewLine)

                Dim nossoNumeroDebug As String = ""
                Dim dvNossoNumero As String = ""

                Dim v_ResponEmissao_Cedente As String = oDataGrid.Rows(i).Cells("ResponEmissao_Cedente").Value

                ' Not binds tighter than AndAlso and OrElse, so this reads: carteira 11, 31 or 51,
                ' or carteira 12, 15 or 17 with a non-zero emission responsibility. Those rows get
                ' twenty zeros and an empty digit. Carteira 17 with responsibility 0, for
                ' instance, sends the stored nosso número and its digit.
                If Not (CDbl(oDataGrid.Rows(i).Cells("Carteira_Titulo").Value.ToString()) <> 11 AndAlso _
                        CDbl(oDataGrid.Rows(i).Cells("Carteira_Titulo").Value.ToString()) <> 31 AndAlso _
                        CDbl(oDataGrid.Rows(i).Cells("Carteira_Titulo").Value.ToString()) <> 51) OrElse _
                        (CDbl(oDataGrid.Rows(i).Cells("Carteira_Titulo").Value.ToString()) = 12 OrElse _
                        CDbl(oDataGrid.Rows(i).Cells("Carteira_Titulo").Value.ToString()) = 15 OrElse _
                        CDbl(oDataGrid.Rows(i).Cells("Carteira_Titulo").Value.ToString()) = 17) AndAlso _
                        CDbl(v_ResponEmissao_Cedente) <> 0 Then

                    nossoNumeroDebug = "00000000000000000000"
                    dvNossoNumero = String.Empty
                Else
                    nossoNumeroDebug = oDataGrid.Rows(i).Cells("NossoNum_Titulo").Value.ToString()
                    dvNossoNumero = oDataGrid.Rows(i).Cells("dv_NossoNUmero").Value.ToString()

                End If

                ' Decided per row from the convênio length, so each record picks its own layout,
                ' while the header decides once from row 0.
                Dim usarTamanhoEstendido As Boolean = oDataGrid.Rows(i).Cells("Convenio_Cedente").Value.ToString().Length > 6

                Dim v_agencia As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(oDataGrid.Rows(i).Cells("Agencia_Cedente").Value.ToString()), 4)
                Dim v_conta As String = Extencao.OnlyNumbers(oDataGrid.Rows(i).Cells("Conta_Cedente").Value.ToString)
                v_conta = String.Format("{0:00000000}", Extencao.BoletoBrToInt(v_conta.Trim))
                Extencao.FillLeft(v_conta.Trim, 8, " "c)

                '---------------------------------------------------------------------------------------------'
                'Variação da Carteira
                Dim v_Variacao As String = ZeroFill_BOL(oDataGrid.Rows(i).Cells("Modalidade_Cedente").Value.ToString, 3)
                '--------------------------------------------------------------------------------------------------------------'
                'Código de ocorrência
                '-----------------------
                ' Código da Ocorrência         Conteúdo
                ' 01 - Remessa
                ' 02 - Pedido de baixa
                ' 04 - Concessão de Abatimento
                ' 05 - Cancelamento de Abatimento 
                ' 06 - Alteração de vencimento
                ' 09 - Pedido de protesto
                ' 18 - Sustar protesto e manter na carteira
                ' 31 - Alteração de outros dados
                ' 40 - Alteração de Modalidade à bocal

                Dim v_ocorrencia As String = oDataGrid.Rows(i).Cells("OcorrenciaOriginal_Titulo").Value.ToString

                ' The grid stores OcorrenciaOriginal as an Integer, and its text is compared
                ' numerically with each Case. For example, 1 becomes 02, 10 and 11 both become 10,
                ' 33 becomes 40, and any value without a Case, such as 0, becomes 01.
                Select Case v_ocorrencia
                    Case 1 : v_ocorrencia = "02"
                    Case 3 : v_ocorrencia = "04"
                    Case 4 : v_ocorrencia = "05"
                    Case 7 : v_ocorrencia = "06"
                    Case 16 : v_ocorrencia = "07"
                    Case 14 : v_ocorrencia = "08"
                    Case 8 : v_ocorrencia = "09"
                    Case 10 : v_ocorrencia = "10"
                    Case 11 : v_ocorrencia = "10"
                    Case 12 : v_ocorrencia = "11"
                    Case 13 : v_ocorrencia = "12"
                    Case 5 : v_ocorrencia = "31"
                    Case 6 : v_ocorrencia = "32"
                    Case 33 : v_ocorrencia = "40"
                    Case Else : v_ocorrencia = "01" '-- Entrada de Títulos

                End Select

                Dim v_Aceite As String = oDataGrid.Rows(i).Cells("Aceite_Titulo").Value.ToString()
                ' Only the exact text Sim gives A in the record; anything else, including an empty
                ' cell, gives N.
                If v_Aceite = "Sim" Then v_Aceite = 0 Else v_Aceite = 1

                Select Case v_Aceite
                    Case 0 : v_Aceite = "A"
                    Case Else : v_Aceite = "N"
                End Select

                ' An unlisted species leaves this empty, and the record later fills it to two
                ' characters with zeros before the acceptance letter.
                Dim v_EspecieNotal As String = String.Empty
                If oDataGrid.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString() = "DM" Then v_EspecieNotal = "01"
                If oDataGrid.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString() = "RC" Then v_EspecieNotal = "05"
                If oDataGrid.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString() = "NP" Then v_EspecieNotal = "02"
                If oDataGrid.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString() = "NS" Then v_EspecieNotal = "03"
                If oDataGrid.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString() = "ND" Then v_EspecieNotal = "13"
                If oDataGrid.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString() = "DS" Then v_EspecieNotal = "12"
                If oDataGrid.Rows(i).Cells("EspecieDoc_Titulo").Value.ToString() = "LC" Then v_EspecieNotal = "08"


                Dim v_Carteira As String = oDataGrid.Rows(i).Cells("Carteira_Titulo").Value.ToString()
                ' Always yields five characters. A code is written only for carteira 11 or 17 with
                ' a descontada, vendor or vinculada title; simples titles and every other carteira
                ' get blanks.
                Select Case oDataGrid.Rows(i).Cells("Carteira_Titulo").Value.ToString()
                    Case 11, 17
                        If ((oDataGrid.Rows(i).Cells("CaracTitulo").Value) = Enumeradores.CaracTitulo.Simples) Then
                            v_Carteira = "     "
                        ElseIf (oDataGrid.Rows(i).Cells("CaracTitulo").Value) = Enumeradores.CaracTitulo.Descontada Then
                            v_Carteira = "04DSC"
                        ElseIf (oDataGrid.Rows(i).Cells("CaracTitulo").Value) = Enumeradores.CaracTitulo.Vendor Then
                            v_Carteira = "08VDR"
                        ElseIf (oDataGrid.Rows(i).Cells("CaracTitulo").Value) = Enumeradores.CaracTitulo.Vinculada Then
                            v_Carteira = "02VIN"
                        Else
                            v_Carteira = "     "
                        End If
                    Case Else : v_Carteira = "     "
                End Select


                ' v_Instrucao1 holds an instruction code plus two characters from Instrucao2.
                ' v_Instrucao2 is written near the end of the record as the day count.
                Dim v_Instrucao1 As String = String.Empty, v_Instrucao2 As String = "  "


                ' Instruções de protesto conforme o número de dias após o vencimento
                If Not Extencao.IsEmpty(oDataGrid.Rows(i).Cells("DataProtesto_Titulo").Value.ToString()) AndAlso oDataGrid.Rows(i).Cells("DataProtesto_Titulo").Value > oDataGrid.Rows(i).Cells("Vencimento_Titulo").Value Then
                    ' Runs only when the protest date is after the due date, and the whole-day gap
                    ' selects the code. A gap of 5 with Instrucao1 05 gives 05 plus Instrucao2
                    ' filled to two characters. A gap of 6 also needs Instrucao1 05 but writes 06.
                    ' When a case's Instrucao1 test fails, v_Instrucao1 stays empty and adds no
                    ' characters to the record.
                    Select Case CInt((DateValue(oDataGrid.Rows(i).Cells("DataProtesto_Titulo").Value.ToString()) - DateValue(oDataGrid.Rows(i).Cells("Vencimento_Titulo").Value)).TotalDays)
                        Case 3
                            If Not String.IsNullOrEmpty(oDataGrid.Rows(i).Cells("Instrucao1_Titulo").Value.ToString()) AndAlso oDataGrid.Rows(i).Cells("Instrucao1_Titulo").Value.ToString() = "03" Then
                                v_Instrucao1 = String.Format("03{0}", Extencao.FillRight(oDataGrid.Rows(i).Cells("Instrucao2_Titulo").Value.ToString(), 2, "0"c))

                            End If
                        Case 4
                            If Not String.IsNullOrEmpty(oDataGrid.Rows(i).Cells("Instrucao1_Titulo").Value.ToString()) AndAlso oDataGrid.Rows(i).Cells("Instrucao1_Titulo").Value.ToString() = "04" Then
                                v_Instrucao1 = String.Format("04{0}", Extencao.FillRight(oDataGrid.Rows(i).Cells("Instrucao2_Titulo").Value.ToString(), 2, "0"c))

                            End If
                        Case 5
                            If Not String.IsNullOrEmpty(oDataGrid.Rows(i).Cells("Instrucao1_Titulo").Value.ToString()) AndAlso oDataGrid.Rows(i).Cells("Instrucao1_Titulo").Value.ToString() = "05" Then
                                v_Instrucao1 = String.Format("05{0}", Extencao.FillRight(oDataGrid.Rows(i).Cells("Instrucao2_Titulo").Value.ToString(), 2, "0"c))

                            End If
                        Case 6
                            If Not String.IsNullOrEmpty(oDataGrid.Rows(i).Cells("Instrucao1_Titulo").Value.ToString()) AndAlso oDataGrid.Rows(i).Cells("Instrucao1_Titulo").Value.ToString() = "05" Then
                                v_Instrucao1 = String.Format("06{0}", Extencao.FillRight(oDataGrid.Rows(i).Cells("Instrucao2_Titulo").Value.ToString(), 2, "0"c))

                            End If
                        ' Gaps outside 3 to 6, such as 10 days, write 06 whenever Instrucao1 is
                        ' non-empty.
                        Case Else
                            If Not String.IsNullOrEmpty(oDataGrid.Rows(i).Cells("Instrucao1_Titulo").Value.ToString()) Then
                                v_Instrucao1 = String.Format("06{0}", Extencao.FillRight(oDataGrid.Rows(i).Cells("Instrucao2_Titulo").Value.ToString(), 2, "0"c))

                            End If

                    End Select

                Else
                    ' Without a later protest date, the row's Instrucao1 cell itself is set to 07,
                    ' which changes the grid for any later reader. The field becomes 07 followed
                    ' by Instrucao2 filled to two characters.
                    oDataGrid.Rows(i).Cells("Instrucao1_Titulo").Value = "07"
                    v_Instrucao1 = String.Format("{0}{1}", Extencao.FillRight(oDataGrid.Rows(i).Cells("Instrucao1_Titulo").Value.ToString(), 2, "0"c), Extencao.FillRight(oDataGrid.Rows(i).Cells("Instrucao2_Titulo").Value.ToString(), 2, "0"c))
                    v_Instrucao2 = "  "

                End If

                ''Data para desconto
                Dim v_dat_desconto As String = "000000"

                ' The discount date is six zeros when there is no discount. With a discount, a
                ' date past the threshold is written as ddMMyy, and an earlier or empty date
                ' becomes 777777.
                If (oDataGrid.Rows(i).Cells("ValorDesconto_Titulo").Value > 0) Then
                    If (oDataGrid.Rows(i).Cells("DataDesconto_Titulo").Value > #01/01/2000#) Then
                        v_dat_desconto = String.Format("{0:ddMMyy}", oDataGrid.Rows(i).Cells("DataDesconto_Titulo").Value)
                    Else
                        v_dat_desconto = "777777"
                    End If
                End If

                Dim v_Pessoa_Sacado As String = oDataGrid.Rows(i).Cells("Pessoa_Sacado").Value.ToString

                ' The first Case catches every value other than Juridica, so individuals and empty
                ' cells both get 01.
                Select Case v_Pessoa_Sacado
                    Case Is <> "Juridica" : v_Pessoa_Sacado = "01"
                    Case "Juridica" : v_Pessoa_Sacado = "02"
                    Case Else : v_Pessoa_Sacado = "00"
                End Select

                Dim v_TipoInscricao_Cedente As String = oDataGrid.Rows(i).Cells("TipoInscricao_Cedente").Value.ToString

                ' The cedente follows the same rule: only the exact text Juridica gives 02.
                Select Case v_TipoInscricao_Cedente
                    Case Is <> "Juridica" : v_TipoInscricao_Cedente = "01"
                    Case "Juridica" : v_TipoInscricao_Cedente = "02"
                End Select

                Dim v_Msg_instrucao As String = String.Empty

                '' ''Registro tipo "Transação de títulos"
                If usarTamanhoEstendido Then
                    ' Extended-convênio rows start with 7 and the others with 1, matching the
                    ' convênio width chosen below.
                    transacao400.Append("7") '1
                Else
                    transacao400.Append("1") '1
                End If

                'Código de inscrição CPF/CNPJ (incl. DV)

                transacao400.Append(v_TipoInscricao_Cedente)                                           '-- 2-3
                transacao400.Append(ZeroFill_BOL(Extencao.OnlyNumbers(oDataGrid.Rows(i).Cells("CNPJCPF_Cedente").Value.ToString()), 14)) '-- 4-17
                transacao400.Append(v_agencia)

                transacao400.Append(Extencao.FillLeft(oDataGrid.Rows(i).Cells("AgenciaDigito_Cedente").Value.ToString(), 1, " "c))
                transacao400.Append(v_conta)
                transacao400.Append(Extencao.FillLeft(oDataGrid.Rows(i).Cells("ContaDigito_Cedente").Value.ToString(), 1, " "c))
                If usarTamanhoEstendido Then
                    transacao400.Append(Extencao.FillRight(oDataGrid.Rows(i).Cells("Convenio_Cedente").Value.ToString(), 7, " "c))
                Else
                    transacao400.Append(Extencao.FillRight(oDataGrid.Rows(i).Cells("Convenio_Cedente").Value.ToString(), 6, " "c))
                End If

                'Número de controle do participante (número do documento)
                transacao400.Append(Extencao.FillLeft(oDataGrid.Rows(i).Cells("NumeroDocumento_Titulo").Value.ToString(), 25, " "c))

                'Nosso número, incluíndo o DV

                If usarTamanhoEstendido Then
                    ' Extended rows carry a 17-character zero-filled nosso número. Other rows use
                    ' 11 characters plus the separate digit, which is empty for the zeroed
                    ' carteiras above.
                    transacao400.Append(ZeroFill_BOL(nossoNumeroDebug, 17))
                Else
                    transacao400.Append(Extencao.FillRight(nossoNumeroDebug, 11, " "c) & dvNossoNumero)

                End If

                'Variação da carteira
                transacao400.AppendFormat("0000{0}{1}", Extencao.FillRight("", 7, " "c), v_Variacao)

                ' When the digit is one character, the extended convênio and nosso número together
                ' take 6 more characters. The 6 fewer zeros here make that up, so later fields
                ' keep their columns.
                If usarTamanhoEstendido Then
                    transacao400.Append(ZeroFill_BOL("", 7)) '-- não obrigatório
                Else
                    transacao400.Append(ZeroFill_BOL("", 13)) '-- não obrigatório
                End If

                transacao400.Append(v_Carteira)

                'Número da Carteira
                transacao400.Append(oDataGrid.Rows(i).Cells("Carteira_Titulo").Value.ToString())

                'Código da ocorrência
                transacao400.Append(v_ocorrencia)

                'Número do documento
                transacao400.Append(Extencao.FillLeft(oDataGrid.Rows(i).Cells("NumeroDocumento_Titulo").Value.ToString(), 10, " "c))

                'Data de vencimento do título
                transacao400.AppendFormat("{0:ddMMyy}", oDataGrid.Rows(i).Cells("Vencimento_Titulo").Value)

                'Valor do título
                transacao400.Append(ToDecimalString(oDataGrid.Rows(i).Cells("ValorDocumento_Titulo").Value, 13, 2))

                'Banco encarregado e agência depositária
                transacao400.Append("0010000 ")

                'Espécie do Título --> Letra de Câmbio: LC, Duplicata Mercantil: DM  ..
                transacao400.Append(Extencao.FillRight(v_EspecieNotal, 2, "0"c) & v_Aceite)

                'Data de emissão do título
                transacao400.AppendFormat("{0:ddMMyy}", oDataGrid.Rows(i).Cells("DataDocumento_Titulo").Value)

                'Instruções
                transacao400.Append(v_Instrucao1)


                'Valor a ser cobrado por dia de atraso JUROS de mora
                transacao400.Append(ToDecimalString(oDataGrid.Rows(i).Cells("ValorMoraJuros_Titulo").Value, 13, 2))

                'Data limite para concessão de desconto
                transacao400.Append(v_dat_desconto)

                'Valor do desconto a ser concedido
                transacao400.Append(ToDecimalString(oDataGrid.Rows(i).Cells("ValorDesconto_Titulo").Value, 13, 2))

                'Valor do IOF
                transacao400.Append(ToDecimalString(ParentBoleto.ValorIOF, 13, 2))

                'Valor do abatimento a ser concedido
                transacao400.Append(ToDecimalString(oDataGrid.Rows(i).Cells("ValorAbatimento_Titulo").Value, 13, 2))

                'Tipo inscrição do sacado
                transacao400.Append(v_Pessoa_Sacado)

                'Número de inscrição do sacado
                transacao400.Append(Extencao.FillRight(Extencao.OnlyNumbers(oDataGrid.Rows(i).Cells("CNPJCPF_Sacado").Value), 14, "0"c))
                'Nome do sacado
                transacao400.Append(Extencao.FillLeft(RemoveCe(oDataGrid.Rows(i).Cells("Nome_Sacado").Value), 37, " "c))

                ' Three blanks after the 37-character name complete a 40-character block.
                transacao400.Append(Extencao.FillLeft("", 3, " "c))

                'Logradouro + nº + bairro do sacado
                transacao400.Append(Extencao.FillLeft(String.Format("{0} {1} {2}", oDataGrid.Rows(i).Cells("Logradouro_Sacado").Value.Trim, oDataGrid.Rows(i).Cells("Numero_Sacado").Value.Trim, oDataGrid.Rows(i).Cells("Bairro_Sacado").Value.Trim), 52, " "c))

                'CEP
                transacao400.Append(Extencao.FillRight(Extencao.OnlyNumbers(oDataGrid.Rows(i).Cells("CEP_Sacado").Value), 8, " "c))

                'cidade sacado

                transacao400.Append(Extencao.FillLeft(oDataGrid.Rows(i).Cells("Cidade_Sacado").Value.Trim, 15, " "c))

                'Estado sacado
                transacao400.Append(Extencao.FillLeft(oDataGrid.Rows(i).Cells("UF_Sacado").Value, 2, " "c))

                'Sacador/avalista ou segunda mensagem
                transacao400.Append(Extencao.FillLeft(v_Msg_instrucao, 40, " "c))

                'Número de dias
                transacao400.Append(Extencao.FillRight(v_Instrucao2, 2, "0"c) & " ")

                transacao400.Append("")
                '---------------------------------------
                If i = 0 Then
                    ' The first detail record is numbered 2 because the header is 1, so three rows
                    ' give 2, 3 and 4.
                    contadorDeSequencia = 2
                Else
                    contadorDeSequencia += 1
                End If

                'Número sequencial do registro

                transacao400.AppendFormat("{0:000000}", contadorDeSequencia)
            Next

            oDataGrid = Nothing

            ' Adds the last record number, not the number of rows: three rows add 4, which counts
            ' the header. Val turns the current value into a number before the addition.
            ParentBoleto.registros = Val(ParentBoleto.registros) + contadorDeSequencia

            Return transacao400.ToString()

        End Function

        ''' <summary>
        ''' Closes the 400-column file with a 9, 393 blanks and the sequence number oRegistros + 1,
        ''' 400 columns in all; passing 4 writes 000005.
        ''' </summary>
        Public Function GerarRegistroTrailler400(ByVal oRegistros As Int32) As String
            Dim trailler400 As New Text.StringBuilder

            Dim oDataGrid As DataGridView = oFormBoleto.GridBoleto

            'Código do registro
            trailler400.Append("9"c)

            trailler400.Append(Extencao.FillRight("", 393, " "c)) '-- 2-394

            'Número sequencial do registro no arquivo
            trailler400.AppendFormat("{0:000000}", oRegistros + 1) '-- 395-400
            oDataGrid = Nothing

            Return trailler400.ToString()

        End Function

        ''' <summary>
        ''' Returns two 240-column records separated by a line break: the file header and the header
        ''' of lot 0001, both built from the first grid row. Their columns are the ones ObterHeader
        ''' and ObterHeaderLote read back.
        ''' </summary>
        Public Function GerarRegistroHeader240(ByVal numeroRemessa As Integer) As String

            Dim header240 As New Text.StringBuilder

            Dim oDataGrid As DataGridView = oFormBoleto.GridBoleto

            Dim v_TipoInscricao_Cedente As String
            ' The cell is compared with the PessoaCedente enumeration, and anything other than
            ' Juridica, including Fisica, gives 1.
            Select Case oDataGrid.Rows(0).Cells("TipoInscricao_Cedente").Value
                Case Enumeradores.PessoaCedente.Fisica : v_TipoInscricao_Cedente = "1"
                Case Enumeradores.PessoaCedente.Juridica : v_TipoInscricao_Cedente = "2"
                Case Else : v_TipoInscricao_Cedente = "1"
            End Select

            ' Código de inscrição CPF/CNPJ (incl. DV)

            Dim v_CNPJ As String = Extencao.OnlyNumbers(oDataGrid.Rows(0).Cells("CNPJCPF_Cedente").Value.ToString())

            ' Agência, conta and transmission code are reduced to digits and zero-filled to 5, 12
            ' and 12 characters to fit their fixed fields.
            Dim v_Agencia As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(oDataGrid.Rows(0).Cells("Agencia_Cedente").Value.ToString), 5)

            Dim v_Conta As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(oDataGrid.Rows(0).Cells("Conta_Cedente").Value.ToString), 12)

            Dim v_CodigoTransmissao As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(oDataGrid.Rows(0).Cells("CodigoTransmissao_Cedente").Value.ToString), 12)

            Dim v_Modalidade As String = Extencao.ZeroFill_BOL(oDataGrid.Rows(0).Cells("Modalidade_Cedente").Value.ToString.Trim, 3)
            header240.AppendFormat("{0:000}", oDataGrid.Rows(0).Cells("Numero_Banco").Value) '-- 1-3
            header240.Append("0000") '-- 4-7
            header240.Append("0") '-- 8
            header240.Append(Extencao.FillLeft("", 9, " "c)) '-- 9-17
            header240.Append(v_TipoInscricao_Cedente) '-- 18
            header240.Append(Extencao.FillRight(v_CNPJ, 14, "0"c)) '-- 19-32
            header240.Append(Extencao.FillLeft("", 20, " "c)) '-- 33-52


            ' Se houver código de transmissão ele é usado; senão, a conta

            header240.Append(v_Agencia) '-- 53-57
            header240.Append(Extencao.FillLeft("", 1, " "c)) '-- 58

            ' Whichever value is chosen fills the same 12 columns, so the record length does not
            ' depend on the choice.
            If v_CodigoTransmissao.Trim <> "" Then
                header240.Append(v_CodigoTransmissao) '-- 59-70
            Else
                header240.Append(v_Conta) ' -- Se não houver codigo de transmissão, preencher campo com a conta
            End If
            header240.Append(Extencao.FillLeft(oDataGrid.Rows(0).Cells("ContaDigito_Cedente").Value.ToString(), 1, "0"c)) '-- 71
            header240.Append(" ") '-- 72

            header240.Append(Extencao.FillLeft(RemoveCe(oDataGrid.Rows(0).Cells("Nome_Cedente").Value.ToString()).ToString(), 30, " "c).ToUpper) '-- 73-102

            header240.Append(Extencao.FillLeft("SICREDI", 30, " "c)) '-- 103-132

            header240.Append(Extencao.FillLeft("", 10, " "c)) '-- 133-142
            header240.Append("1") '-- 143 1a remessa

            header240.AppendFormat("{0:ddMMyyyy}", DateTime.Now) '-- 144-151

            header240.AppendFormat("{0:hhmmss}", DateTime.Now) '-- 152-157

            ' The remittance number takes six characters here but eight in the lot header, both
            ' filled with zeros.
            header240.Append(Extencao.FillRight(numeroRemessa.ToString(), 6, "0"c)) '-- 158-163 Aumentar conforme a qdtade de remessas

            header240.Append("081") '-- 164-166

            header240.Append(Extencao.FillLeft("01600", 5, "0"c)) '-- 167-171

            header240.Append(Extencao.FillLeft("", 20, " "c)) '-- 172-191

            header240.Append(Extencao.FillLeft("", 20, " "c)) '-- 192-211

            ' This filler brings the file header to column 240 when every field above has its
            ' intended width.
            header240.Append(Extencao.FillLeft("", 29, " "c)) '-- 212-240

            header240.Append(Environment.NewLine) '-- Segundo HEADER

            '' LOTE HEADERCNAB240
            'Código do banco na compensação
            'Número de ordem do lote

            header240.AppendFormat("{0:000}", oDataGrid.Rows(0).Cells("Numero_Banco").Value) '-- 1-3 
            ' Lot 0001 is the only lot number used: every detail segment and the lot trailer write
            ' the same value.
            header240.Append("0001")   '-- 4-7

            header240.Append("1") '-- 8

            'Tipo de operação R= remessa
            header240.Append("R") '-- 9

            'Tipo de serviço
            header240.Append("01") '-- 10-11 Cobrança Simple

            'Alinhar 2 espaços em Branco
            header240.Append("  ") '-- 12-13

            'Nº da versão do layout do lote
            header240.Append("040") '-- 14-16
            'Brancos
            header240.Append(" ") '-- 17 

            'Tipo de inscrição do Cedente (valor acima)
            header240.Append(v_TipoInscricao_Cedente) '-- 18

            'Número de inscrição do cedente
            header240.Append(Extencao.FillRight(v_CNPJ, 15, "0"c)) '-- 19-33

            'Número do convenio de cobrança
            header240.Append(Extencao.FillLeft("", 20, " "c)) '-- 34-53

            'Código da agencia cedente
            header240.Append(v_Agencia) '-- 54-58

            'Brancos
            header240.Append(Extencao.FillLeft("", 1, " "c)) '-- 59

            If v_CodigoTransmissao.Trim <> "" Then
                header240.Append(v_CodigoTransmissao) '-- 60-71
            Else
                header240.Append(v_Conta) ' -- Se não houver codigo de transmissão, preencher campo com a conta 
            End If

            'Dígito da conta
            header240.Append(Extencao.FillLeft(oDataGrid.Rows(0).Cells("ContaDigito_Cedente").Value.ToString(), 1, "0"c)) '-- 72

            'Brancos
            header240.Append(Extencao.FillLeft("", 1, " "c)) '-- 73

            'Nome do Cedente
            header240.Append(Extencao.FillLeft(RemoveCe(oDataGrid.Rows(0).Cells("Nome_Cedente").Value.ToString()).ToString(), 30, " "c))

            'Mensagens 1,2 - OK
            header240.Append(Extencao.FillLeft("", 40, " "c)) 'MENSAGEM 1
            header240.Append(Extencao.FillLeft("", 40, " "c)) 'MENSAGEM 2

            ' Eight-character remittance number in columns 184-191, which ObterHeaderLote reads as
            ' NumeroRemessaRetorno.
            header240.Append(Extencao.FillRight(numeroRemessa.ToString(), 8, "0"c)) 'Nº REMESSA

            ' The digits follow the machine's short date pattern. A dd/MM/yyyy culture yields
            ' ddMMyyyy, the order ObterHeaderLote reads, while other patterns change the order or
            ' the length.
            Dim v_DataGeracao As String = FormatDateTime(DateTime.Now, DateFormat.ShortDate)
            v_DataGeracao = Extencao.PegaNUmerodeumaString(v_DataGeracao.ToString)

            header240.Append(Extencao.FillRight(v_DataGeracao, 8, "0"c)) ' data da gravação
            header240.Append(Extencao.FillRight("", 8, "0"c)) '-- Durante o DDA não informar esta informação.

            header240.Append(Extencao.FillRight("", 33, " "c)) 'BRANCOS

            oDataGrid = Nothing

            ' No line break follows the lot header, and GerarRegistroTransacao240 does not start
            ' its first record with one.
            Return header240.ToString()

        End Function

        ''' <summary>
        ''' Emits three 240-column detail segments, P, Q and R, for each grid row in lot 0001,
        ''' numbered consecutively: the first row gets 1, 2 and 3, the second 4, 5 and 6. The loop
        ''' stops at the first row with an empty agência, and it never reaches the grid's final row.
        ''' </summary>
        Public Function GerarRegistroTransacao240() As String
            Dim transacao240 As New Text.StringBuilder

            Dim sequence As Int32 = 0
            Dim oDataGrid As DataGridView = oFormBoleto.GridBoleto

            For i As Integer = 0 To oDataGrid.Rows.Count() - 2
                If Not Extencao.IsEmpty(oDataGrid.Rows(i).Cells("Agencia_Cedente").Value.ToString()) Then

                    '' ''REGISTRO TP TRANSAÇÃO

                    If i > 0 Then transacao240.Append(Environment.NewLine)

                    'Agencia

                    Dim v_Agencia As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(oDataGrid.Rows(i).Cells("Agencia_Cedente").Value.ToString()), 5)

                    ' Conta do Cedente com 12 Dígitos
                    Dim v_Conta As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(oDataGrid.Rows(i).Cells("Conta_Cedente").Value.ToString()), 12)

                    Dim v_CodigoTransmissao As String = Extencao.ZeroFill_BOL(Extencao.OnlyNumbers(oDataGrid.Rows(i).Cells("CodigoTransmissao_Cedente").Value.ToString()), 12)

                    Dim v_ocorrencia As String = String.Empty
                    ' These codes differ from the 400-column mapping: here 5 becomes 07, 6 becomes
                    ' 08 and 12 becomes 31, and any unlisted value becomes 01.
                    Select Case oDataGrid.Rows(i).Cells("OcorrenciaOriginal_Titulo").Value.ToString()

                        Case 1 : v_ocorrencia = "02"
                        Case 3 : v_ocorrencia = "04"
                        Case 4 : v_ocorrencia = "05"
                        Case 7 : v_ocorrencia = "06"
                        Case 5 : v_ocorrencia = "07"
                        Case 6 : v_ocorrencia = "08"
                        Case 8 : v_ocorrencia = "09"
                        Case 11 : v_ocorrencia = "10"
                        Case 13 : v_ocorrencia = "12"
                        Case 12 : v_ocorrencia = "31"
                        Case Else : v_ocorrencia = "01"

                    End Select

                    ' The species codes also differ from the 400-column ones, e.g. DM gives 02
                    ' here and 01 there. An unlisted species leaves this empty.
                    Dim v_EspecieNotal As String = String.Empty
                    If oDataGrid.Rows(i).Cells("EspecieDoc_Titulo").Value = "DM" Then
                        v_EspecieNotal = "02"
                    ElseIf oDataGrid.Rows(i).Cells("EspecieDoc_Titulo").Value = "RC" Then
                        v_EspecieNotal = "17"
                    ElseIf oDataGrid.Rows(i).Cells("EspecieDoc_Titulo").Value = "NP" Then
                        v_EspecieNotal = "12"
                    ElseIf oDataGrid.Rows(i).Cells("EspecieDoc_Titulo").Value = "NS" Then
                        v_EspecieNotal = "16"
                    ElseIf oDataGrid.Rows(i).Cells("EspecieDoc_Titulo").Value = "ND" Then
                        v_EspecieNotal = "19"
                    ElseIf oDataGrid.Rows(i).Cells("EspecieDoc_Titulo").Value = "DS" Then
                        v_EspecieNotal = "04"
                    End If

                    Dim v_Aceite As String

                    ' Compared with AceiteTitulo.Sim; any other value, including an empty cell,
                    ' gives N.
                    Select Case oDataGrid.Rows(i).Cells("Aceite_Titulo").Value
                        Case Enumeradores.AceiteTitulo.Sim : v_Aceite = "A"
                        Case Else : v_Aceite = "N"
                    End Select

                    Dim v_ResponEmissao_Cedente As String = String.Empty

                    ' Unlisted responsibility values leave the string empty.
                    Select Case oDataGrid.Rows(i).Cells("ResponEmissao_Cedente").Value
                        Case Enumeradores.ResponEmissao.CliEmite : v_ResponEmissao_Cedente = "22" 'Responsabilidade de Emissão é o CLIENTE
                        Case Enumeradores.ResponEmissao.BancoEmite : v_ResponEmissao_Cedente = "11" 'Responsabilidade de Emissão é o BANCO
                        Case Enumeradores.ResponEmissao.BancoReemite : v_ResponEmissao_Cedente = "41" 'Responsabilidade de Emissão do Bco COM Reemissão - Movimentação do cliente
                        Case Enumeradores.ResponEmissao.BancoNaoReemite : v_ResponEmissao_Cedente = "52" 'Responsabilidade de Emissão do Bco SEM Reemissão - Casos Previstos em norma.
                    End Select


                    Dim v_CaracTitulo As String = String.Empty
                    Select Case oDataGrid.Rows(i).Cells("CaracTitulo").Value
                        Case Enumeradores.CaracTitulo.Simples : v_CaracTitulo = "1"
                        Case Enumeradores.CaracTitulo.Vinculada : v_CaracTitulo = "2"
                        Case Enumeradores.CaracTitulo.Caucionada : v_CaracTitulo = "3"
                        Case Enumeradores.CaracTitulo.Descontada : v_CaracTitulo = "4"
                        Case Enumeradores.CaracTitulo.Vendor : v_CaracTitulo = "5"
                    End Select

                    'Correspondência entre as Carteiras e a característica do título
                    Dim v_Carteira As Object = (oDataGrid.Rows(i).Cells("Carteira_Titulo").Value)

                    Dim v_CARACTERISTICATITULO As String
                    ' AndAlso binds tighter than OrElse. Carteira 11, 12 or 17 with simples gives
                    ' 1. Carteira 11 or 17 with vinculada or caucionada, or any carteira 31 row,
                    ' keeps the mapped characteristic, and so does carteira 11 or 17 with
                    ' descontada, or carteira 51. Everything else gives 7, while carteira 31 with
                    ' vendor gives 5.
                    If ((v_Carteira = 11) OrElse (v_Carteira = 12) OrElse (v_Carteira = 17)) AndAlso (v_CaracTitulo = "1") Then
                        v_CARACTERISTICATITULO = "1"
                    ElseIf ((v_Carteira = 11) OrElse (v_Carteira = 17)) AndAlso (v_CaracTitulo = "2" OrElse v_CaracTitulo = "3") OrElse (v_Carteira = 31) Then
                        v_CARACTERISTICATITULO = v_CaracTitulo
                    ElseIf ((v_Carteira = 11) OrElse (v_Carteira = 17)) AndAlso (v_CaracTitulo = "4") OrElse (v_Carteira = 51) Then
                        v_CARACTERISTICATITULO = v_CaracTitulo
                    Else
                        v_CARACTERISTICATITULO = "7"
                    End If


                    'Segmento P -> Tipo de instrução
                    'Cobrar ou Não juros de mora
                    Dim v_DataMora As String
                    ' Holds the interest date as ddMMyyyy only when interest is charged and the
                    ' date is still in the future; otherwise it holds eight zeros.
                    If oDataGrid.Rows(i).Cells("ValorMoraJuros_Titulo").Value > 0 Then
                        If Not Extencao.IsEmpty(oDataGrid.Rows(i).Cells("DataMoraJuros_Titulo").Value.ToString()) AndAlso oDataGrid.Rows(i).Cells("DataMoraJuros_Titulo").Value > Date.Now Then
                            v_DataMora = String.Format("{0:ddMMyyyy}", oDataGrid.Rows(i).Cells("DataMoraJuros_Titulo").Value)
                        Else
                            v_DataMora = Extencao.FillLeft("", 8, "0"c)
                        End If
                    Else
                        v_DataMora = Extencao.FillLeft("", 8, "0"c)
                    End If

                    Dim v_DataDesconto As String
                    ' The discount date follows the same future-date rule and is written after the
                    ' discount code.
                    If oDataGrid.Rows(i).Cells("ValorDesconto_Titulo").Value > 0 Then
                        If Not Extencao.IsEmpty(oDataGrid.Rows(i).Cells("DataDesconto_Titulo").Value.ToString()) AndAlso oDataGrid.Rows(i).Cells("DataDesconto_Titulo").Value > Date.Now Then
                            v_DataDesconto = String.Format("{0:ddMMyyyy}", oDataGrid.Rows(i).Cells("DataDesconto_Titulo").Value)
                        Else
                            v_DataDesconto = Extencao.FillLeft("", 8, "0"c)
                        End If
                    Else
                        v_DataDesconto = Extencao.FillLeft("", 8, "0"c)
                    End If

                    Dim v_DiasProtestoFormatado As String = "00"
                    If Not Extencao.IsEmpty(oDataGrid.Rows(i).Cells("DataProtesto_Titulo").Value.ToString()) AndAlso oDataGrid.Rows(i).Cells("DataProtesto_Titulo").Value > oDataGrid.Rows(i).Cells("Vencimento_Titulo").Value Then
                        v_DiasProtestoFormatado = String.Format("{0:dd}", oDataGrid.Rows(i).Cells("DataProtesto_Titulo").Value.Date.Subtract(oDataGrid.Rows(i).Cells("Vencimento_Titulo").Value.Date))
                    End If

                    ' Incremented once before each of the three segments, so the number in columns
                    ' 9-13 is the segment's position within the lot.
                    sequence += 1

                    transacao240.Append(Extencao.ZeroFill_BOL(oDataGrid.Rows(i).Cells("numero_banco").Value.ToString, 3))   ' Número do banco
                    transacao240.Append("0001") ' Numero do Lote
                    transacao240.Append("3") ' Tipo de Registro - Detalhe
                    transacao240.AppendFormat("{0:00000}", sequence)   ' Número do Registro - Sequencial
                    transacao240.Append("P") ' Código do Segmento de detalhe
                    transacao240.Append(" ")  ' Brancos
                    transacao240.Append(v_ocorrencia) '-- Código da Ocorrencia
                    transacao240.Append(v_Agencia) ' Código da agencia cedente

                    transacao240.Append(Extencao.FillLeft("", 1, " "c))   ' Vazio

                    ' Unlike the header, which writes the zero-filled digits, this segment fills
                    ' the raw cell text to 12 characters.
                    If v_CodigoTransmissao.Trim <> "" Then
                        transacao240.Append(Extencao.FillRight(oDataGrid.Rows(i).Cells("CodigoTransmissao_Cedente").Value.ToString(), 12, "0"c))

                    Else
                        transacao240.Append(Extencao.FillRight(oDataGrid.Rows(i).Cells("Conta_Cedente").Value.ToString(), 12, "0"c))
                    End If


                    transacao240.Append(Extencao.FillLeft(oDataGrid.Rows(i).Cells("ContaDigito_Cedente").Value.ToString(), 1, "0"c))
                    transacao240.Append(Extencao.FillLeft("", 1, " "c))   ' Vazio

                    'Nosso Número

                    transacao240.Append(Extencao.FillLeft(Extencao.RemoveCe(oDataGrid.Rows(i).Cells("NossoNum_Titulo").Value.ToString()).ToString(), 20, " "c)) 'Nosso Numero
                    transacao240.Append("1") '-- Carteira Simples - escritural
                    ' The raw carteira cell. The segment reaches exactly 240 columns when this
                    ' value is one character long.
                    transacao240.Append(v_Carteira) '-- Forma do cadastro
                    transacao240.Append("1") ' Forma de Emissão da Carteira --> Banco
                    transacao240.Append("2") '-- Tipo Documento

                    ''_______________________________________
                    transacao240.Append("2") ' 1 = Banco / 2 = Remessa

                    transacao240.AppendFormat(Extencao.FillLeft(oDataGrid.Rows(i).Cells("NumeroDocumento_Titulo").Value.ToString(), 15, " "c))

                    transacao240.AppendFormat("{0:ddMMyyyy}", oDataGrid.Rows(i).Cells("Vencimento_Titulo").Value)
                    transacao240.Append(ToDecimalString(oDataGrid.Rows(i).Cells("ValorDocumento_Titulo").Value, 15, 2))
                    transacao240.Append(Extencao.FillLeft("", 5, "0"c)) ' 5 zeros fixos/agencia cobradora
                    transacao240.Append(" ") 'Branco
                    transacao240.AppendFormat("03")
                    transacao240.AppendFormat(v_Aceite)


                    transacao240.AppendFormat("{0:ddMMyyyy}", oDataGrid.Rows(i).Cells("DataDocumento_Titulo").Value)
                    ' Interest code 1 when a daily interest amount is present, 3 otherwise. The
                    ' eight zeros after it leave the interest date empty whatever DataMoraJuros
                    ' holds.
                    transacao240.Append(If(oDataGrid.Rows(i).Cells("ValorMoraJuros_Titulo").Value > 0, "1", "3"))    'Juros de Mora
                    transacao240.Append("00000000")
                    transacao240.Append(ToDecimalString(oDataGrid.Rows(i).Cells("ValorMoraJuros_Titulo").Value, 15, 2))


                    ' Desconto
                    transacao240.Append("1")
                    transacao240.Append(If(oDataGrid.Rows(i).Cells("ValorDesconto_Titulo").Value > 0, _
                        If(oDataGrid.Rows(i).Cells("DataDesconto_Titulo").Value > Date.Now, v_DataDesconto, "00000000"), _
                        "00000000"))

                    'Valor/Percentual a ser concedido
                    transacao240.Append(Extencao.FillLeft("", 15, "0"c))

                    'Valor do IOF a ser recolhido
                    transacao240.Append(Extencao.FillLeft("", 15, "0"c))

                    'Valor do abatimento
                    transacao240.Append(Extencao.FillLeft("", 15, "0"c))

                    'Identificação do título na empresa: documento/parcela
                    transacao240.Append(Extencao.FillLeft(oDataGrid.Rows(i).Cells("NumeroDocumento_Titulo").Value.ToString() & "/" & oDataGrid.Rows(i).Cells("Parcela_Titulo").Value.ToString.PadLeft(3, "0"c), 25, " "c))

                    ' Stays 0 unless the protest date is later than the due date. In that case it
                    ' holds the whole-day gap written in the two-character field after the protest
                    ' code.
                    Dim v_DiasProtesto As Integer = 0

                    If Not Extencao.IsEmpty(oDataGrid.Rows(i).Cells("DataProtesto_Titulo").Value.ToString()) AndAlso oDataGrid.Rows(i).Cells("DataProtesto_Titulo").Value > oDataGrid.Rows(i).Cells("Vencimento_Titulo").Value Then
                        Dim numeroDiasAposVencimentoProtesto As Integer = CInt((DateValue(oDataGrid.Rows(i).Cells("DataProtesto_Titulo").Value.ToString()) - DateValue(oDataGrid.Rows(i).Cells("Vencimento_Titulo").Value)).TotalDays)

                        ' A gap of more than one day writes protest code 1, and a gap of exactly
                        ' one day writes 3. For example, 5 days gives 1 followed by the count
                        ' filled to two characters.
                        If numeroDiasAposVencimentoProtesto > 1 Then
                            transacao240.Append("1")

                        Else
                            transacao240.Append("3")

                        End If

                        v_DiasProtesto = CInt((DateValue(oDataGrid.Rows(i).Cells("DataProtesto_Titulo").Value.ToString()) - DateValue(oDataGrid.Rows(i).Cells("Vencimento_Titulo").Value)).TotalDays)
                    Else
                        ' No protest date, or one not after the due date, writes code 3 with a day
                        ' count of 0.
                        transacao240.Append("3")

                    End If

                    transacao240.Append(Extencao.FillRight(v_DiasProtesto.ToString(), 2, "0"c))
                    transacao240.Append("1")

                    transacao240.Append("060")
                    transacao240.Append("09")
                    transacao240.Append(Extencao.FillLeft("", 10, "0"c))
                    transacao240.Append(" ")


                    'REGISTRO TIPO Q
                    sequence += 1
                    ' Segment Q starts on its own line with the next sequence number. It repeats
                    ' the occurrence code, so every segment of a title carries the same movement.
                    transacao240.Append(Environment.NewLine)
                    'Registro detalhe -Segmento Q
                    transacao240.Append(Extencao.ZeroFill_BOL(oDataGrid.Rows(i).Cells("numero_banco").Value.ToString, 3))  ' Número do banco
                    transacao240.Append("0001") ' Numero do Lote
                    transacao240.Append("3") ' Tipo de Registro - Detalhe
                    transacao240.AppendFormat("{0:00000}", sequence) ' Número do Registro - Sequencial
                    transacao240.Append("Q") ' Registro detalhe -Segmento Q
                    transacao240.Append(" ")  ' Brancos
                    transacao240.Append(v_ocorrencia)
                    ' Compared with the Pessoa enumeration: Juridica gives 2 and any other value
                    ' gives 1.
                    transacao240.Append(If(oDataGrid.Rows(i).Cells("Pessoa_Sacado").Value = Enumeradores.Pessoa.Juridica, "2", "1"))


                    transacao240.Append(Extencao.FillRight(Extencao.OnlyNumbers(oDataGrid.Rows(i).Cells("CNPJCPF_Sacado").Value.ToString()), 15, "0"c))
                    transacao240.Append(Extencao.FillLeft(Extencao.RemoveCe(oDataGrid.Rows(i).Cells("Nome_Sacado").Value.ToString()).ToString(), 40, " "c))
                    ' Street, number and complement are joined with spaces and fitted to 40
                    ' characters; the 400-column record combines street, number and bairro
                    ' instead.
                    transacao240.Append(Extencao.FillLeft(String.Format("{0} {1} {2}", oDataGrid.Rows(i).Cells("Logradouro_Sacado").Value, oDataGrid.Rows(i).Cells("Numero_Sacado").Value, oDataGrid.Rows(i).Cells("Complemento_Sacado").Value), 40, " "c))
                    transacao240.Append(Extencao.FillLeft(oDataGrid.Rows(i).Cells("Bairro_Sacado").Value.ToString(), 15, " "c))

                    transacao240.Append(Extencao.FillRight(Extencao.OnlyNumbers(oDataGrid.Rows(i).Cells("CEP_Sacado").Value.ToString()), 8, "0"c))
                    transacao240.Append(Extencao.FillLeft(oDataGrid.Rows(i).Cells("Cidade_Sacado").Value.ToString(), 15, " "c))
                    transacao240.Append(Extencao.FillLeft(oDataGrid.Rows(i).Cells("UF_Sacado").Value.ToString(), 2, " "c))
                    ' The remaining zero and blank fillers, 1 + 15 + 40 + 3 + 20 + 8 characters
                    ' after the 153 columns up to UF, bring segment Q to column 240.
                    transacao240.Append("0")

                    transacao240.Append(Extencao.FillLeft("", 15, "0"c))
                    transacao240.Append(Extencao.FillLeft("", 40, " "c))
                    transacao240.Append(Extencao.FillLeft("", 3, "0"c))
                    transacao240.Append(Extencao.FillLeft("", 20, " "c))
                    transacao240.Append(Extencao.FillLeft("", 8, " "c))



                    '' ''REGISTRO DO TIPO R
                    sequence += 1
                    ' Segment R follows on its own line with the next number, so each row
                    ' contributes exactly three segments to the count.
                    transacao240.Append(Environment.NewLine)
                    'Registro detalhe -Segmento R
                    transacao240.Append(Extencao.ZeroFill_BOL(oDataGrid.Rows(i).Cells("numero_banco").Value.ToString, 3))  ' Número do banco
                    transacao240.Append("0001") ' Numero do Lote
                    transacao240.Append("3") ' Tipo de Registro - Detalhe
                    transacao240.AppendFormat("{0:00000}", sequence) ' Número do Registro - Sequencial
                    transacao240.Append("R") ' Registro detalhe -Segmento R
                    transacao240.Append(" ")  ' Brancos
                    transacao240.Append("01") 'Tipo de Código de Desconto - 2 Posições, No Sicredi não tem disponível, pois o desconto é informado no Registro P, nas instruções específicas do desconto.
                    transacao240.Append("0") 'Código do Próximo desconto
                    transacao240.Append("00000000") 'Data do Desconto - Preenchido somente o código da instrução for 01 para desconto em moeda corrente ou 02 para desconto Percentual
                    transacao240.Append(Extencao.FillLeft("0", 15, "0"c)) 'Valor/Percentual do desconto a ser concedido. (Valor em moeda decimal, sem ponto ou vírgula)

                    transacao240.Append("0") 'Tipo de Código de Desconto 2
                    transacao240.Append("00000000") 'Data desconto 2
                    transacao240.Append(Extencao.FillLeft("0", 15, "0"c)) 'Valor/Percentual a ser concedido desconto 2
                    transacao240.Append("2") 'Código da multa 2 - tipo cobrança
                    transacao240.Append("00000000") 'Data da multa--> igual a do título

                    ' The only row-specific value in segment R: the fine percentage as 15 digits
                    ' with two implied decimals. The discount and date fields around it are fixed
                    ' zeros.
                    transacao240.Append(Extencao.ToDecimalString(oDataGrid.Rows(i).Cells("PercentualMulta_Titulo").Value, 15, 2)) 'Valor/Percentual a ser aplicado (O percentual é informado com 4 números inteiros e 2 decimais SEM separador)

                    transacao240.Append(Extencao.FillLeft("", 10, " "c))
                    transacao240.Append(Extencao.FillLeft("", 40, " "c))
                    transacao240.Append(Extencao.FillLeft("", 40, " "c))
                    transacao240.Append(Extencao.FillLeft("", 20, " "c))
                    transacao240.Append(Extencao.FillLeft("0", 8, "0"c))
                    transacao240.Append(Extencao.FillLeft("0", 8, "0"c))
                    transacao240.Append(" ")
                    transacao240.Append(Extencao.FillLeft("0", 12, "0"c))
                    transacao240.Append(" ")
                    ' Branco
                    transacao240.Append(" ")
                    transacao240.Append("0")
                    ' This last filler ends segment R at column 240.
                    transacao240.Append(Extencao.FillLeft("", 9, " "c))

                Else
                    ' The first row without an agência ends the loop, so any rows after it are
                    ' ignored even if filled.
                    Exit For
                End If
            Next

            oDataGrid = Nothing
            ' Example: two rows produce six segments, so registros becomes 8, covering one lot
            ' header, six segments and one lot trailer.
            ParentBoleto.registros = Val(sequence) + 2

            Return transacao240.ToString()
        End Function

        ''' <summary>
        ''' Writes the lot trailer and the file trailer as two 240-column lines. oRegistros is the
        ''' lot's record count and oRegistros + 2 the file's. Passing the 8
        ''' GerarRegistroTransacao240 leaves for two rows writes 000008 and 000010, the latter
        ''' adding the file header and trailer.
        ''' </summary>
        Public Function GerarRegistroTrailler240(ByVal oRegistros As Int32) As String
            Dim trailler240 As New Text.StringBuilder

            Dim oDataGrid As DataGridView = oFormBoleto.GridBoleto

            'Registro trailler do lote
            trailler240.AppendFormat("{0:000}", oDataGrid.Rows(0).Cells("Numero_Banco").Value)  '-- 1-3
            trailler240.Append("0001")  '-- 4-7
            trailler240.Append("5")  '-- 8
            trailler240.Append(Extencao.FillLeft("", 9, " "c))  '-- 9-17
            trailler240.AppendFormat("{0:000000}", oRegistros) '-- 18-23

            ' All counts and totals by carteira type are sent as zeros; only the record count
            ' above is filled.
            trailler240.Append(Extencao.FillLeft("", 6, "0"c))  '-- 24-29
            trailler240.Append(Extencao.FillLeft("", 17, "0"c)) '-- 30-46 tot valores de cobrança

            trailler240.Append(Extencao.FillLeft("", 6, "0"c))  '-- 47-52
            trailler240.Append(Extencao.FillLeft("", 17, "0"c)) '-- 53-69 valores decobrança(títulos em carteiras)

            trailler240.Append(Extencao.FillLeft("", 6, "0"c))  '-- 70-75
            trailler240.Append(Extencao.FillLeft("", 17, "0"c)) '-- 76-92 tot valores decobrança(títulos caucionados)

            trailler240.Append(Extencao.FillLeft("", 6, "0"c))  '-- 93-98
            trailler240.Append(Extencao.FillLeft("", 17, "0"c)) '-- 99-115 tot valores decobrança(títulos descontados)
            trailler240.Append(Extencao.FillLeft("", 8, " "c))  '-- 116-123
            trailler240.Append(Extencao.FillLeft("", 117, " "c))  '-- 124-240 Brancos

            'Registro trailler do arquivo
            trailler240.Append(Environment.NewLine)
            trailler240.AppendFormat("{0:000}", oDataGrid.Rows(0).Cells("Numero_Banco").Value)
            trailler240.Append("9999") '-- 4-7
            trailler240.Append("9"c) '-- 8
            trailler240.Append(Extencao.FillLeft("", 9, " "c)) '-- 9-17
            ' The file always declares a single lot, matching the fixed lot number 0001.
            trailler240.Append("000001") '-- 18-23
            trailler240.AppendFormat("{0:000000}", oRegistros + 2) '-- 24-29
            trailler240.Append(Extencao.FillLeft("", 6, "0"c)) '-- 30-35
            ' The file trailer's widths, 3 + 4 + 1 + 9 + 6 + 6 + 6 + 205, also total 240.
            trailler240.Append(Extencao.FillLeft("", 205, " "c)) '-- 36-240

            oDataGrid = Nothing

            Return trailler240.ToString()

        End Function

#End Region

    End Class
End Namespace
