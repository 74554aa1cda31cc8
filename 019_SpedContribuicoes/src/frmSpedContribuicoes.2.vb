' Loads the data the SPED contributions form works from and collects the accountant details it
' needs. Loader methods fill shared DataTable fields with people, NF-e/NFC-e/SAT and service
' documents, internal operations, and ES document items for the range from dtInicio to dtFim, and
' build a DataView over the result when rows come back. DadosConfiguracaoEmpresa reads
' configuration keys from dtConfigGeral. When the accountant code, CRC or CPF is missing it
' prompts the user and writes the keys back, and it always ends by calling DadosChaveLocal. The
' accountant lookup depends on ChamaFormPesquisaPessoa and DadosPessoaRapido filling dtPessoa, and
' EnviarEmail later mails the file named in txtEFD to the accountant address found during
' configuration.
Imports Extencoes_Solar.Solar.Extencao
Imports Sped.Contribuicoes.SPED
Imports SpedPisCofins
Imports System.IO
Imports Key.Entidades
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Key.Auxiliar.TransporteDeDadosFormulario
Imports Key.BLL
Imports System.Reflection
Imports Key.Entidades.Entidades
Imports System.Threading
Imports Key.Entidades.Itens
Imports Solar.Core
Imports Solar.Core.Envelope
Imports Solar.Core.Interpretador
Imports SpedPisCofins.Base
Imports Cadastro.Entidades
Imports System.Math
Imports Wait.BLL
Imports VIew.Cadastros
Imports Key.Auxiliar


