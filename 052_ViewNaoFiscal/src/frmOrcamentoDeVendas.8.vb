' Writes a finished sale's effects into the database: one stock movement row per product in the
' grid, one installment for the document, and cash-register and received-account entries. Every
' method follows the same path: it fills an entity, assigns it to a business object's field and
' calls that object's add method. On a false result it shows a MetroMessageBox, then writes a
' KeyLog line, sets its fields to Nothing and calls GC.Collect. The form state these methods share
' must be loaded first: dtCOI row 0 holds the operation's flags, and txtDoc, dtPessoa,
' oNumeroUltimoDocVr, tVDoc and usuario must also be set.
Imports CrystalDecisions.CrystalReports.Engine 'Responsável por gerar o Relatório
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports stringDeConecao.stringDeConectar
Imports Solar.Core
Imports Key.LOG
Imports Key.Entidades
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Financeiro.BLL
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

#Region "FUNÇÕES DE INTEGRAÇÃO NO GELE"

    ''' <summary>
    ''' Walks dgvProdutos from the top and stops at the first row whose CProd is missing, fails to
    ''' parse or is zero. Each valid row is saved on its own, so an exception part-way through keeps
    ''' the rows already added.
    ''' </summary>
    Public Sub ProdutosDaVenda()  'MONTANDO A RELAÇÃO DE PRODUTOS DA VENDA NO BANCO DE ENTRADA/SAIDA
        ' The bar's range is the grid's row count, so its position tracks how many rows have been
        ' processed.
        Pb.Maximum = dgvProdutos.Rows.Count

        Pb.Value = 0
        Pb.Minimum = 0
        Pb.DisplayFormat = "{0}% Aguarde ... Atualizando estoque dos produtos da operação..."
        Pb.Visible = True
        Dim i As Integer = 0
        Try

            _AdicionarES_PRODUTO = New AdicionarES_PRODUTOBo
            With Me.dgvProdutos
                For i = 0 To .RowCount - 1
                    Dim Codproduto As Integer = 0
                    Try
                        ' Val reads only the leading digits, so "12abc" gives 12 and an empty cell
                        ' gives 0, which ends the loop below. An empty cell (Nothing) makes
                        ' ToString throw, and the catch also ends the loop.
                        Codproduto = CInt(Val(.Rows(i).Cells("CProd").Value.ToString))
                    Catch ex As Exception
                        Exit For
                    End Try

                    If Val(Codproduto) > 0 Then
                        _ES_PRODUTO = New ES_PRODUTO

                        _ES_PRODUTO.Doc = Me.txtDoc.Text.Trim
                        ' Reads dtCOI row 0 with no row-count check, so an empty dtCOI throws and
                        ' lands in the outer catch.
                        _ES_PRODUTO.CCOI = CInt(dtCOI.Rows(0)("CCOi").ToString)
                        ' Formatting as a short date and converting back keeps today's date with
                        ' the time set to midnight.
                        _ES_PRODUTO.DEmis = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))


                        If dtPessoa.Rows.Count = 0 Then
                            ' Takes the first five characters of the client box, e.g. "00042 -
                            ' NAME" gives "00042" and then 42. After RelacaoPessoa runs,
                            ' dtPessoa's row count is checked again.
                            Dim cod As Double = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                            RelacaoPessoa(CInt(cod), "")
                            If dtPessoa.Rows.Count > 0 Then
                                _ES_PRODUTO.CCliFor = CInt(dtPessoa.Rows(0)("CClifor").ToString)
                            Else
                                ' When no person row turns up, the movement is booked to the
                                ' default client cliPadraoCx_Venda.
                                _ES_PRODUTO.CCliFor = cliPadraoCx_Venda

                            End If
                        Else
                            _ES_PRODUTO.CCliFor = CInt(dtPessoa.Rows(0)("CClifor").ToString)
                        End If


                        _ES_PRODUTO.CProd = CInt(.Rows(i).Cells("CProd").Value.ToString)

                        Dim oRelacaoProduto As New ObterRelacaoProdutos_2Bo
                        ' Looks the product up by code, and dtProduto row 0 is read below without
                        ' checking its row count. An empty result throws in the outer catch and
                        ' stops the remaining rows.
                        dtProduto = oRelacaoProduto.ObterRelacaoProdutos(LinhaConexao,
                                                                         "",
                                                                         _ES_PRODUTO.CProd.Value)

                        oRelacaoProduto = Nothing
                        Call GC.Collect()

                        _ES_PRODUTO.NProd = .Rows(i).Cells("NProd").Value.ToString
                        _ES_PRODUTO.Ref = .Rows(i).Cells("Ref").Value.ToString
                        _ES_PRODUTO.Un = .Rows(i).Cells("UN").Value.ToString

                        _ES_PRODUTO.QEmb = CDbl(dtProduto.Rows(0)("QEmb").ToString.Trim)

                        _ES_PRODUTO.Quant = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)


                        ' Only a Tipo of exactly "E" books an entry; any other value is booked as
                        ' an exit ("S").
                        If dtCOI.Rows(0)("Tipo").ToString = "E" Then
                            'Com isso estou entrando com a quantidade do produto no BD, aumentando
                            _ES_PRODUTO.Tipo = "E"

                            'Com a Definição de Física e Fiscal TRUE meus dois estoques do cadastro de produtos receberão a entrada do produto
                            If CBool(dtCOI.Rows(0)("Fisico")) OrElse CBool(dtCOI.Rows(0)("Fiscal")) Then
                                'Verificando se o estoque de produtos está habilitado
                                If CBool(dtProduto.Rows(0)("NEstoque").ToString) = False Then

                                End If

                            End If
                            'Verificando se o Estoque está ativado
                            If CBool(dtCOI.Rows(0)("Fisico")) Then
                                ' The physical and fiscal entry quantities are set only when the
                                ' matching operation flag is true; otherwise they keep whatever
                                ' the new ES_PRODUTO starts with.
                                _ES_PRODUTO.EFisico = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                            End If

                            If CBool(dtCOI.Rows(0)("Fiscal")) Then

                                _ES_PRODUTO.EFiscal = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                            End If
                        Else
                            'Com isso estou entrando com a quantidade do produto no BD, diminuindo
                            _ES_PRODUTO.Tipo = "S"

                            'Com a Definição de Física e Fiscal TRUE meus dois estoques do cadastro de produtos receberão a saída do produto
                            If CBool(dtCOI.Rows(0)("Fisico")) OrElse CBool(dtCOI.Rows(0)("Fiscal")) Then
                                'Verificando se o estoque de produtos está habilitado
                                If CBool(dtProduto.Rows(0)("NEstoque").ToString) = False Then

                                End If

                            End If
                            'Verificando se o Estoque está ativado
                            If CBool(dtCOI.Rows(0)("Fisico")) Then
                                ' The exit branch mirrors the entry branch, but it fills SFisico
                                ' and SFiscal instead.
                                _ES_PRODUTO.SFisico = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                            End If

                            If CBool(dtCOI.Rows(0)("Fiscal")) Then

                                _ES_PRODUTO.SFiscal = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                            End If
                        End If

                        _ES_PRODUTO.EFisicoP = 0
                        _ES_PRODUTO.EFiscalP = 0
                        _ES_PRODUTO.SFisicoP = 0
                        Try
                            ' A blank or non-numeric NCM makes CDbl throw, and SFiscalP then falls
                            ' back to 0 without aborting the row.
                            _ES_PRODUTO.SFiscalP = CDbl(dtProduto.Rows(0)("NCM").ToString.Trim)
                        Catch ex As Exception
                            _ES_PRODUTO.SFiscalP = 0
                        End Try

                        ' The monetary cells use CDbl with no local catch, so an empty CMC,
                        ' vUnCom, vProd or vDesc cell aborts the whole loop through the outer
                        ' catch.
                        _ES_PRODUTO.CUn = CDbl(.Rows(i).Cells("CMC").Value.ToString)
                        _ES_PRODUTO.VUn1 = CDbl(.Rows(i).Cells("vUnCom").Value.ToString.Trim)
                        _ES_PRODUTO.VUn2 = CDbl(.Rows(i).Cells("vUnCom").Value.ToString.Trim)
                        _ES_PRODUTO.VTot = CDbl(.Rows(i).Cells("vProd").Value.ToString.Trim)
                        _ES_PRODUTO.ADesc = CDbl(.Rows(i).Cells("vDesc").Value.ToString.Trim)
                        ' Both codes are fixed text, the same for every row.
                        _ES_PRODUTO.CST = "090"
                        _ES_PRODUTO.CCFOP = "5949"

                        _ES_PRODUTO.AIPI = 0
                        _ES_PRODUTO.AICMS = 0
                        _ES_PRODUTO.VICMS = 0
                        _ES_PRODUTO.CLote = 0
                        _ES_PRODUTO.CGra = 0
                        _ES_PRODUTO.CFunc = 0
                        _ES_PRODUTO.Espe = 0
                        ' Larg and Comp take the product record's Fiscal and Fisico column values.
                        _ES_PRODUTO.Larg = CDbl(dtProduto.Rows(0)("Fiscal").ToString.Trim)
                        _ES_PRODUTO.Comp = CDbl(dtProduto.Rows(0)("Fisico").ToString.Trim)
                        _ES_PRODUTO.Retirado = 0
                        ' Saldo starts at the full grid quantity, with Retirado set to 0 just
                        ' above.
                        _ES_PRODUTO.Saldo = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                        _ES_PRODUTO.Obs = ""

                        _ES_PRODUTO.CSerie = 0

                        _ES_PRODUTO.chkEdit = False

                        'Me permite pegar a informação sobre qual produto pertence a nota
                        _ES_PRODUTO.Origem1 = Me.txtDoc.Text.Trim

                        _ES_PRODUTO.Status = "NORMAL"

                        _ES_PRODUTO.Origem = ""
                        ' Both unit prices come from the product record (VVista and Venda), not
                        ' from the grid row.
                        _ES_PRODUTO.VunAv = CDbl(dtProduto.Rows(0)("VVista").ToString.Trim)
                        _ES_PRODUTO.VunAp = CDbl(dtProduto.Rows(0)("Venda").ToString.Trim)

                        _ES_PRODUTO.Desab = False


                        _ES_PRODUTO.BCICMS = 0
                        _ES_PRODUTO.PBCICMS = 0
                        _ES_PRODUTO.VIPI = 0
                        _ES_PRODUTO.BCIPI = 0
                        ' The three ICMS ST fields take the grid's CUSTO, LUCRO and FEDERAIS
                        ' cells.
                        _ES_PRODUTO.BCICMSST = CDbl(.Rows(i).Cells("CUSTO").Value.ToString.Trim)
                        _ES_PRODUTO.AICMSST = CDbl(.Rows(i).Cells("LUCRO").Value.ToString.Trim)
                        _ES_PRODUTO.VICMSST = CDbl(.Rows(i).Cells("FEDERAIS").Value.ToString.Trim)
                        _ES_PRODUTO.VOUTRO = CDbl(.Rows(i).Cells("vOutro").Value.ToString.Trim)

                        _ES_PRODUTO.VFRETE = 0
                        _ES_PRODUTO.VSEGURO = 0
                        _ES_PRODUTO.MI = CDbl(.Rows(i).Cells("MI").Value.ToString.Trim)

                        ' The taxable quantity and unit value repeat the grid's QCom and vUnCom.
                        _ES_PRODUTO.QTRIB = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)

                        _ES_PRODUTO.VUNTRIB = CDbl(.Rows(i).Cells("vUnCom").Value.ToString.Trim)

                        _ES_PRODUTO.CSTPIS = ""
                        _ES_PRODUTO.CSTCOFINS = ""
                        _ES_PRODUTO.PRBCICMS = 0

                        _AdicionarES_PRODUTO._ES_PRODUTO = _ES_PRODUTO
                        ' A false result only shows a message; the loop goes on to log and process
                        ' the next row.
                        Dim conseguiuAddProduto As Boolean = _AdicionarES_PRODUTO.AdicionarES_PRODUTO()

                        If conseguiuAddProduto = False Then
                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos adicionar o Produto : " & _ES_PRODUTO.CProd & "-" & _ES_PRODUTO.NProd & vbCrLf & "Em sua relação de produtos da Operação na tabela ES_PRODUTO.", 2)
                            frmModalGlobal.ShowDialog()
                        End If
                        ' A log line is written once per processed row, inside the loop, with the
                        ' current index i in its text.
                        _log = New KeyLog
                        Dim usuarioLogado As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString)
                        msgLog = "Incluiu MOVIMENTAÇÃO de Estoque a : " & i & " produtos, pela Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, usuarioLogado)

                        _log = Nothing
                        dtProduto = Nothing
                        Call GC.Collect()
                        ' Sets the bar back to 0 when it reaches its maximum, so PerformStep
                        ' always has room to advance.
                        If Pb.Value = Pb.Maximum Then
                            Pb.Value = 0
                        End If
                        Pb.PerformStep()
                    Else
                        Exit For
                    End If

                    ' Lets the window repaint the progress bar between rows. It is skipped when a
                    ' row exits the loop.
                    Application.DoEvents() 'atualizando a Progressbar
                Next
            End With

        Catch ex As Exception


            ' Hides the bar before the modal error dialog, and Finally hides it again.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()


        Finally
            ' Runs on success and on failure, leaving the bar hidden and the shared fields empty
            ' for the next call.
            Pb.Value = 0
            Pb.Visible = False
            _AdicionarES_PRODUTO = Nothing
            _ES_PRODUTO = Nothing
            Call GC.Collect()
        End Try


    End Sub

    ''' <summary>
    ''' Adds one installment for the whole document total tVDoc. Areceber is checked before AVista,
    ''' so when both flags are true only the receivable installment is created.
    ''' </summary>
    Public Sub ParcelasDaVenda() 'ENTRADA DE PARCELAS DO DOCUMENTO.
        _AdicionarParcela = New AdicionarParcelasBo
        Try

            _PARCELA = New PARCELA
            ' When neither Areceber nor AVista is true, no installment is added, but the log line
            ' below is still written.
            If CBool(dtCOI.Rows(0)("Areceber")) Then

                ' The due date is 30 days after today with the time part removed.
                _PARCELA.DVenc = CDate(FormatDateTime(DateAdd("d", 30, Date.Now), DateFormat.ShortDate))

                ' Term installments use the suffix "01", e.g. document 1234 gives "1234-01". Cash
                ' installments below use "00".
                _PARCELA.Doc = oNumeroUltimoDocVr & "-" & "01"
                ' Rounds through FormatNumber to two decimals, e.g. 150.456 becomes "150.46" and
                ' then 150.46. The text goes back through CDbl under the same current culture.
                _PARCELA.Valor = CDbl(FormatNumber(tVDoc, 2))


                _AdicionarParcela._Parcela = _PARCELA
                Dim sucessoAdicionadoParcela As Boolean = _AdicionarParcela.AdicionarParcelas()

                If sucessoAdicionadoParcela = False Then
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " & _PARCELA.Doc & " para esta operação.", 2)
                    frmModalGlobal.ShowDialog()
                End If


            ElseIf CBool(dtCOI.Rows(0)("AVista")) Then
                ' A cash installment is due today.
                _PARCELA.DVenc = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))
                _PARCELA.Doc = oNumeroUltimoDocVr & "-" & "00"
                _PARCELA.Valor = CDbl(FormatNumber(tVDoc, 2))


                _AdicionarParcela._Parcela = _PARCELA
                Dim sucessoAdicionadoParcela As Boolean = _AdicionarParcela.AdicionarParcelas()

                If sucessoAdicionadoParcela = False Then

                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " & _PARCELA.Doc & " para esta operação.", 2)
                    frmModalGlobal.ShowDialog()
                End If
            End If


            _log = New KeyLog
            Dim usuarioLogado As String
            usuarioLogado = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString)
            ' The log names oNumeroUltimoDocVr, not txtDoc, as the document.
            msgLog = "Incluiu PARCELAS à Operação Documento : " & oNumeroUltimoDocVr & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, usuarioLogado)

            _log = Nothing
            Call GC.Collect()

        Catch ex As Exception
            ' Any exception, including a missing dtCOI row or flag column, is shown and not
            ' rethrown.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()


        Finally
            _PARCELA = Nothing

            _AdicionarParcela = Nothing
            Call GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Saves a cash-register entry that the caller has already built. mensagemSucesso adds a
    ''' success dialog. The creditar text only picks the log wording: blank logs a withdrawal
    ''' (Sangria), and any other text logs a supply (Suprimento).
    ''' </summary>
    Public Sub AdicionarMovimentoCaixa(ByVal _oCX_CAIXA As CX_CAIXA, Optional mensagemSucesso As Boolean = False, Optional ByVal creditar As String = "")
        Dim conseguiuAddCaixa As Boolean = False
        Try


            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo
            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA
            ' Any exception other than AdicionarCX_CAIXAExceptions passes out of this method after
            ' Finally has run.
            conseguiuAddCaixa = _AdicionarCX_CAIXA.AdicionarCX_CAIXA()

            If conseguiuAddCaixa = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", 2)
                frmModalGlobal.ShowDialog()
            Else
                ' The success dialog appears only when the save worked and the caller asked for
                ' it.
                If mensagemSucesso = True Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Caixa Iniciado com Sucesso !!!" & vbCrLf & "Você já pode voltar ao Trabalho.", 0)
                    frmModalGlobal.ShowDialog()
                End If

            End If

        Catch ex As AdicionarCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Finally
            ' Logs only after a successful save. It reads _CX_CAIXA.Doc here, before the field is
            ' cleared a few lines below.
            If conseguiuAddCaixa Then
                _log = New KeyLog
                Dim usuarioLogado As String
                usuarioLogado = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString)
                ' Trim on a blank creditar gives an empty string, which selects the withdrawal
                ' wording.
                If creditar.Trim = "" Then

                    msgLog = "Incluiu Caixa Sangria pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                Else
                    msgLog = "Incluiu Caixa Suprimento pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                End If
                _log.Log(_pathApp & "\LOG\", msgLog, usuarioLogado)

                _log = Nothing
            End If

            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            Call GC.Collect()


        End Try
    End Sub
    ''' <summary>
    ''' Saves a received-account entry built by the caller, in the same pattern as
    ''' AdicionarMovimentoCaixa but with no success dialog. Only AdicionarCX_RECEBIDASExceptions is
    ''' caught here.
    ''' </summary>
    Public Sub AdicionoCX_RECEIDAS(ByVal _oCX_RECEBIDAS As CX_RECEBIDAS)
        Dim conseguiuAddCaixa As Boolean = False
        Try


            _AdicionarCX_RECEBIDAS = New AdicionarCX_RECEBIDASBo
            _CX_RECEBIDAS = _oCX_RECEBIDAS
            _AdicionarCX_RECEBIDAS._CX_RECEBIDAS = _CX_RECEBIDAS
            conseguiuAddCaixa = _AdicionarCX_RECEBIDAS.AdicionarCX_RECEBIDAS()

            If conseguiuAddCaixa = False Then
                ' The failure message takes its document number from the shared _CX_CAIXA field,
                ' not from the received-account entity.
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Recebidas do Documento :  " & _CX_CAIXA.Doc & " para esta operação.", 2)
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As AdicionarCX_RECEBIDASExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Finally
            ' The log line is written only on success and names the document in txtDoc.
            If conseguiuAddCaixa Then
                _log = New KeyLog
                Dim usuarioLogado As String
                usuarioLogado = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString)
                msgLog = "Incluiu Contas Recebidas pela Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, usuarioLogado)

                _log = Nothing
            End If

            ' Clears the shared business object and entity whatever the outcome, so each call
            ' starts from fresh instances.
            _AdicionarCX_RECEBIDAS = Nothing
            _CX_RECEBIDAS = Nothing
            Call GC.Collect()

        End Try
    End Sub
#End Region
End Class
