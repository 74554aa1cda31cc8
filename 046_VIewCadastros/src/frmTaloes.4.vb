' Manages cheque-book leaf records on a Windows Forms screen. A search list is filled from a text
' parameter and a set of filter options. A chosen entry is parsed into line, holder and leaf
' numbers, and ObterDadosLinhaSelecionada uses them to load one record, with its scanned image,
' into the edit panel. The new, edit and delete buttons first check flags in the first row of
' permissaoUsuario, and they switch between an idle and an acting state through their Tag text
' "nao"/"sim". After a successful save or delete, the shared retorno flag lets the form clear
' itself and reload the list. Timers tm1 and tm2 delay tab and focus changes until the current
' event has finished.
Imports Cadastro.BLL
Imports DirectX.Capture
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Key.LOG
Imports Loguin.Entidades
Imports Solar.Core
Imports System.IO
Imports Wait.BLL
Partial Public Class frmTaloes
    Inherits System.Windows.Forms.Form


    Public WithEvents txtCCorrentista As Solar.Core.SolarTextBox_
    Public WithEvents txtDocOrigem As Solar.Core.SolarTextBox_
    ''' <summary>
    ''' The loader sets both yes/no combos by index: index 0 means the stored flag is True and index
    ''' 1 means False, so the item order must stay that way.
    ''' </summary>
    Public WithEvents cbousada As Solar.Core.SolarComboBox_
    Public WithEvents txtObsUso As Solar.Core.SolarTextBox_
    Public WithEvents cboDesab As Solar.Core.SolarComboBox_
    ''' <summary>
    ''' Holds the disk path of the scanned leaf image. Whether that file exists decides if the real
    ''' picture or the placeholder resource is shown.
    ''' </summary>
    Public WithEvents txtPathFolha As Solar.Core.SolarTextBox_

    ''' <summary>
    ''' linha is sent as the second query argument, cfolha as the third and ccor as the text of the
    ''' sixth. Nothing happens when dgvFolhas is empty or linha is negative. A linha of 0 shows the
    ''' "no record selected" message instead of querying.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(linha As Integer, ccor As Integer, cfolha As Integer)
        Dim sublinha As Integer
        If dgvFolhas.Rows.Count > 0 Then
            ' A negative line exits silently, while zero falls through to the message in the outer
            ' Else.
            If Val(linha) < 0 Then
                Exit Sub
            Else
                sublinha = linha
            End If

            If Val(sublinha) > 0 Then
                Try
                    ' The query passes id 0 and empty or Nothing for every filter except line,
                    ' leaf and holder. Only the first returned row is used.
                    _ObterRelacaoControleTalao = New ObterRelacaoControleDeTalaoBo
                    Dim dtRetorno As New DataTable
                    dtRetorno = _ObterRelacaoControleTalao.ObterRelacaoControleDeTalao(0,
                                                                 sublinha, cfolha, Nothing, "", CStr(ccor), "", "", Nothing, "", "", Nothing, "", Nothing)
                    If dtRetorno.Rows.Count > 0 Then
                        ' Puts the buttons into the "existing record" state: Novo is disabled and
                        ' its Tag reset to "nao" so it cannot save this record as new, and Excluir
                        ' becomes available.
                        btnPesquisar.Tag = "sim"
                        btnNovo.Enabled = False
                        btnNovo.Tag = "nao"
                        btnExcluir.Enabled = True

                        pnCadastros.Enabled = True
                        btnEditar.Enabled = True
                        btnExcluir.Enabled = True

                        ' The range fields are locked because a loaded record always refers to a
                        ' single leaf.
                        txtFolhaAte.MEUBloqueiaDigitacao = True
                        txtFolhaDE.MEUBloqueiaDigitacao = True


                        lblID.Text = "Cadastro Código :" & ZeroFill(dtRetorno.Rows(0).Item("id").ToString.Trim, 5)

                        txtObsUso.Text = dtRetorno.Rows(0).Item("ObsUso").ToString.Trim


                        txtNBloco.Text = dtRetorno.Rows(0).Item("NBloco").ToString.Trim

                        Dim indiceBanco As Integer
                        ' FindString returns the first combo item that begins with the bank code
                        ' padded by ZeroFill to width 2. If no item matches it returns -1, and
                        ' assigning -1 leaves the bank combo with no selection.
                        indiceBanco = cboBanco.FindString(ZeroFill(dtRetorno.Rows(0).Item("CBanco").ToString.Trim, 2))
                        cboBanco.SelectedIndex = indiceBanco


                        txtFolha.Text = dtRetorno.Rows(0).Item("Folha").ToString.Trim
                        txtCCorrentista.Text = dtRetorno.Rows(0).Item("CDestino").ToString.Trim
                        ' Val reduces the holder text to its leading number, so empty text becomes
                        ' "0". The False argument is passed instead of the True used by the Enter
                        ' handler on the holder field.
                        DadosPessoa(CStr(Val(txtCCorrentista.Text)), False)

                        txtDocOrigem.Text = dtRetorno.Rows(0).Item("DocOrigem").ToString.Trim

                        ' The date picker is set only when DTUso parses as a date; otherwise it
                        ' keeps whatever value it already had.
                        If IsDate(dtRetorno.Rows(0).Item("DTUso").ToString.Trim) = True Then
                            dtDTUso.Value = CDate(dtRetorno.Rows(0).Item("DTUso").ToString.Trim)
                        End If


                        imagemScaneada = dtRetorno.Rows(0).Item("CopiadaFolha").ToString.Trim
                        txtPathFolha.Text = imagemScaneada


                        ' If the stored image file is missing, the path variable is emptied and
                        ' the placeholder is used for both the display and imgOriginal. The text
                        ' box still shows the stored path.
                        If File.Exists(txtPathFolha.Text.Trim) = True Then
                            ' The file is loaded twice, so the displayed image and imgOriginal are
                            ' separate Image objects.
                            PictureBox3.Image = Image.FromFile(txtPathFolha.Text)
                            PictureBox3.BackgroundImageLayout = ImageLayout.Stretch
                            imgOriginal = Image.FromFile(imagemScaneada)
                        Else
                            imagemScaneada = ""
                            imgOriginal = My.Resources.sem
                            PictureBox3.Image = My.Resources.sem
                            PictureBox3.BackgroundImageLayout = ImageLayout.Zoom
                        End If

                        If CBool(dtRetorno.Rows(0).Item("Desab")) = True Then
                            cboDesab.SelectedIndex = 0
                        Else
                            cboDesab.SelectedIndex = 1
                        End If
                        If CBool(dtRetorno.Rows(0).Item("usada")) = True Then
                            cbousada.SelectedIndex = 0
                        Else
                            cbousada.SelectedIndex = 1
                        End If
                        ' pnCadastros was enabled a few lines above, so tm2 always starts here.
                        ' Its tick switches the tab and focuses the block number field once the
                        ' current event has returned.
                        If pnCadastros.Enabled = True Then
                            tm2.Enabled = True
                        End If


                        tabTaloes.SelectedIndex = 1
                    Else

                        ' Thrown only to reach the Catch below. That Catch handles just this
                        ' exception type, so any other error, such as from the query or from
                        ' loading the image, propagates to the caller.
                        Throw New ObterRelacaoANPExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch expRelacao As ObterRelacaoANPExceptions
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do ANP selecionado.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' Reached when linha is exactly 0.
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
    End Sub

