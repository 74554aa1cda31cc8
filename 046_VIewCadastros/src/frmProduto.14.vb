' Part of the product form: it looks up suppliers, fills the product suggestion list, runs the
' product search while the user types or presses keys, loads product details from the result list,
' and reads and saves search settings at startup. The suppliers are found through a search dialog
' or by code, and each one is written into a text box as the code run through ZeroFill with width
' 5, two spaces, then the name. Load reads configuration keys from dtConfigGeral through the
' shared form fields dv and filtro, adds keys that are missing, and sets the PIS/COFINS defaults
' and the search mode. The search handlers later reuse dv and filtro to read key 61, the minimum
' text length before a search runs. The mode click handlers save keys 196 and 625 and reload
' dtConfigGeral. dv was built in Load over the table that existed then and does not follow a later
' reassignment of dtConfigGeral.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core

Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form

#Region "FORNECEDOR"

    ''' <summary>
    ''' Opens the person search dialog with the configuration, user and company passed in, then
    ''' copies the chosen supplier into txtCForn.
    ''' </summary>
    Public Sub ChamaFormPesquisaFornecedor()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormFornec = New frmConsultaPessoas With {
                .dtConfigGeral = dtConfigGeral,
                .usuario = usuario,
                .DadosEmpresaLogada = DadosEmpresaLogada
            }

            ' The wait banner is closed before ShowDialog because the dialog blocks until the user
            ' closes it. Finally closes it again so the banner also goes away when building the
            ' form throws.
            Wait.BLL.Wait.Close()

            oFormFornec.ShowDialog()

            ' Val gives 0 for empty or non-numeric text, so a dialog closed without a choice
            ' leaves txtCForn unchanged.
            If Val(oFormFornec.CClifor) > 0 Then
                txtCForn.Text = ZeroFill(oFormFornec.CClifor.ToString, 5) & "  " & oFormFornec.NClifor.ToString
            End If

            ' Selecting the text lets the user overwrite it at once after returning from the
            ' dialog.
            txtCForn.SelectAll()
            txtCForn.Focus()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads one supplier by code. When bytqCampo is 0 the result goes to txtCForn, otherwise to
    ''' txtUltimoFornecedor. New, empty entity objects are attached to the business object on each
    ''' call, and the only value this method sets on them is IdClifor.
    ''' </summary>
    Public Sub DadosDaFornecedor(ByVal CClifor As Integer, Optional ByVal bytqCampo As Integer = 0)
        Try
            _ObterRelacaoClientes = New Cadastro.BLL.ObterRelacaoClientesBo

            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor

            _Pessoa.IdClifor = CClifor

            _ObterRelacaoClientes._Pessoa = _Pessoa
            _ObterRelacaoClientes._Cliente = _Cliente
            _ObterRelacaoClientes._Funcionario = _Funcionario
            _ObterRelacaoClientes._Fornecedor = _Fornecedor

            ' The query call gets empty strings and Nothing as arguments, so the code set on
            ' _Pessoa above is the only criterion supplied here.
            dtPessoa = _ObterRelacaoClientes.ObterRelacaoClientes("", Nothing, "")

            ' A null or empty result writes the placeholder text into whichever box bytqCampo
            ' selects, so that box never keeps the previous supplier.
            If dtPessoa Is Nothing OrElse dtPessoa.Rows.Count = 0 Then
                If bytqCampo = 0 Then
                    txtCForn.Text = "SEM DADOS PARA INFORMAR"
                Else
                    txtUltimoFornecedor.Text = "SEM DADOS PARA INFORMAR"
                End If
            Else
                If bytqCampo = 0 Then
                    ' Only the first returned row is used, read from the CCLifor and NCLifor
                    ' columns.
                    txtCForn.Text = ZeroFill(dtPessoa.Rows(0)("CCLifor").ToString(), 5) & "  " & dtPessoa.Rows(0)("NCLifor").ToString()
                Else
                    txtUltimoFornecedor.Text = ZeroFill(dtPessoa.Rows(0)("CCLifor").ToString(), 5) & "  " & dtPessoa.Rows(0)("NCLifor").ToString()
                End If

            End If

        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            ' The lookup-specific exception gets a fixed support message; any other exception
            ' shows its own message.
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros de fornecedores em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every path, so the business object is released even after an error.
            _ObterRelacaoClientes = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

#Region "                             RELAÇÃO PRODUTOS"

#Region "DADOS CONFIME FILTRO"


    ''' <summary>
    ''' Fills the drop-down list lstDados under txtRef or txtNProd with matching products. The list
    ''' takes the width of the chosen box and five times txtRef's height in both cases. Only one of
    ''' sRef and sNProd gets the search text and the other stays empty. For any other OqueBusco
    ''' value both stay empty, CampoBusco stays blank and the list is not moved.
    ''' </summary>
    Public Sub DadosProdutosPadrao(oque As OqueBusco, textoParaBusca As String)
        Dim CampoBusco As String = ""
        Try
            ' Unbinding first keeps stale rows from showing if the query fails or returns nothing.
            lstDados.DataSource = Nothing
            Dim sRef As String = ""
            Dim sNProd As String = ""

            Select Case oque
                Case OqueBusco.Ref
                    CampoBusco = "Ref"
                    sRef = textoParaBusca
                    lstDados.Location = New Point(txtRef.Left, txtRef.Top + txtRef.Height + 1)
                    lstDados.Size = New Size(txtRef.Width, txtRef.Height * 5)
                Case OqueBusco.NProd
                    CampoBusco = "NProd"
                    sNProd = textoParaBusca
                    lstDados.Location = New Point(txtNProd.Left, txtNProd.Top + txtNProd.Height + 1)
                    lstDados.Size = New Size(txtNProd.Width, txtRef.Height * 5)
            End Select

            Dim dt As New DataTable

            _ObterRelacaoProdutos_2Bo = New Cadastro.BLL.ObterRelacaoProdutos_2Bo

            ' Arguments are positional. The fourth carries the product name text and the fifth the
            ' reference, so swapping them changes which column is filtered.
            dt = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(LinhaConexao, _
                        "Select Fisico,Fiscal,Venda,VVista,VMinimo,vPromo,Cprod,NProd,Ref,Original From " _
                        , 0, sNProd, sRef, "", "", "", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", _
                         Nothing, "", False, Nothing, Nothing, 0)

            ' An empty or null result hides the list instead of showing an empty drop-down.
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                lstDados.Visible = False
                lstDados.DataSource = Nothing
            Else
                If lstDados.Visible = False Then
                    lstDados.Visible = True
                End If
                ' The members are set before DataSource so the list binds once with the right
                ' display column. ValueMember CProd makes SelectedValue the product code in both
                ' modes.
                Select Case oque
                    Case OqueBusco.NProd
                        lstDados.DisplayMember = "NProd"
                        lstDados.ValueMember = "CProd"
                    Case OqueBusco.Ref
                        lstDados.DisplayMember = "Ref"
                        lstDados.ValueMember = "CProd"
                End Select
                lstDados.DataSource = dt

            End If

        Catch ex As Cadastro.BLL.ObterRelacaoProdutosExceptions
            ' Only the product-lookup exception is handled here; other exceptions go to the
            ' caller. The title shows the field and the trimmed text, for example "NProd=abc".
            lstDados.DataSource = Nothing
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os Dados pelo parâmetro : " & CampoBusco & "=" & textoParaBusca.Trim(), ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Releases the business object on every path, including after the handled exception.
            _ObterRelacaoProdutos_2Bo = Nothing
            GC.Collect()
            GC.Collect()

        End Try
    End Sub


#End Region

#End Region

#Region "FILTRAR A PESQUISA"
    ''' <summary>
    ''' Choosing any of the first-parameter options (code, name, brand, reference, original) returns
    ''' focus to txtParametro with its text selected, ready to be overwritten.
    ''' </summary>
    Private Sub optCProd_Click(sender As Object, e As EventArgs) Handles optCProd.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optNProd_Click(sender As Object, e As EventArgs) Handles optNProd.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optMarca_Click(sender As Object, e As EventArgs) Handles optMarca.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optRef_Click(sender As Object, e As EventArgs) Handles optRef.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optOriginal_Click(sender As Object, e As EventArgs) Handles optOriginal.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' The location and observation options use the second box, txtParametro2.
    ''' </summary>
    Private Sub optLocal_Click(sender As Object, e As EventArgs) Handles optLocal.Click
        txtParametro2.SelectAll()
        txtParametro2.Focus()
    End Sub

    Private Sub optObs_Click(sender As Object, e As EventArgs) Handles optObs.Click
        txtParametro2.SelectAll()
        txtParametro2.Focus()
    End Sub


    ''' <summary>
    ''' Clearing txtParametro2 raises its TextChanged event, which (outside Enter mode) runs the
    ''' search again and then calls txtParametro_TextChanged because the text is empty.
    ''' </summary>
    Private Sub chkNao_Click(sender As Object, e As EventArgs) Handles chkNao.Click
        txtParametro2.Text = ""
    End Sub


    ''' <summary>
    ''' F8 cycles the first-parameter options: code, name, brand, reference, original, then back to
    ''' code. If none of these is checked, F8 does nothing. F2 acts as the price button. F9 cycles
    ''' chkNao, location, observation, person, then back to chkNao.
    ''' </summary>
    Private Sub frmProduto_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F8 Then
            If optCProd.Checked = True Then
                optNProd.Checked = True
            ElseIf optNProd.Checked = True Then
                optMarca.Checked = True
            ElseIf optMarca.Checked = True Then
                optRef.Checked = True
            ElseIf optRef.Checked = True Then
                optOriginal.Checked = True
            ElseIf optOriginal.Checked = True Then
                optCProd.Checked = True
            End If

        End If

        If e.KeyCode = Keys.F2 Then
            btnPreco_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.F9 Then
            If chkNao.Checked Then
                optLocal.Checked = True
            ElseIf optLocal.Checked Then
                optObs.Checked = True
            ElseIf optObs.Checked = True Then
                optpessoa.Checked = True
            ElseIf optpessoa.Checked = True Then
                chkNao.Checked = True
            End If
        End If
    End Sub


#End Region

#Region "PESQUISA"

    ''' <summary>
    ''' In Enter mode this only shows the prompt and returns, leaving the search to the Enter key in
    ''' txtParametro_KeyDown. Otherwise it searches once the trimmed text is at least as long as key
    ''' 61. For example, with key 61 = 3, "ab" skips the search and "abc" runs it. Without key 61,
    ''' Chave stays 0 and every change searches.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            If optEnterS.Checked = True Then
                lblResult.Visible = True
                lblResult.Text = "Pressione ENTER para BUSCAR."
                Return
            End If

            Dim Chave As Integer = 0


            lstResultado.Items.Clear()
            lstResultado.Items.Clear()
            lstResultado.Items.Clear()
            lstResultado.Refresh()

            ' dv and filtro are shared form fields, so this replaces whatever filter Load or
            ' another handler left on dv.
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                Chave = dv(0).Row("Dados").ToString()
            End If

            If txtParametro.Text.Trim.Length >= Chave Then
                RelacaoViewProdutosSemCamadas()
            End If
            ' When rows exist, the first grid cell is made current so Down and Enter act on the
            ' first product.
            If dgProdutos.Rows.Count > 0 Then
                dgProdutos.CurrentCell = dgProdutos(0, 0)
                lblMensagem.Visible = False
            End If


            ' Checked after the search, so clearing the box always ends with an unbound grid and
            ' the message visible, even when the 0-length rule ran a search.
            If txtParametro.Text = "" Then
                dgProdutos.DataSource = Nothing
                lblMensagem.Visible = True
            End If

        Catch ex As Cadastro.BLL.ObterRelacaoProdutosExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Same Enter-mode and key 61 length rules as the first box, applied to txtParametro2. After
    ''' the search, the first item of lstResultado is selected when the list has items.
    ''' </summary>
    Private Sub txtParametro2_TextChanged(sender As Object, e As EventArgs) Handles txtParametro2.TextChanged
        Try
            Dim Chave As Integer = 0
            If optEnterS.Checked = True Then
                lblResult.Visible = True
                lblResult.Text = "Pressione ENTER para BUSCAR."
                Return
            End If
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                Chave = dv(0).Row("Dados").ToString()
            End If

            If txtParametro2.Text.Trim.Length >= Chave Then
                RelacaoViewProdutosSemCamadas()
            End If

            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
                lblMensagem.Visible = False
            End If

            ' Clearing the second box runs the first box's handler, so the grid and message follow
            ' that handler's rules for txtParametro.
            If txtParametro2.Text = "" Then
                txtParametro_TextChanged(Nothing, Nothing)
                lblMensagem.Visible = True
            End If

        Catch ex As Cadastro.BLL.ObterRelacaoProdutosExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub


    ''' <summary>
    ''' Down moves to the first grid cell. Enter runs the search in Enter mode and keeps focus in
    ''' the box. Otherwise Enter acts as a double-click on column 0, row 0 of dgProdutos.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            If dgProdutos.Rows.Count > 0 Then
                dgProdutos.CurrentCell = dgProdutos(0, 0)
                dgProdutos.Focus()
            End If
        ElseIf e.KeyCode = Keys.Enter Then

            If optEnterS.Checked = True Then
                RelacaoViewProdutosSemCamadas()
                txtParametro.Focus()
                Return
            End If
            dgProdutos_DoubleClick(dgProdutos, New DataGridViewCellEventArgs(0, 0))
        End If
    End Sub


    ''' <summary>
    ''' In this box the Down key starts the search in Enter mode, and focus then goes to
    ''' txtParametro, not txtParametro2.
    ''' </summary>
    Private Sub txtParametro2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro2.KeyDown
        If e.KeyCode = Keys.Down Then
            If optEnterS.Checked = True Then
                RelacaoViewProdutosSemCamadas()
                txtParametro.Focus()
                Return
            End If
            If dgProdutos.Rows.Count > 0 Then
                dgProdutos.CurrentCell = dgProdutos(0, 0)
                dgProdutos.Focus()
            End If
        End If
    End Sub


#End Region

#Region "LISTA RESULTADO"

    ''' <summary>
    ''' The item text's first five characters, taken by ExtencaoSolar.Left and converted to Integer,
    ''' are used as the product code. A double-click loads the product with the flag True and
    ''' refreshes the grouped and similar lists for that code.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then
                Return
            Else
                Dim CodigoPro As Integer = ExtencaoSolar.Left(lstResultado.Text, 5)
                ObterDadosLinhaSelecionada(CodigoPro, True)
                RelacaoViewProdutosAgrupadosSemCamadas(CodigoPro)
                RelacaoViewProdutosSimilaresSemCamadas(CodigoPro)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A double-click on a similar product loads only its details with True. The grouped and
    ''' similar lists are left as they are, so the user can keep browsing the same similar list.
    ''' </summary>
    Private Sub lstSimilar_DoubleClick(sender As Object, e As EventArgs) Handles lstSimilar.DoubleClick
        If lstSimilar.Items.Count > 0 Then
            If lstSimilar.Text.Trim = "" Then
                Return
            Else
                Dim CodigoPro As Integer = ExtencaoSolar.Left(lstSimilar.Text, 5)
                ObterDadosLinhaSelecionada(CodigoPro, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A single click loads the details with the flag False and still refreshes the grouped and
    ''' similar lists.
    ''' </summary>
    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then
                Return
            Else
                Dim CodigoPro As Integer = ExtencaoSolar.Left(lstResultado.Text, 5)
                ObterDadosLinhaSelecionada(CodigoPro, False)
                RelacaoViewProdutosAgrupadosSemCamadas(CodigoPro)
                RelacaoViewProdutosSimilaresSemCamadas(CodigoPro)
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyUp fires after the list has moved its selection on an arrow key, so the details follow
    ''' keyboard navigation.
    ''' </summary>
    Private Sub lstResultado_KeyUp(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then
                Return
            Else
                Dim CodigoPro As Integer = ExtencaoSolar.Left(lstResultado.Text, 5)
                ObterDadosLinhaSelecionada(CodigoPro, False)
                RelacaoViewProdutosAgrupadosSemCamadas(CodigoPro)
                RelacaoViewProdutosSimilaresSemCamadas(CodigoPro)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter delegates to the double-click handler. KeyDown runs before the list handles the arrow,
    ''' so SelectedIndex 0 on Up means the selection is already at the top, and focus goes back to
    ''' the search box.
    ''' </summary>
    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

