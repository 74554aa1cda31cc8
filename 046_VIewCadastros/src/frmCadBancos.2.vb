' Runs the bank registration form. The window can be dragged by its picture box, its title label
' or its menu bar. The form also checks the user's module permission, saves or updates a bank from
' the panel fields, deletes a bank by code, loads a chosen bank for editing and opens a person
' lookup. The three drag handler sets share the drag, mousex and mousey fields. btnNovo.Tag
' decides between insert and update, and ObterDadosLinhaSelecionada sets it to "nao". Each
' successful save or delete appends a line through KeyLog under _pathApp\LOG\, and failures are
' shown in MetroMessageBox dialogs instead of being rethrown.
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports Key.BLL
Imports Solar.Core
Imports Key.LOG
Imports Wait.BLL


Partial Public Class frmCadBancos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are filled by ObterDadosLinhaSelecionada and read back by GravarDados when an
    ''' insert or update is sent to the business layer.
    ''' </summary>
    Public WithEvents txtTipoCobranca As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel17 As Solar.Core.SolarLabel
    Public WithEvents txtPostoCob As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel16 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel20 As Solar.Core.SolarLabel
    ''' <summary>
    ''' Index 0 stands for True. Saving passes Not CBool(SelectedIndex &lt;&gt; 0), which is True
    ''' only at index 0, and loading selects index 0 when Homol is True. The same mapping applies to
    ''' cboDesab and the Desab column.
    ''' </summary>
    Public WithEvents cboHomologado As Solar.Core.SolarComboBox_
    Private WithEvents SolarLabel21 As Solar.Core.SolarLabel
    Public WithEvents cboDesab As Solar.Core.SolarComboBox_

    ''' <summary>
    ''' Releasing the button ends the drag, so later mouse moves no longer reposition the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Keeps the cursor at the same offset from the form's corner. With offsets (100,50), moving
    ''' the cursor to screen point (520,310) puts the form at (420,260).
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records the cursor's offset from the form's top-left corner. For example, a press at
    ''' (500,300) on a form at (400,250) stores (100,50).
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic as the picture box, using the same shared fields.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The menu bar repeats the same press, move and release handling.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Asks the business layer for the current user's permission table for module "FLUXO" with 0 as
    ''' the third argument. It returns Nothing when the query fails.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        ' Cleared first so that a failed query returns Nothing instead of a table left over from
        ' an earlier call.
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "FLUXO", 0)

        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            ' The permission-specific exception gets a fixed message, and any other exception
            ' shows its own text.
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' Saves the bank in three steps: it checks required fields, inserts or updates depending on
    ''' btnNovo.Tag, then logs the action. It returns retorno, which is True only when the business
    ''' call succeeded.
    ''' </summary>
    Public Function GravarDados()

        retorno = False
        Try
            Dim ctrl As Control
            Dim tb As SolarTextBox_
            ' Only direct children of pnCadastros are visited, so text boxes inside nested
            ' containers are not checked for the required flag.
            For Each ctrl In pnCadastros.Controls
                If TypeOf ctrl Is SolarTextBox_ Then
                    tb = ctrl
                    If tb.MEUObrigatorio = SolarTextBox_.Obrigatorio.Sim Then
                        If tb.Text.Trim = "" Then
                            ' Throwing here stops the save before any business call, and the
                            ' message reaches the user through one of the Catch blocks below.
                            Throw New AdicionarANPExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If
                End If
            Next

            ' "sim" means a new record, and any other value, such as the "nao" set when a row is
            ' loaded, means an update.
            If btnNovo.Tag = "sim" Then
                _AdicionarBancoBo = New AdicionarBancoBo()
                ' txtCCorrentista holds text of the form "00012-ALFA". The first 5 characters give
                ' code 12 through Val and CInt, and Mid from position 7 skips the hyphen and gives
                ' "ALFA". CInt on a non-numeric txtCBco raises an error that ends in the generic
                ' error dialog.
                retorno = _AdicionarBancoBo.AdicionarBanco(CInt(txtCBco.Text.Trim), txtNBCo.Text.Trim, txtAgencia.Text.Trim, txtCid.Text.Trim, txtUF.Text.Trim, txtFone.Text.Trim, txtCCor.Text.Trim, Mid(txtCCorrentista.Text.Trim, 7, 100), Nothing, txtPrinter.Text.Trim, Not CBool((cboDesab.SelectedIndex <> 0)), "", CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCCorrentista.Text.Trim, 5))), txtCarteira.Text.Trim, txtseqBanco.Text.Trim, txtPostoCob.Text.Trim, txtseqLocal.Text.Trim, txtTipoCobranca.Text.Trim, txtTipoCarteira.Text.Trim, txtFiller1.Text.Trim, txtFiller2.Text.Trim, txtDigAg.Text.Trim, txtdigCC.Text.Trim, Not CBool((cboHomologado.SelectedIndex <> 0)))
            Else
                _AlterarBanco = New AlterarBancoBo
                retorno = _AlterarBanco.AlterarBanco(CInt(txtCBco.Text.Trim), txtNBCo.Text.Trim, txtAgencia.Text.Trim, txtCid.Text.Trim, txtUF.Text.Trim, txtFone.Text.Trim, txtCCor.Text.Trim, Mid(txtCCorrentista.Text.Trim, 7, 100), Nothing, txtPrinter.Text.Trim, Not CBool((cboDesab.SelectedIndex <> 0)), "", CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCCorrentista.Text.Trim, 5))), txtCarteira.Text.Trim, txtseqBanco.Text.Trim, txtPostoCob.Text.Trim, txtseqLocal.Text.Trim, txtTipoCobranca.Text.Trim, txtTipoCarteira.Text.Trim, txtFiller1.Text.Trim, txtFiller2.Text.Trim, txtDigAg.Text.Trim, txtdigCC.Text.Trim, Not CBool((cboHomologado.SelectedIndex <> 0)))
            End If

            ' A False result is turned into an exception so that no log line is written for an
            ' operation that did not complete.
            If Not retorno Then

                Throw New AdicionarANPExceptions("Não conseguimos completar a operação !!!.")
            End If

            ' The log line is pipe-separated: action with code--name, user code-name, Windows user
            ' name and the current timestamp. The third argument combines the user code, the user
            ' name and the short date passed through PreparaStringNFe.
            If btnNovo.Tag = "sim" Then
                _log = New KeyLog
                Dim logDadosUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu novo Banco " & txtCBco.Text.Trim & "--" & txtNBCo.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, logDadosUsuario)
                _log = Nothing
                GC.Collect()
            Else
                _log = New KeyLog
                Dim logDadosUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Alterou Banco " & txtCBco.Text.Trim & "--" & txtNBCo.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, logDadosUsuario)
                _log = Nothing
                GC.Collect()
            End If
        Catch ex As AdicionarNCMExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every path and clears both business objects, whichever one was used.
            _AdicionarBancoBo = Nothing
            _AlterarBanco = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Deletes the bank whose code is in txtCBco and returns True only when the business layer
    ''' confirms it. A successful delete is logged the same way as a save.
    ''' </summary>
    Public Function ExcluirRegistro()
        retorno = False
        Try
            Dim Cd As String = ""
            ' Val turns the text into a number, and assigning it back to a String normalises it.
            ' "007" becomes "7", and empty or non-numeric text becomes "0", which the next check
            ' rejects.
            Cd = Val(txtCBco.Text.Trim)

            If Val(Cd) = 0 Then
                Throw New ExcluirAPNExceptions("Você precisa selecionar antes um BANCO CADASTRADO para prosserguir !!!.")
            End If

            _ExcluirBanco = New ExcluirBancoBo()
            retorno = _ExcluirBanco.ExcluirBanco(Cd)

            If Not retorno Then
                Throw New ExcluirAPNExceptions("Não conseguimos completar a operação !!!.")
            Else
                _log = New KeyLog
                Dim logDadosUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' The log uses the normalised code Cd rather than the raw text box value.
                msgLog = "Excluiu Banco " & Cd & "--" & txtNBCo.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, logDadosUsuario)
                _log = Nothing
                GC.Collect()
            End If

        Catch ex As ExcluirAPNExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Loads one bank into the edit fields and switches the form into edit mode. The linha value is
    ''' passed as the first filter argument of ObterRelacaobancos, and only the first returned row
    ''' is used.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer)
        Dim opc As Integer

        If lstResultado.Items.Count > 0 Then
            ' Nothing happens when the list is empty or linha is negative. Zero goes to the "no
            ' record selected" message below.
            If Val(linha) < 0 Then
                Return
            End If
            opc = linha
            If Val(opc) > 0 Then
                Try
                    _ObterRelacaobancos = New ObterRelacaobancosBo
                    Dim drc As New DataTable
                    drc = _ObterRelacaobancos.ObterRelacaobancos(linha, "", "", "", "", Nothing, 0, Nothing)
                    If drc.Rows.Count > 0 Then
                        ' Edit mode: btnNovo.Tag "nao" makes GravarDados call AlterarBanco instead
                        ' of AdicionarBanco.
                        btnPesquisar.Tag = "sim"
                        btnNovo.Enabled = False
                        btnNovo.Tag = "nao"
                        btnExcluir.Enabled = True
                        pnCadastros.Enabled = True
                        btnEditar.Enabled = True
                        btnExcluir.Enabled = True
                        txtCBco.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(drc.Rows(0).Item("CBco").ToString.Trim, 2)
                        txtNBCo.Text = drc.Rows(0).Item("NBco").ToString.Trim
                        txtAgencia.Text = drc.Rows(0).Item("Agencia").ToString.Trim
                        txtCid.Text = drc.Rows(0).Item("Cid").ToString.Trim
                        txtUF.Text = drc.Rows(0).Item("UF").ToString.Trim
                        txtFone.Text = drc.Rows(0).Item("Fone").ToString.Trim
                        txtCCor.Text = drc.Rows(0).Item("CCor").ToString.Trim
                        ' Builds the combined "code-name" text that GravarDados later splits with
                        ' Left 5 and Mid from position 7, so it depends on the code being filled
                        ' to width 5.
                        txtCCorrentista.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(drc.Rows(0).Item("CCorrentista").ToString.Trim, 5) & "-" & drc.Rows(0).Item("Correntista").ToString.Trim
                        txtPrinter.Text = drc.Rows(0).Item("Printer").ToString.Trim
                        ' Only ObterRelacaoANPExceptions is caught in this block, so any other
                        ' exception, such as a failing CBool conversion of these columns,
                        ' propagates to the caller.
                        If CBool(drc.Rows(0).Item("Homol")) Then
                            cboHomologado.SelectedIndex = 0
                        Else
                            cboHomologado.SelectedIndex = 1
                        End If
                        If CBool(drc.Rows(0).Item("Desab")) Then
                            cboDesab.SelectedIndex = 0
                        Else
                            cboDesab.SelectedIndex = 1
                        End If
                        txtCarteira.Text = drc.Rows(0).Item("Carteira").ToString.Trim
                        txtseqBanco.Text = drc.Rows(0).Item("seqBanco").ToString.Trim
                        txtPostoCob.Text = drc.Rows(0).Item("PostoCop").ToString.Trim
                        txtseqLocal.Text = drc.Rows(0).Item("seqLocal").ToString.Trim
                        txtTipoCobranca.Text = drc.Rows(0).Item("TipoCobranca").ToString.Trim
                        txtTipoCarteira.Text = drc.Rows(0).Item("TipoCarteira").ToString.Trim
                        txtFiller1.Text = drc.Rows(0).Item("Filler1").ToString.Trim
                        txtFiller2.Text = drc.Rows(0).Item("Filler2").ToString.Trim
                        txtDigAg.Text = drc.Rows(0).Item("digAg").ToString.Trim
                        txtdigCC.Text = drc.Rows(0).Item("digCC").ToString.Trim
                        ' The panel was enabled a few lines above, so at this point timer tm2 is
                        ' always started.
                        If pnCadastros.Enabled Then
                            tm2.Enabled = True
                        End If

                        ' Moves to the second tab so the loaded fields are visible.
                        tabBancos.SelectedIndex = 1
                    Else
                        Throw New ObterRelacaoANPExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As ObterRelacaoANPExceptions
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do ANP selecionado.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' Reached when linha is 0, which is treated as no selection.
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the person lookup with the current configuration, user and company data. If a positive
    ''' CClifor is chosen, that person is loaded through DadosPessoa.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa(Optional ByVal bytOp As Byte = 0)
        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New frmConsultaPessoas

            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            ' The wait message is closed before the modal dialog so it does not stay on screen
            ' while the lookup is open.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            If Val(oFormPessoa.CClifor) > 0 Then
                DadosPessoa(oFormPessoa.CClifor)
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Closes the wait message again in case an exception was thrown before the earlier
            ' Close ran.
            Wait.BLL.Wait.Close()
        End Try

    End Sub
End Class
