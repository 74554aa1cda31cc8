' Registers a new person quickly, looks people up, reads product groupings, clears an unfinished
' conversion selection and returns the products of an open service order to stock. The methods
' pass data through shared form fields (_Pessoa, _Cliente, _Fornecedor, dtPessoa, dtProdutoA,
' dtProduto) rather than return values, so callers read results from those fields after the call.
' Errors are shown in a MetroMessageBox dialog or, in LimpaConversao, silently dropped; none reach
' the caller. Both stock-return methods exit at once when bytEstoq_OSA is 0, need txtDoc to hold a
' loaded document, and send each product through AtualizarEstoque with operation "E".
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

#Region "Variaveis Globais"

#End Region

    ''' <summary>
    ''' Saves a new person record built only from a name, through AdicionarFornecedorBo, and writes
    ''' an audit log line on success; the shared entity fields are rebuilt here and cleared again in
    ''' Finally, so no later code sees this call's values.
    ''' </summary>
    Public Sub CadastrarPessoa(ByVal nomepessoa As String)
        Try
            ' Fresh instances are needed because Finally sets these shared fields to Nothing after
            ' every call.
            _Pessoa = New Pessoa
            _Fornecedor = New Fornecedor
            _Cliente = New Cliente
            Dim _AdicionarFornecedorBo As New Cadastro.BLL.AdicionarFornecedorBo

            ' Fixed type codes; the name is the only input the caller supplies.
            _Pessoa.Pessoa = "F"
            _Pessoa.Tipo = "CLI"
            ' Name and fantasy name get the same trimmed, upper-cased text, so " joão " is stored
            ' as "JOÃO" in both; a Nothing name throws here and ends in the error dialog below.
            _Pessoa.NCliFor = nomepessoa.ToString.Trim.ToUpper
            _Pessoa.Fant = nomepessoa.ToString.Trim.ToUpper
            ' The registration date is stored as a short-date string in the current culture's
            ' format.
            _Fornecedor.DCad = FormatDateTime(Date.Now, DateFormat.ShortDate) 'Atualiza a Data do Cadastro
            _Pessoa.CPais = "1058"
            _Pessoa.NPais = "BRASIL"
            ' 9 is the fixed tax treatment for all records created by this method.
            _Fornecedor.tTributo = 9 'Este Tratamento é específico para Fornecedores/Clientes.(9-nenhum)

            _AdicionarFornecedorBo._Pessoa = _Pessoa
            _AdicionarFornecedorBo._Fornecedor = _Fornecedor
            _AdicionarFornecedorBo._Cliente = _Cliente

            ' retornoC is a shared form field; it keeps this result after the method returns.
            retornoC = _AdicionarFornecedorBo.AdicionarFornecedor

            _AdicionarFornecedorBo = Nothing
            GC.Collect()
            ' Throwing here jumps to the Catch below, so a failed insert shows the message in a
            ' dialog and skips the audit log.
            If retornoC = False Then Throw New Cadastro.BLL.AdicionarClienteExceptions("Não conseguimos INCLUIR O NOVO CADASTRO DE PESSOA !!!.")
            _log = New Key.LOG.KeyLog
            ' Strlog goes to KeyLog.Log as its third argument; it combines user code, user name
            ' and the date run through PreparaStringNFe.
            Dim Strlog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Incluiu nova pessoa " & _Pessoa.NCliFor & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            ' Logs are written under the LOG folder of _pathApp.
            _log.Log(_pathApp & "\LOG\", msgLog, Strlog)
            _log = Nothing
            GC.Collect()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.eTipo.ERRO, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _Cliente = Nothing
            _Fornecedor = Nothing
            _Pessoa = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Fills dtPessoa with people matching the filters; only a positive code and non-blank names
    ''' are copied into the filter entity, so calling with no arguments sends an empty filter.
    ''' </summary>
    Public Sub DadosPessoaRapido(Optional ByVal CClifor As Integer = 0, Optional ByVal NPessoa As String = "", Optional ByVal nFant As String = "")
        Try
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo

            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            ' A zero or negative code leaves IdClifor unset and does not filter by code.
            If CClifor > 0 Then _Pessoa.IdClifor = CClifor
            If NPessoa.Trim <> "" Then _Pessoa.NCliFor = NPessoa
            If nFant.Trim <> "" Then _Pessoa.Fant = nFant

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            ' If this call throws, dtPessoa keeps whatever it held before, so callers cannot
            ' assume it was refreshed.
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.eTipo.ERRO, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", Solar.Core.MetroMessageBox.eTipo.ERRO, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.eTipo.ERRO, 0, "", "", False, False, "")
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
    ''' Loads product-group rows for group Cprod straight through OleDb into dtProdutoA, with each
    ''' row's product name and physical stock from a LEFT JOIN; group rows with no matching PRODUTO
    ''' still appear, with those two columns empty.
    ''' </summary>
    Public Sub RelacaoViewProdutosAgrupadosSemCamadas(ByVal Cprod As Integer)
        ' Cleared first so that after a failure dtProdutoA is Nothing, not stale data.
        dtProdutoA = Nothing
        Try

            Dim cmd As New OleDb.OleDbCommand
            Dim adpt As New OleDb.OleDbDataAdapter

            Using conn As New OleDb.OleDbConnection(LinhaConexao)
                With cmd
                    Dim cont As Integer = 0
                    Dim where_dinamico As Object = ""
                    ' Each row holds a column prefix and its placeholder; only row 0 is filled,
                    ' and row 1 is left as Nothing, which VB treats as equal to "" and so skips.
                    Dim ado_Where_NCKPD(1, 1)

                    .Parameters.Clear()

                    ado_Where_NCKPD(0, 0) = "CAgru="

                    If Cprod > 0 Then
                        ado_Where_NCKPD(0, 1) = "?"
                        ' OleDb binds parameters by position, so this parameter must stay in step
                        ' with the single "?" placed in the filter.
                        .Parameters.Add("@CAgru", OleDb.OleDbType.Integer).Value = Cprod
                    Else
                        ado_Where_NCKPD(0, 1) = ""
                    End If


                    ' Builds the filter text: with Cprod = 5, where_dinamico becomes "CAgru=? AND
                    ' ".
                    For i = 0 To 1
                        If ado_Where_NCKPD(i, 1) <> "" Then
                            cont += 1
                            where_dinamico &= ado_Where_NCKPD(i, 0) & ado_Where_NCKPD(i, 1) & " AND "
                        End If
                    Next

                    If where_dinamico.ToString <> "" Then
                        ' Cuts off the trailing " AND " (5 characters), giving "WHERE CAgru=?";
                        ' when Cprod is 0 or less nothing is added and every group row is
                        ' returned.
                        where_dinamico = "WHERE " & Strings.Left(where_dinamico, Len(where_dinamico) - 5)
                    End If

                    Dim consult = "Select ProdAgru.*,PRODUTO.FISICO,PRODUTO.NPROD From ProdAgru LEFT JOIN PRODUTO ON PRODUTO.CPROD = ProdAgru.CPROD  " & where_dinamico & " order By ProdAgru.ID"

                    conn.Open()
                    .Connection = conn
                    .CommandType = CommandType.Text
                    .CommandText = consult
                    adpt = New OleDb.OleDbDataAdapter(cmd)
                    dtProdutoA = New DataTable
                    adpt.Fill(dtProdutoA)

                    cmd = Nothing
                    adpt = Nothing
                    conn.Close()
                End With
            End Using
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & Cprod & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", Solar.Core.MetroMessageBox.eTipo.ATENCAO, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Acts only while a conversion is in progress: it optionally warns the user, unticks the close
    ''' checkboxes in both grids, unbinds the products grid and then refreshes both grids through
    ''' the VerificaGrid methods.
    ''' </summary>
    Public Sub LimpaConversao(Optional mensagem As Boolean = False)
        'Limpando seleções
        Try

            If processoConversaoIniciado = True Then


                If mensagem = True Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Temos que Limpar.", "Você pode ter iniciado um processo de conversão mais não terminou." & vbCrLf & "Vamos Limpar as seleções para que faça novamente conforme sua necessidade e assim prosseguir com o que deseja.", Solar.Core.MetroMessageBox.eTipo.ATENCAO, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

                For i As Integer = 0 To gridOSa.RowCount - 1
                    ' A cell whose Value is Nothing throws on ToString; the empty outer Catch then
                    ' ends the method, so the remaining steps do not run.
                    If gridOSa.Rows(i).Cells("DocOSA").Value.ToString.Trim <> "" Then
                        Try
                            Dim _Sim As Boolean = gridOSa.Rows(i).Cells("fechar").Value
                            If _Sim Then
                                gridOSa.Rows(i).Cells("fechar").Value = False
                            End If
                        Catch ex As Exception
                            Throw New Exception(ex.Message)
                        End Try

                    End If
                Next

                For i As Integer = 0 To dgProdutosOSa.RowCount - 1
                    ' CInt throws on a blank or non-numeric product code, which also ends the
                    ' method silently through the outer Catch.
                    If CInt(dgProdutosOSa.Rows(i).Cells("CProdOSA").Value.ToString) > 0 Then
                        Try
                            Dim _Sim As Boolean = dgProdutosOSa.Rows(i).Cells("FecharPOSA").Value
                            If _Sim Then
                                dgProdutosOSa.Rows(i).Cells("FecharPOSA").Value = False
                            End If
                        Catch ex As Exception
                            Throw New Exception(ex.Message)
                        End Try

                    End If
                Next

                ' The products grid is unbound after its checkboxes are cleared and before the two
                ' grid checks run.
                dgProdutosOSa.DataSource = Nothing
                VerificaGridgridOSa()
                VerificaGridgridProdutosOSa()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns to stock every product listed in document _odoc; tacalepau decides whether the
    ''' document's temporary product rows are deleted first.
    ''' </summary>
    Public Sub DevolverProduto_OSABERTA_EDICAO(Optional _odoc As String = "", Optional ByVal tacalepau As Boolean = True)
        If bytEstoq_OSA = 0 Then Exit Sub
        Dim dt As DataTable

        Try
            If txtDoc.Text.Trim = "" Then Throw New Vendas.BLL.Excluir_EX_PRODUTODocExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            ' Starts as an empty table so that, if the lookup below fails, the loop simply does
            ' nothing.
            dt = New DataTable
            _ObterRelacaoProdutosDocumentoOSABo = New Vendas.BLL.ObterRelacaoProdutosDocumentoOSABo

            Try
                ' A failure here is shown but not rethrown; dt then has no rows, so the
                ' temporary-table deletion and the stock loop are both skipped.
                dt = _ObterRelacaoProdutosDocumentoOSABo.ObterRelacaoProdutosDocumentos(_odoc, Nothing, Nothing, 0, 0, 0, 0, 0, "", "", False)
            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.eTipo.ERRO, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

            _ObterRelacaoProdutosDocumentoOSABo = Nothing

            If tacalepau = True Then
                If dt.Rows.Count > 0 Then
                    Try
                        _Excluir_TMP_POS_Bo = New Vendas.BLL.Excluir_TMP_POS_Bo
                        ' The temporary rows are deleted only when the document actually has
                        ' products.
                        retorno = _Excluir_TMP_POS_Bo.Excluir_TMP_POS(_odoc)
                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos excluir os Produtos da Tabela Temporária.", Solar.Core.MetroMessageBox.eTipo.ERRO, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    Finally
                        _Excluir_TMP_POS_Bo = Nothing
                    End Try
                End If
            End If

            ' Resets the shared flag after the deletion result was stored in it.
            retorno = False

            For Each Linha As DataRow In dt.Rows
                ' Val gives 0 for a blank or non-numeric code, so such rows are skipped.
                If Val(Linha("CProd").ToString) > 0 Then

                    Dim _ObterRelacaoProdutos_2_Bo As New Cadastro.BLL.ObterRelacaoProdutos_2Bo

                    dtProduto = _ObterRelacaoProdutos_2_Bo.ObterRelacaoProdutos(LinhaConexao, "", Val(Linha("CProd").ToString), "", "", "", "", "", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)


                    _ObterRelacaoProdutos_2_Bo = Nothing
                    GC.Collect()

                    ' A product missing from the catalogue is reported and left out, and the rest
                    ' of the list continues.
                    If dtProduto.Rows.Count <= 0 Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Verifique !!!", "Verifique com o departamento de compras porque o produto" & vbCrLf & Val(Linha("CProd").ToString) & vbCrLf & "Não foi localizado em sua base de dados." & vbCrLf & "Este produto não será excluído da relação.", Solar.Core.MetroMessageBox.eTipo.ATENCAO, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Continue For
                    End If
                    ' Only type "M" products move stock; all other types are skipped without a
                    ' message.
                    If dtProduto.Rows(0).Item("Tipo").ToString.Trim = "M" Then
                        ' When this flag is set, stock is returned even for products whose
                        ' NEstoque is true; otherwise those products are skipped.
                        If movimentarestoquemesmoqueachave440seja0 = True Then
                            'continua
                        Else
                            If CBool(dtProduto.Rows(0).Item("NEstoque")) = True Then
                                Continue For
                            End If
                        End If
                        ' The quantity comes from the document row as text, unchanged.
                        AtualizarEstoque("E", True, False, Val(Linha("CProd").ToString), Linha("Quant").ToString, Linha("NProd").ToString,
                                         dtProduto.Rows(0).Item("Fisico").ToString,
                                         dtProduto.Rows(0).Item("Fiscal").ToString,
                                         dtProduto,
                                         0,
                                         0, _odoc)

                    End If
                End If
            Next

        Catch ex As Exception
            ' Unexpected errors are logged with the document number and stack trace before the
            ' dialog is shown.
            _log = New Key.LOG.KeyLog
            Dim Strlog As String = "Erros View.Não_Fiscal_OS"
            msgLog = "Erro Origem : " & txtDoc.Text & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, Strlog)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.eTipo.ERRO, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _Excluir_EX_PRODUTODoc = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Returns QuantDevolver units of one product to stock for document _odoc; a quantity of 0 or
    ''' less does nothing.
    ''' </summary>
    Public Sub DevolverProduto_OSABERTA(ByVal Cprod As Integer, ByVal QuantDevolver As Double, Optional _odoc As String = "")
        If bytEstoq_OSA = 0 Then Exit Sub
        Try
            If txtDoc.Text.Trim = "" Then Throw New Vendas.BLL.Excluir_EX_PRODUTODocExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            If QuantDevolver > 0 Then
                Dim _ObterRelacaoProdutos_2_Bo As New Cadastro.BLL.ObterRelacaoProdutos_2Bo

                dtProduto = _ObterRelacaoProdutos_2_Bo.ObterRelacaoProdutos(LinhaConexao, "", Cprod, "", "", "", "", "", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

                _ObterRelacaoProdutos_2_Bo = Nothing
                GC.Collect()

                If dtProduto.Rows.Count <= 0 Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Verifique !!!", "Verifique com o departamento de compras porque o produto" & vbCrLf & Cprod & vbCrLf & "Não foi localizado em sua base de dados." & vbCrLf & "Este produto não será excluído da relação.", Solar.Core.MetroMessageBox.eTipo.ATENCAO, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    ' Same stock rule as the edition method but without the type "M" check: with
                    ' the flag False and NEstoque True the product is skipped, and with NEstoque
                    ' False it is returned.
                    If movimentarestoquemesmoqueachave440seja0 = True OrElse Not CBool(dtProduto.Rows(0).Item("NEstoque")) Then
                        AtualizarEstoque("E", True, False, Cprod, QuantDevolver, dtProduto.Rows(0).Item("NProd").ToString,
                                         dtProduto.Rows(0).Item("Fisico").ToString,
                                         dtProduto.Rows(0).Item("Fiscal").ToString,
                                         dtProduto,
                                         0,
                                         0, _odoc)
                    End If
                    ' Cleared only on this branch, so the shared table still holds the previous
                    ' contents when the product was not found.
                    dtProduto = Nothing
                End If
            End If
        Catch ex As Exception
            ' Logged the same way as in the edition method, so both routines' errors share one log
            ' category.
            _log = New Key.LOG.KeyLog
            Dim Strlog As String = "Erros View.Não_Fiscal_OS"
            msgLog = "Erro Origem : " & txtDoc.Text & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, Strlog)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.eTipo.ERRO, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _Excluir_EX_PRODUTODoc = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
