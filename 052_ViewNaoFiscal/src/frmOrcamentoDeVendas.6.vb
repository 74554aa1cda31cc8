' Builds the sale record for a quote or sales order from the form's state, and adjusts a product's
' stock with a log entry and an inventory record. DetalhesDaVenda reads the customer, salesperson,
' operation (dtCOI) and cost-center data plus the totals. The totals come from the text boxes, or
' from the t...Conv fields when pnConvert is visible. It also derives the payment kind and flags
' from the installment grid of oFormRecebimento. AtualizarEstoque changes one product's physical
' and/or fiscal stock through the business layer, then writes a log line and an inventory movement
' for the document in txtDoc. Both methods report errors in a modal message box rather than
' rethrowing.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Key.BLL
Imports Key.Entidades
Imports Solar.ConectandoSql.myConn
Imports System.Data
Imports System.Data.SqlClient
Imports Key.LOG

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the shared _VENDA field and returns it. If any step throws, the error is shown and the
    ''' partly filled object is still returned. It expects dtVendedor and dtCOI to hold at least one
    ''' row, because row 0 of each is read without a count check.
    ''' </summary>
    Function DetalhesDaVenda() As VENDA
        _VENDA = New VENDA
        Try

            ' Only when the box is blank is it pre-filled with the last document number, so a
            ' number the user typed is kept.
            If oNumeroUltimoDocVr.Trim <> "" Then
                If txtDoc.Text.Trim = "" Then
                    txtDoc.Text = oNumeroUltimoDocVr
                End If
            End If
            _VENDA.Doc = txtDoc.Text.Trim
            _VENDA.DEmis = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
            ' Customer source in priority order: an already loaded dtPessoaS, then a lookup by
            ' code when the Tag is "d", otherwise a one-row table built from the typed name.
            If dtPessoaS.Rows.Count > 0 Then
                dtPessoa = dtPessoaS
            Else
                Dim oCClifor As Integer = 0
                If txtCClifor.Tag Is "d" Then
                    ' The code is the numeric value of the first five characters. For example,
                    ' "00042 - JOAO" gives Left = "00042" and Val = 42.
                    oCClifor = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))

                    RelacaoPessoa(oCClifor, "")
                Else

                    dtPessoa.Clear()

                    Dim dtPessoa1 As New DataTable
                    dtPessoa1.Columns.Add("CClifor", GetType(Integer))
                    dtPessoa1.Columns.Add("NClifor", GetType(String))
                    dtPessoa1.Columns.Add("Fant", GetType(String))

                    dtPessoa1.Columns.Add("End", GetType(String))
                    dtPessoa1.Columns.Add("Bair", GetType(String))
                    dtPessoa1.Columns.Add("Cid", GetType(String))
                    dtPessoa1.Columns.Add("UF", GetType(String))
                    dtPessoa1.Columns.Add("CEP", GetType(String))

                    dtPessoa1.Columns.Add("FONE1", GetType(String))
                    dtPessoa1.Columns.Add("email", GetType(String))

                    dtPessoa1.Columns.Add("CGC", GetType(String))
                    dtPessoa1.Columns.Add("ie", GetType(String))

                    dtPessoa1.Columns.Add("nCid", GetType(String))
                    dtPessoa1.Columns.Add("CPF", GetType(String))


                    ' Clone copies only the column layout, so dtPessoa starts empty. The single
                    ' row uses the default cash-sale customer code with the typed text as both
                    ' name and trade name.
                    dtPessoa = dtPessoa1.Clone
                    rowNew = dtPessoa.NewRow

                    rowNew("CCLifor") = cliPadraoCx_Venda
                    rowNew("NClifor") = txtCClifor.Text.Trim
                    rowNew("Fant") = txtCClifor.Text.Trim
                    dtPessoa.Rows.Add(rowNew)
                    dtPessoa.AcceptChanges()

                End If

            End If

            ' When no customer row is available, the default customer code is used. The name is
            ' the fixed unidentified-consumer text when the Tag is "d", and the typed text
            ' otherwise.
            If Not dtPessoa Is Nothing Then
                If dtPessoa.Rows.Count > 0 Then
                    _VENDA.CCliFor = dtPessoa.Rows(0).Item("CClifor").ToString
                    _VENDA.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
                Else
                    If txtCClifor.Tag Is "d" Then
                        _VENDA.CCliFor = cliPadraoCx_Venda
                        _VENDA.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                    Else
                        _VENDA.CCliFor = cliPadraoCx_Venda
                        _VENDA.NCliFor = txtCClifor.Text.Trim
                    End If

                End If
            Else
                If txtCClifor.Tag Is "d" Then
                    _VENDA.CCliFor = cliPadraoCx_Venda
                    _VENDA.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                Else
                    _VENDA.CCliFor = cliPadraoCx_Venda
                    _VENDA.NCliFor = txtCClifor.Text.Trim
                End If

            End If

            _VENDA.Conv = "A"
            _VENDA.CVend = dtVendedor.Rows(0).Item("CCLifor").ToString.Trim
            _VENDA.CCoi = dtCOI.Rows(0).Item("CCOi").ToString
            ' The cost center uses the same rule as the customer code, the numeric value of the
            ' first five characters of the combo text.
            _VENDA.CCusto = Val(ExtencaoSolar.Left(cboCCusto.Text.Trim, 5))


            ' A visible pnConvert means this sale converts earlier documents. Its amounts then
            ' come from the t...Conv fields instead of the text boxes. Both Desc and iDesc receive
            ' the same discount.
            If pnConvert.Visible = False Then

                _VENDA.Bruto = FormatNumber(txtSubTotal.Text.Trim, 2)
                _VENDA.SubTot = FormatNumber(txtSubTotal.Text.Trim, 2)
                _VENDA.Acresc = FormatNumber(txtvOutroT.Text.Trim, 2)
                _VENDA.iDesc = FormatNumber(txtvDescT.Text.Trim, 2)
                _VENDA.Desc = FormatNumber(txtvDescT.Text.Trim, 2)
                _VENDA.VDoc = FormatNumber(txtVTotal.Text.Trim, 2)

            Else
                _VENDA.Bruto = FormatNumber(tBrutoConv, 2)
                _VENDA.SubTot = FormatNumber(tSubtotConv, 2)
                _VENDA.Acresc = FormatNumber(tAcresc, 2)
                _VENDA.Desc = FormatNumber(tDEsc, 2)
                _VENDA.iDesc = FormatNumber(tDEsc, 2)
                _VENDA.VDoc = FormatNumber(tVDoc, 2)

            End If
            _VENDA.CDoc = _VENDA.VDoc

            ' Every payment flag starts False and the kind starts as "AV" with one installment.
            ' The grid check below may change these, and they stay at these defaults when the grid
            ' is empty.
            _VENDA.Cheque = False
            _VENDA.Cartao = False
            _VENDA.CX = False
            _VENDA.Banco = False
            _VENDA.Duplic = False
            _VENDA.Contrato = False
            _VENDA.Carteira = False
            _VENDA.Boleto = False
            _VENDA.TRcbto = "AV"
            _VENDA.NParc = 1

            ' The sale stays "AV" only when the grid has exactly one installment of type
            ' "Dinheiro" with 0 days, and that case also sets CX and Carteira. Any other grid,
            ' such as one "Cheque" row or two "Dinheiro" rows, becomes "AP".
            If oFormRecebimento.dgParcelas.Rows.Count > 0 Then
                If oFormRecebimento.dgParcelas.Rows.Count = 1 Then
                    If Val(oFormRecebimento.dgParcelas.Rows(0).Cells("Dias").Value.ToString) = 0 AndAlso oFormRecebimento.dgParcelas.Rows(0).Cells("Tipo").Value.ToString = "Dinheiro" Then
                        _VENDA.TRcbto = "AV"
                        _VENDA.CX = True
                        _VENDA.Carteira = True
                    Else
                        _VENDA.TRcbto = "AP"

                    End If
                Else
                    _VENDA.TRcbto = "AP"
                End If


                ' Each row's type turns on flags. Exact matches cover "Cheque", "Boleto",
                ' "Crediário" and "Dinheiro". Substring matches cover types containing "Cartão",
                ' "Banc", "Dupli" and "Contr". For example, a "Cartão de Crédito" row sets Cartao,
                ' and a "Boleto" row sets both Boleto and Banco.
                For i As Integer = 0 To oFormRecebimento.dgParcelas.RowCount - 1
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Cheque" Then _VENDA.Cheque = True
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Cartão") Then _VENDA.Cartao = True
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Boleto" Then
                        _VENDA.Boleto = True
                        _VENDA.Banco = True
                    End If
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Crediário" Then _VENDA.Carteira = True
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Banc") Then _VENDA.Banco = True
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Dupli") Then _VENDA.Duplic = True
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Contr") Then _VENDA.Contrato = True
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Dinheiro" Then _VENDA.CX = True
                Next

                _VENDA.NParc = oFormRecebimento.dgParcelas.Rows.Count
            End If

            _VENDA.BICMS = FormatNumber(0, 2)
            _VENDA.VICMS = FormatNumber(0, 2)
            _VENDA.VOutro = 0.0


            If pnConvert.Visible = False Then
                _VENDA.VProd = FormatNumber(CDbl(txtVTotal.Text.Trim), 2)
            Else
                _VENDA.VProd = FormatNumber(TprodConv, 2)
            End If
            _VENDA.Printer = True
            _VENDA.Status = "NORMAL"
            _VENDA.Close = True
            _VENDA.CUsuario = usuario.CUsuario
            _VENDA.HEmis = FormatDateTime(Date.Now, DateFormat.ShortTime)

            ' Both split amounts are zero when there are installments but the operation has
            ' neither AReceber nor CXV set. When it has either and the payment form holds no data
            ' of its own, the whole total goes to VDocAV for "AV" sales or to VdocAp for "AP"
            ' sales.
            If oFormRecebimento.dgParcelas.Rows.Count > 0 Then


                If CBool(dtCOI.Rows(0).Item("AReceber")) OrElse CBool(dtCOI.Rows(0).Item("CXV")) Then
                    If oFormRecebimento.temDados = True Then
                        _VENDA.VdocAp = FormatNumber(CDbl(oFormRecebimento.txtAPrazo.Text.Trim), 2)
                        _VENDA.VDocAV = FormatNumber(CDbl(oFormRecebimento.txtAPrazo.Text.Trim), 2)

                    Else
                        If pnConvert.Visible = False Then
                            If _VENDA.TRcbto = "AV" Then
                                _VENDA.VdocAp = 0.0
                                _VENDA.VDocAV = FormatNumber(CDbl(txtVTotal.Text.Trim), 2)
                            Else
                                _VENDA.VdocAp = FormatNumber(CDbl(txtVTotal.Text.Trim), 2)
                                _VENDA.VDocAV = 0.0
                            End If
                        Else
                            If _VENDA.TRcbto = "AV" Then
                                _VENDA.VdocAp = 0.0
                                _VENDA.VDocAV = FormatNumber(_VENDA.VDoc, 2)
                            Else
                                _VENDA.VdocAp = FormatNumber(_VENDA.VDoc, 2)
                                _VENDA.VDocAV = 0.0
                            End If
                        End If

                    End If
                Else
                    _VENDA.VdocAp = 0.0
                    _VENDA.VDocAV = 0.0
                End If
            Else
                ' With no installments, VDocAV is the total (text box or VDoc) minus whatever
                ' VdocAp already holds.
                _VENDA.VdocAp = _VENDA.VdocAp
                If pnConvert.Visible = False Then
                    _VENDA.VDocAV = isNumero(txtVTotal.Text.Trim) - _VENDA.VdocAp
                Else
                    _VENDA.VDocAV = _VENDA.VDoc - _VENDA.VdocAp
                End If

            End If

            _VENDA.NFe = False
            ' These fixed values mark the record as a non-NFe document with its own freight, form,
            ' CFOP and CST codes.
            _VENDA.TFrete = "9"
            _VENDA.FORMA = 160
            _VENDA.Lote = False

            _VENDA.CCFOPP = 5949
            _VENDA.CCSTP = 90

            ' Rebuilds obsSt1 from the list box, one trimmed line per non-empty item, each ending
            ' in CRLF.
            obsSt1 = ""
            For Each items In ListaObssT.Items
                If items.ToString <> "" Then
                    obsSt1 &= items.ToString.Trim & vbCrLf
                End If

            Next

            obsCoi = dtCOI.Rows(0).Item("OBSCOI").ToString
            _VENDA.Obs = txtObsDiversas_1.Text
            ' For operations classified as "PROPOSTA", the validity text is appended once. The
            ' check compares the upper-cased observations with DIASVALIDADORCA as it is.
            If dtCOI.Rows(0).Item("Class").ToString = "PROPOSTA" Then
                If Not _VENDA.Obs.ToUpper.Contains(DIASVALIDADORCA) Then
                    _VENDA.Obs &= vbCrLf & DIASVALIDADORCA
                End If
            End If
            ' Each source document is followed by ", ", so the text ends with a trailing
            ' separator. It is appended to the observations only in conversion mode.
            Dim docss As String = ""
            For Each strDoc As String In lstDocs
                docss &= strDoc & ", "
            Next
            If pnConvert.Visible = True Then
                _VENDA.Obs &= "REFERENTE A CONVERSÃO DO(s) DOCUMENTO(s) : " & docss
            End If

            _VENDA.NRemNFe = ""
            _VENDA.StatusRemNFe = ""
            _VENDA.DocNFe = ""
            _VENDA.Contingencia = True
            _VENDA.StatusNFe = ""
            _VENDA.NProt = ""
            _VENDA.CaminProt = ""

            ' Takes the customer location from the first dtLocalCliente row, or 0 when there is
            ' none.
            If dtLocalCliente.Rows.Count > 0 Then
                _VENDA.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
            Else
                _VENDA.CLocal = 0
            End If


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, "", "", False, False, "") : frmModalGlobal.ShowDialog()
        End Try

        Return _VENDA

    End Function



    ''' <summary>
    ''' Applies a stock movement. sTipo "E" adds aQuant and any other value subtracts it, to the
    ''' physical stock when oFisico is set and to the fiscal stock when oFiscal is set. FAnt and
    ''' FIAnt are the prior balances, used only for the log and inventory record. Class fields hold
    ''' the business objects, and they are cleared in Finally.
    ''' </summary>
    Public Sub AtualizarEstoque(ByVal sTipo As String, _
                                ByVal oFisico As Boolean, _
                                ByVal oFiscal As Boolean, _
                                ByVal codProd As Integer, _
                                ByVal aQuant As Double, _
                                ByVal nProd As String, _
                                ByVal FAnt As Double, _
                                ByVal FIAnt As Double, _
                                Optional ByVal _mdtProduto As DataTable = Nothing, _
                                Optional ByVal UVenda As Double = 0.0, _
                                Optional ByVal UFabrica As Double = 0.0)

        Try

            _Atualizar_AlterarEstoqueProduto = New Cadastro.BLL.AlterarEstoqueProdutoBo
            _Produto = New Key.Entidades.PRODUTO

            _Produto.CProd = codProd
            _Produto.UVenda = UVenda
            _Produto.UFabrica = UFabrica

            ' Only the selected stocks receive the quantity, so the other one is left at the new
            ' PRODUTO's default.
            If oFisico = True Then _Produto.Fisico = aQuant
            If oFiscal = True Then _Produto.Fiscal = aQuant
            _Atualizar_AlterarEstoqueProduto._PRODUTO = _Produto
            Dim vRet As Boolean

            ' The first argument is always True and the direction is passed as "+" or "-". A False
            ' result raises an exception, which the outer Catch reports, so no log or inventory
            ' entry is written then.
            vRet = _Atualizar_AlterarEstoqueProduto.AlterarEstoqueProduto(True, IIf(sTipo.Trim = "E", "+", "-"), _mdtProduto, UVenda, UFabrica)
            If vRet = False Then
                Throw New Cadastro.BLL.AlterarEstoqueProdutoExceptions("Não conseguimos Atualizar o Estoque do Produto : " & codProd & "-" & nProd & " em " & IIf(sTipo.Trim = "E", "+", "-"))
            Else
                _log = New KeyLog
                Dim lMsg As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' The log line records the zero-filled code, the direction and quantity, both
                ' prior balances, the document number, the app user, the Windows user and the
                ' timestamp.
                msgLog = "Atualizou Estoque do Produto : " & codProd.ToString.ZeroFill(5) & "-" & nProd & " em " & IIf(sTipo.Trim = "E", "+", "-") & " : " & aQuant & " ,e o Estoque Físico Anterior deste Produto era : " & FAnt & " ,e o Estoque Fiscal Anterior deste Produto era : " & FIAnt & " , Pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, lMsg)
                _log = Nothing
                GC.Collect()

                Dim FisicoA As Double = FAnt
                Dim FISA As Double = FIAnt

                ' Computes the new balances for the inventory record. For example, sTipo "S",
                ' oFisico True, FAnt 10 and aQuant 3 give FisicoA = 7. A stock that was not
                ' selected keeps its prior value.
                If oFisico = True Then If sTipo.Trim = "E" Then FisicoA = FAnt + aQuant Else FisicoA = FAnt - aQuant

                If oFiscal = True Then If sTipo.Trim = "E" Then FISA = FIAnt + aQuant Else FISA = FIAnt - aQuant

                Try
                    _AtualizarInventarioBo = New Cadastro.BLL.AtualizarInventarioBo
                    ' Writes an "E" or "S" movement dated today for the document. The moved
                    ' quantity is 0 for any stock that was not selected.
                    vRet = _AtualizarInventarioBo.AtualizarInventario(codProd, FormatDateTime(Date.Now, DateFormat.ShortDate), txtDoc.Text.Trim, IIf(sTipo.Trim = "E", "E", "S"), FAnt, FIAnt, IIf(oFisico = True, aQuant, 0), IIf(oFiscal = True, aQuant, 0), FisicoA, FISA, "")

                Catch exx As Cadastro.BLL.AtualizarInventarioExceptions

                    frmModalGlobal = New MetroMessageBox("Não conseguimos atualizar o Inventário de seu produto: " & codProd, exx.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, "", "", False, False, "") : frmModalGlobal.ShowDialog()

                End Try


            End If
        Catch exD As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exD.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, "", "", False, False, "") : frmModalGlobal.ShowDialog()

        Finally
            ' Runs on every path, so the next call always starts with fresh business objects.
            _Produto = Nothing
            _AtualizarInventarioBo = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing

            GC.Collect()
        End Try

    End Sub


End Class
