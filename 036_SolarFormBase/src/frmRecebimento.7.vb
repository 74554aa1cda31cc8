' Event handlers for the receipt form. Clearing the days field resets the installment tables and
' the grid. The toggle button first enters an edit state, then on a second click fills any missing
' person code and name, deletes the financial entries and adds them again. Leaving the checkbox
' saves its state to a configuration key, reloads the configuration and sets the matching flag.
Imports Key.BLL
Imports Solar.Core

Partial Public Class frmRecebimento
    Inherits System.Windows.Forms.Form

    Private Sub txtDias_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDias.TextChanged
        ' Only an empty or whitespace-only entry resets the data; any other text leaves the
        ' current installments as they are.
        If CType(txtDias, TextBox).Text.Trim = "" Then
            dtFormadeParcelamento.Clear()
            dtParcelas.Clear()
            dgParcelas.DataSource = Nothing
            manter = False
        End If
    End Sub

    Private Sub btnManipularApagar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManipularApagar.Click

        ' The Tag holds the button's mode: a click in "m" only moves to "g" and shows it in red,
        ' and a click in "g" does the save and returns to "m".
        If btnManipularApagar.Tag Is "m" Then
            btnManipularApagar.Tag = "g"
            btnManipularApagar.Text = "Gravar Alterações"
            btnManipularApagar.BackColor = Color.Red
        ElseIf btnManipularApagar.Tag = "g" Then

            If oDtPessoa.Rows.Count > 0 Then
                ' The code and name are filled only when they are still unset, and they are taken
                ' from the first person row.
                If oCClifor = 0 Then
                    oCClifor = CInt(oDtPessoa.Rows(0).Item("CCLifor").ToString.Trim)
                End If
                If oNClifor.Trim = "" Then
                    oNClifor = oDtPessoa.Rows(0).Item("NClifor").ToString.Trim
                End If
            End If

            If dtPessoa.Rows.Count > 0 Then
                If oCClifor = 0 Then
                    oCClifor = CInt(oDtPessoa.Rows(0).Item("CCLifor").ToString.Trim)
                End If
                If oNClifor.Trim = "" Then
                    oNClifor = oDtPessoa.Rows(0).Item("NClifor").ToString.Trim
                End If
            End If

            ' The button returns to its "m" state before the entries are deleted and added again.
            btnManipularApagar.Tag = "m"
            btnManipularApagar.Text = "Manipular A Pagar"
            btnManipularApagar.BackColor = Color.Teal
            ' Existing entries are removed first and AdicionarAPagar then writes the new ones; the
            ' confirmation shows only if retorno is True afterwards.
            ExcluirFinanceiro()
            AdicionarAPagar()

            If retorno = True Then
                Me.frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos a alteração/inclusão solicitada.", 0, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
            End If
        End If

    End Sub

    Private Sub chkPergunt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPergunt.CheckedChanged

    End Sub

    Private Sub dgParcelas_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgParcelas.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub chkPergunt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPergunt.Leave
        Dim oClassAlterarValorKey_SysBo As New AlterarValorKey_SysBo
        ' Writes "1" when the box is checked and "2" otherwise to key "648". A False result throws
        ' before the configuration is reloaded or the flag is changed.
        Dim oRetorno As Boolean = oClassAlterarValorKey_SysBo.AlterarValorKey_Sys(CStr(If(CType(Me.chkPergunt, CheckBox).Checked = True, 1, 2)), CStr(648))
        If oRetorno = False Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")

        Dim oClassObterValorChaveConfig As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        ' Reloads the full configuration table so that dtConfigGeral includes the value just
        ' written.
        dtConfigGeral = oClassObterValorChaveConfig.ObterDadosChave("", "")
        oClassObterValorChaveConfig = Nothing
        oClassAlterarValorKey_SysBo = Nothing
        GC.Collect()
        If CType(Me.chkPergunt, CheckBox).Checked = True Then
            perguntarquantoparcelaavista = True
        Else
            perguntarquantoparcelaavista = False
        End If
    End Sub
End Class
