' Builds Sicoob bank slips from the data held by a parent BoletoSolar, writes them out as PDF and
' remittance files, and reads bank return files. AdicionaBoleto puts the payee on a Sicoob bank
' instance and has Utils build the slip. It then reads the slip back from Utils.boleto, adds a
' display row to the form's grid and appends the slip to the shared BoletoSolar.oBoletos
' collection. Imprimir copies file names and folders into shared Utils fields and then asks Utils
' to generate the output. LerArquivoRetorno picks a CNAB 240 or CNAB 400 reader from the length of
' the first line.
Imports Boleto2Net

Namespace Boleto
    Public Class Sicobi

        ''' <summary>
        ''' LerArquivoRetorno has a parameter with the same name, which hides this property inside
        ''' that method.
        ''' </summary>
        Public Property LinhasArquivo() As New List(Of String)

        Private m_Parent As BoletoSolar

        ''' <summary>
        ''' Set only by the constructor, because the setter is private; every slip field in
        ''' AdicionaBoleto comes from this object.
        ''' </summary>
        Public Property ParentBoleto() As BoletoSolar
            Get
                Return m_Parent
            End Get
            Private Set(value As BoletoSolar)
                m_Parent = value
            End Set
        End Property

        Private m_Modulo As CalcDigito = New CalcDigito

        ''' <summary>
        ''' variável que utiliza a classe CalcDigito
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Modulo() As CalcDigito
            Get
                Return m_Modulo
            End Get
            Set(value As CalcDigito)
                m_Modulo = value
            End Set
        End Property

        ''' <summary>
        ''' Classe contendo todos os dados da tela do boleto
        ''' </summary>
        ''' <remarks></remarks>
        Private oFormBoleto As New frmBoleto1

        Private oDVnn As String = ""

        ''' <summary>
        ''' Replaced with a fresh Sicoob bank instance on each AdicionaBoleto call, and that
        ''' instance gets the payee.
        ''' </summary>
        Private _banco As IBanco
        ''' <summary>
        ''' Imprimir has parameters with these same names, which hide these shared fields; Imprimir
        ''' writes its values into the Utils fields instead.
        ''' </summary>
        Friend Shared nomeArquivoREM As String
        Friend Shared nomeArquivoPDF As String
        Friend Shared dirArquivoREM As String
        Friend Shared dirArquivoPDF As String


        ''' <summary>
        ''' Stores the parent whose properties feed every slip and grid row built by this instance.
        ''' </summary>
        Sub New(ByVal parent As BoletoSolar)
            ParentBoleto = parent
        End Sub


        ''' <summary>
        ''' Returns whatever Utils.GerarBoleto_Remessa returns; gerarPDF and gerarRemessa choose
        ''' which outputs are produced.
        ''' </summary>
        Public Function Imprimir(_boletos As Boleto2Net.Boletos, dirArquivoREM As String,
                      nomeArquivoREM As String, dirArquivoPDF As String, nomeArquivoPDF As String,
                      Optional gerarPDF As Boolean = True, Optional gerarRemessa As Boolean = False,
                      Optional ENTREGA As Boolean = True) As Boolean

            Dim ok As Boolean = False

            ' The four Utils fields are shared, so they must hold this call's paths before
            ' GerarBoleto_Remessa runs.
            Try

                '/* Cria o arquivo temporario do PDF
                Utils.nomeArquivoPDF = nomeArquivoPDF
                Utils.dirArquivoREM = dirArquivoREM
                Utils.dirArquivoPDF = dirArquivoPDF
                Utils.nomeArquivoREM = nomeArquivoREM

                '/*
                ok = Utils.GerarBoleto_Remessa(_boletos, gerarPDF, gerarRemessa, ENTREGA, 0)

            Catch ex As Exception
                ' Any failure is rethrown as a plain Exception carrying only the original message,
                ' so callers cannot catch it by its original exception type.
                Throw New Exception(ex.Message)
            End Try

            Return ok

        End Function

        Public Sub AdicionaBoleto()

            With oFormBoleto

                _banco = Banco.Instancia(Bancos.Sicoob)

                Dim _cnab As Boleto2Net.Boleto
                ' Convenio_Cedente must have the form agreement-portfolio: "123456-1" gives
                ' numeroConvenio "123456" and carteira "1", and "12-3-4" gives "12" and "3". A
                ' value without a hyphen makes arrayConvenio(1) throw IndexOutOfRangeException.
                Dim arrayConvenio() As String = Split(ParentBoleto.Convenio_Cedente, "-")
                Dim numeroConvenio As String = arrayConvenio(0).ToString
                Dim carteira As String = arrayConvenio(1).ToString

                ' The bank account is built against the same _banco, so the payee and the account
                ' refer to one bank instance.
                _banco.Cedente = Utils.GerarCedente(Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Cedente),
                                                    ParentBoleto.Nome_Cedente,
                                                    numeroConvenio, carteira, "",
                                                    ParentBoleto.Logradouro_Cedente, "",
                                                    ParentBoleto.Complemento_Cedente, ParentBoleto.Bairro_Cedente,
                                                    ParentBoleto.Cidade_Cedente, ParentBoleto.UF_Cedente,
                                                    ParentBoleto.CEP_Cedente,
                                                    Utils.ContaBancaria(ParentBoleto.Agencia_Cedente,
                                                                        ParentBoleto.AgenciaDigito_Cedente,
                                                                        ParentBoleto.Conta_Cedente,
                                                                        ParentBoleto.ContaDigito_Cedente,
                                                                        _banco))

                Dim grid As DataGridView = .GridBoleto

                ' The payer is built inline from the parent's payer fields, and the return value
                ' is not used. The new slip is picked up from Utils.boleto on the next step, so
                ' nothing may call Utils in between.
                Utils.GerarBoleto(_banco,
                            Utils.GerarSacado(Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Sacado), ParentBoleto.Nome_Sacado,
                                      "", ParentBoleto.Logradouro_Sacado,
                                      ParentBoleto.Numero_Sacado, ParentBoleto.Bairro_Sacado, ParentBoleto.Cidade_Sacado,
                                      ParentBoleto.UF_Sacado,
                                      ParentBoleto.CEP_Sacado), Nothing,
                      ParentBoleto.DataDocumento, ParentBoleto.DataProcessamento, ParentBoleto.Vencimento,
                      ParentBoleto.ValorDocumento,
                      ParentBoleto.SeuNumero, ParentBoleto.Parcela, 0,
                            0, ParentBoleto.PercentualMulta, ParentBoleto.ValorMoraJuros,
                                                                                                             "?",
                                                                                                             Nothing, Nothing,
                      Nothing, ParentBoleto.Mensagem)


                ' Reads the slip that the GerarBoleto call just placed in the shared Utils.boleto.
                _cnab = Utils.boleto


                ' The argument order must match the column order of GridBoleto on frmBoleto1. The
                ' our-number value is built as NossoNumero & "-" & NossoNumeroDV: "0000123" and
                ' "4" give "0000123-4", which fills two columns. CInt on OcorrenciaOriginal throws
                ' if that value cannot be converted.
                grid.Rows.Add(ParentBoleto.logo,
                              ParentBoleto.CodigoMora, ParentBoleto.Numero_Banco, ParentBoleto.Digito_Banco,
                              ParentBoleto.Nome_Cedente,
                              ParentBoleto.CodigoCedente, ParentBoleto.CodigoTransmissao, ParentBoleto.Agencia_Cedente,
                              ParentBoleto.AgenciaDigito_Cedente,
                              ParentBoleto.Conta_Cedente, ParentBoleto.ContaDigito_Cedente, ParentBoleto.Modalidade,
                              ParentBoleto.Convenio_Cedente, ParentBoleto.ResponEmissao,
                              Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Cedente), ParentBoleto.TipoInscricao_Cedente,
                              ParentBoleto.Logradouro_Cedente, ParentBoleto.Logradouro_Sacado, ParentBoleto.NumeroRes,
                              ParentBoleto.Complemento_Cedente,
                              ParentBoleto.Bairro_Cedente, ParentBoleto.Cidade_Cedente, ParentBoleto.UF_Cedente,
                              ParentBoleto.CEP_Cedente, ParentBoleto.Telefone_Cedente,
                              "", _cnab.NossoNumero & "-" & _cnab.NossoNumeroDV, ParentBoleto.CodigoCedente,
                              _cnab.CodigoBarra.CodigoDeBarras,
                              _cnab.CodigoBarra.LinhaDigitavel, ParentBoleto.TipoDocumento, ParentBoleto.Vencimento,
                              ParentBoleto.DataDocumento,
                              ParentBoleto.NumeroDocumento, ParentBoleto.TotalParcelas, ParentBoleto.Parcela,
                              ParentBoleto.EspecieMod,
                              ParentBoleto.EspecieDoc, ParentBoleto.Aceite, ParentBoleto.DataProcessamento,
                              _cnab.NossoNumero & "-" & _cnab.NossoNumeroDV,
                              ParentBoleto.Carteira, ParentBoleto.ValorDocumento, ParentBoleto.LocalPagamento,
                              ParentBoleto.ValorMoraJuros,
                              ParentBoleto.ValorDesconto, ParentBoleto.ValorAbatimento, ParentBoleto.DataMoraJuros,
                              ParentBoleto.DataDesconto, ParentBoleto.DataProtesto,
                              ParentBoleto.DataAbatimento, ParentBoleto.PercentualMulta, "",
                              CInt(ParentBoleto.OcorrenciaOriginal), "", "",
                              ParentBoleto.TextoLivre, ParentBoleto.Nome_Sacado, ParentBoleto.CEP_Sacado,
                              Extencao.FormataCPFCNPJ_BOL(ParentBoleto.CNPJCPF_Sacado), ParentBoleto.Numero_Sacado,
                              ParentBoleto.Complemento_Sacado,
                              ParentBoleto.Bairro_Sacado, ParentBoleto.Cidade_Sacado, ParentBoleto.UF_Sacado,
                              ParentBoleto.Email_Sacado, "", ParentBoleto.CaracTitulo,
                              ParentBoleto.Pessoa_Sacado, _cnab.NossoNumeroDV, ParentBoleto.numeroSequencia,
                              ParentBoleto.origem, ParentBoleto.postoCop)

                ' Only clears the local reference; the row stays in the form's grid.
                grid = Nothing


                BoletoSolar.oDataGrid = New DataGridView
                ' The shared oDataGrid ends up pointing at this instance's form grid, so rows
                ' added over repeated calls can be seen through it.
                BoletoSolar.oDataGrid = oFormBoleto.GridBoleto

                ' If Add throws for any reason, including oBoletos being Nothing, a new collection
                ' is created holding only this slip, and any slips collected earlier are dropped.
                Try
                    BoletoSolar.oBoletos.Add(_cnab)
                Catch ex As Exception
                    BoletoSolar.oBoletos = New Boleto2Net.Boletos
                    BoletoSolar.oBoletos.Add(_cnab)
                End Try

            End With

        End Sub

        ''' <summary>
        ''' Only the first line decides the format; the chosen reader parses the whole list, and its
        ''' result is wrapped in RetornoGenerico.
        ''' </summary>
        Public Function LerArquivoRetorno(linhasArquivo As List(Of String)) As RetornoGenerico

            '-----------------------------
            'INI - Validação da origem dos dados para leitura do retorno
            '-----------------------------
            If linhasArquivo Is Nothing OrElse Not linhasArquivo.Any Then
                ' A null or empty list is rejected before First is called, which would otherwise
                ' throw.
                Throw New ApplicationException("Arquivo informado é inválido.")
            End If

            ' Line length picks the layout: 240 characters means CNAB 240 and 400 means CNAB 400.
            ' Both paths use the Banco do Brasil reader classes.
            If linhasArquivo.First.Length = 240 Then
                Dim leitor As LeitorRetornoCnab240BancoDoBrasil = New LeitorRetornoCnab240BancoDoBrasil(linhasArquivo)
                Dim RetornoCnab240 As RetornoCnab240 = leitor.ProcessarRetorno()
                Dim RetornoGenerico As New RetornoGenerico(RetornoCnab240)
                Return RetornoGenerico
            ElseIf linhasArquivo.First.Length = 400 Then
                Dim leitor As LeitorRetornoCnab400BancoDoBrasil = New LeitorRetornoCnab400BancoDoBrasil(linhasArquivo)
                Dim RetornoCnab400 As RetornoCnab400 = leitor.ProcessarRetorno()
                Dim RetornoGenerico As New RetornoGenerico(RetornoCnab400)
                Return RetornoGenerico
            Else
                ' Any other length is rejected and the length is put in the message; a
                ' 398-character first line gives "Arquivo de RETORNO com 398 posições, não é
                ' suportado."
                Throw New Exception("Arquivo de RETORNO com " & linhasArquivo.First.Length & " posições, não é suportado.")
            End If

        End Function

    End Class

End Namespace
