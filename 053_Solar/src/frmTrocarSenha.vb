' Lets the signed-in user change their password. The old password is encrypted with
' ExtencaoSolar.EncryptINI and compared with the stored frmMenu.usuario.Senha, both when the field
' loses focus and again on save. On save the form checks that the two new entries match and asks
' for confirmation. It then encrypts the new password, works out an expiry date from the days
' field, and passes both to AlteracaoSenhaBo. On success it shows frmMenu and closes.
Imports Loguin.BLL
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core

Public Class frmTrocarSenha
    ''' <summary>
    ''' One form variable is reused for every message box, so the DialogResult read after ShowDialog
    ''' belongs to the dialog that was just shown.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form
    ''' <summary>
    ''' Shared, so other code can read it without an instance; it is set to True whenever this form
    ''' closes.
    ''' </summary>
    Public Shared _looOut As Boolean
    Private Sub frmTrocaSenha_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        _looOut = True
        Me.Close()

    End Sub

    Private Sub txtSenhaAntiga_Leave(sender As Object, e As System.EventArgs) Handles txtSenhaAntiga.Leave

        ' An empty field is skipped so that tabbing past it raises no warning; btnGravar_Click
        ' still checks it on save.
        If Me.txtSenhaAntiga.Text.Trim = "" Then Exit Sub

        ' The typed text is encrypted with the same key and compared as ciphertext against the
        ' trimmed stored value; the typed text itself is not trimmed.
        If ExtencaoSolar.EncryptINI(Me.txtSenhaAntiga.Text.ToString, "SamplepassWord") <> Solar.frmMenu.usuario.Senha.Trim Then
            Me.frmModalGlobal = New MetroMessageBox("Atenção!", "Sua senha antiga é DIFERENTE da que foi digitada neste campo.", 6, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
            Me.txtSenhaAntiga.Text = ""
        End If

    End Sub

    Private Sub btnGravar_Click(sender As System.Object, e As System.EventArgs) Handles btnGravar.Click
        Try

            'VERIFICANDO O CAMPO SENHA ANTIGA
            If ExtencaoSolar.EncryptINI(Me.txtSenhaAntiga.Text.ToString, "SamplepassWord") <> Solar.frmMenu.usuario.Senha.Trim Then
                Me.frmModalGlobal = New MetroMessageBox("Atenção!", "Sua senha antiga é DIFERENTE da que foi digitada neste campo.", 6, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
                Me.txtSenhaAntiga.Text = ""
                Exit Sub
            End If

            ' Both entries are trimmed only for this comparison; the value encrypted on save is
            ' the untrimmed text of txtNovaSenha.
            If Me.txtNovaSenha.Text.Trim <> Me.txtRepetirSenha.Text.Trim Then
                Me.frmModalGlobal = New MetroMessageBox("Atenção!", "As senhas digitadas no campo senha antiga e senha nova NÃO COINCIDEM", 6, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
                Me.txtNovaSenha.Focus()
                Me.txtNovaSenha.SelectAll()
                Me.txtRepetirSenha.SelectAll()
                Exit Sub
            End If

            Me.frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE alterar sua senha agora ?", 5, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
            ' Only a No answer cancels; any other result of the confirmation dialog goes on to
            ' save.
            Select Case Me.frmModalGlobal.DialogResult
                Case Is = Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select

            Try

                Dim novaSenha As String = ExtencaoSolar.EncryptINI(Me.txtNovaSenha.Text.ToString, "SamplepassWord")
                Dim sn As AlteracaoSenhaBo = New AlteracaoSenhaBo
                Dim dias As Date = Nothing
                ' Val turns a blank or non-numeric entry into 0. For example, "30" gives today
                ' plus 30 days, while "" or "abc" falls back to the user's stored Dias.
                If Val(Me.txtDias.Text.Trim) > 0 Then
                    dias = FormatDateTime(DateAdd("d", Val(Me.txtDias.Text.Trim), Date.Now), Microsoft.VisualBasic.DateFormat.ShortDate)
                Else
                    dias = FormatDateTime(DateAdd("d", frmMenu.usuario.Dias, Date.Now), Microsoft.VisualBasic.DateFormat.ShortDate)
                End If

                dias = "#" & dias.ToString("yyyy/MM/dd") & "#"

                ' The last argument is Val of the raw field, so it is 0 when the field is blank,
                ' even though the date above used the stored Dias.
                If sn.SalvarNovaSenhaDao(novaSenha, frmMenu.usuario.CUsuario, dias, CInt(Val(Me.txtDias.Text.Trim))) = True Then
                    Me.frmModalGlobal = New MetroMessageBox("Atualização de Senha.!", "Alteração de Senha Concluída !!!", 0, 0, "", "", False, False, "")
                    Me.frmModalGlobal.ShowDialog()

                    ' frmMenu is shown before this form closes; closing raises FormClosed, which
                    ' sets _looOut.
                    frmMenu.Show()
                    Me.Close()
                End If

            Catch exs As UsuarioNaoCadastradoException
                ' Only this exception keeps the user on the form with the new password selected;
                ' any other exception reaches the outer handler, which shows its message.
                Me.frmModalGlobal = New MetroMessageBox("Erro de Atualização.!", "Erro no processo de atualização da senha do usuário !!!", 2, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
                Me.txtNovaSenha.Focus()
                Me.txtNovaSenha.SelectAll()

            End Try

        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, 6, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        End Try

    End Sub

    Private Sub txtSenhaAntiga_Enter(sender As Object, e As System.EventArgs) Handles txtSenhaAntiga.Enter
        Me.txtSenhaAntiga.SelectAll()
    End Sub

    Private Sub txtNovaSenha_Enter(sender As Object, e As System.EventArgs) Handles txtNovaSenha.Enter
        Me.txtNovaSenha.SelectAll()
    End Sub

    Private Sub txtRepetirSenha_Enter(sender As Object, e As System.EventArgs) Handles txtRepetirSenha.Enter
        Me.txtRepetirSenha.SelectAll()
    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub NsControlButton1_Click_1(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' The timer switches itself off, so focus moves to the old password field only on its
        ' first tick.
        Me.txtSenhaAntiga.Focus()
        Me.Timer1.Enabled = False
    End Sub

    Private Sub frmTrocarSenha_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Starts the days field at the user's stored Dias, so an untouched field reproduces that
        ' value on save.
        Me.txtDias.Text() = Val(frmMenu.usuario.Dias)
    End Sub

    Private Sub txtSenhaAntiga_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSenhaAntiga.TextChanged

    End Sub

    Private Sub txtDias_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDias.TextChanged

    End Sub
End Class
