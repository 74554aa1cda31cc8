''' <summary>
''' Computes volume and pricing figures from quantity, thickness, width, length and a price field
''' when Enter is pressed in the length box, writing results into read-out text boxes. Each figure
''' is derived from values already formatted into earlier boxes, so the calculation order matters.
''' The accept button sets terminei and hides the form only when the total is positive, so the
''' values stay readable on the instance; otherwise the form closes.
''' </summary>
Public Class frmMetroCubico
    ''' <summary>
    ''' Becomes True only through the accept button with a positive total.
    ''' </summary>
    Public terminei As Boolean = False
    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub frmMetroCubico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtQuant.Focus()
    End Sub

    Private Sub txtQML_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQML.TextChanged

    End Sub

    Private Sub txtComprimento_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtComprimento.TextChanged

    End Sub

    Private Sub txtComprimento_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtComprimento.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Any exception leaves boxes filled up to the failing step.
            Try
                txtQML.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtQuant.Text.Trim) * Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtComprimento.Text.Trim), 2)
                ' Example: quantity 2, thickness 5, width 10, length 300 gives 2*5*10*300/10000 =
                ' 3.00000.
                txtMC.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtQuant.Text.Trim) * Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtEspessura.Text.Trim) * Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtLargura.Text.Trim) * Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtComprimento.Text.Trim) / 10000, 5)
                ' Reads txtMC after formatting, so the total uses the volume rounded to five
                ' decimals.
                txtTotal.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtBCML.Text.Trim) * Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtMC.Text), 2)

                ' Depends on txtTotal and txtQML having been written above in this same handler.
                txtVML.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtTotal.Text.Trim) / Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtQML.Text), 2)
                txtML.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtQuant.Text.Trim) * Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtComprimento.Text), 2)

            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub btnManipularApagar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManipularApagar.Click
        ' Zero or non-numeric totals close instead of hiding, leaving terminei False.
        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtTotal.Text.Trim) > 0 Then
            terminei = True
            Me.Hide()
        Else
            Me.Close()
        End If

    End Sub



End Class
