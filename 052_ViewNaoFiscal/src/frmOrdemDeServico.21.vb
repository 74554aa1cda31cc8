' Checks a sale or service order against the configured commercial restrictions and computes the
' profit margin for one line of the product grid. VerificaRestricoes reads form state: the
' operation flags in dtCOI, the customer row in dtPessoa, configured thresholds, and the txtHG,
' txtVTotal and txtCClifor boxes. It stops at the first rule that blocks, returns False with
' MotivoBloqueio filled, and may lock the customer record through AlterarDadosSeletivosPessoaBo.
' Margem_Lucro_Unitaria_NORLEREL matches dtProduto to a grid row's product, feeds cost, tax and
' commission rates into AlterarPrecodeVenda_Norlerel and writes the results back into that row.
Imports Solar.Core
Imports Cadastro.BLL
Imports Key.Entidades
Imports Key.BLL
Imports Solar.Extencao.ExtencaoSolar
Imports Financeiro.BLL
Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the sale may go ahead and False when it is blocked. Checks run in a fixed
    ''' order and the first failure returns, so MotivoBloqueio holds a single reason. Devolution,
    ''' Diverso and transfer operations skip every check and return True, as does the case where
    ''' usarBloqueioEmVendas is off. Any exception is caught, shown and turned into False, so a
    ''' non-numeric txtVTotal or an empty dtPessoa blocks the sale rather than propagating.
    ''' </summary>
    Private Function VerificaRestricoes() As Boolean
        ' Starts True and is overwritten only by the catch or by the result of
        ' AlterarDadosSeletivosPessoa, so it is what gets returned when no rule blocks.
        Dim Err As Boolean = True
        MotivoBloqueio = ""
        Try
            ' Forces txtHG to a parseable value so the margin comparisons below do not throw on
            ' it.
            If Not IsNumeric(txtHG.Text.Trim) Then txtHG.Text = "0,00"

            ' With no operation loaded there is nothing to validate; this return happens before
            ' the wait dialog opens.
            If dtCOI Is Nothing Then Return True
            ' Exit Try jumps to the shared tail, which closes the wait dialog and returns Err,
            ' still True at this point.
            If CBool(dtCOI.Rows(0)("Devol")) Then Exit Try
            If CBool(dtCOI.Rows(0)("Diverso")) Then Exit Try
            If CBool(dtCOI.Rows(0)("Transf")) Then Exit Try

            'VENDA COM MARGEM DE LUCRO PELA TABELA DE PREÇOS

            If usarBloqueioEmVendas = False Then
                Exit Try
            End If

            ' Every blocking return below closes this dialog before leaving.
            Wait.BLL.Wait.Show("Aguarde !!! " & vbCrLf & "Verificadno outras possilidades de bloqueios.")


            ' MARGEM DE NEGOCIAÇÃO
            'encontrar o valor da operação

            Dim valordaMargemDenegociação As Double = 0
            ' Adesc lowers whichever minimum margin applies below; a non-numeric value throws and
            ' the catch blocks the sale.
            valordaMargemDenegociação = CType(dtPessoa.Rows(0)("Adesc").ToString, Double)

            'tabela padrão
            If TravarMargemMinimaPromocao = 1 Then

                ' Mode 1 uses dblMin, and modes 2, 3 and 4 use dblMAV, dblMAP and dblMPromo the
                ' same way; any other mode skips the margin check. Example: dblMin 20 and Adesc 5
                ' give a floor of 15, so a margin of 14.99 blocks and exactly 15 passes, while the
                ' message shows the unreduced 20.
                Dim vMinV As Double = 0
                vMinV = dblMin - valordaMargemDenegociação
                If CType(txtHG.Text.Trim, Double) < vMinV Then
                    MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CType(txtHG.Text.Trim, Double), 2, , , ) & vbCrLf &
                        "Quando o tolerado era : " & FormatNumber(dblMin, 2, , , ) & vbCrLf &
                        "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                    Wait.BLL.Wait.Close()
                    Return False
                End If
                'Tabela de vareguio
            ElseIf TravarMargemMinimaPromocao = 2 Then

                Dim vMinV As Double = 0
                vMinV = dblMAV - valordaMargemDenegociação
                If CType(txtHG.Text.Trim, Double) < vMinV Then
                    MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CType(txtHG.Text.Trim, Double), 2, , , ) & vbCrLf &
                        "Quando o tolerado era : " & FormatNumber(dblMAV, 2, , , ) & vbCrLf &
                        "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                    Wait.BLL.Wait.Close()
                    Return False
                End If
            ElseIf TravarMargemMinimaPromocao = 3 Then

                Dim vMinV As Double = 0
                vMinV = dblMAP - valordaMargemDenegociação
                If CType(txtHG.Text.Trim, Double) < vMinV Then
                    MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CType(txtHG.Text.Trim, Double), 2, , , ) & vbCrLf &
                        "Quando o tolerado era : " & FormatNumber(dblMAP, 2, , , ) & vbCrLf &
                        "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                    Wait.BLL.Wait.Close()
                    Return False
                End If
            ElseIf TravarMargemMinimaPromocao = 4 Then
                Dim vMinV As Double = 0
                vMinV = dblMPromo - valordaMargemDenegociação
                If CType(txtHG.Text.Trim, Double) < vMinV Then
                    MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CType(txtHG.Text.Trim, Double), 2, , , ) & vbCrLf &
                        "Quando o tolerado era : " & FormatNumber(dblMPromo, 2, , , ) & vbCrLf &
                        "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                    Wait.BLL.Wait.Close()
                    Return False
                End If
            End If

            '----------------------------------------------------------------------
            ' BLOQUEIO POR VALOR
            If bloquearVendasquandooValorforSueriorA > 0 Then
                ' A setting of 0 disables this rule, and only APrazo operations are limited by
                ' their total, so a cash sale of any amount passes.
                If CType(txtVTotal.Text.Trim, Double) > bloquearVendasquandooValorforSueriorA Then
                    If CBool(dtCOI.Rows(0)("APrazo")) Then
                        MotivoBloqueio = "O SISTEMA FOI CONFIGURADO PARA BLOQUEAR VENDAS CUJO VALOR FOR SUPERIOR A : " & FormatNumber(bloquearVendasquandooValorforSueriorA, 2, , , ) & vbCrLf & "EM OPERAÇÕES A PRAZO, E O VALOR DESTA OPERAÇÃO É DE : " & FormatNumber(CType(txtVTotal.Text.Trim, Double), 2, , , ) & vbCrLf & "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString & vbCrLf & "Observação do Cadastro : " & dtPessoa.Rows(0)("Obs").ToString
                        Wait.BLL.Wait.Close()
                        Return False
                    End If
                End If
            End If

            'Se o cliente estiver bloquedo, alertar
            If CBool(dtPessoa.Rows(0)("Lock")) OrElse CBool(dtPessoa.Rows(0)("NHabil")) Then
                ' Either flag blocks. The message names the person from the text in txtCClifor
                ' rather than from the dtPessoa columns.
                MotivoBloqueio = "CADASTRO BLOQUEADO PELO ADMINISTRATIVO DA EMPRESA" & vbCrLf &
               "SOLICITANDO LIBERAÇÃO" & vbCrLf &
                  "PESSOA : " & txtCClifor.Text.Trim
                Wait.BLL.Wait.Close()
                Return False
            End If


            ' A non-numeric or zero limit means no credit limit applies; otherwise a total above
            ' the limit blocks. Example: with a limit of 500, a total of 500.01 blocks and 500
            ' passes. The inner IsNumeric guards are always true once this outer test passes.
            If IsNumeric(dtPessoa.Rows(0)("Limite").ToString) Then
                If (If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString) = True, CDbl(dtPessoa.Rows(0)("Limite").ToString), 0)) > 0 Then
                    If (If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString) = True, CDbl(dtPessoa.Rows(0)("Limite").ToString), 0)) < CType(txtVTotal.Text.Trim, Double) Then
                        MotivoBloqueio = "O VALOR DISPONÍVEL NO LIMITE DE CRÉDITO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString & " É INFERIOR AO VALOR DA OPERAÇÃO." & vbCrLf &
                        "LIMITE : " & If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString) = True, CDbl(dtPessoa.Rows(0)("Limite").ToString), 0) & vbCrLf &
                        "VALOR DA OPERAÇÃO : " & CType(txtVTotal.Text.Trim, Double) & vbCrLf &
                        "SOLICITANDO LIBERAÇÃO" & vbCrLf &
                        "Observação do Cadastro : " & dtPessoa.Rows(0)("Obs").ToString
                        Wait.BLL.Wait.Close()
                        Return False
                    End If
                End If
            End If

            '-------------------------------------------------------------------------------------

            If bloquearclienteAutomaticamente = True Then
                If BloquearClienteQueEstiverVencidoAMaisDe > 0 Then
                    ' The query is keyed on the numeric CCLifor, and only the first returned row's
                    ' DiasVencido is compared.
                    _ObterClientesVencidosBo = New ObterClientesVencidosBo
                    Dim _dtClientesvencidos As DataTable = _ObterClientesVencidosBo.ObterClientesVencidos(CInt(dtPessoa.Rows(0)("CCLifor")))

                    If Not _dtClientesvencidos Is Nothing Then
                        If _dtClientesvencidos.Rows.Count > 0 Then
                            ' Strictly greater: with a threshold of 30, a customer 30 days overdue
                            ' passes and one 31 days overdue blocks.
                            If CInt(_dtClientesvencidos.Rows(0)("DiasVencido")) > BloquearClienteQueEstiverVencidoAMaisDe Then

                                Wait.BLL.Wait.Close()
                                _AlterarDadosSeletivosPessoaBo = New AlterarDadosSeletivosPessoaBo
                                _Pessoa = New Key.Entidades.Pessoa()
                                _Cliente = New Key.Entidades.Cliente()
                                _Funcionario = New Key.Entidades.Funcionario()
                                _Fornecedor = New Key.Entidades.Fornecedor()
                                ' The record to update is chosen by the first five characters of
                                ' txtCClifor, which must parse as an integer. Empty Cliente,
                                ' Funcionario and Fornecedor entities are passed alongside the
                                ' Pessoa that carries Lock, NHabil and Obs.
                                _Pessoa.IdClifor = CInt(Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                                _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE PELA CHAVE DE CONFIGUCARÇÃO 590 E O MOTIVO FOI PARCELA(s) VENDIDA(s) NO CONTAS À RECEBER COM DE " & CInt(_dtClientesvencidos.Rows(0)("DiasVencido")) & " de ATRAZO."
                                _Pessoa.Lock = True
                                _Pessoa.NHabil = True
                                _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                                _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                                _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                                _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario
                                ' Err now holds the update result. On success the user is told and
                                ' the sale is blocked; on failure the thrown exception reaches the
                                ' catch, which also returns False.
                                Err = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa()
                                If Err = True Then
                                    Wait.BLL.Wait.Close()
                                    frmModalGlobal = New MetroMessageBox("Cadastro BLOQUEADO !!!.", "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(_dtClientesvencidos.Rows(0)("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada." & vbCrLf & "Esta situação pode ser contornada pela Chave de Configuração 590.", 6, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                    MotivoBloqueio = "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(_dtClientesvencidos.Rows(0)("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada."
                                    Return False
                                Else
                                    Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS do cadastro selecionado." & vbCrLf & "Contacte o Suporte, e informe o problema.")
                                End If
                            End If
                        End If
                    End If
                End If
            End If


            If bloquearclienteAutomaticamente = True Then
                If BloquearClienteQueEstiverVencidoAMaisDe > 0 Then
                    ' This inactivity rule uses the same switches but ignores the day count. A
                    ' non-date DUVen skips it; otherwise only date parts are compared against six
                    ' months before today, strictly, so a last date exactly six months back passes
                    ' and one day earlier locks.
                    If IsDate(dtPessoa.Rows(0)("DUVen")) Then

                        If CDate(FormatDateTime(CDate(dtPessoa.Rows(0)("DUVen").ToString), DateFormat.ShortDate)) < CDate(FormatDateTime(DateAdd("m", -6, Date.Now), DateFormat.ShortDate)) Then

                            Wait.BLL.Wait.Close()
                            _AlterarDadosSeletivosPessoaBo = New AlterarDadosSeletivosPessoaBo
                            _Pessoa = New Key.Entidades.Pessoa()
                            _Cliente = New Key.Entidades.Cliente()
                            _Funcionario = New Key.Entidades.Funcionario()
                            _Fornecedor = New Key.Entidades.Fornecedor()
                            _Pessoa.IdClifor = CInt(Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                            _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO."
                            _Pessoa.Lock = True
                            _Pessoa.NHabil = True
                            _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                            _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                            _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                            _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario
                            ' Same update-and-report pattern as the overdue rule, reached only
                            ' when that rule did not block.
                            Err = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa()
                            If Err = True Then
                                Wait.BLL.Wait.Close()
                                frmModalGlobal = New MetroMessageBox("Cadastro BLOQUEADO !!!.", "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                MotivoBloqueio = "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO."
                                Return False
                            Else
                                Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS do cadastro selecionado." & vbCrLf & "Contacte o Suporte, e informe o problema.")
                            End If

                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ' Every exception lands here, including the deliberate throw after a failed status
            ' update. The sale is blocked and the exception text shown, while MotivoBloqueio stays
            ' empty because each path that sets it returns right afterwards.
            Err = False
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        ' Reached on pass-through and after the catch; the Exit Try paths and the catch rely on
        ' this close.
        Wait.BLL.Wait.Close()
        Return Err

    End Function



    ''' <summary>
    ''' Recomputes the margin columns for one row of dgv. An Integer defaulting to Nothing is 0, so
    ''' passing 0 is the same as omitting it and selects dgvProdutos' current row even when dgv is
    ''' another grid. All exceptions are swallowed, so a conversion failure before the writes leaves
    ''' the row's figures as they were.
    ''' </summary>
    Public Sub Margem_Lucro_Unitaria_NORLEREL(dgv As DataGridView, Optional currentRow As Integer = Nothing)
        If currentRow = Nothing Then
            currentRow = dgvProdutos.CurrentRow.Index

        End If

        If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then Exit Sub
        Try
            ' Calls DadosDoProduto only when the cached dtProduto is empty or holds another CProd.
            ' Everything below reads dtProduto's first row as this line's product.
            If dtProduto.Rows.Count = 0 OrElse ( _
              CInt(dgv.Rows(currentRow).Cells("CProd").Value) <> CInt(dtProduto.Rows(0)("CProd"))) Then
                DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")
            End If

            Dim vUNCurrentRow As Double = 0.0
            ' Net unit price is the unit price, minus the line discount spread over the quantity,
            ' plus vOutro. Example: vUnCOM 10, vDesc 4, qCom 2 and vOutro 1 give 10 - 2 + 1 = 9.
            vUNCurrentRow = (isNumero(dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString) - (isNumero(dgv.Rows(currentRow).Cells("vDesc").Value.ToString) / isNumero(dgv.Rows(currentRow).Cells("qCom").Value.ToString)) + (isNumero(dgv.Rows(currentRow).Cells("vOutro").Value.ToString)))

            ' A zero or negative quantity or net price leaves the row untouched.
            If isNumero(dgv.Rows(currentRow).Cells("qCOM").Value.ToString) <= 0 Then Exit Sub
            If vUNCurrentRow <= 0 Then Exit Sub

            ' Calcular o Custo DA Mercadoria
            If Not (Not CBool(dtCOI.Rows(0)("Devol")) AndAlso Not CBool(dtCOI.Rows(0)("Diverso"))) OrElse CBool(dtCOI.Rows(0)("Transf")) Then
                ' The condition reduces to Devol or Diverso or Transf; such operations get a
                ' margin of 0.00, and their cost, profit and tax cells are not updated.
                vMI = FormatNumber(0, 2, , , )
                dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2, , , )
                Exit Sub
            End If

            Dim _vMargemLucro As New AlterarPrecodeVenda_Norlerel
            ' Cost is CMC rounded to two decimals, or 0 when it is not numeric.
            _vMargemLucro.CUSTO = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("CMC").ToString), CDbl(dtProduto.Rows(0)("CMC").ToString), 0), 2, , , )
            _vMargemLucro.ICMSD = If(IsNumeric(dtProduto.Rows(0)("AICMSD").ToString), CDbl(dtProduto.Rows(0)("AICMSD").ToString), 0)
            Dim SValorParaBaseDoICMS As Double = 0
            ' When a reduced ICMS base is set, the rate is scaled by it, preferring the internal
            ' base and falling back to the external one. Example: AICMSD 18 with BCICMS_INT 0 and
            ' BCICMS_EXT 50 gives an effective 9.
            If isNumero(dtProduto.Rows(0)("BCICMS_INT").ToString) > 0 OrElse isNumero(dtProduto.Rows(0)("BCICMS_EXT").ToString) > 0 Then
                SValorParaBaseDoICMS = isNumero(dtProduto.Rows(0)("BCICMS_INT").ToString)
                If SValorParaBaseDoICMS = 0 Then SValorParaBaseDoICMS = isNumero(dtProduto.Rows(0)("BCICMS_EXT").ToString)
                _vMargemLucro.ICMSD = _vMargemLucro.ICMSD * SValorParaBaseDoICMS / 100
            End If
            _vMargemLucro.FEDERAIS = isNumero(dtProduto.Rows(0)("AIF").ToString)
            _vMargemLucro.COMISSAO = isNumero(dtProduto.Rows(0)("AComis").ToString)
            _vMargemLucro.FABRICA = vUNCurrentRow

            ' Unlike the fields above, Aoutro is converted without a numeric guard, so a
            ' non-numeric value throws and the catch leaves the row without new figures.
            _vMargemLucro.Outros = CDbl(dtProduto.Rows(0)("Aoutro").ToString)
            _vMargemLucro.CST = dtProduto.Rows(0)("CST").ToString


            vMI = 0
            ' The margin comes from AlterarPrecodeVenda_Norlerel using the fields set above. vMI
            ' is not local, so this value remains after the call.
            vMI = _vMargemLucro.MargemDeLucroIndividual
            vMI = FormatNumber(vMI, 2, , , )

            ' These non-local copies also outlive the call, and each is written to the grid as 0
            ' when it is not numeric.
            sLblCustoTT = _vMargemLucro.CUSTO
            sLucroLiq = _vMargemLucro.LUCRO_PRA
            sValorTT = _vMargemLucro.VALOR_FEDERAIS


            dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2, , , )
            dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT) = True, sLblCustoTT, 0), 2, , , )
            dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq) = True, sLucroLiq, 0), 2, , , )
            dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT) = True, sValorTT, 0), 2, , , )

        Catch ex As Exception
        End Try
    End Sub


End Class