Partial Public Class frmSpedContribuicoes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its trimmed text is used as the path of the single attachment sent by EnviarEmail.
    ''' </summary>
    Public WithEvents txtEFD As Solar.Core.SolarTextBox_






    ''' <summary>
    ''' Loads every person record into dtPessoas and dvPessoas. No property of the four filter
    ''' entities is set, so the query gets no id, name, CNPJ or IE filter, unlike DadosPessoaRapido.
    ''' </summary>
    Public Sub CarregaPessoas()

        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor


            ' The BO reads its filters from these four shared fields, so they must be assigned
            ' before ObterRelacaoClientes is called.
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtPessoas = _ObterRelacaoPessoas.ObterRelacaoClientes()

            dvPessoas = New DataView(dtPessoas)
        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox(titulo:="Erro Inesperado.", texto:=ex.Message)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            ' Only this catch replaces the exception text with a fixed support message. The other
            ' two catches show ex.Message directly.
            frmModalGlobal = New MetroMessageBox(titulo:="Problemas ao Coletar informações de Pessoas.", texto:="Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados.
Informe o problema ao Suporte.")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox(titulo:="Erro.", texto:=ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and on error, so the shared filter fields are Nothing again after
            ' each call.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Sub CarregaSaidas(Optional ByVal merge As Boolean = False)
        Try
            _ObterRelacaoFatura = New ObterRelacaoFaturaBo
            ' Asks for NF-e, NFC-e and SAT documents between the two pickers, with cancelled,
            ' converted and both sale types included.
            dtSaidas = _ObterRelacaoFatura.ObterRelacaoFatura(ObterRelacaoFaturaBo.TipoDoc.NFe_e_NFCe_e_SAT, ObterRelacaoFaturaBo.TipoVenda.Ambos, ObterRelacaoFaturaBo.Canceladas.Ambos, dtInicio.Value, dtFim.Value, convertidas:=ObterRelacaoFaturaBo.Convertidas.Ambos)
            ' On an empty result dvSaidas is not rebuilt and keeps whatever view it held before.
            ' dtSaidas, however, always holds the latest result.
            If dtSaidas.Rows.Count > 0 Then
                dvSaidas = New DataView(dtSaidas)
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox(titulo:="Erro.", texto:=ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFatura = Nothing
        End Try
    End Sub

    Public Sub CarregaSaidasServicos(Optional ByVal merge As Boolean = False)
        Try
            _ObterRelacaoFatura = New ObterRelacaoFaturaBo
            ' Same query as CarregaSaidas, but restricted to NFs documents with tpNota 1. The
            ' result goes into the separate dtSaidasS and dvSaidasS fields.
            dtSaidasS = _ObterRelacaoFatura.ObterRelacaoFatura(ObterRelacaoFaturaBo.TipoDoc.NFs, ObterRelacaoFaturaBo.TipoVenda.Ambos, ObterRelacaoFaturaBo.Canceladas.Ambos, dtInicio.Value, dtFim.Value, convertidas:=ObterRelacaoFaturaBo.Convertidas.Ambos, tpNota:=1)

            If dtSaidasS.Rows.Count > 0 Then
                dvSaidasS = New DataView(dtSaidasS)
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox(titulo:="Erro.", texto:=ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFatura = Nothing
        End Try
    End Sub

    Public Sub CarregaCOIS()
        Try
            _ObterRelacaoCoi = New ObterOperacoesInternasBo
            ' Only the table is filled here. No DataView is built for dtCOI.
            dtCOI = _ObterRelacaoCoi.ObterOperacoesInternas()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox(titulo:="Erro.", texto:=ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCoi = Nothing
        End Try
    End Sub

    Public Sub CarregaProdutosCompras(Optional ByVal merge As Boolean = False)
        Try

            _ObterPessoaDocumento = New ObterDadosDocumentoBo

            ' Clearing first means a period with no product rows leaves the current table empty
            ' instead of holding the previous period's items.
            dtProdutosESV.Clear()
            dtProdutosESV.Clear()

            ' FormatDateTime with ShortDate and then CDate drops the time part, so both bounds are
            ' passed at midnight. Items and NotasEnvenenadas are both requested as True.
            dsGeneric = _ObterPessoaDocumento.ObterDadosDocumento(CDate(FormatDateTime(dtInicio.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtFim.Value, DateFormat.ShortDate)), tipo:=ObterDadosDocumentoBo.TipoDoc.ES,
                  itens:=True, NotasEnvenenadas:=True)

            ' The returned DataSet must contain a table named ES_PRODUTOS, otherwise Tables
            ' returns Nothing and reading Rows throws into the catch.
            If dsGeneric.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                dtProdutosESV = dsGeneric.Tables("ES_PRODUTOS")
                dvProdutosESV = New DataView(dtProdutosESV)
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox(titulo:="Erro.", texto:=ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCoi = Nothing
        End Try
    End Sub

    Public Sub ChamaFormPesquisaPessoa()
        Try
            ' The wait window is closed before ShowDialog so it does not stay up over the modal
            ' search form. The Finally closes it again in case an exception occurs before that
            ' point.
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormPessoa = New frmConsultaPessoas
            ' The search form receives the same configuration, user and company as this form.
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada

            Wait.BLL.Wait.Close()

            oFormPessoa.ShowDialog()

            ' Val turns an empty or non-numeric code into 0, so closing the search without
            ' choosing someone leaves dtPessoa as it was.
            If Val(oFormPessoa.CClifor) > 0 Then
                DadosPessoaRapido(CClifor:=CInt(oFormPessoa.CClifor))
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox(titulo:="Erro.", texto:=ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the accountant and period settings from configuration keys and prompts until they are
    ''' filled in. Keys 68, 69 and 72 each allow three failed attempts, and after the third the End
    ''' statement stops the whole application. Key 626 is created with "0" when it is absent. For
    ''' keys 472 to 482, each value naming an existing file is added to listaEmpresasEFD.
    ''' </summary>
    Public Sub DadosConfiguracaoEmpresa()

        Dim _PATH As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper)

        Try

            If Not DadosEmpresaLogada Is Nothing Then
                cgc = PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim)
            End If

            ' The configuration table is only loaded from the database when no caller has supplied
            ' it already.
            If dtConfigGeral Is Nothing Then
                Dim _ObterValorChaveConfigBo As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave
            End If

            ' This single view is reused for every key below by changing RowFilter. It stays bound
            ' to the table it was built on even after dtConfigGeral is reassigned further down.
            dv = New DataView(dtConfigGeral)
            filtro = "CHAVE = 247"
            dv.RowFilter = filtro

            If dv.Count > 0 Then

                emailContador = dv(0).Row("Dados").ToString()

                ' An invalid address is stored as an empty string, so EnviarEmail would then send
                ' to an empty recipient.
                If Not ValidaEmail2(emailContador) Then
                    emailContador = ""
                End If

            Else
                emailContador = ""
            End If
            Email_Contador = emailContador

            Dim cont As Integer = 0

            '68
            filtro = "CHAVE = 68"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                ' Val reads the leading digits only. A value such as "12A" gives 12, and a blank
                ' gives 0, which triggers the prompt.
                codigoContador = Val(dv(0).Row("Dados").ToString)
            Else
                codigoContador = 0
            End If

            If codigoContador = 0 Then
' Reached either directly when key 68 is 0, or by GoTo from the else branch when the configured
' code finds no person. In that second case cont starts at 0.
next1:

                frmModalGlobal = New Solar.Core.MetroMessageBox("Contador não Configurado.", "Você precisa informar o código do Contador no Sistema.
Chave de Configuração 68.", 6)
                frmModalGlobal.ShowDialog()

                ' The person chosen in the search is expected in dtPessoa. An empty table counts
                ' as a failed attempt.
                ChamaFormPesquisaPessoa()

                If dtPessoa.Rows.Count = 0 Then
                    cont = cont + 1
                    If cont = 3 Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox(titulo:="Erro ESPERADO.", texto:="Você não INFORMOU UM CONTADOR VÁLIDO para iniciarmos e suas tentativas de fazer isso se esgotaram.
Vamos parar um pouco para te dar tempo de rever os cadastros antes de prosseguir.")
                        frmModalGlobal.ShowDialog()
                        End
                    Else
                        GoTo next1
                    End If
                Else

                    Dim _AlterarValorKey_Sys As New AlterarValorKey_SysBo
                    Dim RetornoClie As Boolean

                    ' The chosen person's CClifor is saved as key 68. dtConfigGeral is then
                    ' reloaded so later readers of the table see the new value.
                    RetornoClie = _AlterarValorKey_Sys.AlterarValorKey_Sys(dtPessoa.Rows(0).Item("CClifor").ToString, "68")

                    If Not RetornoClie Then
                        Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                    End If

                    Dim _ObterValorChaveConfigBo As New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave
                    _ObterValorChaveConfigBo = Nothing

                    _AlterarValorKey_Sys = Nothing

                    codigoContador = Val(dtPessoa.Rows(0).Item("CClifor").ToString)
                    dtContador = dtPessoa

                    GC.Collect()

                End If

            Else

                ' Looks up the configured code directly. If no row comes back, control jumps into
                ' the prompt block above.
                DadosPessoaRapido(CClifor:=codigoContador)

                If dtPessoa.Rows.Count = 0 Then
                    GoTo next1
                Else
                    dtContador = dtPessoa
                End If

            End If

            Dim cont2 As Integer = 0

            '69
            filtro = "CHAVE = 69"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                crccontador = dv(0).Row("Dados").ToString
            Else
                crccontador = ""
            End If

            If crccontador.Trim = "" Then
next2:
                ' The CRC is only kept in crccontador here. Unlike keys 68 and 72, it is not
                ' written back to configuration.
                frmModalGlobalImput = New MetroImputBox(titulo:="Informe CRC do ", texto:=" CONTADOR (Chave Config. 69)")
                frmModalGlobalImput.ShowDialog()

                If frmModalGlobalImput.Text.Trim <> "" Then
                    crccontador = frmModalGlobalImput.Text.Trim
                End If

                If crccontador.Trim = "" Then
                    cont2 = cont2 + 1
                    If cont2 = 3 Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox(titulo:="Erro ESPERADO.", texto:="Você não INFORMOU UM CRC para o CONTADOR para iniciarmos e suas tentativas de fazer isso se esgotaram.
Vamos parar um pouco para te dar tempo de rever as configurações antes de prosseguir.")
                        frmModalGlobal.ShowDialog()

                        End
                    Else
                        GoTo next2
                    End If

                End If

            End If

            Dim cont3 As Integer = 0

            '72
            filtro = "CHAVE = 72"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                CPF_Contador = dv(0).Row("Dados").ToString

                ' A stored value that fails CPF validation is cleared so the prompt below runs. A
                ' valid one is written back to key 72 and the table is reloaded.
                If Not validaCPF(CPF_Contador) Then
                    CPF_Contador = ""
                Else

                    Dim _AlterarValorKey_Sys As New AlterarValorKey_SysBo
                    Dim RetornoClie As Boolean

                    RetornoClie = _AlterarValorKey_Sys.AlterarValorKey_Sys(CPF_Contador, "72")

                    If Not RetornoClie Then
                        Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                    End If

                    Dim _ObterValorChaveConfigBo As New ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave
                    _ObterValorChaveConfigBo = Nothing

                    _AlterarValorKey_Sys = Nothing

                    GC.Collect()

                End If



            Else
                CPF_Contador = ""
            End If

            If CPF_Contador.Trim = "" Then
next3:

                frmModalGlobalImput = New MetroImputBox(titulo:="Informe o CPF do ", texto:=" CONTADOR (Chave Config. 72)")
                frmModalGlobalImput.ShowDialog()

                If frmModalGlobalImput.Text.Trim <> "" Then
                    ' Only a CPF that passes validaCPF is saved to key 72. An invalid one is still
                    ' kept in CPF_Contador, so it is non-empty and the retry check below does not
                    ' count it as a failure.
                    CPF_Contador = frmModalGlobalImput.Text.Trim

                    If validaCPF(CPF_Contador) Then

                        Dim _AlterarValorKey_Sys As New AlterarValorKey_SysBo
                        Dim RetornoClie As Boolean

                        RetornoClie = _AlterarValorKey_Sys.AlterarValorKey_Sys(CPF_Contador, "72")

                        If Not RetornoClie Then
                            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                        End If

                        Dim _ObterValorChaveConfigBo As New ObterValorChaveConfigBo
                        dtConfigGeral = New DataTable
                        dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave
                        _ObterValorChaveConfigBo = Nothing

                        _AlterarValorKey_Sys = Nothing

                        GC.Collect()

                    End If
                End If

                If CPF_Contador.Trim = "" Then
                    cont3 = cont3 + 1
                    If cont3 = 3 Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox(titulo:="Erro ESPERADO.", texto:="Você não INFORMOU O CPF para o CONTADOR para iniciarmos e suas tentativas de fazer isso se esgotaram.
Vamos parar um pouco para te dar tempo de rever as configurações antes de prosseguir.")
                        frmModalGlobal.ShowDialog()

                        End
                    Else
                        GoTo next3
                    End If

                End If

            End If

            '626 VALOR DA ULTIMA APURACAO TRANSPORTADA.

            filtro = "CHAVE = 626"
            dv.RowFilter = filtro

            ' When key 626 is missing it is inserted with dados "0", and valorUltimaApuracao is
            ' left untouched in this branch.
            If dv.Count = 0 Then
                Try
                    _IncluirKey_SysBo = New IncluirKey_SysBo

                    Dim _Retorno_ As Boolean

                    _Retorno_ = _IncluirKey_SysBo.IncluirKey_SysBo(626, chave:="VALOR DA ULTIMA APURACAO TRANSPORTADA",
                    dados:="0", restrito:=False)

                    If Not _Retorno_ Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 626",
                     "VALOR DA ULTIMA APURACAO TRANSPORTADA
INCLUA MANUALMENTE.", 6)
                        frmModalGlobal.ShowDialog()
                    End If

                Catch ex As IncluirKey_SysExceptions
                    frmModalGlobal = New Solar.Core.MetroMessageBox(titulo:="Erro Inesperado.", texto:=ex.Message)
                    frmModalGlobal.ShowDialog()
                Finally
                    _IncluirKey_SysBo = Nothing
                    GC.Collect()
                End Try
            Else
                ' Example: "0" or a blank value takes the else branch and gives FormatNumber(0,
                ' 2). A positive value is passed through isNumero and formatted with two decimal
                ' places.
                If Val(dv(0).Row("Dados").ToString) > 0 Then
                    valorUltimaApuracao = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dv(0).Row("Dados").ToString), 2)
                Else
                    valorUltimaApuracao = FormatNumber(0, 2)
                End If
            End If


            Dim i As Integer = 0
            ' Keys 472 to 482 inclusive are eleven slots. A slot is added only when the key exists
            ' and its value is a path to an existing file, so missing or stale entries are skipped
            ' silently.
            For i = 472 To 482
                filtro = "CHAVE = " & i
                dv.RowFilter = filtro
                If dv.Count > 0 Then

                    If File.Exists(dv(0).Row("Dados").ToString) Then
                        listaEmpresasEFD.Add(dv(0).Row("Dados").ToString)
                    End If

                End If

            Next

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox(titulo:="Erro.", texto:=ex.Message)
            frmModalGlobal.ShowDialog()
        Finally

            ' Runs whether configuration succeeded or failed, so DadosChaveLocal always follows
            ' this method.
            DadosChaveLocal()

        End Try
    End Sub

    ''' <summary>
    ''' Builds and sends one e-mail with the EFD file as its attachment. The sender address comes
    ''' from key 49, the sender name from key 54, and the only recipient is emailContador from
    ''' DadosConfiguracaoEmpresa.
    ''' </summary>
    Public Sub EnviarEmail()

        Dim RetornoEmail As Boolean = False

        Try
            Dim EmailRemetenteString As String = ""
            Dim NomeRemetente As String = ""


            Dim DV3 As New DataView

            DV3 = New DataView(dtConfigGeral)

            Dim filtro2 As String = "CHAVE = 49"
            DV3.RowFilter = filtro2

            ' A missing key 49 or 54 leaves the sender address or name as an empty string, not
            ' Nothing.
            If DV3.Count > 0 Then
                EmailRemetenteString = DV3(0).Row("Dados").ToString

            End If

            Dim filtro3 As String = "CHAVE = 54"
            DV3.RowFilter = filtro3

            If DV3.Count > 0 Then
                NomeRemetente = DV3(0).Row("Dados").ToString

            End If

            emailUD = New EmailUnidanfe.BLL.emailExt()


            emailUD.DadosEmpresaLogada = DadosEmpresaLogada
            emailUD.executavelUninfe = executavelUninfe

            emailUD.EmailRemetente = EmailRemetenteString
            emailUD.NomeRemetente = NomeRemetente

            ' The e-mail component takes recipients and attachments as ToolStripComboBox item
            ' lists, so plain combo boxes are built just to carry the values.
            Dim EmailsDestinatarios As New ToolStripComboBox

            EmailsDestinatarios.Items.Add(emailContador)

            emailUD.Destinatarios = EmailsDestinatarios
            emailUD.Assunto = "SPED FISCAL " & DadosEmpresaLogada.NEmpr & "- CNPJ : " & DadosEmpresaLogada.CGC & " - PERIODO : " & dtInicio.Text & " a " & dtFim.Text

            Dim MensagemEmail As String

            MensagemEmail = "Este email foi enviado com conteúdo em anexo.
