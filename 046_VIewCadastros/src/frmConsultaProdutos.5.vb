' A product lookup form that loads the grouping rows of a product into dtProdutoA and the
' lstAgrupados list, shows the last supplier of a person code, fills the product detail boxes from
' the in-memory dtProduto table, and blocks typing in two read-only boxes.
' RelacaoViewProdutosAgrupadosSemCamadas runs an OleDb query and passes the reader to
' ObterTabelaDeDataReaderAgrupados, which builds the table and fills the list in the same pass.
' ObterDadosLinhaSelecionadaSemCamadasGrid reads dtProduto, so dtProduto must be loaded before it
' runs. Errors are shown through frmModalGlobal.
Option Explicit On

Imports System.Data.OleDb
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.Entidades
Imports Solar.Core
Imports Vendas.BLL

Partial Public Class frmConsultaProdutos
    Inherits System.Windows.Forms.Form

#Region "Atributos"
#End Region

#Region "Controles"
#End Region

#Region "Métodos"
    ''' <summary>
    ''' Loads ProdAgru rows joined to PRODUTO for one grouping code. A Cprod of zero or less drops
    ''' the filter and loads every grouping row. Errors are not rethrown: a message box quotes
    ''' txtParametro and the method ends with whatever was loaded.
    ''' </summary>
    Public Sub RelacaoViewProdutosAgrupadosSemCamadas(ByVal Cprod As Integer)
        ' The list is cleared here because the helper only appends to it, and the count checked
        ' after the query must reflect this call alone.
        lstAgrupados.Items.Clear()
        dtProdutoA = Nothing
        dtProdutoA = New DataTable

        Try
            Dim cmd As New OleDb.OleDbCommand
            ' The Using block disposes the connection even when the query throws.
            Using conn As New OleDbConnection(LinhaConexao)
                With cmd
                    'parametros
                    Dim Params(1, 1)
                    Dim i As Integer = 0
                    Dim s As Object = ""
                    .Parameters.Clear()
                    Params(0, 0) = "CAgru="
                    If Cprod > 0 Then
                        Params(0, 1) = "?"
                        ' OleDb binds parameters by position, not by name, so the single "?" takes
                        ' this value whatever the "@CAgru" label says.
                        .Parameters.Add("@CAgru", OleDbType.Integer).Value = Cprod
                    Else
                        Params(0, 1) = ""
                    End If
                    ' Each pair that has a placeholder is appended, followed by " AND ".
                    For k As Integer = 0 To 1
                        If Params(k, 1) <> "" Then
                            i += 1
                            s = s & Params(k, 0) & Params(k, 1) & " AND "
                        End If
                    Next
                    ' Cuts the last five characters, the trailing " AND ". Example: Cprod 7 gives
                    ' "CAgru=? AND ", which becomes "WHERE CAgru=?". With Cprod 0, s stays empty
                    ' and no WHERE is added.
                    If s.ToString <> "" Then
                        s = "WHERE " & Strings.Left(s, Len(s) - 5)
                    End If
                    'sql
                    Dim sql = ("Select ProdAgru.*,PRODUTO.FISICO,PRODUTO.NPROD From ProdAgru LEFT JOIN PRODUTO ON PRODUTO.CPROD = ProdAgru.CPROD  " & s & " order By ProdAgru.ID")
                    'conexao
                    conn.Open()
                    .Connection = conn
                    .CommandType = CommandType.Text
                    .CommandText = sql
                    'datareader
                    Dim dr As OleDbDataReader = cmd.ExecuteReader
                    ' Builds dtProdutoA and fills lstAgrupados in one pass over the reader.
                    dtProdutoA = ObterTabelaDeDataReaderAgrupados(dr)
                    dr.Close()
                    cmd.Dispose()
                    conn.Close()
                    ' _CAgru keeps the requested code only when at least one grouping row came
                    ' back; otherwise it stays Nothing.
                    _CAgru = Nothing
                    If lstAgrupados.Items.Count > 0 Then _CAgru = Cprod
                End With
            End Using
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", MetroMessageBox.TipoImagem.Exclamacao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _produto = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Copies a data reader into a new DataTable and, as a side effect, adds one formatted line per
    ''' row to lstAgrupados. Column names and their unique, null and read-only flags come from the
    ''' reader's schema table, so they follow whatever the query returns.
    ''' </summary>
    Public Function ObterTabelaDeDataReaderAgrupados(ByVal reader As System.Data.Common.DbDataReader) As DataTable

        Dim Result As New DataTable()
        Dim schemaTable As DataTable = reader.GetSchemaTable()

        For Each row As DataRow In schemaTable.Rows
            ' A name already present is skipped, so duplicate column names in the result set give
            ' a single column.
            Dim find As Boolean = Result.Columns.Contains(row("ColumnName"))

            If find = False Then
                Dim newColumn As New DataColumn()
                newColumn.ColumnName = row("ColumnName").ToString()
                newColumn.Unique = Convert.ToBoolean(row("IsUnique"))
                newColumn.AllowDBNull = Convert.ToBoolean(row("AllowDbNull"))
                newColumn.ReadOnly = Convert.ToBoolean(row("IsReadOnly"))

                Result.Columns.Add(newColumn)
            End If
        Next
        While reader.Read
            Dim row As DataRow = Result.NewRow
            ' Values are copied by ordinal: column i of the table takes field i of the reader.
            For i As Integer = 0 To Result.Columns.Count - 1
                row(i) = reader.GetValue(i)
            Next
            Result.Rows.Add(row)
            ' The reader must expose Cprod, Nprod and Quant. The line shows the zero-filled code,
            ' the name aligned to 50 through AlinT, and the quantity with two decimals after
            ' "|MOV.:".
            Dim lista As String = String.Format("{0} - {1} {2} |MOV.:  {3}", ZeroFill(reader.Item("Cprod").ToString, 5), " ", AlinT(reader.Item("Nprod").ToString, 50), FormatNumber(reader.Item("Quant").ToString, 2))
            lstAgrupados.Items.Add(lista)
        End While
        Return Result
    End Function
    ''' <summary>
    ''' Marking each key press as handled discards typed characters, so the box only shows what the
    ''' code writes into it.
    ''' </summary>
    Private Sub txtOriginal__KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtOriginal_.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Same keyboard blocking for the observation box.
    ''' </summary>
    Private Sub txtObs__KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtObs_.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Looks up one person by CClifor through ObterRelacaoClientesBo. It shows the first row's
    ''' zero-filled code and name in txtUltimoFornecedor, or a no-data text when nothing comes back.
    ''' </summary>
    Public Sub DadosDaFornecedor(ByVal CClifor As Integer, Optional ByVal bytqCampo As Integer = 0)
        Try
            ' The BO reads its filters from these four objects. Only IdClifor on the person is
            ' set; the others are fresh empty instances.
            _ObterRelacaoClientes = New ObterRelacaoClientesBo()
            _Pessoa = New Pessoa()
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            _Pessoa.IdClifor = CClifor
            _ObterRelacaoClientes._Pessoa = _Pessoa
            _ObterRelacaoClientes._Cliente = _Cliente
            _ObterRelacaoClientes._Funcionario = _Funcionario
            _ObterRelacaoClientes._Fornecedor = _Fornecedor
            'executamos o método chamando a rotina para trazer o que foir setado acima
            dtPessoa = _ObterRelacaoClientes.ObterRelacaoClientes("", Nothing, "")
            ' Nothing and an empty table are both treated as no data.
            If dtPessoa Is Nothing OrElse dtPessoa.Rows.Count = 0 Then
                txtUltimoFornecedor.Text = "SEM DADOS PARA INFORMAR"
            Else
                txtUltimoFornecedor.Text = ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString, 5) & "  " & dtPessoa.Rows(0).Item("NCLifor").ToString
            End If
        Catch exBll As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros de fornecedores em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoClientes = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Shows the product whose Cprod equals linha, looked up in dtProduto, so the argument is a
    ''' product code rather than a row index. With paginar False it fills the detail boxes and stays
    ''' open. With paginar True it records the code and name, reloads dtProduto for that code and
    ''' closes the form.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionadaSemCamadasGrid(ByVal linha As Integer, Optional ByVal paginar As Boolean = True)
        Dim ultima_linha As Integer
        ' Text colors go back to black so a previous product's white text does not carry over.
        txtFiscal_.ForeColor = Color.Black
        txtFisico_.ForeColor = Color.Black
        ' Nothing happens while the grid is empty. A negative code exits silently, and zero shows
        ' the "no record selected" message.
        If dgProdutos.Rows.Count > 0 Then
            If Val(linha) < 0 Then
                Exit Sub
            End If
            ultima_linha = linha
            If Val(ultima_linha) > 0 Then
                Try
                    Dim d As New DataTable
                    ' The DataView filter picks the matching row without changing dtProduto;
                    ' ToTable copies it into d.
                    Dim datav As New DataView(dtProduto)
                    Dim str As String
                    str = "Cprod = " & linha
                    datav.RowFilter = str
                    If datav.Count > 0 Then d = datav.ToTable
                    datav.RowFilter = ""
                    datav.Dispose()
                    GC.Collect()
                    If d.Rows.Count > 0 Then
                        If paginar = False Then
                            txtUltReajuste.Text = "__/__/____"
                            txtCProd_.Text = ""
                            txtRef_.Text = ""
                            txtOriginal_.Text = ""
                            txtUltimoFornecedor.Text = ""
                            txtGrupo_.Text = ""
                            txtSubGrupo.Text = ""
                            txtSecao_.Text = ""
                            txtUN_.Text = ""
                            txtLocal_.Text = ""
                            txtMinimo_.Text = "0,00"
                            txtMinimo_.Text = "0,00"
                            txtFiscal_.Text = "0,00"
                            txtFisico_.Text = "0,00"
                            txtVencimento_.Text = "__/__/____"
                            txtNCM_.Text = ""
                            txtSTCOFINS_.Text = ""
                            txtSTICMS_.Text = ""
                            txtSTPIS_.Text = ""
                            txtVPrazo_.Text = "0,00"
                            txtVVista_.Text = "0,00"
                            txtVMinimo_.Text = "0,00"
                            txtVPromo_.Text = "0,00".PadLeft(5, "0")
                            txtDeposito.Text = "0,00"
                            txtConsignado.Text = "0,00"
                            txtEmprestado.Text = "0,00"
                            txtReserva.Text = "0,00"
                            ' The code comes from the filtered row but the supplier name comes
                            ' from the grid's current row, so the grid must have a current row.
                            txtUltimoFornecedor.Text = ZeroFill(d.Rows(0).Item("CClifor").ToString.Trim, 5) & "-" & dgProdutos.Rows(dgProdutos.CurrentRow.Index).Cells("NClifor").Value.ToString()
                            txtObs_.Text = d.Rows(0).Item("Obs").ToString.Trim
                            txtCProd_.Text = d.Rows(0).Item("CProd").ToString.Trim.PadLeft(5, "0")
                            txtRef_.Text = d.Rows(0).Item("Ref").ToString.Trim
                            txtOriginal_.Text = d.Rows(0).Item("Original").ToString.Trim
                            txtGrupo_.Text = d.Rows(0).Item("NGru").ToString.Trim
                            txtSubGrupo.Text = d.Rows(0).Item("NSub").ToString.Trim
                            txtSecao_.Text = d.Rows(0).Item("NSec").ToString.Trim
                            txtUN_.Text = d.Rows(0).Item("UN").ToString.Trim
                            txtLocal_.Text = d.Rows(0).Item("Local").ToString.Trim
                            txtMaximo_.Text = FormatNumber(isNumero(d.Rows(0).Item("QMaximo").ToString.Trim), 2)
                            txtMinimo_.Text = FormatNumber(isNumero(d.Rows(0).Item("QMinimo").ToString.Trim), 2)
                            ' Fiscal and physical stock are shown with eight decimals, while
                            ' prices and limits use two.
                            txtFiscal_.Text = FormatNumber(isNumero(d.Rows(0).Item("Fiscal").ToString.Trim), 8)
                            txtFisico_.Text = FormatNumber(isNumero(d.Rows(0).Item("Fisico").ToString.Trim), 8)
                            txtVPrazo_.Text = FormatNumber(isNumero(d.Rows(0).Item("Venda").ToString.Trim), 2)
                            txtVVista_.Text = FormatNumber(isNumero(d.Rows(0).Item("VVista").ToString.Trim), 2)
                            txtVMinimo_.Text = FormatNumber(isNumero(d.Rows(0).Item("VMinimo").ToString.Trim), 2)
                            txtVPromo_.Text = FormatNumber(isNumero(d.Rows(0).Item("VPromo").ToString.Trim), 2)
                            txtVencimento_.Text = d.Rows(0).Item("Peso").ToString.Trim
                            txtNCM_.Text = d.Rows(0).Item("NCM").ToString.Trim
                            txtSTCOFINS_.Text = d.Rows(0).Item("CSTCOFINS").ToString.Trim
                            txtSTICMS_.Text = d.Rows(0).Item("CST").ToString.Trim
                            txtSTPIS_.Text = d.Rows(0).Item("CSTPIS").ToString.Trim
                            txtDeposito.Text = FormatNumber(d.Rows(0).Item("Depos").ToString.Trim, 2)
                            txtConsignado.Text = FormatNumber(d.Rows(0).Item("Consig").ToString.Trim, 2)
                            txtEmprestado.Text = FormatNumber(d.Rows(0).Item("Empres").ToString.Trim, 2)
                            txtReserva.Text = FormatNumber(d.Rows(0).Item("Reserva").ToString.Trim, 2)
                            Try
                                ' A missing or unparsable date makes FormatDateTime throw. The
                                ' inner catch keeps the placeholder instead of ending the method.
                                txtUltReajuste.Text = FormatDateTime(d.Rows(0).Item("DUReaj").ToString, DateFormat.ShortDate)
                            Catch exData As Exception
                                txtUltReajuste.Text = "__/__/____"
                            End Try
                            txtCMC.Text = FormatNumber(isNumero(d.Rows(0).Item("CMC").ToString.Trim), 2)
                            txtFabrica.Text = FormatNumber(isNumero(d.Rows(0).Item("Fabrica").ToString.Trim), 2)
                            ' Bitola "C" paints both stock boxes green-yellow with black text. Any
                            ' other value colors each box by its own quantity.
                            If d.Rows(0).Item("Bitola").ToString.Trim = "C" Then
                                txtFiscal_.BackColor = Color.GreenYellow
                                txtFisico_.BackColor = Color.GreenYellow
                                txtFiscal_.ForeColor = Color.Black
                                txtFisico_.ForeColor = Color.Black
                            Else
                                ' Val reads only up to the first character it cannot parse. With a
                                ' comma decimal separator, only the integer part decides: "0,75"
                                ' counts as zero and paints red, while "3,00" paints blue.
                                If Val(txtFiscal_.Text.Trim) = 0 Then
                                    txtFiscal_.BackColor = Color.Red
                                Else
                                    txtFiscal_.BackColor = Color.Blue
                                End If
                                ' Both branches above set red or blue, so the text always turns
                                ' white here.
                                If txtFiscal_.BackColor = Color.Red Or txtFiscal_.BackColor = Color.Blue Then
                                    txtFiscal_.ForeColor = Color.White
                                End If
                                If Val(txtFisico_.Text.Trim) = 0 Then
                                    txtFisico_.BackColor = Color.Red
                                Else
                                    txtFisico_.BackColor = Color.Blue
                                End If
                                If txtFisico_.BackColor = Color.Red Or txtFisico_.BackColor = Color.Blue Then
                                    txtFisico_.ForeColor = Color.White
                                End If
                            End If
                            ' Returns right after the display; the Finally block still runs.
                            Exit Sub
                        Else
                            ' The code and name are kept in form fields, each left-padded with
                            ' zeros to at least five characters.
                            _CProd = d.Rows(0).Item("CProd").ToString.Trim.PadLeft(5, "0")
                            _NProd = d.Rows(0).Item("NProd").ToString.Trim.PadLeft(5, "0")
                            If paginar = True Then
                                d.Clear()
                                d = Nothing
                                d = New DataTable
                                Dim _ObterRelacaoProdutosBO As New ObterRelacaoProdutos_2Bo
                                dtProduto = New DataTable
                                ' Reloads dtProduto through the BO, filtered by this product code
                                ' over LinhaConexao; every other filter is empty, zero or Nothing.
                                dtProduto = _ObterRelacaoProdutosBO.ObterRelacaoProdutos(LinhaConexao, "", Val(ultima_linha), "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                                _ObterRelacaoProdutosBO = Nothing
                                d.Merge(dtProduto)
                                GC.Collect()
                                ' The form closes after the reload, leaving _CProd, _NProd and
                                ' dtProduto set.
                                Me.Close()
                            End If
                        End If
                    Else
                        ' A code absent from dtProduto is raised as the BLL exception, so the
                        ' catch below shows the lookup error.
                        Throw New ObterRelacaoProdutosExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch exBll As ObterRelacaoProdutosExceptions
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do Produto Escolhido.", MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Finally
                    GC.Collect()
                End Try
            Else
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", MetroMessageBox.TipoImagem.Exclamacao, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
    End Sub

#End Region


End Class
