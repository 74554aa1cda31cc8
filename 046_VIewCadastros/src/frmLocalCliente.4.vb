' Handles the customer-location form's button and field events. It deletes a record after a
' permission check and a confirmation, reloads the list, and clears, closes or minimizes the
' window. It also checks the state registration, postal code and CPF/CNPJ fields when they lose
' focus. All handlers share the form-level dialog frmModalGlobal, and "sim"/"nao" strings in
' button Tags act as mode flags. After a successful delete or a search, the form is reset the same
' way and in the same order: LimparControles, then RelacionaLocais, then pnCadastros is disabled.
Imports Solar.Core
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Loguin.BLL
Imports Loguin.Entidades

Partial Public Class frmLocalCliente
    Inherits System.Windows.Forms.Form

#Region "Pré-requisitos"
#End Region


    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        ' The "Permis04" column in the first row of permissaoUsuario controls deletion. When it is
        ' false, the user sees a notice and the handler stops before any confirmation is asked.
        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.",
                                                      "Usuário sem níveis de permissões para completar a autenticação !!!",
                                                           6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return
        End If
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?",
                                                      "Deseja REALMENTE Excluir este Registro ?",
                                                         5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        ' Only DialogResult.No cancels and returns focus to the form. Any other result from the
        ' confirmation box goes on to the delete.
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.No 'cancelar -nao
                btnExcluir.Tag = "nao"
                Me.Select()
                Return
        End Select
        btnExcluir.Tag = "sim"
        If btnExcluir.Tag = "sim" Then
            ExcluirLocalCliente()
            ' retorno is checked right after ExcluirLocalCliente. Only when it is true is the form
            ' cleared, the location list reloaded and the editing panel locked again.
            If retorno Then
                LimparControles(True, 0)
                RelacionaLocais()
                pnCadastros.Enabled = False
            End If


        End If
    End Sub

    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        Try
            ' Finally closes the wait dialog on every path. The Catch absorbs any exception from
            ' clearing or reloading without showing a message.
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")

            LimparControles(True, 0)
            pnCadastros.Enabled = False

            RelacionaLocais()
            ' The "sim" Tag marks search mode. The handler then starts timer tm1, shows the first
            ' tab, selects the parameter text for retyping and defaults the search to the location
            ' name.
            btnPesquisar.Tag = "sim"
            tabLocal.SelectedIndex = 0
            tm1.Enabled = True
            txtParametro.SelectAll()
            optNomeLocal.Checked = True

        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()

        End Try
    End Sub
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click

        LimparControles(True, 0)
        pnCadastros.Enabled = False

        ' A customer that is already chosen is written back in the layout that txtCliente_KeyDown
        ' reads: a five-character ZeroFill code, two spaces, then the name. For example, 42 gives
        ' "00042" followed by two spaces and _NClifor.
        If (_CClifor > 0) Then
            txtCliente.Text = ZeroFill(_CClifor.ToString(), 5) + "  " + _NClifor
        End If
        btnNovo.Focus()

    End Sub
    Private Sub txtUF_Leave(sender As Object, e As EventArgs) Handles txtUF.Leave
        If txtxIE.Text.Trim() <> "" Then
            If txtUF.Text.Trim() <> "" Then
                ' For MT, an IE shorter than 11 characters is passed through ZeroFill to 11
                ' characters before validation, so short entries are checked in padded form.
                If txtUF.Text.Trim() = "MT" Then
                    If txtxIE.Text.Trim().Length < 11 Then
                        txtxIE.Text = ZeroFill(txtxIE.Text.Trim(), 11)
                    End If
                End If
                ' Validation runs only when both IE and UF are filled. On failure, focus returns
                ' to the IE field with its text selected.
                If ValidaIE(txtxIE.Text.Trim(), txtUF.Text.Trim()) = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Dados Inconsistentes.",
                                                                                               "Inscrição Estadual Inválida.",
                                                                                                  6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    txtxIE.SelectAll()
                    txtxIE.Focus()
                End If
            End If

        End If

    End Sub
    Private Sub txtCliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCliente.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim IdCliente As Integer = 0
            If txtCliente.Text.Trim() <> "" Then
                Try
                    ' The first five characters of the trimmed text are read with Val. "00042
                    ' Name" gives 42 and loads that customer. Text without a leading number, such
                    ' as a plain name, gives 0 and opens the person search instead.
                    If (Val(ExtencaoSolar.Left(txtCliente.Text.Trim(), 5))) > 0 Then
                        IdCliente = CInt(Val(ExtencaoSolar.Left(txtCliente.Text.Trim(), 5)))
                        DadosDoCliente(IdCliente)
                    Else
                        ChamaFormPesquisaPessoas()
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                                                                    ex.Message,
                                                                    2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            Else
                ChamaFormPesquisaPessoas()
            End If

        End If
    End Sub
    Private Sub txtCEP_Leave(sender As Object, e As EventArgs) Handles txtCEP.Leave
        ' On an invalid CEP, the text is selected and focus is put back, which keeps the user on
        ' the field.
        If ValidaCep(txtCEP.Text.Trim()) = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Dados Inconsistentes.",
                                                                              "Você precisa informar um CEP com 8 dígitos para prosseguir",
                                                                                 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtCEP.SelectAll()
            txtCEP.Focus()

        End If
    End Sub
    Private Sub txtObs_KeyDown(sender As Object, e As KeyEventArgs) Handles txtObs.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the notes field runs the save path of the active mode, with edit
            ' mode taking priority over new. When neither Tag is "sim", nothing happens.
            If (btnEditar.Tag = "sim") Then
                btnEditar_Click(Nothing, Nothing)
            ElseIf (btnNovo.Tag = "sim") Then
                btnNovo_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub txtCliente_TextChanged(sender As Object, e As EventArgs) Handles txtCliente.TextChanged
    End Sub
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub txtCPF_CNPJ_TextChanged(sender As Object, e As EventArgs) Handles txtCPF_CNPJ.TextChanged

    End Sub

    Private Sub txtCPF_CNPJ_Leave(sender As Object, e As EventArgs) Handles txtCPF_CNPJ.Leave
        ' The trimmed length decides the document type. Eleven characters switch the field to CPF
        ' and fourteen to CNPJ before validation, and an invalid number is erased. Any other
        ' length, including empty, only shows a message and leaves the text unchanged.
        If txtCPF_CNPJ.Text.Trim.Length = 11 Then
            txtCPF_CNPJ.MEUTipodeCampo = SolarTextBox_.TipoCampo.CPF
            If (ValidaCPF(txtCPF_CNPJ.Text.Trim()) = False) Then
                txtCPF_CNPJ.Text = ""
                frmModalGlobal = New Solar.Core.MetroMessageBox("Dados Inconsistentes.",
                                                                                           "CPF INVÁLIDO !!!.",
                                                                                              6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            End If

        ElseIf txtCPF_CNPJ.Text.Trim.Length = 14 Then
            txtCPF_CNPJ.MEUTipodeCampo = SolarTextBox_.TipoCampo.CNPJ
            If (ValidaCNPJ(txtCPF_CNPJ.Text.Trim()) = False) Then
                txtCPF_CNPJ.Text = ""
                frmModalGlobal = New Solar.Core.MetroMessageBox("Dados Inconsistentes.",
                                                                                          "CNPJ INVÁLIDO !!!.",
                                                                                             6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Else
            frmModalGlobal = New Solar.Core.MetroMessageBox("Dados Inconsistentes.",
                                                                                         "CNPJ ou CPF INVÁLIDO !!!.",
                                                                                            6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If

    End Sub

End Class
