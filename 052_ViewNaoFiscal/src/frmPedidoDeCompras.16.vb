' Checks whether a sales order may go ahead and works out the profit margin of one product line in
' a grid. Both steps act only on sales operations, meaning the first row of dtCOI has Devol,
' Diverso and Transf all false; returns, miscellaneous operations and transfers skip the checks
' and get a zero margin. VerificaRestricoes reads the first row of dtPessoa and the margin and
' total text boxes, and explains each refusal in MotivoBloqueio. It can also lock the client
' record through AlterarDadosSeletivosPessoaBo. Margem_Lucro_Unitaria_NORLEREL fills dtProduto
' through DadosDoProduto when needed, hands the figures to AlterarPrecodeVenda_Norlerel and writes
' the results back into the grid row.
Imports Key.Entidades
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

#Region "DECLARAÇÃO DE VARIAVEIS GLOBAIS PARA OS SEGUINTES FINS:"

#End Region


    ''' <summary>
    ''' Returns True when the sale may go ahead and False when a rule blocks it, with MotivoBloqueio
    ''' holding the reason. The checks run in a fixed order: minimum margin, value cap on credit
    ''' sales, locked record, credit limit, overdue instalments, then inactivity. The first check
    ''' that fails wins.
    ''' </summary>
    Function VerificaRestricoes() As Boolean
        ' The function name is also the result variable, and the two status updates below reuse it
        ' to hold their own success flag.
        VerificaRestricoes = True
        MotivoBloqueio = ""
        Try

            ' A non-numeric margin is replaced so that the CDbl calls below read zero instead of
            ' throwing.
            If Not IsNumeric(txtHG.Text.Trim) Then txtHG.Text = "0,00"
            ' With no operation loaded there is nothing to check, so the sale is allowed.
            If dtCOI Is Nothing Then Return True

            ' Reads only row 0 of dtCOI, so the table must hold at least one row or the Catch
            ' turns the error into a block.
            If CBool(dtCOI.Rows(0)("Devol")) = False AndAlso CBool(dtCOI.Rows(0)("Diverso")) = False AndAlso CBool(dtCOI.Rows(0)("Transf")) = False Then
                'Se chegar aqui é Operação de VENDA
                'so le se a chave estiver ligada
                If usarBloqueioEmVendas = True Then

                    ' A Return inside the Try skips the Close at the end of the function, so every
                    ' blocking branch below closes this wait screen itself before returning.
                    Wait.BLL.Wait.Show("Aguarde !!! " & vbNewLine &
                                     "Verificadno outras possilidades de bloqueios.")

                    Dim bloquearClientePorMotivoDiferente As Double = 0

                    ' The client's Adesc value lowers the required margin. For example, a minimum
                    ' of 20 with Adesc 5 blocks only margins below 15.
                    bloquearClientePorMotivoDiferente = CDbl(dtPessoa.Rows(0)("Adesc").ToString)


                    ' The switch picks the reference margin: 1 uses dblMin, 2 dblMAV, 3 dblMAP and
                    ' 4 dblMPromo. Any other value skips the margin check.
                    If TravarMargemMinimaPromocao = 1 Then
                        ' The comparison is strict, so a margin exactly equal to the reference
                        ' minus Adesc passes.
                        If CDbl(txtHG.Text.Trim) < dblMin - bloquearClientePorMotivoDiferente Then
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbNewLine & _
                                             "Quando o tolerado era : " & FormatNumber(dblMin, 2) & vbNewLine & _
                                             "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False

                        End If

                    ElseIf TravarMargemMinimaPromocao = 2 Then
                        If CDbl(txtHG.Text.Trim) < dblMAV - bloquearClientePorMotivoDiferente Then
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbNewLine & _
                                             "Quando o tolerado era : " & FormatNumber(dblMAV, 2) & vbNewLine & _
                                             "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False

                        End If

                    ElseIf TravarMargemMinimaPromocao = 3 Then
                        If CDbl(txtHG.Text.Trim) < dblMAP - bloquearClientePorMotivoDiferente Then
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbNewLine & _
                                             "Quando o tolerado era : " & FormatNumber(dblMAP, 2) & vbNewLine & _
                                             "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If

                    ElseIf TravarMargemMinimaPromocao = 4 Then
                        If CDbl(txtHG.Text.Trim) < dblMPromo - bloquearClientePorMotivoDiferente Then
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbNewLine & _
                                             "Quando o tolerado era : " & FormatNumber(dblMPromo, 2) & vbNewLine & _
                                             "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If

                    End If


                    'EXPLICAÇÃO: PARA VENDAS A PRAZO, Não pode vender se a nota exceder um VALOR CONFIGURAVEL NA CHAVE ENV - 602

                    ' NÃO PODE VENDER ACIMA DO VALOR CONFIGURADO NA CHAVE 602
                    If bloquearVendasquandooValorforSueriorA > 0 Then
                        ' The cap applies only when APrazo is true. With a cap of 5000, a credit
                        ' sale of 5200 is blocked, while the same amount paid at once passes.
                        If CDbl(txtVTotal.Text.Trim) > bloquearVendasquandooValorforSueriorA AndAlso CBOOL(dtCOI.Rows(0)("APrazo")) = True Then
                            MotivoBloqueio = "O SISTEMA FOI CONFIGURADO PARA BLOQUEAR VENDAS CUJO VALOR FOR SUPERIOR A : " & FormatNumber(bloquearVendasquandooValorforSueriorA, 2) & vbNewLine & _
                                             "EM OPERAÇÕES A PRAZO, E O VALOR DESTA OPERAÇÃO É DE : " & FormatNumber(CDbl(txtVTotal.Text.Trim), 2) & vbNewLine & _
                                             "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString & vbNewLine & _
                                             "Observação do Cadastro : " & dtPessoa.Rows(0)("Obs").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If
                    End If

                    ' Either flag blocks the sale. This message shows the client code from the
                    ' text box rather than from dtPessoa.
                    If CBOOL(dtPessoa.Rows(0)("Lock")) = True OrElse CBOOL(dtPessoa.Rows(0)("NHabil")) = True Then
                        MotivoBloqueio = "CADASTRO BLOQUEADO PELO ADMINISTRATIVO DA EMPRESA" & vbNewLine &
                        "SOLICITANDO LIBERAÇÃO" & vbNewLine &
                        "PESSOA : " & txtCClifor.Text.Trim
                        Wait.BLL.Wait.Close()
                        Return False
                    End If

                    If IsNumeric(dtPessoa.Rows(0)("Limite").ToString) Then

                        ' A Limite of zero is treated as no limit. With Limite 1000, a total of
                        ' 1200 is blocked and a total of 1000 passes.
                        If If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString), CDbl(dtPessoa.Rows(0)("Limite").ToString), 0) > 0 AndAlso If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString), CDbl(dtPessoa.Rows(0)("Limite").ToString), 0) < CDbl(txtVTotal.Text.Trim) Then
                            MotivoBloqueio = "O VALOR DISPONÍVEL NO LIMITE DE CRÉDITO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString & " É INFERIOR AO VALOR DA OPERAÇÃO." & vbNewLine &
                            "LIMITE : " & If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString), CDbl(dtPessoa.Rows(0)("Limite").ToString), 0) & vbNewLine &
                            "VALOR DA OPERAÇÃO : " & CDbl(txtVTotal.Text.Trim) & vbNewLine &
                            "SOLICITANDO LIBERAÇÃO" & vbNewLine &
                            "Observação do Cadastro : " & dtPessoa.Rows(0)("Obs").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If


                    End If


                    ' Automatic locking runs only when the switch is on and the day threshold is
                    ' positive.
                    If bloquearclienteAutomaticamente = True Then
                        If BloquearClienteQueEstiverVencidoAMaisDe > 0 Then
                            '______________DECLARAÇÃO DOS BUSINESS______________
                            Dim NCONSU As DataTable

                            _ObterClientesVencidosBo = New Global.Financeiro.BLL.ObterClientesVencidosBo
                            ' Only the DiasVencido value in the first returned row is compared. An
                            ' empty or Nothing result leaves the client unlocked.
                            NCONSU = _ObterClientesVencidosBo.ObterClientesVencidos(CInt(dtPessoa.Rows(0)("CCLifor")))

                            If NCONSU IsNot Nothing Then
                                If NCONSU.Rows.Count > 0 Then
                                    ' Strict comparison: with a threshold of 30, an instalment 30
                                    ' days late passes and one 31 days late triggers the lock.
                                    If CInt(NCONSU.Rows(0)("DiasVencido")) > BloquearClienteQueEstiverVencidoAMaisDe Then
                                        '_________Atualização de dados seletivos do Cliente_________________
                                        Wait.BLL.Wait.Close()
                                        ' The update sets Lock and NHabil on the person record.
                                        ' Fresh, empty Cliente, Fornecedor and Funcionario objects
                                        ' go along with it.
                                        _AlterarDadosSeletivosPessoaBo = New AlterarDadosSeletivosPessoaBo
                                        '--------------PASSAGEM DE PARAMETROS--------------------
                                        _Pessoa = New Pessoa
                                        _Cliente = New Cliente
                                        _Funcionario = New Funcionario
                                        _Fornecedor = New Fornecedor
                                        '-------------- FAZ AS INFORMAÇÕES DA PESSOA --------------------
                                        _Pessoa.IdClifor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                        _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE PELA CHAVE DE CONFIGUCARÇÃO 590 E O MOTIVO FOI PARCELA(s) VENDIDA(s) NO CONTAS À RECEBER COM DE " & CInt(NCONSU.Rows(0)("DiasVencido")) & " de ATRAZO."
                                        _Pessoa.Lock = True
                                        _Pessoa.NHabil = True

                                        '-------------- CONSTRUÇÃO DA INFORMAÇÃO PRINCIPAL ENVIADA PARA OS BUSINESS
                                        _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                                        _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                                        _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                                        _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario

                                        ' If the lock is saved, the user is told and the sale is
                                        ' blocked. If it fails, the exception below reaches the
                                        ' Catch, which also blocks.
                                        VerificaRestricoes = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa()

                                        If VerificaRestricoes Then
                                            ''configurar o motivo do bloqueio.
                                            Wait.BLL.Wait.Close()
                                            frmModalGlobal = New Solar.Core.MetroMessageBox("Cadastro BLOQUEADO !!!.", "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(NCONSU.Rows(0)("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada." & _
                                                                                            vbNewLine & "Esta situação pode ser contornada pela Chave de Configuração 590.", 6, 0, "", "", False, False, "")
                                            frmModalGlobal.ShowDialog()

                                            MotivoBloqueio = "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(NCONSU.Rows(0)("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada."
                                            Return False
                                        Else
                                            Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS do cadastro selecionado." & vbNewLine &
                                        "Contacte o Suporte, e informe o problema.")
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' The inactivity check is gated by the same two settings as the overdue check,
                    ' so with a zero day threshold it never runs.
                    If bloquearclienteAutomaticamente = True Then
                        If BloquearClienteQueEstiverVencidoAMaisDe > 0 Then

                            If CBOOL(IsDate(dtPessoa.Rows(0)("DUVen"))) = True Then

                                ' Both dates go through ShortDate formatting, which drops the time
                                ' of day, so the comparison is by calendar day.
                                Dim DataUltimaVenda As Date = FormatDateTime(CDate(dtPessoa.Rows(0)("DUVen").ToString), DateFormat.ShortDate)
                                Dim DataInativo As Date = FormatDateTime(DateAdd("m", -6, Date.Now), DateFormat.ShortDate)

                                ' A last sale seven months ago locks the record, while one five
                                ' months ago passes. A DUVen that is not a date skips this check.
                                If DataUltimaVenda < DataInativo Then
                                    Wait.BLL.Wait.Close()
                                    _AlterarDadosSeletivosPessoaBo = New AlterarDadosSeletivosPessoaBo
                                    '--------------PASSAGEM DE PARAMETROS--------------------
                                    _Pessoa = New Pessoa
                                    _Cliente = New Cliente
                                    _Funcionario = New Funcionario
                                    _Fornecedor = New Fornecedor
                                    '-------------- FAZ AS INFORMAÇÕES DA PESSOA --------------------
                                    _Pessoa.IdClifor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                    _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO."
                                    _Pessoa.Lock = True
                                    _Pessoa.NHabil = True

                                    '-------------- CONSTRUÇÃO DA INFORMAÇÃO PRINCIPAL ENVIADA PARA OS BUSINESS
                                    _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                                    _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                                    _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                                    _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario

                                    VerificaRestricoes = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa()

                                    If VerificaRestricoes Then
                                        ''configurar o motivo do bloqueio.
                                        Wait.BLL.Wait.Close()
                                        frmModalGlobal = New Solar.Core.MetroMessageBox("Cadastro BLOQUEADO !!!.", "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO.", 6, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                        MotivoBloqueio = "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO."
                                        Return False
                                    Else
                                        Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS do cadastro selecionado." & vbNewLine &
                                    "Contacte o Suporte, e informe o problema.")
                                    End If


                                End If
                            End If

                        End If
                    End If

                End If
            End If

        Catch ex As Exception
            ' Any error, including a failed status update, blocks the sale and shows its message
            ' both in MotivoBloqueio and in a dialog.
            VerificaRestricoes = False
            MotivoBloqueio = ex.Message
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        ' Reached only when no rule blocked, so the result stays True unless the Catch set it to
        ' False.
        Wait.BLL.Wait.Close()
    End Function

    ''' <summary>
    ''' Computes the margin for one line of the grid and fills its MI, CUSTO, LUCRO and FEDERAIS
    ''' cells. It also sets the form-level vMI, sLblCustoTT, sLucroLiq and sValorTT.
    ''' </summary>
    Sub Margem_Lucro_Unitaria_NORLEREL(dgv As DataGridView, Optional currentRow As Integer = 0)

        ' An Integer compared with Nothing is just zero, so passing 0 (or leaving it out) always
        ' means the current row of dgvProdutos, even when dgv is another grid.
        If currentRow = Nothing OrElse currentRow = 0 Then _
                                    currentRow = dgvProdutos.CurrentRow.Index

        If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then Exit Sub

        Try

            ' The product data is reloaded only when dtProduto is empty or holds a different
            ' product, so repeated calls for the same product reuse it.
            If dtProduto.Rows.Count = 0 OrElse CInt(dgv.Rows(currentRow).Cells("CProd").Value) <> CInt(dtProduto.Rows(0)("CProd")) Then
                DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")
            End If

            Dim vCUSTO As Double = 0
            ' Net unit price: price minus the per-unit share of the line discount plus other
            ' charges. For example, 10 - 6/3 + 0.5 = 8.5.
            vCUSTO = ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString) - (ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("vDesc").Value.ToString) / ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("qCom").Value.ToString)) + ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("vOutro").Value.ToString)

            ' This guard comes after the division, but Double division by zero gives Infinity or
            ' NaN instead of throwing, so the exit here is what stops a zero or negative quantity.
            If ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("qCOM").Value.ToString) <= 0 Then Exit Sub

            If vCUSTO <= 0 Then Exit Sub

            ' Returns, miscellaneous operations and transfers get a margin of 0.00, and the other
            ' result cells keep their old values.
            If Not (CBool(dtCOI.Rows(0)("Devol")) = False AndAlso CBool(dtCOI.Rows(0)("Diverso")) = False) OrElse CBOOL(dtCOI.Rows(0)("Transf")) = True Then

                vMI = FormatNumber(0, 2)
                dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
                Exit Sub

            End If

            Dim v_alterarVendaNorlerel As New AlterarPrecodeVenda_Norlerel

            ' The cost comes from the product's CMC rounded to two decimals. If CMC is not
            ' numeric, the cost is 0.
            v_alterarVendaNorlerel.CUSTO = CDbl(FormatNumber(If(IsNumeric(dtProduto.Rows(0)("CMC").ToString), CDbl(dtProduto.Rows(0)("CMC").ToString), 0), 2))
            v_alterarVendaNorlerel.ICMSD = If(IsNumeric(dtProduto.Rows(0)("AICMSD").ToString), CDbl(dtProduto.Rows(0)("AICMSD").ToString), 0)

            Dim VerificaSeEIcmssubstitutaParaConsiderarCalculosFederais As Double = 0 'verifica se e ICMS SUBSTITUIDO para conseguir o valor dos impostos.
            ' When either ICMS base is positive, the ICMSD rate is scaled by that base percentage,
            ' with INT taking priority over EXT. For example, an ICMSD of 18 with an EXT base of
            ' 60 becomes 18 * 60 / 100 = 10.8.
            If ExtencaoSolar.isNumero(dtProduto.Rows(0)("BCICMS_INT").ToString) > 0 OrElse ExtencaoSolar.isNumero(dtProduto.Rows(0)("BCICMS_EXT").ToString) > 0 Then
                VerificaSeEIcmssubstitutaParaConsiderarCalculosFederais = ExtencaoSolar.isNumero(dtProduto.Rows(0)("BCICMS_INT").ToString)
                If VerificaSeEIcmssubstitutaParaConsiderarCalculosFederais = 0 Then VerificaSeEIcmssubstitutaParaConsiderarCalculosFederais = ExtencaoSolar.isNumero(dtProduto.Rows(0)("BCICMS_EXT").ToString)
                v_alterarVendaNorlerel.ICMSD = v_alterarVendaNorlerel.ICMSD * VerificaSeEIcmssubstitutaParaConsiderarCalculosFederais / 100
            End If

            v_alterarVendaNorlerel.FEDERAIS = ExtencaoSolar.isNumero(dtProduto.Rows(0)("AIF").ToString)
            v_alterarVendaNorlerel.COMISSAO = ExtencaoSolar.isNumero(dtProduto.Rows(0)("AComis").ToString)
            ' FABRICA receives the net unit price computed above, not the stored cost.
            v_alterarVendaNorlerel.FABRICA = vCUSTO
            v_alterarVendaNorlerel.Outros = CDbl(dtProduto.Rows(0)("Aoutro").ToString)
            v_alterarVendaNorlerel.CST = dtProduto.Rows(0)("CST").ToString
            vMI = 0
            ' The margin is taken from the pricing object and rounded to two decimals before it is
            ' stored and shown.
            vMI = v_alterarVendaNorlerel.MargemDeLucroIndividual
            vMI = CDbl(FormatNumber(vMI, 2))

            sLblCustoTT = v_alterarVendaNorlerel.CUSTO
            sLucroLiq = v_alterarVendaNorlerel.LUCRO_PRA
            sValorTT = v_alterarVendaNorlerel.VALOR_FEDERAIS

            dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
            ' Results that are not numeric are shown as 0.00 instead of raising an error.
            dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
            dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
            dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)

        Catch ex As Exception
        End Try
    End Sub


End Class
