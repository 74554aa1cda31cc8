' Part of the third-party cheque form: keyboard handlers, toolbar buttons, an image attachment
' flow and a spreadsheet export over the form's grid. Enter in the person and account code boxes
' either opens a search form or loads the record whose numeric prefix was typed. Enter in the date
' boxes moves focus along a fixed chain. Editing and deleting are gated by permission flags in
' permissaoUsuario and work with the shared retorno flag, LimparControles and Relaciona(0). The
' image handlers share caminhoImagem, capturaImagem and the capture objects, so Button4 must clear
' CamContainer for Button2 to reopen the camera.
Option Explicit On
Option Strict Off
Imports System.IO
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports DirectX.Capture
Imports System.Text.RegularExpressions
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmChequesdeTerceiros
    Inherits System.Windows.Forms.Form
    '---- TELA PARA GERENCIAMENTO E CONTROLE DE CHEQUES DE TERCEIROS, COM USO EXCLUSIVO PARA DAR BAIXAS EM TÍTULOS.

    Private Sub txtCDest_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Any exception outside the inner Try is swallowed silently, so a failing key press leaves
        ' the form unchanged.
        Try
            If e.KeyCode = Keys.Enter Then
                Dim Cod As Integer = 0
                ' An empty box opens the person search for slot 3, the same slot cboBanco_Leave
                ' fills from the bank's account holder.
                If txtCDest.Text.Trim = "" Then
                    ChamaFormPesquisaPessoa(3)
                    Exit Sub
                Else
                    Try
                        ' Only the first two characters are read here, while the other person
                        ' boxes read five; Val stops at the first non-digit, so "7 - ANA" gives 7
                        ' and "123..." gives 12.
                        If Val(ExtencaoSolar.Left(txtCDest.Text.Trim, 2)) > 0 Then
                            Cod = Val(ExtencaoSolar.Left(txtCDest.Text.Trim, 2))
                            ' Slot 3 tells DadosPessoa which of the three person fields receives
                            ' the loaded data.
                            DadosPessoa(Cod, True, 3)
                        ElseIf Val(ExtencaoSolar.Left(txtCDest.Text.Trim, 2)) > 0 Then
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Pessoa.", MsgBoxImagem.Warning, MsgBoxBotao.Ok, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        Else
                            ' Text with no leading number, such as a typed name, falls back to the
                            ' search form instead of showing an error.
                            ChamaFormPesquisaPessoa(3)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MsgBoxImagem.Error, MsgBoxBotao.Ok, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtCPort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.Enter Then
                Dim Cod As Integer = 0
                If txtCPort.Text.Trim = "" Then
                    ' Slot 1 routes both the search form and DadosPessoa to this box's person
                    ' field.
                    ChamaFormPesquisaPessoa(1)
                    Exit Sub
                Else
                    Try
                        ' Val over the first five characters turns "123 - JOAO" into 123; a zero
                        ' result means no usable code and leads to the search form.
                        If Val(ExtencaoSolar.Left(txtCPort.Text.Trim, 5)) > 0 Then
                            Cod = Val(ExtencaoSolar.Left(txtCPort.Text.Trim, 5))
                            DadosPessoa(Cod, True, 1)
                        ElseIf Val(ExtencaoSolar.Left(txtCPort.Text.Trim, 5)) > 0 Then
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Pessoa.", MsgBoxImagem.Warning, MsgBoxBotao.Ok, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        Else
                            ChamaFormPesquisaPessoa(1)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MsgBoxImagem.Error, MsgBoxBotao.Ok, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtCEmit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.Enter Then
                Dim Cod As Integer = 0
                If txtCEmit.Text.Trim = "" Then
                    ' Slot 2 identifies this box's person field to the search form and to
                    ' DadosPessoa.
                    ChamaFormPesquisaPessoa(2)
                    Exit Sub
                Else
                    Try
                        ' The code is the numeric prefix of the first five characters, e.g. "45
                        ' XYZ" gives 45, which is passed to DadosPessoa for slot 2.
                        If Val(ExtencaoSolar.Left(txtCEmit.Text.Trim, 5)) > 0 Then
                            Cod = Val(ExtencaoSolar.Left(txtCEmit.Text.Trim, 5))
                            DadosPessoa(Cod, True, 2)
                        ElseIf Val(ExtencaoSolar.Left(txtCEmit.Text.Trim, 5)) > 0 Then
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Pessoa.", MsgBoxImagem.Warning, MsgBoxBotao.Ok, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        Else
                            ChamaFormPesquisaPessoa(2)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MsgBoxImagem.Error, MsgBoxBotao.Ok, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus from this date to the issue date, then to the due date and then to the
    ''' bank box, giving keyboard entry a fixed order.
    ''' </summary>
    Private Sub mskDMov_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            mskDEmis.Focus()
        End If
    End Sub
    Private Sub mskDEmis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            mskDVenc.Focus()
        End If
    End Sub
    Private Sub mskDVenc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtBanco.Focus()
        End If
    End Sub

    Private Sub txtObs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' The Tag marks edit mode: while editing, Enter jumps to the Save button, otherwise to
            ' the New button.
            If btnEditar.Tag Is "sim" Then
                btnEditar.Focus()
            Else
                btnNovo.Focus()
            End If
        End If
    End Sub
    Private Sub txtObsBanco_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            If btnEditar.Tag Is "sim" Then
                btnEditar.Focus()
            Else
                btnNovo.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter continues to the bank document box. Delete sets a blank CustomFormat so the picker
    ''' shows nothing, which later reads as "no send date".
    ''' </summary>
    Private Sub mskDEnv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtDocBanco.Focus()
        End If
        If e.KeyCode = Keys.Delete Then
            ' A single space as format hides the value; btnEditar_Click checks IsDate on the shown
            ' text, so a blanked picker is kept blank when saving.
            mskDEnv.CustomFormat = " "
        End If
    End Sub

    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        ' Permission column Permis07 on the first row of permissaoUsuario gates editing; if the
        ' table has no rows this throws, because the handler has no Try.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis07")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MsgBoxImagem.Warning, MsgBoxBotao.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' The Tag is a two-state toggle: "nao" means the first click unlocks the panel and turns
        ' the button into Save; "sim" means the next click saves.
        If btnEditar.Tag = "nao" Then
            btnEditar.Tag = "sim"
            ' tm2 is started as edit mode begins; its Tick handler is defined elsewhere on the
            ' form.
            tm2.Enabled = True
            pnCadastros.Enabled = True
            btnEditar.Text = "&Salvar"
            btnEditar.Enabled = True
            btnExcluir.Enabled = True
        ElseIf btnEditar.Tag = "sim" Then
            ' IsDate on the displayed text is False when the picker was blanked with a space
            ' format, so only a visible date is normalised to dd/MM/yyyy.
            If IsDate(mskDEnv.Text) Then
                mskDEnv.CustomFormat = "dd/MM/yyyy"
                ' FormatDateTime returns a short-date string, which Option Strict Off converts
                ' back into a Date, dropping the time part.
                mskDEnv.Value = FormatDateTime(mskDEnv.Value, DateFormat.ShortDate)
            Else
                mskDEnv.CustomFormat = " "
            End If
            GravarDados()
            ' The form is reset only when the shared retorno flag is True after GravarDados, so a
            ' failed save keeps the entered data on screen.
            If retorno = True Then
                btnEditar.Text = "&Editar"
                LimparControles(True, 0)
                pnCadastros.Enabled = False
                Relaciona(0)
            End If
        End If
    End Sub
    Private Sub txtCConta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            Dim cConta As Integer = 0
            If e.KeyCode = Keys.Enter Then
                ' When the box is set to reject letters, Enter does nothing here.
                If txtCConta.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.NãoPermitirLetras Then
                    Exit Sub
                End If
                If txtCConta.Text.Trim = "" Then
                    ChamaFormPesquisaContas()
                    Exit Sub
                Else
                    Try
                        ' A numeric prefix from the first five characters, e.g. "301 CAIXA" giving
                        ' 301, is passed to RelacaoContas to load that account.
                        If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                            cConta = Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
                            RelacaoContas(cConta)
                        ElseIf Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaContas()
                            Exit Sub
                        Else
                            ' Text with no leading number is rejected with a warning instead of
                            ' opening the search, unlike the person boxes.
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", MsgBoxImagem.Warning, MsgBoxBotao.Ok, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MsgBoxImagem.Error, MsgBoxBotao.Ok, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clears the form, locks the panel and reloads the list with Relaciona(0); btnPesquisar reuses
    ''' this through PerformClick.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        LimparControles(True, 0)
        pnCadastros.Enabled = False
        Relaciona(0)
        btnNovo.Focus()
    End Sub
    Private Sub cboBanco_Leave(sender As Object, e As EventArgs)
        ' The bank is loaded only for a real choice: non-empty text, not the "NÃO DEFINIDO" entry,
        ' and an index above 0. The code is the first two characters of the text.
        If cboBanco.Text.Trim <> "" Then
            If cboBanco.Text.Trim <> "NÃO DEFINIDO" Then
                If cboBanco.SelectedIndex > 0 Then
                    RelacionaBancos(CBool(True), (ExtencaoSolar.Left(cboBanco.Text.Trim, 2)))
                End If
            End If
        End If
        ' This check runs even when no bank was loaded just now, so rows left in dtBancos from an
        ' earlier call still fill person slot 3 from CCorrentista.
        If dtBancos.Rows.Count > 0 Then
            DadosPessoa((Val(dtBancos.Rows(0).Item("CCorrentista").ToString.Trim())), True, 3)
        End If
    End Sub
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        ' Deletion is gated by column Permis03 of the first permission row.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MsgBoxImagem.Warning, MsgBoxBotao.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", MsgBoxImagem.Exclamacao, MsgBoxBotao.Ok, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Dim resp As DialogResult = frmModalGlobal.DialogResult
        ' Only an explicit No cancels; any other dialog result goes on to the checks and the
        ' deletion.
        If resp = DialogResult.No Then
            btnExcluir.Tag = "nao"
            Me.Select()
            Exit Sub
        End If


        ' Deletion is refused only when exactly one row is loaded, it has a destination code above
        ' 0 and its send date parses as a date, i.e. the cheque was already sent to the bank.
        If dtNCM.Rows.Count = 1 Then
            If Val(dtNCM.Rows(0).Item("CDest").ToString.Trim()) > 0 Then
                If IsDate(dtNCM.Rows(0).Item("DEnv").ToString.Trim()) Then
                    frmModalGlobal = New MetroMessageBox("Não conseguimos completar a operação !!!.", "Este CHEQUE já foi ENVIADO ao banco.", MsgBoxImagem.Error, MsgBoxBotao.Ok, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End If
            End If
        End If

        ' The Tag is set right before it is tested, so the delete always runs once the checks
        ' above pass.
        btnExcluir.Tag = "sim"
        If btnExcluir.Tag = "sim" Then
            ExcluirRegistro()
            ' After a successful delete (retorno True) the form is cleared, the list reloaded and
            ' the first tab selected.
            If retorno = True Then
                LimparControles(True, 0)
                Relaciona(0)
                TabCheques.SelectedIndex = 0
                pnCadastros.Enabled = False
            End If
        End If
    End Sub
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        ' Clearing first ensures the search starts from an empty form; enabling tm1 then triggers
        ' the search through its Tick handler.
        btnLimpar.PerformClick()
        TabCheques.SelectedIndex = 0
        tm1.Enabled = True
    End Sub
    Private Sub SolarUIButtonRodape9_Click(sender As Object, e As EventArgs)
        ' The Tag switches txtBanco between "s" (autocomplete from a custom list filled by
        ' RelacionaBancos(False, 0)) and "p" (free typing with the text cleared).
        If txtBanco.Tag Is "s" Then
            txtBanco.Tag = "p"
            txtBanco.AutoCompleteMode = AutoCompleteMode.None
            txtBanco.AutoCompleteSource = AutoCompleteSource.None
            txtBanco.Text = ""
            txtBanco.Focus()
        Else
            txtBanco.Tag = "s"
            txtBanco.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            txtBanco.AutoCompleteSource = AutoCompleteSource.CustomSource
            RelacionaBancos(False, 0)
            txtBanco.Focus()
        End If
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        Try
            Dim kfuncoes As New Extencoes_Solar.Solar.Extencao.Funcoes.funcoes
            ' Snapshots go to an Imagens folder under the application path, created on first use.
            Dim PaTC As String = _pathApp
            If Not Directory.Exists(PaTC & "\Imagens\") Then
                Directory.CreateDirectory(PaTC & "\Imagens\")
            End If
            PaTC = PaTC & "\Imagens\"
            ' The file name joins the document number with day, month, year and millisecond
            ' without padding or separators, so two captures in the same millisecond of a day
            ' would share a name.
            caminhoImagem = PaTC & txtDoc.Text.Trim & "ImagemWebCam" & Date.Now.Day.ToString & Date.Now.Month.ToString _
                         & Date.Now.Year.ToString & Date.Now.Millisecond.ToString & ".jpg"
            ' The picture is written to disk first and then reloaded from that file, so the box
            ' shows what was saved and caminhoImagem points to it.
            picImagemX.Image.Save(caminhoImagem, System.Drawing.Imaging.ImageFormat.Jpeg)
            picImagem.Visible = False
            picImagemX.Visible = True
            picImagemX.Image = Image.FromFile(caminhoImagem)
        Catch ex As Exception
            ' On any failure the placeholder goes into picImagem, while picImagemX keeps whatever
            ' it showed.
            picImagem.Image = My.Resources.semImagem128
        End Try
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs)
        ' Resets both picture boxes to the placeholder, forgets the saved path, and drops
        ' CamContainer so the next Button2 click rebuilds the capture filters.
        picImagemX.Image = My.Resources.sem
        picImagemX.Visible = False
        picImagem.Image = My.Resources.sem
        picImagem.Visible = True
        caminhoImagem = ""
        CamContainer = Nothing
    End Sub
    ''' <summary>
    ''' Frame-capture callback hooked up in Button2_Click: the captured frame is kept in
    ''' capturaImagem and shown in picImagemX, which replaces the live preview box.
    ''' </summary>
    Public Sub AtualizaImagem(ByVal frame As PictureBox)
        Try
            capturaImagem = frame.Image
            picImagem.Image = capturaImagem
            picImagemX.Image = capturaImagem
            picImagemX.Visible = True
            picImagem.Visible = False
        Catch ex As Exception
            picImagem.Image = My.Resources.sem
        End Try
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Try
            frmModalGlobal = New MetroMessageBox("Você Escolhe", "Você tem uma WEBCAM ?", MsgBoxImagem.Exclamacao, MsgBoxBotao.Ok, "Não Tenho", "Sim Tenho", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim resp As DialogResult = frmModalGlobal.DialogResult

            ' Any answer other than Yes takes the file path: an image is picked from disk, and the
            ' camera code below is skipped.
            If resp <> DialogResult.Yes Then
                Dim Local As New OpenFileDialog
                Local.Title = "Selecione a imagem."
                If Local.ShowDialog <> DialogResult.Cancel Then
                    picImagem.Image = Image.FromFile(Local.FileName)
                    caminhoImagem = Local.FileName
                    ' The target folder is derived from the connection string by removing the Jet
                    ' provider prefix and the word DADOS, taking the folder of what is left, and
                    ' adding IMAGENS.
                    Dim TTh As String = Path.GetDirectoryName(ExtencaoSolar.PegarPastadeumArquivo_PATH(LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "").Replace("DADOS", "")))
                    TTh = TTh & "\IMAGENS"
                    If Not Directory.Exists(TTh) Then
                        Directory.CreateDirectory(TTh)
                    End If
                    Dim TTq As String = ExtencaoSolar.PegarExtencaodeUmArquivoemUmCaminho_FILE(caminhoImagem)
                    ' The copy is named after the logged-in company's CGC plus the source
                    ' extension, so a new image replaces the previous one for that company.
                    If DadosEmpresaLogada.CGC.Trim <> "" Then
                        ' File.Copy without overwrite throws if the target exists, so any older
                        ' file with that name is deleted first.
                        If File.Exists(TTh & "\" & DadosEmpresaLogada.CGC.Trim & TTq) Then
                            File.Delete(TTh & "\" & DadosEmpresaLogada.CGC.Trim & TTq)
                        End If
                        File.Copy(caminhoImagem, TTh & "\" & DadosEmpresaLogada.CGC.Trim & TTq)
                        caminhoImagem = TTh & "\" & DadosEmpresaLogada.CGC.Trim & TTq
                        ' The picture box's Text holds the final copied path; caminhoImagem points
                        ' to that copy, not to the file that was picked.
                        picImagem.Text = caminhoImagem
                    Else
                        frmModalGlobal = New MetroMessageBox("Completar informações.", "Você precisa antes ter pelo menos definido para este cadastro um CPF ou CNPJ válidos para prosseguir.", MsgBoxImagem.Warning, MsgBoxBotao.Ok, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        picImagem.Image = My.Resources.sem
                        caminhoImagem = ""
                    End If
                Else
                    picImagem.Image = My.Resources.sem
                    caminhoImagem = ""
                End If
                Exit Sub
            End If
            ' The capture filters are rebuilt only on the first use, after Button4 cleared
            ' CamContainer, or when the Tag is "t"; setting it to "d" stops later clicks from
            ' rebuilding.
            If Button2.Tag Is "t" OrElse CamContainer Is Nothing Then
                CamContainer = New DirectX.Capture.Filters
                Button2.Tag = "d"
                Try
                    'Should find and connect the first Video Capture device.
                    For intX As Integer = 0 To CamContainer.VideoInputDevices.Count - 1
                        Try
                            Camera = CamContainer.VideoInputDevices(intX)
                            CaptureInfo = New DirectX.Capture.Capture(Camera, Nothing)
                            CaptureInfo.PreviewWindow = Me.picImagem
                            AddHandler CaptureInfo.FrameCaptureComplete, New DirectX.Capture.Capture.FrameCapHandler(AddressOf AtualizaImagem)
                            CaptureInfo.CaptureFrame()
                            Exit For
                        Catch e2 As Exception
                            ' A device that fails only shows the black placeholder; the loop goes
                            ' on to the next device.
                            picImagem.Image = My.Resources.semFotoPreto128
                        End Try
                    Next
                Catch x As Exception
                    picImagem.Image = My.Resources.semFotoPreto128
                End Try
            End If
            'Here is how one would set up to take a frame (using frame handler).
            CaptureInfo.CaptureFrame()
        Catch ex As Exception
            picImagem.Image = My.Resources.semFotoPreto128
        End Try
    End Sub
    Private Sub txtBanco_TextChanged(sender As Object, e As EventArgs)
    End Sub
    Private Sub txtCPort_TextChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub TabCheques_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabCheques.SelectedIndexChanged
        ' Only tab 0 is handled: it reloads the list and puts the buttons back in browse state,
        ' with New and Search on and Edit and Delete off. Other tabs change nothing here.
        Select Case TabCheques.SelectedIndex
            Case 0
                Relaciona(0)
                btnNovo.Text = "&Novo"
                btnEditar.Text = "&Editar"
                btnNovo.Enabled = True
                btnEditar.Enabled = False
                btnPesquisar.Enabled = True
                btnExcluir.Enabled = False
        End Select
    End Sub
    '----------------------------------------Fim dos Botões da Barra Lateral.

    Public Function Plexiglass(ByVal dialog As Form) As DialogResult
        ' Shows the dialog owned by a borderless, 45% opaque black form that covers the screen
        ' holding the dialog, so the rest of the desktop looks dimmed.
        Try
            Using backForm As New Form()
                backForm.FormBorderStyle = FormBorderStyle.None
                backForm.Bounds = Screen.FromPoint(dialog.Location).Bounds
                backForm.StartPosition = FormStartPosition.Manual
                backForm.AutoScaleMode = AutoScaleMode.None
                backForm.ShowInTaskbar = False
                backForm.BackColor = Color.Black
                backForm.Opacity = 0.45
                backForm.TopMost = True
                backForm.Show()
                dialog.StartPosition = FormStartPosition.CenterParent
                ' Using disposes the overlay once the modal dialog closes; if anything throws, the
                ' exception is swallowed and the function returns the default DialogResult.None.
                Return dialog.ShowDialog(backForm)
            End Using
        Catch ex As Exception
        End Try

    End Function

    Private Sub Button12_Click(sender As Object, e As EventArgs)
        ' With an empty grid the warning is shown and then shown again over the dimmed backdrop
        ' through Plexiglass.
        If dgvFolhas.RowCount = 0 Then
            frmModalGlobal = New MetroMessageBox("Aviso .", "Não existem registros para EXPORTAR.", MsgBoxImagem.Warning, MsgBoxBotao.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Plexiglass(frmModalGlobal)
            Me.Select()
            Exit Sub
        End If

        Dim SaveFileDialog1 As New SaveFileDialog()
        SaveFileDialog1.InitialDirectory = 0
        SaveFileDialog1.Filter = "Arquivo Excel|*.xls"
        SaveFileDialog1.Title = "Salvar Como Arquivo do Excel"
        SaveFileDialog1.ShowDialog()
        ' Cancelling the dialog leaves FileName empty, which ends the export before any file is
        ' created.
        If SaveFileDialog1.FileName.Equals("") Then
            Exit Sub
        End If
        ' The output is SpreadsheetML (Excel 2003 XML) text saved with an .xls extension; False
        ' makes StreamWriter overwrite any existing file.
        Dim arquivo As New StreamWriter(SaveFileDialog1.FileName, False)
        Try
            arquivo.WriteLine("<?xml version=""1.0""?>")
            arquivo.WriteLine("<?mso-application progid=""Excel.Sheet""?>")
            arquivo.WriteLine("<ss:Workbook xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
            arquivo.WriteLine("    <ss:Styles>")
            arquivo.WriteLine("        <ss:Style ss:ID=""1"">")
            arquivo.WriteLine("           <ss:Font ss:Bold=""1""/>")
            arquivo.WriteLine("           <ss:FontName=""Courier New""/>")
            arquivo.WriteLine("        </ss:Style>")
            arquivo.WriteLine("    </ss:Styles>")
            arquivo.WriteLine("    <ss:Worksheet ss:Name=""Sheet1"">")
            arquivo.WriteLine("        <ss:Table>")
            Dim i As Integer
            ' Column 0 is never exported; every other column is written only if it is visible and
            ' its header is not "#". The width, header and data loops all use this filter, so they
            ' stay aligned.
            For i = 1 To dgvFolhas.Columns.Count - 1
                If dgvFolhas.Columns(i).Visible = True Then
                    If dgvFolhas.Columns(i).HeaderText <> "#" Then
                        arquivo.WriteLine("            <ss:Column ss:Width=""{0}""/>", dgvFolhas.Columns(i).Width)
                    End If
                End If
            Next
            arquivo.WriteLine("            <ss:Row ss:StyleID=""1"">")
            Dim a As Integer
            For a = 1 To dgvFolhas.Columns.Count - 1
                If dgvFolhas.Columns(a).Visible = True Then
                    If dgvFolhas.Columns(a).HeaderText <> "#" Then
                        arquivo.WriteLine("                <ss:Cell>")
                        arquivo.WriteLine(String.Format("                   <ss:Data ss:Type=""String"">{0}</ss:Data>", dgvFolhas.Columns(a).HeaderText))
                        arquivo.WriteLine("</ss:Cell>")
                    End If
                End If
            Next
            arquivo.WriteLine("            </ss:Row>")
            Dim n As Integer
            ' Rows run from 0 to RowCount - 2, so the last grid row is not written. A null cell
            ' makes Value.ToString throw, and the export then ends in the catch.
            For n = 0 To dgvFolhas.RowCount - 2
                arquivo.WriteLine(String.Format("            <ss:Row ss:Height =""{0}"">", dgvFolhas.Rows(n).Height))
                Dim n1 As Integer
                For n1 = 1 To dgvFolhas.Columns.Count - 1
                    If dgvFolhas.Columns(n1).Visible = True Then
                        If dgvFolhas.Columns(n1).HeaderText <> "#" Then
                            arquivo.WriteLine("                <ss:Cell>")
                            ' Cell text is inserted without XML escaping, and every cell is typed
                            ' as String, so numbers and dates reach Excel as text.
                            arquivo.WriteLine(String.Format("                   <ss:Data ss:Type=""String"">{0}</ss:Data>", dgvFolhas.Item(n1, n).Value.ToString))
                            arquivo.WriteLine("                </ss:Cell>")
                        End If
                    End If
                Next
                arquivo.WriteLine("            </ss:Row>")
            Next

            arquivo.WriteLine("        </ss:Table>")
            arquivo.WriteLine("    </ss:Worksheet>")
            arquivo.WriteLine("</ss:Workbook>")
            arquivo.Close()
            arquivo.Dispose()
            arquivo = Nothing
            ' Once the file is closed, it is opened with the program the system links to its
            ' extension.
            Process.Start(SaveFileDialog1.FileName)
        Catch excecao As Exception
            ' On any error the writer is closed and disposed, and a generic error message is
            ' shown; the partly written file stays on disk.
            arquivo.Close()
            arquivo.Dispose()
            arquivo = Nothing
            frmModalGlobal = New MetroMessageBox("Erro ao Exportar .", "Ocorreu um erro inesperado na tentativa de Gravar os dados de Sua planilha.", MsgBoxImagem.Error, MsgBoxBotao.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try
    End Sub
End Class
