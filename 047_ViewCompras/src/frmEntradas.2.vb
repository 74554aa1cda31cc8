' Supports the purchase entry form: it deletes the current entry document, builds a short stock
' summary for one product, and loads a selected product grid row into the form's edit fields.
' Deletion calls a business object, then removes the document's product lines, then writes a log
' entry. Every handler here writes the error text, user and machine user to the LOG folder under
' _pathApp and shows a MetroMessageBox. Row loading may call ObterIDparaLinha, which refills the
' shared produtoIDEs table that the caller reads right after the call. Business objects are held
' in form fields, set to Nothing in Finally blocks and followed by GC.Collect.
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.LOG
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports Solar.Core

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the document identified by txtDoc, txtSerie, the supplier in txtCClifor and the
    ''' operation in cboCOi, then its product lines, then logs the deletion.
    ''' </summary>
    Public Sub ExcluirRegistro(Optional ByVal ProcessarCancelamento As Boolean = True)
        ' Disabled before any work so the button cannot start a second run while this one is in
        ' progress; nothing in this method turns it back on.
        Me.btnExcluir.Enabled = False
        Dim msgDetalheNota As String = ""
        Try
            retorno = False
            _ExcluirDocumento = New ExcluirDocumentoBo
            Dim mContasPagar As Boolean = False
            ' Compares only the date parts of the movement date and today, so the time of day is
            ' ignored. Payables are removed along with the document only when the entry was moved
            ' today.
            If DateValue(FormatDateTime(Me.dtMov.Value, DateFormat.ShortDate)) = DateValue(FormatDateTime(Date.Now, DateFormat.ShortDate)) Then
                mContasPagar = True
            Else
                ' For an entry from an earlier day the user is only warned. Deletion still goes
                ' ahead below with mContasPagar False, so paid or received accounts and cash
                ' movements are kept.
                Me.frmModalGlobal = New MetroMessageBox("Ops.", "Você está tentando excluir um documento que pode ter movimentado : " & vbCrLf &
                                                        "Contas Pagas ou Contas Recebidas" & vbCrLf & " e Movimento de Caixa, Bancos, Cofre, Cheques, Cartão... etc..." & vbCrLf &
                                                        "Enfim, o problema é que, o dia de HOJE não é o mesmo da Emissão do Documento que está tentando excluir." & vbCrLf &
                                                        "Logo, caso tenha um controle de Caixa e ter sido o caso de ter movimentado ele nesta Data, presume-se que não deva modificar alguns fatos do passado, pois incorreria em efeitos negativos para as datas posteriores à este evento." & vbCrLf &
                                                        "Neste caso, não iremos excluir nem : " & vbCrLf & "Contas Pagas, Recebidas e Movimento de Caixa." & vbCrLf &
                                                        "Faça lançamentos de ajustando os saldos caso necessário.", 6, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
            End If

            ' Supplier and operation codes come from the first five characters of their text. For
            ' example, "00123 - ACME" gives Val("00123") = 123. A non-numeric series makes CInt
            ' throw, which ends in the generic handler.
            retorno = _ExcluirDocumento.ExcluirDocumento(Me.txtDoc.Text.Trim, mContasPagar, True, "", "", True, origemEntrada, Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Me.txtCClifor.Text.Trim, 5)), Val((Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Me.cboCOi.Text.Trim, 5))), CInt(Me.txtSerie.Text.Trim), False, "")
            ' A False result jumps to the NFe handler, so the product lines are not removed and no
            ' deletion log is written for a document that was not deleted.
            If retorno = False Then Throw New ExcluirDocumentoNFeExceptions()

            ' Runs only after the document deletion succeeded, so product lines are never removed
            ' for a document that still exists.
            Me.Excluir_EX_PRODUTODoc(False, True)

            _log = New KeyLog()
            ' Titles the log entry with user code, name and today's date as prepared by
            ' PreparaStringNFe.
            Dim usuariosistema As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            Me.msgLog = "Excluiu Nota Fiscal :  " & Me.txtDoc.Text.Trim & " de ENTRADA DO FORNECEDOR : " & Me.txtCClifor.Text.Trim & ", do movimento do dia : " & Me.dtEmis.WaterMarkText.Trim & " e mov,:" & Me.dtMov.WaterMarkText.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(Me._pathApp & "\LOG\", Me.msgLog, usuariosistema)
            _log = Nothing
            GC.Collect()
        Catch NFeExceptions As ExcluirDocumentoNFeExceptions
            _log = New KeyLog()
            Dim TituloErro As String = "Erros View.Compras"
            Me.msgLog = "Erro Origem ExcluirRegistro" & vbCrLf & NFeExceptions.Message & vbCrLf & NFeExceptions.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(Me._pathApp & "\LOG\", Me.msgLog, TituloErro)
            _log = Nothing
            GC.Collect()
            Me.frmModalGlobal = New MetroMessageBox("Encontramos problemas na Tentativa de Excluir seu Documento.", NFeExceptions.Message & vbCrLf & msgDetalheNota, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Catch ex As Exception
            _log = New KeyLog()
            Dim TituloErro As String = "Erros View.Compras"
            Me.msgLog = "Erro Origem ExcluirRegistro" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(Me._pathApp & "\LOG\", Me.msgLog, TituloErro)
            _log = Nothing
            GC.Collect()
            Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and on both failure paths, so the business object never outlives
            ' this call.
            _ExcluirDocumento = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' Retorna os itens principais largura e estoques disponíveis por produto cadastrado.
    ''' </summary>
    ''' <param name="CProd">Codigo do produto para relação das informações.</param>
    ''' <returns></returns>
    Public Function RelacionaProdutosDisponibilidade(ByVal CProd As Integer) As List(Of String)
        ' Returned as is on every path, so callers get an empty list when the product is missing
        ' and a possibly partial list after an error.
        Dim retorno As New List(Of String)
        Dim produtos As New ObterRelacaoProdutos_2Bo
        Try
            ' Only the connection, the product code and fixed defaults are passed, so the first
            ' row is taken as the product's data.
            Dim dtProdutos = produtos.ObterRelacaoProdutos(Me.LinhaConexao, "", CProd, "", "", "", "", "", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            produtos = Nothing
            GC.Collect()
            'obtemos os dados do produto cadastrado para comparar com os dados do produto do XML
            If dtProdutos.Rows.Count > 0 Then
            Else
                ' No match: the user is told the product will not be handled, and the empty list
                ' returns at once.
                Me.frmModalGlobal = New MetroMessageBox("Verifique !!!", "Verifique com o departamento de compras porque o produto" & vbCrLf & CProd &
                                                        vbCrLf & "Não foi localizado em sua base de dados." & vbCrLf & "Este produto não será Tratado.", 6, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
                Return retorno
            End If

            If dtProdutos Is Nothing Then
                Throw New ObterRelacaoProdutosExceptions()
            Else
                ' Header text followed by a dash line of the same length. For CProd 42 and NProd
                ' "PARAFUSO" the header is "Disponibilidade de Estoque para o Produto42-PARAFUSO",
                ' which has 52 characters, so the next line has 52 dashes.
                Dim dados_produto = "Disponibilidade de Estoque para o Produto" & CProd & "-" & dtProdutos.Rows(0).Item("NProd").ToString()
                Dim tamanho = dados_produto.Trim().Length
                retorno.Add(dados_produto)
                retorno.Add("-".ToString().PadRight(tamanho, "-"c))
                ' Physical and fiscal stock are shown with four decimals, such as 12.5 becoming
                ' 12.5000 under the current culture.
                retorno.Add("Estoque Físico Disponível : " & FormatNumber(CDbl(dtProdutos.Rows(0).Item("Fisico").ToString), 4))
                retorno.Add("Estoque Fiscal Disponível : " & FormatNumber(CDbl(dtProdutos.Rows(0).Item("Fiscal").ToString), 4))
            End If
        Catch clientesException As ObterRelacaoProdutosExceptions
            ' The lookup failure also hides the picInfoCoi indicator.
            Me.frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações do Produto.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
            Me.picInfoCoi.Visible = False
        Catch ex As Exception
            _log = New KeyLog()
            Dim TituloErro As String = "Erros View.Fiscal_Fatura"
            Me.msgLog = "Erro Origem RelacionaProdutosDisponibilidade" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(Me._pathApp & "\LOG\", Me.msgLog, TituloErro)
            _log = Nothing
            GC.Collect()
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            produtos = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Fills produtoIDEs with the ID rows matching the product, the document in txtDoc and the
    ''' emission date. That date is used both as start and end, so the search covers that single
    ''' day. sID defaults to 0.
    ''' </summary>
    Public Sub ObterIDparaLinha(ByVal CProd As Integer, ByVal DEmis As String, Optional ByVal sID As Integer = 0)
        produtoIDEs = Nothing
        Try
            ' A fresh empty table is set before anything that can fail, so after an error callers
            ' reading Rows.Count see zero rows, not Nothing.
            produtoIDEs = New DataTable
            _ObterIDES_ProdutoItemSelecionado = New ObterIDES_ProdutoItemSelecionadoBo
            produtoIDEs = _ObterIDES_ProdutoItemSelecionado.ObterIDES_ProdutoItemSelecionado(CDate(DEmis), CDate(DEmis), Me.txtDoc.Text.Trim, CProd, sID)
        Catch ex As Exception
            _log = New KeyLog()
            Dim TituloErro As String = "Erros View.Compras"
            Me.msgLog = "Erro Origem ObterIdParaLinha" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(Me._pathApp & "\LOG\", Me.msgLog, TituloErro)
            _log = Nothing
            GC.Collect()
            Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            _ObterIDES_ProdutoItemSelecionado = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' Copies the product row at index linha into the edit fields and ensures its IDE cell holds an
    ''' ID, looking one up when needed. Nothing happens on an empty grid or a negative index.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionadaProdutos(ByVal linha As Integer)
        If Me.dgvProdutos.RowCount > 0 Then
            If Val(linha) < 0 Then Exit Sub
            Dim Codigo As String = Me.dgvProdutos.Rows(linha).Cells(1).Value.ToString()
            ' Cell 1 serves as the code test; a blank code means no real row is selected, which
            ' leads to the message at the end.
            If Codigo.Trim <> "" Then
                With Me.dgvProdutos
                    Me.txtCProd.Text = ZeroFill(.Rows(linha).Cells("CProd").Value.ToString().Trim, 5)
                    Me.txtRef.Text = .Rows(linha).Cells("Ref").Value.ToString().Trim
                    Me.txtNProd.Text = .Rows(linha).Cells("NProd").Value.ToString().Trim
                    Me.txtUN2.Text = .Rows(linha).Cells("UN").Value.ToString().Trim
                    ' Quantity is shown with four decimals and the unit and total values with ten.
                    ' The tax, freight, discount and packaging fields use two. Product code and
                    ' CST are zero-padded to 5 and 3 digits.
                    Me.txtQuant.Text = FormatNumber(CDbl(.Rows(linha).Cells("qCOM").Value.ToString().Trim), 4)
                    Me.txtvUnCOM.Text = FormatNumber(CDbl(.Rows(linha).Cells("vUnCom").Value.ToString().Trim), 10)
                    Me.txtVTotProd.Text = FormatNumber(CDbl(.Rows(linha).Cells("vProd").Value.ToString().Trim), 10)
                    Me.txtCST.Text = ZeroFill(.Rows(linha).Cells("CST").Value.ToString().Trim, 3)
                    Me.txtCFOP.Text = .Rows(linha).Cells("CFOP").Value.ToString().Trim
                    Me.txtCest.Text = .Rows(linha).Cells("CEST").Value.ToString().Trim
                    Me.txtvFrete.Text = FormatNumber(CDbl(.Rows(linha).Cells("vFrete").Value.ToString().Trim), 2)
                    Me.txtvOutro.Text = FormatNumber(CDbl(.Rows(linha).Cells("vOutro").Value.ToString().Trim), 2)
                    Me.txtvBC.Text = FormatNumber(.Rows(linha).Cells("vBC").Value.ToString().Trim, 2)
                    Me.txtvDesc.Text = FormatNumber(.Rows(linha).Cells("vDesc").Value.ToString().Trim, 2)
                    Me.txtpICMS.Text = FormatNumber(.Rows(linha).Cells("pICMS").Value.ToString().Trim, 2)
                    Me.txtvBCST.Text = FormatNumber(.Rows(linha).Cells("vBCST").Value.ToString().Trim, 2)
                    Me.txtvICMS.Text = FormatNumber(.Rows(linha).Cells("vICMS").Value.ToString().Trim, 2)
                    Me.txtpICMSST.Text = FormatNumber(.Rows(linha).Cells("pICMSST").Value.ToString().Trim, 2)
                    Me.txtvICMSST.Text = FormatNumber(.Rows(linha).Cells("vICMSST").Value.ToString().Trim, 2)
                    Me.txtPBCICms.Text = FormatNumber(.Rows(linha).Cells("pRedBC").Value.ToString().Trim, 2)
                    Me.txtvBC_IPI.Text = FormatNumber(.Rows(linha).Cells("vBCIPI").Value.ToString().Trim, 2)
                    Me.txtpIPI.Text = FormatNumber(.Rows(linha).Cells("pIPI").Value.ToString().Trim, 2)
                    Me.txtvIPI.Text = FormatNumber(.Rows(linha).Cells("vIPI").Value.ToString().Trim, 2)
                    Me.txtvFrete2.Text = .Rows(linha).Cells("CUSTO").Value.ToString().Trim
                    Me.txtvICMSST2.Text = .Rows(linha).Cells("LUCRO").Value.ToString().Trim
                    Me.txtNCM.Text = .Rows(linha).Cells("NCM").Value.ToString().Trim
                    Me.txtQEmb.Text = FormatNumber(.Rows(linha).Cells("QEmb").Value.ToString().Trim, 2)
                    Dim IND As Integer = Me.cboPIS.FindString(.Rows(linha).Cells("UN").Value.ToString().Trim)
                    Me.txtUN2.SelectedIndex = IND
                    Dim cstPIS As String = .Rows(linha).Cells("CSTPIS").Value.ToString().Trim
                    ' A blank or zero PIS CST selects index 1. Otherwise the first item whose text
                    ' starts with the CST is chosen; if none matches, FindString returns -1 and
                    ' the combo shows no selection.
                    If cstPIS.Trim <> "" AndAlso Val(cstPIS) > 0 Then
                        IND = Me.cboPIS.FindString(cstPIS)
                    Else
                        IND = 1
                    End If
                    Me.cboPIS.SelectedIndex = IND

                    Me.txtUN2.SelectedIndex = 0
                    ' An empty IDE cell, or one holding blank text or a value of zero or less,
                    ' triggers a lookup by product and emission date. The cell gets the first
                    ' returned ID or 0, and a 0 is looked up again on the next selection.
                    If Me.dgvProdutos.Rows(linha).Cells("IDE").Value Is Nothing Then
                        ObterIDparaLinha(Val(Me.txtCProd.Text.Trim), Me.dtEmis.Text.Trim)
                        If produtoIDEs.Rows.Count > 0 Then
                            .Rows(linha).Cells("IDE").Value = produtoIDEs.Rows(0).Item("ID")
                        Else
                            .Rows(linha).Cells("IDE").Value = 0
                        End If
                    Else
                        ' OrElse keeps CInt from running on blank text, which would throw.
                        If .Rows(linha).Cells("IDE").Value.ToString().Trim = "" OrElse CInt(.Rows(linha).Cells("IDE").Value.ToString().Trim) <= 0 Then
                            ObterIDparaLinha(Val(Me.txtCProd.Text.Trim), Me.dtEmis.Text.Trim)
                            If produtoIDEs.Rows.Count > 0 Then
                                .Rows(linha).Cells("IDE").Value = produtoIDEs.Rows(0).Item("ID")
                            Else
                                .Rows(linha).Cells("IDE").Value = 0
                            End If
                        End If
                    End If

                    ' tm2 is started only after a row has been fully loaded.
                    Me.tm2.Enabled = True
                End With
            Else
                ' Reached when the row's code cell is blank.
                Me.frmModalGlobal = New MetroMessageBox("Pelo menos um registro deve ser selecionado.", "Não existem registros selecionado para sua busca.", 6, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
            End If
        End If
    End Sub

End Class
