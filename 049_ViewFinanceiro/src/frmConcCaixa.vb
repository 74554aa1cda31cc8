' Shows one cash-box (CAIXA) movement identified by idCaixa and lets the user change its
' reconciliation status, dates, origin and notes before saving it back. The caller fills the
' public fields (user, company, idCaixa, oAPeRC, apenasVer) before showing the form. Load then
' reads the user's permissions into permissaoUsuario and fills the controls from the record
' through Relaciona. btnGravar checks those permissions, asks for confirmation, and looks for
' other records with the same origin and emission date. If it finds more than one, it updates all
' of them with the same status; otherwise it updates only this record from the controls. A log
' line is written for each update that succeeds.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Threading

Public Class frmConcCaixa
    ''' <summary>
    ''' Shared by the picture box, label and menu-bar handlers below, so a drag started on any of
    ''' them moves the whole form. mousex and mousey hold the cursor's offset from the form's
    ''' top-left corner, captured on MouseDown.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    ''' <summary>
    ''' Keeps the offset captured on MouseDown: with Left 100 and the cursor at 130 the offset is
    ''' 30, so moving the cursor to 180 puts Left at 150.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag = True Then
            Left = Cursor.Position.X - mousex
            Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records the offset on screen coordinates instead of e.X/e.Y, so the result does not depend
    ''' on where the clicked control sits inside the form.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Left
        mousey = Cursor.Position.Y - Top
    End Sub
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag = True Then
            Left = Cursor.Position.X - mousex
            Top = Cursor.Position.Y - mousey
        End If

    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Left
        mousey = Cursor.Position.Y - Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag = True Then
            Left = Cursor.Position.X - mousex
            Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Left
        mousey = Cursor.Position.Y - Top
    End Sub
    ''' <summary>
    ''' Reused for every message box in the form; btnGravar reads its DialogResult after ShowDialog
    ''' to learn the user's answer.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim oFormContas As View.Cadastros.frmConsultaContaGerencial
    Dim retorno As Boolean = False
    Dim CConta As Integer = 0
    Dim indexX As Integer = 0
    Dim filtro As String = ""
    ''' <summary>
    ''' Receives the zero-filled code of the account picked in the lookup form, e.g. "00042".
    ''' </summary>
    Dim contaPadraoCX_VENDA As String = ""

    ''' <summary>
    ''' Debit/credit class passed to the account lookup and query; D is 0 and C is 1.
    ''' </summary>
    Public Enum DC As Integer
        D = 0
        C = 1
    End Enum
    ''' <summary>
    ''' Result of Relaciona's query for idCaixa; the controls are filled from its rows.
    ''' </summary>
    Dim dtRelacaoFluxo As New DataTable
    Private _ObterRelacaoContas As Cadastro.BLL.ObterRelacaoContaGerencialBo
    Private _ObterRelacaoCentroDecustos As Cadastro.BLL.ObterRelacaoCentroDeCustosBo
    Private _ObterRelacaoCX_Caixa As Global.Financeiro.BLL.ObterRelacaoCX_CaixaBo
    Private _AlterarCX_VENDABo As Global.Financeiro.BLL.AlterarCX_VENDABo
    Private _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
    Private _log As Key.LOG.KeyLog
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo

    ''' <summary>
    ''' Stores the result in the permissaoUsuario field as well as returning it; Load ignores the
    ''' return value and relies on the field. On a lookup failure a message is shown and Nothing is
    ''' returned. The click handlers then index Rows(0) of that field.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
                ' Asks for the current user's rights on the "FLUXO" module. The columns read later
                ' are Permis07 for editing origin and emission date, and Permis04 for saving.
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "FLUXO", 0)

            Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function


    ''' <summary>
    ''' The division produces a Double that is rounded into the Integer property, e.g. screen height
    ''' 1080 and form height 472 give Top 304.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Steps opacity by 0.5, so the form is painted at 0, 0.5 and 1.0. The loop stops when fI
    ''' reaches 1.5, which exceeds 1.1. Refresh forces each step to paint before the short sleep.
    ''' </summary>
    Sub fade_in()

        Dim fI As Double = 0

        Do
            Opacity = fI
            Refresh()
            Thread.Sleep(2)
            fI = fI + 0.5
        Loop Until fI > 1.1

    End Sub
    Dim dtContas As New DataTable
    ''' <summary>
    ''' Loads the active analytic accounts of the given debit/credit class into dtContas. A zero or
    ''' negative code returns without querying. The code itself is not passed to the query.
    ''' </summary>
    Sub RelacaoContas(ByVal CConta As Integer, ByVal _DC As DC)
        Try
            If Val(CConta) <= 0 Then
                Exit Sub
            End If

            _ObterRelacaoContas = New Cadastro.BLL.ObterRelacaoContaGerencialBo
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, 0, "", "", "", "", "", _DC, "A", "", Nothing, "")

            ' A Nothing result is turned into the lookup's own exception type, so the specific
            ' "contas gerenciais" message is shown instead of the generic one.
            If dtContas Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            End If
        Catch ex As Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub
    Dim dtCentroDecustos As New DataTable
    Dim dv As New DataView
    ''' <summary>
    ''' Opens the account lookup as a modal dialog, preset to the debit or credit class, analytic
    ''' accounts only and no banks. It copies the chosen account back into txtCConta.
    ''' </summary>
    Sub ChamaFormPesquisaContas(ByVal _DC As DC)
        Try
            'CONSULTA CONTA
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New VIew.Cadastros.frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            If _DC = DC.C Then
                oFormContas.cboClass.Text = "CRÉDITO"
            Else
                oFormContas.cboClass.Text = "DÉBITO"
            End If

            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            ' The wait screen is closed before ShowDialog so it does not sit over the modal
            ' lookup. Finally closes it again in case an exception happens before this point.
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()
            ' A code of 0 or less means nothing was chosen, so txtCConta keeps its text. Code 42
            ' named "VENDAS" becomes "00042 VENDAS", and its first five characters parse back to
            ' 42 in txtCConta_KeyDown.
            If Val(oFormContas.CCOnta) > 0 Then

                txtCConta.Text = oFormContas.CCOnta.ToString.Trim.ZeroFill(5) + " " + oFormContas.NCOnta.ToString.Trim
                contaPadraoCX_VENDA = oFormContas.CCOnta.ToString.Trim.ZeroFill(5)
            End If
            txtCConta.SelectAll()
            txtCConta.Focus()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
        'FIM DA CONSULTA DE CONTA
    End Sub
    ''' <summary>
    ''' Fetches the movement with id idCaixa in module "CAIXA" and copies its fields into the
    ''' controls. If several rows come back, the last one processed is what stays on screen.
    ''' </summary>
    Sub Relaciona()
        _ObterRelacaoCX_Caixa = New Global.Financeiro.BLL.ObterRelacaoCX_CaixaBo
        Try
            Dim OAPE As String = ""
            ' Only "D" and "C" are forwarded as the operation filter; any other oAPeRC value, such
            ' as "AP", leaves OAPE empty.
            Select Case oAPeRC
                Case "D"
                    OAPE = "D"
                Case "C"
                    OAPE = "C"
            End Select
            Dim Modulo As String = ""
            Modulo = "CAIXA"
            Dim id1 As Integer = 0
            Dim cclifor As Integer = 0
            Dim Desab As String = ""
            Dim CConta As Integer = 0
            Dim CCusto As String = ""
            Dim Origem As String = ""
            Dim Forma As String = ""
            Dim Doc As String = ""
            Dim id As Integer = 0

            Dim Natu As String = ""
            Dim Valor As Double = 0

            ' All filters except idCaixa, OAPE and the module are empty or zero.
            dtRelacaoFluxo = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(Doc, Origem, Nothing, Nothing, CConta, CCusto, OAPE, Valor, id, Natu, Forma, idCaixa, Desab, id1, 0, "", cclifor, False, False, Modulo, Nothing, False, Nothing, Nothing, "DEmis", "", "", Nothing, True)
            For Each row As DataRow In dtRelacaoFluxo.Rows
                txtDoc.Text = row("Doc").ToString
                lblDTEmis.Text = FormatDateTime(row("DEmis").ToString, DateFormat.ShortDate)
                dtDTEmis.Value = lblDTEmis.Text
                ' Shows the customer/supplier as a five-digit code, a dash and the name, e.g.
                ' "00042-NAME". btnGravar recovers the number from the first five characters.
                txtCClifor.Text = row("CClifor").ToString.ZeroFill(5) + "-" + row("NClifor").ToString
                txtNatu.Text = row("Natu").ToString
                txtValor.Text = FormatNumber(row("Valor").ToString, 2)
                txtOrigem.Text = row("Origem1").ToString
                lblOrigem.Text = row("Origem1").ToString
                ' Inverts the stored status into the action offered: a record stored as
                ' "CONCILIAÇÃO" shows "CONCILIAR", and any other status shows "CONCILIADO".
                ' btnGravar inverts it back, so saving without touching the combo flips the
                ' record's state.
                cboStatus.Text = If(row("Status").ToString = "CONCILIAÇÃO", "CONCILIAR", "CONCILIADO")
                txtForma.Text = row("Forma").ToString
                dtMov.Value = FormatDateTime(row("DMOv").ToString, DateFormat.ShortDate)
                dtVenc.Value = FormatDateTime(row("DVenc").ToString, DateFormat.ShortDate)
                ' An empty competence date blanks the picker's text rather than assigning a date;
                ' btnGravar only copies DComp when dtDComp.Value is a date.
                If Not String.IsNullOrEmpty(row("DComp").ToString) Then
                    dtDComp.Value = FormatDateTime(row("DComp").ToString, DateFormat.ShortDate)
                Else
                    dtDComp.Text = ""
                End If

                mskHora.Text = row("HMOv").ToString
                txtObs.Text = row("Obs").ToString
            Next
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCX_Caixa = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' The public fields below must be set by the caller before the form is shown. Load reads
    ''' usuario outside any Try, and btnGravar uses usuario and _pathApp for the log.
    ''' </summary>
    Public idCaixa As Integer
    Public oAPeRC As String
    ''' <summary>
    ''' View-only mode: Load shrinks the form to 418 pixels high instead of 472, focus starts on
    ''' txtDoc, and Enter in txtObs does nothing.
    ''' </summary>
    Public apenasVer As Boolean = False
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public usuario As Loguin.Entidades.Key_Usuario
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Looks up a single active account by its code into dtContas; a code of zero or less skips the
    ''' query.
    ''' </summary>
    Sub RelacaoContas(ByVal CConta As Integer)
        Try
            If Val(CConta) <= 0 Then
                Exit Sub
            End If

            _ObterRelacaoContas = New Cadastro.BLL.ObterRelacaoContaGerencialBo
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "", "A", "", Nothing, "")
        Catch ex As Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: permissions are loaded before Relaciona, so the edit and save handlers
    ''' find permissaoUsuario already filled.
    ''' </summary>
    Private Sub frmConcCaixa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblUsuario.Text += usuario.NUsuario.ToString

        ' If reading the company data throws, for example when DadosEmpresaLogada is Nothing, the
        ' label falls back to the version alone.
        Try
            Dim Version As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            Version = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString
        End Try
        fade_in()

        lblID.Text = idCaixa
        If apenasVer = True Then
            Me.Size = New Size(729, 418)
        Else
            Me.Size = New Size(729, 472)
        End If
        ChecarPermissaoUsuarioModulo()
        Call Relaciona()
        ' Focus is set on the timer's first tick, after Load has returned and the form is visible.
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs once, since it disables itself before moving focus.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If apenasVer Then
            txtDoc.Focus()
        Else
            btnGravar.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Disposes the form the first time Timer1 fires and disables the timer so it cannot fire
    ''' again.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Dispose()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Tag "a" is display mode, with the label shown and a pencil icon. Tag "e" is edit mode, with
    ''' the textbox shown and a check icon. Each allowed click swaps between them, and leaving edit
    ''' mode copies the textbox text into the label.
    ''' </summary>
    Private Sub picEditOrigem_Click(sender As Object, e As EventArgs) Handles picEditOrigem.Click
        ' Requires Permis07 in the first permission row.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis07")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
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
        ElseIf picEditOrigem.Tag Is "e" Then
            picEditOrigem.Image = My.Resources.lapisPreto16
            picEditOrigem.Tag = "a"
            txtOrigem.Visible = False
            lblOrigem.Text = txtOrigem.Text
            lblOrigem.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The red pencil is only a hover cue in display mode; in edit mode the check icon is left
    ''' alone.
    ''' </summary>
    Private Sub picEditOrigem_MouseHover(sender As Object, e As EventArgs) Handles picEditOrigem.MouseHover
        If picEditOrigem.Tag Is "a" Then
            picEditOrigem.Image = My.Resources.lapisVermelho16
        End If
    End Sub

    Private Sub picEditOrigem_MouseLeave(sender As Object, e As EventArgs) Handles picEditOrigem.MouseLeave
        If picEditOrigem.Tag Is "a" Then
            picEditOrigem.Image = My.Resources.lapisPreto16
        End If
    End Sub

    ''' <summary>
    ''' Same two-state toggle as the origin editor, but for the emission date. Entering edit mode
    ''' seeds the picker from the label. btnGravar uses the label to search for duplicates and the
    ''' picker for the saved DEmis.
    ''' </summary>
    Private Sub picEditDEmis_Click(sender As Object, e As EventArgs) Handles picEditDEmis.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis07")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If picEditDEmis.Tag Is "a" Then
            picEditDEmis.Tag = "e"
            lblDTEmis.Visible = False
            dtDTEmis.Value = lblDTEmis.Text
            dtDTEmis.Visible = True
            dtDTEmis.Focus()
            picEditDEmis.Image = My.Resources.check16Verde
        ElseIf picEditDEmis.Tag Is "e" Then
            picEditOrigem.Image = My.Resources.lapisPreto16
            picEditOrigem.Tag = "a"
            dtDTEmis.Visible = False
            lblDTEmis.Text = dtDTEmis.Text
            lblDTEmis.Visible = True
        End If
    End Sub

    Private Sub picEditDEmis_MouseHover(sender As Object, e As EventArgs) Handles picEditDEmis.MouseHover
        If picEditDEmis.Tag Is "a" Then
            picEditDEmis.Image = My.Resources.lapisVermelho16
        End If
    End Sub

    Private Sub picEditDEmis_MouseLeave(sender As Object, e As EventArgs) Handles picEditDEmis.MouseLeave
        If picEditDEmis.Tag Is "a" Then
            picEditDEmis.Image = My.Resources.lapisPreto16
        End If
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Accepts only "D" or "C" after trimming. Any other value shows a warning and moves focus to
    ''' txtDoc but leaves the text as it is.
    ''' </summary>
    Private Sub txtNatu_Leave(sender As Object, e As EventArgs) Handles txtNatu.Leave
        If (Not txtNatu.Text.Trim = "D") AndAlso (Not txtNatu.Text.Trim = "C") Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!.", "Os valores aceitos neste campo serão somente 'C' ou 'D'.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtDoc.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Enter resolves the account. A text whose first five characters parse to more than zero loads
    ''' that account, using the debit class when oAPeRC is "AP" and credit otherwise. An empty text
    ''' opens the lookup form instead. Exceptions outside the inner Try are silently ignored.
    ''' </summary>
    Private Sub txtCConta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCConta.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' When MEUBloqueiaDigitacao is False, Enter does nothing here.
                If txtCConta.MEUBloqueiaDigitacao = False Then
                    Exit Sub
                End If
                If Not txtCConta.Text.Trim = "" Then
                    Try
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                            CConta = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
                            If oAPeRC = "AP" Then
                                RelacaoContas(CConta, DC.D)
                            Else
                                RelacaoContas(CConta, DC.C)
                            End If

                        Else
                            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                                If oAPeRC = "AP" Then
                                    ChamaFormPesquisaContas(DC.D)
                                Else
                                    ChamaFormPesquisaContas(DC.C)
                                End If

                            Else
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                            End If
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Exit Sub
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
    ''' The Enter handlers chain focus from dtMov to dtVenc, dtDComp, mskHora, cboStatus, txtObs and
    ''' finally btnGravar.
    ''' </summary>
    Private Sub dtMov_KeyDown(sender As Object, e As KeyEventArgs) Handles dtMov.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtVenc.Focus()
        End If
    End Sub

    Private Sub dtVenc_KeyDown(sender As Object, e As KeyEventArgs) Handles dtVenc.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtDComp.Focus()
        End If
    End Sub

    Private Sub dtDComp_KeyDown(sender As Object, e As KeyEventArgs) Handles dtDComp.KeyDown
        If e.KeyCode = Keys.Enter Then
            mskHora.Focus()
        End If
    End Sub

    Private Sub mskHora_KeyDown(sender As Object, e As KeyEventArgs) Handles mskHora.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboStatus.Focus()
        End If
    End Sub

    Private Sub cboStatus_KeyDown(sender As Object, e As KeyEventArgs) Handles cboStatus.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtObs.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Saves the reconciliation. It needs Permis04 and a confirmation, and then chooses between a
    ''' bulk update and a single-record update.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' Only an explicit No cancels; any other result of the confirmation box continues.
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE prosseguir com esta alteração ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.No
                Me.Select()
                Exit Sub
            Case Else

        End Select

        Dim retorno As Boolean = False
        Dim dtDadosOrigem As New DataTable

        _ObterRelacaoCX_Caixa = New Global.Financeiro.BLL.ObterRelacaoCX_CaixaBo
        Dim dtRelacaoCXAtual As New DataTable
        Dim _haAltera_Multiplos As Boolean = False
        Dim executaMultiplos As Boolean = False
        Try
            ' Searches module "CAIXA" for records with this origin, the emission date as both
            ' start and end, and this nature. If this query throws, executaMultiplos stays False
            ' and the single-record path below runs.
            dtRelacaoCXAtual = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(txtOrigem.Text.Trim, "", CDate(lblDTEmis.Text.Trim), CDate(lblDTEmis.Text.Trim), 0, "", txtNatu.Text.Trim, Nothing, Nothing, "", "", Nothing, "", 0, 0, "", Nothing, False, False, "CAIXA", Nothing, False, Nothing, Nothing, "DMov", "", "", Nothing, True)
            ' One match means only the current record, so the bulk path is used only for two or
            ' more.
            If dtRelacaoCXAtual.Rows.Count > 1 Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Vários Registros..", "Vimos que existem MAIS de UM REGISTRO que corresponde à Origem " + txtOrigem.Text.Trim + vbCrLf + "O sistema irá efetuar a CONCILIAÇÃO de todos ELES DE UMA ÚNICA VEZ utilizando os parâmetros BASE desta primeira CONCILIAÇÃO ok.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                executaMultiplos = True
                dtDadosOrigem = dtRelacaoCXAtual
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não iremos prosseguir..", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCX_Caixa = Nothing
            dtRelacaoCXAtual = Nothing
            GC.Collect()
        End Try

        ' In the bulk path this one entity is reused across rows, so values set for an earlier row
        ' stay set for later ones. Only Id changes per row, while DComp, Status, HMOv and Desab
        ' come from the same controls every time.
        Dim CxAlterar As New Key.Entidades.CX_CAIXA
        If executaMultiplos Then
            Try
                Wait.BLL.Wait.Show("Aguarde enquanto processamos seu lançamento.")
                For Each row As DataRow In dtDadosOrigem.Rows
                    _AlterarCX_VENDABo = New Global.Financeiro.BLL.AlterarCX_VENDABo
                    CxAlterar.Id = Val(row.Item("id"))
                    If IsDate(dtDComp.Value) Then
                        CxAlterar.DComp = CDate(FormatDateTime(dtDComp.Value, DateFormat.ShortDate))
                    End If
                    Dim LogConc As String = ""
                    ' "CONCILIAR" in the combo stores "CONCILIADO" and any other choice stores
                    ' "CONCILIAÇÃO". LogConc carries the matching verb into the log line.
                    If cboStatus.Text = "CONCILIAR" Then
                        CxAlterar.Status = "CONCILIADO"
                        LogConc = "CONCULIOU"
                    Else
                        CxAlterar.Status = "CONCILIAÇÃO"
                        LogConc = "DESCONCULIOU"
                    End If
                    ' mskHora must hold a parseable time or CDate throws and the update is
                    ' abandoned. The date fields' Leave handlers refill it with the current time.
                    CxAlterar.HMOv = FormatDateTime(CDate(mskHora.Text), DateFormat.LongTime)

                    ' Movements whose origin is "FECHAMENTO" are also marked Desab.
                    If txtOrigem.Text.Trim = "FECHAMENTO" Then
                        CxAlterar.Desab = True
                    End If
                    _AlterarCX_VENDABo._CX_CAIXA = CxAlterar
                    ' The log entry is written only when the update reports success. Its file name
                    ' is built from the user and the current date passed through PreparaStringNFe.
                    retorno = _AlterarCX_VENDABo.AlterarCX_CAIXA("")
                    If retorno = True Then
                        'FIM ALTERAR CX_CAIXA
                        _log = New Key.LOG.KeyLog
                        _log.Log(_pathApp & "\LOG\", LogConc & " CAIXA / CAIXA pelo Documento : " & row.Item("id").ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" + FormatDateTime(Date.Now, DateFormat.GeneralDate), usuario.CUsuario & "-" & usuario.NUsuario & "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True))
                        _log = Nothing
                    End If
                Next
            Catch ex As Exception
                Wait.BLL.Wait.Close()
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _AlterarCX_VENDABo = Nothing
                CxAlterar = Nothing
                ' retorno holds the result of the last row processed; when it is True the success
                ' message is shown and the form closes.
                If retorno Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos a alteração solicitada.", 0, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Me.Close()
                End If

            End Try
        Else
            _AlterarCX_VENDABo = New Global.Financeiro.BLL.AlterarCX_VENDABo
            Try
                Wait.BLL.Wait.Show("Aguarde enquanto processamos seu lançamento.")
                ' The single-record update takes its id from lblID, which Load set from idCaixa,
                ' and rebuilds the entity from every editable control.
                CxAlterar.Id = Val(lblID.Text.Trim)
                CxAlterar.Origem1 = txtOrigem.Text.Trim
                CxAlterar.Doc = txtDoc.Text.Trim
                CxAlterar.DEmis = CDate(FormatDateTime(dtDTEmis.Value, DateFormat.ShortDate))
                CxAlterar.OBS = txtObs.Text
                If IsDate(dtDComp.Value) Then
                    CxAlterar.DComp = CDate(FormatDateTime(dtDComp.Value, DateFormat.ShortDate))
                End If
                Dim LogConc As String = ""
                If cboStatus.Text = "CONCILIAR" Then
                    CxAlterar.Status = "CONCILIADO"
                    LogConc = "CONCULIOU"
                Else
                    CxAlterar.Status = "CONCILIAÇÃO"
                    LogConc = "DESCONCULIOU"
                End If

                ' Parses the code from the "00042-NAME" text built by Relaciona, giving 42. A
                ' non-numeric prefix makes CInt throw and aborts the save.
                CxAlterar.CCliFor = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                CxAlterar.HMOv = FormatDateTime(CDate(Me.mskHora.Text), DateFormat.LongTime)

                CxAlterar.DMOv = CDate(FormatDateTime(dtMov.Value, DateFormat.ShortDate))
                CxAlterar.dVenc = CDate(FormatDateTime(dtVenc.Value, DateFormat.ShortDate))
                ' The account is written as 0, and the destination is set to the same
                ' customer/supplier code.
                CxAlterar.CCOnta = 0
                CxAlterar.Cdestino = CxAlterar.CCliFor

                If txtOrigem.Text.Trim = "FECHAMENTO" Then
                    CxAlterar.Desab = True
                End If
                _AlterarCX_VENDABo._CX_CAIXA = CxAlterar
                retorno = _AlterarCX_VENDABo.AlterarCX_CAIXA("")
                If retorno = True Then
                    'FIM ALTERAR CX_CAIXA
                    _log = New Key.LOG.KeyLog
                    _log.Log(_pathApp & "\LOG\", LogConc & " CAIXA / CAIXA pelo Documento : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" + FormatDateTime(Date.Now, DateFormat.GeneralDate), usuario.CUsuario & "-" & usuario.NUsuario & "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True))
                    _log = Nothing
                End If
            Catch ex As Exception
                Wait.BLL.Wait.Close()
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                Wait.BLL.Wait.Close()
                _AlterarCX_VENDABo = Nothing
                CxAlterar = Nothing
                GC.Collect()
                ' Success closes the form only after the confirmation box is dismissed; on failure
                ' the form stays open with the user's edits.
                If retorno Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos a alteração solicitada.", 0, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Me.Close()
                End If

            End Try
        End If

    End Sub

    ''' <summary>
    ''' In view-only mode Enter is marked handled and focus stays in txtObs; otherwise it moves to
    ''' the save button.
    ''' </summary>
    Private Sub txtObs_KeyDown(sender As Object, e As KeyEventArgs) Handles txtObs.KeyDown
        If e.KeyCode = Keys.Enter Then
            If apenasVer Then
                e.Handled = True
                Exit Sub
            End If
            btnGravar.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Leaving any of the four date pickers overwrites the time field with the current clock time,
    ''' which then becomes HMOv on save.
    ''' </summary>
    Private Sub dtDComp_Leave(sender As Object, e As EventArgs) Handles dtDComp.Leave
        mskHora.Text = FormatDateTime(Date.Now, DateFormat.LongTime)
    End Sub

    Private Sub dtDTEmis_Leave(sender As Object, e As EventArgs) Handles dtDTEmis.Leave
        mskHora.Text = FormatDateTime(Date.Now, DateFormat.LongTime)
    End Sub

    Private Sub dtMov_Leave(sender As Object, e As EventArgs) Handles dtMov.Leave
        mskHora.Text = FormatDateTime(Date.Now, DateFormat.LongTime)
    End Sub

    Private Sub dtVenc_Leave(sender As Object, e As EventArgs) Handles dtVenc.Leave
        mskHora.Text = FormatDateTime(Date.Now, DateFormat.LongTime)
    End Sub

End Class
