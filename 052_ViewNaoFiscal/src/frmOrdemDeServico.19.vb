' Loads the service-order form's settings and deletes its current document. Settings come from dv,
' a view over configuration rows with CHAVE and Dados columns. Each one is read the same way:
' filtro becomes "CHAVE = n", it is applied as RowFilter, and the Dados of the first matching row
' is taken. CarregaConfiguracoes fills fields and controls, creates some keys that are missing
' through IncluirKey_SysBo, and picks the seller. ExcluirRegistro deletes the document in txtDoc,
' choosing its path by cboTipoOS, which CarregaConfiguracoes sets from key 246. dv keeps the last
' filter applied, so any later reader must set its own.
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.BLL
Imports Key.LOG
Imports Vendas.BLL
Imports Vendas.REL
Imports Financeiro.BLL
Imports System.Drawing.Printing
Imports Loguin.Entidades
Imports KEY.Entidades
Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every instance of the form. ExcluirRegistro hands it to frmBloqueio, and key 597
    ''' reads the TermicaNFCe column from its first row.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable

    ''' <summary>
    ''' Passes the Dados text of key 572 to RelacaoVendedor and does nothing when that key is
    ''' absent. CarregaConfiguracoes calls it as the fallback when the logged-in user's own code
    ''' gives no seller.
    ''' </summary>
    Public Sub DadosDOVendedorConfig()
        filtro = "CHAVE = 572"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            RelacaoVendedor(dv(0).Row("Dados").ToString)
        End If
    End Sub
    ''' <summary>
    ''' Deletes the document in txtDoc. A document not issued today, under the sales lock of key
    ''' 492, that already has receivables must first get a password release. Then index 0 of
    ''' cboTipoOS returns products, and index 1 removes product and financial records. Both paths
    ''' write an audit log and remove the technician services.
    ''' </summary>
    Public Sub ExcluirRegistro()
        Try
            Dim processoFechado As Boolean = False
            ' Only the date parts are compared. A document issued today skips the receivables
            ' check entirely and sets processoFechado, which is passed on only by the index 1
            ' path; index 0 always passes False.
            If DateValue(FormatDateTime((dtEmissao.Value), DateFormat.ShortDate)) = DateValue(FormatDateTime(Date.Now, DateFormat.ShortDate)) Then
                processoFechado = True
            Else
                If usarBloqueioEmVendas Then
                    Dim _obterrelacaoContasRecebidas As New Financeiro.BLL.ObterrelacaoContasRecebidasBo
                    ' The client code is the first five characters of txtCClifor, so "00012
                    ' CLIENTE" gives Val("00012") = 12. Any receivable row found for that client
                    ' and document means deletion needs a release.
                    Dim dtFinanceiro As DataTable = _obterrelacaoContasRecebidas.ObterrelacaoContasRecebidas(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)),
                                                                                                         "", txtDoc.Text.Trim, Nothing, Nothing, 0, "", "", Nothing, Nothing,
                                                                                                         Nothing, Nothing, "", "", "", "", "", Nothing, "DVenc")

                    If dtFinanceiro.Rows.Count > 0 Then

                        frmModalGlobal = New MetroMessageBox("Ops", "Você está tentando modificar um documento que pode ter movimentado : " &
                                                             vbNewLine & "Contas Recebidas" & vbNewLine & " para prosseguir precisamos de sua liberação e é necessário liberação por senha" &
                                                                 vbNewLine & "Deseja Abrir pedido de Liberação ?")
                        frmModalGlobal.ShowDialog()
                        ' Yes opens the release request and No stops. Any other dialog result
                        ' matches neither case, so execution goes on to the deletion.
                        Select Case frmModalGlobal.DialogResult
                            Case Windows.Forms.DialogResult.Yes

                                ' The release form gets the shared company table, configuration,
                                ' paths, user, permissions and connection, plus the document
                                ' number and a reason text. Deletion goes on only when LIBERADO is
                                ' True after the dialog closes.
                                Dim frm As New View.Fiscal.frmBloqueio
                                frm.dt_uninfeEmpresaSelecionada = View.NaoFiscal.frmOrdemDeServico.dt_uninfeEmpresaSelecionada
                                frm.dtConfigGeral = dtConfigGeral
                                frm._pathApp = _pathApp
                                frm.executavelUninfe = executavelUninfe
                                frm.permissaoUsuario = permissaoUsuario
                                frm.usuario = usuario
                                frm.DadosEmpresaLogada = DadosEmpresaLogada
                                frm.LinhaConexao = LinhaConexao
                                frm.ShowInTaskbar = True
                                frm.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA ALTERAR UM DOCUMENTO : " & vbNewLine &
                                                      "Documento : " & txtDoc.Text.Trim
                                frm._Doc = txtDoc.Text.Trim
                                frm.ShowDialog()
                                If frm.LIBERADO Then

                                    frm.Dispose()
                                    GC.Collect()
                                Else
                                    frm.Dispose()
                                    GC.Collect()
                                    frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.",
                                                                         "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbNewLine &
                                                                         "Você deve resolver o problema para que este processo seja liberado.",
                                                                         MsgType.Information, ButtonsType.OK)
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                End If
                            Case Windows.Forms.DialogResult.No
                                frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.",
                                                             "Existem restrições que estão impedindo sua operação de venda de ser concluída",
                                                             MsgType.Information, ButtonsType.OK)
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                        End Select

                    End If
                End If
            End If
            ' retorno stays False when cboTipoOS is on neither index 0 nor index 1, and then
            ' nothing is deleted.
            retorno = False
            _ExcluirDocumento = New ExcluirDocumentoBo
            ' This path has its own Try, so its failures show here and never reach the outer
            ' handlers. The last argument stamps the deletion with the user name, long date and
            ' long time.
            If cboTipoOS.SelectedIndex = 0 Then
                Try
                    retorno = _ExcluirDocumento.ExcluirDocumento(txtDoc.Text.Trim, False, True, "", "", False, "", 0, 0, 0, True,
                                                             "POR : " & usuario.NUsuario & " - " & FormatDateTime(Date.Now, DateFormat.LongDate) & " : as " & FormatDateTime(Date.Now, DateFormat.LongTime))
                    If retorno = False Then
                        ' Caught by the Catch just below, not by the outer
                        ' ExcluirDocumentoNFeExceptions handler.
                        Throw New ExcluirDocumentoNFeExceptions
                    Else
                        ' Products go back only after ExcluirDocumento reports success, so a
                        ' failed deletion leaves stock untouched.
                        DevolverProduto_OSABERTA_EDICAO(txtDoc.Text.Trim, False)
                        _log = New KeyLog

                        ' The audit tag is user code, user name and today's short date after
                        ' PreparaStringNFe.
                        Dim auditar As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " &
                                                    PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                        ' The log line is pipe-separated: document, code-name of the user, Windows
                        ' account, general date, e.g. "Excluiu Documento :
                        ' 150|3-OPERADOR|conta|date".
                        msgLog = "Excluiu Documento :  " & txtDoc.Text.Trim &
                           "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" &
                           Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        ' Log files go under a LOG folder inside _pathApp.
                        _log.Log(_pathApp & "\LOG\", msgLog, auditar)
                        _log = Nothing
                        GC.Collect()
                        RemoverServicosTecnicoOS("", "", txtDoc.Text.Trim)
                        retorno = True ' ENTAO EXCLUIU
                    End If
                Catch ex As Exception

                    frmModalGlobal = New MetroMessageBox("Encontramos problemas na Tentativa de Excluir seu Documento.", ex.Message, MsgType.Error_, ButtonsType.OK)
                    frmModalGlobal.ShowDialog()

                Finally
                    ' The outer Finally clears _ExcluirDocumento again; that second clear is
                    ' harmless.
                    _ExcluirDocumento = Nothing
                    GC.Collect()
                End Try
            ElseIf cboTipoOS.SelectedIndex = 1 Then
                ' Unlike index 0, this call passes processoFechado and no stamp text. It has no
                ' inner Try, so the throw below lands in the outer ExcluirDocumentoNFeExceptions
                ' handler.
                retorno = _ExcluirDocumento.ExcluirDocumento(txtDoc.Text.Trim, processoFechado, True, "", "", False, "", 0, 0, 0, False, "")
                If retorno = False Then
                    Throw New ExcluirDocumentoNFeExceptions
                Else
                    ' Product records and then financial entries are removed only after the
                    ' document itself is gone. The log is written after those removals, and the
                    ' technician services are removed last.
                    Excluir_EX_PRODUTODoc(False, True)
                    '================== EXCLUIR FINANCEIRO =========================================
                    ExcluirFinanceiro()
                    '================================================================================
                    _log = New KeyLog

                    Dim auditar As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                    msgLog = "Excluiu Documento :  " & txtDoc.Text.Trim &
                           "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" &
                           Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, auditar)
                    _log = Nothing
                    GC.Collect()
                    retorno = True
                    RemoverServicosTecnicoOS("", "", txtDoc.Text.Trim)
                End If
            End If

        Catch ex As ExcluirDocumentoNFeExceptions
            ' Reached only from the index 1 path, because index 0 handles its own exceptions.
            frmModalGlobal = New MetroMessageBox("Encontramos problemas na Tentativa de Excluir seu Documento.", ex.Message, MsgType.Error_, ButtonsType.OK)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            ' Catches anything else, including failures in the receivables query or the release
            ' form before any deletion ran.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MsgType.Error_, ButtonsType.OK)
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirDocumento = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the configuration keys in a fixed order, and later steps rely on earlier ones. Key 485
    ''' must be known before the customer is chosen. Key 573 supplies the fallback customer.
    ''' txtCVend must be filled before the final key 572 check. A key that is absent leaves its
    ''' field as it was, except where an Else sets a value.
    ''' </summary>
    Public Sub CarregaConfiguracoes()
        filtro = "CHAVE = 62"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Key 62 sets coluna to 1 when Dados is 1 and to 0 for any other value. It also sets 1
            ' when the key is absent.
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                coluna = 1
            Else
                coluna = 0
            End If
        Else
            coluna = 1
        End If
        filtro = "CHAVE = 380"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            cliPadraoCx_Venda = dv(0).Row("Dados").ToString
        End If


        filtro = "CHAVE = 539"
        dv.RowFilter = filtro
        ' A non-null key 539 sets idCoiPadrao and loads it through RelacaoCOI. A key that is
        ' absent or null gives 0, and RelacaoCOI is not called.
        If dv.Count > 0 AndAlso Not IsDBNull(dv(0).Row("Dados")) Then
            If dv.Count > 0 Then
                idCoiPadrao = dv(0).Row("Dados").ToString
            End If


            RelacaoCOI(idCoiPadrao)
        Else
            idCoiPadrao = 0
        End If
        filtro = "CHAVE = 573"
        dv.RowFilter = filtro
        ' Key 573 holds the default customer code. It is kept in idCClifor as the fallback for the
        ' steps below.
        If dv.Count > 0 Then
            idCClifor = dv(0).Row("Dados").ToString
            RelacaoPessoa(idCClifor, "")
        End If

        filtro = "CHAVE = 485"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                ForcarVendaConsumidor = True
            Else
                ForcarVendaConsumidor = False
            End If
        End If
        ' With the consumer option of key 485 on, the customer is first looked up by the name
        ' "CONSUMIDOR" with code 0. If nothing comes back, it falls back to the code from key 573.
        If ForcarVendaConsumidor Then
            RelacaoPessoa(0, "CONSUMIDOR")
            If dtPessoa.Rows.Count = 0 Then
                RelacaoPessoa(idCClifor, "")
            End If
        Else
            RelacaoPessoa(idCClifor, "")
        End If

        If dtPessoa.Rows.Count > 0 Then

            ' aPessoa is filled only when blank, so a value already set survives reloading. The
            ' form is the code after ZeroFill(5), two spaces, then the name.
            If aPessoa.Trim = "" Then
                aPessoa = (dtPessoa.Rows(0).Item("CClifor").ToString).ZeroFill(5) & "  " & (dtPessoa.Rows(0).Item("NClifor").ToString)
            End If
        End If

        filtro = "CHAVE = 440"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 440 only ever turns the negative-stock block on, setting it to 1 for a positive
            ' Dados. Zero or an absent key leaves the previous value.
            If dv(0).Row("Dados").ToString > 0 Then
                UsarBloqueioDeEstoqueNegativo = 1
            End If
        End If

        filtro = "CHAVE = 492"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                usarBloqueioEmVendas = True
            Else
                usarBloqueioEmVendas = False
            End If
        End If

        filtro = "CHAVE = 246"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 246 sets cboTipoOS and cboFiltrar to the same index: 1 gives index 0, and
            ' anything else gives index 1. That index decides which deletion path ExcluirRegistro
            ' takes.
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                cboTipoOS.SelectedIndex = 0
                cboFiltrar.SelectedIndex = 0
            Else
                cboTipoOS.SelectedIndex = 1
                cboFiltrar.SelectedIndex = 1
            End If
        End If
        filtro = "CHAVE = 567"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                manterMarcadoUltimosValores = True
            Else
                manterMarcadoUltimosValores = False
            End If
        End If
        filtro = "CHAVE = 160"

        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 160 is stored only when positive, so zero keeps whatever limit was there before.
            If dv(0).Row("Dados").ToString > 0 Then
                bloquearVendasquandooValorforSueriorA = dv(0).Row("Dados").ToString
            End If
        End If
        filtro = "CHAVE = 563" '' TRAVAR MARGEM MINIMA
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 563 keeps values 1 to 4 as they are and turns any other value into 0. An absent
            ' key leaves the previous value.
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                TravarMargemMinimaPromocao = 1
            ElseIf CInt(dv(0).Row("Dados").ToString) = 2 Then
                TravarMargemMinimaPromocao = 2
            ElseIf CInt(dv(0).Row("Dados").ToString) = 3 Then
                TravarMargemMinimaPromocao = 3
            ElseIf CInt(dv(0).Row("Dados").ToString) = 4 Then
                TravarMargemMinimaPromocao = 4
            Else
                TravarMargemMinimaPromocao = 0
            End If
        End If

        Dim confPost As Boolean = False
        txtQuant = 1



        filtro = "CHAVE = 487"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                If confPost Then
                    SaltarproximoItem = True
                Else
                    SaltarproximoItem = False
                End If
            Else
                SaltarproximoItem = False
            End If
        Else
            SaltarproximoItem = False
        End If

        filtro = "CHAVE = 47"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 47 decides whether the user may change the issue date. ExcluirRegistro compares
            ' that date with today to decide whether the receivables check applies.
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                dtEmissao.Enabled = True
            Else
                dtEmissao.Enabled = False
            End If
        End If
        filtro = "CHAVE = 492"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                usarBloqueioEmVendas = True
            Else
                usarBloqueioEmVendas = False
            End If
        End If


        filtro = "CHAVE = 207" 'DESCONTO PADRAO MARGEM DE DESCONTO DISPONIVEL ATACADO
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Keys 207 to 210 store their Dados text straight into dblMAV, dblMAP, dblMin and
            ' dblMPromo.
            dblMAV = dv(0).Row("Dados").ToString
        End If
        filtro = "CHAVE = 208" 'DESCONTO PADRAO MARGEM DE DESCONTO DISPONIVEL ATACADO
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMAP = dv(0).Row("Dados").ToString
        End If

        filtro = "CHAVE = 209" ' DESCONTO PADRAO MINIMO DISPONIVEL ATACADO
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMin = dv(0).Row("Dados").ToString
        End If

        filtro = "CHAVE = 210" ' DESCONTO PADRAO MAXIMO PROMOCAO RELAMPAGO
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMPromo = dv(0).Row("Dados").ToString
        End If

        ' The seller comes first from the logged-in user's own code. CInt on the zero-filled code
        ' drops the leading zeros, so "00012" shows as "12  NOME". No row, an exception, or a user
        ' without a code falls back to key 572. The text box is cleared and enabled only when the
        ' lookup returns no row.
        If Val(usuario.CCLifor) > 0 Then
            Try
                RelacaoVendedor((usuario.CCLifor))
                If dtVendedor.Rows.Count > 0 Then
                    txtCVend.Text = (CInt((dtVendedor.Rows(0).Item("CClifor").ToString).ZeroFill(5))) & "  " & (dtVendedor.Rows(0).Item("NClifor").ToString)
                    oVendedor = CInt((dtVendedor.Rows(0).Item("CClifor").ToString).ZeroFill(5)) & "  " & (dtVendedor.Rows(0).Item("NClifor").ToString)
                Else
                    txtCVend.Text = ""
                    txtCVend.Enabled = True
                    DadosDOVendedorConfig()
                End If
            Catch ex As Exception
                DadosDOVendedorConfig()
            End Try
        Else
            DadosDOVendedorConfig()
        End If

        filtro = "CHAVE = 589" '' Conta Padrão
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 589 is the default cash-sale account. If the field is still blank afterwards,
            ' the key is created with value "0", and the field becomes "0" only when the creation
            ' succeeds.
            contaPadraoCX_VENDA = CInt(dv(0).Row("Dados").ToString)
        End If
        If contaPadraoCX_VENDA.Trim = "" Then

            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim retornoKeySys As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(589,
                                                                              "CONTA GERENCIAL PADRAO VENDA CAIXA", "0", False)
                If retornoKeySys = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589",
                                           "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbNewLine & "INCLUA MANUALMENTE.", MsgType.Information, ButtonsType.OK)
                    frmModalGlobal.ShowDialog()
                Else
                    contaPadraoCX_VENDA = "0"
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                              ex.Message, MsgType.Error_, ButtonsType.OK)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        End If

        filtro = "CHAVE = 597" '' IMPRIMIR NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' With key 597 equal to 1, blTermica comes from the first company row. Any error there
            ' leaves blTermica unchanged. An absent key is created with value "0", and blTermica
            ' is not touched.
            If Val(dv(0).Row("Dados").ToString) = 1 Then
                Try
                    blTermica = dt_uninfeEmpresaSelecionada.Rows(0)("TermicaNFCe")
                Catch ex As Exception
                End Try
            End If
        Else
            'Chave 597 não existia então criar
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim retornoKeySys As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(597,
                                                                              "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA", "0", False)
                If retornoKeySys = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 597",
                                           "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA" & vbNewLine & "INCLUA MANUALMENTE.", MsgType.Information, ButtonsType.OK)
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                              ex.Message, MsgType.Error_, ButtonsType.OK)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        filtro = "CHAVE = 71"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 71 supplies the default installment form.
            idFormaParcelamentoPadrao = dv(0).Row("Dados").ToString
        End If
        filtro = "CHAVE = 590"
        dv.RowFilter = filtro
        ' When key 590 is absent and the field still holds 9999, the key is created with value
        ' "0". The field becomes 0 only when that creation succeeds.
        If dv.Count = 0 Then
            If BloquearClienteQueEstiverVencidoAMaisDe = 9999 Then
                Try

                    _IncluirKey_SysBo = New IncluirKey_SysBo
                    Dim retornoKeySys As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(590,
                                                                                 "BLOQUEAR AUTOMATICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS", "0", False)
                    If retornoKeySys = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 590",
                                            "BLOQUEAR AUTOMARICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS" & vbNewLine & "INCLUA MANUALMENTE.", MsgType.Information, ButtonsType.OK)
                        frmModalGlobal.ShowDialog()
                    Else
                        BloquearClienteQueEstiverVencidoAMaisDe = 0
                    End If

                Catch ex As IncluirKey_SysExceptions
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                                  ex.Message, MsgType.Error_, ButtonsType.OK)
                    frmModalGlobal.ShowDialog()
                Finally
                    _IncluirKey_SysBo = Nothing
                    GC.Collect()
                End Try
            Else
                BloquearClienteQueEstiverVencidoAMaisDe = dv(0).Row("Dados").ToString
            End If
        Else
            ' An existing key 590 always overrides the field, whatever its earlier value.
            BloquearClienteQueEstiverVencidoAMaisDe = dv(0).Row("Dados").ToString
        End If

        filtro = "CHAVE = 592" ''   USAR PARA CALCULO DE CUSTO
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 592 is stored only when positive. If formuladePreco is still 0, the key is
            ' created with value "1", and on success the field stays 0 for this load.
            If CInt(dv(0).Row("Dados").ToString) > 0 Then
                formuladePreco = dv(0).Row("Dados").ToString
            End If
        End If
        If formuladePreco = 0 Then
            Try


                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim retornoKeySys As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(592,
                                                                             "USAR PARA CALCULO DE CUSTO 1-SYRILIO 2-CAMPO VERDE 3-NORLEREL", "1", False)
                If retornoKeySys = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 592",
                                        "USAR PARA CALCULO DE CUSTO 1-SYRILIO 2-CAMPO VERDE 3-NORLEREL" & vbNewLine & "INCLUA MANUALMENTE.", MsgType.Information, ButtonsType.OK)
                    frmModalGlobal.ShowDialog()
                Else
                    formuladePreco = 0
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                              ex.Message, MsgType.Error_, ButtonsType.OK)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If
        ' When forcarEnviodeEmail holds 99, key 591 is created with value "0", and the field
        ' becomes 0 on success.
        If forcarEnviodeEmail = 99 Then
            Try


                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim retornoKeySys As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(591,
                                                                             "FORÇAR ENVIO DE EMAIL", "0", False)
                If retornoKeySys = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 591",
                                        "FORÇAR ENVIO DE EMAIL" & vbNewLine & "INCLUA MANUALMENTE.", MsgType.Information, ButtonsType.OK)
                    frmModalGlobal.ShowDialog()
                Else
                    forcarEnviodeEmail = 0
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                              ex.Message, MsgType.Error_, ButtonsType.OK)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If
        ' RelacaoCentroDecustos receives indexX as it stands before key 215 is read just below.
        ' The new default applies only to later uses of indexX.
        RelacaoCentroDecustos(indexX)

        '' LOCALIZAR O CENTRO DE CUSTO PADRÃO
        filtro = "CHAVE = 215"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            indexX = dv(0).Row("Dados").ToString
        End If

        ' With key 572 equal to 1, a logged-in user may edit the seller only when it is their own
        ' code. Val of the first five characters of txtCVend is compared: "12  NOME" gives "12
        ' N", which Val reads as 12, so user 12 keeps the box enabled.
        If Val(usuario.CCLifor) > 0 Then
            filtro = "CHAVE = 572"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                If CInt(dv(0).Row("Dados").ToString) = 1 Then
                    'aqui e usar o codigo do usuario logado para restringir a edição
                    If Val(usuario.CCLifor) = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCVend.Text.Trim, 5)) Then
                        txtCVend.Enabled = True
                    Else
                        txtCVend.Enabled = False
                    End If
                End If
            End If
        End If

    End Sub

End Class
