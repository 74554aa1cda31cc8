' Handles keyboard, timer and button events for the form. Pressing Enter in the account or
' customer box reads a numeric code from the first five characters of the text. It then loads that
' record through RelacaoContas or DadosDoSacaco, or opens a search form when no code is usable.
' The receivables button opens a modal query dialog, handing it this form's connection, user and
' company context. After the dialog closes, the form reads back a value the dialog keeps in a
' shared field.
Imports Solar
Imports System.Windows.Forms
Imports System.Threading
Imports Key.Entidades
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports System.Data
Imports Key.LOG
Imports Key.BLL
Imports BoletoBancario
Imports Wait
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports View.Financeiro
Imports View.Cadastros

Partial Public Class frmChamaBoleto
    Inherits System.Windows.Forms.Form


    Private Sub txtCConta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCConta.KeyDown

        ' Any exception escaping the inner handler is swallowed here with no message, so a failure
        ' after the inner Try simply ends the key press.
        Try
            If e.KeyCode = Keys.Enter Then
                ' While the box is locked against typing, Enter does nothing.
                If txtCConta.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Bloqueado Then
                    Exit Sub
                End If
                If txtCConta.Text.Trim <> "" Then
                    Try
                        ' Only the first five characters are parsed, so a text like "00123 -
                        ' Vendas" gives Val("00123") = 123 and loads account 123. A text like
                        ' "Vendas" gives 0 and falls to the Else branch.
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                            CConta = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
                            RelacaoContas(CConta)
                        Else
                            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                                ChamaFormPesquisaContas()
                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Else
                    ' An empty box opens the account search instead of loading anything.
                    ChamaFormPesquisaContas()
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub tm1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        ' Disabling before acting makes the timer fire once per enable, so focus moves only once.
        tm1.Enabled = False
        btnGravar.Focus()
    End Sub

    Private Sub dtVencimento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtVencimento.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCConta.Focus()
            ' Reuses the same key event so Enter on the due date also runs the account lookup.
            ' Passing Nothing as sender is harmless because that handler never reads sender.
            txtCConta_KeyDown(Nothing, e)
        End If
    End Sub

    Private Sub tm2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        txtAvulso.Focus()
    End Sub

    Private Sub btnDoContasAreceber_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDoContasAreceber.Click
        ' Reset before opening the dialog so a value from an earlier run is not kept if the dialog
        ' leaves the shared field unchanged.
        VouAgruparOSaldoSelecionadoqueEemumaContaApenas = 0
        ' The button stays disabled after the dialog closes; nothing in this form re-enables it.
        btnDoContasAreceber.Enabled = False
        oForm = New frmConsultaAreceber
        oForm.executavelUninfe = executavelUninfe
        ' Assigned on the class, not the instance, because this field is shared across all
        ' instances of frmConsultaAreceber.
        View.Financeiro.frmConsultaAreceber.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oForm._converter = True
        oForm.dtConfigGeral = dtConfigGeral
        oForm._pathApp = _pathApp
        oForm.permissaoUsuario = permissaoUsuario
        oForm.usuario = usuario
        oForm.DadosEmpresaLogada = DadosEmpresaLogada
        oForm.LinhaConexao = LinhaConexao
        oForm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        oForm.ShowDialog()
        ' ShowDialog blocks until the dialog closes, so this reads the shared value as the dialog
        ' left it.
        VouAgruparOSaldoSelecionadoqueEemumaContaApenas = View.Financeiro.frmConsultaAreceber.VouAgruparOSaldoSelecionadoqueEemumaContaApenas
    End Sub

    Private Sub txtCClifor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCClifor.TextChanged

    End Sub

    Private Sub txtCClifor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCClifor.KeyDown

        If e.KeyCode = Keys.Enter Then
            If txtCClifor.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Bloqueado Then
                Exit Sub
            End If
            If txtCClifor.Text.Trim <> "" Then
                Try
                    ' Same five-character rule as the account box: a positive number loads that
                    ' customer directly.
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        CClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        DadosDoSacaco(CClifor)
                    Else
                        ' When the text has no usable code, the search form is opened. The box is
                        ' then read again, so a code left in it after the search is loaded. If no
                        ' code is left, the user is asked to pick a person.
                        ChamaFormPesquisaPessoa()
                        CClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            DadosDoSacaco(CClifor)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If

                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' An empty box takes the same search-then-reread path as non-numeric text.
                ChamaFormPesquisaPessoa()
                CClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                    DadosDoSacaco(CClifor)
                Else
                    frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma PESSOA.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If
            ' Focus moves to the save button after every Enter that passes the lock check, whether
            ' or not a customer was loaded.
            btnGravar.Focus()
        End If
    End Sub

    Private Sub txtAvulso_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAvulso.TextChanged

    End Sub

    Private Sub btnDoContasAreceber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnDoContasAreceber.KeyDown

    End Sub

    Private Sub txtCConta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCConta.TextChanged

    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        ' Closes the form, as an alternative to the window's own close button.
        Me.Close()
    End Sub
    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        ' Minimizes the form.
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub txtAvulso_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAvulso.Leave
        ' A positive result from isNumero for the typed text disables the receivables button;
        ' clearing the box later does not re-enable it.
        If isNumero(txtAvulso.Text.Trim) > 0 Then
            btnDoContasAreceber.Enabled = False
        End If
    End Sub
End Class
