' Decides whether the current quote may go ahead and works out the profit margin of each product
' line in the grid. VerificaRestricoes reads the operation flags in dtCOI, the customer row in
' dtPessoa and class-level configuration values. It reports a refusal by returning False with the
' reason in MotivoBloqueio. Two of its rules also lock the customer record through
' AlterarDadosSeletivosPessoaBo before refusing. Margem_Lucro_Unitaria_NORLEREL makes sure
' dtProduto matches the grid row, passes cost and tax rates to AlterarPrecodeVenda_Norlerel and
' writes the MI, CUSTO, LUCRO and FEDERAIS cells.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Key.Entidades
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Cadastro.BLL
Imports RPT.Vendas.Generic
Imports RPT.Vendas.Generic.GRID
Imports Key.Empresa.Entidades
Imports Key.Empresa.BLL
Imports System.Xml.Serialization
Imports Key.BLL.SolicitarEnviodePedidoParaEmailBo
Imports Wait.BLL
Imports Vendas.BLL
Imports System.Drawing.Printing
Imports View.Cadastros


Partial Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    '  PARAMETROS

    ' dtCOI - responsavel por guarda as restricoes da Chave de configuracao do Orcamento.
    '****************************************************************************
    '* Inicio da verificacao das Restricoes.
    '****************************************************************************

    Private Function VerificaRestricoes() As Boolean
        ' The result starts as True and only a failed check changes it. MotivoBloqueio is cleared
        ' so a reason left from an earlier call is not reported for this one.
        VerificaRestricoes = True
        MotivoBloqueio = ""
        Try

            ' A non-numeric margin is replaced with zero text so the CDbl conversions in the
            ' margin checks below can parse it.
            If Not IsNumeric(txtHG.Text.Trim) Then txtHG.Text = "0,00"

            ' Diversos
            If dtCOI Is Nothing Then Exit Function
            ' All restrictions apply only when the operation is none of return, miscellaneous or
            ' transfer. Any of those flags skips every check, and the function returns True.
            If CBool(dtCOI.Rows(0)("Devol")) = False AndAlso CBool(dtCOI.Rows(0)("Diverso")) = False AndAlso CBool(dtCOI.Rows(0)("Transf")) = False Then
                ' With usarBloqueioEmVendas False no check runs and the result stays True.
                If usarBloqueioEmVendas = False Then
                Else
                    Wait.BLL.Wait.Show("Aguarde !!! " & vbCrLf & "Verificadno outras possilidades de bloqueios.")
                    Dim bq As Double = 0

                    '-> Esta logica Busca a margem tolerada configurada no cadastro da pessoa.
                    bq = dtPessoa.Rows(0)("Adesc").ToString

                    ' The setting picks the threshold: 1 uses dblMin, 2 dblMAV, 3 dblMAP and 4
                    ' dblMPromo. Any other value skips the margin check altogether.
                    If TravarMargemMinimaPromocao = 1 Then
                        If CDbl(txtHG.Text.Trim) < dblMin - bq Then
                            ' The message shows the threshold without the customer tolerance
                            ' subtracted, so it can read higher than the value actually compared.
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbCrLf & _
                                         "Quando o tolerado era : " & FormatNumber(dblMin, 2) & vbCrLf & _
                                         "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If
                    ElseIf TravarMargemMinimaPromocao = 2 Then

                        If CDbl(txtHG.Text.Trim) < dblMAV - bq Then
                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbCrLf & _
                                         "Quando o tolerado era : " & FormatNumber(dblMAV, 2) & vbCrLf & _
                                         "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False
                        End If
                    ElseIf TravarMargemMinimaPromocao = 3 Then
                        If CDbl(txtHG.Text.Trim) < dblMAP - bq Then

                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbCrLf & _
                                         "Quando o tolerado era : " & FormatNumber(dblMAP, 2) & vbCrLf & _
                                         "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False

                        End If
                    ElseIf TravarMargemMinimaPromocao = 4 Then
                        If CDbl(txtHG.Text.Trim) < dblMPromo - bq Then

                            MotivoBloqueio = "VENDA COM MARGEM DE LUCRO = " & FormatNumber(CDbl(txtHG.Text.Trim), 2) & vbCrLf & _
                                         "Quando o tolerado era : " & FormatNumber(dblMPromo, 2) & vbCrLf & _
                                         "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString
                            Wait.BLL.Wait.Close()
                            Return False

                        End If

                    End If
                    '************************************************************
                    'Chave de Configuração x-485 - Bloquear vendas a prazo quando o valor for superior a uma determinada quantia.
                    'bloquearVendasquandooValorforSueriorA
                    '************************************************************
                    If bloquearVendasquandooValorforSueriorA > 0 Then
                        ' Applies only to credit operations (APrazo) and only when the total is
                        ' strictly above the limit. With a limit of 1000, a total of exactly 1000
                        ' still passes.
                        If CDbl(txtVTotal.Text.Trim) > bloquearVendasquandooValorforSueriorA AndAlso CBool(dtCOI.Rows(0)("APrazo")) Then
                            MotivoBloqueio = "O SISTEMA FOI CONFIGURADO PARA BLOQUEAR VENDAS CUJO VALOR FOR SUPERIOR A : " & FormatNumber(bloquearVendasquandooValorforSueriorA, 2) & vbCrLf &
                        "EM OPERAÇÕES A PRAZO, E O VALOR DESTA OPERAÇÃO É DE : " & FormatNumber(CDbl(txtVTotal.Text.Trim), 2) & vbCrLf &
                         "PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString & vbCrLf &
                         "Observação do Cadastro : " & dtPessoa.Rows(0)("Obs").ToString

                            Wait.BLL.Wait.Close()
                            Return False
                        End If
                    End If
                    ' Either flag on the customer record refuses the sale. The reason quotes the
                    ' code typed in txtCClifor, not the code in the row.
                    If CBool(dtPessoa.Rows(0)("Lock")) OrElse CBool(dtPessoa.Rows(0)("NHabil")) Then
                        MotivoBloqueio = "CADASTRO BLOQUEADO PELO ADMINISTRATIVO DA EMPRESA" & vbCrLf & _
                                         "SOLICITANDO LIBERAÇÃO" & vbCrLf & _
                                         "PESSOA : " & txtCClifor.Text.Trim
                        Wait.BLL.Wait.Close()
                        Return False
                    End If
                    If IsNumeric(dtPessoa.Rows(0)("Limite").ToString) Then
                        ' A non-numeric or non-positive Limite means no credit limit. Otherwise
                        ' the sale is blocked when the limit is below the total; a limit of 500
                        ' against a total of 600 is refused.
                        If CDbl(If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString), CDbl(dtPessoa.Rows(0)("Limite").ToString), 0)) > 0 AndAlso CDbl(If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString), CDbl(dtPessoa.Rows(0)("Limite").ToString), 0)) < CDbl(txtVTotal.Text.Trim) Then
                            MotivoBloqueio = "O VALOR DISPONÍVEL NO LIMITE DE CRÉDITO DESTA PESSOA : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NClifor").ToString & " É INFERIOR AO VALOR DA OPERAÇÃO." & vbCrLf & _
                                             "LIMITE : " & CDbl(If(IsNumeric(dtPessoa.Rows(0)("Limite").ToString), CDbl(dtPessoa.Rows(0)("Limite").ToString), 0)) & vbCrLf & _
                                             "VALOR DA OPERAÇÃO : " & CDbl(txtVTotal.Text.Trim) & vbCrLf & _
                                             "SOLICITANDO LIBERAÇÃO" & vbCrLf &
                                             "Observação do Cadastro : " & dtPessoa.Rows(0)("Obs").ToString

                            Wait.BLL.Wait.Close()
                            Return False
                        End If
                    End If
                    ' Zero disables the overdue rule. Only the first row returned for the customer
                    ' is examined.
                    If BloquearClienteQueEstiverVencidoAMaisDe > 0 Then
                        _ObterClientesVencidosBo = New Global.Financeiro.BLL.ObterClientesVencidosBo
                        Dim dt As DataTable = _ObterClientesVencidosBo.ObterClientesVencidos(CInt(dtPessoa.Rows(0)("CCLifor")))
                        If dt IsNot Nothing Then
                            If dt.Rows.Count > 0 Then
                                ' The comparison is strict. With a setting of 30, an installment
                                ' 30 days late passes and one 31 days late triggers the lock.
                                If CInt(dt.Rows(0)("DiasVencido")) > BloquearClienteQueEstiverVencidoAMaisDe Then
                                    Wait.BLL.Wait.Close()
                                    '\\PEGA OS PARAMETROS PARA BLOQUEAR O CADASTRO DA PESSOA \\
                                    _AlterarDadosSeletivosPessoaBo = New Cadastro.BLL.AlterarDadosSeletivosPessoaBo
                                    ' Fresh entities are built so that only IdClifor, Obs, Lock
                                    ' and NHabil carry values into the selective update. The empty
                                    ' client, employee and supplier objects are passed alongside
                                    ' as the update object requires.
                                    _Pessoa = New Pessoa
                                    _Cliente = New Cliente
                                    _Funcionario = New Funcionario
                                    _Fornecedor = New Fornecedor
                                    ' The customer id is taken from the first five characters of
                                    ' the code text box.
                                    _Pessoa.IdClifor = CInt(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                                    _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE PELA CHAVE DE CONFIGUCARÇÃO 590 E O MOTIVO FOI PARCELA(s) VENDIDA(s) NO CONTAS À RECEBER COM DE " & CInt(dt.Rows(0)("DiasVencido")) & " de ATRAZO."
                                    _Pessoa.Lock = True
                                    _Pessoa.NHabil = True

                                    _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                                    _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                                    _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                                    _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario
                                    ' The update's outcome becomes the return value. On success
                                    ' the user is told and the function returns False. On failure
                                    ' the exception below is raised, and because the value is
                                    ' already False the Catch shows the error and the function
                                    ' still returns False.
                                    VerificaRestricoes = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa()

                                    If VerificaRestricoes Then
                                        Wait.BLL.Wait.Close()
                                        frmModalGlobal = New MetroMessageBox("Cadastro BLOQUEADO !!!.",
                                       "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(dt.Rows(0)("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada." & vbCrLf &
                                       "Esta situação pode ser contornada pela Chave de Configuração 590.",
                                       6, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                        MotivoBloqueio = "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(dt.Rows(0)("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada."
                                        Return False
                                    Else
                                        Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS do cadastro selecionado." & vbCrLf & "Contacte o Suporte, e informe o problema.")
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' Inactivity rule: a last-sale date (DUVen) older than six months before today
                    ' locks the record. Both dates are cut to the short date, so time of day is
                    ' ignored; a last sale seven months ago is blocked.
                    If IsDate(dtPessoa.Rows(0)("DUVen")) Then
                        Dim _DtDUVen As Date = CDate(FormatDateTime(CDate(dtPessoa.Rows(0)("DUVen").ToString), DateFormat.ShortDate))
                        Dim _DataAtual As Date = CDate(FormatDateTime(DateAdd("m", -6, Date.Now), DateFormat.ShortDate))
                        If _DtDUVen < _DataAtual Then
                            Wait.BLL.Wait.Close()

                            '\\PEGA OS PARAMETROS PARA BLOQUEAR O CADASTRO DA PESSOA \\
                            _AlterarDadosSeletivosPessoaBo = New Cadastro.BLL.AlterarDadosSeletivosPessoaBo
                            _Pessoa = New Pessoa
                            _Cliente = New Cliente
                            _Funcionario = New Funcionario
                            _Fornecedor = New Fornecedor
                            ' Same id extraction as the overdue rule: first five characters of the
                            ' typed code.
                            _Pessoa.IdClifor = CInt(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                            _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO."
                            _Pessoa.Lock = True
                            _Pessoa.NHabil = True

                            _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                            _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                            _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                            _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario
                            ' As in the overdue rule, success shows the dialog and returns False,
                            ' and failure raises an exception that the Catch shows.
                            VerificaRestricoes = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa()

                            If VerificaRestricoes Then
                                Wait.BLL.Wait.Close()
                                frmModalGlobal = New MetroMessageBox("Cadastro BLOQUEADO !!!.",
                   "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO.",
                   6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                MotivoBloqueio = "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO."
                                Return False
                            Else
                                Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS do cadastro selecionado." & vbCrLf & "Contacte o Suporte, e informe o problema.")
                            End If
                        End If
                    End If
                End If

            Else

            End If
        Catch ex As Exception
            ' A caught error is shown in a dialog. The function then returns whatever value was
            ' last assigned, which is True unless an update had already set it.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        ' Closes the wait dialog on the normal path and after the Catch. The early Exit Function
        ' taken when dtCOI is Nothing does not reach this line.
        Wait.BLL.Wait.Close()
    End Function

    ''' <summary>
    ''' Recomputes the margin for one grid row. A currentRow of 0 is replaced by the current row of
    ''' dgvProdutos, even when dgv is another grid, so row 0 cannot be targeted directly.
    ''' </summary>
    Public Sub Margem_Lucro_Unitaria_NORLEREL(dgv As DataGridView, Optional currentRow As Integer = 0)
        If currentRow = 0 Then currentRow = Me.dgvProdutos.CurrentRow.Index
        ' A row with no unit price is left untouched.
        If dgv.Rows(currentRow).Cells("vUnCOM").Value Is Nothing Then Exit Sub
        Try

            ' dtProduto is a one-product cache. It is reloaded only when empty or holding a
            ' different product than the row.
            If dtProduto.Rows.Count = 0 OrElse CInt(dgv.Rows(currentRow).Cells("CProd").Value) <> CInt(dtProduto.Rows(0)("CProd")) Then
                DadosDoProduto(CInt(dgv.Rows(currentRow).Cells("CProd").Value), False, "")
            End If
            Dim vFabrica As Double = 0
            ' Net factory price per unit: unit price minus the line discount spread over the
            ' quantity, plus other charges. For example, 10 - 4/2 + 0.5 = 8.5.
            vFabrica = dgv.Rows(currentRow).Cells("vUnCOM").Value.ToString.isNumero - (dgv.Rows(currentRow).Cells("vDesc").Value.ToString.isNumero / dgv.Rows(currentRow).Cells("qCom").Value.ToString.isNumero) + dgv.Rows(currentRow).Cells("vOutro").Value.ToString.isNumero
            ' Zero or negative quantity, or a net price of zero or less, leaves the row cells as
            ' they were.
            If dgv.Rows(currentRow).Cells("qCOM").Value.ToString.isNumero <= 0 Then Exit Sub
            If vFabrica <= 0 Then Exit Sub
            ' For return, miscellaneous or transfer operations the margin is forced to 0 and no
            ' cost or tax figures are written.
            If Not (CBool(dtCOI.Rows(0)("Devol")) = False AndAlso CBool(dtCOI.Rows(0)("Diverso")) = False) OrElse CBool(dtCOI.Rows(0)("Transf")) Then

                vMI = FormatNumber(0, 2)
                dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
                Exit Sub
            End If
            Dim p As New AlterarPrecodeVenda_Norlerel
            ' A non-numeric average cost (CMC) counts as zero.
            p.CUSTO = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("CMC").ToString), CDbl(dtProduto.Rows(0)("CMC").ToString), 0), 2)
            p.ICMSD = If(IsNumeric(dtProduto.Rows(0)("AICMSD").ToString), CDbl(dtProduto.Rows(0)("AICMSD").ToString), 0)
            Dim vAICMSRD As Double = 0
            ' When a reduced ICMS base exists, the destination ICMS rate is scaled by it. The
            ' internal base is used unless it is zero, in which case the external base is used;
            ' 18% with a 50% base gives 9%.
            If dtProduto.Rows(0)("BCICMS_INT").ToString.isNumero > 0 OrElse dtProduto.Rows(0)("BCICMS_EXT").ToString.isNumero > 0 Then
                vAICMSRD = dtProduto.Rows(0)("BCICMS_INT").ToString.isNumero
                If vAICMSRD = 0 Then vAICMSRD = dtProduto.Rows(0)("BCICMS_EXT").ToString.isNumero
                p.ICMSD = p.ICMSD * (vAICMSRD) / 100
            End If
            p.FEDERAIS = dtProduto.Rows(0)("AIF").ToString.isNumero
            p.COMISSAO = dtProduto.Rows(0)("AComis").ToString.isNumero
            p.FABRICA = vFabrica
            ' Unlike the other rates this uses a plain CDbl, so a non-numeric Aoutro raises an
            ' error that the empty Catch swallows, leaving the row's cells unchanged.
            p.Outros = CDbl(dtProduto.Rows(0)("Aoutro").ToString)
            p.CST = dtProduto.Rows(0)("CST").ToString
            vMI = 0
            ' The margin comes from the helper object after all inputs are set. Its cost, net
            ' profit and federal tax value are copied to the class fields for the cells below.
            vMI = p.MargemDeLucroIndividual()
            vMI = FormatNumber(vMI, 2)
            sLblCustoTT = p.CUSTO
            sLucroLiq = p.LUCRO_PRA
            sValorTT = p.VALOR_FEDERAIS

            dgv.Rows(currentRow).Cells("MI").Value = FormatNumber(vMI, 2)
            ' Any non-numeric result from the helper is written as zero with two decimals.
            dgv.Rows(currentRow).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
            dgv.Rows(currentRow).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
            dgv.Rows(currentRow).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)

        Catch ex As Exception

        End Try
    End Sub


End Class
