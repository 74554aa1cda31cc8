' Loads a product into the service-order form, opens the product search dialog, fetches the ID
' record for a grid line, and decides whether the document may go ahead. ChamaFormPesquisaProduto
' builds and shows a search form, then hands the chosen code to DadosDoProduto. DadosDoProduto
' fills the shared dtProduto table and passes the found product code to
' RelacaoViewProdutosAgrupadosSemCamadas. VerificaRestricoes_1 walks the product grid and compares
' each product's stored stock, plus quantities from ObterIDparaLinha, with the requested quantity.
' Each method catches exceptions in its own body, and failures show up as a MetroMessageBox kept
' in frmModalGlobal or as text in MotivoBloqueio.
Imports System.Data.SqlClient
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Key.EmpresaBO
Imports Key.EmpresaSOL
Imports Cadastro.BLL
Imports Solar.Core
Imports Loguin.BLL
Imports Key.LOG
Imports View.Fiscal
Imports CrystalDecisions.CrystalReports.Engine
Imports Vendas.BLL
Imports Vendas.Entidades
Imports Solar.Form.Base
Imports RPT.Vendas.Generic
Imports Financeiro.BLL
Imports EmailUnidanfe.BLL
Imports Wait.BLL


Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form


#Region "Variaveis"

#Region "if Modal Form"

#End Region

#End Region

