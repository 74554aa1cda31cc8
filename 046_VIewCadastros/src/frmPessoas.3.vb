' Part of the people-registration form: it lets the user drag the window by three surfaces, checks
' internet connectivity on a background worker and shows the result as a status icon, and fills
' the form from two dialogs. The three drag surfaces share the drag flag and the mousex/mousey
' offsets. The connectivity check passes its result through the temConexaocomInternet field and
' the status icon's Tag. Clicking the status icon opens the online data collection dialog and
' copies its fields into this form. The account search dialog hands the chosen account to
' RelacaoContas, which writes it into txtCContaBCO.
Imports Solar.Core
Imports System.ComponentModel
Imports Cadastro.BLL

Partial Public Class frmPessoas
    Inherits System.Windows.Forms.Form

    Private WithEvents SolarLabel23 As Solar.Core.SolarLabel
    Public WithEvents txtCredito As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel25 As Solar.Core.SolarLabel
    Public WithEvents cboConc As Solar.Core.SolarComboBox_
    Private WithEvents MetroLabel109 As Solar.Core.SolarLabel
    Private WithEvents MetroLabel34 As Solar.Core.SolarLabel
    Public WithEvents txtLimite As Solar.Core.SolarTextBox_
    Private WithEvents picFotoX As PictureBox
    Public WithEvents txtNPais As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel26 As Solar.Core.SolarLabel
    Public WithEvents txtCPais As Solar.Core.SolarTextBox_
    ''' <summary>
    ''' Filled only by RelacaoContas, as the account code and name joined by a hyphen.
    ''' </summary>
    Public WithEvents txtCContaBCO As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel27 As Solar.Core.SolarLabel

#Region "Mover_Barra"
    ''' <summary>
    ''' Releasing the button on any of the three drag surfaces ends the drag, so later mouse moves
    ''' no longer move the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        'Set Drag State to False 
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' Only moves while a drag started by a MouseDown on one of the drag surfaces is active.
        If drag Then
            'Move Form to new location based on new Cursor Screen Position minus the Mouse location on the Drag Bar 
            Me.Left = Cursor.Position.X - mousex
            ' Keeps the grab offset fixed: if MouseDown happened with Left 100 and the cursor at X
            ' 130, mousex is 30, so a cursor at X 180 puts Left at 150.
            Me.Top = Cursor.Position.Y - mousey

        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner, which MouseMove later subtracts
    ''' to place the form.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        'Set Drag State to True 
        drag = True
        'Capture Mouse Cursor X,Y Location on Drag Bar
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag handling as the picture box, so the label also works as a drag handle.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        'Set Drag State to False 
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            'Move Form to new location based on new Cursor Screen Position minus the Mouse location on the Drag Bar 
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey

        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        'Set Drag State to True 
        drag = True
        'Capture Mouse Cursor X,Y Location on Drag Bar
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The menu bar panel is the third drag handle, with the same flag and offsets as the other
    ''' two.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        'Set Drag State to False 
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            'Move Form to new location based on new Cursor Screen Position minus the Mouse location on the Drag Bar 
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey

        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        'Set Drag State to True 
        drag = True
        'Capture Mouse Cursor X,Y Location on Drag Bar
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Starts the connectivity check with a new helper instance as the worker argument.
    ''' </summary>
    Public Sub StartThreadInternet()
        Try
            Dim fninternet As New Extencoes_Solar.Solar.Extencao.Funcoes.funcoes
            ' RunWorkerAsync throws if the worker is still busy; the empty Catch discards that, so
            ' no second check starts.
            bkgInternet.RunWorkerAsync(fninternet)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and stores its result in temConexaocomInternet, which
    ''' RunWorkerCompleted reads on the UI thread.
    ''' </summary>
    Private Sub bkgInternet_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bkgInternet.DoWork
        Me.Cursor = Cursors.Arrow

        Dim worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        Dim param As Extencoes_Solar.Solar.Extencao.Funcoes.funcoes = DirectCast(e.Argument, Extencoes_Solar.Solar.Extencao.Funcoes.funcoes)
        ' The worker and the event arguments are passed to the ping helper along with the host.
        temConexaocomInternet = param.Verificar_conexion_a_internet_Ping_2("www.g1.globo.com", worker, e)

    End Sub

    ''' <summary>
    ''' Writes the outcome into the icon's Tag, and picStatus_Click later compares against that
    ''' text.
    ''' </summary>
    Private Sub bkgInternet_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bkgInternet.RunWorkerCompleted
        If temConexaocomInternet = True Then
            picStatus.Image = My.Resources.coletarDadosOnlineVerde
            picStatus.Tag = "CONECTADO"
            picStatus.Refresh()
        Else
            picStatus.Image = My.Resources.coletarDadosOnline
            picStatus.Tag = "DESCONECTADO"
            picStatus.Refresh()
            ' Only a failed check enables tmControleThread; a successful check leaves it as it
            ' was.
            tmControleThread.Enabled = True

        End If
    End Sub

#End Region


    Private Sub picStatus_Click(sender As Object, e As EventArgs) Handles picStatus.Click
        ' CancelAsync only requests cancellation, so a check that is still running can make the
        ' following StartThreadInternet call fail silently.
        bkgInternet.CancelAsync()
        StartThreadInternet()
        ' The new check has not finished yet, so this reads the Tag from the last completed check.
        If picStatus.Tag = "CONECTADO" Then
            Dim frm As New frmColetarDadosOnline
            frm.usuario = usuario
            frm.DadosEmpresaLogada = DadosEmpresaLogada
            frm.executavelUninfe = executavelUninfe
            frmColetarDadosOnline.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            frm.ShowDialog()
            With frm
                ' A blank name in the dialog means nothing was collected, so no field is
                ' overwritten and the dialog is not disposed.
                If .txtxNome.Text.Trim <> "" Then
                    txtxNome.Text = .txtxNome.Text.Trim
                    txtxFant.Text = .txtxFant.Text
                    txtxEnder.Text = .txtxEnder.Text
                    txtxBairro.Text = .txtxBairro.Text
                    txtxMun.Text = .txtxMun.Text
                    txtUF2.Text = .txtUF2.Text
                    Try
                        ' If the dialog's date text cannot be converted, the birth date falls back
                        ' to today.
                        dtNasc.Value = FormatDateTime(CDate(.txtNasc.Text), DateFormat.ShortDate)
                    Catch ex As Exception
                        dtNasc.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    End Try

                    txtIBGE.Text = .txtIBGE.Text
                    txtCEP.Text = .txtCEP.Text
                    txtcSit.Text = .txtSit.Text
                    ' Only the digits of the state registration are kept, then they are passed
                    ' through PreparaStringNFe; the CPF/CNPJ line below does the same.
                    txtxIE.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(.txtxIE.Text), True, True)
                    txtCPF_CNPJ.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(.txtCPF_CNPJ.Text), True, True)
                    txtFone.Text = .txtFone.Text.Trim
                    ' Uses the dialog's legal-entity CNPJ field when no CPF/CNPJ digits came back.
                    If txtCPF_CNPJ.Text.Trim = "" Then txtCPF_CNPJ.Text = .txtCNPJJuridicaSC.Text
                    .Dispose()
                End If
            End With
        End If
        ' The label is reset on every click, whether or not the dialog was shown.
        lblCPF_CNPJ.Text = "CPF/CNPJ :"
    End Sub

    ''' <summary>
    ''' Opens the account search preset to "DÉBITO" and "ANALÍTICA" with _bancos off, then loads the
    ''' chosen account into txtCContaBCO.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada

            oFormContas.cboClass.Text = "DÉBITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            ' The wait screen is closed before the modal dialog opens; the Finally closes it again
            ' so it also goes away when setup throws.
            Wait.BLL.Wait.Close()

            oFormContas.ShowDialog()
            ' A CCOnta that is zero, empty or not a number means no account was chosen, so the
            ' field is left unchanged.
            If Val(oFormContas.CCOnta) > 0 Then
                Call RelacaoContas(oFormContas.CCOnta.ToString)
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, MetroMessageBox.C__MMB_BOTOES.MMB_OK)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Looks up one management account by code and writes "code-name" into txtCContaBCO, for
    ''' example CConta 12 and NConta "Caixa" give "12-Caixa".
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Integer)
        Try
            ' Zero or negative codes return without a query.
            If Val(CConta) <= 0 Then
                Exit Sub
            End If
            _ObterRelacaoContas = New ObterRelacaoContaGerencialBo
            ' Only the account code and the "A" argument narrow the query; every other text filter
            ' is passed as an empty string.
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "", "A", "", Nothing, "")
            ' An empty result leaves the field unchanged, and with several rows only the first is
            ' used.
            If dtContas.Rows.Count > 0 Then
                Me.txtCContaBCO.Text = dtContas.Rows(0).Item("CConta").ToString.Trim & "-" & dtContas.Rows(0).Item("NConta").ToString.Trim
            End If
        Catch ex As ObterRelacaoContaGerencialExceptions
            ' Lookup failures of the business layer's own exception type get a fixed message that
            ' asks the user to report to support; other errors show their own message.
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & _
                                     "Informe o problema ao Suporte.", 2, MetroMessageBox.C__MMB_BOTOES.MMB_OK)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, MetroMessageBox.C__MMB_BOTOES.MMB_OK)
            frmModalGlobal.ShowDialog()
        Finally
            ' The business object is released in Finally, so this runs on success and on both
            ' error paths.
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub


End Class
