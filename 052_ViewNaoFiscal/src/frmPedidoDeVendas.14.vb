' Handles deleting the open sales document, loading the form's settings and looking up products.
' ExcluirRegistro deletes the document in txtDoc. When the issue date is not today and the
' customer has received-account rows, it first asks for a password release through frmBloqueio.
' After the document it removes product and financial entries and then writes a log line.
' CarregaConfiguracoes must run before ExcluirRegistro because it sets usarBloqueioEmVendas; it
' reads each setting by pointing the shared view dv at a CHAVE filter and inserts a few keys
' through IncluirKey_SysBo when they are absent. DadosDoProduto fills dtProduto,
' ChamaFormPesquisaProduto feeds it from a search dialog, and ObterIDparaLinha fills produtoIDEs.
Imports System
Imports System.IO.StringWriter
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Net.Mail
Imports Vendas.Entidades
Imports Vendas.BLL
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports VIew.Cadastros
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports ChamaBoleto.BLL
Imports Solar.Core
Imports Wait.BLL


Imports Loguin.Entidades
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports View.Fiscal

Partial Public Class frmPedidoDeVendas
    Inherits Form

    ''' <summary>
    ''' Deletes the current document and its dependent records. Stock quantities are flagged for
    ''' update only when the issue date is today; past-dated documents may need a release first.
    ''' </summary>
    Public Sub ExcluirRegistro()
        Try

            ' retorno is a form-level flag; it is reset here so any exit before the deletion call
            ' leaves it False.
            retorno = False

            _ExcluirDocumento = New ExcluirDocumentoBo

            Dim AtualizarQuantProdutos As Boolean = False
            ' Both dates are cut to the short date, so the time of day is ignored: a document
            ' issued today at 08:00 and deleted at 17:00 still counts as today, giving
            ' AtualizarQuantProdutos = True.
            If DateValue(FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)) = DateValue(FormatDateTime(Date.Now, DateFormat.ShortDate)) Then
                AtualizarQuantProdutos = True
            Else
                ' The release check runs only for past-dated documents and only when
                ' CarregaConfiguracoes turned usarBloqueioEmVendas on from key 492.
                If usarBloqueioEmVendas = True Then

                    Dim lRelacaoContasGerenciais = New Global.Financeiro.BLL.ObterrelacaoContasRecebidasBo
                    ' The customer code is the first five characters of txtCClifor, e.g. '00012
                    ' CLIENTE' gives Val('00012') = 12; the document number limits the query to
                    ' this document.
                    Dim dtrelacaoContas As DataTable = lRelacaoContasGerenciais.ObterrelacaoContasRecebidas(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), "", txtDoc.Text.Trim)

                    ' Any returned row means the document may already have moved received
                    ' accounts, so deletion waits for the user's decision.
                    If dtrelacaoContas.Rows.Count > 0 Then

                        frmModalGlobal = New MetroMessageBox("Ops", "Você está tentando modificar um documento que pode ter movimentado : " & vbCrLf & "Contas Recebidas" & vbCrLf &
                        " para prosseguir precisamos de sua liberação e é necessário liberação por senha" & vbCrLf &
                        "Deseja Abrir pedido de Liberação ?", 5)
                        frmModalGlobal.ShowDialog()
                        ' Only Yes and No are handled; any other dialog result falls through to
                        ' the deletion.
                        Select Case frmModalGlobal.DialogResult
                            Case Windows.Forms.DialogResult.Yes
                                Dim FormBloqueio As New View.Fiscal.frmBloqueio
                                ' This value is assigned through the frmBloqueio type rather than
                                ' the instance, so it is shared by every release form.
                                View.Fiscal.frmBloqueio.dt_uninfeEmpresaSelecionada = Me.dt_uninfeEmpresaSelecionada
                                FormBloqueio.dtConfigGeral = Me.dtConfigGeral
                                FormBloqueio._pathApp = _pathApp
                                FormBloqueio.executavelUninfe = Me.executavelUninfe
                                FormBloqueio.permissaoUsuario = Me.permissaoUsuario
                                FormBloqueio.usuario = Me.usuario
                                FormBloqueio.DadosEmpresaLogada = Me.DadosEmpresaLogada
                                FormBloqueio.LinhaConexao = Me.LinhaConexao
                                FormBloqueio.ShowInTaskbar = True
                                ' The reason text and _Doc tell the release form which document
                                ' the request concerns.
                                FormBloqueio.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA EXCLUIR UM DOCUMENTO : " & vbCrLf &
                                "Documento : " & Me.txtDoc.Text.Trim
                                FormBloqueio._Doc = Me.txtDoc.Text.Trim

                                FormBloqueio.ShowDialog()

                                ' Only a granted release lets execution leave the Select and
                                ' continue to the deletion; a refusal shows a message and exits
                                ' with the document untouched.
                                If FormBloqueio.LIBERADO = True Then
                                    FormBloqueio.Dispose()
                                    GC.Collect()
                                Else
                                    FormBloqueio.Dispose()
                                    GC.Collect()
                                    frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbCrLf &
                                    "Você deve resolver o problema para que este processo seja liberado.", 6)
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                End If
                            ' Declining to request a release stops the deletion.
                            Case Windows.Forms.DialogResult.No
                                frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6)
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                        End Select

                    End If
                End If
            End If

            ' A False result is turned into ExcluirDocumentoNFeExceptions so the first Catch below
            ' reports it with its own title.
            retorno = _ExcluirDocumento.ExcluirDocumento(txtDoc.Text.Trim, AtualizarQuantProdutos, True)

            If retorno = False Then
                Throw New ExcluirDocumentoNFeExceptions
            End If

            ' Product movement rows and financial entries are removed only after the document
            ' itself was deleted. If either throws, the generic Catch reports it while retorno
            ' stays True.
            Excluir_EX_PRODUTODoc()

            ExcluirFinanceiro()


            ' The log line holds the document, user code and name, the Windows user name and a
            ' timestamp; it goes to the LOG folder under _pathApp, and appOrigem carries the short
            ' date.
            _log = New KeyLog
            Dim appOrigem = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Excluiu Documento :  " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(Me._pathApp & "\LOG\", msgLog, appOrigem)
            _log = Nothing

            GC.Collect()
        Catch ex As ExcluirDocumentoNFeExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas na Tentativa de Excluir seu Documento.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally also runs on the Exit Sub paths above, so _ExcluirDocumento is cleared on
            ' every exit.
            _ExcluirDocumento = Nothing

            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Reads settings from dv, whose rows pair a CHAVE key with a Dados value. Each block sets
    ''' filtro, applies it as RowFilter and reads dv(0), and the last filter stays applied
    ''' afterwards. Most fields keep their previous value when a key is absent. A non-numeric Dados
    ''' makes CInt or CDbl throw, and only the marked blocks catch anything.
    ''' </summary>
    Sub CarregaConfiguracoes()

        ' Key 62: coluna becomes 0 only when Dados is a number other than 1; a missing key gives
        ' 1.
        filtro = "CHAVE = 62"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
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
            'ClientePadraoCaixa
            cliPadraoCx_Venda = CInt(dv(0).Row("Dados").ToString)
        End If

        filtro = "CHAVE = 539"
        dv.RowFilter = filtro
        ' Key 539 is used only when Dados is not DBNull; RelacaoCOI then loads data for
        ' idCoiPadrao. Otherwise idCoiPadrao is 0.
        If dv.Count > 0 AndAlso Not IsDBNull(dv(0).Row("Dados")) Then
            If dv.Count > 0 Then
                idCoiPadrao = CInt(dv(0).Row("Dados").ToString)
            End If

            RelacaoCOI(idCoiPadrao)
        Else
            idCoiPadrao = 0
        End If

        filtro = "CHAVE = 573"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' idCClifor from key 573 is also the fallback customer for the consumer rule below.
            idCClifor = CInt(dv(0).Row("Dados").ToString)
            RelacaoPessoa(idCClifor)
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


        ' With ForcarVendaConsumidor, the customer is searched by the name CONSUMIDOR; if no row
        ' comes back, idCClifor is used. idCClifor keeps its earlier value when key 573 is absent.
        If ForcarVendaConsumidor = True Then
            RelacaoPessoa(0, "CONSUMIDOR")
            If dtPessoa.Rows.Count = 0 Then
                RelacaoPessoa(idCClifor)
            End If


        Else
            RelacaoPessoa(idCClifor)
        End If

        If dtPessoa.Rows.Count > 0 Then
            ' aPessoa is filled only when empty, so a value set before this call wins. It is the
            ' CClifor passed through ZeroFill with width 5, two spaces, then NClifor.
            If aPessoa.Trim = "" Then
                aPessoa = ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString
            End If
        End If

        filtro = "CHAVE = 440"
        dv.RowFilter = filtro
        If dv.Count > 0 Then

            ' UsarBloqueioDeEstoqueNegativo is only ever set to 1 here; zero or a negative value
            ' leaves it unchanged.
            If CDbl(dv(0).Row("Dados").ToString) > 0 Then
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
            ' Only a positive amount replaces the limit, e.g. '1500' sets 1500 while '0' keeps the
            ' previous value.
            If CDbl(dv(0).Row("Dados").ToString) > 0 Then
                bloquearVendasquandooValorforSueriorA = CDbl(dv(0).Row("Dados").ToString)
            End If
        End If

        filtro = "CHAVE = 563"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Values 1 to 4 are copied as they are; any other number, e.g. 7, gives 0.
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


        Dim criouIPI As Boolean = False
        filtro = "CHAVE = 486"
        ' The item quantity is reset to 1 on every settings load.
        txtQuant = 1

        filtro = "CHAVE = 487"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                If criouIPI = True Then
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
            ' Key 47 enables or disables editing of the issue date; when it is absent, dtEmissao
            ' keeps its current Enabled state.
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


        filtro = "CHAVE = 207"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Keys 207 to 210 fill dblMAV, dblMAP, dblMin and dblMPromo. CDbl follows the current
            ' culture, so under a comma-decimal culture '12,5' reads as 12.5.
            dblMAV = CDbl(dv(0).Row("Dados").ToString)
        End If


        filtro = "CHAVE = 208"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMAP = CDbl(dv(0).Row("Dados").ToString)
        End If


        filtro = "CHAVE = 209"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMin = CDbl(dv(0).Row("Dados").ToString)
        End If


        filtro = "CHAVE = 210"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMPromo = CDbl(dv(0).Row("Dados").ToString)
        End If

        ' A user linked to a person code is tried first as salesperson. If no row is found or the
        ' lookup throws, DadosDOVendedorConfig supplies the salesperson instead.
        If Val(usuario.CCLifor) > 0 Then
            Try
                RelacaoVendedor(usuario.CCLifor)
                If dtVendedor.Rows.Count > 0 Then
                    ' CInt turns the code text back into a plain number, so leading zeros are not
                    ' shown: '00012' becomes 12 in both txtCVend and oVendedor.
                    txtCVend.Text = CInt(ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                    oVendedor = CInt(ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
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

        filtro = "CHAVE = 589"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            contaPadraoCX_VENDA = CInt(dv(0).Row("Dados").ToString)
        End If
        ' When key 589 gave no value, it is inserted with Dados '0' and the field is set to match.
        ' A failed insert only shows a message and leaves the field empty.
        If contaPadraoCX_VENDA.Trim = "" Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo

                Dim inclui As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(589, "CONTA GERENCIAL PADRAO VENDA CAIXA", "0", False)

                If inclui = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbCrLf & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                Else
                    contaPadraoCX_VENDA = "0"
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing

                GC.Collect()
            End Try
        End If

        filtro = "CHAVE = 597"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' With key 597 set to 1, blTermica comes from the company's TermicaNFCe column. A
            ' missing row or a value CBool cannot convert is ignored, and blTermica keeps its
            ' value.
            If Val(dv(0).Row("Dados").ToString) = 1 Then

                Try
                    blTermica = CBool(dt_uninfeEmpresaSelecionada.Rows(0).Item("TermicaNFCe"))
                Catch ex As Exception
                End Try

            End If
        Else
            ' A missing key 597 is created with '0', which leaves blTermica unchanged on this
            ' load.
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo

                Dim inclui As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(597, "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA", "0", False)

                If inclui = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 597", "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA" & vbCrLf & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing

                GC.Collect()
            End Try
        End If


        filtro = "CHAVE = 71"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            idFormaParcelamentoPadrao = CInt(dv(0).Row("Dados").ToString)
        End If

        filtro = "CHAVE = 590"
        dv.RowFilter = filtro

        If dv.Count = 0 Then

            ' Key 590 is inserted only when BloquearClienteQueEstiverVencidoAMaisDe holds 9999; on
            ' success the field becomes 0.
            If BloquearClienteQueEstiverVencidoAMaisDe = 9999 Then


                Try
                    _IncluirKey_SysBo = New IncluirKey_SysBo

                    Dim inclui As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(590, "BLOQUEAR AUTOMATICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS", "0", False)

                    If inclui = False Then

                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 590", "BLOQUEAR AUTOMARICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS" & vbCrLf & "INCLUA MANUALMENTE.", 6)
                        frmModalGlobal.ShowDialog()
                    Else
                        BloquearClienteQueEstiverVencidoAMaisDe = 0
                    End If
                Catch ex As IncluirKey_SysExceptions
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                Finally
                    _IncluirKey_SysBo = Nothing

                    GC.Collect()
                End Try

            Else
                BloquearClienteQueEstiverVencidoAMaisDe = CInt(dv(0).Row("Dados").ToString)
            End If
        Else
            ' When key 590 exists, its Dados is the day count stored in the field.
            BloquearClienteQueEstiverVencidoAMaisDe = CInt(dv(0).Row("Dados").ToString)
        End If

        filtro = "CHAVE = 592"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Only a positive value sets formuladePreco. With 0 or a missing key it keeps its
            ' value, and a 0 then makes the block below insert key 592.
            If CInt(dv(0).Row("Dados").ToString) > 0 Then

                formuladePreco = CInt(dv(0).Row("Dados").ToString)
            End If

        End If

        If formuladePreco = 0 Then


            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo

                ' The key is inserted with default '1', but the field is set to 0 on success. The
                ' 1 therefore takes effect only on the next load, where 1 > 0 sets formuladePreco
                ' = 1.
                Dim inclui As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(592, "USAR PARA CALCULO DE CUSTO 1-CLIENTE ALFA 2-CLIENTE BETA 3-CLIENTE GAMA", "1", False)

                If inclui = False Then

                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 592", "USAR PARA CALCULO DE CUSTO 1-CLIENTE ALFA 2-CLIENTE BETA 3-CLIENTE GAMA" & vbCrLf & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                Else
                    formuladePreco = 0
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing

                GC.Collect()
            End Try

        End If

        ' Key 591 is inserted only when forcarEnviodeEmail holds 99; on success the field becomes
        ' 0.
        If forcarEnviodeEmail = 99 Then

            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo

                Dim inclui As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(591, "FORÇAR ENVIO DE EMAIL", "0", False)

                If inclui = False Then

                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 591", "FORÇAR ENVIO DE EMAIL" & vbCrLf & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                Else
                    forcarEnviodeEmail = 0
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing

                GC.Collect()
            End Try

        End If

        ' The list is loaded with the current indexX before key 215 is applied. FindString returns
        ' -1 when no item starts with the code text, and SelectedIndex = -1 clears the selection.
        RelacaoCentroDecustos(indexX)
        filtro = "CHAVE = 215"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            Dim sCusto As String = ZeroFill(dv(0).Row("Dados").ToString, 5)
            indexX = cboCCusto.FindString(sCusto)
            cboCCusto.SelectedIndex = indexX
        End If

        If Val(usuario.CCLifor) > 0 Then
            filtro = "CHAVE = 572"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                If CInt(dv(0).Row("Dados").ToString) = 1 Then

                    ' With key 572 set to 1, a user whose person code differs from the salesperson
                    ' in txtCVend cannot edit it. For example, user 12 and txtCVend '12  NOME'
                    ' give Left = '12  N', and Val ignores the spaces to give 12, so the box stays
                    ' enabled.
                    If Val(usuario.CCLifor) <> Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCVend.Text.Trim, 5)) Then
                        txtCVend.Enabled = False
                    Else
                        txtCVend.Enabled = True
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads one product by code or by reference into dtProduto, then the grouped product view for
    ''' the code found. With CProd 0 and an empty ref it returns without touching dtProduto. With
    ''' mostrarErro False, a missing product and any error stay silent.
    ''' </summary>
    Public Sub DadosDoProduto(Optional CProd As Integer = 0, Optional mostrarErro As Boolean = True, Optional ByVal ref As String = "")
        Dim msgErro As String = "Erro Inesperado !!!"
        Try

            If CProd = 0 AndAlso ref.Trim = "" Then
                Exit Sub
            End If


            Dim bRelacaoProdutos = New Cadastro.BLL.ObterRelacaoProdutos_2Bo

            dtProduto = bRelacaoProdutos.ObterRelacaoProdutos(Me.LinhaConexao, "", Val(CProd), "", ref, , , , 0, 0, 0, False,,,, Nothing, Nothing, True)

            bRelacaoProdutos = Nothing
            GC.Collect()

            If dtProduto.Rows.Count = 0 Then

                ' The message set before the throw becomes the dialog title; the exception text
                ' becomes its body.
                If mostrarErro = True Then
                    msgErro = "Não encotnramos o produto que procura em sua base de dados."
                    Throw New Exception("Produto não encontrado.")
                End If

            Else
                ' The found row's CProd, not the argument, drives the second lookup, so a search
                ' by ref alone still resolves to a code.
                RelacaoViewProdutosAgrupadosSemCamadas(Val(dtProduto.Rows(0).Item("CProd").ToString))
            End If

        Catch ex As Exception

            If mostrarErro = True Then
                frmModalGlobal = New MetroMessageBox(msgErro, ex.Message, 2)
                frmModalGlobal.ShowDialog()
            End If

        End Try

    End Sub

    Public Sub ChamaFormPesquisaProduto(Optional TonoCprod As Boolean = True, Optional CarregarProdutoTela As Boolean = True, Optional ByVal ref As String = "")
        'Tentativa de resolver a porra do travamento
        Try
            ' The previous dialog's list is emptied and replaced before a new dialog is built. If
            ' oFormProduto is Nothing, the exception is swallowed.
            oFormProduto.listaProdutosDoCaralho.Clear()
            oFormProduto.listaProdutosDoCaralho = New List(Of String)
        Catch ex As Exception
        End Try

        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormProduto = New frmConsultaProdutos
            oFormProduto.dtConfigGeral = Me.dtConfigGeral
            oFormProduto.usuario = Me.usuario
            oFormProduto.DadosEmpresaLogada = Me.DadosEmpresaLogada
            oFormProduto.LinhaConexao = Me.LinhaConexao
            ' The wait message is closed before ShowDialog blocks. Finally closes it again for the
            ' case where setup threw before this line.
            Wait.BLL.Wait.Close()
            oFormProduto.ShowDialog()

            If CarregarProdutoTela = True Then
                If Val(oFormProduto._CProd) > 0 Then

                    ' _CProd is passed as text to an Integer parameter and converted by VB; ref is
                    ' forwarded so the lookup can also match by reference.
                    DadosDoProduto(oFormProduto._CProd.ToString, , ref)

                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fills produtoIDEs with the ID rows of one product in the current document, using DEmis as
    ''' both start and end date; sID is passed through and defaults to 0. DEmis must be text CDate
    ''' can parse in the current culture. On any error a message is shown and produtoIDEs keeps the
    ''' empty table created first.
    ''' </summary>
    Public Sub ObterIDparaLinha(CProd As Integer, DEmis As String, Optional sID As Integer = 0)
        produtoIDEs = Nothing

        Try
            produtoIDEs = New DataTable

            _ObterIDES_ProdutoItemSelecionado = New ObterIDES_ProdutoItemSelecionadoBo
            produtoIDEs = _ObterIDES_ProdutoItemSelecionado.ObterIDES_ProdutoItemSelecionado(CDate(DEmis), CDate(DEmis), txtDoc.Text.Trim, CProd, sID)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterIDES_ProdutoItemSelecionado = Nothing

            GC.Collect()
        End Try


    End Sub

End Class
