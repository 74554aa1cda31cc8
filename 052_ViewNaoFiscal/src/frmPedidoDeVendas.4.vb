' Part of the sales order form that registers people quickly and loads person and product grouping
' data into form-level tables. CadastrarPessoa builds a new person, supplier and client from a
' typed name, passes them to the business layer for insertion and then writes a log line.
' DadosPessoaRapido fills dtPessoa using whichever filters are supplied.
' RelacaoViewProdutosAgrupadosSemCamadas queries the database directly into dtProdutoA. The first
' two methods create the shared _Pessoa, _Cliente and related fields on entry and clear them in
' Finally, so callers cannot read those fields afterwards; errors in all three are shown in a
' modal box instead of being raised.
Imports Key.Entidades
Imports Key.BLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registers an individual ("F") client whose name and trade name are both the trimmed,
    ''' upper-cased input, so "  maria " is stored as "MARIA". The insert result stays in retornoC
    ''' for the caller.
    ''' </summary>
    Public Sub CadastrarPessoa(ByVal nomepessoa As String)
        Try
            _Pessoa = New Pessoa
            _Fornecedor = New Fornecedor
            _Cliente = New Cliente
            Dim _AdicionarFornecedorBo As New Cadastro.BLL.AdicionarFornecedorBo
            '=====================PESSOA==================================
            _Pessoa.Pessoa = "F"
            _Pessoa.Tipo = "CLI"
            _Pessoa.NCliFor = nomepessoa.ToString.Trim.ToUpper
            _Pessoa.Fant = nomepessoa.ToString.Trim.ToUpper
            ' Formatting to a short date and converting back drops the time of day, so only the
            ' day is stored.
            _Fornecedor.DCad = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))
            _Pessoa.CPais = "1058"
            _Pessoa.NPais = "BRASIL"
            '=====================FORNECEDOR ==============================
            _Fornecedor.tTributo = 9

            _AdicionarFornecedorBo._Pessoa = _Pessoa
            _AdicionarFornecedorBo._Fornecedor = _Fornecedor
            _AdicionarFornecedorBo._Cliente = _Cliente
            retornoC = _AdicionarFornecedorBo.AdicionarFornecedor
            _AdicionarFornecedorBo = Nothing : GC.Collect()
            ' Turning a False result into an exception sends control to the Catch, which skips the
            ' log entry for a failed insert.
            If retornoC = False Then Throw New Cadastro.BLL.AdicionarClienteExceptions("Não conseguimos INCLUIR O NOVO CADASTRO DE PESSOA !!!.")
            '01-ADD LOG-----------------------------------------------
            _log = New Key.LOG.KeyLog
            ' The log is keyed by user code, user name and the current date after PreparaStringNFe
            ' processing.
            Dim identUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString(), True, True)
            msgLog = "Incluiu nova pessoa " & _Pessoa.NCliFor & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, identUsuario)
            _log = Nothing
            GC.Collect()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' This runs on success too, so the shared fields never keep the inserted records after
            ' the call.
            _Cliente = Nothing
            _Fornecedor = Nothing
            _Pessoa = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Only the arguments given are set on the filter person: a code above zero and names that are
    ''' not blank. Calling with no arguments sends an empty filter. If the query throws, dtPessoa
    ''' keeps its previous value.
    ''' </summary>
    Public Sub DadosPessoaRapido(Optional ByVal CClifor As Integer = 0, Optional ByVal NPessoa As String = "", Optional ByVal nFant As String = "")
        Try
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            If (CClifor > 0) Then _Pessoa.IdClifor = CClifor
            If (NPessoa.Trim <> "") Then _Pessoa.NCliFor = NPessoa
            If (nFant.Trim <> "") Then _Pessoa.Fant = nFant
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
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
    ''' Loads ProdAgru rows, each with the joined product's FISICO and NPROD, ordered by ID.
    ''' dtProdutoA is cleared first, so it stays Nothing if the query fails.
    ''' </summary>
    Public Sub RelacaoViewProdutosAgrupadosSemCamadas(ByVal Cprod As Integer)
        dtProdutoA = Nothing
        Try
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New System.Data.OleDb.OleDbDataAdapter

            Using cn As New OleDb.OleDbConnection(LinhaConexao)
                With cmd
                    '#########INICIO TRATAMENTO DE CAMPOS NULO  #########
                    Dim cont, i As Integer
                    ' Each row holds a field fragment in column 0 and its placeholder in column 1.
                    ' The loop only appends rows whose placeholder is not empty.
                    Dim itens(1, 1)
                    Dim SQLWhere
                    Dim strSQL
                    .Parameters.Clear()
                    cont = 0
                    i = 0
                    SQLWhere = ""
                    itens(0, 0) = "CAgru="
                    ' A positive Cprod adds a positional "?" parameter. Zero or a negative value
                    ' adds no filter, so every grouping is returned.
                    If Cprod > 0 Then ' condição
                        itens(0, 1) = "?" ' condição
                        .Parameters.Add("@CAgru", OleDb.OleDbType.Integer).Value = Cprod ' condição
                    Else
                        itens(0, 1) = "" ' condição
                    End If


                    Do While i <= 1
                        If itens(i, 1) <> "" Then
                            cont = cont + 1
                            SQLWhere = SQLWhere & itens(i, 0) & itens(i, 1) & " AND "
                        End If
                        i = i + 1
                    Loop

                    If SQLWhere.ToString <> "" Then
                        ' Removes the trailing " AND " (5 characters). For example, Cprod = 7
                        ' gives "CAgru=? AND ", which becomes "WHERE CAgru=?".
                        SQLWhere = "WHERE " & Strings.Left(SQLWhere, Len(SQLWhere) - 5)
                    End If
                    ' The LEFT JOIN keeps grouping rows that have no matching product, with FISICO
                    ' and NPROD left null.
                    strSQL = "Select ProdAgru.*,PRODUTO.FISICO,PRODUTO.NPROD From ProdAgru LEFT JOIN PRODUTO ON PRODUTO.CPROD = ProdAgru.CPROD  " & SQLWhere & " order By ProdAgru.ID"


                    cn.Open()
                    .Connection = cn
                    .CommandType = CommandType.Text
                    .CommandText = strSQL

                    da = New OleDb.OleDbDataAdapter(cmd)
                    dtProdutoA = New DataTable
                    da.Fill(dtProdutoA)

                    cmd = Nothing
                    da = Nothing
                    cn.Close()
                End With
            End Using
        Catch ex As Exception
            ' The message shows the requested Cprod so the failing lookup can be identified.
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & Cprod.ToString() & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            GC.Collect()
        End Try
    End Sub

End Class
