' Handles quick person registration, person lookup and grouped-product loading for the requisition
' form, each working through form-level fields rather than return values. CadastrarPessoa and
' DadosPessoaRapido fill the shared _Pessoa, _Cliente, _Fornecedor and _Funcionario fields, hand
' them to a business object, then reset them to Nothing in Finally. Results go to retornoC,
' dtPessoa and dtProdutoA, so callers read those fields after the call returns. Every error is
' shown in a modal message box, not passed back to the caller.
Imports Key.Entidades
Imports Key.LOG
Imports System.Data.OleDb
Imports Cadastro.BLL
Imports View.Fiscal
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The name is trimmed and upper-cased for both the name and fantasy fields. Because Finally
    ''' clears _Pessoa, the new record cannot be read from the form fields once this returns.
    ''' </summary>
    Public Sub CadastrarPessoa(ByVal nomepessoa As String)
        Try
            _Pessoa = New Pessoa
            _Fornecedor = New Fornecedor
            _Cliente = New Cliente

            Dim _adicionar As New AdicionarFornecedorBo
            _Pessoa.Pessoa = "F"
            _Pessoa.Tipo = "CLI"
            _Pessoa.NCliFor = nomepessoa.ToString.Trim().ToUpper()
            _Pessoa.Fant = nomepessoa.ToString.Trim().ToUpper()
            _Fornecedor.DCad = FormatDateTime(Date.Now, DateFormat.ShortDate)
            _Pessoa.CPais = "1058"
            _Pessoa.NPais = "BRASIL"
            _Fornecedor.tTributo = 9
            _adicionar._Pessoa = _Pessoa
            _adicionar._Fornecedor = _Fornecedor
            _adicionar._Cliente = _Cliente
            ' retornoC is a form field, so it keeps the outcome of the last insert after this
            ' method ends.
            retornoC = _adicionar.AdicionarFornecedor()
            _adicionar = Nothing
            GC.Collect()

            If retornoC = False Then
                ' The generic Catch below catches this too, so a failed insert ends in the same
                ' message box as any other error.
                Throw New AdicionarClienteExceptions("Não conseguimos INCLUIR O NOVO CADASTRO DE PESSOA !!!.")
            End If
            ' The log is written only after a successful insert; cx joins user code, user name and
            ' the prepared date and is passed to the log call alongside the message.
            _log = New KeyLog
            Dim cx As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Incluiu nova pessoa " & _Pessoa.NCliFor & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, cx)
            _log = Nothing
            GC.Collect()


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _Cliente = Nothing
            _Fornecedor = Nothing
            _Pessoa = Nothing
            GC.Collect()
        End Try
    End Sub


    ''' <summary>
    ''' Each argument sets its filter field only when given: a positive id or a non-blank name or
    ''' fantasy name. With no arguments, an empty Pessoa is passed to the query.
    ''' </summary>
    Public Sub DadosPessoaRapido(Optional CClifor As Integer = 0,
                           Optional NPessoa As String = "",
                           Optional nFant As String = "")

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

            ' The matching rows replace dtPessoa; if this call throws, dtPessoa keeps whatever it
            ' held before.
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine &
                                                            "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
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
    ''' Loads ProdAgru rows, joined to PRODUTO for the physical stock and product name, into
    ''' dtProdutoA, ordered by ProdAgru.ID.
    ''' </summary>
    Public Sub RelacaoViewProdutosAgrupadosSemCamadas(ByVal Cprod As Integer)
        ' dtProdutoA is cleared first, so a failure before the table is created leaves it Nothing.
        dtProdutoA = Nothing
        Try
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            Using conn As New OleDbConnection(LinhaConexao)
                With cm

                    ' Each row holds a column test and its placeholder. Only row 0 is set here,
                    ' and a row adds to the WHERE only when its placeholder is not empty.
                    Dim WhereValor(1, 1) As Object
                    Dim ValorWhere As Integer = 0
                    Dim SqlWhere As Object = ""
                    Dim comando As Object
                    'PARAMÊTROS DECLARADOS PARA O WHERE 

                    .Parameters.Clear()
                    WhereValor(0, 0) = "CAgru="
                    ' Example: Cprod = 7 gives "WHERE CAgru=?" bound to 7. Cprod = 0 adds no
                    ' parameter and no WHERE, so every grouping row is returned.
                    If Cprod > 0 Then
                        WhereValor(0, 1) = "?"
                        .Parameters.Add("@CAgru", OleDbType.Integer).Value = Cprod
                    Else
                        WhereValor(0, 1) = ""

                    End If


                    For z = 0 To 1
                        If WhereValor(z, 1) <> "" Then
                            ValorWhere = ValorWhere + 1
                            SqlWhere = SqlWhere & WhereValor(z, 0) & WhereValor(z, 1) & " AND "
                        End If
                    Next

                    If SqlWhere.ToString <> "" Then
                        ' This drops the trailing " AND " (5 characters) after the last condition.
                        SqlWhere = "WHERE " & Strings.Left(SqlWhere, Len(SqlWhere) - 5)

                    End If
                    comando = "Select ProdAgru.*,PRODUTO.FISICO,PRODUTO.NPROD From ProdAgru LEFT JOIN PRODUTO ON PRODUTO.CPROD = ProdAgru.CPROD  " & SqlWhere & " order By ProdAgru.ID"
                    conn.Open()
                    .Connection = conn
                    .CommandType = CommandType.Text
                    .CommandText = comando
                    da = New OleDbDataAdapter(cm)

                    dtProdutoA = New DataTable

                    da.Fill(dtProdutoA)

                    cm = Nothing
                    da = Nothing
                    conn.Close()
                End With
            End Using
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine &
                                                             Cprod & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' The empty-grid message label is shown only when dgvProdutos2 has no rows.
    ''' </summary>
    Private Sub VerificaDadosDataGridProdutosVenda2()

        If dgvProdutos2.RowCount = 0 Then
            lblMensagemProdutos2.Visible = True
        Else
            lblMensagemProdutos2.Visible = False

        End If
    End Sub

End Class
