' Records the stock side and the payment side of an internal operation on this form. It adjusts
' one product's physical and fiscal stock and its inventory, saves each grid product as an
' ES_PRODUTO movement row, and creates the operation's installments. Each routine fills an entity
' in a form-level field, passes it to a business-layer object, shows a MetroMessageBox on failure
' instead of rethrowing, appends a line to the KeyLog under _pathApp\LOG\, and clears its fields
' in Finally. All three read form state that must already be loaded: dtCOI row 0 (operation type
' and flags), txtDoc (document number) and usuario (log author).
Option Explicit On
Imports Solar
Imports Solar.Core
Imports Key
Imports Key.Entidades
Imports Key.LOG
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Vendas
Imports Vendas.View.Vendas
Imports Solar.Core.Utils
Imports Extencoes_Solar.Solar.Extencao


Partial Public Class FrmRequisicao
    Inherits Form

#Region "Controle Operação Interna"
    ''' <summary>
    ''' Applies one product's quantity to stock and then records the before/after figures in the
    ''' inventory. Any sTipo other than "E" after trimming counts as an exit, so stock goes down. A
    ''' refused stock update throws AlterarEstoqueProdutoExceptions, which the outer Catch turns
    ''' into a message box. In that case the log and inventory steps are skipped. Stock is only
    ''' changed for the flags that are set: with both oFisico and oFiscal False, the product is sent
    ''' with only its code and unit values.
    ''' </summary>
    Public Sub AtualizarEstoque(ByVal sTipo As String, ByVal oFisico As Boolean, ByVal oFiscal As Boolean, ByVal cProd As Integer, ByVal aQuant As Double, ByVal nProd As String, ByVal FAnt As Double, ByVal FIAnt As Double, Optional ByVal _mdtProduto As DataTable = Nothing, Optional ByVal UVenda As Double = 0, Optional ByVal UFabrica As Double = 0)
        Try
            _Atualizar_AlterarEstoqueProduto = New Cadastro.BLL.AlterarEstoqueProdutoBo
            _Produto = New Key.Entidades.PRODUTO
            _Produto.CProd = cProd
            _Produto.UVenda = UVenda
            _Produto.UFabrica = UFabrica
            If oFisico Then _Produto.Fisico = aQuant
            If oFiscal Then _Produto.Fiscal = aQuant

            _Atualizar_AlterarEstoqueProduto._PRODUTO = _Produto
            ' The direction sent to the business layer is "+" for an entry ("E") and "-" for
            ' anything else. The same rule drives the log text and the inventory type below.
            Dim Atualizou As Boolean = _Atualizar_AlterarEstoqueProduto.AlterarEstoqueProduto(True, CStr(IIf(sTipo.Trim = "E", "+", "-")), _mdtProduto, UVenda, UFabrica)
            If Not Atualizou Then
                Throw New Cadastro.BLL.AlterarEstoqueProdutoExceptions("Não conseguimos Atualizar o Estoque do Produto : " + CStr(cProd) + "-" + nProd + " em " + CStr(IIf(sTipo.Trim = "E", "+", "-")))
            End If
            '
            _log = New KeyLog
            ' The log key combines user code, user name and today's short date as passed through
            ' PreparaStringNFe. Entries made on the same day by the same user therefore share one
            ' key.
            Dim CodAuxLog As String = CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            ' The log keeps the previous stock figures FAnt and FIAnt as they were passed in. They
            ' are not re-read after the update.
            msgLog = "Atualizou Estoque do Produto : " + ZeroFill(cProd.ToString, 5) + "-" + nProd + " em " + CStr(IIf(sTipo.Trim = "E", "+", "-")) + " : " + CStr(aQuant) + " ,e o Estoque Físico Anterior deste Produto era : " + CStr(FAnt) + " ,e o Estoque Fiscal Anterior deste Produto era : " + CStr(FIAnt) + " , Pela Operação Documento : " + txtDoc.Text + "|" + CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp + "\LOG\", msgLog, CodAuxLog)
            _log = Nothing
            GC.Collect()

            'INVENTARIO
            Dim NovoFisico As Double = FAnt
            ' New balances start from the previous values and change only for the enabled stock
            ' kind. Example: FAnt=10, FIAnt=8, aQuant=3, sTipo="S", only oFisico set gives
            ' NovoFisico=7 and NovoFiscal=8.
            Dim NovoFiscal As Double = FIAnt
            If oFisico Then
                If sTipo.Trim = "E" Then
                    NovoFisico = FAnt + aQuant
                Else
                    NovoFisico = FAnt - aQuant
                End If
            End If
            If oFiscal Then
                If sTipo.Trim = "E" Then
                    NovoFiscal = FIAnt + aQuant
                Else
                    NovoFiscal = FIAnt - aQuant
                End If
            End If

            ' Only AtualizarInventarioExceptions is handled here, so an inventory failure shows
            ' its own message after stock was already changed. Other exceptions reach the outer
            ' Catch. The inventory entry records a zero quantity for any stock kind whose flag is
            ' off.
            Try
                _AtualizarInventarioBo = New Cadastro.BLL.AtualizarInventarioBo
                Atualizou = _AtualizarInventarioBo.AtualizarInventario(cProd, CDate(FormatDateTime(Date.Now, DateFormat.ShortDate)), txtDoc.Text.Trim, CStr(IIf(sTipo.Trim = "E", "E", "S")), FAnt, FIAnt, CDbl(IIf(oFisico, aQuant, 0)), CDbl(IIf(oFiscal, aQuant, 0)), NovoFisico, NovoFiscal, "")
            Catch ex As Cadastro.BLL.AtualizarInventarioExceptions
                frmModalGlobal = New MetroMessageBox("Não conseguimos atualizar o Inventário de seu produto: " + CStr(cProd), ex.Message, TipoMsgBox.OK, TipoMsgIcon.Erro, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, TipoMsgBox.OK, TipoMsgIcon.Erro, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _Produto = Nothing
            _AtualizarInventarioBo = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Writes one ES_PRODUTO movement per product row of dgvProdutos while advancing the progress
    ''' bar. Rows are processed in order and saved one at a time. If an exception occurs partway,
    ''' the rows already saved stay saved and the remaining rows are not processed.
    ''' </summary>
    Public Sub ProdutosDaVenda()
        ' The bar's maximum is the row count, so one PerformStep per saved row fills it.
        Pb.Maximum = dgvProdutos.Rows.Count
        Pb.Value = 0
        Pb.Minimum = 0
        Pb.DisplayFormat = "{0}% Aguarde ... Atualizando estoque dos produtos da operação..."
        Pb.Visible = True

        Dim i As Integer = 0
        Try
            _AdicionarES_PRODUTO = New AdicionarES_PRODUTOBo
            With dgvProdutos
                For i = 0 To .RowCount - 1
                    Dim CProd As Integer = 0
                    Try
                        ' A cell whose value cannot be read or converted ends the loop rather than
                        ' skipping the row.
                        CProd = CInt(Val(.Rows(i).Cells("CProd").Value.ToString))
                    Catch ex As Exception
                        Exit For
                    End Try
                    ' A product code of zero or less, such as an empty trailing row, also stops
                    ' the loop. Later rows are never reached.
                    If Val(CProd) > 0 Then
                        _ES_PRODUTO = New Key.Entidades.ES_PRODUTO
                        _ES_PRODUTO.Doc = txtDoc.Text.Trim
                        ' dtCOI must hold at least one row. Its first row supplies the operation
                        ' code, the type and the stock flags for every product.
                        _ES_PRODUTO.CCOI = CInt(dtCOI.Rows(0).Item("CCOi").ToString)

                        _ES_PRODUTO.DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)

                        ' The customer is resolved once per row while dtPessoa is empty.
                        ' RelacaoPessoa is looked up with the first five characters of txtCClifor.
                        ' If that lookup still finds nothing, cliPadraoCx_Venda is used.
                        If dtPessoa.Rows.Count = 0 Then
                            Dim _CliFor As Double = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                            Call RelacaoPessoa(_CliFor, "")
                            If dtPessoa.Rows.Count > 0 Then
                                _ES_PRODUTO.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                            Else
                                _ES_PRODUTO.CCliFor = cliPadraoCx_Venda
                            End If
                        Else
                            _ES_PRODUTO.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                        End If
                        'PRODUTO
                        _ES_PRODUTO.CProd = CInt(.Rows(i).Cells("CProd").Value.ToString)

                        Dim objesProduto As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                        ' The product is read again from the database to get packaging, NCM,
                        ' current stock and prices. An empty result makes Rows(0) below throw,
                        ' which aborts the remaining rows.
                        dtProduto = objesProduto.ObterRelacaoProdutos(LinhaConexao, "", _ES_PRODUTO.CProd, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        objesProduto = Nothing
                        GC.Collect()

                        _ES_PRODUTO.NProd = .Rows(i).Cells("NProd").Value.ToString
                        _ES_PRODUTO.Ref = .Rows(i).Cells("Ref").Value.ToString
                        _ES_PRODUTO.Un = .Rows(i).Cells("UN").Value.ToString
                        _ES_PRODUTO.QEmb = CDbl(dtProduto.Rows(0).Item("QEmb").ToString.Trim)

                        _ES_PRODUTO.Quant = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                        ' Entry operations fill EFisico/EFiscal and other types fill
                        ' SFisico/SFiscal. Each is set to the grid quantity QCom only when the
                        ' matching dtCOI flag is True.
                        If dtCOI.Rows(0).Item("Tipo").ToString = "E" Then
                            _ES_PRODUTO.Tipo = "E"
                            If CBool(dtCOI.Rows(0).Item("Fisico")) = True Or CBool(dtCOI.Rows(0).Item("Fiscal")) = True Then
                                If CBool(dtProduto.Rows(0).Item("NEstoque").ToString) = False Then
                                End If
                            End If
                            If CBool(dtCOI.Rows(0).Item("Fisico")) = True Then
                                _ES_PRODUTO.EFisico = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                            End If
                            If CBool(dtCOI.Rows(0).Item("Fiscal")) = True Then
                                _ES_PRODUTO.EFiscal = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                            End If
                        Else
                            _ES_PRODUTO.Tipo = "S"
                            If CBool(dtCOI.Rows(0).Item("Fisico")) = True Or CBool(dtCOI.Rows(0).Item("Fiscal")) = True Then
                                If CBool(dtProduto.Rows(0).Item("NEstoque").ToString) = False Then
                                End If
                            End If
                            If CBool(dtCOI.Rows(0).Item("Fisico")) = True Then
                                _ES_PRODUTO.SFisico = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                            End If
                            If CBool(dtCOI.Rows(0).Item("Fiscal")) = True Then
                                _ES_PRODUTO.SFiscal = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                            End If
                        End If

                        _ES_PRODUTO.EFisicoP = 0
                        _ES_PRODUTO.EFiscalP = 0
                        _ES_PRODUTO.SFisicoP = 0
                        Try
                            ' SFiscalP receives the product's NCM as a number. It falls back to 0
                            ' when the NCM is empty or not numeric.
                            _ES_PRODUTO.SFiscalP = CDbl(dtProduto.Rows(0).Item("NCM").ToString.Trim)
                        Catch ex As Exception
                            _ES_PRODUTO.SFiscalP = 0
                        End Try

                        _ES_PRODUTO.CUn = CDbl(.Rows(i).Cells("CMC").Value.ToString)
                        _ES_PRODUTO.VUn1 = CDbl(.Rows(i).Cells("vUnCom").Value.ToString.Trim)
                        _ES_PRODUTO.VUn2 = CDbl(.Rows(i).Cells("vUnCom").Value.ToString.Trim)

                        'VALOR TOTAL DO PRODUTO
                        _ES_PRODUTO.VTot = CDbl(.Rows(i).Cells("vProd").Value.ToString.Trim)

                        _ES_PRODUTO.ADesc = CDbl(.Rows(i).Cells("vDesc").Value.ToString.Trim)
                        ' Tax fields are fixed for this kind of movement: CST "090", CFOP "5949",
                        ' and zero IPI and ICMS.
                        _ES_PRODUTO.CST = "090"
                        _ES_PRODUTO.CCFOP = "5949"
                        _ES_PRODUTO.AIPI = 0
                        _ES_PRODUTO.AICMS = 0
                        _ES_PRODUTO.VICMS = 0

                        _ES_PRODUTO.CLote = 0
                        _ES_PRODUTO.CGra = 0
                        _ES_PRODUTO.CFunc = 0

                        _ES_PRODUTO.Espe = 0

                        '---------------------------------------------------------------------------
                        _ES_PRODUTO.Larg = CDbl(dtProduto.Rows(0).Item("Fiscal").ToString.Trim)
                        _ES_PRODUTO.Comp = CDbl(dtProduto.Rows(0).Item("Fisico").ToString.Trim)

                        _ES_PRODUTO.Retirado = 0
                        _ES_PRODUTO.Saldo = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)

                        _ES_PRODUTO.Obs = ""
                        _ES_PRODUTO.CSerie = 0

                        _ES_PRODUTO.chkEdit = False
                        _ES_PRODUTO.Origem1 = txtDoc.Text.Trim
                        _ES_PRODUTO.Status = "NORMAL"
                        _ES_PRODUTO.Origem = ""

                        _ES_PRODUTO.VunAv = CDbl(dtProduto.Rows(0).Item("VVista").ToString.Trim)
                        _ES_PRODUTO.VunAp = CDbl(dtProduto.Rows(0).Item("Venda").ToString.Trim)

                        _ES_PRODUTO.Desab = False

                        _ES_PRODUTO.BCICMS = 0
                        _ES_PRODUTO.PBCICMS = 0
                        _ES_PRODUTO.VIPI = 0
                        _ES_PRODUTO.BCIPI = 0

                        ' The ICMS-ST fields are filled from the grid columns CUSTO, LUCRO and
                        ' FEDERAIS.
                        _ES_PRODUTO.BCICMSST = CDbl(.Rows(i).Cells("CUSTO").Value.ToString.Trim)
                        _ES_PRODUTO.AICMSST = CDbl(.Rows(i).Cells("LUCRO").Value.ToString.Trim)
                        _ES_PRODUTO.VICMSST = CDbl(.Rows(i).Cells("FEDERAIS").Value.ToString.Trim)

                        _ES_PRODUTO.VOUTRO = CDbl(.Rows(i).Cells("vOutro").Value.ToString.Trim)
                        _ES_PRODUTO.VFRETE = 0
                        _ES_PRODUTO.VSEGURO = 0

                        _ES_PRODUTO.MI = CDbl(.Rows(i).Cells("MI").Value.ToString.Trim)
                        _ES_PRODUTO.QTRIB = CDbl(.Rows(i).Cells("QCom").Value.ToString.Trim)
                        _ES_PRODUTO.VUNTRIB = CDbl(.Rows(i).Cells("vUnCom").Value.ToString.Trim)
                        _ES_PRODUTO.CSTPIS = ""
                        _ES_PRODUTO.CSTCOFINS = ""

                        _ES_PRODUTO.PRBCICMS = 0

                        _AdicionarES_PRODUTO._ES_PRODUTO = _ES_PRODUTO
                        ' A refused insert only shows a message. The loop continues, and the log
                        ' entry below is still written for this row.
                        If _AdicionarES_PRODUTO.AdicionarES_PRODUTO = False Then
                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos adicionar o Produto : " + CStr(_ES_PRODUTO.CProd) + "-" + _ES_PRODUTO.NProd + vbNewLine + "Em sua relação de produtos da Operação na tabela ES_PRODUTO.", TipoMsgBox.OK, TipoMsgIcon.Erro, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If

                        _log = New KeyLog
                        Dim CodAuxLog As String = CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                        ' The count in the message is the loop index i, which is zero-based.
                        msgLog = "Incluiu MOVIMENTAÇÃO de Estoque a : " + CStr(i) + " produtos, pela Operação Documento : " + txtDoc.Text + "|" + CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp + "\LOG\", msgLog, CodAuxLog)
                        _log = Nothing

                        dtProduto = Nothing
                        GC.Collect()

                        ' The bar is reset when it is already full before stepping. This keeps
                        ' PerformStep from being stuck at the maximum.
                        If Pb.Value = Pb.Maximum Then
                            Pb.Value = 0
                        End If
                        Pb.PerformStep()
                    Else
                        Exit For
                    End If
                    ' DoEvents lets the form repaint the progress bar between rows, since the loop
                    ' runs on the UI thread.
                    Application.DoEvents()
                Next
            End With

        Catch ex As Exception
            Pb.Value = 0
            Pb.Visible = False

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, TipoMsgBox.OK, TipoMsgIcon.Erro, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Pb.Value = 0
            Pb.Visible = False

            _AdicionarES_PRODUTO = Nothing
            _ES_PRODUTO = Nothing
            GC.Collect()

        End Try

    End Sub

    ''' <summary>
    ''' Creates the operation's installments. When the receipt form holds data, its grid is used as
    ''' the source. Otherwise a single installment is created from txtVTotal, according to the dtCOI
    ''' flags. One PARCELA instance is reused and overwritten for every insert. A log entry is
    ''' written even when no installment was created.
    ''' </summary>
    Public Sub ParcelasDaVenda()

        _AdicionarParcela = New Vendas.BLL.AdicionarParcelasBo
        Try
            _PARCELA = New Key.Entidades.PARCELA

            If oFormRecebimento.temDados Then
                With oFormRecebimento.dgParcelas
                    For i = 0 To .RowCount - 1
                        ' Grid rows with an empty Documento are skipped rather than ending the
                        ' loop.
                        If Not CBool(.Rows(i).Cells("Documento").Value.ToString = "") Then
                            _PARCELA.DVenc = FormatDateTime(CDate(.Rows(i).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                            ' The installment document is "Documento-Parcela". Example: Documento
                            ' "1234" with Parcela "2" gives "1234-2".
                            _PARCELA.Doc = .Rows(i).Cells("Documento").Value.ToString + "-" + .Rows(i).Cells("Parcela").Value.ToString
                            ' FormatNumber rounds the value to two decimals. Example: 150.456
                            ' becomes 150.46.
                            _PARCELA.Valor = FormatNumber(CDbl(.Rows(i).Cells("Valor").Value.ToString), 2)

                            _AdicionarParcela._Parcela = _PARCELA
                            If _AdicionarParcela.AdicionarParcelas = False Then
                                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " + _PARCELA.Doc + " para esta operação.", TipoMsgBox.OK, TipoMsgIcon.Erro, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    Next
                End With
            Else
                ' Areceber is checked before AVista, so an operation with both flags set gets the
                ' 30-day installment. With neither flag set, no installment is created.
                If CBool(dtCOI.Rows(0).Item("Areceber")) = True Then
                    ' Example: txtDoc "1234" and total 150.5 give Doc "1234-01", due 30 days from
                    ' today, value 150.50.
                    _PARCELA.DVenc = FormatDateTime(DateAdd("d", 30, Date.Now), DateFormat.ShortDate)
                    _PARCELA.Doc = txtDoc.Text.Trim + "-01"
                    _PARCELA.Valor = FormatNumber(CDbl(txtVTotal.Text.Trim), 2)

                    _AdicionarParcela._Parcela = _PARCELA
                    If _AdicionarParcela.AdicionarParcelas = False Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " + _PARCELA.Doc + " para esta operação.", TipoMsgBox.OK, TipoMsgIcon.Erro, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                ElseIf CBool(dtCOI.Rows(0).Item("AVista")) = True Then
                    ' A cash installment is due today and uses the suffix "-00" instead of "-01".
                    _PARCELA.DVenc = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _PARCELA.Doc = txtDoc.Text.Trim + "-00"
                    _PARCELA.Valor = FormatNumber(CDbl(txtVTotal.Text.Trim), 2)

                    _AdicionarParcela._Parcela = _PARCELA
                    If _AdicionarParcela.AdicionarParcelas = False Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " + _PARCELA.Doc + " para esta operação.", TipoMsgBox.OK, TipoMsgIcon.Erro, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                End If
            End If
            _log = New KeyLog
            Dim CodAuxLog As String = CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Incluiu PARCELAS à Operação Documento : " + txtDoc.Text + "|" + CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp + "\LOG\", msgLog, CodAuxLog)
            _log = Nothing

            GC.Collect()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, TipoMsgBox.OK, TipoMsgIcon.Erro, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            ' _AdicionarParcela is created before the Try block but is still released here on
            ' every path.
            _PARCELA = Nothing
            _AdicionarParcela = Nothing
            GC.Collect()
        End Try

    End Sub

#End Region


End Class
