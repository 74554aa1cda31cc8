' Fills the product drop-down list and loads salesperson data for the service-invoice form.
' DadosProdutosPadrao searches products by the typed name and binds the result to lstDados under
' txtNProd. DadosDOVendedorConfig reads configuration key 572 from dtConfigGeral and hands its
' code to RelacaoVendedor, which fills the shared dtVendedor table that the caller then reads to
' fill txtCVend. Each lookup builds a fresh business object, releases it in Finally and reports
' errors in a modal box instead of raising them to the caller.
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports Key.Entidades
Imports Solar.Core


Partial Public Class frmNFSe


    Public Sub DadosProdutosPadrao(ByVal textoParaBusca As String)
        Dim qCampo As String = ""

        Try
            lstDados.DataSource = Nothing
            _ObterRelacaoProdutos = New ObterRelacaoProdutosBo()
            _PRODUTO = New PRODUTO()

            ' qCampo is set before the query so that the error message can name the searched
            ' field, as in "NProd=ABC".
            qCampo = "NProd"
            _PRODUTO.NProd = textoParaBusca

            ' Places the list directly under txtNProd, one pixel lower, as wide as the box and
            ' five box heights tall.
            lstDados.Location = New System.Drawing.Point(txtNProd.Left, txtNProd.Top + txtNProd.Height + 1)
            lstDados.Size = New System.Drawing.Size(txtNProd.Width, txtNProd.Height * 5)

            _ObterRelacaoProdutos._PRODUTO = _PRODUTO
            dtProdutoTmp = New DataTable
            dtProdutoTmp = _ObterRelacaoProdutos.ObterRelacaoProdutos("Select nEstoque,QEmb,Fisico,Fiscal,VVista,Venda,Cprod,Nprod,Ref,Original From ")

            ' An empty or missing result hides the list instead of showing an empty drop-down.
            If (dtProdutoTmp Is Nothing OrElse dtProdutoTmp.Rows.Count = 0) Then
                lstDados.Visible = False
                lstDados.DataSource = Nothing
            Else
                If lstDados.Visible = False Then
                    lstDados.Visible = True
                End If

                ' The members are set before DataSource, so the list binds once with the product
                ' name shown and the product code as its value.
                lstDados.DisplayMember = "NProd"
                lstDados.ValueMember = "CProd"
                lstDados.DataSource = dtProdutoTmp
            End If
        Catch ex As ObterRelacaoProdutosExceptions
            lstDados.DataSource = Nothing
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os Dados pelo parâmetro : " & qCampo & "=" & textoParaBusca.Trim, ex.Message, MetroMessageBox.TipoMensagem.Informacao)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoProdutos = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Sub DadosDOVendedorConfig()
        'pegando caso tenha um VENDEDOR PADRAO NA CHAVE 572
        Dim filtro As String
        Dim dv As New DataView

        filtro = "CHAVE = 572"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Dados must hold integer text, because CInt throws otherwise and nothing here catches
            ' it. A code of 0 makes RelacaoVendedor do nothing, so dtVendedor keeps whatever rows
            ' it already had.
            RelacaoVendedor(CInt(dv.Item(0).Row("Dados").ToString))

            If dtVendedor.Rows.Count > 0 Then
                ' CInt turns the ZeroFill result back into a plain number, so a code of 42 shows
                ' as 42, two spaces, then the name.
                txtCVend.Text = CInt(ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
            Else
                txtCVend.Text = ""
                txtCVend.Enabled = True
            End If
        Else
            txtCVend.Text = ""
            txtCVend.Enabled = True
        End If
    End Sub


    Public Sub RelacaoVendedor(ByVal CClifor As Integer)
        Try
            ' Codes of 0 or below skip the lookup entirely and leave dtVendedor untouched.
            If Val(CClifor) > 0 Then
                _ObterRelacaoPessoas = New ObterRelacaoClientesBo()
                _Pessoa = New Pessoa()
                _Cliente = New Cliente()
                _Funcionario = New Funcionario()
                _Fornecedor = New Fornecedor()

                _Pessoa.IdClifor = CClifor
                _Pessoa.Tipo = "FUN"

                ' The search is keyed only by IdClifor and Tipo; the Cliente, Funcionario and
                ' Fornecedor objects are passed in new and empty.
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor

                dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

                ' A Nothing result is turned into ObterRelacaoClientesExceptions so that it gets
                ' the specific message. No exception leaves this method, so callers must check
                ' dtVendedor themselves.
                If (dtVendedor Is Nothing) Then
                    Throw New ObterRelacaoClientesExceptions
                End If
            End If
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Vendedor.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", MetroMessageBox.TipoMensagem.Informacao)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.TipoMensagem.Informacao)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
