Imports System.ComponentModel
Imports Solar.Core
Imports Solar.Core.SolarTextBox_

Partial Public Class frmColetarDadosOnline
    Inherits System.Windows.Forms.Form

    Private WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel8 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel9 As Solar.Core.SolarLabel
    Public WithEvents txtFone As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel10 As Solar.Core.SolarLabel

    'TABELA COM AS CHAVES DE CONFIGURAÇÃO DO KEY_SYS

    Private versaoEmissaoNFe As String

    Public IBGE As String
    Public UF As String


    Public Function Consiste(Insc As String, UF As String) As Integer
        Return ConsisteInscricaoEstadual(Insc, UF)
    End Function

    Public Sub StartThread_Uninfe()

        Try
            Dim f As New FuncoesLocal
            ' RunWorkerAsync throws while the worker is still busy, which sends control to the
            ' Catch.
            BagkUninfe.RunWorkerAsync(f)
        Catch ex As Exception
            BagkUninfe.CancelAsync()
        End Try

    End Sub
    Public Sub Escolha()
        If chkCPF.Checked = True Then
            Me.lblOQ.Text = "CPF"
            txtOQ.WaterMarkText = "Digite o CPF"
            txtOQ.MEUTipodeCampo = TipoCampo.MEUCPF
            txtOQ.Focus()
            txtOQ.SelectAll()
        ElseIf chkCNPJ.Checked = True Then
            Me.lblOQ.Text = "CNPJ"
            txtOQ.WaterMarkText = "Digite o CNPJ"
            txtOQ.MEUTipodeCampo = TipoCampo.MEUCNPJ
            txtOQ.Focus()
            txtOQ.SelectAll()
        Else
            ' With neither CPF nor CNPJ checked, the field takes a state registration.
            txtOQ.MEUTipodeCampo = TipoCampo.MEUINSCRICAOESTADUAL
            txtOQ.WaterMarkText = "Digite a Inscrição"
            Me.lblOQ.Text = "Inscrição Estadual"
            txtOQ.Focus()
            txtOQ.SelectAll()
        End If
    End Sub

    'Método para localizar o código IBGE correspondente 
    'a Cidade solicitada passando como filtro a UF
    Private Sub CarregaDadosIBGE(Optional strUF As String = "", Optional strCidade As String = "", Optional ocultarMensagem As Boolean = False, Optional controle As SolarTextBox_ = Nothing)
        Try
            ' The code box is cleared first, so an empty city, a Nothing result or an error all
            ' leave it blank.
            Me.txtIBGE.Text = ""

            If strCidade.Trim = "" Then
                Exit Sub
            End If

            Try
                ObterDadosCidadesIBGE = New Cadastro.BLL.ObterCodigoIBGEBo
                DadosIBGE = New Key.Entidades.CLI_IBGE
                DadosIBGE = ObterDadosCidadesIBGE.ObterCodigoIBGE(strUF.Trim, strCidade.Trim, "")

                If DadosIBGE IsNot Nothing Then
                    Me.txtIBGE.Text = DadosIBGE.CCid.Trim
                End If

            Catch ex As Cadastro.BLL.ObterCodigoIBGEExceprions
                ' ocultarMensagem hides both error boxes, so lookups can fail silently.
                If Not ocultarMensagem Then
                    frmModalGlobal = New MetroMessageBox("Erro Dados IBGE!", "Problemas em Carregar Dados do IBGE", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End Try
        Catch ex As Exception
            If Not ocultarMensagem Then
                frmModalGlobal = New MetroMessageBox("Erro Dados IBGE!", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub

    Public Function RetornoTask(ByVal x As String) As Form

        ' The wait screen is closed before the modal box opens. The box is returned only after the
        ' user closes it.
        Wait.BLL.Wait.Close()
        frmModalGlobal = New MetroMessageBox("Erro no Processo", x.ToString(), 2, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Return frmModalGlobal

    End Function

#Region "Mover Formulario"


    ''' <summary>
    ''' PictureBox1, NsLabel1 and SolarBarraMenu share the one drag flag, so any of them can move
    ''' the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Store the cursor's offset from the form corner, so the form moves with the cursor and
        ' does not jump.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub


    Private Sub NsLabel1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#End Region

    Public Sub fade_in()
        Dim x As Double = 0.0
        Do
            Me.Opacity = x
            Me.Refresh()
            Threading.Thread.Sleep(2)
            ' Opacity goes 0, 0.5, 1.0, then x is 1.5 and the loop stops, so the fade has three
            ' steps.
            x += 0.5
        Loop Until x > 1.1
    End Sub

    Private Sub frmColetarDadosOnline_Load(sender As Object, e As EventArgs) Handles MyBase.Load
#Region "CONFIGURAÇÕES INICIAIS"
        'PERMITIR ACESSO AO CONTROLE EM DIFERENTES THREAD
        Control.CheckForIllegalCrossThreadCalls = False
#End Region


        ' Cross-thread checks are switched off just above, before either worker starts, because
        ' bkgInternet_DoWork sets Me.Cursor from its worker thread.
        StartThreadInternet()

        StartThread_Uninfe()

        ' The tab is removed at startup, so SelectedIndex in tm1_Tick counts the remaining tabs.
        tabOpcoes.TabPages.Remove(tabCPFFisica)


        ' usuario must be assigned before the form loads.
        Me.lblUsuario.Text += usuario.NUsuario.ToString

        Try
            Dim Vers As Version = My.Application.Info.Version
            ' If DadosEmpresaLogada is Nothing, the Catch shows the version without the company.
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            Vers = Nothing
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        'fazer o fade in no formulario
        fade_in()

        tm1.Enabled = True

        ' dtConfigGeral must be filled by the caller before the form loads.
        Me.dv = New DataView(dtConfigGeral)

        Me.filtro = "CHAVE = 608"
        dv.RowFilter = filtro

        If dv.Count = 0 Then
            Try
                'INCLUIR A CHAVE 608

                Me._IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo

                ' The key is created with the default 2 (Zeus), but neither option button is set
                ' on this path.
                Dim IncluiuChave As Boolean = Me._IncluirKey_SysBo.IncluirKey_SysBo(608, "1- UNINFE  2- ZEUS", "2", False)

                If IncluiuChave = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 608",
                                                         "1- UNINFE  2- ZEUS" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                Me._IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            ' Key 608 holds 2 for Zeus; any other number selects Uninfe. CInt throws on
            ' non-numeric data, and this line is outside any Try.
            If CInt(dv(0).Row("Dados").ToString) = 2 Then Me.optZeus.Checked = True Else Me.optUninfe.Checked = True
        End If


        Me.filtro = "CHAVE = 610"
        dv.RowFilter = filtro

        If dv.Count > 0 Then

            ' para definir a versão de emissão da NFe
            Me.versaoEmissaoNFe = dv(0).Row("Dados").ToString
            ' Only an exact "3.10" is kept; any other value, including empty, becomes "4.00".
            Select Case versaoEmissaoNFe
                Case "3.10"
                    Me.versaoEmissaoNFe = "3.10"
                Case Else
                    Me.versaoEmissaoNFe = "4.00"
            End Select

        Else
            Try
                'INCLUIR A CHAVE 610

                Me._IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo

                Dim IncluiuChave As Boolean = Me._IncluirKey_SysBo.IncluirKey_SysBo(610, "VERSÃO PADRÃO NFE", "3.10", False)

                If IncluiuChave = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 610",
                                                         "VERSÃO PADRÃO NFE" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    'carregando novamente a dtConfigGeral para poder atualizar a dataview
                    Dim cbdados As New Key.BLL.ObterValorChaveConfigBo
                    Me.dtConfigGeral = New DataTable
                    dtConfigGeral = cbdados.ObterDadosChave("", "")
                    cbdados = Nothing
                    GC.Collect()

                    Me.dv = New DataView(dtConfigGeral)

                    Me.versaoEmissaoNFe = "3.10"

                End If

            Catch ex As Key.BLL.IncluirKey_SysExceptions
                Me.versaoEmissaoNFe = "3.10"
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                Me._IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The timer turns itself off first, so this runs once. It fires after Load returns, when the
    ''' controls can take focus.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        Select Case Me.tabOpcoes.SelectedIndex
            Case 0
                Me.dtNascimento.Focus()
            Case 1
                Me.txtCNPJJuridicaSC.Focus()
            Case Else
                Dim dtCHAVE As New DataTable
                Me._DadosChave = New Key.BLL.ObterValorChaveConfigBo
                Dim strUF As String
                ' Key 13 gives the default UF. If the key is missing, Rows(0) throws.
                dtCHAVE = _DadosChave.ObterDadosChave("13", "")
                strUF = dtCHAVE.Rows(0)("Dados").ToString
                Me._DadosChave = Nothing
                GC.Collect()

                Me.cboUF.Text = strUF
                Me.cboVersao.Text = "2.00"

                Me.chkCNPJ.Checked = True
                ' The handler is called with Nothing for both arguments, so it must not rely on
                ' sender or e.
                chkCNPJ_Click(Nothing, Nothing)

        End Select

    End Sub

    Private Sub btnConsulta1_Click(sender As Object, e As EventArgs) Handles btnConsulta1.Click
        Me.txtCPFFisica.Focus()
    End Sub

    Private Sub btnDesistir_Click(sender As Object, e As EventArgs) Handles btnDesistir.Click
        ' Cancelling disposes the form, so the caller can no longer read the fields.
        Me.Dispose()
        System.GC.Collect()
    End Sub

    Private Sub btnUsar_Click(sender As Object, e As EventArgs) Handles btnUsar.Click
        ' Hide keeps the form alive, so the caller can still read the public text boxes after
        ' closing.
        Me.Hide()
    End Sub

    Private Sub BagkUninfe_DoWork(sender As Object, e As DoWorkEventArgs) Handles BagkUninfe.DoWork
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Dim strPar As FuncoesLocal = CType(e.Argument, FuncoesLocal)

        ' executavelUninfe must be set before Load, since this runs on the worker thread that Load
        ' starts.
        FuncoesLocal.VerificaUninfeRodando(executavelUninfe, worker, e)
    End Sub

    Private Sub dtNascimento_KeyDown(sender As Object, e As KeyEventArgs) Handles dtNascimento.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtCPFFisica.Focus()
        End If
    End Sub

    Private Sub LimparCamposSintegra()
        Me.txtxNome.Text = String.Empty
        Me.txtxFant.Text = String.Empty
        Me.txtxEnder.Text = String.Empty
        Me.txtxBairro.Text = String.Empty
        Me.txtxMun.Text = String.Empty
        Me.txtUF2.Text = String.Empty
        Me.txtNasc.Text = String.Empty
        Me.txtCEP.Text = String.Empty
        Me.txtSit.Text = String.Empty
        ' The date label goes back to "Abertura" along with clearing the fields.
        Me.lblNascCad.Text = "Abertura"
        Me.txtCPF_CNPJ.Text = String.Empty
        Me.txtxIE.Text = String.Empty

    End Sub

    Public Sub StartThreadInternet()

        Try
            Dim internet As New Extencoes_Solar.Solar.Extencao.Funcoes.funcoes
            ' Errors starting the check are swallowed, so temConexaocomInternet then keeps its
            ' default False.
            bkgInternet.RunWorkerAsync(internet)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub bkgInternet_DoWork(sender As Object, e As DoWorkEventArgs) Handles bkgInternet.DoWork
        Me.Cursor = Cursors.Arrow
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Dim strPar As Extencoes_Solar.Solar.Extencao.Funcoes.funcoes = CType(e.Argument, Extencoes_Solar.Solar.Extencao.Funcoes.funcoes)

        ' This field is written on the worker thread. Read it only after the worker has finished.
        temConexaocomInternet = strPar.Verificar_conexion_a_internet_Ping_2("www.g1.globo.com", worker, e)

    End Sub

End Class
