' A Windows Forms lookup window that searches person records (clients, suppliers, employees or
' all) and lets the user pick one. The filter option buttons and the text typed in txtParametro
' are turned into Pessoa and Cliente criteria objects. Those objects are handed, with a base SQL
' select, to ObterRelacaoClientesBo, and each returned row becomes one fixed-width line in
' lstResultado. Picking a line parses its first five characters as the record code and queries
' again by that code: a click or arrow key fills the detail boxes, while double click or Enter
' stores CClifor and NClifor and closes the form. Load reads usuario and quePessoa, so the caller
' sets them before showing the form.
Imports System.Data
Imports Cadastro.BLL
Imports Cadastro.BLL.ObterRelacaoClientesBo
Imports Solar.Core
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports VIew.Cadastros.frmConsultaPessoas
Public Class frmConsultaPessoas
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds whichever message box is currently on screen; every error path builds a new
    ''' MetroMessageBox here and then calls ShowDialog on it.
    ''' </summary>
    Private frmModalGlobal As New Form
    ''' <summary>
    ''' When 1, Load disables the options that would reveal disabled or blocked records and forces
    ''' the enabled and active filters; any other value leaves the choice to the user.
    ''' </summary>
    Public bloquarVisaoClientesBloqueados As Integer = 0
    Public quePessoa As TipoPessoa = TipoPessoa.Todos
