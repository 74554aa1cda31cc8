' Decides whether the current document in this form may be closed, formats two auxiliary grids and
' opens a product price window from the product grid. VerificaRestricoes_1 walks the dgvProdutos
' rows and compares each product's fiscal and physical stock with the quantity being moved, then
' checks that a person and an internal operation are chosen. VerificaRestricoes applies the client
' blocking rules for overdue receivables and inactivity, and can write a lock onto the person's
' record. Both methods share the form state MotivoBloqueio, dtCOI, dtPessoa, the Pb progress bar
' and frmModalGlobal. A False result means the operation must not go on.
Imports Key.Entidades
Imports Key.BLL
Imports Loguin.Entidades
Imports System.Drawing.Drawing2D
Imports Key.LOG
Imports Solar.Core
Imports Solar.Core.MetroMessageBox
Imports Solar.Form.Base
Imports Cadastro.BLL
Imports GENERIC.BLL
Imports Key

Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

#Region "Instancia Pessoas"

#End Region

#Region "Verificar Restrição do Documento"

    ''' <summary>
    ''' Returns True unless a rule blocks the document; every False path sets MotivoBloqueio, either
    ''' to a reason for the caller or to empty when a warning dialog has already been shown. Only
    ''' the first row of dtCOI and dtPessoa is read, so those tables must be loaded before this
    ''' runs.
    ''' </summary>
    Private Function VerificaRestricoes_1() As Boolean

        VerificaRestricoes_1 = True

        Try

            '''' Não deixa fechar notas que não tenha nenhum item
            If dgvProdutos.RowCount = 0 Then

                ' A document with no product lines is refused before any stock or person check
                ' runs.
                MotivoBloqueio = "Não Existem produtos na sua Operação."
                Return False

            End If

            '''' TRIM
            Dim UF As String

            ' The stock block runs only when this setting is 1; any other value skips straight to
            ' the person and operation checks below.
            If UsarBloqueioDeEstoqueNegativo = 1 Then '''' 1 = não deixa fechar Nota se estiver com estoque negativo

                ' The stock loop also needs the search button's Tag to be the "nao" string;
                ' otherwise no product is looked up.
                If btnPesquisar.Tag Is "nao" Then

                    Dim dt As New DataTable

                    ' The bar counts one step per grid row; DisplayFormat shows the percentage in
                    ' front of the waiting text.
                    Pb.Maximum = dgvProdutos.Rows.Count
                    Pb.Value = 0
                    Pb.Minimum = 0
                    Pb.DisplayFormat = "{0}% Aguarde !!! Verificando se existe alguma restrição com o Documento."
                    Pb.Visible = True


                    ' Stock is compared only when the operation's first dtCOI row controls fiscal
                    ' or physical stock, and only for operations whose Tipo is "S".
                    If CBool(dtCOI.Rows(0).Item("Fiscal")) OrElse CBool(dtCOI.Rows(0).Item("Fisico")) Then

                        If dtCOI.Rows(0).Item("Tipo").ToString = "S" Then

                            ' The loop stops at the first row whose CProd is Nothing or not above
                            ' zero, so any rows after such a row are not checked.
                            For i = 0 To dgvProdutos.RowCount - 1
                                If dgvProdutos.Rows(i).Cells("CProd").Value Is Nothing Then
                                    Exit For
                                End If
                                If CInt(dgvProdutos.Rows(i).Cells("CProd").Value.ToString) > 0 Then

                                    Try

                                        Dim ObterRelacaoProdutosBo As New ObterRelacaoProdutos_2Bo
                                        ' Looks the product up by its code alone, with every other
                                        ' filter left empty or zero; only the first returned row
                                        ' is used below.
                                        dt = ObterRelacaoProdutosBo.ObterRelacaoProdutos(LinhaConexao, "", CType(dgvProdutos.Rows(i).Cells("CProd").Value.ToString, Integer), "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

                                        ObterRelacaoProdutosBo = Nothing
                                        ' Forces a collection after each lookup; the Finally block
                                        ' below forces another one for the same product.
                                        GC.Collect()

                                        If dt.Rows.Count > 0 Then

                                            ' NEstoque False means the product controls stock;
                                            ' products with NEstoque True skip both comparisons.
                                            If CBool(dt.Rows(0).Item("NEstoque")) = False Then ''''(TRUE = NÃO CONTROLA ESTOQUE, FALSE = CONTROLA ESTOQUE)

                                                '''''(O OSA TEM QUE DESCONSIDERAR AO VERIFICAR O ESTOQUE)

                                                Dim QuantOSACancelada As Double = 0

                                                ' With bytEstoq_OSA = 1, a line whose Documento
                                                ' starts with "OA" adds its own QCom to the
                                                ' available stock, so that quantity is not counted
                                                ' against the product.
                                                If bytEstoq_OSA = 1 Then '''''(O OSA TEM QUE DESCONSIDERAR AO VERIFICAR O ESTOQUE)

                                                    If dgvProdutos.Rows(i).Cells("Documento").Value Is Nothing = False Then

                                                        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(dgvProdutos.Rows(i).Cells("Documento").Value.ToString, 2) = "OA" Then

                                                            '''''Obtem a quantidade desta ordem que cada produto desta nota já havia sido tirado..
                                                            '''''infelizmente, mas ao usar outro Documento para baixa no produto que esteja cadastrado
                                                            '''''o sistema terá problema para calcular a baixa de estoque.
                                                            QuantOSACancelada = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dgvProdutos.Rows(i).Cells("QCom").Value.ToString)

                                                        End If

                                                    End If

                                                End If '''''(O OSA TEM QUE DESCONSIDERAR AO VERIFICAR O ESTOQUE)


                                                If CBool(dtCOI.Rows(0).Item("Fiscal")) = True Then

                                                    If IsNumeric(dt.Rows(0).Item("Fiscal").ToString) Then

                                                        ' Blocks when stock plus the OSA offset is below
                                                        ' QCom; e.g. Fiscal 8 and QCom 10 blocks (8 < 10),
                                                        ' but the same line on an "OA" document with QCom 10
                                                        ' gives 8 + 10 = 18 and passes. A non-numeric QCom
                                                        ' counts as 0 and never blocks.
                                                        If (If(IsNumeric(dt.Rows(0).Item("Fiscal").ToString) = True, CDbl(dt.Rows(0).Item("Fiscal").ToString), 0) + QuantOSACancelada) < _
                                                            If(IsNumeric(dgvProdutos.Rows(i).Cells("QCom").Value.ToString) = True, CDbl(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), 0) Then

                                                            '''' Estoque Fiscal.
                                                            frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto da linha : " & i + 1, _
                                                                                    "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & _
                                                                                    "E o produto : " & CType(dgvProdutos.Rows(i).Cells("CProd").Value.ToString, Integer) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString & " , tem : " & dt.Rows(0).Item("Fiscal").ToString & vbNewLine & _
                                                                                    ", e você está tentando baixar : " & dgvProdutos.Rows(i).Cells("QCom").Value.ToString & vbNewLine & _
                                                                                     "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", _
                                                                                     MessageBoxKind.Warning, 0, "", "", False, False, "")

                                                            ' The bar is hidden before the modal dialog so it
                                                            ' does not stay on screen behind the warning.
                                                            Pb.Value = 0
                                                            Pb.Visible = False
                                                            frmModalGlobal.ShowDialog()

                                                            ' The dialog has already explained the problem to
                                                            ' the user, so the reason is left empty on this
                                                            ' False return.
                                                            MotivoBloqueio = ""
                                                            Return False
                                                        End If

                                                    End If

                                                End If

                                                ' The physical check runs on its own after the
                                                ' fiscal one, so one line can be stopped by either
                                                ' stock; it uses the same OSA offset and the same
                                                ' strict "less than" rule.
                                                If CBool(dtCOI.Rows(0).Item("Fisico")) = True Then

                                                    If IsNumeric(dt.Rows(0).Item("Fisico").ToString) = True Then

                                                        If (If(IsNumeric(dt.Rows(0).Item("Fisico").ToString) = True, CDbl(dt.Rows(0).Item("Fisico").ToString), 0) + QuantOSACancelada) < _
                                                            If(IsNumeric(dgvProdutos.Rows(i).Cells("QCom").Value.ToString) = True, CDbl(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), 0) Then

                                                            frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto da linha : " & i + 1, _
                                                                                    "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & _
                                                                                    "E o produto : " & CType(dgvProdutos.Rows(i).Cells("CProd").Value.ToString, Integer) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString & " , tem : " & dt.Rows(0).Item("Fisico").ToString & vbNewLine & _
                                                                                    ", e você está tentando baixar : " & dgvProdutos.Rows(i).Cells("QCom").Value.ToString & vbNewLine & _
                                                                                     "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", _
                                                                                     MessageBoxKind.Warning, 0, "", "", False, False, "")

                                                            Pb.Value = 0
                                                            Pb.Visible = False
                                                            frmModalGlobal.ShowDialog()

                                                            MotivoBloqueio = ""
                                                            Return False
                                                        End If
                                                    End If
                                                End If

                                            End If

                                        Else

                                            ' This branch is reached when the lookup returned no
                                            ' rows; it reads NEstoque from dt again and then
                                            ' relies on produtoIDEs, which ObterIDparaLinha is
                                            ' called with this row's CProd, the emission date text
                                            ' and the row ID.
                                            If CBool(dt.Rows(0).Item("NEstoque")) = False Then

                                                ObterIDparaLinha(dgvProdutos.Rows(i).Cells("CProd").Value, dtEmissao.Text.Trim, dgvProdutos.Rows(i).Cells("ID").Value)

                                                If produtoIDEs.Rows.Count > 0 Then

                                                    Dim tipoES As String = produtoIDEs.Rows(0).Item("Tipo").ToString
                                                    ' Quant from the first produtoIDEs row is added to
                                                    ' the stock below, in place of the OSA offset used
                                                    ' in the other branch.
                                                    Dim quant As Double = produtoIDEs.Rows(0).Item("Quant").ToString

                                                    If CBool(dtCOI.Rows(0).Item("Fiscal")) = True Then

                                                        If IsNumeric(dt.Rows(0).Item("Fiscal").ToString) = True Then

                                                            ' Same rule as above with quant added: Fiscal 3,
                                                            ' quant 5 and QCom 7 give 8, which is not below 7,
                                                            ' so the line passes; with QCom 9 it blocks.
                                                            If (If(IsNumeric(dt.Rows(0).Item("Fiscal").ToString) = True, CDbl(dt.Rows(0).Item("Fiscal").ToString) + quant, 0)) < _
                                                                (If(IsNumeric(dgvProdutos.Rows(i).Cells("QCom").Value.ToString) = True, CDbl(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), 0)) Then

                                                                frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto da linha : " & i + 1, _
                                                                            "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & _
                                                                            "E o produto : " & CType(dgvProdutos.Rows(i).Cells("CProd").Value.ToString, Integer) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString & " , tem : " & dt.Rows(0).Item("Fiscal").ToString & vbNewLine & _
                                                                            ", e você está tentando baixar : " & dgvProdutos.Rows(i).Cells("QCom").Value.ToString & vbNewLine & _
                                                                             "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", _
                                                                             MessageBoxKind.Warning, 0, "", "", False, False, "")

                                                                Pb.Value = 0
                                                                Pb.Visible = False
                                                                frmModalGlobal.ShowDialog()

                                                                MotivoBloqueio = ""
                                                                Return False
                                                            End If

                                                        End If

                                                    End If

                                                    If CBool(dtCOI.Rows(0).Item("Fisico")) = True Then

                                                        If IsNumeric(dt.Rows(0).Item("Fisico").ToString) = True Then

                                                            ' Physical counterpart of the fiscal comparison
                                                            ' above, again with quant added to the stock.
                                                            If (If(IsNumeric(dt.Rows(0).Item("Fisico").ToString) = True, CDbl(dt.Rows(0).Item("Fisico").ToString) + quant, 0)) < _
                                                                (If(IsNumeric(dgvProdutos.Rows(i).Cells("QCom").Value.ToString) = True, CDbl(dgvProdutos.Rows(i).Cells("QCom").Value.ToString), 0)) Then

                                                                frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto da linha : " & i + 1, _
                                                                            "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbNewLine & _
                                                                            "E o produto : " & CType(dgvProdutos.Rows(i).Cells("CProd").Value.ToString, Integer) & "-" & dgvProdutos.Rows(i).Cells("NProd").Value.ToString & " , tem : " & dt.Rows(0).Item("Fisico").ToString & vbNewLine & _
                                                                            ", e você está tentando baixar : " & dgvProdutos.Rows(i).Cells("QCom").Value.ToString & vbNewLine & _
                                                                             "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", _
                                                                             MessageBoxKind.Warning, 0, "", "", False, False, "")

                                                                Pb.Value = 0
                                                                Pb.Visible = False
                                                                frmModalGlobal.ShowDialog()

                                                                MotivoBloqueio = ""
                                                                Return False
                                                            End If

                                                        End If

                                                    End If


                                                End If

                                            End If

                                        End If

                                    Catch ex As Exception

                                        ' Any failure while checking one product ends the whole
                                        ' check with False and puts the exception text into
                                        ' MotivoBloqueio, with no dialog here.
                                        Pb.Value = 0
                                        Pb.Visible = False

                                        MotivoBloqueio = "Tivemos um problema não esperado : " & ex.Message

                                        Return False

                                    Finally

                                        GC.Collect()

                                    End Try

                                Else

                                    Exit For

                                End If

                                ' Resets the bar when it reaches Maximum, so PerformStep keeps
                                ' advancing without passing the limit.
                                If Pb.Value = Pb.Maximum Then

                                    Pb.Value = 0

                                End If

                                Pb.PerformStep()

                            Next

                        End If


                    End If

                End If

            End If

            ' The bar is hidden once the stock loop is done, whether or not it ran.
            Pb.Value = 0
            Pb.Visible = False

            ' The person and operation checks come after the stock loop, so an empty dtPessoa or
            ' dtCOI is reported only when no stock rule has already returned False.
            If dtPessoa.Rows.Count = 0 Then

                Pb.Value = 0
                Pb.Visible = False

                MotivoBloqueio = "Você ainda não escolheu para QUEM VAI fazer esta operação."

                Return False

            End If

            If dtCOI.Rows.Count = 0 Then

                Pb.Value = 0
                Pb.Visible = False

                MotivoBloqueio = "Você primeiro precisa escolher uma operação interna para prosseguir."

                Return False

            End If

            ' Reads the trimmed uf from the first person row; a failure here is handled by the
            ' outer Catch.
            UF = dtPessoa.Rows(0).Item("uf").TRIM

        Catch ex As Exception
            Pb.Value = 0
            Pb.Visible = False

            ' Errors outside the per-product Try are shown in a critical dialog and copied into
            ' MotivoBloqueio.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MessageBoxKind.Critical, 0, "", "", False, False, "")

            MotivoBloqueio = ex.Message

            frmModalGlobal.ShowDialog()

        End Try

        ' Every path that reaches the end hides the progress bar before the function result is
        ' returned.
        Pb.Value = 0
        Pb.Visible = False

        Return VerificaRestricoes_1

    End Function

    ''' <summary>
    ''' Applies client blocks for sales-type operations: it may lock the person's record through
    ''' AlterarDadosSeletivosPessoaBo and then returns False. MotivoBloqueio is cleared first, so a
    ''' True result leaves it empty.
    ''' </summary>
    Private Function VerificaRestricoes() As Boolean

        VerificaRestricoes = True
        MotivoBloqueio = ""

        Try

            ' With no operation table loaded there is nothing to check, and the method returns
            ' True before the wait window is opened.
            If dtCOI Is Nothing Then

                Return True

            End If

            ''''Restrição de Vendas.

            If CBool(dtCOI.Rows(0).Item("Devol")) = False Then

                ' The blocks apply only when the operation is not a return (Devol), not Diverso
                ' and not a transfer (Transf), and only while usarBloqueioEmVendas is True.
                If CBool(dtCOI.Rows(0).Item("Diverso")) = False Then

                    If CBool(dtCOI.Rows(0).Item("Transf")) = False Then

                        '''' 1 É "não permite operações com pessoas que estejam com parcelas vencidas"

                        If usarBloqueioEmVendas = True Then

                            ' The wait window opens here; each exit path below closes it, either
                            ' right before the dialog, in the Catch or at the end of the method.
                            Wait.BLL.Wait.Show("Aguarde !!! " & vbNewLine & _
                                     "Verificadno outras possilidades de bloqueios.")
                            ''''''' 1a Rotina de Bloquieo de Cliente por Parcelas Vencidas em
                            '''''' Contas a Receber.

                            If bloquearclienteAutomaticamente = True Then

                                ' A threshold of zero turns this overdue rule off; the same
                                ' threshold also guards the inactivity rule below.
                                If BloquearClienteQueEstiverVencidoAMaisDe > 0 Then ''''Se for a 0 ('não é essa Bloqueio'), ou seja, não será usado este bloqueio

                                    _ObterClientesVencidosBo = New Global.Financeiro.BLL.ObterClientesVencidosBo
                                    ' Overdue receivables are looked up by the CCLifor of the
                                    ' first dtPessoa row.
                                    Dim ListaContasVencidas As DataTable = _ObterClientesVencidosBo.ObterClientesVencidos(CInt(dtPessoa.Rows(0).Item("CCLifor")))

                                    If ListaContasVencidas IsNot Nothing Then

                                        ' Only the first returned row's DiasVencido is compared,
                                        ' with a strict "greater than": with a threshold of 30, 45
                                        ' days blocks and exactly 30 does not.
                                        If ListaContasVencidas.Rows.Count > 0 Then

                                            '''''Entramos numa Excessão... Justificado para não termos que 
                                            '''''voltar para a tela de onde se pdoer manipularm dados de pessoa
                                            '''''conforme Chave 590 foi definida.

                                            If CInt(ListaContasVencidas.Rows(0).Item("DiasVencido")) > BloquearClienteQueEstiverVencidoAMaisDe Then

                                                Wait.BLL.Wait.Close()

                                                _AlterarDadosSeletivosPessoaBo = New AlterarDadosSeletivosPessoaBo
                                                _Pessoa = New Key.Entidades.Pessoa
                                                _Cliente = New Key.Entidades.Cliente
                                                _Funcionario = New Key.Entidades.Funcionario
                                                _Fornecedor = New Key.Entidades.Fornecedor
                                                ' The record to lock is taken from the first five
                                                ' characters of txtCClifor, not from dtPessoa, so
                                                ' both must refer to the same person for the lock to
                                                ' reach the client that was checked.
                                                _Pessoa.IdClifor = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                                _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE PELA CHAVE DE CONFIGUCARÇÃO 590 E O MOTIVO FOI PARCELA(s) VENDIDA(s) NO CONTAS À RECEBER COM DE " & CInt(ListaContasVencidas.Rows(0).Item("DiasVencido")) & " de ATRAZO."
                                                ' Lock and NHabil are both set to True together with
                                                ' an explanatory Obs; the empty Cliente, Fornecedor
                                                ' and Funcionario objects go to the business object
                                                ' along with the Pessoa.
                                                _Pessoa.Lock = True
                                                _Pessoa.NHabil = True

                                                _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                                                _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                                                _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                                                _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario

                                                ''''Bloqueamos o cadastro
                                                VerificaRestricoes = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa()

                                                ' The update result becomes the function result;
                                                ' when it is False the Throw below reaches the
                                                ' Catch, which shows the error, and the method
                                                ' returns False.
                                                If VerificaRestricoes = True Then

                                                    Wait.BLL.Wait.Close()

                                                    '''''Bloqueamos o cadastro e avisamos ao usuario.
                                                    frmModalGlobal = New MetroMessageBox("Cadastro BLOQUEADO !!!.", _
                                                    "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(ListaContasVencidas.Rows(0).Item("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada." & vbNewLine & _
                                                    "Esta situação pode ser contornada pela Chave de Configuração 590.", _
                                                    MessageBoxKind.Warning, 0, "", "", False, False, "")

                                                    frmModalGlobal.ShowDialog()

                                                    ''''Porém nós NÃO deixamos o usuario seguir em frente 
                                                    '''' com esta operação, porque não podemos, a opção é contornar nossa 
                                                    ''''estratégia tratando como excessão na chave de cofiguração
                                                    ''''neste só o dono da empresa tem permissão para mexer.
                                                    MotivoBloqueio = "O Sistema foi configurado para BLOQUEAR cadastros que estejam com Parcelas Vencidas a mais de : ." & BloquearClienteQueEstiverVencidoAMaisDe & " dias , e o cadastro solicitado para esta operação está com parcela(s) vencida(s) a : " & CInt(ListaContasVencidas.Rows(0).Item("DiasVencido")) & " , dias e por este motivo esta operação será bloqueada."

                                                    Return False
                                                Else

                                                    ''''''O processo falhou por algum motivo
                                                    Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS do cadastro selecionado." & vbNewLine & _
                                                    "Contacte o Suporte, e informe o problema.")

                                                End If

                                            End If

                                        End If

                                    End If

                                End If

                                ''''''' 2a Rotina de Bloquieo de Cliente por Inatividade a mais de 6 Meses...

                                If BloquearClienteQueEstiverVencidoAMaisDe > 0 Then ''''Se for a 0 ('não é essa Bloqueio'), ou seja, não será usado este bloqueio

                                    ' Runs only when DUVen holds a valid date; an empty or invalid
                                    ' value skips the inactivity block.
                                    If IsDate(dtPessoa.Rows(0).Item("DUVen")) = True Then

                                        ' Both sides are cut to the short date before comparing,
                                        ' so time of day is ignored: a last date seven months back
                                        ' is before the six-month cutoff and blocks, while one
                                        ' five months back passes.
                                        If CDate(FormatDateTime(CDate(dtPessoa.Rows(0).Item("DUVen").ToString), DateFormat.ShortDate)) < _
                                            CDate(FormatDateTime(DateAdd("m", -6, Date.Now), DateFormat.ShortDate)) Then

                                            Wait.BLL.Wait.Close()

                                            _AlterarDadosSeletivosPessoaBo = New AlterarDadosSeletivosPessoaBo
                                            _Pessoa = New Key.Entidades.Pessoa
                                            _Cliente = New Key.Entidades.Cliente
                                            _Funcionario = New Key.Entidades.Funcionario
                                            _Fornecedor = New Key.Entidades.Fornecedor
                                            _Pessoa.IdClifor = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
                                            ' The same text is written into Obs, shown in the
                                            ' dialog and returned in MotivoBloqueio.
                                            _Pessoa.Obs = "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO."
                                            _Pessoa.Lock = True
                                            _Pessoa.NHabil = True

                                            _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                                            _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                                            _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                                            _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario

                                            ''''Bloqueamos o cadastro
                                            VerificaRestricoes = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa()

                                            ' As in the overdue rule, a failed update turns into
                                            ' an exception and a False result.
                                            If VerificaRestricoes = True Then

                                                Wait.BLL.Wait.Close()

                                                '''''Bloqueamos o cadastro e avisamos ao usuario.
                                                frmModalGlobal = New MetroMessageBox("Cadastro BLOQUEADO !!!.", _
                                                "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO.", _
                                                MessageBoxKind.Warning, 0, "", "", False, False, "")
                                                frmModalGlobal.ShowDialog()

                                                ''''Porém nós NÃO deixamos o usuario seguir em frente 
                                                '''' com esta operação, porque não podemos, a opção é contornar nossa 
                                                ''''estratégia tratando como excessão na chave de cofiguração
                                                ''''neste só o dono da empresa tem permissão para mexer.
                                                MotivoBloqueio = "CADASTRO BLOQUEADO AUTOMATICAMENTE POR INATIVIDADE A MAIS DE 6 MESES, ESTE CADASTRO PRECISA SER REAVALIADO."

                                                Return False

                                            Else

                                                ''''''O processo falhou por algum motivo
                                                Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS do cadastro selecionado." & vbNewLine & _
                                                "Contacte o Suporte, e informe o problema.")

                                            End If

                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                End If

            End If

        Catch ex As Exception

            ' Any error, including a failed record update, closes the wait window and is shown as
            ' a critical message.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MessageBoxKind.Critical, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try

        ' Reached when no rule blocked; closes the wait window, which may already have been
        ' closed, and the method returns its current value.
        Wait.BLL.Wait.Close()

    End Function

#End Region

    ''' <summary>
    ''' Styles dgNFProcessos; AutoGenerateColumns is off, so binding data shows only the columns
    ''' already defined on the grid.
    ''' </summary>
    Private Sub PFormataGridViewP()

        With dgNFProcessos
            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            '''Individuais
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption

            ' This Silver value replaces the Blue grid color set above, so the grid lines end up
            ' silver.
            .GridColor = Color.Silver

            '''Formatação de Linhas
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With

    End Sub

    ''' <summary>
    ''' Applies the same styling to dgvChuva, including the Silver grid color replacing Blue.
    ''' </summary>
    Private Sub PFormataGridViewChuva()

        With dgvChuva

            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black


            '''Individuais
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption

            .GridColor = Color.Silver

            '''Formatação de Linhas
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With

    End Sub

    ''' <summary>
    ''' Shows the empty-state label for the rain grid only when it has no rows; it has to be called
    ''' again after each reload.
    ''' </summary>
    Public Sub VerificaGridChuva()

        If dgvChuva.Rows.Count = 0 Then

            lblMensagemChuva.Visible = True

        Else

            lblMensagemChuva.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Same empty-state rule for dgNFProcessos, and also writes the row count into lblRegistros,
    ''' with 0 in the empty case.
    ''' </summary>
    Public Sub VerificaGrid()

        If dgNFProcessos.Rows.Count = 0 Then

            lblMensagemProcessos.Visible = True

            lblRegistros.Text = "Registros Encontrados : 0 "

        Else

            lblMensagemProcessos.Visible = False

            lblRegistros.Text = "Registros Encontrados : " & dgNFProcessos.Rows.Count

        End If

    End Sub

    ''' <summary>
    ''' Header clicks (negative row index), the new-row placeholder and row-header clicks are
    ''' ignored; any error in this handler is swallowed with no message.
    ''' </summary>
    Private Sub dgvProdutos_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellDoubleClick
        Try

            If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow _
                AndAlso e.ColumnIndex >= 0 Then

                Dim frm As View.Fiscal.frmPrecosProdutosVendidos

                ' Only a double-click on the column at index 5 opens the window; other columns do
                ' nothing.
                If e.ColumnIndex = 5 Then

                    Try
                        frm.Dispose()
                        frm = Nothing
                    Catch ex As Exception
                    End Try

                    frm = New View.Fiscal.frmPrecosProdutosVendidos
                    ' This value is assigned on the form class itself, not on the instance, so
                    ' every instance of that form sees it.
                    View.Fiscal.frmPrecosProdutosVendidos.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    frm.dtConfigGeral = dtConfigGeral
                    frm._pathApp = _pathApp
                    frm.executavelUninfe = executavelUninfe
                    frm.permissaoUsuario = permissaoUsuario
                    frm.usuario = usuario
                    ' The window receives the clicked row's product code together with the
                    ' connection, configuration and user data of this form.
                    frm._CProd = dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value
                    frm.DadosEmpresaLogada = DadosEmpresaLogada
                    frm.LinhaConexao = LinhaConexao

                    frm.ShowInTaskbar = True
                    ' Val reads the leading digits of the client field, so "12abc" gives 12; a
                    ' value of zero or less leaves oCCLifor unset.
                    If Val(txtCClifor.Text.Trim) > 0 Then
                        frm.oCCLifor = Val(txtCClifor.Text.Trim)
                    End If


                    ' The wait window is closed before the modal dialog so it does not stay above
                    ' the new window.
                    Wait.BLL.Wait.Close()
                    frm.ShowDialog()

                End If

            End If




        Catch ex As Exception

        End Try
    End Sub

End Class
