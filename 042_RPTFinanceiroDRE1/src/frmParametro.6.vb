' Handles events for a parameter form that builds an account model and runs a report. Three check
' boxes act as a single choice of operator (=, + or −), and an account code typed in txtCConta is
' accepted only after one is chosen. Pressing Enter in txtCConta reads a numeric code from the
' start of the text and passes it to RelacaoContas, or opens the account search. Enter in the date
' pickers moves focus from dtInicio to dtFim and then to SolarUIButtonRodape3, which reruns the
' pattern selection. Warnings are shown through the shared frmModalGlobal dialog.
Imports Financeiro.BLL
Imports Solar.Core
Imports System.Windows.Forms
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmParametro
    Inherits System.Windows.Forms.Form

#Region "Campos Globais"
#End Region

    ''' <summary>
    ''' The checks run in a fixed order. With no operator the user is warned. The "=" operator is
    ''' rejected because this field needs a revenue or expense account. Only after that is the code
    ''' read, and only while MEUBloqueiaDigitacao is not Nenhum.
    ''' </summary>
    Private Sub txtCConta_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCConta.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If chkIgual.Checked = False AndAlso chkMais.Checked = False AndAlso chkMenos.Checked = False Then
                    frmModalGlobal = New MetroMessageBox("Siga o passo a passo correto.", "Você precisa mesmo escolher um operador para começar o Processo !!!" + vbCrLf + "Se esta for a PRIMEIRA conta do modelo escolha o Sinal de =.", MetroMessageBox.Icones.Alerta)
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End If
                If chkIgual.Checked = True Then
                    frmModalGlobal = New MetroMessageBox("Dados Inconsistentes.", "Neste caso você precisa informar uma conta de Receita ou Despesa.", MetroMessageBox.Icones.Alerta)
                    frmModalGlobal.ShowDialog()
                    ' Clearing "=" leaves no operator checked, so the next Enter gives the first
                    ' warning until + or − is chosen.
                    chkIgual.Checked = False
                    txtCConta.Focus()
                    Exit Sub
                End If
                If txtCConta.MEUBloqueiaDigitacao <> SolarTextBox_.BloqueiaDigitacao.Nenhum Then
                    If txtCConta.Text.Trim <> "" Then
                        Try
                            ' Val reads the leading digits of what Left returns for five
                            ' characters. For example, "00123 Vendas" gives 123 and calls
                            ' RelacaoContas(123). Text that does not start with a digit gives 0
                            ' and ends in the "select an account" warning.
                            If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                                RelacaoContas(CInt(Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5))))
                                btnAddModelo.Focus()
                            Else
                                If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                                    ChamaFormPesquisaContas()
                                Else
                                    frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", MetroMessageBox.Icones.Alerta)
                                    frmModalGlobal.ShowDialog()
                                End If
                            End If
                        Catch ex As Exception
                            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Icones.Erro)
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End Try
                    Else
                        ' Empty text opens the account search instead of parsing.
                        ChamaFormPesquisaContas()
                    End If
                End If
            End If
        Catch l_exception As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' These three handlers make the operator boxes exclusive, since checking one clears the other
    ''' two. Clearing a box fires its handler with Checked False, so the clearing does not cascade.
    ''' </summary>
    Private Sub chkMais_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkMais.CheckedChanged
        If chkMais.Checked = True Then
            chkIgual.Checked = False
            chkMenos.Checked = False
        End If
    End Sub

    Private Sub chkMenos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkMenos.CheckedChanged
        If chkMenos.Checked = True Then
            chkIgual.Checked = False
            chkMais.Checked = False
        End If
    End Sub

    Private Sub chkIgual_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkIgual.CheckedChanged
        If chkIgual.Checked = True Then
            chkMenos.Checked = False
            chkMais.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The pattern handler is called with Nothing for sender and e, so its code must work without
    ''' them.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As System.EventArgs) Handles SolarUIButtonRodape2.Click
        Wait.BLL.Wait.Show("Aguarde..." & vbCrLf & "Processando dados.")
        cboPadroes_SelectedIndexChanged(Nothing, Nothing)
        SolarUIButtonRodape3.Focus()
    End Sub

    ''' <summary>
    ''' Gives the same warning as the Enter key, as soon as focus arrives with no operator chosen;
    ''' focus stays in the field.
    ''' </summary>
    Private Sub txtCConta_Enter(sender As Object, e As EventArgs) Handles txtCConta.Enter
        If chkIgual.Checked = False AndAlso chkMais.Checked = False AndAlso chkMenos.Checked = False Then
            frmModalGlobal = New MetroMessageBox("Siga o passo a passo correto.", "Você precisa mesmo escolher um operador para começar o Processo !!!" + vbCrLf + "Se esta for a PRIMEIRA conta do modelo escolha o Sinal de =.", MetroMessageBox.Icones.Alerta)
            frmModalGlobal.ShowDialog()
        Else
        End If
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As System.EventArgs) Handles btnImprimir.Click
        ProcessarRelatorio()
    End Sub

    Private Sub btnDesistir_Click(sender As Object, e As System.EventArgs) Handles btnDesistir.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the same reload as SolarUIButtonRodape2, which then leaves focus on this button.
    ''' </summary>
    Private Sub SolarUIButtonRodape3_Click(sender As Object, e As System.EventArgs) Handles SolarUIButtonRodape3.Click

        SolarUIButtonRodape2_Click(Nothing, Nothing)

    End Sub

    Private Sub dtInicio_ValueChanged(sender As Object, e As EventArgs) Handles dtInicio.ValueChanged
    End Sub

    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave
    End Sub

    ''' <summary>
    ''' Enter here finishes the date chain that starts in dtInicio.
    ''' </summary>
    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            SolarUIButtonRodape3.Focus()
        End If
    End Sub
    Private Sub txtDmatriz_TextChanged(sender As Object, e As EventArgs) Handles txtDmatriz.TextChanged

    End Sub

    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' When txtContaRedutora has text, txtDmatriz is cleared and focus returns to txtCConta, so
    ''' this path does not fill both fields.
    ''' </summary>
    Private Sub txtDmatriz_Enter(sender As Object, e As EventArgs) Handles txtDmatriz.Enter
        If txtContaRedutora.Text.Trim <> "" Then
            txtDmatriz.Text = ""
            txtCConta.Focus()
        End If
    End Sub
End Class
