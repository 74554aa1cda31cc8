' Loads the customer chosen for the service invoice on this form and decides whether a sale to
' that customer may go ahead. RelacaoPessoa looks the person up by name or code and writes the
' result into the shared dtPessoa table. It then fills txtCClifor and sets each indicator picture,
' with a Tag letter matching the icon colour. VerificaRestricoes later reads dtPessoa row 0, dtCOI
' and txtVTotal. It returns False with a reason in MotivoBloqueio when a configured rule stops the
' sale, and may also save a Lock/NHabil status on the person. RelacaoPessoa must therefore have
' found a person before VerificaRestricoes runs its customer checks.
#Region "Option/Imports"
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Core
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Key.Entidades
#End Region

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form

#Region "Atributos Restrições"

    ' Matendo objeto de tela e controles.

    ' Atributo extraido da Chave de Configuração de Nr 549 "Validar Sistuação de Cliente em Vendas.

    ' Atributo contem informação sobre o bloqueio de pessoas em vendas

    ' Atributo extraido da Chave de Configuração de Nr 586 "Bloquear em vendas Acima de.

    ' Atributo extraido da Chave de Configuração de Nr 590 "Bloquear Clientes com Parcelas abertas a mais de .

    ' Atributo extraido da Chave de Configuração de Nr 562.
    ' Utilizado para definir se cadastros "Bloqueados" ou "Desabilitados" serão vistos ou não.

    ' Matendo pessoa que deu origem à esta operação.

    ' Armazenando Data View

    ' Manipular Cliente a ser alterado.

