' Lets the user drag the form by its picture box, label or menu bar, and fills and runs the
' document search. The three pairs of drag handlers share the drag flag and the mousex and mousey
' offsets: MouseDown sets them, MouseMove moves the form while the flag is set, and MouseUp clears
' it. ChamaFormPesquisaPessoa and RelacaoPessoa write a person into txtParametro, which Relaciona
' later splits into a number and the remaining text to build the document query. Relaciona resets
' the totals, queries one of two business objects depending on the selected type, binds the result
' and then always runs VerificaDadosDataGrid and Totalizador1.
Partial Public Class frmConverte
    Inherits System.Windows.Forms.Form

    Private WithEvents Button2 As Button

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag = True Then
            ' The form's corner is set to the cursor minus the stored grab offset, so the grabbed
            ' point stays under the cursor; e.g. cursor X 500 and mousex 120 give Left 380.
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Offsets are taken in screen coordinates against the form's position, not from e.X and
        ' e.Y, so they mean the same thing whichever control was pressed.
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Same logic as the picture box handlers, sharing the same drag flag and offsets.
    ''' </summary>
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' The menu bar uses the same drag state, so any of the three controls can start, continue or
    ''' end a drag.
    ''' </summary>
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Cria form de Consulta de Pessoas(Cliente/Fornecedor/Funcionário).
    ''' Nela pode montar o Relatório com todos os filtros disponíveis em Pessoas
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        Try
            ' The wait message is closed before ShowDialog so it does not stay up while the modal
            ' search is open; the Finally block closes it again in case building the form throws
            ' first.
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas

            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada

            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' Val turns an empty or non-numeric code into 0, so txtParametro keeps its text when
            ' no person was picked.
            If Val(oFormPessoa.CClifor) > 0 Then
                ' The code is zero-filled to width 5 and followed by two spaces and the name, e.g.
                ' 42 and JOAO give "00042  JOAO"; Relaciona later strips the number back out of
                ' this text.
                txtParametro.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Icone.erro, Solar.Core.MetroMessageBox.Botoes.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Procedimento coleta os Dados de um Pessoa(Cliente/ Fornecedor ou Funcinario).
    ''' </summary>
    ''' <param name="CClifor">Código do Cliente.</param>
    ''' <param name="NCLifor">Nome do Cliente.</param>
    Public Sub RelacaoPessoa(Optional ByVal CClifor As Integer = 0, Optional ByVal NCLifor As String = "")
        Try
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor
            ' A non-zero code takes precedence; the name filter is set only when no code is given.
            If Val(CClifor) <> 0 Then
                _Pessoa.IdClifor = CClifor
            Else
                _Pessoa.NCliFor = NCLifor.Trim
            End If
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
            ' A Nothing result is turned into the specific exception so it reaches the first Catch
            ' and shows the support message instead of the generic one.
            If dtPessoa Is Nothing Then Throw New Cadastro.BLL.ObterRelacaoClientesExceptions
            If dtPessoa.Rows.Count > 0 Then
                ' With a code the box gets the padded code and name; with a name search only the
                ' first row's name is written, so extra matches are ignored.
                If Val(CClifor) <> 0 Then
                    txtParametro.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString
                Else
                    txtParametro.Text = dtPessoa.Rows(0).Item("NClifor").ToString
                End If
            End If
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", Solar.Core.MetroMessageBox.Icone.erro, Solar.Core.MetroMessageBox.Botoes.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Icone.erro, Solar.Core.MetroMessageBox.Botoes.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _LocalCliente = Nothing
            _ObterRelacaoPessoas = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Relaciona Produtos.
    ''' </summary>
    ''' <remarks>Metodo relaciona os Produtos conforme Parametros passado pelo Usuário.</remarks>
    Public Sub Relaciona()
        ' Totals are reset before querying, so they read zero if the search then fails.
        txtFiscal_.Text = "0,00"
        txtFisico_.Text = "0,00"
        Try
            ' When chkMostrat is checked the previous product list stays bound; otherwise it is
            ' cleared along with the documents.
            If chkMostrat.Checked = False Then
                dtRelacaoProdutos = Nothing
                dgvProdutos.DataSource = dtRelacaoProdutos
            End If

            dtVendas = Nothing
            dvDocumentos.DataSource = dtVendas

            _ObterRelacaoDocumentos = New Vendas.BLL.ObterRelacaoDocumentosBo
            _ObterRelacaoDocumentosOSA = New Vendas.BLL.ObterRelacaoDocumentosOSABo
            Dim strparametro As String = ""
            Dim strValor As String

            'Pega número e nome exatamente nessa ordem
            strValor = ""
            If txtParametro.Text.Trim <> "" Then
                ' Only the text left after removing the extracted number is passed to the query;
                ' e.g. "00042  JOAO" searches by "JOAO". Replace removes every occurrence of that
                ' number from the text.
                strValor = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(txtParametro.Text.ToString.Trim)
                If strValor.Trim <> "" Then
                    strparametro = txtParametro.Text.ToString.Trim.Replace(strValor, "").Trim
                Else
                    strparametro = txtParametro.Text.ToString.Trim
                End If
            End If


            Dim _Cancel As String = ""
            'Ver se vai pesquisar cancelados também 
            If ChromeCheckbox1.Checked = False Then
                _Cancel = "CANCEL"
            End If

            ' The exact combo text chooses the business object, so any change to this item's
            ' wording sends it to the general query instead.
            If cbotipo.Text = "Ordem de Serviço (Aberta)" Then
                dtVendas = _ObterRelacaoDocumentosOSA.ObterRelacaoDocumentos(cbotipo.Text.Trim, cboSituacao.Text.Trim, dtInicio.Value, dtFim.Value, strparametro, _Cancel)
                If dtVendas Is Nothing Then Throw New Vendas.BLL.ObterRelacaoDocumentosExceptions
            Else
                dtVendas = _ObterRelacaoDocumentos.ObterRelacaoDocumentos(cbotipo.Text.Trim, cboSituacao.Text.Trim, dtInicio.Value, dtFim.Value, strparametro, _Cancel, Nothing)
                If dtVendas Is Nothing Then Throw New Vendas.BLL.ObterRelacaoDocumentosExceptions
            End If
            PFormataGridViewDetalhes()
            dvDocumentos.DataSource = dtVendas

            ' With no rows SUM yields DBNull, whose ToString is empty, so txtTotal keeps its
            ' previous value.
            Dim Tot As String = dtVendas.Compute("SUM(VDoc)", Nothing).ToString
            If Tot.Trim <> "" Then
                txtTotal.Text = FormatNumber(Tot, 2)
            End If

        Catch ex As Vendas.BLL.ObterRelacaoDocumentosExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Documentos Selecionada.", Solar.Core.MetroMessageBox.Icone.erro, Solar.Core.MetroMessageBox.Botoes.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Icone.erro, Solar.Core.MetroMessageBox.Botoes.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs after success or error, so the grid check and totalizer always run, on an empty
            ' grid when the query failed.
            _ObterRelacaoDocumentos = Nothing
            _ObterRelacaoDocumentosOSA = Nothing
            GC.Collect()
            VerificaDadosDataGrid()
            Totalizador1()
        End Try
    End Sub
End Class
