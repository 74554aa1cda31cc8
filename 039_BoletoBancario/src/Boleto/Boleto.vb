' Two bank-specific classes turn the fields of a parent BoletoSolar into a Boleto2Net boleto, show
' it as a row in a frmBoleto1 grid, and hand printing and return-file reading to shared helpers.
' AdicionaBoleto builds the beneficiary and payer through Utils, reads the generated boleto back
' from Utils.boleto, then appends it to the shared BoletoSolar.oBoletos list and points
' BoletoSolar.oDataGrid at the form's grid. Imprimir later takes such a Boletos collection, stores
' file names and folders in Utils's shared fields and calls Utils.GerarBoleto_Remessa, so those
' fields must be set before that call. LerArquivoRetorno picks a CNAB 240 or CNAB 400 reader by
' the length of the first line and wraps the result in a RetornoGenerico.
#Region "Imports"

Imports NReco.PdfGenerator
Imports System.Drawing.Imaging
Imports Boleto2Net
Imports System.Net.Mail
Imports BoletoBancario.Boleto
#End Region


Namespace Boleto


    ''' <summary>
    ''' Each instance owns its own frmBoleto1 and so its own grid, so repeated AdicionaBoleto calls
    ''' on one instance stack rows in the same grid. The Boletos list they feed is a shared field of
    ''' BoletoSolar, common to every instance of both classes.
    ''' </summary>
    Public Class Bradesco

#Region "Declarações"

        ''' <summary>
        ''' Exposed through LinhasArquivo for callers. LerArquivoRetorno takes its lines as an
        ''' argument and does not read this list.
        ''' </summary>
        Private _linhasArquivo As List(Of String) = New List(Of String)

        ''' <summary>
        ''' Source of every cedente, sacado and title value read in AdicionaBoleto. The private
        ''' setter is called only from the constructor.
        ''' </summary>
        Private m_Parent As BoletoSolar
        Private m_Modulo As CalcDigito = New CalcDigito
        ''' <summary>
        ''' Used only for its GridBoleto, which receives one row per AdicionaBoleto call made on
        ''' this instance.
        ''' </summary>
        Dim oFormBoleto As New frmBoleto1
        Dim oDVnn As String = ""
        Friend Shared nomeArquivoREM As String
        Friend Shared nomeArquivoPDF As String
        Friend Shared dirArquivoREM As String
        Friend Shared dirArquivoPDF As String


        ''' <summary>
        ''' Replaced by a new Boleto2Net Bradesco instance on every AdicionaBoleto call. Its cedente
        ''' is therefore rebuilt from the parent's current values each time.
        ''' </summary>
        Private _banco As IBanco

#End Region

#Region "Propriedades"

        Public Property LinhasArquivo As List(Of String)
            Get
                Return _linhasArquivo
            End Get
            Set(ByVal value As List(Of String))
                _linhasArquivo = value
            End Set
        End Property

        ''' <summary>
        ''' Instancia para o Objeto Principal
        ''' </summary>
        ''' <value>Objeto Principal Cobranca</value>
        ''' <returns>Objeto Principal Cobranca</returns>
        Public Property ParentBoleto As BoletoSolar
            Get
                Return m_Parent
            End Get
            Private Set(ByVal value As BoletoSolar)
                m_Parent = value
            End Set
        End Property

        ''' <summary>
        ''' Função Módulo
        ''' </summary>
        Public Property Modulo As CalcDigito
            Get
                Return m_Modulo
            End Get
            Set(ByVal value As CalcDigito)
                m_Modulo = value
            End Set
        End Property

#End Region

#Region "Métodos"

        ''' <summary>
        ''' Inicilização do Construtor
        ''' </summary>
        Sub New(ByVal parent As BoletoSolar)
            ParentBoleto = parent
        End Sub

        ''' <summary>
        ''' Returns whatever Utils.GerarBoleto_Remessa returns. numeroRemessa is passed straight
        ''' through, and its default of 0 is used when the caller omits it. The path parameters
        ''' share names with this class's shared fields and shadow them, so the values go to Utils
        ''' and not to those fields.
        ''' </summary>
        Public Function Imprimir(ByVal _boletos As Boleto2Net.Boletos, ByVal dirArquivoREM As String, ByVal nomeArquivoREM As String, ByVal dirArquivoPDF As String, ByVal nomeArquivoPDF As String, Optional ByVal gerarPDF As Boolean = True, Optional ByVal gerarRemessa As Boolean = False, Optional ByVal ENTREGA As Boolean = True, Optional ByVal numeroRemessa As Integer = 0) As Boolean
            Dim pdfAberto As Boolean = False

            Try
                ' These four assignments must come before GerarBoleto_Remessa, which gets no paths
                ' as arguments and reads them from Utils.
                Utils.nomeArquivoPDF = nomeArquivoPDF
                Utils.dirArquivoREM = dirArquivoREM
                Utils.dirArquivoPDF = dirArquivoPDF
                Utils.nomeArquivoREM = nomeArquivoREM

                pdfAberto = Utils.GerarBoleto_Remessa(_boletos, gerarPDF, gerarRemessa, ENTREGA, numeroRemessa)
            Catch ex As Exception
                ' Callers receive a plain Exception that carries only the message text of the
                ' original error.
                Throw New Exception(ex.Message)
            End Try

            Return pdfAberto
        End Function

