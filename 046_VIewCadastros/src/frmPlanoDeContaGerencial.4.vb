' Checks the account code in txtCConta when focus leaves it: codes under five characters are
' rejected, and when lstMostra has items after Relaciona runs and all three classification fields
' are filled, the code is rejected as used and cleared.
Imports Key.BLL
Imports Key.Entidades
Imports Key.Entidades.TalvazoContext
Imports Solar.Core
Partial Public Class frmPlanoDeContaGerencial
    Inherits System.Windows.Forms.Form

    Private Sub txtCConta_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCConta.Leave
        If txtCConta.Text.Trim.Length < 5 Then
            frmModalGlobal = New MetroMessageBox("Tamanho Inválido !!!.", "Você precisa informar um valor de no mínimo 5 caracteres neste campo..", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            ' Val reads leading digits only, so "12a34" gives 12.
            Relaciona(CInt(Val(txtCConta.Text.Trim)))
            If lstMostra.Items.Count > 0 Then
                ' Any blank classification field ends the check silently.
                If txtClass1.Text.Trim = "" Then
                    Exit Sub
                ElseIf txtClass2.Text.Trim = "" Then
                    Exit Sub
                ElseIf txtClass3.Text.Trim = "" Then
                    Exit Sub
                Else
                    frmModalGlobal = New MetroMessageBox("Conta utilizada.", "Você deverá escolher um valor diferente de " & txtCConta.Text.Trim & vbCr & " que foi o valor sugerido pelo sistema para prosseguir !!!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    ' Clearing forces the user to enter another code.
                    txtCConta.Text = ""
                End If
            Else
            End If
        End If
    End Sub
End Class
