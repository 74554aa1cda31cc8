' Handles the form's credit-mode inputs: it toggles the interest box between locked and editable,
' shows a blank or dated competence date while keeping dtMov in step with it, and saves the
' interest value to configuration key 302 before reloading the configuration table.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports CrystalDecisions.Shared
Imports ClosedXML.Excel
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports Key.BLL

Partial Public Class frmBaixaAP
    Inherits System.Windows.Forms.Form

#Region "ModoCreditos"

    ''' <summary>
    ''' Double-clicks cycle Tag from Nothing to "a" (locked, bisque), "a" to "m" (editable), and "m"
    ''' back to "a". The grid is recalculated only on the return to locked, so values edited in the
    ''' box take effect then.
    ''' </summary>
    Private Sub txtJR_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJR.DoubleClick
        If txtJR.Tag Is Nothing Then
            txtJR.Tag = "a"
            txtJR.BackColor = Color.Bisque
            txtJR.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        ElseIf txtJR.Tag Is "a" Then
            txtJR.Tag = "m"
            txtJR.BackColor = Color.FromName("MenuHighlight")
            txtJR.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        ElseIf txtJR.Tag Is "m" Then
            txtJR.Tag = "a"
            txtJR.BackColor = Color.Bisque
            txtJR.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
            RecalculaGrid()
        End If
    End Sub
    Private Sub SolarUIButtonRodape9_Click(sender As Object, e As EventArgs)
        ' A blank custom format makes the picker appear empty, but dtMov is still reset to today's
        ' date.
        dtDComp.CustomFormat = " "
        Try
            dtDComp.Text = ""
        Catch ex As Exception

        End Try
        dtMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
    End Sub
    Private Sub dtDComp_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            dtDComp.CustomFormat = "dd/MM/yyyy"
            ' Today's date is filled in only when the picker holds no valid date, and it is also
            ' copied into dtMov.
            If Not IsDate(dtDComp.Text) Then
                dtDComp.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
                dtMov = FormatDateTime(dtDComp.Value, DateFormat.ShortDate)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub dtDComp_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            dtDComp.CustomFormat = "dd/MM/yyyy"
            ' On leaving, the picker value is always copied into dtMov as a short date.
            dtMov = FormatDateTime(dtDComp.Value, DateFormat.ShortDate)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtJuros_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJuros.Leave
        Dim zAlterarValorKey_Sys As Key.BLL.AlterarValorKey_SysBo = New Key.BLL.AlterarValorKey_SysBo()
        Dim an As Boolean
        ' If the save fails, an exception is thrown and the configuration reload below is skipped.
        an = zAlterarValorKey_Sys.AlterarValorKey_Sys(CType(CType(txtJuros, TextBox).Text.Trim.isNumero, String), CStr(302))
        If Not an Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        Dim zObterValorChaveConfig As Key.BLL.ObterValorChaveConfigBo = New Key.BLL.ObterValorChaveConfigBo()
        dtConfigGeral = New DataTable
        ' Empty arguments reload the configuration table so dtConfigGeral picks up the new value.
        dtConfigGeral = zObterValorChaveConfig.ObterDadosChave("", "")
        zObterValorChaveConfig = Nothing


        zAlterarValorKey_Sys = Nothing
        GC.Collect()

    End Sub

#End Region

End Class
