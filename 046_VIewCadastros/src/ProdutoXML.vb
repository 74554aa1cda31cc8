' Maintains links between a supplier, one of that supplier's own product codes and an internal
' product, using a form with a search tab (index 0) and an edit tab (index 1). The search tab
' lists links in gridProdXML through Relaciona, filtered by whichever option button is checked;
' clicking a row copies it into the edit text boxes, while ticking column 5 marks rows for bulk
' deletion. btnNovo is a two-step toggle driven by its Tag: the first click opens an empty edit
' tab and the second saves through GravarDados. Deletion runs through ExcluirRegistro, and each
' successful write is passed to KeyLog.Log with the LOG folder under _pathApp. The host must set
' usuario, DadosEmpresaLogada, dtConfigGeral and _pathApp before the form loads, because Load and
' the handlers read them directly.
Imports Solar.Core
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL

Public Class ProdutoXML
    ''' <summary>
    ''' One modal message box field reused by every handler; each error or question replaces it with
    ''' a new MetroMessageBox before ShowDialog, so btnExcluir_Click can read DialogResult from it
    ''' right after the dialog closes.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Public Shared _looOut As Boolean
    Private msgLog As String = String.Empty
    ''' <summary>
    ''' Result of the last GravarDados or ExcluirRegistro call. It is kept as a field because
    ''' btnNovo_Click and btnExcluir_Click read it after the call instead of using the return value,
    ''' so it must be reset to False at the start of each of those methods.
    ''' </summary>
    Private retorno As Boolean
    ''' <summary>
    ''' Created just before each log write and set back to Nothing right after it, so it only holds
    ''' a value during a successful insert or delete.
    ''' </summary>
    Dim _log As Key.LOG.KeyLog
    '*-*-*-*-*-*-*--*-*-*
    'Declaração das Classe Bll
    Private _DadosChave As Key.BLL.ObterValorChaveConfigBo
    ''' <summary>
    ''' Business objects are created on demand inside each method and set back to Nothing in its
    ''' Finally block, so these fields are empty between calls.
    ''' </summary>
    Private _ObterRelacaoProdXML As ObterRelacaoProdXMLBo
    Private _ObterRelacaoProduto As ObterRelacaoProdutosBo
    Private _ObterRelacaoClientes As ObterRelacaoClientesBo
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Private _IncluirProdXML As AdicionarProdXMLBo
    Private _ExcluirProdXML As ExcluirProdXMLBo

    ''' <summary>
    ''' Lookup dialogs opened by Enter on an empty product or supplier box; after ShowDialog their
    ''' picked code and name are read back into the edit text boxes.
    ''' </summary>
    Dim oFormProduto As frmConsultaProdutos
    Dim oFormPessoas As frmConsultaPessoas
    'Instanciando a Entidade do Produto
    Private _PRODUTO As PRODUTO
    ''' <summary>
    ''' Entities filled in DadosCadastro and handed to ObterRelacaoClientesBo; only the Pessoa gets
    ''' an id and type, the other three are passed empty.
    ''' </summary>
    Private _PESSOA As Pessoa
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor
    Private _Cliente As Cliente
    'Variáveis Públicas do Projeto
    Public dtConfigGeral As DataTable
    'Variáveis Públicas do Projeto
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    ''' <summary>
    ''' Window drag state shared by the three MouseDown/MouseMove/MouseUp handler sets. mousex and
    ''' mousey hold the cursor's offset from the form's top-left corner, taken at MouseDown.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    ''' <summary>
    ''' The same drag logic is wired to PictureBox1, NsLabel1 and SolarBarraMenu so the window can
    ''' be moved from any of them. MouseUp ends the drag so later mouse moves no longer move the
    ''' form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' Keeps the grab offset constant: with Left 100 and the cursor pressed at X 130, mousex is
        ' 30; moving the cursor to X 200 sets Left to 170.
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records where inside the form the mouse was pressed, so the form does not jump under the
    ''' cursor when dragging starts.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True   'Sets drag to true when mouse is held down
        mousex = Cursor.Position.X - Me.Left   'Sets variable mousex
        mousey = Cursor.Position.Y - Me.Top    'Sets variable mousey
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True   'Sets drag to true when mouse is held down
        mousex = Cursor.Position.X - Me.Left   'Sets variable mousex
        mousey = Cursor.Position.Y - Me.Top    'Sets variable mousey
    End Sub
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True   'Sets drag to true when mouse is held down
        mousex = Cursor.Position.X - Me.Left   'Sets variable mousex
        mousey = Cursor.Position.Y - Me.Top    'Sets variable mousey
    End Sub


    ''' <summary>
    ''' Looks up one product by its code and writes "code  name" into txtCProd; called when Enter is
    ''' pressed in txtCProd with a numeric prefix. Any failure, including no match, is shown in a
    ''' message box and leaves txtCProd unchanged.
    ''' </summary>
    Sub DadosProduto(ByVal Cprod As Integer)
        Try
            _ObterRelacaoProduto = New ObterRelacaoProdutosBo

            'Alimentando a entidade com o Parâmetro
            Me._PRODUTO = New PRODUTO
            Me._PRODUTO.CProd = Cprod
            'Passando a entidade para a Classe que fará a pesquisa
            _ObterRelacaoProduto._PRODUTO = Me._PRODUTO
            Dim _dtt As New DataTable
            ' Only the column list and the word From are passed here; the rest of the statement is
            ' left to ObterRelacaoProdutos, which filters by the CProd placed on the entity above.
            _dtt = _ObterRelacaoProduto.ObterRelacaoProdutos("Select Fisico,Fiscal,Venda,VVista,VMinimo,vPromo,Cprod,NProd,Ref,Original From ")
            If _dtt Is Nothing Then
                Throw New ObterRelacaoProdutosExceptions
            End If

            If _dtt.Rows.Count = 0 Then
                Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & Cprod)
            End If
            ' Display format is code, two spaces, name; later readers take Val(Left(text, 5)) to
            ' get the code back, e.g. "00042  PARAFUSO" gives "00042" and then 42, so only codes
            ' of up to five digits round-trip.
            Me.txtCProd.Text = _dtt.Rows(0)("CProd").ToString().ZeroFill(5) + "  " + _dtt.Rows(0)("NProd").ToString()

        Catch ex As ObterRelacaoProdutosExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Produtos.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoProduto = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up one supplier by code and writes "code  name" into txtID, reusing the general people
    ''' query with the type fixed to suppliers. Used by Enter in txtID; errors and an empty result
    ''' end in a message box.
    ''' </summary>
    Sub DadosCadastro(ByVal CClifor As Integer)
        Try
            _ObterRelacaoClientes = New ObterRelacaoClientesBo
            '--------------------------------------------------------------------
            'Para aproveitar o método da classe que já temos e não precisar
            'Criar um Específico, apenas de Fornecedores, pois esta tela não
            'será usada para vincular XML de prestadores de Serviços ou de 
            'Funcionários será nesta chamada que podemos fazer o filtro
            'da pesquisa por Fornecedor.
            'Inicialziando a Entidade Fornecedor.
            _PESSOA = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            _PESSOA.IdClifor = CClifor
            ' Tipo "FOR" is the filter that limits the people query to suppliers.
            _PESSOA.Tipo = "FOR"

            '--------------------------------------------------------------------
            'Passando a entidade para a Classe que fará a pesquisa
            _ObterRelacaoClientes._Pessoa = _PESSOA
            _ObterRelacaoClientes._Fornecedor = _Fornecedor
            _ObterRelacaoClientes._Cliente = _Cliente
            _ObterRelacaoClientes._Funcionario = _Funcionario
            Dim _dtt As New DataTable
            ' The query is driven only by the entities set above; the text and object arguments
            ' are passed empty.
            _dtt = _ObterRelacaoClientes.ObterRelacaoClientes("", Nothing, "")
            If _ObterRelacaoClientes Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            End If
            If _dtt.Rows.Count = 0 Then
                Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & CClifor)
            End If
            Me.txtID.Text = _dtt.Rows(0)("CCLifor").ToString().ZeroFill(5) + "  " + _dtt.Rows(0)("NCLifor").ToString()

        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Fornecedores.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoProduto = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the product search dialog and copies the picked product into txtCProd. The wait
    ''' indicator is closed before ShowDialog so it does not stay up over the modal dialog, and
    ''' again in Finally in case building the form throws first.
    ''' </summary>
    Sub ChamaFormPesquisaProduto()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormProduto = New frmConsultaProdutos
            oFormProduto.dtConfigGeral = dtConfigGeral
            oFormProduto.usuario = usuario
            oFormProduto.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormProduto.ShowDialog()
            ' A code of 0 means nothing was picked, so cancelling the dialog keeps whatever
            ' txtCProd already held.
            If Val(oFormProduto._CProd) > 0 Then
                Me.txtCProd.Text = oFormProduto._CProd.ToString().ZeroFill(5) + "  " + oFormProduto._NProd.ToString()
            End If
            Me.txtCProd.SelectAll()
            Me.txtCProd.Focus()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as ChamaFormPesquisaProduto, for the supplier search dialog and txtID.
    ''' </summary>
    Sub ChamaFormPesquisaPessoas()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoas = New frmConsultaPessoas
            oFormPessoas.dtConfigGeral = dtConfigGeral
            oFormPessoas.usuario = usuario
            oFormPessoas.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormPessoas.ShowDialog()
            If Val(oFormPessoas.CClifor) > 0 Then
                Me.txtID.Text = oFormPessoas.CClifor.ToString().ZeroFill(5) + "  " + oFormPessoas.NClifor.ToString()
            End If
            Me.txtID.SelectAll()
            Me.txtID.Focus()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Validates the edit panel, inserts the supplier/product/supplier-code link and logs it.
    ''' Returns and also stores the outcome in retorno; btnNovo_Click reads retorno to decide
    ''' whether to leave save mode. Any exception is shown to the user and leaves retorno False
    ''' unless it happens after the insert succeeded.
    ''' </summary>
    Function GravarDados()
        retorno = False
        Try
            '*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-
            'Percorrendo todos os campos do Painel para Salvar se Estiver
            'Marcado algum campo de Obrigatório
            '*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-*-

            For Each ctrl As Control In Me.pnCadastros.Controls

                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim texto As SolarTextBox_ = ctrl
                    If texto.MEUObrigatorio = SolarTextBox_.Obrigatorio.Nao Then
                        If texto.Text.Trim = "" Then
                            Throw New AdicionarMonofasicosExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If

                End If
            Next
            Me._IncluirProdXML = New AdicionarProdXMLBo

            ' Both codes come from the five-character prefix of the "code  name" text, e.g. "00007
            ' DISTRIBUIDORA" gives supplier 7; the supplier product code is sent as typed,
            ' trimmed.
            retorno = _IncluirProdXML.AdicionarProdXML(CInt(Val(ExtencaoSolar.Left(Me.txtID.Text.Trim, 5))), CInt(Val(ExtencaoSolar.Left(Me.txtCProd.Text.Trim, 5))), Me.txtCProdForn.Text.Trim)
            If retorno = False Then
                Throw New AdicionarProdXMLExceptions("Não conseguimos completar a operação !!!.")
            End If
            ' Logging happens only after a successful insert. retorno is already True here, so a
            ' failure while logging still shows an error but reports success to the caller.
            Me._log = New Key.LOG.KeyLog
            Dim DadosLog As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            ' Pipe-separated record: description, application user code-name, Windows user name,
            ' then the current date and time.
            Me.msgLog = "Incluiu novo VÍNCULO DE PRODUTO XML: " + Me.txtID.Text.Trim + " -- " + Me.txtCProd.Text.Trim + " - " + Me.txtCProdForn.Text.Trim + "|" & Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            Me._log.Log(_pathApp & "\LOG\", Me.msgLog, DadosLog)
            Me._log = Nothing
            GC.Collect()
        Catch ex As AdicionarProdXMLExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, MetroMessageBoxIcon.Stop, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Me._IncluirProdXML = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function
    ''' <summary>
    ''' Deletes links in one of two modes: with apenasUM the single link shown in the edit text
    ''' boxes, otherwise every grid row whose "marcar" cell is ticked. Each successful delete is
    ''' logged separately. retorno ends as the result of the last delete attempted, so with no
    ''' ticked rows it stays False and btnExcluir_Click does not refresh the screen.
    ''' </summary>
    Function ExcluirRegistro(Optional apenasUM As Boolean = False)
        retorno = False
        'Alimentando a Entidade Produto
        Try
            If apenasUM = False Then
                If Me.gridProdXML.Rows.Count > 0 Then
                    For i = 0 To gridProdXML.Rows.Count - 1
                        Dim IDXml As Integer = 0
                        Dim Cprod As Integer = 0
                        Dim CProdForn As String = ""
                        ' A cell that was never ticked holds no value; CType of Nothing to Boolean
                        ' gives False, so such rows are skipped.
                        Dim marcado As Boolean = CType(gridProdXML.Rows(i).Cells("marcar").Value, Boolean)
                        ' Unreadable ID or CProd cells are silently ignored and leave the value at
                        ' 0 for the delete call.
                        Try
                            IDXml = gridProdXML.Rows(i).Cells("ID").Value.ToString().Trim
                            Cprod = gridProdXML.Rows(i).Cells("CProd").Value.ToString().Trim
                        Catch ex As Exception
                        End Try

                        ' This read sits outside the inner Try, so an empty CProdForn cell raises
                        ' into the outer Catch and stops the loop; rows deleted before it stay
                        ' deleted.
                        CProdForn = gridProdXML.Rows(i).Cells("CProdForn").Value.ToString().Trim
                        If marcado = True Then
                            Me._ExcluirProdXML = New ExcluirProdXMLBo

                            retorno = _ExcluirProdXML.ExcluirProdXML(IDXml, Cprod, CProdForn)
                            ' The first failed delete stops the loop, so later ticked rows are not
                            ' attempted.
                            If retorno = False Then
                                Throw New ExcluirMonofasicosExceptions("Não conseguimos completar a operação !!!.")
                            End If
                            Me._log = New Key.LOG.KeyLog
                            Dim DadosLog As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                            Me.msgLog = "Excluiu VÍNCULOS DE PRODUTOS XML " & Cprod & " FORNECEDOR / VÍNCULO : " & IDXml & " - " & CProdForn & "|" & Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            Me._log.Log(_pathApp & "\LOG\", Me.msgLog, DadosLog)
                            Me._log = Nothing
                            GC.Collect()
                        End If
                    Next
                End If
            Else
                Dim IDXml As Integer = 0
                Dim Cprod As Integer = 0
                Dim CProdForn As String = ""

                ' In single mode the id comes from txtID's five-character prefix, which holds the
                ' supplier code copied from the grid's ID column or from DadosCadastro.
                IDXml = CInt(Val(ExtencaoSolar.Left(Me.txtID.Text.ToString().Trim, 5)))
                Cprod = CInt(Val(ExtencaoSolar.Left(Me.txtCProd.Text.ToString().Trim, 5)))
                CProdForn = Me.txtCProdForn.Text.Trim
                ' Without a product code there is nothing to identify the link, so the delete is
                ' refused before calling the business object.
                If Val(Cprod) = 0 Then
                    Throw New ExcluirProdXMLExceptions("Você precisa selecionar antes um Produto para prosserguir !!!.")
                End If
                Me._ExcluirProdXML = New ExcluirProdXMLBo

                retorno = _ExcluirProdXML.ExcluirProdXML(IDXml, Cprod, CProdForn)
                If retorno = False Then
                    Throw New ExcluirMonofasicosExceptions("Não conseguimos completar a operação !!!.")
                End If
                Me._log = New Key.LOG.KeyLog
                Dim DadosLog As String = Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Me.msgLog = "Excluiu VÍNCULOS DE PRODUTOS XML " & Cprod & " FORNECEDOR / VÍNCULO : " & IDXml & " - " & CProdForn & "|" & Me.usuario.CUsuario & "-" & Me.usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                Me._log.Log(_pathApp & "\LOG\", Me.msgLog, DadosLog)
                Me._log = Nothing
                GC.Collect()
            End If

        Catch ex As ExcluirMonofasicosExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, MetroMessageBoxIcon.Stop, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Resets the edit panel and the button state machine. With Limpar it blanks every
    ''' SolarTextBox_ and unticks every CheckBox directly on pnCadastros; it always puts btnNovo
    ''' back to "&amp;Novo" with Tag "nao" so the next click starts a new record, disables Excluir,
    ''' and switches to the given tab page.
    ''' </summary>
    Sub LimparControles(Optional Limpar As Boolean = False, Optional pagina As Integer = 0)
        'Limpando os Controles
        If Limpar = True Then

            For Each Controle As Control In pnCadastros.Controls
                If TypeOf Controle Is SolarTextBox_ Then
                    Dim t As SolarTextBox_ = Controle
                    If Limpar = True Then
                        t.Text = ""
                    End If
                End If
            Next
            For Each Controle As Control In pnCadastros.Controls
                If TypeOf Controle Is CheckBox Then
                    Dim t As CheckBox = Controle
                    If Limpar = True Then
                        t.Checked = False
                    End If
                End If
            Next
        End If

        'Liberando o Botão Novo
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.Enabled = True

        Me.btnPesquisar.Enabled = True
        Me.btnExcluir.Enabled = False
        Me.btnNovo.Tag = "nao"
        Me.btnPesquisar.Tag = "nao"
        Me.btnExcluir.Tag = "nao"

        'Selecionando a Página do Tabcontrol
        tabNCM.SelectedIndex = pagina
    End Sub
    ''' <summary>
    ''' Loads this user's permission row for the "PRODUTOS" module into permissaoUsuario, which
    ''' btnNovo_Click reads as Permis02 and btnExcluir_Click as Permis04 through Rows(0). On any
    ''' failure a message is shown and permissaoUsuario stays Nothing.
    ''' </summary>
    Function ChecarPermissaoUsuarioModulo() As DataTable
        'Verificando as permissões de operação do Usuário com relação ao 
        'Módulo de Produtos.
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "PRODUTOS", 0)
        Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", MetroMessageBoxIcon.Stop, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
    ''' <summary>
    ''' Copies grid row linha into the edit text boxes and switches to edit mode with Excluir
    ''' enabled. A header click arrives as row -1 and is ignored. Clicks on column 5 (the tick
    ''' column handled in CellMouseClick) do not load the row, so ticking rows for bulk delete keeps
    ''' the user on the search tab; saltar False validates the row without loading it.
    ''' </summary>
    Sub ObterDadosLinhaSelecionada(linha As Integer, Optional saltar As Boolean = True, Optional coluna As Integer = 0)
        If Val(linha) < 0 Then
            Exit Sub
        End If
        Try
            'Aqui estamos testando se a linha tem conteúdo
            Dim teste As Integer = Me.gridProdXML.Rows(linha).Cells("Cprod").Value

            If Val(teste) > 0 Then
                Try
                    If coluna = 5 Then
                        Exit Sub
                    End If
                    If Not saltar Then
                        Exit Sub
                    End If
                    Me.btnPesquisar.Tag = "sim"
                    Me.btnNovo.Enabled = False
                    Me.btnNovo.Tag = "nao"
                    Me.btnExcluir.Enabled = True
                    Me.pnCadastros.Enabled = True

                    'Trazendo os dados para os text-Boxes do snapshot do grid,
                    'pois o usuário pode ter alterado os dados, mas não sido
                    'gravados no banco.

                    Me.txtCProd.Text = teste.ToString().ZeroFill(5) + "  " + Me.gridProdXML.Rows(linha).Cells("NProd").Value.ToString()
                    ' The grid's ID column is shown with NClifor, so it carries the supplier code
                    ' that ExcluirRegistro(True) later reads back from txtID.
                    Me.txtID.Text = Me.gridProdXML.Rows(linha).Cells("ID").Value.ToString().ZeroFill(5) + "  " + Me.gridProdXML.Rows(linha).Cells("NClifor").Value.ToString()

                    Me.txtCProdForn.Text = Me.gridProdXML.Rows(linha).Cells("CProdForn").Value.ToString()
                    ' pnCadastros was just enabled, so this always starts tm2, which moves focus
                    ' to txtCProd on its first tick after the tab switch below has taken effect.
                    If Me.pnCadastros.Enabled Then
                        tm2.Enabled = True
                    End If
                    tabNCM.SelectedIndex = 1
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações do cadastro selecionado.", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", MetroMessageBoxIcon.Stop, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                ' A tick-column click on a row without product data still opens delete mode,
                ' matching what CellMouseClick does when a tick is set.
                If coluna = 5 Then
                    Me.btnPesquisar.Tag = "sim"
                    Me.btnNovo.Enabled = False
                    Me.btnNovo.Tag = "nao"
                    Me.btnExcluir.Enabled = True
                    Me.pnCadastros.Enabled = True
                End If

            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            If coluna = 5 Then
                Me.btnPesquisar.Tag = "sim"
                Me.btnNovo.Enabled = False
                Me.btnNovo.Tag = "nao"
                Me.btnExcluir.Enabled = True
                Me.pnCadastros.Enabled = True
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the grid from the filter in txtParametro, using only the checked option: supplier
    ''' code, supplier product code, or product code. Unchecked filters go as 0 or empty, and
    ''' numeric ones pass through Val, so "42abc" searches 42 and empty text searches 0.
    ''' </summary>
    Sub Relaciona()
        ' Clearing the binding first means a failed query leaves the grid empty and the message
        ' label visible.
        Me.gridProdXML.DataSource = Nothing
        Try

            Dim cprod As Integer = 0
            Dim Cclifor As Integer = 0
            Dim Cprodforn As String = ""
            If optCClifor.Checked Then
                Cclifor = CInt(Val(Me.txtParametro.Text.Trim))
            End If

            If optCProdForn.Checked Then
                Cprodforn = Me.txtParametro.Text.Trim
            End If

            If optCProd.Checked Then
                cprod = CInt(Val(Me.txtParametro.Text.Trim))
            End If
            Me._ObterRelacaoProdXML = New ObterRelacaoProdXMLBo


            Dim _dtt As New DataTable
            _dtt = _ObterRelacaoProdXML.ObterProdXML(Cclifor, cprod, Cprodforn)
            If _dtt Is Nothing Then
                Throw New ObterRelacaoProdXMLExceptions
            End If
            ' Styles are applied before binding; with AutoGenerateColumns False only the columns
            ' defined on the grid show data from the table.
            PFormataGridView()
            Me.gridProdXML.DataSource = _dtt
        Catch ex As ObterRelacaoProdXMLExceptions

            VerificaDadosDataGrid()
        Finally
            ' Runs in Finally so the "no records" label is updated on every path; exceptions other
            ' than ObterRelacaoProdXMLExceptions still reach the caller after this.
            VerificaDadosDataGrid()
        End Try
    End Sub
    ''' <summary>
    ''' Shows lblMensagem only while the grid has no rows.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If Me.gridProdXML.RowCount = 0 Then
            Me.lblMensagem.Visible = True
        Else
            Me.lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sets header, cell and alternating-row styles on gridProdXML; called from Relaciona before
    ''' each binding.
    ''' </summary>
    Private Sub PFormataGridView()

        With Me.gridProdXML

            '*-*-*-*-*-*-*-*-*-*-*-
            'Formatando o DataGrid
            '*-*-*-*-*-*-*-*-*-*-*-
            'Não gera colunas automaticamente, serão as mesmas colunas 
            'do DataTable pesquisado
            .AutoGenerateColumns = False
            'Trocando o cabeçalho do Grid
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            'Definindo uma linha para o Grd
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Draws a 1-based, zero-padded row number in each row header. The padding matches the digits
    ''' of the row count: with 150 rows, row index 6 is drawn as "007".
    ''' </summary>
    Private Sub gridProdXML_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles gridProdXML.RowPostPaint

        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            'Ajusta os caracteres do dataGrid
            While strRowNumber.Length < gridProdXML.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim newSize As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            ' The header only grows, to the text width plus 20 pixels, so the widest number ever
            ' drawn fits and the width never shrinks back.
            If gridProdXML.RowHeadersWidth < CInt(newSize.Width + 20) Then
                gridProdXML.RowHeadersWidth = CInt(newSize.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            ' Desenha a numeração das linhas
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - newSize.Height) / 2))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter loads the first row as if its first cell were clicked; column 0 is not the tick
    ''' column, so the row is copied into the edit tab. Up on the first row hands focus back to the
    ''' search box, the reverse of Down in txtParametro_KeyDown.
    ''' </summary>
    Private Sub gridProdXML_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles gridProdXML.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.gridProdXML.Rows.Count > 0 Then
                Me.gridProdXML.CurrentCell = Me.gridProdXML.Rows(0).Cells(0)
                gridProdXML_CellClick(Me.gridProdXML, New DataGridViewCellEventArgs(0, 0))
            End If

        ElseIf e.KeyCode = Keys.Up Then
            If Me.gridProdXML.CurrentCell.RowIndex = 0 Then
                Me.txtParametro.Focus()
                Me.txtParametro.SelectAll()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Toggles the tick in column 5 by hand on each mouse click. An empty cell converts to False,
    ''' so the first click ticks it. The first tick also turns on delete mode when Excluir is still
    ''' disabled; unticking does not turn it off again.
    ''' </summary>
    Private Sub gridProdXML_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles gridProdXML.CellMouseClick

        If e.RowIndex >= 0 AndAlso Not Me.gridProdXML.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 5 Then

                Dim valorAtual As Boolean = CType(Me.gridProdXML.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, Boolean)
                If valorAtual = True Then
                    valorAtual = False
                ElseIf valorAtual = False Then
                    valorAtual = True
                    If Me.btnExcluir.Enabled = False Then
                        Me.btnPesquisar.Tag = "sim"
                        Me.btnNovo.Enabled = False
                        Me.btnNovo.Tag = "nao"
                        Me.btnExcluir.Enabled = True
                        Me.pnCadastros.Enabled = True
                    End If
                End If

                Me.gridProdXML.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = valorAtual
            End If
        End If
    End Sub

    ''' <summary>
    ''' A mouse click raises both this and CellMouseClick; passing the column lets
    ''' ObterDadosLinhaSelecionada skip loading the row for the tick column.
    ''' </summary>
    Private Sub gridProdXML_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridProdXML.CellClick
        ObterDadosLinhaSelecionada(e.RowIndex, True, e.ColumnIndex)
    End Sub

    ''' <summary>
    ''' Down moves from the search box into the grid's first cell without loading the row; Enter in
    ''' the grid then loads it.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            If Me.gridProdXML.Rows.Count > 0 Then
                Me.gridProdXML.CurrentCell = Me.gridProdXML.Rows(0).Cells(0)
                Me.gridProdXML.Focus()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Prepares the form: clears the panel, shows the user and version, loads permissions before
    ''' any button can be used, and fills the grid with an unfiltered search. Focus is set later by
    ''' tm1 so it runs after the form is shown.
    ''' </summary>
    Private Sub frmNCM_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' This is a shared property, so it turns off cross-thread call checks for every form in
        ' the process, not just this one.
        Form.CheckForIllegalCrossThreadCalls = False

        LimparControles(True, 0)
        'Exibindo o usuário
        Me.lblUsuario.Text += Me.usuario.NUsuario.ToString()
        'Exibindo a versão do aplicativo
        Try
            Dim aVer As Version = My.Application.Info.Version
            ' If the company data is not set, building this text throws and the Catch falls back
            ' to the version alone.
            Me.lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() + " - CONECTADO : " + Me.DadosEmpresaLogada.CGC + "-" + Me.DadosEmpresaLogada.Fant
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try
        'Checando a permissão do Usuário sobre este Formulário
        ChecarPermissaoUsuarioModulo()
        'Definindo a página inicial do Controle
        tabNCM.SelectedIndex = 0

        Relaciona()
        Me.fade_in()
        Me.tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' One-shot timer: disables itself, then puts focus in the search box when the search tab is
    ''' showing.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As System.Object, e As System.EventArgs) Handles tm1.Tick

        tm1.Enabled = False
        'Definindo o Foco do Cursor
        If tabNCM.SelectedIndex = 0 Then
            Me.txtParametro.Focus()
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer started when the edit tab opens; focuses txtCProd once the tab switch has
    ''' been processed.
    ''' </summary>
    Private Sub tm2_Tick(sender As System.Object, e As System.EventArgs) Handles tm2.Tick

        tm2.Enabled = False
        'Definindo o Foco do Cursor
        Me.txtCProd.Focus()
    End Sub
    ''' <summary>
    ''' Raises Opacity in steps of 0.5 with a 2 ms pause and a repaint each time: 0, 0.5, 1.0, then
    ''' the counter reaches 1.5 and the loop ends. It runs on the UI thread, so the form is busy
    ''' during the steps.
    ''' </summary>
    Sub fade_in()
        Dim counter As Double
        counter = 0.0
        Do
            Me.Opacity = counter
            Me.Refresh()
            Threading.Thread.Sleep(2)
            counter += 0.5
        Loop Until counter > 1.1

    End Sub

    ''' <summary>
    ''' Searches as the user types, but only once the text is at least as long as the length stored
    ''' under key 61 in dtConfigGeral, or when the text is emptied. With Dados "13", typing "789"
    ''' does not search; the 13th character does, and clearing the box lists everything again. If
    ''' key 61 is missing, the limit is 0 and every change searches.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As System.EventArgs) Handles txtParametro.TextChanged
        Try
            'Esta Constante que não muda traz o array
            'onde a 61 Chaves selecionará a condição da chave do helper
            Dim _tamanhoCODBarras As Integer = 0
            Dim sql As String = "CHAVE = 61"
            Dim dv As New DataView(dtConfigGeral)

            'Aplicando um filtro para trazer para o DataView apenas as informações
            'da chave pesquisada.
            dv.RowFilter = sql
            If dv.Count > 0 Then

                ' The Dados string is converted implicitly to Integer; a non-numeric value throws
                ' here.
                _tamanhoCODBarras = dv(0).Row("Dados").ToString()
            End If

            If Me.txtParametro.Text.Trim.Length >= _tamanhoCODBarras OrElse Me.txtParametro.Text.Trim.Length = 0 Then

                Relaciona()
            End If
        Catch ex As ObterOperacoesInternasExceptions

            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & Me.txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", MetroMessageBoxIcon.Stop, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Each option click only selects and focuses the search text so the next typing replaces it;
    ''' changing the option does not re-run the search by itself.
    ''' </summary>
    Private Sub optCClifor_Click(sender As Object, e As System.EventArgs) Handles optCClifor.Click
        Me.txtParametro.SelectAll()
        Me.txtParametro.Focus()
    End Sub

    Private Sub optCProdForn_Click(sender As Object, e As System.EventArgs) Handles optCProdForn.Click
        Me.txtParametro.SelectAll()
        Me.txtParametro.Focus()
    End Sub

    Private Sub optCProd_Click(sender As Object, e As System.EventArgs) Handles optCProd.Click
        Me.txtParametro.SelectAll()
        Me.txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Returns to search mode: clears and locks the edit panel, reloads the grid with the current
    ''' filter, shows the search tab and lets tm1 refocus the search box. Errors are not reported;
    ''' both Catch and Finally only close the wait indicator.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btnPesquisar.Click
        Try
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")
            LimparControles(True, 0)
            Me.pnCadastros.Enabled = False
            Relaciona()
            Me.btnPesquisar.Tag = "sim"
            'Esta é a página padrão da área de pesquisa
            tabNCM.SelectedIndex = 0
            tm1.Enabled = True
            Me.txtParametro.SelectAll()
            ' Checked after the reload, so it sets the filter used by the next search, not the one
            ' just run.
            Me.optCProd.Checked = True
        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Checks the delete permission, asks for confirmation, then deletes either the record on the
    ''' edit tab or the ticked grid rows, depending on which tab is showing. On success it resets
    ''' the form and reloads the grid.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluir.Click
        If CType(permissaoUsuario.Rows(0)("Permis04"), Boolean) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBoxIcon.Stop, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", MetroMessageBoxIcon.Question, MetroMessageBoxButtons.OK, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        ' Only No cancels; any other dialog result falls through and goes on with the delete.
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes

            Case Windows.Forms.DialogResult.No
                Me.btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
        End Select

        Me.btnExcluir.Tag = "sim"
        If Me.btnExcluir.Tag = "sim" Then
            If tabNCM.SelectedIndex = 1 Then
                ExcluirRegistro(True)
            Else
                ExcluirRegistro()
            End If
            ' retorno is the field set by ExcluirRegistro; False means nothing was deleted, so the
            ' form is left as it is.
            If retorno = True Then

                LimparControles(True, 0)
                Relaciona() 'Atualizando o Grid
                ' Clearing a non-empty search box raises TextChanged, whose empty-text rule runs
                ' Relaciona once more.
                Me.txtParametro.Text = ""
                tabNCM.SelectedIndex = 0 'Alternando para a página de Visualização Geral
                Me.pnCadastros.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-step button driven by Tag. With "nao" it checks the insert permission, clears the panel,
    ''' opens the edit tab and turns into "&amp;Salvar" with Tag "sim". With "sim" it saves; on
    ''' success LimparControles puts it back to "&amp;Novo"/"nao", and on failure it stays in save
    ''' mode so the user can correct the data. Permis02 is checked on both clicks.
    ''' </summary>
    Private Sub btnNovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNovo.Click
        If CType(permissaoUsuario.Rows(0)("Permis02"), Boolean) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBoxIcon.Stop, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If Me.btnNovo.Tag = "nao" Then

            'Limpando o formulário
            LimparControles(True, 1)
            Me.btnNovo.Tag = "sim"
            Me.pnCadastros.Enabled = True

            'Definindo o Foco do Cursor
            tm2.Enabled = True
            Me.btnNovo.Text = "&Salvar"

            'Salvando o Registro
        ElseIf Me.btnNovo.Tag = "sim" Then
            GravarDados()
            If retorno = True Then
                LimparControles(True, 0)
                'Preparando o Comndo Novo
                Me.pnCadastros.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' In save mode, Enter in the last field sends focus to btnNovo through the text box's
    ''' PassaFoco settings, so a second Enter saves.
    ''' </summary>
    Private Sub txtCProdForn_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCProdForn.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.btnNovo.Tag = "sim" Then
                Me.txtCProdForn.MEUPassaFoco = SimNao.Sim
                Me.txtCProdForn.PassaFoco = Me.btnNovo
                Me.btnNovo.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the panel, locks it and leaves btnNovo in "&amp;Novo" mode ready for a new record.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As System.Object, e As System.EventArgs) Handles btnLimpar.Click
        LimparControles(True, 0)
        Me.pnCadastros.Enabled = False
        Me.btnNovo.Focus()
    End Sub
    Private Sub txtID_TextChanged(sender As System.Object, e As EventArgs) Handles txtID.TextChanged

    End Sub

    ''' <summary>
    ''' Enter with a numeric code prefix looks the product up and rewrites the box as "code  name";
    ''' an empty box opens the product search dialog. Text that starts with a non-digit, such as
    ''' "abc", gives Val 0 and ends in the "Selecione antes um Produto" message.
    ''' </summary>
    Private Sub txtCProd_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCProd.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim codigo As Integer = 0
            If Me.txtCProd.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(Me.txtCProd.Text.Trim, 5)) > 0 Then
                        codigo = CInt(Val(ExtencaoSolar.Left(Me.txtCProd.Text.Trim, 5)))
                        DadosProduto(codigo)

                    Else
                        If Val(ExtencaoSolar.Left(Me.txtCProd.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaProduto()
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Produto.", MetroMessageBoxIcon.Stop, MetroMessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End Try

            Else
                ChamaFormPesquisaProduto()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Title-bar buttons: the first closes the form, the second minimizes it.
    ''' </summary>
    Private Sub NsControlButton1_Click(sender As System.Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Same flow as txtCProd_KeyDown for the supplier: a numeric prefix runs DadosCadastro, an
    ''' empty box opens the people search dialog, and any other text shows the "Selecione antes um
    ''' Fornecedor" message.
    ''' </summary>
    Private Sub txtID_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim codigo As Integer = 0
            If Me.txtID.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(Me.txtID.Text.Trim, 5)) > 0 Then
                        codigo = CInt(Val(ExtencaoSolar.Left(Me.txtID.Text.Trim, 5)))
                        DadosCadastro(codigo)

                    Else
                        If Val(ExtencaoSolar.Left(Me.txtID.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoas()
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Fornecedor.", MetroMessageBoxIcon.Stop, MetroMessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End Try

            Else
                ChamaFormPesquisaPessoas()
            End If

        End If
    End Sub
End Class