#End Region

#Region "Rotinas"

        Public Sub AdicionaBoleto()
            With oFormBoleto
                ' The cedente is assigned to this instance, so _banco must exist before
                ' Utils.ContaBancaria, which also receives it.
                _banco = Boleto2Net.Banco.Instancia(Boleto2Net.Bancos.Bradesco)
                Dim oBoleto As Boleto2Net.Boleto
                Dim endCodBarra = ParentBoleto.Convenio_Cedente
                ' The beneficiary's CPF/CNPJ goes through FormataCPFCNPJ_BOL before it is used.
                ' The same formatting is applied again for the grid row and for the payer.
                _banco.Cedente = Utils.GerarCedente(Boleto.Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Cedente), ParentBoleto.Nome_Cedente, endCodBarra, "", "", ParentBoleto.Logradouro_Cedente, "", ParentBoleto.Complemento_Cedente, ParentBoleto.Bairro_Cedente, ParentBoleto.Cidade_Cedente, ParentBoleto.UF_Cedente, ParentBoleto.CEP_Cedente, Utils.ContaBancaria(ParentBoleto.Agencia_Cedente, ParentBoleto.AgenciaDigito_Cedente, ParentBoleto.Conta_Cedente, ParentBoleto.ContaDigito_Cedente, _banco))

                With .GridBoleto
                    ' GerarBoleto's result is not used here. The new boleto is read back from the
                    ' shared Utils.boleto on the next line, so the two lines must stay together
                    ' and in this order, with no other GerarBoleto call in between.
                    Utils.GerarBoleto(_banco, Utils.GerarSacado(Boleto.Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Sacado), ParentBoleto.Nome_Sacado, "", ParentBoleto.Logradouro_Sacado, ParentBoleto.Numero_Sacado, ParentBoleto.Bairro_Sacado, ParentBoleto.Cidade_Sacado, ParentBoleto.UF_Sacado, ParentBoleto.CEP_Sacado), Nothing, ParentBoleto.DataDocumento, ParentBoleto.DataProcessamento, ParentBoleto.Vencimento, ParentBoleto.ValorDocumento, ParentBoleto.SeuNumero, ParentBoleto.Parcela, Decimal.Zero, Decimal.Zero, ParentBoleto.PercentualMulta, ParentBoleto.ValorMoraJuros, "?", Nothing, Nothing, Nothing, ParentBoleto.Mensagem)
                    oBoleto = Utils.boleto

                    ' Rows.Add fills the cells by position, so the argument order must match
                    ' GridBoleto's column order. The first nosso número cell joins carteira,
                    ' number and check digit: for example, carteira "09", number "00000000123" and
                    ' digit "P" give "09/00000000123-P". CInt throws if OcorrenciaOriginal cannot
                    ' be converted, and in that case no row is added.
                    .Rows.Add(ParentBoleto.logo, ParentBoleto.CodigoMora, ParentBoleto.Numero_Banco, ParentBoleto.Digito_Banco, ParentBoleto.Nome_Cedente, ParentBoleto.CodigoCedente, ParentBoleto.CodigoTransmissao, ParentBoleto.Agencia_Cedente, ParentBoleto.AgenciaDigito_Cedente, ParentBoleto.Conta_Cedente, ParentBoleto.ContaDigito_Cedente, ParentBoleto.Modalidade, ParentBoleto.Convenio_Cedente, ParentBoleto.ResponEmissao, Boleto.Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Cedente), ParentBoleto.TipoInscricao_Cedente, ParentBoleto.Logradouro_Cedente, ParentBoleto.Logradouro_Sacado, ParentBoleto.NumeroRes, ParentBoleto.Complemento_Cedente, ParentBoleto.Bairro_Cedente, ParentBoleto.Cidade_Cedente, ParentBoleto.UF_Cedente, ParentBoleto.CEP_Cedente, ParentBoleto.Telefone_Cedente, "", oBoleto.Carteira & "/" & oBoleto.NossoNumero & "-" & oBoleto.NossoNumeroDV, ParentBoleto.CodigoCedente, oBoleto.CodigoBarra.CodigoDeBarras, oBoleto.CodigoBarra.LinhaDigitavel, ParentBoleto.TipoDocumento, ParentBoleto.Vencimento, ParentBoleto.DataDocumento, ParentBoleto.NumeroDocumento, ParentBoleto.TotalParcelas, ParentBoleto.Parcela, ParentBoleto.EspecieMod, ParentBoleto.EspecieDoc, ParentBoleto.Aceite, ParentBoleto.DataProcessamento, oBoleto.NossoNumero & "-" & oBoleto.NossoNumeroDV, ParentBoleto.Carteira, ParentBoleto.ValorDocumento, ParentBoleto.LocalPagamento, ParentBoleto.ValorMoraJuros, ParentBoleto.ValorDesconto, ParentBoleto.ValorAbatimento, ParentBoleto.DataMoraJuros, ParentBoleto.DataDesconto, ParentBoleto.DataProtesto, ParentBoleto.DataAbatimento, ParentBoleto.PercentualMulta, "", CInt(ParentBoleto.OcorrenciaOriginal), "", "", ParentBoleto.TextoLivre, ParentBoleto.Nome_Sacado, ParentBoleto.CEP_Sacado, Boleto.Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Sacado), ParentBoleto.Numero_Sacado, ParentBoleto.Complemento_Sacado, ParentBoleto.Bairro_Sacado, ParentBoleto.Cidade_Sacado, ParentBoleto.UF_Sacado, ParentBoleto.Email_Sacado, "", ParentBoleto.CaracTitulo, ParentBoleto.Pessoa_Sacado, oBoleto.NossoNumeroDV, ParentBoleto.numeroSequencia, ParentBoleto.origem, ParentBoleto.postoCop)
                End With

                BoletoSolar.oDataGrid = New DataGridView
                ' The grid just created on the line above is replaced at once, so the shared
                ' reference ends up pointing at this instance's form grid.
                BoletoSolar.oDataGrid = oFormBoleto.GridBoleto
                ' If Add fails, for example because the shared collection was never created, the
                ' handler replaces the collection with a new Boletos and retries. Any earlier
                ' entries are then gone, and the list holds only this boleto.
                Try
                    BoletoSolar.oBoletos.Add(oBoleto)
                Catch ex As Exception
                    BoletoSolar.oBoletos = New Boleto2Net.Boletos
                    BoletoSolar.oBoletos.Add(oBoleto)
                End Try
            End With
        End Sub

        ''' <summary>
        ''' Only the first line's length decides the CNAB layout. The other lines are not checked
        ''' here and are handed to the chosen reader as they are.
        ''' </summary>
        Public Function LerArquivoRetorno(ByVal linhasArquivo As List(Of String)) As RetornoGenerico
            ' A list that is Nothing or empty is rejected before First is read, because First
            ' would throw on an empty list.
            If linhasArquivo Is Nothing OrElse Not linhasArquivo.Any Then _
                Throw New ApplicationException("Arquivo informado é inválido.")

            ' A 240-character first line selects the CNAB 240 reader and a 400-character line
            ' selects the CNAB 400 reader. A 241-character line falls to the Else branch and
            ' raises "Arquivo de RETORNO com 241 posições, não é suportado."
            If linhasArquivo.First.Length = 240 Then
                Dim leitor = New LeitorRetornoCnab240BancoDoBrasil(linhasArquivo)
                Dim retorno As RetornoCnab240 = leitor.ProcessarRetorno()
                Dim retornoGenerico = New RetornoGenerico(retorno)
                Return retornoGenerico
            ElseIf linhasArquivo.First.Length = 400 Then
                Dim leitor = New LeitorRetornoCnab400BancoDoBrasil(linhasArquivo)
                Dim retorno As RetornoCnab400 = leitor.ProcessarRetorno()
                Dim retornoGenerico = New RetornoGenerico(retorno)
                Return retornoGenerico
            Else
                Throw New Exception("Arquivo de RETORNO com " & linhasArquivo.First.Length & " posições, não é suportado.")
            End If

        End Function