Favor Conferir o(s) anexo(s) e confirmar o recebimento deste email para que o mesmo sirva de protocolo para esta conversa."

            MensagemEmail = MensagemEmail & vbCrLf & "SPED FISCAL " & DadosEmpresaLogada.NEmpr & "- CNPJ : " & DadosEmpresaLogada.CGC & " - PERIODO : " & dtInicio.Text & " a " & dtFim.Text

            Dim dir As String = Path.GetTempPath()

            Dim Anexos As New ToolStripComboBox

            Anexos.Items.Add(txtEFD.Text.Trim)

            emailUD.Anexo = Anexos

            ' The period argument joins Month and Year with no separator or padding. For example,
            ' a start in month 3 gives "3" followed by the four year digits.
            RetornoEmail = emailUD.CriarEmailUnidanfe(dtConfigGeral, Anexos, EmailsDestinatarios, "SPED FISCAL.", "PERIODO : " & Month(FormatDateTime(dtInicio.Value, DateFormat.ShortDate)) & Year(dtInicio.Value), ".pdf")


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox(titulo:="Erro ao processar o email.", texto:=ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            ' The success message depends only on the return value. If an exception was thrown,
            ' RetornoEmail is still False and only the error box appears.
            If RetornoEmail Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece estar OK.", "Seu email parece ter sido enviado com Sucesso.", 0)
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Opacity goes 0, 0.5 and 1.0 with a 2 ms pause after each step. The next value, 1.5, exceeds
    ''' 1.1 and ends the loop, leaving the form fully opaque.
    ''' </summary>
    Public Sub fade_in()
        Dim op As Double
        op = 0
        While op <= 1.1
            Me.Opacity = op
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            op += 0.5
        End While
    End Sub

    ''' <summary>
    ''' Fills dtPessoa with people matching the given filters. Only a positive CClifor and non-blank
    ''' name, trade name, CNPJ or IE are applied, so DadosPessoaRapido(CClifor:=15) filters by id
    ''' alone. On an exception the message is shown and dtPessoa keeps its previous contents.
    ''' </summary>
    Public Sub DadosPessoaRapido(Optional ByVal CClifor As Integer = 0, Optional ByVal NPessoa As String = "", Optional ByVal nFant As String = "", Optional ByVal sCNPJ As String = "", Optional ByVal mIE As String = "")
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo

            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            If CClifor > 0 Then
                _Pessoa.IdClifor = CClifor
            End If

            If NPessoa.Trim <> "" Then
                _Pessoa.NCliFor = NPessoa
            End If


            If nFant.Trim <> "" Then
                _Pessoa.Fant = nFant
            End If

            ' CNPJ and IE are set on the Cliente filter and trimmed. Name and trade name go on
            ' Pessoa untrimmed.
            If sCNPJ.Trim <> "" Then
                _Cliente.Cgc = sCNPJ.Trim
            End If

            If mIE.Trim <> "" Then
                _Cliente.IE = mIE.Trim
            End If

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes()

        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox(titulo:="Erro Inesperado.", texto:=ex.Message)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox(titulo:="Problemas ao Coletar informações de Pessoas.", texto:="Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados.
Informe o problema ao Suporte.")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox(titulo:="Erro.", texto:=ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            ' The shared filter fields are cleared after every call, so CarregaPessoas and this
            ' method never see each other's filters.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub


End Class
