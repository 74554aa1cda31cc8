' Partial frmDFe form code that disposes designer components and runs a repeat cycle on each
' tmRepete tick. The cycle runs only when chkProcessarDenovo is checked, toexecutando is False,
' nmMinutos is positive and lblAmbiente lacks "Homologação". It calls btnConverter_Click, then
' waits up to six seconds for txtMaxNSU before calling btnVarrer_Click.
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmDFe
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal; the Finally block still runs the
            ' base Dispose if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

    Private Sub tmRepete_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmRepete.Tick

        If chkProcessarDenovo.Checked = True Then
            If toexecutando = False Then
                If nmMinutos.Value > 0 Then
                    If lblAmbiente.Text.Trim.Contains("Homologação") = False Then


                        btnConverter_Click(Nothing, Nothing)
                        ' Up to six one-second waits; DoEvents keeps the UI responsive so
                        ' txtMaxNSU can show a value.
                        For i = 0 To 5
                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            If Val(Me.txtMaxNSU.Text) > 0 Then
                                ' A positive last NSU below the max is kept as the starting point
                                ' for the scan.
                                If Val(Me.txtMaxNSU.Text) > Val(Me.txtUltimoNSU.Text) AndAlso Val(Me.txtUltimoNSU.Text) > 0 Then
                                    Me.Label7.Text = "Aguarde enquanto processamos sua solicitação."
                                    Me.Label7.Refresh()
                                    btnVarrer_Click(Nothing, Nothing)
                                    Exit For
                                Else
                                    ' Otherwise the scan restarts ten below the max, e.g. max 120
                                    ' gives 110 before ZeroFill(15).
                                    Me.txtUltimoNSU.Text = (Val(Me.txtMaxNSU.Text) - 10).ToString.Trim.ZeroFill(15)
                                    Me.Label7.Text = "Aguarde enquanto processamos sua solicitação."
                                    Me.Label7.Refresh()
                                    btnVarrer_Click(Nothing, Nothing)
                                    Exit For
                                End If
                            End If
                        Next


                    End If
                End If
            End If
        End If

    End Sub



    Private Sub MetroButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MetroButton7.Click

        forcacarregarconfig()

    End Sub

    Private Sub gridNF_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles gridNF.CellMouseDown
        ' A negative RowIndex means the click landed on the column header row, not a data row.
        If e.RowIndex < 0 Then
            VERIFICAENTRADAS()
        End If

    End Sub

End Class