#End Region

    End Class


    ''' <summary>
    ''' Built the same way as Bradesco, with its own form and grid but the same shared Boletos list.
    ''' It differs in the Boleto2Net bank it creates, the first nosso número grid cell, and the
    ''' absence of a remessa number in Imprimir.
    ''' </summary>
    Public Class BancoDoBrasil

#Region "Declarações"

        Private _linhasArquivo As List(Of String) = New List(Of String)

        Private m_Parent As BoletoSolar
        Private m_Modulo As CalcDigito = New CalcDigito
        Dim oFormBoleto As New frmBoleto1
        Dim oDVnn As String = ""
        Friend Shared nomeArquivoREM As String
        Friend Shared nomeArquivoPDF As String
        Friend Shared dirArquivoREM As String
        Friend Shared dirArquivoPDF As String


        ''' <summary>
        ''' Replaced by a new Boleto2Net BancoDoBrasil instance on each AdicionaBoleto call.
        ''' </summary>
        Private _banco As IBanco

#End Region

#Region "Propriedades"

        Public Property LinhasArquivo As List(Of String)
            Get
                Return _linhasArquivo
            End Get
            Set(ByVal value As List(Of String))
                _linhasArquivo = value
            End Set
        End Property

        ''' <summary>
        ''' Instancia para o Objeto Principal
        ''' </summary>
        ''' <value>Objeto Principal Cobranca</value>
        ''' <returns>Objeto Principal Cobranca</returns>
        Public Property ParentBoleto As BoletoSolar
            Get
                Return m_Parent
            End Get
            Private Set(ByVal value As BoletoSolar)
                m_Parent = value
            End Set
        End Property

        ''' <summary>
        ''' Função Módulo
        ''' </summary>
        Public Property Modulo As CalcDigito
            Get
                Return m_Modulo
            End Get
            Set(ByVal value As CalcDigito)
                m_Modulo = value
            End Set
        End Property

