' Rebuilds the ES_PRODUTO stock-movement rows of an existing document when it is edited.
' IniciaEdicao drives the order: Excluir_EX_PRODUTODoc reverses each stored item's stock effect
' and deletes the document's rows, the sale header is rewritten through AlterarDetalhesVendaBo,
' and ProdutosDaVenda reinserts one row per grid line and applies the stock change again. The
' methods share form state: dtCOI (operation type and physical/fiscal flags, always read from row
' 0), dtPessoa, the dtProduto table that each step reloads and then clears, the progress bar, the
' log writer and the modal message form. Each stage appends a line to the LOG folder under
' _pathApp.
Imports Cadastro.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Key.LOG
Imports Vendas.BLL


Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Insere os PRODUTOS do grid na ES_PRODUTO.
    ''' Pega os dados do grid e insere os produtos no ES_PRODUTO, conferindo antes se o produto tem estoque, fiscal ou físico.
    ''' Faz a movimentação na ES_PRODUTO e ajustando o estoque( Físico ou fiscal ).
    ''' </summary>
    Sub ProdutosDaVenda()

        ' The bar's maximum is the grid's row count, so the percentage in DisplayFormat tracks how
        ' many grid lines have been processed.
        With pb
            .Maximum = dgvProdutos.Rows.Count
            .Value = 0
            .Minimum = 0
            .DisplayFormat = "{0}% Aguarde ... Atualizando estoque dos produtos da operação..."
            .Visible = True
        End With

        ' Declared outside the Try so the row index is still in scope when the log message is
        ' built inside the loop.
        Dim i As Integer = 0
        Try
            ' A single BLL instance is reused for every row, and only its _ES_PRODUTO property is
            ' replaced before each insert.
            _AdicionarES_PRODUTO = New AdicionarES_PRODUTOBo
            ' --------------------------------------------------------------------------------
            With Me.dgvProdutos
                For i = 0 To .RowCount - 1
                    Dim produto As Integer = 0
                    Try
                        ' Val reads leading digits, so "12A" gives 12 and "abc" or an empty cell
                        ' gives 0. A cell whose Value is Nothing makes ToString throw, and the
                        ' catch below ends the whole loop rather than skipping that row.
                        produto = CInt(Val(.Rows(i).Cells("CProd").Value.ToString()))
                    Catch ex As Exception
                        Exit For
                    End Try
                    ' The first row with a code of 0 or less stops processing. The rows after it
                    ' are never inserted.
                    If Val(produto) > 0 Then
                        _ES_PRODUTO = New Key.Entidades.ES_PRODUTO
                        '--------------------------------------------------------------------------
                        _ES_PRODUTO.Doc = Me.txtDoc.Text.Trim
                        ' The document must already have its operation loaded in dtCOI. An empty
                        ' table throws here and is handled by the outer catch.
                        _ES_PRODUTO.CCOI = CInt(Me.dtCOI.Rows(0).Item("CCOi").ToString)
                        ' Formatting to ShortDate and converting back drops the time, so DEmis
                        ' holds only today's date.
                        _ES_PRODUTO.DEmis = CDate(FormatDateTime(Now(), DateFormat.ShortDate))
                        Dim relacaoProdutos As ObterRelacaoProdutos_2Bo
                        Dim adicionado As Boolean
                        Dim msg As String
                        ' The customer is looked up only when dtPessoa is still empty. After the
                        ' first successful lookup, later rows reuse row 0 of the table.
                        If dtPessoa.Rows.Count = 0 Then
                            '-------------------------------------------------------------------------------------
                            Dim identificadorPessoa As Double = Val(Me.txtCClifor.Text.Trim.Left(5))
                            RelacaoPessoa(CInt(identificadorPessoa), "")
                            If dtPessoa.Rows.Count > 0 Then
                                _ES_PRODUTO.CCliFor = CInt(Me.dtPessoa.Rows(0).Item("CClifor").ToString)
                            Else
                                ' If the lookup finds nothing, the row is booked to the default
                                ' cash-sale customer instead of failing.
                                _ES_PRODUTO.CCliFor = cliPadraoCx_Venda
                            End If
                        Else
                            _ES_PRODUTO.CCliFor = CInt(Me.dtPessoa.Rows(0).Item("CClifor").ToString)
                        End If
                        '-------------------------------------------------------------------------------------
                        _ES_PRODUTO.CProd = dgvProdutos.Rows(i).Cells("CProd").Value.ToString
                        relacaoProdutos = New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                        ' Reloads the product record for this grid line. Everything below that
                        ' reads dtProduto.Rows(0) assumes the code exists, and an empty result
                        ' throws into the outer catch.
                        Me.dtProduto = relacaoProdutos.ObterRelacaoProdutos(LinhaConexao, , _ES_PRODUTO.CProd)
                        relacaoProdutos = Nothing
                        GC.Collect()
                        '--------------------------------------------------------------------------
                        _ES_PRODUTO.NProd = dgvProdutos.Rows(i).Cells("NProd").Value.ToString
                        _ES_PRODUTO.Ref = dgvProdutos.Rows(i).Cells("Ref").Value.ToString
                        _ES_PRODUTO.Un = dgvProdutos.Rows(i).Cells("UN").Value.ToString
                        ' The package quantity comes from the product record, not from the grid.
                        _ES_PRODUTO.QEmb = CDbl(Me.dtProduto.Rows(0).Item("QEmb").ToString.Trim)
                        _ES_PRODUTO.Quant = CDbl(Me.dgvProdutos.Rows(i).Cells("QCom").Value.ToString.Trim)
                        '---------------------------------------------------------------------------
                        If Me.dtCOI.Rows(0).Item("Tipo").ToString = "E" Then
                            _ES_PRODUTO.Tipo = "E"
                            If CBool(Me.dtCOI.Rows(0).Item("Fisico")) OrElse CBool(Me.dtCOI.Rows(0).Item("Fiscal")) Then
                                ' Products flagged NEstoque are recorded in ES_PRODUTO but their
                                ' stock balance is never touched.
                                If Not CBool(Me.dtProduto.Rows(0).Item("NEstoque").ToString) Then
                                    ' Both stock flags are passed on as they appear in dtCOI. The
                                    ' grid value vProd and the product's current physical and
                                    ' fiscal balances go along so AtualizarEstoque can adjust
                                    ' them.
                                    AtualizarEstoque(_ES_PRODUTO.Tipo, CBool(IIf(CBool(dtCOI.Rows(0).Item("Fisico")), True, False)), CBool(IIf(CBool(dtCOI.Rows(0).Item("Fiscal")), True, False)), CInt(Me.dgvProdutos.Rows(i).Cells("CProd").Value.ToString), _
                                                    CDbl(dgvProdutos.Rows(i).Cells("vProd").Value.ToString), Me.dtProduto.Rows(0).Item("NProd").ToString, _
                                                    CDbl(Me.dtProduto.Rows(0).Item("Fisico").ToString), CDbl(Me.dtProduto.Rows(0).Item("Fiscal").ToString), dtProduto, 0, 0, "")
                                End If
                                ' EFisicoP is set here and again after the If block, so every row
                                ' ends up with 999999 whatever the operation type.
                                _ES_PRODUTO.EFisicoP = 999999
                                If CBool(Me.dtCOI.Rows(0).Item("Fisico")) Then
                                    ' The entry columns receive the line's total value (vProd),
                                    ' not its quantity, and only for the stock types the operation
                                    ' enables.
                                    _ES_PRODUTO.EFisico = CDbl(Me.dgvProdutos.Rows(i).Cells("vProd").Value.ToString.Trim)
                                End If
                                If CBool(Me.dtCOI.Rows(0).Item("Fiscal")) Then
                                    _ES_PRODUTO.EFiscal = CDbl(Me.dgvProdutos.Rows(i).Cells("vProd").Value.ToString.Trim)
                                End If
                            End If
                        Else
                            _ES_PRODUTO.Tipo = "S"
                            If CBool(Me.dtCOI.Rows(0).Item("Fisico")) OrElse CBool(Me.dtCOI.Rows(0).Item("Fiscal")) Then
                                If Not CBool(Me.dtProduto.Rows(0).Item("NEstoque").ToString) Then
                                    ' Same call as the entry branch, except the grid's unit price
                                    ' vUnCom is also passed for exits.
                                    AtualizarEstoque(_ES_PRODUTO.Tipo, CBool(IIf(CBool(dtCOI.Rows(0).Item("Fisico")), True, False)), CBool(IIf(CBool(dtCOI.Rows(0).Item("Fiscal")), True, False)), CInt(Me.dgvProdutos.Rows(i).Cells("CProd").Value.ToString), _
                                                    CDbl(dgvProdutos.Rows(i).Cells("vProd").Value.ToString), Me.dtProduto.Rows(0).Item("NProd").ToString, _
                                                    CDbl(Me.dtProduto.Rows(0).Item("Fisico").ToString), CDbl(Me.dtProduto.Rows(0).Item("Fiscal").ToString), dtProduto, CDbl(Me.dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString.Trim), 0, "")
                                End If

                                If CBool(Me.dtCOI.Rows(0).Item("Fisico")) Then
                                    _ES_PRODUTO.SFisico = CDbl(Me.dgvProdutos.Rows(i).Cells("vProd").Value.ToString.Trim)
                                End If
                                If CBool(Me.dtCOI.Rows(0).Item("Fiscal")) Then
                                    _ES_PRODUTO.SFiscal = CDbl(Me.dgvProdutos.Rows(i).Cells("vProd").Value.ToString.Trim)
                                End If
                            End If
                        End If
                        '-----------------------------------------------------------------------------
                        _ES_PRODUTO.EFisicoP = 999999
                        _ES_PRODUTO.EFiscalP = 0
                        _ES_PRODUTO.SFisicoP = 0
                        Try
                            ' SFiscalP is filled with the product's NCM read as a number. A blank
                            ' or non-numeric NCM makes CDbl throw, and the catch stores 0 so the
                            ' row is still inserted.
                            _ES_PRODUTO.SFiscalP = CDbl(Me.dtProduto.Rows(0).Item("NCM").ToString.Trim)
                        Catch ex As Exception

                            _ES_PRODUTO.SFiscalP = 0

                        End Try
                        '-----------------------------------------------------------------------------
                        _ES_PRODUTO.CUn = CDbl(Me.dgvProdutos.Rows(i).Cells("CMC").Value.ToString)
                        ' Both price columns receive the same grid unit price.
                        _ES_PRODUTO.VUn1 = CDbl(Me.dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString.Trim)
                        _ES_PRODUTO.VUn2 = CDbl(Me.dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString.Trim)
                        _ES_PRODUTO.VTot = CDbl(Me.dgvProdutos.Rows(i).Cells("vProd").Value.ToString.Trim)
                        _ES_PRODUTO.ADesc = CDbl(Me.dgvProdutos.Rows(i).Cells("vDesc").Value.ToString.Trim)

                        ' Tax fields are fixed for this kind of document: CST "090", CFOP "5949"
                        ' and zero IPI/ICMS rates and values, whatever the grid holds.
                        _ES_PRODUTO.CST = "090"
                        _ES_PRODUTO.CCFOP = "5949"
                        _ES_PRODUTO.AIPI = 0
                        _ES_PRODUTO.AICMS = 0
                        _ES_PRODUTO.VICMS = 0

                        _ES_PRODUTO.CLote = 0

                        ' CFunc holds the numeric value of the first five characters of
                        ' txtCTalhao, not an employee code.
                        _ES_PRODUTO.CFunc = CInt(Val(Me.txtCTalhao.Text.Trim.Left(5)))
                        _ES_PRODUTO.Espe = 0
                        ' Larg and Comp store the product's fiscal and physical balances read
                        ' before the movement, not dimensions.
                        _ES_PRODUTO.Larg = CDbl(Me.dtProduto.Rows(0).Item("Fiscal").ToString.Trim)
                        _ES_PRODUTO.Comp = CDbl(Me.dtProduto.Rows(0).Item("Fisico").ToString.Trim)
                        _ES_PRODUTO.Retirado = 0
                        ' The open balance starts equal to the full quantity, since Retirado is 0.
                        _ES_PRODUTO.Saldo = CDbl(Me.dgvProdutos.Rows(i).Cells("QCom").Value.ToString.Trim)
                        _ES_PRODUTO.Obs = ""

                        _ES_PRODUTO.CSerie = 0

                        _ES_PRODUTO.chkEdit = False

                        _ES_PRODUTO.Origem1 = Me.txtDoc.Text.Trim
                        _ES_PRODUTO.Status = "NORMAL"
                        _ES_PRODUTO.Origem = ""

                        _ES_PRODUTO.VunAv = CDbl(Me.dtProduto.Rows(0).Item("VVista").ToString.Trim)
                        _ES_PRODUTO.VunAp = CDbl(Me.dtProduto.Rows(0).Item("Venda").ToString.Trim)

                        _ES_PRODUTO.Desab = False

                        _ES_PRODUTO.BCICMS = 0
                        _ES_PRODUTO.PBCICMS = 0
                        _ES_PRODUTO.VIPI = 0
                        _ES_PRODUTO.BCIPI = 0


                        ' The ICMS-ST columns are reused to carry the grid's cost, profit and
                        ' federal-tax values for the line.
                        _ES_PRODUTO.BCICMSST = CDbl(Me.dgvProdutos.Rows(i).Cells("CUSTO").Value.ToString.Trim)
                        _ES_PRODUTO.AICMSST = CDbl(Me.dgvProdutos.Rows(i).Cells("LUCRO").Value.ToString.Trim)
                        _ES_PRODUTO.VICMSST = CDbl(Me.dgvProdutos.Rows(i).Cells("FEDERAIS").Value.ToString.Trim)
                        _ES_PRODUTO.VOUTRO = CDbl(Me.dgvProdutos.Rows(i).Cells("vOutro").Value.ToString.Trim)
                        _ES_PRODUTO.VFRETE = 0


                        _ES_PRODUTO.VSEGURO = 0
                        _ES_PRODUTO.MI = CDbl(Me.dgvProdutos.Rows(i).Cells("MI").Value.ToString.Trim)
                        _ES_PRODUTO.QTRIB = CDbl(Me.dgvProdutos.Rows(i).Cells("QCom").Value.ToString.Trim)
                        _ES_PRODUTO.VUNTRIB = CDbl(Me.dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString.Trim)

                        _ES_PRODUTO.CSTPIS = ""
                        _ES_PRODUTO.CSTCOFINS = ""

                        _ES_PRODUTO.PRBCICMS = 0

                        _AdicionarES_PRODUTO._ES_PRODUTO = _ES_PRODUTO
                        adicionado = _AdicionarES_PRODUTO.AdicionarES_PRODUTO()
                        ' A failed insert only shows a message. The loop goes on to the next row,
                        ' and the stock already adjusted for this row is not reversed.
                        If Not adicionado Then
                            Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos adicionar o Produto : " & _ES_PRODUTO.CProd & "-" & _ES_PRODUTO.NProd & vbCrLf & "Em sua relação de produtos da Operação na tabela ES_PRODUTO.", 2, 0)
                            frmModalGlobal.ShowDialog()
                        End If

                        '-----------------------------------------------------------------------------
                        _log = New KeyLog
                        msg = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & FormatDateTime(Now(), DateFormat.ShortDate).ToString.PreparaStringNFe
                        ' A log line is written for every inserted row. At that point i is the
                        ' zero-based row index, so the first row logs 0.
                        Me.msgLog = "Incluiu MOVIMENTAÇÃO de Estoque a : " & i & " produtos, pela Operação Documento : " & Me.txtDoc.Text & "|" & Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                        _log.Log(Me._pathApp & "\LOG\", Me.msgLog, msg)
                        _log = Nothing

                        Me.dtProduto = Nothing
                        GC.Collect()
                        ' Resetting to zero when the bar is full lets PerformStep wrap around
                        ' instead of overrunning Maximum.
                        If pb.Value = pb.Maximum Then
                            pb.Value = 0
                        End If
                        pb.PerformStep()
                    Else
                        ' A code that is not positive ends the loop, matching the early exit
                        ' above.
                        Exit For
                    End If
                    ' Lets the form repaint the progress bar between rows, because the loop runs
                    ' on the UI thread.
                    Application.DoEvents()
                Next
            End With
        Catch ex As Exception
            ' Any other failure aborts the remaining rows and is shown in a dialog. It is not
            ' rethrown, so callers cannot tell that it happened.
            pb.Value = 0
            pb.Visible = False
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

        Finally
            ' Runs on success and on failure, hiding the bar and releasing the shared entity and
            ' BLL instance.
            pb.Value = 0
            pb.Visible = False
            _AdicionarES_PRODUTO = Nothing
            _ES_PRODUTO = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Exclui todos os itens da ES_Produtos baseado no numero do Documento.
    ''' </summary>
    Sub Excluir_EX_PRODUTODoc(Optional LancarES_Produtos As Boolean = False, Optional AjustarEstoque As Boolean = False)

        Dim func As Boolean
        Try
            ' Without a loaded document number the delete would target nothing meaningful. The
            ' custom exception thrown here goes straight to the dialog in the matching catch
            ' below.
            If Me.txtDoc.Text.Trim = "" Then
                Throw New Excluir_EX_PRODUTODocExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            End If
            func = True
            ' Stock is reversed from the rows already loaded in dsDadosDocumento, so that table
            ' must reflect the stored document before this runs.
            If AjustarEstoque Then
                Wait.BLL.Wait.Show("Aguarde... manipulando estoque da operação...")
                If Me.dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                    For Each linha As DataRow In Me.dsDadosDocumento.Tables("ES_PRODUTOS").Rows
                        ' Rows with zero or negative quantity are skipped and do not have their
                        ' stock reversed.
                        If CDbl(linha.Item("Quant").ToString) > 0 Then
                            Dim relacaoPro As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                            dtProduto = relacaoPro.ObterRelacaoProdutos(LinhaConexao, , CInt(linha.Item("CProd").ToString))
                            relacaoPro = Nothing
                            GC.Collect()
                            ' Same NEstoque rule as on insertion, so only products that originally
                            ' moved stock are reversed.
                            If Not CBool(Me.dtProduto.Rows(0).Item("NEstoque")) Then
                                ' The reversal books the opposite direction: an exit operation
                                ' puts the stored VTot back as an entry, and an entry operation
                                ' takes it out as an exit.
                                If Me.dtCOI.Rows(0).Item("Tipo").ToString = "S" Then

                                    'Avaliando se a produção deu entrada no estoque físico ou fiscal. 
                                    If CBool(Me.dtCOI.Rows(0).Item("Fisico")) OrElse (CBool(Me.dtCOI.Rows(0).Item("Fiscal"))) Then
                                        ' The flags come from the current dtCOI. If the operation
                                        ' was changed since the rows were written, the reversal
                                        ' follows the new flags.
                                        AtualizarEstoque(CStr("E"), CBool(Me.dtCOI.Rows(0).Item("Fisico")), (CBool(Me.dtCOI.Rows(0).Item("Fiscal"))), CInt(linha.Item("CProd").ToString), _
                                        CDbl(linha.Item("VTot").ToString.ToString), CStr(linha.Item("NProd").ToString), _
                                        CDbl(Me.dtProduto.Rows(0).Item("Fisico").ToString), CDbl(Me.dtProduto.Rows(0).Item("Fiscal").ToString), Me.dtProduto, 0, 0, "")
                                    End If
                                Else
                                    'Avaliando se a produção deu entrada no estoque físico ou fiscal. 
                                    If CBool(Me.dtCOI.Rows(0).Item("Fisico")) OrElse (CBool(Me.dtCOI.Rows(0).Item("Fiscal"))) Then
                                        AtualizarEstoque(CStr("S"), CBool(Me.dtCOI.Rows(0).Item("Fisico")), CBool(Me.dtCOI.Rows(0).Item("Fiscal")), CInt(linha.Item("CProd").ToString.ToString), _
                                        CDbl(linha.Item("VTot").ToString), CStr(linha.Item("NProd").ToString), _
                                        CDbl(Me.dtProduto.Rows(0).Item("Fisico").ToString), CDbl(Me.dtProduto.Rows(0).Item("Fiscal").ToString), Me.dtProduto, 0, 0, "")
                                    End If

                                End If
                            End If
                        End If
                    Next
                End If

            End If
            ' ----------------------------------------------------------
            Me._Excluir_EX_PRODUTODoc = New Vendas.BLL.Excluir_EX_PRODUTODocBo
            ' Deletes every ES_PRODUTO row whose document matches the trimmed number, whether or
            ' not its stock was reversed above.
            func = _Excluir_EX_PRODUTODoc.ExcluirES_PRODUTo(Me.txtDoc.Text.Trim)
            If func Then

                '------------------------------------
                Me._log = New KeyLog
                Dim msg As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & FormatDateTime(Now(), DateFormat.ShortDate).ToString.PreparaStringNFe
                Me.msgLog = "Excluiu a MOVIMENTAÇÃO de TODOS OS PRODUTOS pela ALTERAÇÃO da Operação Documento : " & Me.txtDoc.Text & "|" & Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
                Me._log.Log(Me._pathApp & "\LOG\", Me.msgLog, msg)
                Me._log = Nothing
                GC.Collect()

            End If
            ' A false result from the BLL is turned into the custom exception so it reaches the
            ' same dialog as the empty-document case.
            If Not func Then
                Throw New Excluir_EX_PRODUTODocExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine & "Excluir movimento da ES_PRODUTO da  : " & Me.txtDoc.Text.Trim)
            End If

        Catch ex As Excluir_EX_PRODUTODocExceptions
            ' Only this exception type is handled here. Any other error runs the Finally block and
            ' then propagates to the caller.
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            ' Closed in every path, including when AjustarEstoque was false and no wait window was
            ' shown.
            Wait.BLL.Wait.Close()
            dtProduto = Nothing
            _Excluir_EX_PRODUTODoc = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Re-saves an edited document: it reverses and removes its stock rows, updates the sale header
    ''' and reinserts the grid rows. It returns the header update result, and on success it logs the
    ''' change and prints the document.
    ''' </summary>
    Public Function IniciaEdicao() As Boolean
        ' retorno is a form field, so a value left over from an earlier call is cleared before any
        ' step runs.
        retorno = False
        Try
            'Retirando os Produtos do Documento da ES_Produtos.
            Excluir_EX_PRODUTODoc(, True)
            ' The delete call just above handles its own Excluir_EX_PRODUTODocExceptions and
            ' returns normally, so this header update runs even when that deletion reports a
            ' failure.
            Try
                ' Exceptions from assembling the sale are wrapped with context and end up in the
                ' outer catch's dialog.
                _VENDA = Me.DetalhesDaVenda
            Catch ex As Exception
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Problemas em formar os Detalhes da Venda para Gravar." & vbNewLine & ex.Message)
            End Try
            _AlterarDetalhesVenda = New AlterarDetalhesVendaBo
            _AlterarDetalhesVenda._Venda = _VENDA
            ' The grid rows are reinserted only after the header update succeeds, so a failed
            ' update leaves the document with no ES_PRODUTO rows.
            retorno = _AlterarDetalhesVenda.AlterarDetalhesVenda()
            If retorno Then
                '-------------------------------------------------------
                Try
                    ' ProdutosDaVenda catches its own errors inside its Try, so a failing row does
                    ' not set retorno to False here.
                    ProdutosDaVenda()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Problemas em formar os Produtos da Venda." & vbNewLine & ex.Message)
                End Try
            End If
            ' Turns a failed header update into an exception, which skips the log and the print.
            If Not retorno Then
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
            End If
            '--------------------------------------------------------------------
            Me._log = New KeyLog
            Dim msg As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & FormatDateTime(Now(), DateFormat.ShortDate).ToString.PreparaStringNFe
            msgLog = "Alterou Documento :  " & Me.txtDoc.Text.Trim & " do Cliente : " & Me.txtCClifor.Text.Trim & " |" & Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)

            Me._log.Log(_pathApp & "\LOG\", msgLog, msg)
            Me._log = Nothing
            GC.Collect()
            ' Printing happens only after a successful update and the log write. An exception from
            ' printing is shown in the dialog, while retorno stays True.
            ImprimirDocumento2()
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

        ' True only if AlterarDetalhesVenda succeeded.
        Return retorno
    End Function

End Class
