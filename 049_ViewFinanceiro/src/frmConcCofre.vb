' Shows a single cash-safe ("COFRE") movement, lets the user edit a few of its fields and flips
' its reconciliation status when saved. On Load the form reads the user's "FLUXO" permissions and
' then calls Relaciona, which fetches the movement by idCaixa and fills the controls.
' btnGravar_Click rebuilds a CX_CAIXA from those controls, saves it through AlterarCX_VENDABo and
' writes a log line on success. The caller must set usuario, idCaixa and the related public fields
' before the form loads. The permission table loaded at start is what the edit and save handlers
' later check before they act.
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Loguin.Entidades
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports VIew.Cadastros
Imports Extencoes_Solar.Solar.Extencao

Public Class frmConcCofre
    'VARIAVEIS DE FORMULARIO
    Dim frmModalGlobal As New Form
    Dim oFormContas As frmConsultaContaGerencial
    Dim retorno As Boolean = False
    ''' <summary>
    ''' Account code taken from the first five characters of txtCConta when Enter is pressed.
    ''' </summary>
    Dim CConta As Integer = 0
    Dim indexX As Integer = 0
    Dim filtro As String = ""
    ''' <summary>
    ''' Five-digit zero-filled code of the account picked in the lookup form, for example "00042".
    ''' </summary>
    Dim contaPadraoCX_VENDA As String = ""
    'VARIAVEIS BLL
    Dim dtRelacaoFluxo As New DataTable
    Dim _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    Dim _ObterRelacaoCentroDecustos As ObterRelacaoCentroDeCustosBo
    Dim _ObterRelacaoCX_Caixa As ObterRelacaoCX_CaixaBo
    Dim _ObterRelacaoCX_Cofre As ObterRelacaoCX_CofreBo
    Dim _AlterarCX_VENDABo As AlterarCX_VENDABo
    Dim _IncluirKey_SysBo As IncluirKey_SysBo
    Dim _log As KeyLog
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim dtContas As New DataTable
    Dim dtCentroDecustos As New DataTable
    Dim dv As New DataView

    ''' <summary>
    ''' Passed to the account queries and the lookup form: D selects debit accounts, C selects
    ''' credit accounts.
    ''' </summary>
    Public Enum DC
        D
        C
    End Enum
    'VARIAVEL PUBLICAS DE FORMULARIO
    Public idCaixa As Integer
    Public oAPeRC As String
    ''' <summary>
    ''' When True the form opens 55 pixels shorter, the first focus goes to txtDoc and Enter in
    ''' txtObs does not move on to the save button.
    ''' </summary>
    Public apenasVer As Boolean = False
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Shared, so every instance of this form sees the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public DadosEmpresaLogada As Key_Empresa
    Public usuario As Key_Usuario
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Drag state shared by PictureBox1, NsLabel1 and SolarBarraMenu, so pressing on any of them
    ''' moves the borderless form.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    'CONTROLES DE EVENTO
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' Keeps the offset taken at MouseDown. If Left was 100 and the cursor was at X 130, mousex
        ' is 30, and moving the cursor to X 200 puts Left at 170.
        If (drag = True) Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True                     'Sets drag to true
        mousex = Windows.Forms.Cursor.Position.X - Me.Left  'sets mouse coordinates
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If (drag = True) Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True                     'Sets drag to true
        mousex = Windows.Forms.Cursor.Position.X - Me.Left  'sets mouse coordinates
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If (drag = True) Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True                     'Sets drag to true
        mousex = Windows.Forms.Cursor.Position.X - Me.Left  'sets mouse coordinates
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    'MÉTODOS DA REGRA DE NEGÓCIO
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        ' Cleared first so a failed query cannot leave rights from an earlier call in place.
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "FLUXO", 0)
        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", Solar.Core.MetroMessageBox.Size.Medium, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Size.Big, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' Centres the form on the primary screen. A 744-wide form on a 1920-wide screen gets Left =
    ''' (1920 - 744) / 2 = 588.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Steps the opacity through 0, 0.5 and 1.0. After 1.0 the counter becomes 1.5, which passes
    ''' the 1.1 limit, so there are three visible steps about 2 ms apart.
    ''' </summary>
    Public Sub fade_in()
        Dim I As Double = 0.0
        Do
            Me.Opacity = I
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            I = I + 0.5
        Loop Until I > 1.1
    End Sub

    ''' <summary>
    ''' Loads the active ("A") management accounts of class _DC into dtContas. It only queries when
    ''' CConta is positive. A Nothing result is turned into ObterRelacaoContaGerencialExceptions so
    ''' it reaches the account-specific message instead of the generic one.
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Integer, ByVal _DC As DC)
        Try
            If Val(CConta) > 0 Then
                _ObterRelacaoContas = New ObterRelacaoContaGerencialBo
                dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, 0, "", "", "", "", "", _DC, "A", "", Nothing, "")
                If dtContas Is Nothing Then
                    Throw New ObterRelacaoContaGerencialExceptions()
                End If
            End If
        Catch ex As ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", Solar.Core.MetroMessageBox.Size.Big, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Size.Big, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the management-account lookup already filtered to credit or debit and to analytic
    ''' accounts, then copies the user's pick back into txtCConta.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas(ByVal _DC As DC)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            If _DC = frmConcCofre.DC.C Then
                oFormContas.cboClass.Text = "CRÉDITO"
            Else
                oFormContas.cboClass.Text = "DÉBITO"
            End If
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            ' The wait indicator is closed before the modal lookup opens so it does not stay on
            ' screen over it. Finally closes it again for the case where an exception happens
            ' before this line.
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()
            ' A positive code means an account was chosen. Code 42 named "VENDAS" gives "00042
            ' VENDAS" in the text box and "00042" in contaPadraoCX_VENDA.
            If Val(oFormContas.CCOnta) > 0 Then
                txtCConta.Text = ZeroFill(oFormContas.CCOnta.ToString.Trim, 5) + " " + oFormContas.NCOnta.ToString.Trim
                contaPadraoCX_VENDA = ZeroFill(oFormContas.CCOnta.ToString.Trim, 5)
            End If

            txtCConta.SelectAll()
            txtCConta.Focus()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Size.Big, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the movement with id idCaixa from the cash-safe relation and fills the controls. If
    ''' several rows come back, each one overwrites the controls, so the last row is the one shown.
    ''' Any error is reported in a message box and the controls keep whatever they held before.
    ''' </summary>
    Public Sub Relaciona()
        _ObterRelacaoCX_Cofre = New ObterRelacaoCX_CofreBo

        Try
            Dim localizador = ""

            Dim ApReC As String = oAPeRC
            ' Only "D" or "C" become a filter. Any other value of oAPeRC leaves localizador empty.
            Select Case ApReC
                Case "D" : localizador = "D"
                Case "C" : localizador = "C"
            End Select
            Dim _CX = ""
            _CX = "COFRE"

            Dim _ID As Integer = 0
            Dim _Ativo As Integer = 0
            Dim _Fant1 As String = ""
            Dim _Fant2 As Integer = 0
            Dim _CNPJ As String = ""
            Dim _Endere As String = ""
            Dim _Compl As String = ""
            Dim _Bairro As String = ""
            Dim _Resp As Integer = 0
            Dim _Contato As String = ""
            Dim _Valor As Double = 0

            dtRelacaoFluxo = _ObterRelacaoCX_Cofre.ObterRelacaoCX_Caixa_Cofre("", "", Nothing, Nothing, 0, "", Nothing, 0, "", 0, localizador, True, 0, 0, "", idCaixa, False)

            For Each row As DataRow In dtRelacaoFluxo.Rows

                idCaixa = row.Item("IDCX").ToString
                txtDoc.Text = row.Item("Origem2").ToString
                ' The emission date label and picker are both filled from the row's Dmov date.
                ' Each save later writes dtDTEmis into DEmis, DComp and DVenc.
                lblDTEmis.Text = FormatDateTime(CDate(row.Item("Dmov").ToString), DateFormat.ShortDate)
                dtDTEmis.Value = CDate(lblDTEmis.Text)
                txtCClifor.Text = ZeroFill(row.Item("CClifor").ToString, 5) + "-" + row.Item("NClifor").ToString

                txtNatu.Text = row.Item("DC").ToString
                ' Shown with two decimals, so 1234.5 becomes 1234.50 with the current culture's
                ' separators.
                txtValor.Text = FormatNumber(row.Item("Valor").ToString, 2)
                txtOrigem.Text = row.Item("Origem1").ToString
                ' The combo shows the action available, not the stored state: a stored
                ' "CONCILIAÇÃO" shows "CONCILIAR", and any other stored value shows "CONCILIADO".
                cboStatus.Text = If(row.Item("Status").ToString = "CONCILIAÇÃO", "CONCILIAR", "CONCILIADO")
                txtForma.Text = row.Item("Forma").ToString
                dtMov.Value = CDate(FormatDateTime(CDate(row.Item("DMOv").ToString), DateFormat.ShortDate))
                mskHora.Text = row.Item("HMOv").ToString
                txtObs.Text = row.Item("Obs").ToString


            Next

        Catch ex As Exception

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Size.Big, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            _ObterRelacaoCX_Cofre = Nothing
            _ObterRelacaoCX_Caixa = Nothing
            GC.Collect()
        End Try


    End Sub
    ''' <summary>
    ''' Loads the active management account with code CConta into dtContas with no debit/credit
    ''' filter. It does nothing when CConta is zero or negative.
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Integer)
        Try
            If Val(CConta) > 0 Then
                _ObterRelacaoContas = New ObterRelacaoContaGerencialBo
                dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "", "A", "", Nothing, "")
            End If
        Catch ex As ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", Solar.Core.MetroMessageBox.Size.Big, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Size.Big, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here: usuario must be set before the first line, because it runs outside the
    ''' Try. Permissions are read before Relaciona. Focus is left to tm1 so it is set once loading
    ''' ends.
    ''' </summary>
    Private Sub frmConcCofre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblUsuario.Text += usuario.NUsuario.ToString()

        Try
            ' If DadosEmpresaLogada is missing or the company read fails, the catch falls back to
            ' showing the version alone.
            Dim v As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString + " - " + "CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            v = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        fade_in()
        ' Shows the id the caller passed, set before Relaciona replaces idCaixa with the fetched
        ' IDCX.
        lblID.Text = idCaixa
        If apenasVer Then
            Me.Size = New Size(744, 436)
        Else
            Me.Size = New Size(744, 491)
        End If
        ChecarPermissaoUsuarioModulo()
        Relaciona()
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' One-shot: it disables itself on the first tick after Load, then gives focus to txtDoc in
    ''' view-only mode or to btnGravar otherwise.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If apenasVer Then
            txtDoc.Focus()
        Else
            btnGravar.Focus()
        End If
    End Sub

    ''' <summary>
    ''' One-shot: turns itself off, then disposes the form.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        MyBase.Dispose()
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggles the origin field between display and edit. Tag "a" means showing the label: clicking
    ''' copies the label text into txtOrigem and shows the green check. Tag "e" means editing:
    ''' clicking copies txtOrigem back into the label and shows the pencil again. Permission
    ''' Permis07 is needed either way.
    ''' </summary>
    Private Sub picEditOrigem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEditOrigem.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis07")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", Solar.Core.MetroMessageBox.Size.Medium, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If picEditOrigem.Tag Is "a" Then
            picEditOrigem.Tag = "e"
            lblOrigem.Visible = False
            txtOrigem.Text = lblOrigem.Text
            txtOrigem.Visible = True
            txtOrigem.Focus()
            picEditOrigem.Image = My.Resources.check16Verde
        Else
            If picEditOrigem.Tag Is "e" Then
                picEditOrigem.Image = My.Resources.lapisPreto16
                picEditOrigem.Tag = "a"
                txtOrigem.Visible = False
                lblOrigem.Text = txtOrigem.Text
                lblOrigem.Visible = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' The red pencil hover and the black pencil on leave only apply in display state "a", so the
    ''' green check stays while editing.
    ''' </summary>
    Private Sub picEditOrigem_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEditOrigem.MouseHover
        If picEditOrigem.Tag Is "a" Then
            picEditOrigem.Image = My.Resources.lapisVermelho16
        End If
    End Sub

    Private Sub picEditOrigem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEditOrigem.MouseLeave
        If picEditOrigem.Tag Is "a" Then
            picEditOrigem.Image = My.Resources.lapisPreto16
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as picEditOrigem_Click, applied to the emission date label and the dtDTEmis
    ''' picker, and also gated by Permis07.
    ''' </summary>
    Private Sub picEditDEmis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEditDEmis.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis07")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", Solar.Core.MetroMessageBox.Size.Medium, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If picEditDEmis.Tag Is "a" Then
            picEditDEmis.Tag = "e"
            lblDTEmis.Visible = False
            dtDTEmis.Value = CDate(lblDTEmis.Text)
            dtDTEmis.Visible = True
            dtDTEmis.Focus()
            picEditDEmis.Image = My.Resources.check16Verde
        Else
            If picEditDEmis.Tag Is "e" Then
                picEditDEmis.Image = My.Resources.lapisPreto16
                picEditDEmis.Tag = "a"
                dtDTEmis.Visible = False
                lblDTEmis.Text = dtDTEmis.Text
                lblDTEmis.Visible = True
            End If

        End If
    End Sub

    Private Sub picEditDEmis_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEditDEmis.MouseHover
        If picEditDEmis.Tag Is "a" Then
            picEditDEmis.Image = My.Resources.lapisVermelho16
        End If
    End Sub

    Private Sub picEditDEmis_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEditDEmis.MouseLeave
        If picEditDEmis.Tag Is "a" Then
            picEditDEmis.Image = My.Resources.lapisPreto16
        End If
    End Sub

  

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Accepts only "C" or "D", after trimming. Any other value shows a warning and moves focus to
    ''' txtDoc, but the text is not cleared.
    ''' </summary>
    Private Sub txtNatu_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNatu.Leave
        If txtNatu.Text.Trim <> "D" AndAlso txtNatu.Text.Trim <> "C" Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!.", "Os valores aceitos neste campo serão somente 'C' ou 'D'.", Solar.Core.MetroMessageBox.Size.Medium, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtDoc.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Acts only on Enter, and only when txtCConta has typing blocked. If the box is empty, the
    ''' account lookup opens. If its first five characters give a positive code, the accounts are
    ''' reloaded for that code. Otherwise the user is told to pick an account. oAPeRC "AP" selects
    ''' debit, and any other value selects credit. Errors outside the inner Try are ignored.
    ''' </summary>
    Private Sub txtCConta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCConta.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If txtCConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao Then
                    Exit Sub
                End If
                If txtCConta.Text.Trim <> "" Then
                    Try
                        If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                            CConta = Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
                            If oAPeRC = "AP" Then
                                RelacaoContas(CConta, DC.D)

                            Else
                                RelacaoContas(CConta, DC.C)

                            End If

                        Else
                            If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                                If oAPeRC = "AP" Then
                                    ChamaFormPesquisaContas(DC.D)
                                Else
                                    ChamaFormPesquisaContas(DC.C)
                                End If

                            Else
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", Solar.Core.MetroMessageBox.Size.Medium, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Size.Big, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Else
                    If oAPeRC = "AP" Then
                        ChamaFormPesquisaContas(DC.D)
                    Else
                        ChamaFormPesquisaContas(DC.C)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus from the hour field to the status combo, then to the notes field, and then
    ''' to the save button through txtObs_KeyDown.
    ''' </summary>
    Private Sub mskHora_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskHora.KeyDown
        If e.KeyCode = Keys.Enter Then cboStatus.Focus()

    End Sub

    Private Sub cboStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStatus.KeyDown
        If e.KeyCode = Keys.Enter Then txtObs.Focus()
    End Sub

    ''' <summary>
    ''' Saves the movement after a Permis03 check and a confirmation. Only a No answer cancels; any
    ''' other result goes ahead. On success it logs, shows a confirmation and closes the form. On
    ''' failure the message box shows the error and the form stays open.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", Solar.Core.MetroMessageBox.Size.Medium, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE prosseguir com esta alteração ?", Solar.Core.MetroMessageBox.Size.Medium_Sim_Nao, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Is <> Windows.Forms.DialogResult.No
            Case Else : MyBase.Select() : Exit Sub
        End Select
        Dim retorno As Boolean = False
        Dim oCXCaixa As New CX_CAIXA
        _AlterarCX_VENDABo = New AlterarCX_VENDABo
        Try
            Wait.BLL.Wait.Show("Aguarde enquanto processamos seu lançamento.")
            ' The record sent is built only from the controls and idCaixa. It is not read back
            ' from the database first.
            oCXCaixa.Id = idCaixa
            oCXCaixa.Origem1 = txtOrigem.Text.Trim
            oCXCaixa.Doc = txtDoc.Text.Trim
            oCXCaixa.DEmis = CDate(FormatDateTime(dtDTEmis.Value, DateFormat.ShortDate))
            oCXCaixa.OBS = txtObs.Text
            oCXCaixa.DComp = CDate(FormatDateTime(dtDTEmis.Value, DateFormat.ShortDate))
            Dim memoLog As String = ""
            ' Saving inverts the status. "CONCILIAR" on screen stores "CONCILIADO", and anything
            ' else stores "CONCILIAÇÃO", so loading and saving without changes toggles
            ' reconciliation.
            If cboStatus.Text = "CONCILIAR" Then
                oCXCaixa.Status = "CONCILIADO"
                memoLog = "CONCULIOU"
            Else
                oCXCaixa.Status = "CONCILIAÇÃO"
                memoLog = "DESCONCULIOU"
            End If

            ' txtCClifor holds a five-digit code, a dash and the name, so "00042-ACME" gives
            ' "00042". The same code is copied into CDestino.
            oCXCaixa.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
            ' A value in mskHora that cannot be read as a time throws here, and the error ends up
            ' in the catch message box.
            oCXCaixa.HMOv = FormatDateTime(CDate(mskHora.Text), DateFormat.LongTime)
            oCXCaixa.DMOv = CDate(FormatDateTime(dtMov.Value, DateFormat.ShortDate))
            oCXCaixa.DVenc = CDate(FormatDateTime(dtDTEmis.Value, DateFormat.ShortDate))
            oCXCaixa.CCOnta = 0
            oCXCaixa.CDestino = oCXCaixa.CCliFor
            ' A movement whose origin is "FECHAMENTO" is also flagged Desab.
            If txtOrigem.Text.Trim = "FECHAMENTO" Then
                oCXCaixa.Desab = True
            End If

            _AlterarCX_VENDABo._CX_CAIXA = oCXCaixa
            retorno = _AlterarCX_VENDABo.AlterarCX_CAIXA("")
            If retorno Then
                _log = New KeyLog

                ' The log line is written under _pathApp\LOG\. Its fields are separated by "|":
                ' action and document, app user code-name, Windows user name, and the current date
                ' and time.
                Dim login As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Dim MSG_LOG As String = memoLog & " CAIXA / COFRE pelo Documento : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", MSG_LOG, login)
                _log = Nothing
            End If
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Size.Big, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
            _AlterarCX_VENDABo = Nothing
            oCXCaixa = Nothing
            GC.Collect()
            ' The success message and Close run from Finally, after the wait indicator is gone and
            ' the business object has been released.
            If retorno Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos a alteração solicitada.", Solar.Core.MetroMessageBox.Size.Small, Solar.Core.MetroMessageBox.Buttons._OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Me.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' In view-only mode Enter is swallowed in the notes field. Otherwise it moves focus to the
    ''' save button.
    ''' </summary>
    Private Sub txtObs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtObs.KeyDown
        If e.KeyCode = Keys.Enter Then
            If apenasVer Then
                e.Handled = True
            Else
                btnGravar.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Leaving either date picker resets mskHora to the current time, so the hour saved is the time
    ''' of that last leave, not the loaded HMOv.
    ''' </summary>
    Private Sub dtDTEmis_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtDTEmis.Leave
        mskHora.Text = FormatDateTime(Date.Now, DateFormat.LongTime)
    End Sub

    Private Sub dtMov_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtMov.Leave
        mskHora.Text = FormatDateTime(Date.Now, DateFormat.LongTime)
    End Sub
End Class
