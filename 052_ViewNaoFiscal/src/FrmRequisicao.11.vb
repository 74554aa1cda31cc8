' Validates whether the current requisition may proceed and computes per-line profit margins in
' the product grid. VerificaRestricoes reads the operation row in dtCOI, the person row in
' dtPessoa and form fields such as txtHG and txtVTotal. It returns False with the reason in
' MotivoBloqueio at the first rule that fails, and for overdue or inactive customers it also locks
' the person record before refusing. Margem_Lucro_Unitaria_NORLEREL reloads dtProduto when the
' row's product differs, feeds product costs and rates to AlterarPrecodeVenda_Norlerel, and writes
' the results into the row's MI, CUSTO, LUCRO and FEDERAIS cells. Both methods expect dtCOI,
' dtPessoa and dtProduto to already hold their first row.
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL.CodigoDeBarrasBLL
Imports Key.BLL
Imports Key.Entidades
Imports RPT.Vendas.Generic
Imports Key.LOG
Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

#Region "VARIAVEIS"

#End Region

#Region "BLOQUEIOS E INCONSISTENCIAS"
    ''' <summary>
    ''' METODO PARA VERIFICAR SE EXISTE ALGUMA RESTRIÇÃO PARA ESTE TIPO DE OPERAÇÃO
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function VerificaRestricoes() As Boolean
        ' The result starts as True, so reaching the end without any rule firing allows the
        ' operation; each failing rule explicitly returns False.
        VerificaRestricoes = True
        MotivoBloqueio = ""
        Try
            ' A non-numeric margin text is reset to "0,00" so the CDbl conversions of txtHG in the
            ' margin checks below do not throw.
            If IsNumeric(txtHG.Text.Trim) = False Then
                txtHG.Text = "0,00"
            End If
            ' With no operation table nothing is checked and the function returns True. A table
            ' with zero rows instead throws on Rows(0) and lands in the Catch, returning False.
            If dtCOI Is Nothing Then Exit Function
            ' Every restriction applies only when the operation is not flagged as Devol, Diverso
            ' or Transf; those operations pass straight through.
            If Not CBool(dtCOI.Rows(0)("Devol")) AndAlso Not CBool(dtCOI.Rows(0)("Diverso")) AndAlso Not CBool(dtCOI.Rows(0)("Transf")) Then
                If usarBloqueioEmVendas Then
                    Wait.BLL.Wait.Show("Aguarde !!! " & vbNewLine & "Verificadno outras possilidades de bloqueios.")
                    Dim Adesc As Double = 0
                    ' Adesc is read as text and implicitly converted to Double; an empty value
                    ' throws and is reported through the Catch. It is subtracted from whichever
                    ' threshold applies, lowering the tolerated margin for this person.
                    Adesc = dtPessoa.Rows(0)("Adesc").ToString
                    ' TravarMargemMinimaPromocao selects the threshold: 1 uses dblMin, 2 dblMAV, 3
                    ' dblMAP, 4 dblMPromo; any other value skips the margin check. Example with
                    ' mode 1, dblMin 20 and Adesc 5: a margin of 16 passes, while 14 is below 15
                    ' and blocks.
                    If TravarMargemMinimaPromocao = 1 Then

                        If CDbl(txtHG.Text.Trim) < dblMin - Adesc Then
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbNewLine & "Quando o tolerado era : " & FormatNumber(dblMin, 2) & vbNewLine & "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If
                    ElseIf TravarMargemMinimaPromocao = 2 Then
                        If CDbl(txtHG.Text.Trim) < dblMAV - Adesc Then
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbNewLine & "Quando o tolerado era : " & FormatNumber(dblMAV, 2) & vbNewLine & "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If
                    ElseIf TravarMargemMinimaPromocao = 3 Then
                        If CDbl(txtHG.Text.Trim) < dblMAP - Adesc Then
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbNewLine & "Quando o tolerado era : " & FormatNumber(dblMAP, 2) & vbNewLine & "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If
                    ElseIf TravarMargemMinimaPromocao = 4 Then
                        If CDbl(txtHG.Text.Trim) < dblMPromo - Adesc Then
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbNewLine & "Quando o tolerado era : " & FormatNumber(dblMPromo, 2) & vbNewLine & "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If

                    End If

                    ' A cap of zero or less disables this rule. With a cap of 5000 and a total of
                    ' 6000, the operation is blocked only when the operation row has APrazo set.
                    If bloquearVendasquandooValorforSueriorA > 0 Then
                        If CDbl(txtVTotal.Text.Trim) > bloquearVendasquandooValorforSueriorA AndAlso CBool(dtCOI.Rows(0)("APrazo")) = True Then
                            MotivoBloqueio = "O SISTEMA FOI CONFIGURADO PARA BLOQUEAR VENDAS CUJO VALOR FOR SUPERIOR A : " & FormatNumber(bloquearVendasquandooValorforSueriorA, 2) & vbNewLine & "EM OPERAÇÕES A PRAZO, E O VALOR DESTA OPERAÇÃO É DE : " & FormatNumber(CDbl(txtVTotal.Text.Trim), 2) & vbNewLine & "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString & vbNewLine & "Observação do Cadastro : " & dtPessoa.Rows(0)("Obs").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If
                    End If

                    ' Either the Lock or the NHabil flag on the person is enough to refuse the
                    ' operation.
                    If CBool(dtPessoa.Rows(0)("Lock")) OrElse CBool(dtPessoa.Rows(0)("NHabil")) Then
                        MotivoBloqueio = "CADASTRO BLOQUEADO PELO ADMINISTRATIVO DA EMPRESA" & vbNewLine & "SOLICITANDO LIBERAÇÃO" & vbNewLine & "PESSOA : " & txtCClifor.Text.Trim
                        Wait.BLL.Wait.Close()
                        Return False
                    End If
                    ' A non-numeric or zero Limite skips the credit check. Otherwise a Limite of
                    ' 1000 against a total of 1200 blocks, and a total equal to the limit passes.
                    If IsNumeric(dtPessoa.Rows(0)("Limite").ToString) Then
                        If If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString), CDbl(dtPessoa.Rows(0)("Limite").ToString), 0) > 0 Then
                            If If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString), CDbl(dtPessoa.Rows(0)("Limite").ToString), 0) < CDbl(txtVTotal.Text.Trim) Then
                                MotivoBloqueio = "O VALOR DISPONÍVEL NO LIMITE DE CRÉDITO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString & " É INFERIOR AO VALOR DA OPERAÇÃO." & vbNewLine & "LIMITE : " & If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString), CDbl(dtPessoa.Rows(0)("Limite").ToString), 0) & vbNewLine & "VALOR DA OPERAÇÃO : " & CDbl(txtVTotal.Text.Trim) & vbNewLine & "SOLICITANDO LIBERAÇÃO" & vbNewLine & "Observação do Cadastro : " & dtPessoa.Rows(0)("Obs").ToString
                                Wait.BLL.Wait.Close()
                                Return False
                            End If

                        End If
                    End If
                    'ADICIONAR BLOQUEIO DE ACORDO COM O DIAS VENCIDOS, CONFIGURAR POR 590
                    If BloquearClienteQueEstiverVencidoAMaisDe > 0 Then
                        ' Only the first row returned for this person is inspected. The block
                        ' needs DiasVencido strictly greater than the configured days, so with a
                        ' setting of 30, 31 days blocks and 30 does not.
                        _ObterClientesVencidosBo = New Global.Financeiro.BLL.ObterClientesVencidosBo
                        Dim Dados As DataTable = _ObterClientesVencidosBo.ObterClientesVencidos(CInt(dtPessoa.Rows(0)("CCLifor")))
                        If Not Dados Is Nothing Then
                            If Dados.Rows.Count > 0 Then
                                If CInt(Dados.Rows(0)("DiasVencido")) > BloquearClienteQueEstiverVencidoAMaisDe Then
                                    'BLOQUEIA O CADASTRO
                                    Wait.BLL.Wait.Close()
                                    ' Builds a Pessoa carrying only the id, an explanatory Obs and
                                    ' Lock and NHabil set to 1, plus empty Cliente, Funcionario
                                    ' and Fornecedor objects, and hands them all to
                                    ' AlterarDadosSeletivosPessoaBo.
                                    _AlterarDadosSeletivosPessoaBo = New Cadastro.BLL.AlterarDadosSeletivosPessoaBo
                                    _Pessoa = New Pessoa
                                    _Cliente = New Cliente
                                    _Funcionario = New Funcionario
                                    _Fornecedor = New Fornecedor
                                    ' The id is the first five characters of txtCClifor, so the
                                    ' code typed in that box must start with the person's id.
                                    _Pessoa.IdClifor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                    _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE PELA CHAVE DE CONFIGUCARÇÃO 590 E O MOTIVO FOI PARCELA(s) VENDIDA(s) NO CONTAS À RECEBER COM DE " & CInt(Dados.Rows(0)("DiasVencido")) & " de ATRAZO."
                                    _Pessoa.Lock = 1
                                    _Pessoa.NHabil = 1
                                    _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                                    _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                                    _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                                    _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario
                                    ' The update's success is stored in the return variable only
                                    ' to pick the branch; on success the function still returns
                                    ' False after telling the user.
                                    VerificaRestricoes = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa
                                    If VerificaRestricoes Then
                                        Wait.BLL.Wait.Close()
                                        frmModalGlobal = New Solar.Core.MetroMessageBox("Cadastro BLOQUEADO !!!.", "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(Dados.Rows(0)("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada." & vbNewLine & "Esta situação pode ser contornada pela Chave de Configuração 590.", 6, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                        MotivoBloqueio = "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(Dados.Rows(0)("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada."
                                        Return False
                                    Else
                                        ' A failed update is turned into an exception, which the
                                        ' Catch converts into a False result with this text as the
                                        ' reason.
                                        Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS do cadastro selecionado." & vbNewLine & "Contacte o Suporte, e informe o problema.")
                                    End If

                                End If
                            End If
                        End If
                    End If
                    'FIM BLOQUEIO POR PARCELAS VENCIDAS

                    If IsDate(dtPessoa.Rows(0)("DUVen")) Then
                        ' Both dates are reduced to their short-date form, so only the day is
                        ' compared. The person is blocked when DUVen is strictly earlier than the
                        ' same day six months before today.
                        Dim dataDUVen As Date = FormatDateTime(CDate(dtPessoa.Rows(0)("DUVen").ToString), vbShortDate)
                        Dim dataAtualMenoSeisMeses As Date = FormatDateTime(DateAdd("m", -6, Date.Now), vbShortDate)
                        If dataDUVen < dataAtualMenoSeisMeses Then
                            Wait.BLL.Wait.Close()
                            ' Same locking sequence as the overdue rule, with an inactivity
                            ' message in Obs.
                            _AlterarDadosSeletivosPessoaBo = New Cadastro.BLL.AlterarDadosSeletivosPessoaBo
                            _Pessoa = New Pessoa
                            _Cliente = New Cliente
                            _Funcionario = New Funcionario
                            _Fornecedor = New Fornecedor
                            _Pessoa.IdClifor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                            _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO."
                            _Pessoa.Lock = 1
                            _Pessoa.NHabil = 1
                            _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                            _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                            _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                            _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario
                            VerificaRestricoes = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa
                            If VerificaRestricoes Then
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
        Catch ex As Exception
            ' Any exception, such as a missing column or a non-numeric txtVTotal, refuses the
            ' operation, records the message as the reason and shows it in an error dialog.
            VerificaRestricoes = False
            MotivoBloqueio = ex.Message
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        ' Closes the wait dialog after a normal pass through the checks; the early returns close
        ' it themselves.
        Wait.BLL.Wait.Close()

    End Function
#End Region

    ''' <summary>
    ''' Recomputes the margin for one grid row and writes the margin, cost, profit and federal-tax
    ''' cells of that row.
    ''' </summary>
    Public Sub Margem_Lucro_Unitaria_NORLEREL(ByVal dgv As DataGridView, Optional ByVal currentRow As Integer = 0)

        ' A currentRow of 0 is treated as not given, so row 0 cannot be chosen explicitly. The
        ' index is then taken from dgvProdutos even when another grid is passed in.
        If currentRow = 0 Then
            currentRow = dgvProdutos.CurrentRow.Index
        End If

        ' A row with no unit price is left untouched.
        If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then Exit Sub

        Try
            ' Product data is reloaded only when dtProduto is empty or holds another product, so
            ' the figures below always describe this row's CProd.
            If dtProduto.Rows.Count = 0 OrElse CInt(dgv.Rows(currentRow).Cells("CProd").Value) <> CInt(dtProduto.Rows(0)("CProd")) Then
                DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")
            End If
            Dim p_XVALOR As Double = 0.0

            ' The effective unit value is the unit price minus the per-unit share of the line
            ' discount plus the other charges. Example: vUnCOM 10, vDesc 4, qCom 2 and vOutro 1
            ' give 10 - 2 + 1 = 9.
            p_XVALOR = ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString) - (ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("vDesc").Value.ToString) / ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("qCom").Value.ToString)) + ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("vOutro").Value.ToString)
            ' A zero quantity or a non-positive effective value exits without changing any cell.
            If ExtencaoSolar.isNumero(dgv.Rows(currentRow).Cells("qCOM").Value.ToString) > 0 Then
                If p_XVALOR > 0 Then

                    ' For Devol, Diverso or Transf operations the margin is forced to 0.00 and
                    ' only the MI cell is written.
                    If CBool(dtCOI.Rows(0)("Devol")) OrElse CBool(dtCOI.Rows(0)("Diverso")) OrElse CBool(dtCOI.Rows(0)("Transf")) Then
                        vMI = CDbl(FormatNumber(0, 2))
                        dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)

                        Exit Sub
                    End If

                    Dim margemlucro_NORLEREL As New Cadastro.BLL.AlterarPrecodeVenda_Norlerel()
                    ' The cost comes from CMC rounded to two decimals, or 0 when it is not
                    ' numeric.
                    margemlucro_NORLEREL.CUSTO = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("CMC").ToString), CDbl(dtProduto.Rows(0)("CMC").ToString), 0), 2)
                    margemlucro_NORLEREL.ICMSD = If(IsNumeric(dtProduto.Rows(0)("AICMSD").ToString), CDbl(dtProduto.Rows(0)("AICMSD").ToString), 0)
                    Dim Percentual_de_Base_de_Calculo As Double = 0
                    ' The ICMSD rate is scaled by the base-of-calculation percentage, preferring
                    ' BCICMS_INT and falling back to BCICMS_EXT when the internal value is zero.
                    ' Example: AICMSD 18 with BCICMS_INT 0 and BCICMS_EXT 50 gives 9.
                    If ExtencaoSolar.isNumero(dtProduto.Rows(0)("BCICMS_INT").ToString) > 0 OrElse ExtencaoSolar.isNumero(dtProduto.Rows(0)("BCICMS_EXT").ToString) > 0 Then
                        Percentual_de_Base_de_Calculo = ExtencaoSolar.isNumero(dtProduto.Rows(0)("BCICMS_INT").ToString)
                        If Percentual_de_Base_de_Calculo = 0 Then Percentual_de_Base_de_Calculo = ExtencaoSolar.isNumero(dtProduto.Rows(0)("BCICMS_EXT").ToString)

                        margemlucro_NORLEREL.ICMSD = (margemlucro_NORLEREL.ICMSD * Percentual_de_Base_de_Calculo) / 100
                    End If

                    margemlucro_NORLEREL.FEDERAIS = ExtencaoSolar.isNumero(dtProduto.Rows(0)("AIF").ToString)
                    margemlucro_NORLEREL.COMISSAO = ExtencaoSolar.isNumero(dtProduto.Rows(0)("AComis").ToString)
                    ' The effective unit value from above, not the raw unit price, is what the
                    ' margin calculation receives as FABRICA.
                    margemlucro_NORLEREL.FABRICA = p_XVALOR
                    margemlucro_NORLEREL.Outros = dtProduto.Rows(0)("Aoutro").ToString
                    margemlucro_NORLEREL.CST = dtProduto.Rows(0)("CST").ToString
                    vMI = 0
                    ' MargemDeLucroIndividual returns the margin and also leaves CUSTO, LUCRO_PRA
                    ' and VALOR_FEDERAIS on the object. These are copied into sLblCustoTT,
                    ' sLucroLiq and sValorTT before the cells are written.
                    vMI = margemlucro_NORLEREL.MargemDeLucroIndividual()
                    vMI = FormatNumber(vMI, 2)

                    'Custo do Produto
                    sLblCustoTT = margemlucro_NORLEREL.CUSTO
                    'Lucro sobre a Operação
                    sLucroLiq = margemlucro_NORLEREL.LUCRO_PRA
                    'Total de Impostos Federias
                    sValorTT = margemlucro_NORLEREL.VALOR_FEDERAIS


                Else
                    Exit Sub
                End If

            Else
                Exit Sub
            End If

            ' Non-numeric cost, profit or federal values are shown as 0.00. Any exception in this
            ' method is swallowed, so cells already written before the error keep their new
            ' values.
            dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
            dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
            dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
            dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)


        Catch ex As Exception
        End Try
    End Sub

End Class
