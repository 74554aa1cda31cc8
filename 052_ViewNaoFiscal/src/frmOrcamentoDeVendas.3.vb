' Lets the user move the form by dragging its picture box, its label or its menu bar. It opens a
' search dialog to pick a document and converts the checked rows of the conversion grid into a new
' document. ConverteemOA loads each checked document's items and adds them into the form's running
' totals. It then marks those items and the sale as converted, gets a new document number, checks
' restrictions and starts saving. Helper methods register a person quickly, load people into
' dtPessoa, load grouped products into dtProdutoA, and total the checked grid rows.
Imports Key.Entidades
Imports Vendas.BLL
Imports Key.BLL
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports VIew.Cadastros

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    Dim WithEvents SolarLabel4 As Solar.Core.SolarLabel

    Public WithEvents txtObsDiversas_1 As Solar.Core.SolarTextBox_

    ''' <summary>
    ''' Ends the drag started by the matching MouseDown, so later MouseMove events no longer move
    ''' the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    ''' <summary>
    ''' mousex and mousey hold the cursor's offset from the form's corner taken at MouseDown, so the
    ''' form keeps the same point under the cursor: Left 100 and cursor X 150 give offset 50, and
    ''' moving the cursor to X 300 puts Left at 250.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Records the offset that MouseMove subtracts; the drag, mousex and mousey fields are shared
    ''' with the label and menu bar handlers below.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Same drag pattern as the picture box, applied to NsLabel1.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' These handlers are named after SolarPanel1 but handle SolarBarraMenu events, giving the menu
    ''' bar the same drag behaviour.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Opens the search dialog for documents to relate, then passes the chosen code to RelacaoCOI.
    ''' </summary>
    Public Sub ChamaFormPesquisaCOI_CONV()
        Try
            Dim _BoloAbreOS_ORCAMENTO As Boolean
            _BoloAbreOS_ORCAMENTO = True
            ' Filter index 2 searches "PEDIDO" documents; every other index, including -1 with
            ' nothing selected, searches "OS".
            Select Case cboFiltrar.SelectedIndex
                Case 2
                    _BoloAbreOS_ORCAMENTO = False
            End Select
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormCOI = New frmCOnsultaCOI
            oFormCOI.dtConfigGeral = dtConfigGeral
            oFormCOI.usuario = usuario
            If _BoloAbreOS_ORCAMENTO = False Then
                ' The class, type and chosen code are read and written through the frmCOnsultaCOI
                ' name, not through the oFormCOI instance just created.
                frmCOnsultaCOI._ScboClass = "PEDIDO"
            End If
            If _BoloAbreOS_ORCAMENTO = True Then
                frmCOnsultaCOI._ScboClass = "OS"
            End If
            frmCOnsultaCOI._ScboTipo = "SAIDAS"
            oFormCOI.DadosEmpresaLogada = DadosEmpresaLogada
            ' The wait screen is closed before ShowDialog so it does not stay over the modal
            ' dialog; the Finally closes it again if an exception comes first.
            Wait.BLL.Wait.Close()
            oFormCOI.ShowDialog()
            ' A code of 0 or less means nothing was chosen, so RelacaoCOI is skipped.
            If frmCOnsultaCOI._sCCoi > 0 Then
                RelacaoCOI(frmCOnsultaCOI._sCCoi, frmCOnsultaCOI._ScboClass)
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Converts every checked document in dgNFProcessos: it gathers their items, updates them and
    ''' the sale records, then creates and saves the new document.
    ''' </summary>
    Public Sub ConverteemOA()

        Try
            ' Totals are reset because the loop below only adds to them; otherwise a second
            ' conversion would include the first one's values.
            TprodConv = 0
            tServConv = 0
            tBrutoConv = 0
            tSubtotConv = 0
            tAcresc = 0
            tDEsc = 0
            tVDoc = 0

            dst.Dispose()
            dst = New DataSet()
            dtTemp.Clear()
            dtTemp.Dispose()
            dtTemp = New DataTable
            dtMerge.Clear()
            dtMerge.Dispose()
            dtMerge = New DataTable
            lstDocs.Clear()
            lstDocs = New List(Of String)
            listaDocsAjustadosES_PRODUTO.Clear()
            listaDocsAjustadosES_PRODUTO = New List(Of ProdEs)
            btnPesquisar.Tag = "nao"
            'Não permitir conversão de documentos dos operação de transferência
            Dim cont As Integer
            ' The scan stops at the first row whose VDoc1 is empty, so rows after a blank one are
            ' never converted.
            For cont = 0 To Me.dgNFProcessos.RowCount - 1
                If dgNFProcessos.Rows(cont).Cells("VDoc1").Value Is Nothing = True Then
                    Exit For
                End If
                Dim Itemcheck As Boolean = CBool(dgNFProcessos.Rows(cont).Cells("Converti").Value)
                If Itemcheck = True Then
                    Dim doc As String
                    doc = dgNFProcessos.Rows(cont).Cells("Doc1").Value.ToString.Trim
                    ' Each code is stored with a leading comma, which the second loop strips off
                    ' with Replace and trims before comparing.
                    lstDocs.Add("," & doc)
                    _ObterDadosDocumento = New ObterDadosDocumentoBo
                    ' Fetches the document's data for the dtInicio1 to dtFim1 date range, limited
                    ' to released quotes.
                    dst = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, doc, "", "VENDA", "", True, 0, False, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", ObterDadosDocumentoBo.TipoDoc.OrcamentoLiberados, Nothing, "", "", ObterDadosDocumentoBo.TipoVenda.Todas, 0)
                    For Each linha As DataRow In dst.Tables("ES_PRODUTOS").Rows
                        ItemCOnversao = New ProdEs

                        ItemCOnversao.CProd = linha("CProd").ToString()
                        ItemCOnversao.id = linha("ID").ToString()
                        ' Saldo and Retirado both take the full quantity, so every item is
                        ' converted whole.
                        ItemCOnversao.Saldo = linha("Quant").ToString()
                        ItemCOnversao.Retirado = linha("Quant").ToString
                        ItemCOnversao.Doc = linha("Doc").ToString
                        ItemCOnversao.NProd = linha("nprod").ToString
                        ItemCOnversao.Ref = linha("Ref").ToString
                        ItemCOnversao.UN = linha("UN").ToString
                        ItemCOnversao.vunCon = linha("VUn1").ToString
                        ItemCOnversao.CUn = linha("CUn").ToString
                        ItemCOnversao.VTot = linha("VTot").ToString
                        ItemCOnversao.VDesc = linha("ADesc").ToString
                        ItemCOnversao.vOutro = linha("VOutro").ToString

                        ' Products, services, gross and subtotal all add the same unit value times
                        ' quantity; for example VUn1 12.50 with Quant 4 adds 50 to each.
                        TprodConv += ItemCOnversao.vunCon * ItemCOnversao.Retirado
                        tServConv += ItemCOnversao.vunCon * ItemCOnversao.Retirado
                        tBrutoConv += ItemCOnversao.vunCon * ItemCOnversao.Retirado
                        tSubtotConv += ItemCOnversao.vunCon * ItemCOnversao.Retirado
                        tAcresc += ItemCOnversao.vOutro
                        tDEsc += ItemCOnversao.VDesc
                        tVDoc += ItemCOnversao.VTot
                        ItemCOnversao.completo = True
                        listaDocsAjustadosES_PRODUTO.Add(ItemCOnversao)
                    Next
                    dtTemp = dst.Tables("ES_PRODUTOS")
                    ' dtMerge collects the item rows of all checked documents, while dst keeps
                    ' only the last document fetched.
                    dtMerge.Merge(dtTemp)
                End If
            Next
            ' Second pass: for each checked document, write back its items and mark the sale as
            ' converted.
            For Each doc In lstDocs

                _AlterarDetalhesVenda = New AlterarDetalhesVendaBo
                _AlterarItemES_PRODUTO = New AlterarItemES_PRODUTOBo
                _AlterarItemTMP_POS = New AlterarItemTMP_POSBo
                _AltearTMP_DOS = New AltearTMP_DOSBo
                _ES_PRODUTO = New ES_PRODUTO
                _TMP_POS = New TMP_POS
                _TMP_DOS = New TMP_DOS
                Dim _doc As String = RTrim(LTrim(doc.Replace(",", "")))


                ' Only items whose Doc matches the current code are written; each update clears
                ' Espe, chkEdit and Desab.
                For Each ITes In listaDocsAjustadosES_PRODUTO
                    If ITes.Doc = RTrim(LTrim(_doc.Replace(",", ""))) Then
                        _ES_PRODUTO.ID = ITes.id
                        _ES_PRODUTO.Saldo = ITes.Saldo
                        _ES_PRODUTO.Retirado = ITes.Retirado
                        _ES_PRODUTO.CProd = ITes.CProd
                        _ES_PRODUTO.Doc = RTrim(LTrim(_doc.Replace(",", "")))
                        _ES_PRODUTO.Espe = 0
                        _ES_PRODUTO.chkEdit = False
                        _ES_PRODUTO.Desab = False
                        _AlterarItemES_PRODUTO._ES_PRODUTO = _ES_PRODUTO
                        retorno = _AlterarItemES_PRODUTO.AlterarItemES_PRODUTO(_ES_PRODUTO.ID)
                        If retorno = False Then
                            ' A failed item update throws, which skips the remaining documents and
                            ' goes straight to the error message.
                            Throw New Exception("Não conseguimos atualizar as quantidades Convertidas do produto : " & _ES_PRODUTO.CProd)
                        End If

                    End If
                Next


                _VENDA = New VENDA
                _VENDA.Doc = RTrim(LTrim(_doc.Replace(",", "")))
                _VENDA.DConv = FormatDateTime(Date.Now, DateFormat.ShortDate)
                ' The sale gets today's date as its conversion date and "R" in Conv.
                _VENDA.Conv = "R"
                _AlterarDetalhesVenda._Venda = _VENDA
                retorno = _AlterarDetalhesVenda.AlterarDetalhesVenda
                If retorno = False Then
                    Throw New Exception("Não conseguimos atualizar o status da Conversão do Documento : " & RTrim(LTrim(_doc.Replace(",", ""))))
                End If
            Next
            ' retorno holds the result of the last update in the loop above.
            If retorno = True Then
                NovoCodigoDoc(True)
                If dtPessoa.Rows.Count = 0 Then
                    ' When no person is loaded, the client is taken from the Detalhes table of
                    ' dst, which belongs to the last document fetched; the text code is converted
                    ' to the Integer parameter.
                    DadosPessoaRapido(dst.Tables("Detalhes").Rows(0)("CClifor").ToString())
                End If
                ' Without a free document number, the user is warned and the method returns before
                ' anything is saved.
                If oNumeroUltimoDocVr.Trim = "" Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Aguarde....", "O Sistema está procurando ainda por um número de Documento Disponível em sua base de dados. !!!", 6, 0)
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End If
                ' Saving starts only after the conversion restrictions pass.
                retorno = VerificaRestricoes_1_Conversao()
                If retorno = True Then
                    IniciaGravacaoOSConv()

                End If
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterDadosDocumento = Nothing
            GC.Collect()
        End Try


    End Sub
    ''' <summary>
    ''' Registers a new client from just a name, filling the other required fields with fixed
    ''' values.
    ''' </summary>
    Public Sub CadastrarPessoa(nomepessoa As String)
        Try
            _Pessoa = New Pessoa
            _Fornecedor = New Fornecedor
            _Cliente = New Cliente
            Dim _AdicionarFornecedorBo As AdicionarFornecedorBo
            _AdicionarFornecedorBo = New AdicionarFornecedorBo
            _Pessoa.Pessoa = "F"
            _Pessoa.Tipo = "CLI"
            ' The name is trimmed and upper-cased and used for both the legal name and the trade
            ' name.
            _Pessoa.NCliFor = nomepessoa.ToString.Trim.ToUpper
            _Pessoa.Fant = nomepessoa.ToString.Trim.ToUpper
            _Fornecedor.DCad = FormatDateTime(Date.Now, DateFormat.ShortDate)
            _Pessoa.CPais = "1058" 'BRASIL
            _Pessoa.NPais = "BRASIL" 'BRASIL
            _Fornecedor.tTributo = 9 'PADRÃO ALIQUOTA NORMAL
            _AdicionarFornecedorBo._Pessoa = _Pessoa
            _AdicionarFornecedorBo._Fornecedor = _Fornecedor
            _AdicionarFornecedorBo._Cliente = _Cliente
            retornoC = _AdicionarFornecedorBo.AdicionarFornecedor
            _AdicionarFornecedorBo = Nothing
            GC.Collect()
            ' A failed insert throws; the Catch below shows the message and no log line is
            ' written.
            If retornoC = False Then : Throw New AdicionarClienteExceptions("Não conseguimos INCLUIR O NOVO CADASTRO DE PESSOA !!!.") : End If
            _log = New Key.LOG.KeyLog
            ' The log file name is built from the user's code and name and today's date, passed
            ' through PreparaStringNFe.
            Dim LogNewFile As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
            ' Log entry fields are separated by "|": the new name, the user, the Windows account
            ' and the date and time.
            msgLog = "Incluiu nova pessoa " & _Pessoa.NCliFor & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, LogNewFile)
            _log = Nothing
            GC.Collect()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            _Cliente = Nothing
            _Fornecedor = Nothing
            _Pessoa = Nothing


            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up people and stores the result in dtPessoa; each argument adds a filter only when
    ''' given, a code above 0 or a non-blank name.
    ''' </summary>
    Public Sub DadosPessoaRapido(Optional CClifor As Integer = 0, Optional NPessoa As String = "", Optional nFant As String = "")
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            If CClifor > 0 Then
                _Pessoa.IdClifor = CClifor
            End If
            If NPessoa.Trim <> "" Then
                _Pessoa.NCliFor = NPessoa
            End If
            If nFant.Trim <> "" Then
                _Pessoa.Fant = nFant
            End If

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Loads grouped product rows, with the product's FISICO and NPROD from a left join, into
    ''' dtProdutoA; it is set to Nothing first, so it stays Nothing if the query fails.
    ''' </summary>
    Public Sub RelacaoViewProdutosAgrupadosSemCamadas(Cprod As Integer)
        dtProdutoA = Nothing

        Try

            Dim Cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            Using Conn As New OleDb.OleDbConnection(LinhaConexao)
                With Cmd
                    ' Each matrix row holds a condition and its placeholder, and only rows with a
                    ' placeholder join the WHERE; row 1 is never filled, so it adds nothing.
                    Dim matrix(,) As Object = New Object(1, 1) {}
                    Dim int As Integer = 0
                    Dim Linha As Object = ""
                    Dim textoSql As Object
                    .Parameters.Clear()
                    matrix(0, 0) = "CAgru="
                    If Cprod > 0 Then
                        matrix(0, 1) = "?"
                        ' OleDb binds "?" placeholders by position, so parameters must be added in
                        ' the same order as the conditions.
                        .Parameters.Add("@CAgru", OleDb.OleDbType.Integer).Value = Cprod
                    Else
                        matrix(0, 1) = ""
                    End If


                    For I As Integer = 0 To 1
                        If matrix(I, 1) <> "" Then
                            int = int + 1
                            Linha = Linha & matrix(I, 0) & matrix(I, 1) & " AND "
                        End If
                    Next
                    If Linha.ToString <> "" Then
                        ' Removes the trailing " AND ": Cprod 7 gives "CAgru=? AND ", which
                        ' becomes "WHERE CAgru=?". With Cprod 0 there is no WHERE, and every group
                        ' is returned.
                        Linha = "WHERE " & Strings.Left(Linha, Len(Linha) - 5)
                    End If
                    textoSql = ("Select ProdAgru.*,PRODUTO.FISICO,PRODUTO.NPROD From ProdAgru LEFT JOIN PRODUTO ON PRODUTO.CPROD = ProdAgru.CPROD  " & Linha) & " order By ProdAgru.ID"
                    Conn.Open()
                    .Connection = Conn
                    .CommandType = CommandType.Text
                    .CommandText = textoSql
                    da = New OleDb.OleDbDataAdapter(Cmd)
                    dtProdutoA = New DataTable

                    da.Fill(dtProdutoA)
                    Cmd = Nothing
                    da = Nothing
                    Conn.Close()
                End With
            End Using
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & Cprod & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0)
            frmModalGlobal.ShowDialog()
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Shows the "no products" label only while the second product grid has no rows.
    ''' </summary>
    Private Sub VerificaDadosDataGridProdutosVenda2()
        If dgvProdutos2.RowCount = 0 Then
            lblMensagemProdutos2.Visible = True
        Else
            lblMensagemProdutos2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Adds up VDoc1 of the checked rows in txtTotalConverter, using the same stop-at-blank-row
    ''' rule as ConverteemOA.
    ''' </summary>
    Private Sub VerificaDadosDataGridConversao()
        Dim TotalRobs As Double = 0

        Try
            Dim cont As Integer
            For cont = 0 To Me.dgNFProcessos.RowCount - 1
                If dgNFProcessos.Rows(cont).Cells("VDoc1").Value Is Nothing = True Then
                    Exit For
                End If
                Dim Itemcheck As Boolean = CBool(dgNFProcessos.Rows(cont).Cells("Converti").Value)
                If Itemcheck = True Then
                    TotalRobs = TotalRobs + CDbl(dgNFProcessos.Rows(cont).Cells("VDoc1").Value.ToString)
                End If
            Next
        Catch ex As Exception

        Finally
            ' The Finally writes the total even when a row fails to convert, showing the sum of
            ' the rows before it, with two decimals.
            txtTotalConverter.Text = FormatNumber(TotalRobs, 2)
        End Try
    End Sub

End Class