#End Region

#Region "Métodos"

        ''' <summary>
        ''' Inicilização do Construtor
        ''' </summary>
        Sub New(ByVal parent As BoletoSolar)
            ParentBoleto = parent
        End Sub

        ''' <summary>
        ''' Has no numeroRemessa parameter, so GerarBoleto_Remessa is called without one. The Utils
        ''' paths must still be set before that call.
        ''' </summary>
        Public Function Imprimir(ByVal _boletos As Boleto2Net.Boletos, ByVal dirArquivoREM As String, ByVal nomeArquivoREM As String, ByVal dirArquivoPDF As String, ByVal nomeArquivoPDF As String, Optional ByVal gerarPDF As Boolean = True, Optional ByVal gerarRemessa As Boolean = False, Optional ByVal ENTREGA As Boolean = True) As Boolean
            Dim pdfAberto As Boolean = False

            Try
                Utils.nomeArquivoPDF = nomeArquivoPDF
                Utils.dirArquivoREM = dirArquivoREM
                Utils.dirArquivoPDF = dirArquivoPDF
                Utils.nomeArquivoREM = nomeArquivoREM

                pdfAberto = Utils.GerarBoleto_Remessa(_boletos, gerarPDF, gerarRemessa, ENTREGA)
            Catch ex As Exception
                ' Rethrows as a plain Exception that carries only the original message.
                Throw New Exception(ex.Message)
            End Try

            Return pdfAberto
        End Function

#End Region

#Region "Rotinas"

        Public Sub AdicionaBoleto()
            With oFormBoleto
                ' The bank instance comes first because ContaBancaria and the cedente assignment
                ' on the next line both use _banco.
                _banco = Boleto2Net.Banco.Instancia(Boleto2Net.Bancos.BancoDoBrasil)
                _banco.Cedente = Utils.GerarCedente(Boleto.Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Cedente), ParentBoleto.Nome_Cedente, ParentBoleto.Convenio_Cedente, "", "", ParentBoleto.Logradouro_Cedente, "", ParentBoleto.Complemento_Cedente, ParentBoleto.Bairro_Cedente, ParentBoleto.Cidade_Cedente, ParentBoleto.UF_Cedente, ParentBoleto.CEP_Cedente, Utils.ContaBancaria(ParentBoleto.Agencia_Cedente, ParentBoleto.AgenciaDigito_Cedente, ParentBoleto.Conta_Cedente, ParentBoleto.ContaDigito_Cedente, _banco))
                Dim oBoleto As Boleto2Net.Boleto

                With .GridBoleto
                    ' The new boleto is read back from Utils.boleto right after this call, so
                    ' nothing else may call GerarBoleto in between.
                    Utils.GerarBoleto(_banco, Utils.GerarSacado(Boleto.Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Sacado), ParentBoleto.Nome_Sacado, "", ParentBoleto.Logradouro_Sacado, ParentBoleto.Numero_Sacado, ParentBoleto.Bairro_Sacado, ParentBoleto.Cidade_Sacado, ParentBoleto.UF_Sacado, ParentBoleto.CEP_Sacado), Nothing, ParentBoleto.DataDocumento, ParentBoleto.DataProcessamento, ParentBoleto.Vencimento, ParentBoleto.ValorDocumento, ParentBoleto.SeuNumero, ParentBoleto.Parcela, Decimal.Zero, Decimal.Zero, ParentBoleto.PercentualMulta, ParentBoleto.ValorMoraJuros, "?", Nothing, Nothing, Nothing, ParentBoleto.Mensagem)
                    oBoleto = Utils.boleto

                    ' Unlike Bradesco, the first nosso número cell holds the number alone. The
                    ' number joined to its check digit still fills a later column. The arguments
                    ' fill GridBoleto's columns by position.
                    .Rows.Add(ParentBoleto.logo, ParentBoleto.CodigoMora, ParentBoleto.Numero_Banco, ParentBoleto.Digito_Banco, ParentBoleto.Nome_Cedente, ParentBoleto.CodigoCedente, ParentBoleto.CodigoTransmissao, ParentBoleto.Agencia_Cedente, ParentBoleto.AgenciaDigito_Cedente, ParentBoleto.Conta_Cedente, ParentBoleto.ContaDigito_Cedente, ParentBoleto.Modalidade, ParentBoleto.Convenio_Cedente, ParentBoleto.ResponEmissao, Boleto.Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Cedente), ParentBoleto.TipoInscricao_Cedente, ParentBoleto.Logradouro_Cedente, ParentBoleto.Logradouro_Sacado, ParentBoleto.NumeroRes, ParentBoleto.Complemento_Cedente, ParentBoleto.Bairro_Cedente, ParentBoleto.Cidade_Cedente, ParentBoleto.UF_Cedente, ParentBoleto.CEP_Cedente, ParentBoleto.Telefone_Cedente, "", oBoleto.NossoNumero, ParentBoleto.CodigoCedente, oBoleto.CodigoBarra.CodigoDeBarras, oBoleto.CodigoBarra.LinhaDigitavel, ParentBoleto.TipoDocumento, ParentBoleto.Vencimento, ParentBoleto.DataDocumento, ParentBoleto.NumeroDocumento, ParentBoleto.TotalParcelas, ParentBoleto.Parcela, ParentBoleto.EspecieMod, ParentBoleto.EspecieDoc, ParentBoleto.Aceite, ParentBoleto.DataProcessamento, oBoleto.NossoNumero & "-" & oBoleto.NossoNumeroDV, ParentBoleto.Carteira, ParentBoleto.ValorDocumento, ParentBoleto.LocalPagamento, ParentBoleto.ValorMoraJuros, ParentBoleto.ValorDesconto, ParentBoleto.ValorAbatimento, ParentBoleto.DataMoraJuros, ParentBoleto.DataDesconto, ParentBoleto.DataProtesto, ParentBoleto.DataAbatimento, ParentBoleto.PercentualMulta, "", CInt(ParentBoleto.OcorrenciaOriginal), "", "", ParentBoleto.TextoLivre, ParentBoleto.Nome_Sacado, ParentBoleto.CEP_Sacado, Boleto.Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Sacado), ParentBoleto.Numero_Sacado, ParentBoleto.Complemento_Sacado, ParentBoleto.Bairro_Sacado, ParentBoleto.Cidade_Sacado, ParentBoleto.UF_Sacado, ParentBoleto.Email_Sacado, "", ParentBoleto.CaracTitulo, ParentBoleto.Pessoa_Sacado, oBoleto.NossoNumeroDV, ParentBoleto.numeroSequencia, ParentBoleto.origem, ParentBoleto.postoCop)
                End With

                BoletoSolar.oDataGrid = New DataGridView
                ' The new DataGridView is replaced at once by this form's grid, so the shared
                ' reference tracks the most recent instance's grid.
                BoletoSolar.oDataGrid = oFormBoleto.GridBoleto
                ' Any failure in Add replaces the shared collection with a new one that contains
                ' only this boleto.
                Try
                    BoletoSolar.oBoletos.Add(oBoleto)
                Catch ex As Exception
                    BoletoSolar.oBoletos = New Boleto2Net.Boletos
                    BoletoSolar.oBoletos.Add(oBoleto)
                End Try

            End With
        End Sub

        ''' <summary>
        ''' Rejects a list that is Nothing or empty. It then dispatches on the first line's length,
        ''' 240 or 400, and wraps the reader's result in RetornoGenerico.
        ''' </summary>
        Public Function LerArquivoRetorno(ByVal linhasArquivo As List(Of String)) As RetornoGenerico
            If linhasArquivo Is Nothing OrElse Not linhasArquivo.Any Then _
                Throw New ApplicationException("Arquivo informado é inválido.")

            If linhasArquivo.First.Length = 240 Then
                Dim leitor = New LeitorRetornoCnab240BancoDoBrasil(linhasArquivo)
                Dim retorno As RetornoCnab240 = leitor.ProcessarRetorno()
                Dim retornoGenerico = New RetornoGenerico(retorno)
                Return retornoGenerico
            ElseIf linhasArquivo.First.Length = 400 Then
                Dim leitor = New LeitorRetornoCnab400BancoDoBrasil(linhasArquivo)
                Dim retorno As RetornoCnab400 = leitor.ProcessarRetorno()
                Dim retornoGenerico = New RetornoGenerico(retorno)
                Return retornoGenerico
            Else
                ' Any other length, such as 399, is reported with that length in the message.
                Throw New Exception("Arquivo de RETORNO com " & linhasArquivo.First.Length & " posições, não é suportado.")
            End If

        End Function

#End Region

    End Class

End Namespace