#Region "Eventos"


    ''' <summary>
    ''' Takes the list text apart by position: characters 12–13 give the line, the first six give
    ''' the holder and the last six give the leaf. For example, text starting "000123", with "05" at
    ''' positions 12–13 and ending "000456", calls ObterDadosLinhaSelecionada(5, 123, 456). The
    ''' Right part goes in as cfolha and the Left part as ccor.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick

        If lstResultado.Items.Count > 0 Then
            ' The list Text is empty when no item is selected, so nothing is loaded.
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            End If

            Dim sub_strL As Double
            Dim sub_strc As Integer
            Dim sub_strcf As Integer
            Dim retorno As String
            retorno = lstResultado.Text.ToString
            sub_strL = Val(Mid(retorno, 12, 2))
            sub_strc = Val(ExtencaoSolar.Right(retorno, 6))
            sub_strcf = Val(ExtencaoSolar.Left(retorno, 6))
            ObterDadosLinhaSelecionada(sub_strL, sub_strcf, sub_strc)
        End If
    End Sub


    ''' <summary>
    ''' Needs Permis07. The first click unlocks the panel and relabels the button "Salvar". The
    ''' second click calls GravarDados, and the form resets only when retorno is True, so a failed
    ''' save leaves the data open for editing.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        If CBool(permissaoUsuario.Rows(0).Item("Permis07")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnEditar.Tag = "nao" Then
            btnEditar.Tag = "sim"
            tm2.Enabled = True
            pnCadastros.Enabled = True
            btnEditar.Text = "&Salvar"
        ElseIf btnEditar.Tag = "sim" Then
            GravarDados()
            If retorno = True Then
                btnEditar.Text = "&Editar"
                LimparControles(True, 0)
                Relaciona(0, 0, 0, False)
                pnCadastros.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Either Permis04 or Permis11 is enough to create a record.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        If CBool(permissaoUsuario.Rows(0).Item("Permis04")) = False AndAlso
            CBool(permissaoUsuario.Rows(0).Item("Permis11")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If btnNovo.Tag = "nao" Then
            ' Clears with mode 1, unlike the mode 0 used after saves and deletes, before the panel
            ' is opened for a new entry.
            LimparControles(True, 1)
            btnNovo.Tag = "sim"
            pnCadastros.Enabled = True
            tm2.Enabled = True
            btnNovo.Text = "&Salvar"
        ElseIf btnNovo.Tag = "sim" Then
            GravarDados()
            If retorno = True Then
                LimparControles(True, 0)
                Relaciona(0, 0, 0, False)
                pnCadastros.Enabled = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' One-shot: the timer disables itself first, so each enable produces exactly one tab switch
    ''' and focus change.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        tabTaloes.SelectedIndex = 1
        txtNBloco.Focus()
    End Sub

    ''' <summary>
    ''' On Enter, the first two characters of the holder field are read as a number. A positive
    ''' value, such as 7 from "07", loads that person with DadosPessoa. A value of zero or
    ''' non-numeric text opens the person search instead. Any error escaping the inner handler is
    ''' swallowed by the outer Catch.
    ''' </summary>
    Private Sub txtCCorrentista_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If e.KeyCode = Keys.Enter Then
                Dim txNcoPessoa As Integer = 0
                If txtCCorrentista.Text.Trim <> "" Then
                    Try
                        If Val(ExtencaoSolar.Left(txtCCorrentista.Text.Trim, 2)) > 0 Then
                            txNcoPessoa = Val(ExtencaoSolar.Left(txtCCorrentista.Text.Trim, 2))

                            DadosPessoa(CStr(txNcoPessoa), True)
                        Else
                            If Val(ExtencaoSolar.Left(txtCCorrentista.Text.Trim, 2)) <= 0 Then
                                ChamaFormPesquisaPessoa(0)
                                Exit Sub
                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Pessoa.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If

                        End If
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End Try
                Else
                    ChamaFormPesquisaPessoa(0)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Needs Permis03. Only a No answer cancels; Yes, or any other dialog result, falls through to
    ''' the deletion. The Tag is set to "sim" just before it is tested, so reaching that point
    ''' always calls ExcluirRegistro.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        If CBool(permissaoUsuario.Rows(0).Item("Permis03")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.Yes
            Case DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
        End Select
        btnExcluir.Tag = "sim"
        If btnExcluir.Tag = "sim" Then
            ExcluirRegistro()
            If retorno = True Then
                LimparControles(True, 0)
                Relaciona(0, 0, 0, False)
                tabTaloes.SelectedIndex = 0
                pnCadastros.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the form through btnLimpar, returns to the list tab and preselects the first result
    ''' so the keyboard can move through the list at once.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        btnLimpar.PerformClick()
        tabTaloes.SelectedIndex = 0
        If lstResultado.Items.Count > 0 Then
            lstResultado.SelectedIndex = 0
        End If
        lstResultado.Focus()
    End Sub

    ''' <summary>
    ''' Enter in the list does the same as a double-click. Null sender and args are safe because the
    ''' handler does not use them.
    ''' </summary>
    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer started at the end of Load, so the reset and the focus on the search field
    ''' run after the form is shown.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        btnLimpar.PerformClick()
        txtParametro.Focus()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized

    End Sub

    ''' <summary>
    ''' A full reset: clears the controls, locks the panel and reloads the list with all-zero
    ''' arguments.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        LimparControles(True, 0)
        pnCadastros.Enabled = False
        Relaciona(0, 0, 0, False)
        btnNovo.Focus()
    End Sub

    ''' <summary>
    ''' Enter moves to the holder when a single leaf was typed; otherwise it moves to the start of
    ''' the leaf range.
    ''' </summary>
    Private Sub txtFolha_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFolha.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtFolha.Text.Trim <> "" Then
                txtCCorrentista.Focus()
            Else
                txtFolhaDE.Focus()
            End If
        End If
    End Sub


    ''' <summary>
    ''' A single leaf and a leaf range exclude each other. A filled leaf makes the range optional
    ''' and clears it, while an empty leaf makes the range required and the single leaf optional.
    ''' </summary>
    Private Sub txtFolha_Leave(sender As Object, e As EventArgs) Handles txtFolha.Leave
        If txtFolha.Text.Trim <> "" Then

            txtFolhaDE.MEUObrigatorio = SolarTextBox_.Obrigatorio.Nao
            txtFolhaAte.MEUObrigatorio = SolarTextBox_.Obrigatorio.Nao

            txtFolhaDE.Text = ""
            txtFolhaAte.Text = ""
        Else
            txtFolhaDE.MEUObrigatorio = SolarTextBox_.Obrigatorio.Sim
            txtFolhaAte.MEUObrigatorio = SolarTextBox_.Obrigatorio.Sim
            txtFolha.MEUObrigatorio = SolarTextBox_.Obrigatorio.Nao
        End If

    End Sub


    ''' <summary>
    ''' Is compares the Tag object with the literal by reference, not by text as the = tests
    ''' elsewhere do. Focus goes to Novo while a new record is being entered, and to Editar
    ''' otherwise.
    ''' </summary>
    Private Sub txtObsUso_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            If btnNovo.Tag Is "sim" Then
                btnNovo.Focus()
            Else
                btnEditar.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sets up the labels, grid format, capture placeholder, zoom range, list and bank combo, then
    ''' starts tm1 to finish the reset after loading.
    ''' </summary>
    Private Sub frmTaloes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This is a shared setting, so it turns off cross-thread checks for every control in the
        ' process. AtualizaImagem can then be called from outside the UI thread.
        Control.CheckForIllegalCrossThreadCalls = False
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim ver As Version = My.Application.Info.Version
            ' If reading the company data fails, the Catch falls back to showing the assembly
            ' version alone.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            ver = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString
        End Try
        fade_in()
        PFormataGridView()
        ' The capture box stays hidden until AtualizaImagem receives a frame.
        PictureBox3X.Image = My.Resources.sem
        PictureBox3X.Visible = False

        ' The zoom slider is limited to steps 1 to 5, moving one step at a time.
        zoomSlider.Minimum = 1
        zoomSlider.Maximum = 5
        zoomSlider.SmallChange = 1
        zoomSlider.LargeChange = 1
        zoomSlider.UseWaitCursor = False

        Me.DoubleBuffered = True
        Relaciona(0, 0, 0, False)
        RelacionaBancos()
        tm1.Enabled = True
    End Sub


    Private Sub dtDTUso_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtObsUso.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every filter option shares this handler: it puts focus back on the parameter field and
    ''' reloads the list under the new option.
    ''' </summary>
    Private Sub optFolha_Click(sender As Object, e As EventArgs) Handles optBanco.Click, optFolha.Click, optTalao.Click, optNDestino.Click,
                                                                         optCorrentista.Click, optObs.Click, optDocOrigem.Click, optNaoUsado.Click,
                                                                         optUsado.Click
        txtParametro.Focus()
        Relaciona(0, 0, 0, False)
    End Sub

    ''' <summary>
    ''' Opens the people form non-modally and passes it the current session settings: configuration,
    ''' paths, permissions, user, company and connection. The Wait dialog covers the form's
    ''' construction.
    ''' </summary>
    Private Sub SolarUIButtonRodape7_Click(sender As Object, e As EventArgs)
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frm1 As New frmPessoas

        ' This value is assigned through the type names, not through the frm1 instance.
        frmPessoas.dt_uninfeEmpresaSelecionada = frmTaloes.dt_uninfeEmpresaSelecionada

        frm1.dtConfigGeral = dtConfigGeral
        frm1._pathApp = _pathApp
        frm1.executavelUninfe = executavelUninfe
        frm1.permissaoUsuario = permissaoUsuario
        frm1.usuario = usuario
        frm1.DadosEmpresaLogada = DadosEmpresaLogada
        frm1.LinhaConexao = LinhaConexao
        frm1.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frm1.ShowInTaskbar = True

        frm1.Show()

        Wait.BLL.Wait.Close()
    End Sub

    Private Sub btnDigitalizar_Click(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Deletes the scanned attachment of the current leaf. It needs Permis04 and a leaf number. A
    ''' missing file only triggers a warning, and the record cleanup still goes ahead. Only a No
    ''' answer cancels. The file is deleted before the attachment records are looked up.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        If CBool(permissaoUsuario.Rows(0).Item("Permis04")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If txtFolha.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir.", "É necessário pelo menos UMA FOLHA para prosseguir!!!", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtFolha.Focus()
            Exit Sub
        End If

        If File.Exists(txtPathFolha.Text.Trim) = False Then
            frmModalGlobal = New MetroMessageBox("Apenas para informar.", "Quer excluir o que mesmo ???" & vbCrLf & "Não existem anexos no caminho informado." &
                                                 vbCrLf & "Se existir registros desse anexo no sistema iremos excluir apenas os dados do mesmo.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.Yes
            Case DialogResult.No
                Me.Select()
                Exit Sub
        End Select


        imagemScaneada = txtPathFolha.Text.Trim
        If File.Exists(imagemScaneada) Then
            File.Delete(imagemScaneada)
        End If
        Dim dt_Retorno As New DataTable


        _ObterRelacaoAnexoBo = New ObterRelacaoAnexoBo
        ' Looks up attachments by leaf, the first five characters of the holder and the image
        ' path, with " Like " as the comparison. Records are removed only if the lookup returns
        ' rows.
        dt_Retorno = _ObterRelacaoAnexoBo.ObterRelacaoAnexos(txtFolha.Text.Trim,
                                                                ExtencaoSolar.Left(txtCCorrentista.Text.Trim.ToString, 5),
                                                                imagemScaneada, Nothing, "", " Like ", Nothing, Nothing)
        If dt_Retorno.Rows.Count > 0 Then
            _ExcluirAnexosBo = New ExcluirAnexosBo
            retorno = _ExcluirAnexosBo.ExcluirAnexos(imagemScaneada, txtFolha.Text.Trim)
            If retorno = True Then
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos a alteração solicitada.", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

                _log = New KeyLog

                ' The log entry is keyed by user code, name and a date text prepared by
                ' PreparaStringNFe. The message records the leaf, path, application user, Windows
                ' user and timestamp, and is written under the LOG folder of _pathApp.
                Dim users As String = (CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True))
                Dim ex2 As String = ("Excluiu Anexos pelo Documento : " & txtFolha.Text.Trim & "/" & imagemScaneada & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate))
                _log.Log(_pathApp & "\LOG\", ex2, users)
                _log = Nothing

            End If
            _ExcluirAnexosBo = Nothing
            GC.Collect()
        End If
        _ObterRelacaoAnexoBo = Nothing


        ' Whatever the outcome, the path is cleared and both the display and imgOriginal go back
        ' to the placeholder.
        imagemScaneada = ""
        GC.Collect()


        PictureBox3.BackgroundImageLayout = ImageLayout.Zoom
        PictureBox3.Image = My.Resources.sem
        imgOriginal = My.Resources.sem
    End Sub

    ''' <summary>
    ''' Entering a filled range-start field switches to range mode: both range ends become required
    ''' and the single leaf is cleared.
    ''' </summary>
    Private Sub txtFolhaDE_Enter(sender As Object, e As EventArgs) Handles txtFolhaDE.Enter
        If txtFolhaDE.Text.Trim <> "" Then

            txtFolhaDE.MEUObrigatorio = SolarTextBox_.Obrigatorio.Sim
            txtFolhaAte.MEUObrigatorio = SolarTextBox_.Obrigatorio.Sim

            txtFolha.MEUObrigatorio = SolarTextBox_.Obrigatorio.Nao
            txtFolha.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' The minimum search length comes from the configuration row where CHAVE = 61, column Dados,
    ''' and defaults to 0 when that row is missing. With a minimum of 3, "ab" does not reload the
    ''' list, while "abc" and empty text do. The Catch handles only
    ''' ObterOperacoesInternasExceptions.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim MINIMO As Integer = 0
            Dim CONFIGURACAO As String = "CHAVE = 61"
            Dim gridFiltro As New DataView(dtConfigGeral)
            gridFiltro.RowFilter = CONFIGURACAO
            If gridFiltro.Count > 0 Then
                MINIMO = CInt(gridFiltro(0).Row.Item("Dados").ToString)
            End If

            If txtParametro.Text.Trim.Length >= MINIMO OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona(0, 0, 0, False)
            End If
            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
            End If
        Catch expRelacao As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf &
                                                 "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' When the block number is left empty, it is filled with the next free number. The query, with
    ''' True as its last argument, returns MaxDeNBloco, so a maximum of 14 gives 15. No rows, or a
    ''' failed query whose error is swallowed, gives 1.
    ''' </summary>
    Private Sub txtNBloco_Leave(sender As Object, e As EventArgs) Handles txtNBloco.Leave
        If txtNBloco.Text.Trim = "" Then
            Dim dt_Retorno As New DataTable
            Try
                _ObterRelacaoControleTalao = New ObterRelacaoControleDeTalaoBo
                dt_Retorno = _ObterRelacaoControleTalao.ObterRelacaoControleDeTalao(0,
                                                                     0, 0, , "", "", "", "", , "", "", , "", True)
            Catch ex As Exception

            Finally
                _ObterRelacaoControleTalao = Nothing
                GC.Collect()
            End Try


            If dt_Retorno.Rows.Count > 0 Then
                If (dt_Retorno.Rows.Count) = 0 Then
                    txtNBloco.Text = 1
                Else
                    txtNBloco.Text = CStr(Val(dt_Retorno.Rows(0).Item("MaxDeNBloco").ToString.Trim) + 1)
                End If
            Else
                txtNBloco.Text = CStr(1)
            End If
            dt_Retorno = Nothing
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Down moves into the list. Enter opens the currently selected entry without leaving the
    ''' search field.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the Image reference of the incoming frame, shows it in both picture boxes and swaps
    ''' their visibility so that the capture box is the one on screen. On error, the main box falls
    ''' back to the placeholder.
    ''' </summary>
    Public Sub AtualizaImagem(ByVal frame As PictureBox)
        Try
            capturaImagem = frame.Image
            PictureBox3.Image = capturaImagem
            PictureBox3X.Image = capturaImagem
            PictureBox3X.Visible = True
            PictureBox3.Visible = False

        Catch ex As Exception
            PictureBox3.Image = My.Resources.sem
        End Try
    End Sub

#End Region

End Class
