' Computes sales-order restrictions and per-item profit margins for the order form.
' VerificaRestricoes runs a sequence of blocking checks: minimum margin, order value ceiling on
' credit sales, manual lock, credit limit, overdue installments and inactivity. It returns False
' at the first one that fails and leaves the reason in MotivoBloqueio. The two automatic checks
' also persist a lock on the customer record before refusing. Margem_Lucro_Unitaria_NORLEREL takes
' the net unit price of one grid row and the cached product row in dtProduto, runs them through
' AlterarPrecodeVenda_Norlerel, and writes margin, cost, profit and federal-tax values back into
' the grid and into shared form fields.
Imports Key.Entidades
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Variaveis"


#Region "Bloqueio de Promoção"


#End Region

#Region "Valores nos itens"

#End Region

#Region "Declarações de Classe"
#End Region

#End Region

#Region "Controles"
#End Region

#Region "Métodos"

    ''' <summary>
    ''' Verifica restrições financeiras
    ''' </summary>
    Private Function VerificaRestricoes() As Boolean
        ' G carries the final answer; only the persistence calls below reassign it, so it stays
        ' True unless a lock save reports failure.
        Dim G As Boolean = True
        ' The reason is cleared first so a caller never sees a message left over from a previous
        ' run when every check passes.
        MotivoBloqueio = ""
        Try
            ' A non-numeric margin box is reset to zero, written with a comma decimal separator,
            ' so the CDbl calls below can parse it.
            If IsNumeric(txtHG.Text.Trim) = False Then
                txtHG.Text = "0,00"
            End If

            ' Without an operation row there is nothing to classify, so the sale passes
            ' unrestricted.
            If dtCOI Is Nothing = True Then Return True
            ' Returns, miscellaneous and transfer operations skip every check; only ordinary sales
            ' are restricted.
            If CBool(dtCOI.Rows(0).Item("Devol")) = False AndAlso CBool(dtCOI.Rows(0).Item("Diverso")) = False AndAlso CBool(dtCOI.Rows(0).Item("Transf")) = False Then

                ' Every check below is skipped unless blocking in sales is switched on, and the
                ' function then returns G, which is still True.
                If usarBloqueioEmVendas = True Then
                    Wait.BLL.Wait.Show("Aguarde !!! " & vbNewLine & "Verificadno outras possilidades de bloqueios.")
                    Dim niva_desc As Double = 0

                    ' The customer's Adesc value lowers the required margin, giving that customer
                    ' extra tolerance.
                    niva_desc = dtPessoa.Rows(0)("Adesc").ToString
                    ' The setting picks which reference margin applies: 1 uses dblMin, 2 dblMAV, 3
                    ' dblMAP, 4 dblMPromo; any other value skips the margin check. Example with
                    ' setting 1: margin 12, dblMin 15, Adesc 2 gives 12 < 13, blocked; with Adesc
                    ' 4, 12 < 11 is false and the sale continues.
                    If TravarMargemMinimaPromocao = 1 Then
                        If CDbl(txtHG.Text.Trim) < (dblMin - niva_desc) Then
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbNewLine & "Quando o tolerado era : " & FormatNumber(dblMin, 2) & vbNewLine & "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            ' The wait dialog is closed on each early return, because the closing
                            ' call at the end of the function is not reached.
                            Wait.BLL.Wait.Close()
                            Return False
                        End If
                    ElseIf TravarMargemMinimaPromocao = 2 Then
                        If CDbl(txtHG.Text.Trim) < (dblMAV - niva_desc) Then
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbNewLine & "Quando o tolerado era : " & FormatNumber(dblMAV, 2) & vbNewLine & "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If
                    ElseIf TravarMargemMinimaPromocao = 3 Then
                        If CDbl(txtHG.Text.Trim) < (dblMAP - niva_desc) Then
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbNewLine & "Quando o tolerado era : " & FormatNumber(dblMAP, 2) & vbNewLine & "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If
                    ElseIf TravarMargemMinimaPromocao = 4 Then
                        If CDbl(txtHG.Text.Trim) < (dblMPromo - niva_desc) Then
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbNewLine & "Quando o tolerado era : " & FormatNumber(dblMPromo, 2) & vbNewLine & "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If
                    End If


                    ' A ceiling of zero or less disables this check. When set, only credit sales
                    ' (APrazo) above it are blocked; for example, a ceiling of 5000 and a total of
                    ' 6000 blocks a credit sale but not a cash one.
                    If bloquearVendasquandooValorforSueriorA > 0 Then
                        If CDbl(txtVTotal.Text.Trim) > bloquearVendasquandooValorforSueriorA Then
                            If CBool(dtCOI.Rows(0).Item("APrazo")) = True Then
                                MotivoBloqueio = "O SISTEMA FOI CONFIGURADO PARA BLOQUEAR VENDAS CUJO VALOR FOR SUPERIOR A : " & FormatNumber(bloquearVendasquandooValorforSueriorA, 2) & vbNewLine & "EM OPERAÇÕES A PRAZO, E O VALOR DESTA OPERAÇÃO É DE : " & FormatNumber(CDbl(txtVTotal.Text.Trim), 2) & vbNewLine & "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString & vbNewLine & "Observação do Cadastro : " & dtPessoa.Rows(0)("Obs").ToString
                                Wait.BLL.Wait.Close()
                                Return False
                            End If
                        End If
                    End If

                    ' Either flag counts as an administrative lock, and both are the flags the
                    ' automatic blocks below set.
                    If CBool(dtPessoa.Rows(0)("Lock")) = True OrElse CBool(dtPessoa.Rows(0)("NHabil")) = True Then
                        MotivoBloqueio = "CADASTRO BLOQUEADO PELO ADMINISTRATIVO DA EMPRESA" & vbNewLine & "SOLICITANDO LIBERAÇÃO" & vbNewLine & "PESSOA : " & txtCClifor.Text.Trim
                        Wait.BLL.Wait.Close()
                        Return False
                    End If

                    ' A non-numeric or zero limit means no limit. Example: a limit of 1000 and an
                    ' order total of 1200 blocks; a total of 900 passes.
                    If IsNumeric(dtPessoa.Rows(0)("Limite").ToString) Then
                        If If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString), CDbl(dtPessoa.Rows(0)("Limite").ToString), 0) > 0 Then
                            If If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString), CDbl(dtPessoa.Rows(0)("Limite").ToString), 0) < CDbl(txtVTotal.Text.Trim) Then
                                MotivoBloqueio = "O VALOR DISPONÍVEL NO LIMITE DE CRÉDITO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString & " É INFERIOR AO VALOR DA OPERAÇÃO." & vbNewLine & "LIMITE : " & If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString), CDbl(dtPessoa.Rows(0)("Limite").ToString), 0) & vbNewLine & "VALOR DA OPERAÇÃO : " & CDbl(txtVTotal.Text.Trim) & vbNewLine & "SOLICITANDO LIBERAÇÃO" & vbNewLine & "Observação do Cadastro : " & dtPessoa.Rows(0)("Obs").ToString
                                Wait.BLL.Wait.Close()
                                Return False
                            End If
                        End If
                    End If

                    ' The overdue check uses only the first row returned, and only its DiasVencido
                    ' value; a null or empty table lets the sale continue.
                    If bloquearclienteAutomaticamente = True Then
                        If BloquearClienteQueEstiverVencidoAMaisDe > 0 Then

                            _ObterClientesVencidosBo = New Global.Financeiro.BLL.ObterClientesVencidosBo
                            Dim dtv As DataTable = _ObterClientesVencidosBo.ObterClientesVencidos(CInt(dtPessoa.Rows(0)("CCLifor")))
                            If Not dtv Is Nothing Then
                                If dtv.Rows.Count > 0 Then
                                    ' Blocking requires strictly more days overdue than
                                    ' configured; with a setting of 30, exactly 30 days passes and
                                    ' 31 blocks.
                                    If CInt(dtv.Rows(0)("DiasVencido")) > BloquearClienteQueEstiverVencidoAMaisDe Then
                                        Wait.BLL.Wait.Close()
                                        ' Fresh entity objects are built so that only the fields
                                        ' set here go to the selective update; Cliente,
                                        ' Funcionario and Fornecedor are passed empty.
                                        _AlterarDadosSeletivosPessoaBo = New AlterarDadosSeletivosPessoaBo
                                        _Pessoa = New Pessoa
                                        _Cliente = New Cliente
                                        _Funcionario = New Funcionario
                                        _Fornecedor = New Fornecedor

                                        ' The customer id is taken from the first five characters
                                        ' of the customer code box, not from dtPessoa.
                                        _Pessoa.IdClifor = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                                        _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE PELA CHAVE DE CONFIGUCARÇÃO 590 E O MOTIVO FOI PARCELA(s) VENDIDA(s) NO CONTAS À RECEBER COM DE " & CInt(dtv.Rows(0)("DiasVencido")) & " de ATRAZO."
                                        _Pessoa.Lock = True
                                        _Pessoa.NHabil = True

                                        _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                                        _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                                        _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                                        _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario
                                        ' G now reflects whether the save succeeded. On failure
                                        ' the exception below is caught at the end, the message is
                                        ' shown, and the function returns False.
                                        G = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa
                                        If G = True Then
                                            Wait.BLL.Wait.Close()
                                            frmModalGlobal = New Solar.Core.MetroMessageBox("Cadastro BLOQUEADO !!!.", "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(dtv.Rows(0)("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada." & vbNewLine & "Esta situação pode ser contornada pela Chave de Configuração 590.", 6, 0, "", "", False, False, "")
                                            frmModalGlobal.ShowDialog()
                                            ' MotivoBloqueio repeats the dialog text without the
                                            ' hint about the configuration key.
                                            MotivoBloqueio = "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(dtv.Rows(0)("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada."
                                            Return False
                                        Else
                                            Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS do cadastro selecionado." & vbNewLine & "Contacte o Suporte, e informe o problema.")
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If


                    ' The inactivity check shares the overdue-block settings, so it runs only when
                    ' automatic blocking is on with a positive day count. A non-date DUVen skips
                    ' it.
                    If bloquearclienteAutomaticamente = True Then
                        If BloquearClienteQueEstiverVencidoAMaisDe > 0 Then
                            If IsDate(dtPessoa.Rows(0)("DUVen")) = True Then

                                ' Round-tripping through a short-date string drops the time part,
                                ' so the comparison is by calendar day.
                                Dim Dat As Date = FormatDateTime(dtPessoa.Rows(0)("DUVen").ToString, DateFormat.ShortDate)
                                ' The cutoff is six calendar months before today. A last sale
                                ' seven months ago is earlier than the cutoff and blocks; one five
                                ' months ago passes.
                                Dim datHoje As Date = FormatDateTime(DateAdd("m", -6, Date.Now), DateFormat.ShortDate)
                                'Verifica Inatividade há mais de 6 meses
                                If Dat < datHoje Then
                                    Wait.BLL.Wait.Close()
                                    _AlterarDadosSeletivosPessoaBo = New AlterarDadosSeletivosPessoaBo
                                    _Pessoa = New Pessoa
                                    _Cliente = New Cliente
                                    _Funcionario = New Funcionario
                                    _Fornecedor = New Fornecedor

                                    _Pessoa.IdClifor = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                                    _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO."
                                    _Pessoa.Lock = True
                                    _Pessoa.NHabil = True

                                    _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                                    _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                                    _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                                    _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario
                                    ' As in the overdue branch, a failed save leaves G False and
                                    ' raises an exception that the handler below reports.
                                    G = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa
                                    If G = True Then
                                        Wait.BLL.Wait.Close()
                                        frmModalGlobal = New Solar.Core.MetroMessageBox("Cadastro BLOQUEADO !!!.", "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO.", 6, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                        MotivoBloqueio = "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO."
                                        Return False
                                    Else
                                        Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS do cadastro selecionado." & vbNewLine & "Contacte o Suporte, e informe o problema.")
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
            End If


        Catch ex As Exception
            ' Any error closes the wait dialog and is shown to the user. G keeps its value, so an
            ' exception from an earlier check, such as an unparsable total, results in True.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        ' A second close covers paths that fall through without an early return.
        Wait.BLL.Wait.Close()
        Return G

    End Function

#Region "Margens Dos Itens"

    ''' <summary>
    ''' Verificação da margem de lucro do item
    ''' </summary>
    ''' <param name="dgv">Grid de Produtos</param>
    Sub Margem_Lucro_Unitaria_NORLEREL(ByVal dgv As System.Windows.Forms.DataGridView, Optional currentRow As Integer = Nothing)
        ' An Integer parameter defaulting to Nothing is 0, so passing row 0 explicitly also falls
        ' back to the grid's current row.
        If currentRow = Nothing Then
            currentRow = dgvProdutos.CurrentRow.Index
        End If

        ' Rows without a unit price are not evaluated.
        If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing = True Then Exit Sub
        Try

            ' dtProduto acts as a one-product cache. DadosDoProduto is called only when the cache
            ' is empty or its first row holds a different product code than this row.
            If dtProduto.Rows.Count = 0 Then
                DadosDoProduto(dgv.Rows(currentRow).Cells("CProd").Value, False, "")
            Else
                If CInt(dgv.Rows(currentRow).Cells("CProd").Value) <> CInt(dtProduto.Rows(0)("CProd")) Then
                    DadosDoProduto(dgv.Rows(currentRow).Cells("CProd").Value, False, "")
                End If
            End If
            Dim Vunit As Double = 0
            ' The net unit price is the unit price minus the per-unit share of the row discount
            ' plus other charges. Example: price 10, discount 6, quantity 3, other 0.5 gives 10 −
            ' 2 + 0.5 = 8.5. Double division by zero raises no error here, and the quantity check
            ' below exits in that case.
            Vunit = isNumero(dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString) - ((isNumero(dgv.Rows(currentRow).Cells("vDesc").Value.ToString)) / isNumero(dgv.Rows(currentRow).Cells("qCom").Value.ToString)) + isNumero(dgv.Rows(currentRow).Cells("vOutro").Value.ToString)

            'Verifica se a quantidade não e zero para não haver divisão por zero
            If isNumero(dgv.Rows(currentRow).Cells("qCOM").Value.ToString) <= 0 Then Exit Sub
            'Verifica se o preço unitario maior que zero para não haver divisão por zero
            If Vunit <= 0 Then Exit Sub

            ' Returns, miscellaneous and transfer operations get a zero margin instead of a
            ' computed one, matching the exclusion in VerificaRestricoes.
            If CBool(dtCOI.Rows(0).Item("Devol")) = False AndAlso CBool(dtCOI.Rows(0).Item("Diverso")) = False AndAlso CBool(dtCOI.Rows(0).Item("Transf")) = False Then

                Dim GGGG As New AlterarPrecodeVenda_Norlerel

                ' The average cost is rounded to two decimals before it enters the margin
                ' calculation; a non-numeric cost counts as zero.
                GGGG.CUSTO = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("CMC").ToString), CDbl(dtProduto.Rows(0)("CMC").ToString), 0), 2)
                GGGG.ICMSD = If(IsNumeric(dtProduto.Rows(0)("AICMSD").ToString), CDbl(dtProduto.Rows(0)("AICMSD").ToString), 0)
                Dim BC As Double = 0
                ' When a reduced ICMS base is present, the internal base is preferred and the
                ' external one is used only if the internal is zero. The rate is scaled by that
                ' percentage, for example an 18 rate with a 50 base becomes 9.
                If isNumero(dtProduto.Rows(0)("BCICMS_INT").ToString) > 0 OrElse isNumero(dtProduto.Rows(0)("BCICMS_EXT").ToString) > 0 Then
                    BC = isNumero(dtProduto.Rows(0)("BCICMS_INT").ToString)
                    If BC = 0 Then
                        BC = isNumero(dtProduto.Rows(0)("BCICMS_EXT").ToString)
                    End If
                    GGGG.ICMSD = (GGGG.ICMSD * BC) / 100
                End If

                GGGG.FEDERAIS = isNumero(dtProduto.Rows(0)("AIF").ToString)

                GGGG.COMISSAO = isNumero(dtProduto.Rows(0)("AComis").ToString)
                ' The net unit price computed above, not the list price, is the selling price fed
                ' to the calculator.
                GGGG.FABRICA = Vunit

                GGGG.Outros = CDbl(dtProduto.Rows(0)("Aoutro").ToString)
                GGGG.CST = dtProduto.Rows(0)("CST").ToString

                vMI = 0
                ' MargemDeLucroIndividual works from the inputs set above; the cost, profit and
                ' federal-tax values are read from the same object afterwards.
                vMI = GGGG.MargemDeLucroIndividual

                vMI = FormatNumber(vMI, 2)

                ' These form-level fields keep the last computed row's values, so they reflect
                ' whichever row was evaluated most recently.
                sLblCustoTT = GGGG.CUSTO
                sLucroLiq = GGGG.LUCRO_PRA
                sValorTT = GGGG.VALOR_FEDERAIS

                ' The results are written into the same row that was read, formatted to two
                ' decimals; non-numeric results show as zero.
                dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
                dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
                dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
                dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)


            Else
                vMI = FormatNumber(0, 2)
                dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
            End If


        Catch EX As Exception

        End Try

    End Sub
#End Region

#End Region


End Class