#Region "Rotinas"

    ''' <summary>
    ''' Looks up a product by code or by reference and loads it into the form. When nothing is
    ''' found, it either shows an error or returns silently, depending on mostrarErro.
    ''' </summary>
    Public Sub DadosDoProduto(Optional CProd As Integer = 0, _
                              Optional mostrarErro As Boolean = True, Optional ref As String = "")
        ' This default title is used for any unexpected exception. The not-found path replaces it
        ' before throwing, so the shared Catch shows the more specific title.
        Dim MsgTitulo As String = "Erro Inesperado !!!"
        Try
            ' Nothing to look up when neither a code nor a reference is given. A call with only a
            ' reference (CProd = 0) still continues.
            If CProd = 0 AndAlso ref.Trim = "" Then Exit Sub
            Dim report As New ObterRelacaoProdutos_2Bo
            ' The result goes into the form-level dtProduto, so other code in the form sees the
            ' last product loaded here. Only the code (third argument) and the reference (fifth
            ' argument) vary from call to call.
            dtProduto = report.ObterRelacaoProdutos(LinhaConexao, _
                                                    "", _
                                                    Val(CProd), _
                                                    "", _
                                                    ref, _
                                                    "", _
                                                    "", _
                                                    "", _
                                                    0, _
                                                    0, _
                                                    0, _
                                                    False, _
                                                    "", _
                                                    "", _
                                                    "", _
                                                    Nothing, _
                                                    Nothing, _
                                                    True, _
                                                    0, _
                                                    "", _
                                                    Nothing, _
                                                    "", _
                                                    False, _
                                                    Nothing, _
                                                    Nothing, _
                                                    0)
            report = Nothing
            GC.Collect()
            ' With no rows, the method ends without touching the form unless an error is wanted.
            If dtProduto.Rows.Count = 0 Then
                If mostrarErro Then
                    MsgTitulo = "Não encotnramos o produto que procura em sua base de dados."
                    ' Throwing sends the not-found case through the same Catch as real failures,
                    ' so a single MetroMessageBox call handles both.
                    Throw New Exception("Produto não encontrado.")
                End If
                Exit Sub
            Else
                ' The code is read from the returned row instead of from CProd, so a lookup by
                ' reference alone (CProd = 0) still passes a real product code on.
                RelacaoViewProdutosAgrupadosSemCamadas(Val(dtProduto.Rows(0)("CProd").ToString))
            End If
        Catch ex As Exception
            ' With mostrarErro False, exceptions are swallowed completely and the caller gets no
            ' signal apart from the contents of dtProduto.
            If mostrarErro Then
                frmModalGlobal = New MetroMessageBox(MsgTitulo, ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Opens the product search form modally and, if a product was picked, loads it into this form
    ''' through DadosDoProduto with errors shown.
    ''' </summary>
    Public Sub ChamaFormPesquisaProduto(Optional TonoCprod As Boolean = True, _
                                        Optional CarregarProdutoTela As Boolean = True, Optional ref As String = "")
        ' Empties the list kept on the previous search form before a new one replaces it. On the
        ' first call oFormProduto can still be Nothing, and the empty Catch absorbs the resulting
        ' exception.
        Try
            oFormProduto.listaProdutosDoCaralho.Clear()
            oFormProduto.listaProdutosDoCaralho = New List(Of String)
        Catch
        End Try
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            ' A new search form is built on every call and receives the configuration, user,
            ' company and connection that this form holds.
            oFormProduto = New VIew.Cadastros.frmConsultaProdutos
            oFormProduto.dtConfigGeral = dtConfigGeral
            oFormProduto.usuario = usuario
            oFormProduto.DadosEmpresaLogada = DadosEmpresaLogada
            oFormProduto.LinhaConexao = LinhaConexao
            ' The wait message is closed before ShowDialog so it does not stay up while the search
            ' form is modal.
            Wait.BLL.Wait.Close()
            oFormProduto.ShowDialog()
            ' _CProd is read after the dialog closes, so a value of zero or less (for example, no
            ' selection) loads nothing. The ref argument is passed along to the lookup as well.
            If CarregarProdutoTela Then If Val(oFormProduto._CProd) > 0 Then DadosDoProduto(oFormProduto._CProd.ToString, True, ref)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Closes the wait message again in case an exception was thrown before the earlier
            ' Close was reached.
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the form-level produtoIDEs table with the ID records for a product on the current
    ''' document (txtDoc). DEmis is passed as both the start and the end of the date range, so only
    ''' that emission date is searched.
    ''' </summary>
    Public Sub ObterIDparaLinha(CProd As Integer, DEmis As String, Optional sID As Integer = 0)
        produtoIDEs = Nothing
        Try
            ' The empty table is assigned before the query. If the query throws, produtoIDEs stays
            ' an empty table rather than Nothing, and a caller checking Rows.Count sees 0.
            produtoIDEs = New DataTable
            _ObterIDES_ProdutoItemSelecionado = New ObterIDES_ProdutoItemSelecionadoBo
            produtoIDEs = _ObterIDES_ProdutoItemSelecionado.ObterIDES_ProdutoItemSelecionado(DEmis, DEmis, txtDoc.Text.Trim, CProd, sID)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The business object is released whether or not the query succeeded.
            _ObterIDES_ProdutoItemSelecionado = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

#Region "Metodos"

    ''' <summary>
    ''' Returns False when the document must not proceed, with the reason in MotivoBloqueio. Stock
    ''' shortfalls show their own dialog and leave MotivoBloqueio empty. Stock is checked only when
    ''' negative-stock blocking is on (UsarBloqueioDeEstoqueNegativo = 1), the button tag matches,
    ''' the operation affects fiscal or physical stock, and the operation's Tipo is "S".
    ''' </summary>
    Private Function VerificaRestricoes_1() As Boolean
        Dim LibDocumento As Boolean = True
        Try
            ' An empty product grid blocks at once, before any stock or client checks.
            If dgvProdutos.RowCount = 0 Then
                MotivoBloqueio = "Não Existem produtos na sua Operação."
                Return (False)
            End If
            If UsarBloqueioDeEstoqueNegativo = 1 Then ' se estiver habilitado o bloqueio de estoque negativo
                If btnPesquisar.Tag Is "nao" Then 'se for entrada de produto (compra/devolução/ etc)
                    Dim DtProdutoTemp As New DataTable
                    ' The progress bar has one step per grid row, and each product checked
                    ' advances it by one.
                    Pb.Maximum = dgvProdutos.Rows.Count
                    Pb.Value = 0
                    Pb.Minimum = 0
                    Pb.DisplayFormat = "{0}% Aguarde !!! Verificando se existe alguma restrição com o Documento."
                    Pb.Visible = True
                    ' The first row of dtCOI describes the selected operation. Its Fiscal and
                    ' Fisico flags decide which stock columns below are compared with the
                    ' requested quantity.
                    If dtCOI.Rows(0)("Fiscal") OrElse dtCOI.Rows(0)("Fisico") Then ' se TEM FISCAL
                        If dtCOI.Rows(0)("Tipo").ToString = "S" Then
                            For iEstoque = 0 To dgvProdutos.RowCount - 1
                                ' The loop stops at the first row whose code cell is Nothing, so
                                ' rows after it are not checked.
                                If dgvProdutos.Rows(iEstoque).Cells("CProd").Value Is Nothing Then Exit For
                                If CInt(dgvProdutos.Rows(iEstoque).Cells("CProd").Value.ToString) > 0 Then
                                    Try
                                        Dim dtProduto As New ObterRelacaoProdutos_2Bo
                                        ' Each product is read fresh from the database, so the
                                        ' stock compared is the stored value and not the value
                                        ' shown in the grid.
                                        DtProdutoTemp = dtProduto.ObterRelacaoProdutos(LinhaConexao, "", dgvProdutos.Rows(iEstoque).Cells("CProd").Value.ToString, "", "", "", "", "", 0, 0, 0, _
                                                                                       False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, _
                                                                                       Nothing, Nothing, 0)

                                        dtProduto = Nothing
                                        GC.Collect()
                                        If DtProdutoTemp.Rows.Count > 0 Then
                                            ' A product whose Tipo is "S" ends the whole check
                                            ' with True at once. Later rows and the client,
                                            ' operation and state steps after the loop are not
                                            ' run.
                                            If DtProdutoTemp.Rows(0)("Tipo").ToString = "S" Then Return (True)
                                        ' Products flagged NEstoque are skipped by every stock
                                        ' comparison for this row.
                                        If Not CBool(DtProdutoTemp.Rows(0)("NEstoque")) Then ' Verifica se a configuração nao é estoque
                                            Dim foiOrdemAgrendada As Double = 0.0
                                            ' With bytEstoq_OSA = 1, a line whose Documento starts
                                            ' with "OA" has its own QCom counted as available. For
                                            ' example, with fiscal stock 5 and QCom 8, the sum 5 +
                                            ' 8 = 13 is not below 8, so the line passes, while the
                                            ' same line from another document would block because
                                            ' 5 < 8.
                                            If bytEstoq_OSA = 1 Then
                                                If dgvProdutos.Rows(iEstoque).Cells("Documento").Value IsNot Nothing Then
                                                    If ExtencaoSolar.Left(dgvProdutos.Rows(iEstoque).Cells("Documento").Value.ToString, 2) = "OA" Then
                                                        foiOrdemAgrendada = isNumero(dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString)
                                                    End If
                                                End If
                                            End If
                                            If dtCOI.Rows(0)("Fiscal") Then
                                                If IsNumeric(DtProdutoTemp.Rows(0)("Fiscal").ToString) Then
                                                    ' A QCom that is not numeric counts as 0, so that
                                                    ' row can never fail this comparison.
                                                    If (If(IsNumeric(DtProdutoTemp.Rows(0)("Fiscal").ToString), CDbl(DtProdutoTemp.Rows(0)("Fiscal").ToString), 0) + foiOrdemAgrendada) < _
                                                        If(IsNumeric(dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString), _
                                                            CDbl(dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString), 0) Then
                                                        frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto da linha : " & iEstoque + 1, _
                                                                                   "O Sistema foi configurado para não permitir operações " & _
                                                                                   "quando o estoque for insuficiente." & vbCrLf & _
                                                                                   "E o produto : " & CInt(dgvProdutos.Rows(iEstoque).Cells("CProd").Value.ToString) & _
                                                                                     "-" & dgvProdutos.Rows(iEstoque).Cells("NProd").Value.ToString & _
                                                                                   " , tem : " & DtProdutoTemp.Rows(0)("Fiscal").ToString & vbCrLf & _
                                                                                   ", e você está tentando baixar : " & dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString & _
                                                                                   vbCrLf & _
                                                                                   "Recomendamos que verifique os demais produtos desta operação para não " & _
                                                                                   "continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                        Pb.Value = 0
                                                        Pb.Visible = False
                                                        frmModalGlobal.ShowDialog()
                                                        ' The reason is left empty because the dialog just
                                                        ' shown already explains the block.
                                                        MotivoBloqueio = ""
                                                        Return (False)
                                                    End If
                                                End If
                                            End If
                                            ' Same comparison as the fiscal one, using the
                                            ' product's Fisico column when the operation moves
                                            ' physical stock.
                                            If dtCOI.Rows(0)("Fisico") Then
                                                If IsNumeric(DtProdutoTemp.Rows(0)("Fisico").ToString) Then
                                                    If (If(IsNumeric(DtProdutoTemp.Rows(0)("Fisico").ToString), CDbl(DtProdutoTemp.Rows(0)("Fisico").ToString), 0) + foiOrdemAgrendada) < _
                                                        If(IsNumeric(dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString), _
                                                            CDbl(dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString), 0) Then
                                                        frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto da linha : " & iEstoque + 1, _
                                                                                   "O Sistema foi configurado para não permitir operações " & _
                                                                                   "quando o estoque for insuficiente." & vbCrLf & _
                                                                                   "E o produto : " & CInt(dgvProdutos.Rows(iEstoque).Cells("CProd").Value.ToString) & _
                                                                                     "-" & dgvProdutos.Rows(iEstoque).Cells("NProd").Value.ToString & _
                                                                                   " , tem : " & DtProdutoTemp.Rows(0)("Fisico").ToString & vbCrLf & _
                                                                                   ", e você está tentando baixar : " & dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString & _
                                                                                   vbCrLf & _
                                                                                   "Recomendamos que verifique os demais produtos desta operação para não " & _
                                                                                   "continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                        Pb.Value = 0
                                                        Pb.Visible = False
                                                        frmModalGlobal.ShowDialog()
                                                        MotivoBloqueio = ""
                                                        Return (False)
                                                    End If
                                                End If
                                            End If
                                            ' The minimum-stock rule only warns: it shows a dialog
                                            ' but never returns False, so the loop goes on to the
                                            ' next row.
                                            If bloqueioestoqueminimo Then
                                                If IsNumeric(DtProdutoTemp.Rows(0)("Fisico").ToString) Then
                                                    ' A QMinimo of 1 or less turns the warning off for
                                                    ' that product.
                                                    If isNumero(DtProdutoTemp.Rows(0)("QMinimo").ToString) > 1 Then
                                                        ' Stock left after this line, for example Fisico 10
                                                        ' minus QCom 7 gives 3. With QMinimo 3, the check 3
                                                        ' <= 3 shows the warning.
                                                        Dim CalculoEstoque As Double = CDbl(DtProdutoTemp.Rows(0)("Fisico").ToString) _
                                                            - isNumero(dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString)
                                                        If CalculoEstoque <= isNumero(DtProdutoTemp.Rows(0)("QMinimo").ToString) Then
                                                            frmModalGlobal = New MetroMessageBox("O Sistema foi configurado para alertar quando o estoque " & _
                                                                                                "físico atual do produto estiver próximo ao MÍNIMO definido em " & _
                                                                                                "cadastro de produtos, neste caso o produto da linha : " & iEstoque + 1, _
                                                                                       CInt(dgvProdutos.Rows(iEstoque).Cells("CProd").Value.ToString) &
                                                                                         "-" & dgvProdutos.Rows(iEstoque).Cells("NProd").Value.ToString &
                                                                                       " , tem : " & CalculoEstoque & vbCrLf &
                                                                                       ", somado ao que está tentando vender, e o estoque mínimo estipulado para bloqueio é : " & _
                                                                                       isNumero(DtProdutoTemp.Rows(0)("QMinimo").ToString) & vbCrLf &
                                                                                       "Recomendamos que verifique os demais produtos desta " & _
                                                                                       "operação para não " & _
                                                                                       "continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                            frmModalGlobal.ShowDialog()
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Else ' se nao tem estoque da empresa
                                        If Not CBool(DtProdutoTemp.Rows(0)("NEstoque")) Then ' Verifica se a configuração nao é estoque
                                            ' Reloads produtoIDEs for this line's product,
                                            ' emission date and ID, and only the first returned
                                            ' row is used below.
                                            ObterIDparaLinha(dgvProdutos.Rows(iEstoque).Cells("CProd").Value, dtEmissao.Text.Trim, dgvProdutos.Rows(iEstoque).Cells("ID").Value)
                                            If produtoIDEs.Rows.Count > 0 Then ' Se existe ID para o item
                                                Dim TipoID = produtoIDEs.Rows(0)("Tipo").ToString
                                                Dim QuantPorID As Double = CDbl(produtoIDEs.Rows(0)("Quant").ToString)
                                                If dtCOI.Rows(0)("Fiscal") Then
                                                    If IsNumeric(DtProdutoTemp.Rows(0)("Fiscal").ToString) Then
                                                        ' The quantity recorded under this line's ID is
                                                        ' added to stored stock before comparing. For
                                                        ' example, fiscal 2 plus an ID quantity of 5 gives
                                                        ' 7, which is not below QCom 6, so the line passes.
                                                        If (If(IsNumeric(DtProdutoTemp.Rows(0)("Fiscal").ToString), CDbl(DtProdutoTemp.Rows(0)("Fiscal").ToString) + QuantPorID, 0)) < _
                                                            If(IsNumeric(dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString), _
                                                                CDbl(dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString), 0) Then
                                                            frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto " + _
                                                                                                 "da linha : " & iEstoque + 1, _
                                                                                       "O Sistema foi configurado para não permitir operações " & _
                                                                                       "quando o estoque for insuficiente." & vbCrLf & _
                                                                                       "E o produto : " & CInt(dgvProdutos.Rows(iEstoque).Cells("CProd").Value.ToString) & _
                                                                                         "-" & dgvProdutos.Rows(iEstoque).Cells("NProd").Value.ToString & _
                                                                                       " , tem : " & DtProdutoTemp.Rows(0)("Fiscal").ToString & vbCrLf & _
                                                                                       ", e você está tentando baixar : " & dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString & _
                                                                                       vbCrLf & _
                                                                                       "Recomendamos que verifique os demais produtos desta operação para não " & _
                                                                                       "continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                            Pb.Value = 0
                                                            Pb.Visible = False
                                                            frmModalGlobal.ShowDialog()
                                                            MotivoBloqueio = ""
                                                            Return (False)
                                                        End If
                                                    End If
                                                End If

                                                ' Physical counterpart of the ID-adjusted fiscal
                                                ' check above, and it blocks in the same way.
                                                If dtCOI.Rows(0)("Fisico") Then
                                                    If IsNumeric(DtProdutoTemp.Rows(0)("Fisico").ToString) Then
                                                        If (If(IsNumeric(DtProdutoTemp.Rows(0)("Fisico").ToString), CDbl(DtProdutoTemp.Rows(0)("Fisico").ToString) + QuantPorID, 0)) < _
                                                            If(IsNumeric(dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString), _
                                                                CDbl(dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString), 0) Then
                                                            frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto da " + _
                                                                                                 "linha : " & iEstoque + 1, _
                                                                                   "O Sistema foi configurado para não permitir operações " & _
                                                                                   "quando o estoque for insuficiente." & vbCrLf & _
                                                                                   "E o produto : " & CInt(dgvProdutos.Rows(iEstoque).Cells("CProd").Value.ToString) & _
                                                                                     "-" & dgvProdutos.Rows(iEstoque).Cells("NProd").Value.ToString & _
                                                                                   " , tem : " & DtProdutoTemp.Rows(0)("Fisico").ToString & vbCrLf & _
                                                                                   ", e você está tentando baixar : " & dgvProdutos.Rows(iEstoque).Cells("QCom").Value.ToString & _
                                                                                   vbCrLf & _
                                                                                   "Recomendamos que verifique os demais produtos desta operação para não " & _
                                                                                   "continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                            Pb.Value = 0
                                                            Pb.Visible = False
                                                            frmModalGlobal.ShowDialog()
                                                            MotivoBloqueio = ""
                                                            Return (False)
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                    Catch ex As Exception
                                        ' Any exception while checking one row blocks the
                                        ' document. The exception text goes into MotivoBloqueio
                                        ' and no dialog is shown here.
                                        Pb.Value = 0
                                        Pb.Visible = False
                                        MotivoBloqueio = "Tivemos um problema não esperado : " & ex.Message
                                        Return (False)
                                    Finally
                                        GC.Collect()
                                    End Try

                                Else
                                    ' A code of zero or less ends the loop, just as an empty code
                                    ' cell does.
                                    Exit For
                                End If
                                ' Wraps the bar back to zero when it is full so PerformStep can
                                ' advance it again.
                                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                                Pb.PerformStep()
                            Next
                        End If
                    End If
                End If
            End If
            Pb.Value = 0
            Pb.Visible = False
            ' If the payment form's total no longer equals this document's total, its temDados
            ' flag is cleared.
            If oFormRecebimento.temDados Then
                If isNumero(oFormRecebimento.txtTotal.Text.Trim) <> isNumero(txtVTotal.Text.Trim) Then
                    oFormRecebimento.temDados = False
                End If
            End If
            ' When no client row is loaded but a client code was typed, the first five characters
            ' of that text are used to load the client quickly.
            If dtPessoa.Rows.Count = 0 Then
                If txtCClifor.Text.Trim <> "" Then
                    DadosPessoaRapido(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5), "", "")
                End If
            End If
            ' Having no operation selected blocks the document. This check runs after the stock
            ' block, which reads dtCOI.Rows(0) when it runs.
            If dtCOI.Rows.Count = 0 Then
                Pb.Value = 0
                Pb.Visible = False
                MotivoBloqueio = "Você primeiro precisa escolher uma operação interna para prosseguir."
                Return (False)
            End If
            Dim EstadoDestinatario As String

            ' The destination state defaults to the client's UF. The farm/local UF replaces it
            ' when picFazendaCliente.Tag is "a" and a local row exists. Otherwise the billing UF
            ' (UFCob) replaces it when picEnderecoCobranca.Tag is "a". If dtPessoa has no rows,
            ' this read throws and goes to the Catch below.
            EstadoDestinatario = dtPessoa.Rows(0)("uf").Trim
            If (picFazendaCliente.Tag = "a") Then
                If dtLocalCliente.Rows.Count > 0 Then
                    EstadoDestinatario = dtLocalCliente.Rows(0)("CLI_LOCAL.UF").Trim
                End If
            ElseIf (picEnderecoCobranca.Tag = "a") Then
                EstadoDestinatario = dtPessoa.Rows(0)("UFCob").Trim
            End If
        Catch ex As Exception
            ' Any other failure hides the progress bar, shows the message, and copies it into
            ' MotivoBloqueio.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            MotivoBloqueio = ex.Message
            frmModalGlobal.ShowDialog()
        End Try
        Pb.Value = 0
        Pb.Visible = False
        ' LibDocumento is never reassigned, so every path that reaches this line returns True.
        Return (LibDocumento)
    End Function

#End Region

End Class
