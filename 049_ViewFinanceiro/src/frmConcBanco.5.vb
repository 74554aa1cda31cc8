' Handles part of a bank reconciliation form: person lookup in the destination box, the default
' date on the comparison picker, a one-shot focus timer, and expanding a short bank code into a
' formatted account line. The destination box uses the same leading-number pattern as the bank
' box: a positive leading number loads that record directly, and anything else opens a search.
' Errors in the outer handlers are swallowed, so a failure leaves the screen unchanged.
Imports System.Threading
Imports System.Drawing.Imaging
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports View.Cadastros
Imports Cadastro.BLL
Imports Cadastro.BLL.EntidadesoBLL
Imports Key.BLL
Imports Key.Entidades
Imports Compras.BLL
Imports Financeiro.BLL
Imports Financeiro.BLL.EntidadesoBLL

Partial Public Class frmConcBanco
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents, but the KeyDown routine below has no Handles clause, so it runs only
    ''' when attached with AddHandler.
    ''' </summary>
    Public WithEvents txtCDestino As Solar.Core.SolarTextBox_

    Private Sub txtCDestino_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.Enter Then
                Dim CPessoa As Integer = 0
                If txtCDestino.Text.Trim <> "" Then
                    Try
                        ' Val reads the first five characters, so "00123 - Name" yields 123 and
                        ' calls DadosPessoa(123, 2). Text such as "ABC" yields 0 and opens the
                        ' person search instead.
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCDestino.Text.Trim, 5)) > 0 Then
                            CPessoa = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCDestino.Text.Trim, 5)))
                            DadosPessoa(CPessoa, 2)
                        Else
                            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCDestino.Text.Trim, 5)) <= 0 Then
                                ChamaFormPesquisaPessoa(2)
                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Pessoa.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If

                        End If
                    Catch ex As Exception
                        ' Only failures inside the lookup reach the user as a message; the outer
                        ' Catch drops everything else silently.
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Else
                    ChamaFormPesquisaPessoa(2)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dtDComp_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtDComp.Enter

        ' Each time the picker gains focus, it switches to day/month/year and resets to today,
        ' replacing any earlier choice.
        dtDComp.CustomFormat = "dd/MM/yyyy"
        dtDComp.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
    End Sub

    Private Sub tm1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm1.Tick
        ' Disabling first makes the tick fire once per enable.
        tm1.Enabled = False
        SolarTextBox_1.Focus()
    End Sub

    Private Sub dtDComp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtDComp.ValueChanged

    End Sub

    Private Sub SolarTextBox_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SolarTextBox_1.Leave
        Try

            ' Acts only on a short typed code, such as "7" (length 1, value 7). The formatted line
            ' written back is longer than 3 characters, so leaving the box again does not
            ' reprocess it.
            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 2)) > 0 AndAlso SolarTextBox_1.Text.Trim.Length < 4 Then

                If dtBancos Is Nothing Then
                    dtBancos = New DataTable
                    If CConta > 0 Then
                        CConta = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 2)))
                        RelacaoBancos(CConta)
                    End If
                End If
                If dtBancos.Rows.Count > 0 Then
                    CConta = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 2)))
                    RelacaoBancos(CConta)

                    ' Builds the display from row 0 of dtBancos. "7" becomes "07" through
                    ' ZeroFill, and the other fields are padded by AlinT.
                    Dim varResultado As String = String.Format("{0}-{1} | {2}-{3} | {4}-{5} / {6} ", _
                         Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtBancos.Rows.Item(0).Item("CBco").ToString, 2), _
                         Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(dtBancos.Rows.Item(0).Item("NBco").ToString, 15), _
                         Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(dtBancos.Rows.Item(0).Item("Agencia").ToString, 5), _
                         dtBancos.Rows.Item(0).Item("digAg").ToString, _
                         Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(dtBancos.Rows.Item(0).Item("CCor").ToString, 8), _
                         dtBancos.Rows.Item(0).Item("digCC").ToString, _
                         dtBancos.Rows.Item(0).Item("Correntista").ToString)


                    SolarTextBox_1.Text = varResultado


                End If


            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' D and C take the default values 0 and 1.
    ''' </summary>
    Public Enum DC
        D
        C
    End Enum

End Class