#Region "Variaveis Publicas"
    Public _looOut As Boolean
    ''' <summary>
    ''' Configuration table; txtParametro_TextChanged reads the row with CHAVE = 61 and uses its
    ''' Dados column as the minimum search length.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
#End Region
#Region "Objeto de Negocio"
    ''' <summary>
    ''' Created anew in each Relaciona call and set to Nothing in its Finally block, so no criteria
    ''' carry over between searches.
    ''' </summary>
    Private ObterRelacaoClientes As ObterRelacaoClientesBo
    Private dtCadastros As New DataTable
    Private _Pessoa As Pessoa
    Private _Cliente As Cliente
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor
    ''' <summary>
    ''' Selected record handed back to the caller; the code is padded to five digits, so "42"
    ''' becomes "00042".
    ''' </summary>
    Public CClifor, NClifor As String
#End Region
#Region "Relacionamentos"
    Public Enum TipoPessoa
        Cliente
        Fornecedor
        Funcionario
        Todos
    End Enum
#End Region
#Region "Relacionamentos"
    ''' <summary>
    ''' Shared by the PictureBox1, NsLabel1 and SolarBarraMenu handlers, so pressing on any of them
    ''' starts moving the window.
    ''' </summary>
    Private drag As Boolean = False
    ''' <summary>
    ''' Offset between the cursor and the form's top-left corner at press time; with the cursor at X
    ''' 500 and Left 300, mousex is 200, and moving the cursor to 650 puts Left at 450.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer
    Private Sub PictureBox1_MouseUp( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs _
    ) Handles PictureBox1.MouseUp
        '   When the mouse button is released, stop dragging
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs _
    ) Handles PictureBox1.MouseMove
        'If the variable drag is True, the form is dragged to 
        'the position of the mouse cursor.
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs _
    ) Handles PictureBox1.MouseDown
        '   Sets the initial drag value to be true, also sets the
        '   location to grab the form from
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Same drag logic as the PictureBox1 handlers, wired to NsLabel1.
    ''' </summary>
    Private Sub NsLabel1_MouseUp( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs _
    ) Handles NsLabel1.MouseUp
        '   When the mouse button is released, stop dragging
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs _
    ) Handles NsLabel1.MouseMove
        'If the variable drag is True, the form is dragged to 
        'the position of the mouse cursor.
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs _
    ) Handles NsLabel1.MouseDown
        '   Sets the initial drag value to be true, also sets the
        '   location to grab the form from
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Same drag logic again; despite the SolarPanel1 name these handlers are wired to
    ''' SolarBarraMenu.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs _
    ) Handles SolarBarraMenu.MouseUp
        '   When the mouse button is released, stop dragging
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs _
    ) Handles SolarBarraMenu.MouseMove
        'If the variable drag is True, the form is dragged to 
        'the position of the mouse cursor.
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs _
    ) Handles SolarBarraMenu.MouseDown
        '   Sets the initial drag value to be true, also sets the
        '   location to grab the form from
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
#End Region
#Region "Procedimentos"
    ''' <summary>
    ''' Rebuilds lstResultado from the current option buttons and txtParametro. It does nothing
    ''' while the form is not visible, so option changes made before the form is shown do not query.
    ''' </summary>
    Public Sub Relaciona()
        If Me.Visible = False Then
            Exit Sub
        End If
        lstResultado.Items.Clear()
        Try
            dtCadastros = Nothing
            ' Builds a SQL expression that joins Fone1 with Fone2, Fone3 and Celu, adding a comma
            ' only before nonempty parts; Fone1 '111', Fone2 '', Fone3 '333', Celu '' gives
            ' '111,333'.
            Dim TelefonesClifor = "(CLIFOR.Fone1"
            TelefonesClifor += "+IIF(CLIFOR.Fone2<>'',',' + CLIFOR.Fone2,'')+IIF(CLIFOR.Fone3<>'',',' + CLIFOR.Fone3,'')+IIF(CLIFOR.Celu<>'',',' + CLIFOR.Celu,''))"
            ' The base select carries no WHERE clause; the filters travel in the _Pessoa and
            ' _Cliente objects. CPF_CNPJ shows CPF when CGC is empty, otherwise CGC.
            Dim strsql As String = "SELECT CLIFOR.CCliFor, CLIFOR.NClifor, CLIFOR.Fant, CLIFOR.Tipo, " & _
                                " IIf(CLIFOR.CGC='',CLIFOR.CPF,CLIFOR.CGC) AS CPF_CNPJ, CLIFOR.RG,CLIFOR.IE, " & TelefonesClifor & " as contato, " & _
                                " CLIFOR.Lock, CLIFOR.NHabil, CLIFOR.Conc FROM CLIFOR "
            ObterRelacaoClientes = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            ' Set to True so the lock and enable filters below always apply; the lookup by code in
            ' ObterDadosLinhaSelecionada sets it False instead.
            _Pessoa.usarLockeBlok = True
            If _Pessoa.usarLockeBlok = True Then
                ' NHabil1 True means no filter on the enabled state; otherwise NHabil is False for
                ' optHabil and True for optDesabil.
                If Not optTodos.Checked Then
                    _Pessoa.NHabil1 = False
                    If optHabil.Checked = True Then
                        _Pessoa.NHabil = False
                    ElseIf optDesabil.Checked = True Then
                        _Pessoa.NHabil = True
                    End If
                Else
                    _Pessoa.NHabil1 = True
                End If
                ' Same pattern for blocking: Lock1 True means no filter, otherwise Lock is False
                ' for optAtivos and True for optBloq.
                If Not optUso.Checked Then
                    _Pessoa.Lock1 = False
                    If optAtivos.Checked = True Then
                        _Pessoa.Lock = False
                    ElseIf optBloq.Checked = True Then
                        _Pessoa.Lock = True
                    End If
                Else
                    _Pessoa.Lock1 = True
                End If

            End If
            ' With OPTtUDO checked none of these branches runs, so Tipo is left unset.
            If optCli.Checked = True Then
                _Pessoa.Tipo = "CLI"
            ElseIf optFor.Checked = True Then
                _Pessoa.Tipo = "FOR"
            ElseIf optFun.Checked = True Then
                _Pessoa.Tipo = "FUN"
            End If
            ' Text criteria start empty so only the field chosen below receives the typed text.
            _Pessoa.NCliFor = ""
            _Pessoa.Fone1 = ""
            _Pessoa.Fone2 = ""
            _Pessoa.Celu = ""
            _Pessoa.Fant = ""
            _Cliente.Cpf = ""
            _Cliente.Cgc = ""
            _Cliente.IE = ""
            _Cliente.RG = ""
            If optNome.Checked = True Then
                _Pessoa.NCliFor = txtParametro.Text.Trim
            ElseIf optFone1.Checked = True Then
                _Pessoa.Fone1 = txtParametro.Text.Trim
            ElseIf optFone2.Checked = True Then
                _Pessoa.Fone2 = txtParametro.Text.Trim
            ElseIf optCelular.Checked = True Then
                _Pessoa.Celu = txtParametro.Text.Trim
            ElseIf optApelido.Checked = True Then
                _Pessoa.Fant = txtParametro.Text.Trim
            ElseIf optCPF.Checked = True Then
                _Cliente.Cpf = txtParametro.Text.Trim
            ElseIf optCNPJ.Checked = True Then
                _Cliente.Cgc = txtParametro.Text.Trim
            ElseIf optIE.Checked = True Then
                _Cliente.IE = txtParametro.Text.Trim
            ElseIf optRG.Checked = True Then
                _Cliente.RG = txtParametro.Text.Trim
            ElseIf optCidade.Checked = True Then
                _Pessoa.Cid = txtParametro.Text.Trim
            End If
            ' Checked apart from the chain above. CInt throws on empty or non-numeric text such as
            ' "ab", and that exception reaches the general Catch, which only updates the
            ' empty-list label.
            If optCodigo.Checked = True Then
                _Pessoa.IdClifor = CInt(txtParametro.Text.Trim)
            End If
            ObterRelacaoClientes._Pessoa = _Pessoa
            ObterRelacaoClientes._Cliente = _Cliente
            ObterRelacaoClientes._Funcionario = _Funcionario
            ObterRelacaoClientes._Fornecedor = _Fornecedor
            ' A Nothing result is turned into ObterRelacaoClientesExceptions below so the user
            ' sees the support message rather than a null error.
            dtCadastros = ObterRelacaoClientes.ObterRelacaoClientes(strsql, Nothing, "")
            lstResultado.Items.Clear()
            lstResultado.Items.Clear()
            lstResultado.Items.Clear()
            lstResultado.Refresh()
            If dtCadastros Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            End If
            ' Line layout is code, document, RG/IE, name, trade name and phones. The selection
            ' handlers parse the first five characters back as the code, so the leading field has
            ' to stay five characters wide.
            For Each Registro As DataRow In dtCadastros.Rows
                Dim strstring As String
                Dim cpf_cnpj As String = ""
                If Registro("CPF_CNPJ").ToString.Trim <> "" Then
                    cpf_cnpj = AlinT(RemoveCe(Registro("CPF_CNPJ").ToString.Trim), 15)
                End If
                ' Empty values also go through AlinT with width 15, the same as filled ones.
                If cpf_cnpj.Trim = "" Then
                    cpf_cnpj = AlinT(cpf_cnpj, 15)
                End If
                Dim rgIe As String = ""
                If Registro("RG").ToString.Trim <> "" Then
                    rgIe = AlinT(RemoveCe(Registro("RG").ToString.Trim), 15)
                End If
                ' When both are present, IE replaces RG in the same column.
                If Registro("IE").ToString.Trim <> "" Then
                    rgIe = AlinT(RemoveCe(Registro("IE").ToString.Trim), 15)
                End If
                If rgIe.Trim = "" Then
                    rgIe = AlinT(rgIe, 15)
                End If
                strstring = String.Format("{0} {1} {2} {3} {4} {5}", ZeroFill(Registro("CClifor").ToString(), 5), cpf_cnpj, rgIe, AlinT(Registro("NClifor").ToString(), 40), AlinT(Registro("Fant").ToString(), 40), Registro("contato").ToString)
                lstResultado.Items.Add(strstring)
            Next
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            ' Any other failure, such as a non-numeric code, is not reported; the list just stays
            ' empty and the label shows.
            VerificaDados()
        Finally
            ' Drops the criteria objects and forces a collection; VerificaDados runs on every path
            ' so lblMensagem matches the list.
            ObterRelacaoClientes = Nothing
            _Cliente = Nothing
            _Pessoa = Nothing
            GC.Collect()
            VerificaDados()
        End Try
    End Sub
    ''' <summary>
    ''' Despite its name, linha is a record code parsed from the list text, not a row index. An
    ''' empty list or negative code does nothing, and code 0 shows the "select a record" message.
    ''' With saltar False the detail boxes are filled and the form stays open; with True the form
    ''' closes. CClifor and NClifor are set in both cases.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer, Optional ByVal saltar As Boolean = True)
        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then Exit Sub
            Dim codigoClifor As Integer = linha
            If Val(codigoClifor) > 0 Then
                Try
                    Dim ObterRelacaoClientesBo As New ObterRelacaoClientesBo()
                    _Pessoa = New Pessoa
                    _Cliente = New Cliente
                    _Fornecedor = New Fornecedor
                    _Funcionario = New Funcionario
                    _Pessoa.IdClifor = codigoClifor
                    Dim dtClientes As New DataTable
                    ObterRelacaoClientesBo._Pessoa = _Pessoa
                    ' False here, so the lookup by code finds the record even if it is blocked or
                    ' disabled.
                    ObterRelacaoClientesBo._Pessoa.usarLockeBlok = False
                    ObterRelacaoClientesBo._Cliente = _Cliente
                    ObterRelacaoClientesBo._Funcionario = _Funcionario
                    ObterRelacaoClientesBo._Fornecedor = _Fornecedor
                    ' Empty SQL text; IdClifor is the only criterion set.
                    dtClientes = ObterRelacaoClientesBo.ObterRelacaoClientes("", Nothing, "")
                    If dtClientes.Rows.Count > 0 Then
                        CClifor = dtClientes.Rows(0)("CCLifor").ToString.Trim.PadLeft(5, "0"c)
                        NClifor = dtClientes.Rows(0)("NClifor").ToString.Trim
                        If saltar = False Then
                            ' Boxes are cleared first so an error reading a later column does not
                            ' leave the previous record's values mixed in.
                            txtCCLifor.Text = ""
                            txtCGCCPF.Text = ""
                            txtNClifor.Text = ""
                            txtFant.Text = ""
                            txtRG2.Text = ""
                            txtIE.Text = ""
                            txtFonea.Text = ""
                            txtFonea2.Text = ""
                            txtFonea3.Text = ""
                            txtCelulara.Text = ""
                            txtFaxa.Text = ""
                            txtCid_.Text = ""
                            txtEnd_.Text = ""
                            ' CPF wins over CGC; the label switches to CNPJ only when CPF is empty
                            ' and CGC is filled.
                            Dim cpf_ = dtClientes.Rows(0)("CPF").ToString.Trim
                            Dim cgc_ = dtClientes.Rows(0)("CGC").ToString.Trim
                            lblCPFCNPJ2.Text = "CPF:"
                            If cpf_.Trim <> "" Then
                                txtCGCCPF.Text = cpf_
                            ElseIf cgc_.Trim <> "" Then
                                txtCGCCPF.Text = cgc_
                                lblCPFCNPJ2.Text = "CNPJ:"
                            End If
                            txtCCLifor.Text = ZeroFill(dtClientes.Rows(0)("CClifor").ToString.Trim, 5)
                            txtNClifor.Text = dtClientes.Rows(0)("NClifor").ToString.Trim
                            txtFant.Text = dtClientes.Rows(0)("Fant").ToString.Trim
                            txtRG2.Text = dtClientes.Rows(0)("RG").ToString.Trim
                            txtIE.Text = dtClientes.Rows(0)("IE").ToString.Trim
                            txtFonea.Text = dtClientes.Rows(0)("Fone1").ToString.Trim
                            txtFonea2.Text = dtClientes.Rows(0)("Fone2").ToString.Trim
                            txtFonea3.Text = dtClientes.Rows(0)("Fone3").ToString.Trim
                            txtCelulara.Text = dtClientes.Rows(0)("Celu").ToString.Trim
                            txtFaxa.Text = dtClientes.Rows(0)("fax").ToString.Trim
                            txtCid_.Text = dtClientes.Rows(0)("Cid").ToString.Trim
                            txtEnd_.Text = dtClientes.Rows(0)("End").ToString.Trim
                            Exit Sub
                        End If
                        If saltar = True Then Close()
                    Else
                        ' No matching row is raised as this exception so the Catch below shows the
                        ' lookup-error box.
                        Throw New ObterRelacaoClientesExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As ObterRelacaoClientesExceptions
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações do cadastro selecionado.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                frmModalGlobal = New MetroMessageBox("Pelo menos um registro deve ser selecionado.", "Não existem registros selecionado para sua busca.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows lblMensagem only while the list has no items.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Choosing a search field only reselects the text and does not query; the new field applies on
    ''' the next text change.
    ''' </summary>
    Private Sub optCodigo_Click(sender As Object, e As EventArgs) Handles optCodigo.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    Private Sub optNome_Click(sender As Object, e As EventArgs) Handles optNome.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    Private Sub optApelido_Click(sender As Object, e As EventArgs) Handles optApelido.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    Private Sub optCPF_Click(sender As Object, e As EventArgs) Handles optCPF.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    Private Sub optRG_Click(sender As Object, e As EventArgs) Handles optRG.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    Private Sub optIE_Click(sender As Object, e As EventArgs) Handles optIE.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    Private Sub optCNPJ_Click(sender As Object, e As EventArgs) Handles optCNPJ.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optFone1_Click(sender As Object, e As EventArgs) Handles optFone1.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optFone2_Click(sender As Object, e As EventArgs) Handles optFone2.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optCelular_Click(sender As Object, e As EventArgs) Handles optCelular.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Filter options rerun the search at once, then return focus to the search box.
    ''' </summary>
    Private Sub optTodos_Click(sender As Object, e As EventArgs) Handles optTodos.Click
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optHabil_Click(sender As Object, e As EventArgs) Handles optHabil.Click
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optDesabil_Click(sender As Object, e As EventArgs) Handles optDesabil.Click
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optUso_Click(sender As Object, e As EventArgs) Handles optUso.Click
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optAtivos_Click(sender As Object, e As EventArgs) Handles optAtivos.Click
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optBloq_Click(sender As Object, e As EventArgs) Handles optBloq.Click
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' A single handler serves all four person-type options, including OPTtUDO.
    ''' </summary>
    Private Sub optFor_Click(sender As Object, e As EventArgs) Handles OPTtUDO.Click, optCli.Click, optFun.Click, optFor.Click
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
#End Region
    ''' <summary>
    ''' Opacity goes 0, 0.5, 1.0; the next step, 1.5, exceeds 1.1 and ends the loop. It runs on the
    ''' UI thread with 2 ms pauses between steps.
    ''' </summary>
    Public Sub fade_in()
        Dim valorOpacidade As Double = 0
        Do
            Me.Opacity = valorOpacidade
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            valorOpacidade += 0.5
        Loop While valorOpacidade <= 1.1
    End Sub
    ''' <summary>
    ''' One-shot timer: it disables itself and then focuses txtParametro, which runs after Load has
    ''' finished.
    ''' </summary>
    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub
    ''' <summary>
    ''' Reads usuario.NUsuario directly. The version line falls back to the version alone if
    ''' building the company part throws, for example when DadosEmpresaLogada is Nothing.
    ''' </summary>
    Private Sub frmConsultaPessoas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim v As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            v = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        Select Case quePessoa
            Case TipoPessoa.Cliente
                optCli.Checked = True
            Case TipoPessoa.Fornecedor
                optFor.Checked = True
            Case TipoPessoa.Funcionario
                optFun.Checked = True
            Case Else '.Todos
                OPTtUDO.Checked = True
        End Select
        pnPessoa.Enabled = True
        ' The forced checks line up with the disabled options, so only enabled, active records can
        ' be listed.
        If bloquarVisaoClientesBloqueados = 1 Then
            optDesabil.Enabled = False
            optBloq.Enabled = False
            optTodos.Enabled = False
            optUso.Enabled = False
            optHabil.Checked = True
            optAtivos.Checked = True
        End If
        fade_in()
        VerificaDados()
        tm1.Enabled = True
    End Sub
    ''' <summary>
    ''' Searches once the trimmed text reaches the length from configuration key 61, or when the
    ''' text is cleared. With Dados "3", "ab" does not query, "abc" does, and an empty box lists
    ''' everything. With no such row the threshold is 0, so every change searches.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim ChaveTrucadaConsutaCliente As Integer = 0
            Dim strfiltro As String = "CHAVE = 61"
            Dim dv As New DataView(dtConfigGeral)
            dv.RowFilter = strfiltro
            If dv.Count > 0 Then
                ChaveTrucadaConsutaCliente = CInt(dv(0).Row("Dados").ToString)
            End If
            If txtParametro.Text.Trim.Length >= ChaveTrucadaConsutaCliente OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If
            ' Selects the first line so Enter in the search box picks it at once.
            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
            End If
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Parses the code from the first five characters of the selected line and confirms it, which
    ''' closes the form.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then Exit Sub
            Dim linha As Integer = CInt(ExtencaoSolar.Left(lstResultado.Text.ToString, 5))
            ObterDadosLinhaSelecionada(linha, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter acts like a double click; Up on the first line sends focus back to the search box with
    ''' its text selected.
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
    ''' <summary>
    ''' Down moves into the list; Enter confirms the current selection, which after a search is the
    ''' first line.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' A single click only previews the record in the detail boxes, without closing.
    ''' </summary>
    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then Exit Sub
            Dim linha As Integer = CInt(ExtencaoSolar.Left(lstResultado.Text.ToString, 5))
            ObterDadosLinhaSelecionada(linha, False)
        End If
    End Sub
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Previews on key release, so moving through the list with the arrow keys keeps the detail
    ''' boxes in step.
    ''' </summary>
    Private Sub lstResultado_KeyUp(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then Exit Sub
            Dim linha As Integer = CInt(ExtencaoSolar.Left(lstResultado.Text.ToString, 5))
            ObterDadosLinhaSelecionada(linha, False)
        End If
    End Sub
    ''' <summary>
    ''' F8 cycles Cli to For to Fun and back to Cli; with OPTtUDO checked nothing changes.
    ''' </summary>
    Private Sub frmConsultaPessoas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F8 Then
            If optCli.Checked = True Then
                optFor.Checked = True
            ElseIf optFor.Checked = True Then
                optFun.Checked = True
            ElseIf optFun.Checked = True Then
                optCli.Checked = True
            ElseIf optCli.Checked = True Then
                OPTtUDO.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like the other search-field options, it only refocuses the search box.
    ''' </summary>
    Private Sub optCidade_Click(sender As Object, e As EventArgs) Handles optCidade.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

End Class