#End Region

#Region "LOAD "

    Private Sub frmProduto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This shared Control property turns off cross-thread access checks for every control in
        ' the process, not only this form.
        CheckForIllegalCrossThreadCalls = False
        LimparControles(True, 0)


        PFormataGridView()
        PFormataGridAnalise1()
        PFormataGridAnalise2()
        VerificaDadosDataGridAnalise1()
        VerificaDadosDataGridAnalise2()
        VerificaDadosGridView()
        lblUsuario.Text += usuario.NUsuario.ToString

        ' If reading the company data throws, the label still shows the assembly version, just
        ' without the company part.
        Try

            Dim ver As System.Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            ver = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        ChecarPermissaoUsuarioModulo()

        fade_in()
        Maximizar()

        ' tm1 is started here and handles the initial focus on its first tick, after Load has
        ' finished.
        tm1.Enabled = True

        ' A single DataView over dtConfigGeral is reused for every key below by changing filtro,
        ' and the search handlers keep using it for key 61.
        dv = New DataView(dtConfigGeral)
        filtro = "CHAVE = 592"
        dv.RowFilter = filtro

        ' formuladePreco is taken from key 592 only when the key exists and is positive.
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString()) > 0 Then
                formuladePreco = CInt(dv(0).Row("Dados").ToString())
            End If
        End If

        ' The insert is attempted both when key 592 is missing and when it holds 0 or less. On
        ' success formuladePreco stays 0, because the inserted value is not read back during this
        ' Load.
        If formuladePreco = 0 Then
            Try
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                Dim Inclui As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(592, "USAR PARA CALCULO DE CUSTO 1-SYRILIO 2-CAMPO NOVO", "1", False)
                If Inclui = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 592", "USAR PARA CALCULO DE CUSTO 1-SYRILIO 2-CAMPO NOVO" & vbCrLf & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                Else
                    formuladePreco = 0
                End If
            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        End If

        ' Keys 604 and 605 hold the default PIS and COFINS codes. Each is kept only when it is not
        ' empty.
        filtro = "CHAVE = 604"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            If dv(0).Row("Dados").ToString() <> "" Then
                _CSTPADRAOpIS = dv(0).Row("Dados").ToString()
            End If
        End If

        filtro = "CHAVE = 605"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If dv(0).Row("Dados").ToString() <> "" Then
                _cstpADRAOcOFINS = dv(0).Row("Dados").ToString()
            End If
        End If


        ' Both codes must be present. Each is run through ZeroFill with width 2 and searched with
        ' FindString, which returns the first item starting with that text. When no item matches,
        ' FindString returns -1, and setting that index clears the selection.
        If _CSTPADRAOpIS.Trim <> "" AndAlso _cstpADRAOcOFINS.Trim <> "" Then
            Dim i As Integer
            i = cboPIS.FindString(ZeroFill(_CSTPADRAOpIS.ToString(), 2))
            cboPIS.SelectedIndex = i

            i = cboPIS.FindString(ZeroFill(_cstpADRAOcOFINS.ToString(), 2))
            cboCOFINS.SelectedIndex = i
        End If

        ' CHAVE 607
        filtro = "CHAVE = 607"
        ' Key 607 is added with value "0" when missing. Its value is not otherwise used in this
        ' file.
        dv.RowFilter = filtro
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                Dim Inclui As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(607, "CLIENTE USA BALANÇA TOLEDO OU FILIZOLA", "0", False)
                If Inclui = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 607", "CLIENTE USA BALANÇA TOLEDO OU FILIZOLA" & vbCrLf & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                End If
            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        ' Key 179 = 1 selects refine mode and turns Enter mode off; any other value checks
        ' chkRefinaN. When the key is absent, neither option is changed.
        filtro = "CHAVE = 179"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString()) = 1 Then
                chkRefinaS.Checked = True
                optEnterS.Checked = False
            Else
                chkRefinaN.Checked = True
            End If
        End If


        filtro = "CHAVE = 196"
        ' This check runs after key 179, so chkRefinaN is checked whenever key 196 is 2, whatever
        ' key 179 holds.
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString()) = 2 Then
                chkRefinaN.Checked = True
            End If
        End If

        filtro = "CHAVE = 625"
        dv.RowFilter = filtro
        ' Key 625 is added with "0" when missing. When present and positive, Enter mode is turned
        ' on only if chkRefinaN is checked, with the prompt shown; otherwise both Enter options
        ' are cleared. Example: 196 = 2 and 625 = 1 gives Enter mode.
        If dv.Count = 0 Then
            Try
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                Dim Inclui As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(625, "USAR ENTER QUANDO O VALOR DA CHAVE 196 = 2", "0", False)
                If Inclui = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 625", "USAR ENTER QUANDO O VALOR DA CHAVE 196 = 2" & vbCrLf & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                End If
            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            If Val(dv(0).Row("Dados").ToString()) > 0 Then
                If chkRefinaN.Checked Then
                    optEnterS.Checked = True
                    lblResult.Visible = True
                    lblResult.Text = "Pressione ENTER para BUSCAR."
                Else
                    optEnterS.Checked = False
                    optEnterN.Checked = False
                End If
            End If
        End If
        ' Same rule as chkRefinaS_CheckedChanged: the Enter panel is editable only outside refine
        ' mode.
        If chkRefinaS.Checked Then
            pnEnterRefina.Enabled = False
        Else
            pnEnterRefina.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Saves 1 to key 625 and then reloads the whole configuration table. A failed save throws out
    ''' of the click handler before the reload.
    ''' </summary>
    Private Sub optEnterS_Click(sender As Object, e As EventArgs) Handles optEnterS.Click
        Dim _AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo

        Dim Incluido As Boolean = _AlterarValorKey_SysBo.AlterarValorKey_Sys(1, 625)

        If Incluido = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
        _ObterValorChaveConfigBo = Nothing
        _AlterarValorKey_SysBo = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Saves 0 to key 625, the value Load treats as Enter mode off.
    ''' </summary>
    Private Sub optEntern_Click(sender As Object, e As EventArgs) Handles optEnterN.Click
        Dim _AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo

        Dim Incluido As Boolean = _AlterarValorKey_SysBo.AlterarValorKey_Sys(0, 625)

        If Incluido = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
        _ObterValorChaveConfigBo = Nothing
        _AlterarValorKey_SysBo = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Saves 2 to key 196, the value Load checks to select chkRefinaN.
    ''' </summary>
    Private Sub chkRefinan_Click(sender As Object, e As EventArgs) Handles chkRefinaN.Click
        Dim _AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo

        Dim Incluido As Boolean = _AlterarValorKey_SysBo.AlterarValorKey_Sys(2, 196) ' SQUEMA ENTER

        If Incluido = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
        _ObterValorChaveConfigBo = Nothing
        _AlterarValorKey_SysBo = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Also runs when Checked is set in code, such as in Load, so the panel state follows every
    ''' change and not only clicks.
    ''' </summary>
    Private Sub chkRefinaS_CheckedChanged(sender As Object, e As EventArgs) Handles chkRefinaS.CheckedChanged
        If chkRefinaS.Checked Then
            pnEnterRefina.Enabled = False
        Else
            pnEnterRefina.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only checking the option saves 1 to key 196 and reloads the configuration. Unchecking it
    ''' only re-enables the panel.
    ''' </summary>
    Private Sub chkRefinaS_Click(sender As Object, e As EventArgs) Handles chkRefinaS.Click
        If chkRefinaS.Checked = True Then
            pnEnterRefina.Enabled = False
            Dim _AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo

            Dim Incluido As Boolean = _AlterarValorKey_SysBo.AlterarValorKey_Sys(1, 196) ' SQUEMA ENTER

            If Incluido = False Then
                Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
            End If
            Dim _ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
            dtConfigGeral = New DataTable
            dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
            _ObterValorChaveConfigBo = Nothing
            _AlterarValorKey_SysBo = Nothing
            GC.Collect()
        Else
            pnEnterRefina.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself first so it runs once. It then focuses the search box if
    ''' the first tab is showing and drops TopMost.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False

        If tabProduto.SelectedIndex = 0 Then
            txtParametro.Focus()
        End If
        Me.TopMost = False
    End Sub

    ''' <summary>
    ''' One-shot timer that focuses txtRef. Nothing in this file enables it.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        txtRef.Focus()
    End Sub
#End Region


End Class
