' Loads lookup data for the purchase-order form into form-level tables. A list of people, filtered
' by code, name or trade name, goes into dtPessoa through the registration business layer. Grouped
' products, joined to their product rows, go into dtProdutoA straight from the OleDb connection.
' Both methods show failures in a modal message box instead of rethrowing, so callers must check
' the table afterwards. The person method uses the shared _ObterRelacaoPessoas, _Pessoa, _Cliente,
' _Funcionario and _Fornecedor fields only during the call.
Imports Key.Entidades
Imports Key.BLL
Imports Extencoes_Solar
Imports System.Data.OleDb
Imports Cadastro.BLL

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

    '*********************************************************
    '*********************************************************
    '       view de Produtos Mãe

    '*************************************************************************
    '*************************************************************************
    '          Relação dos Clientes e Fornecedores
    '*************************************************************************
    '*************************************************************************

    Public Sub DadosPessoaRapido(Optional ByVal CClifor As Integer = 0, Optional ByVal NPessoa As String = "", Optional ByVal nFant As String = "")

        Try
            ' Fresh objects are created on each call, so filters from an earlier search never
            ' carry over; only _Pessoa receives criteria below.
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            ' A zero or negative code means no code filter, and blank or whitespace-only names
            ' likewise leave their fields unset; the three filters can be combined.
            If CClifor > 0 Then
                _Pessoa.IdClifor = CClifor
            End If

            '   Pesquisar pelo nome
            If NPessoa.Trim <> "" Then
                _Pessoa.NCliFor = NPessoa
            End If

            ' Pesquisa de Nome Fantasia
            If nFant.Trim <> "" Then
                _Pessoa.Fant = nFant
            End If

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            ' The search relies on the criteria set on the assigned entities; if any exception
            ' occurs, dtPessoa keeps whatever it held before.
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

        Catch exAcc As Cadastro.BLL.AlterarClienteExceptions

            frmModalGlobal = New Solar.Core.MetroMessageBox(
                "Erro Inesperado.", exAcc.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions

            frmModalGlobal = New Solar.Core.MetroMessageBox(
                "Problemas ao Coletar informações de Pessoas.",
                "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine &
                "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch exGEN As Exception

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                exGEN.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally

            ' This runs after both success and failure, so these fields are Nothing once the
            ' method returns and must not be read afterwards.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing

            GC.Collect()
        End Try

    End Sub




    Public Sub RelacaoViewProdutosAgrupadosSemCamadas(ByVal Cprod As Integer)

        ' Cleared first so that after a failure dtProdutoA is Nothing rather than a stale result
        ' from an earlier group.
        dtProdutoA = Nothing
        Try
            Dim VarComando As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            Dim VarAdapter As OleDbDataAdapter = New OleDbDataAdapter

            Using Conn As OleDbConnection = New OleDbConnection(LinhaConexao)

                With VarComando
                    ' Each row pairs a column condition with its placeholder, and an empty
                    ' placeholder drops that condition; only row 0 is filled here.
                    Dim array(1, 1) As Object
                    Dim StrCmdWhere As Object = ""
                    Dim WhereMult As Integer = 0
                    Dim cont As Integer = 0

                    .Parameters.Clear()
                    array(0, 0) = "CAgru="
                    If Cprod > 0 Then
                        array(0, 1) = "?"
                        ' OleDb binds ? markers by position, so parameters must be added in the
                        ' same order in which their conditions are appended.
                        .Parameters.Add("@CAgru", OleDbType.Integer).Value = Cprod
                    Else
                        array(0, 1) = ""
                    End If

                    ' Example: Cprod = 15 builds "CAgru=? AND ", and cutting the last five
                    ' characters (" AND ") gives "WHERE CAgru=?" bound to 15. Cprod = 0 leaves the
                    ' string empty, so no WHERE is added and every grouped row is returned.
                    For cont = 0 To 1
                        If array(cont, 1) <> "" Then
                            ' se verdadeiro, agente conta 1 
                            WhereMult = WhereMult + 1

                            StrCmdWhere = StrCmdWhere & array(cont, 0) & array(cont, 1) & " AND "
                        End If
                    Next

                    ' ************************************************
                    ' formatação da cláusula WHERE, adicona " AND "
                    If StrCmdWhere.ToString <> "" Then
                        ' cria clausura
                        StrCmdWhere = "WHERE " & Strings.Left(StrCmdWhere, Len(StrCmdWhere) - 5)
                    End If

                    ' The LEFT JOIN keeps grouped rows whose product code has no match, leaving
                    ' FISICO and NPROD null; rows are sorted by the group table's ID.
                    Dim comando As Object = "Select ProdAgru.*,PRODUTO.FISICO,PRODUTO.NPROD From ProdAgru " +
                                "LEFT JOIN PRODUTO ON PRODUTO.CPROD = ProdAgru.CPROD  " & StrCmdWhere & " order By ProdAgru.ID"

                    Conn.Open()

                    .Connection = Conn
                    .CommandType = CommandType.Text
                    .CommandText = comando


                    VarAdapter = New OleDb.OleDbDataAdapter(VarComando)
                    dtProdutoA = New DataTable
                    VarAdapter.Fill(dtProdutoA)


                    VarComando = Nothing
                    VarAdapter = Nothing

                    Conn.Close()

                End With

            End Using


        Catch ex As Exception

            ' The message shows the requested code, and the exception is not rethrown, so
            ' dtProdutoA stays Nothing.
            frmModalGlobal = New Solar.Core.MetroMessageBox(
                "Problemas ao Coletar informações de Cadastros",
                "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine &
                Cprod & vbNewLine &
                "Se o problema persistir." &
                vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally


            GC.Collect()
        End Try

    End Sub

End Class