#End Region

    ''' <summary>
    '''     Procedimento responsável em pesquisar e carregar informações do cliente que será inputado o documento fiscal
    ''' </summary>
    Public Sub RelacaoPessoa(Optional CClifor As Integer = 0, Optional NCLifor As String = "")

        ' dvDOI is cleared on every call, including the early exits below, so no earlier data view
        ' survives a new lookup.
        dvDOI = Nothing

        Try

            ' Stops only when both inputs are empty: RelacaoPessoa(0, "") just clears the box,
            ' while RelacaoPessoa(0, "ANA") goes on to search by name.
            If NCLifor.Trim = "" Then
                If CClifor <= 0 Then
                    txtCClifor.Text = ""
                    Exit Sub
                End If
            End If


            ' Carregar informações do Cliente que estará recebendo esta NFe.
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            ' New entity objects are built on each call and handed to the business object. The
            ' Finally block sets them back to Nothing.
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            ' The name takes precedence: when both a name and a code are passed, only NCliFor is
            ' set and the code is ignored.
            If NCLifor.Trim = "" Then
                _Pessoa.IdClifor = CClifor
            Else
                _Pessoa.NCliFor = NCLifor.Trim
            End If

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            ' No extra filters are passed here, so the only criteria set for the query are on the
            ' _Pessoa assigned above.
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            ' A Nothing result is turned into ObterRelacaoClientesExceptions, so its handler below
            ' resets every indicator icon.
            If dtPessoa Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            End If

            ' Only row 0 is used from here on and in VerificaRestricoes; if more rows come back,
            ' the rest are ignored.
            If dtPessoa.Rows.Count > 0 Then

                ' The e-mails are loaded before the blocked-view check, so they are loaded even
                ' when the view is refused right after.
                RelacionaEmailsPessoa()

                ' Both settings must be on for the view to be refused. In that case dtPessoa is
                ' set to Nothing and the indicator icons are left as they were.
                If usarBloqueioEmVendas = True Then
                    If bloquarVisaoClientesBloqueados = 1 Then
                        ' CBool on a DBNull column throws InvalidCastException, which the general
                        ' Exception handler below catches and shows.
                        If CBool(dtPessoa.Rows(0).Item("Lock")) OrElse CBool(dtPessoa.Rows(0).Item("NHabil")) OrElse CBool(dtPessoa.Rows(0).Item("Desab")) Then
                            frmModalGlobal = New MetroMessageBox("Visão BLOQUEADA.", "O Sistema foi configurado para não permitir que Cadastros de Pessoas com Situação" & vbCrLf &
                                                                  "Bloqueada ou Desabilitada fossem vistos no módulo de Fatura." & vbCrLf &
                                                                  "Esta situação pode ser contornada pela Chave de Configuração 562.",
                                                                  6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            txtCClifor.Text = ""
                            dtPessoa = Nothing
                            Exit Sub
                        End If
                    End If
                End If


                ' The box shows the code passed through ZeroFill with width 5, then two spaces,
                ' then the name. VerificaRestricoes reads the first five characters back as
                ' IdClifor, so this prefix width must not change.
                txtCClifor.Text = ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString

                ' Tags follow the icon colour: "p" black, "v" green, "vv" red, "a" blue. The
                ' billing address turns green only when both EndCob and BairCob are filled; either
                ' one blank leaves it black.
                picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                picEnderecoCobranca.Tag = "p"
                If dtPessoa.Rows(0).Item("EndCob").ToString <> "" Then
                    If dtPessoa.Rows(0).Item("BairCob").ToString <> "" Then
                        picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                        picEnderecoCobranca.Tag = "v"
                    End If
                End If

                ' Any non-empty observation text marks the notes icon green.
                If dtPessoa.Rows(0).Item("Obs").ToString <> "" Then
                    picObsdoCliente.Image = My.Resources.detalhes128Verde
                    picObsdoCliente.Tag = "v"
                Else
                    picObsdoCliente.Image = My.Resources.detalhes128Preto
                    picObsdoCliente.Tag = "p"
                End If


                ' A positive FatuAcimaDE value marks the icon red; for example "1500" gives "vv".
                If isNumero(dtPessoa.Rows(0).Item("FatuAcimaDE").ToString) > 0 Then
                    picFaturarAcima.Image = My.Resources.faturarAcimade128Vermelho
                    picFaturarAcima.Tag = "vv"
                Else
                    picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                    picFaturarAcima.Tag = "p"
                End If


                ' Only "A", "B" and "C" are handled. Any other non-empty Conc value matches no
                ' case, so picVIp keeps the image and Tag from the previous customer.
                If dtPessoa.Rows(0).Item("Conc").ToString <> "" Then
                    Select Case dtPessoa.Rows(0).Item("Conc").ToString
                        Case "A"
                            picVIp.Image = My.Resources.vip128Azul
                            picVIp.Tag = "a"
                        Case "B"
                            picVIp.Image = My.Resources.vip128Verde
                            picVIp.Tag = "v"
                        Case "C"
                            picVIp.Image = My.Resources.vip128Vermelho
                            picVIp.Tag = "vv"
                    End Select
                Else
                    picVIp.Image = My.Resources.vip128Preto
                    picVIp.Tag = "p"
                End If


                ' Situação de Bloqueio ou Não com a Empresa
                If CBool(dtPessoa.Rows(0).Item("Lock")) Then
                    ' Only Lock drives this status icon; NHabil and Desab do not change it here.
                    picStatus.Image = My.Resources.StatusBloqueado128
                    picStatus.Tag = "vv"
                Else
                    picStatus.Image = My.Resources.StatusOK128
                    picStatus.Tag = "v"
                End If


                ' Adicionar a Importação de Possível Endereço Alternativo na Fatura.
                ' Nota Fiscal.
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                picFazendaCliente.Tag = "p"
                ' Locations are searched with the code taken from the found row, not the argument,
                ' so a lookup by name also works. Any returned row turns the icon green.
                _LocalCliente = New ObterLocalClienteBo
                dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0).Item("CClifor").ToString), "", 0, "", "", "")
                If Not dtLocalCliente.Rows.Count = 0 Then
                    picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                    picFazendaCliente.Tag = "v"
                End If
            Else
                ' When no person is found, only the billing and location icons and the text box
                ' are reset. The notes, VIP, limit and status icons keep their previous state.
                picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                picEnderecoCobranca.Tag = "p"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                picFazendaCliente.Tag = "p"
                txtCClifor.Text = ""
            End If


        Catch ex As AlterarClienteExceptions
            ' Unlike the two handlers below, this one leaves every indicator as it is.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Não mudar situação do cliente.


        Catch ex As ObterRelacaoClientesExceptions
            ' Informar erro em tela e sugerir ao suporte corrigir...
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf &
                                                                  "Informe o problema ao Suporte.",
                                                                  2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' After a failed query, all six indicators are reset to black or undefined so no icon
            ' from the previous customer stays on screen.
            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
            picEnderecoCobranca.Tag = "p"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            picFazendaCliente.Tag = "p"
            picObsdoCliente.Image = My.Resources.detalhes128Preto
            picObsdoCliente.Tag = "p"
            picVIp.Image = My.Resources.vip128Preto
            picVIp.Tag = "p"
            picFaturarAcima.Image = My.Resources.faturarAcimade128preto
            picFaturarAcima.Tag = "p"
            picStatus.Image = My.Resources.StatusNaoDefinido128
            picStatus.Tag = "p"

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
            picEnderecoCobranca.Tag = "p"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            picFazendaCliente.Tag = "p"
            picObsdoCliente.Image = My.Resources.detalhes128Preto
            picObsdoCliente.Tag = "p"
            picVIp.Image = My.Resources.vip128Preto
            picVIp.Tag = "p"
            picFaturarAcima.Image = My.Resources.faturarAcimade128preto
            picFaturarAcima.Tag = "p"
            picStatus.Image = My.Resources.StatusNaoDefinido128
            picStatus.Tag = "p"

        Finally

            ' Finally runs on every exit, including the Exit Sub paths inside Try. It also clears
            ' _AlterarDadosSeletivosPessoaBo, which VerificaRestricoes may have set.
            _AlterarDadosSeletivosPessoaBo = Nothing
            _LocalCliente = Nothing
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

#Region "Verifica Restrições"
    ''' <summary>
    ''' Returns True when the sale may continue. The checks run in this order: high value on credit,
    ''' locked account, credit limit, overdue installments, inactivity. The first rule that fails
    ''' sets MotivoBloqueio and returns False. After an exception it returns False with
    ''' MotivoBloqueio left empty.
    ''' </summary>
    Private Function VerificaRestricoes() As Boolean
        ' Starts as True. It is overwritten only by the save on the auto-block paths, which return
        ' False themselves, so reaching the end returns True unless the Catch ran.
        Dim original As Boolean = True
        ' Cleared first so a reason from an earlier call cannot be shown for this one.
        MotivoBloqueio = ""
        Try


            ' Verificars se a Pessoa dest Operação interna está bloqueada para vendas.
            If dtCOI Is Nothing Then Return True

            ' A missing dtCOI skips every check and returns True. An empty one raises this
            ' exception, so the Catch shows it and the function returns False.
            If dtCOI.Rows.Count = 0 Then
                Throw New Exception("Por favor, faça o procedimento correto que é." & vbCrLf &
                                    "Escolher uma operação interna.;" & vbCrLf &
                                    "Escolher um cliente.;" &
                                    "Adicionar produtos.;" & vbCrLf &
                                    " entre outros, etc...")
            End If

            ' Se a Operação Interna For Diversos ou Devolução não bloquear em Vendas.
            If Not CBool(dtCOI.Rows(0).Item("Devol")) AndAlso Not CBool(dtCOI.Rows(0).Item("Diverso")) AndAlso Not CBool(dtCOI.Rows(0).Item("Transf")) Then
                ' Every customer rule below also needs the global blocking setting; when it is
                ' off, any non-exempt operation passes.
                If usarBloqueioEmVendas = True Then
                    Dim DescPf As Double = 0

                    DescPf = isNumero(dtPessoa.Rows(0).Item("Adesc").ToString)

                    ' Validar Vendas acima  de um determinado valor.
                    ' Chave de Configuração 586.
                    If bloquearVendasquandooValorforSueriorA > 0 Then
                        ' Example: limit 5000 and total 6000 block the sale only when the
                        ' operation is APrazo. A cash operation with the same numbers goes on to
                        ' the next checks.
                        If isNumero(txtVTotal.Text.Trim) > bloquearVendasquandooValorforSueriorA Then
                            If CBool(dtCOI.Rows(0).Item("APrazo")) Then
                                MotivoBloqueio = "O SISTEMA FOI CONFIGURADO PARA BLOQUEAR VENDAS CUJO VALOR FOR SUPERIOR A : " & FormatNumber(bloquearVendasquandooValorforSueriorA, 2) & vbCrLf &
                                                 "EM OPERAÇÕES A PRAZO, E O VALOR DESTA OPERAÇÃO É DE : " & FormatNumber(isNumero(txtVTotal.Text.Trim), 2) & vbCrLf &
                                                 "PESSOA : " & txtCClifor.Text.Trim & vbCrLf &
                                                 "Observação do Cadastro : " & dtPessoa.Rows(0).Item("Obs").ToString
                                Return False
                            End If
                        End If
                    End If

                    ' Verificar se Conta está Bloqueada Temporariamente ou NÃO-HABiLITADA
                    ' A empresa poderá deixar o Cliente Bloqueado ou Não Habilitado Buscando
                    ' Informações com o Vendedor ou RCA.
                    If CBool(dtPessoa.Rows(0).Item("Lock")) OrElse CBool(dtPessoa.Rows(0).Item("NHabil")) Then
                        ' Lock or NHabil blocks the sale; unlike RelacaoPessoa, Desab is not
                        ' checked here.
                        MotivoBloqueio = "CADASTRO BLOQUEADO PELO ADMINISTRATIVO DA EMPRESA" & vbCrLf &
                                         "SOLICITANDO LIBERAÇÃO" & vbCrLf &
                                         "PESSOA : " & txtCClifor.Text.Trim
                        Return False
                    End If


                    ' Verificar se conta dos Clientes e fornecedores.
                    ' e ver se estão acima do limite de credito definido para esta pessoal.

                    If isNumero(dtPessoa.Rows(0).Item("Limite").ToString) > 0 AndAlso isNumero(dtPessoa.Rows(0).Item("Limite").ToString) < isNumero(txtVTotal.Text.Trim) Then
                        ' A Limite of 0 means no limit. Limite 1000 with a total of 1200 blocks
                        ' the sale, while a total of 1000 passes because the comparison is strict.
                        MotivoBloqueio = "O VALOR DISPONÍVEL NO LIMITE DE CRÉDITO DESTA PESSOA : " & dtPessoa.Rows(0).Item("CCLifor").ToString & "-" & dtPessoa.Rows(0).Item("NClifor").ToString & " É INFERIOR AO VALOR DA OPERAÇÃO." & vbCrLf &
                                         "LIMITE : " & CStr(isNumero(dtPessoa.Rows(0).Item("Limite").ToString)) & vbCrLf &
                                         "VALOR DA OPERAÇÃO : " & CStr(isNumero(txtVTotal.Text.Trim)) & vbCrLf &
                                         "SOLICITANDO LIBERAÇÃO" & vbCrLf &
                                         "Observação do Cadastro : " & dtPessoa.Rows(0).Item("Obs").ToString
                        Return False
                    End If


                    ' verificar se a empresa quer que o cliente seja bloqueado automaticamente
                    ' quando ele estiver com parcelas vencidas a mais de x dias.
                    If BloquearClienteQueEstiverVencidoAMaisDe > 0 Then

                        ' Only runs when key 590 holds a positive number of days.
                        _ObterClientesVencidosBo = New ObterClientesVencidosBo

                        Dim dtRetorno As DataTable = _ObterClientesVencidosBo.ObterClientesVencidos(CInt(dtPessoa.Rows(0).Item("CCLifor")))


                        If Not dtRetorno Is Nothing Then
                            If dtRetorno.Rows.Count > 0 Then

                                ' Only row 0's DiasVencido is compared, and strictly: with a
                                ' setting of 30, 30 days passes and 31 days blocks.
                                If CInt(dtRetorno.Rows(0).Item("DiasVencido")) > BloquearClienteQueEstiverVencidoAMaisDe Then

                                    _AlterarDadosSeletivosPessoaBo = New AlterarDadosSeletivosPessoaBo
                                    _Pessoa = New Pessoa
                                    _Cliente = New Cliente
                                    _Funcionario = New Funcionario
                                    _Fornecedor = New Fornecedor


                                    ' Identificar Cliente
                                    _Pessoa.IdClifor = CInt(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                                    ' Only Obs, Lock and NHabil are filled on the new Pessoa
                                    ' before the selective update is called.
                                    _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE PELA CHAVE DE CONFIGUCARÇÃO 590 E O MOTIVO FOI PARCELA(s) VENDIDA(s) NO CONTAS À RECEBER COM DE " & CInt(dtRetorno.Rows(0).Item("DiasVencido")) & " de ATRAZO."
                                    _Pessoa.Lock = True
                                    _Pessoa.NHabil = True


                                    _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                                    _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                                    _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                                    _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario

                                    ' Alterar o registro do Cliente com OBS a mensagem para o usuário no futuro se
                                    ' for bloqueado.
                                    original = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa
                                    ' When the save succeeds, the user is told and the sale is
                                    ' refused. When it fails, the exception sends control to the
                                    ' Catch, which returns False with an empty MotivoBloqueio.
                                    If original Then


                                        frmModalGlobal = New MetroMessageBox("Cadastro BLOQUEADO !!!.", "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(dtRetorno.Rows(0).Item("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada." & vbCrLf &
                                                                              "Esta situação pode ser contornada pela Chave de Configuração 590.",
                                                                              6, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()

                                        MotivoBloqueio = "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(dtRetorno.Rows(0).Item("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada."

                                        Return False

                                    Else
                                        Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS do cadastro selecionado." & vbCrLf &
                                        "Contacte o Suporte, e informe o problema.")
                                    End If
                                End If
                            End If
                        End If
                    End If


                    ' Verificar se a Pessoa não estar Bloqueada por data de inatividade.
                    If IsDate(dtPessoa.Rows(0).Item("DUVen")) Then
                        ' FormatDateTime returns text, which is converted back to Date, so the
                        ' time part is dropped from both dates. A last sale seven months ago
                        ' blocks the account; one five months ago passes.
                        Dim dtVerificado As Date = FormatDateTime(CDate(dtPessoa.Rows(0).Item("DUVen").ToString), DateFormat.ShortDate)
                        Dim dtHoje As Date = FormatDateTime(DateAdd("m", -6, Date.Now), DateFormat.ShortDate)
                        ' The inactivity check runs even after the overdue check passes. It is
                        ' skipped entirely when DUVen does not hold a date.
                        If dtVerificado < dtHoje Then

                            _AlterarDadosSeletivosPessoaBo = New AlterarDadosSeletivosPessoaBo
                            _Pessoa = New Pessoa
                            _Cliente = New Cliente
                            _Funcionario = New Funcionario
                            _Fornecedor = New Fornecedor


                            ' Identificar Cliente
                            _Pessoa.IdClifor = CInt(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                            _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO."
                            _Pessoa.Lock = True
                            _Pessoa.NHabil = True

                            _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                            _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                            _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                            _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario

                            ' Alterar o registro do Cliente com OBS a mensagem para o usuário no futuro se
                            ' for bloqueado.
                            original = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa
                            ' Same outcome as the overdue path: a successful save refuses the sale
                            ' with a reason, and a failed save raises the error for the Catch.
                            If original Then
                                frmModalGlobal = New MetroMessageBox("Cadastro BLOQUEADO !!!.", "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO.",
                                                                              6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                MotivoBloqueio = "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO."
                                Return False
                            Else
                                Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS do cadastro selecionado." & vbCrLf &
                                "Contacte o Suporte, e informe o problema.")
                            End If
                        End If
                    End If

                End If
            End If

        Catch Ex As Exception
            ' Any exception, including the deliberate ones above, refuses the sale after showing
            ' the message. MotivoBloqueio stays empty in this case.
            original = False
            frmModalGlobal = New MetroMessageBox("Erro.", Ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        ' Reached with True when every applicable rule passed, or when the operation is a return,
        ' miscellaneous or transfer.
        Return original
    End Function

#End Region

End Class
