' Footer fields of a purchase entry item (txtvOutro, txtvICMSST, txtvIPI, txtvFrete2) accept
' either an amount or a percentage ending in "%", and this code turns a percentage into money over
' the item gross QEmb × Quant × vUnCOM. The percentage is kept in a form-level field
' (oPercentOutro, oPercentST, oPercentIPI, oPercentFrete), so a later Enter press, or focusing
' ICMS ST or IPI, recomputes the amount from the current quantity and price. Every change ends in
' TotalizaItemResumido, or TotalizaItem(False) for freight, so the item and grid totals stay in
' step. Confirmations all go through the shared frmModalGlobal dialog, and only a No answer takes
' the alternative path. The rest handles Enter-key navigation between the GNRE date pickers, a
' search that resets the form first, silenced grid data errors, and writing txtCest back to the
' product record.
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.LOG
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports Key.Entidades
Imports Key.BLL
Imports Solar.Core
Imports Solar.Fiscal
Imports Compras.BLL
Imports ImportarNFe.BLL

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so handlers can bind to it; Enter in dtPagGNRE moves the focus here,
    ''' which ends the GNRE date chain.
    ''' </summary>
    Public WithEvents cboUFGNRE As Solar.Core.SolarComboBox_

#Region "Roda pé"
    ''' <summary>
    ''' Enter with a trailing "%" converts the percentage into an amount and remembers it in
    ''' oPercentOutro. Enter without one reapplies a remembered percentage to the current gross.
    ''' Example: QEmb 1, Quant 10, vUnCOM 5.00 and 10% gives 50 × 10 / 100 = 5.00.
    ''' </summary>
    Private Sub txtvOutro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtvOutro.KeyDown

        If e.KeyCode = Keys.Enter Then

            Dim oPerc As String = ""
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Trim(sender.text.ToString.Trim), 1) = "%" Then
                oPerc = sender.text.ToString.Trim
                oPerc = oPerc.Replace("%", "")
                oPerc = oPerc.Replace("%%", "")
                oPerc = oPerc.Replace("%%%", "")
                oPerc = oPerc.Replace("%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
            End If

            If txtvOutro.Text.Trim.Right(1) = "%" Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja Este Percentual seja aplicado a todos os demais produtos desta relação ?", CaixaDialogoStyle.Question)
                frmModalGlobal.ShowDialog()

                ' Yes and any result other than No both fall through to the calculation. No clears
                ' the remembered percentage, so later presses stop recalculating and keep the
                ' typed text.
                Select Case frmModalGlobal.DialogResult
                    Case Is = System.Windows.Forms.DialogResult.Yes
                    Case Is = System.Windows.Forms.DialogResult.No
                        oPercentOutro = 0
                        Exit Sub
                End Select

                ' Stored before the text is overwritten with the money value, because the "%" that
                ' identifies a percentage is lost once the field is reformatted.
                oPercentOutro = txtvOutro.Text.Trim.PegaNUmerodeumaString

                Dim oValor = txtvOutro.Text.Trim.Percent(txtQEmb.Text.Trim.isNumero * txtQuant.Text.Trim.isNumero * txtvUnCOM.Text.Trim.isNumero)

                txtvOutro.Text = FormatNumber(oValor, 2)

                ' Refreshes the item totals so the new expense amount is reflected at once.
                TotalizaItemResumido()
            Else
                ' The field now holds a plain number. A remembered percentage takes precedence and
                ' replaces whatever amount was typed; with none, the typed amount stays as it is.
                If oPercentOutro > 0 Then

                    Dim oTot = txtQEmb.Text.Trim.isNumero * txtQuant.Text.Trim.isNumero * txtvUnCOM.Text.Trim.isNumero
                    Dim oVlrPercentini = oTot * oPercentOutro / 100
                    Dim oVlrPercentOut = FormatNumber(oVlrPercentini, 2)

                    txtvOutro.Text = FormatNumber(oVlrPercentOut, 2)

                    TotalizaItemResumido()

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Focusing the field recomputes the ICMS ST amount from the remembered percentage, so changes
    ''' to quantity or unit price made since are picked up. Example: 2 × 5 × 10.00 at 18% gives
    ''' 18.00.
    ''' </summary>
    Private Sub txtvICMSST_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtvICMSST.Enter

        If oPercentST > 0 Then

            Dim oPercentIni = txtQEmb.Text.Trim.isNumero * txtQuant.Text.Trim.isNumero * txtvUnCOM.Text.Trim.isNumero * oPercentST / 100

            txtvICMSST.Text = FormatNumber(oPercentIni, 2)


            TotalizaItemResumido()

        End If

    End Sub

    ''' <summary>
    ''' Same flow as txtvOutro_KeyDown, with oPercentST as the remembered rate. A No answer sets it
    ''' to 0, which also disables the recalculation in txtvICMSST_Enter.
    ''' </summary>
    Private Sub txtvICMSST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtvICMSST.KeyDown

        If e.KeyCode = Keys.Enter Then

            Dim oPerc As String = ""

            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Trim(sender.text.ToString.Trim), 1) = "%" Then
                oPerc = sender.text.ToString.Trim
                oPerc = oPerc.Replace("%", "")
                oPerc = oPerc.Replace("%%", "")
                oPerc = oPerc.Replace("%%%", "")
                oPerc = oPerc.Replace("%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
            End If

            If txtvICMSST.Text.Trim.Right(1) = "%" Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja Este Percentual seja aplicado a todos os demais produtos desta relação ?", CaixaDialogoStyle.Question)
                frmModalGlobal.ShowDialog()

                Select Case frmModalGlobal.DialogResult
                    Case Is = System.Windows.Forms.DialogResult.Yes
                    Case Is = System.Windows.Forms.DialogResult.No
                        oPercentST = 0
                        Exit Sub
                End Select

                ' Saved first so that txtvICMSST_Enter and later Enter presses can rebuild the
                ' amount after the text becomes a plain number.
                oPercentST = txtvICMSST.Text.Trim.PegaNUmerodeumaString
                Dim oValor = txtvICMSST.Text.Trim.Percent(txtQEmb.Text.Trim.isNumero * txtQuant.Text.Trim.isNumero * txtvUnCOM.Text.Trim.isNumero)

                txtvICMSST.Text = FormatNumber(oValor, 2)

                TotalizaItemResumido()
            Else
                ' Without "%" in the text, a remembered rate overrides the typed value with gross
                ' × rate / 100.
                If oPercentST > 0 Then

                    Dim oTot = txtQEmb.Text.Trim.isNumero * txtQuant.Text.Trim.isNumero * txtvUnCOM.Text.Trim.isNumero
                    Dim oVlrPercentini = oTot * oPercentST / 100
                    Dim oVlrPercentOut = FormatNumber(oVlrPercentini, 2)

                    txtvICMSST.Text = FormatNumber(oVlrPercentOut, 2)

                    TotalizaItemResumido()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Mirrors txtvICMSST_Enter for IPI: while oPercentIPI is above zero, entering the field
    ''' rewrites it from the current gross.
    ''' </summary>
    Private Sub txtvIPI_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtvIPI.Enter

        If oPercentIPI > 0 Then

            Dim oPercentIni = txtQEmb.Text.Trim.isNumero * txtQuant.Text.Trim.isNumero * txtvUnCOM.Text.Trim.isNumero * oPercentIPI / 100

            txtvIPI.Text = FormatNumber(oPercentIni, 2)

            TotalizaItemResumido()

        End If
    End Sub
#End Region

    Private Sub txtCST_TextChanged(sender As Object, e As EventArgs) Handles txtCST.TextChanged

    End Sub
    ''' <summary>
    ''' Same percent-or-amount handling for IPI, feeding oPercentIPI, which txtvIPI_Enter reads
    ''' back.
    ''' </summary>
    Private Sub txtvIPI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtvIPI.KeyDown

        If e.KeyCode = Keys.Enter Then

            Dim oPerc As String = ""
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Trim(sender.text.ToString.Trim), 1) = "%" Then
                oPerc = sender.text.ToString.Trim
                oPerc = oPerc.Replace("%", "")
                oPerc = oPerc.Replace("%%", "")
                oPerc = oPerc.Replace("%%%", "")
                oPerc = oPerc.Replace("%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
            End If

            If txtvIPI.Text.Trim.Right(1) = "%" Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja Este Percentual seja aplicado a todos os demais produtos desta relação ?", CaixaDialogoStyle.Question)
                frmModalGlobal.ShowDialog()

                ' Only No cancels. It zeroes oPercentIPI and leaves the typed text untouched.
                Select Case frmModalGlobal.DialogResult
                    Case Is = System.Windows.Forms.DialogResult.Yes
                    Case Is = System.Windows.Forms.DialogResult.No
                        oPercentIPI = 0
                        Exit Sub
                End Select

                oPercentIPI = txtvIPI.Text.Trim.PegaNUmerodeumaString

                Dim oValor = txtvIPI.Text.Trim.Percent(txtQEmb.Text.Trim.isNumero * txtQuant.Text.Trim.isNumero * txtvUnCOM.Text.Trim.isNumero)

                txtvIPI.Text = FormatNumber(oValor, 2)

                TotalizaItemResumido()

            Else
                If oPercentIPI > 0 Then

                    Dim oTot = txtQEmb.Text.Trim.isNumero * txtQuant.Text.Trim.isNumero * txtvUnCOM.Text.Trim.isNumero
                    Dim oVlrPercentini = oTot * oPercentIPI / 100
                    Dim oVlrPercentOut = FormatNumber(oVlrPercentini, 2)

                    txtvIPI.Text = FormatNumber(oVlrPercentOut, 2)

                    TotalizaItemResumido()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' When the picker has no text, it is filled with today's date as it is entered, and the format
    ''' is set to day/month/year so the date is shown.
    ''' </summary>
    Private Sub dtPagGNRE_Enter(sender As Object, e As EventArgs)

        dtPagGNRE.CustomFormat = "dd/MM/yyyy"

        If ((dtPagGNRE.Text.Trim = "") OrElse (dtPagGNRE.CustomFormat = " ")) Then
            dtPagGNRE.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        End If

    End Sub

    ''' <summary>
    ''' Same defaulting for the due date: today is shown when the picker is entered empty.
    ''' </summary>
    Private Sub dtVenciGNRE_Enter(sender As Object, e As EventArgs)

        dtVenciGNRE.CustomFormat = "dd/MM/yyyy"

        If ((dtVenciGNRE.Text.Trim = "") OrElse (dtVenciGNRE.CustomFormat = " ")) Then
            dtVenciGNRE.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        End If

    End Sub

    ''' <summary>
    ''' KeyCode 13 is Enter. The chain runs due date → payment date → cboUFGNRE, through
    ''' dtPagGNRE_KeyDown.
    ''' </summary>
    Private Sub dtVenciGNRE_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = 13 Then
            dtPagGNRE.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears the form through btnLimpar before switching to the first tab and running
    ''' Button6_Click, so the search starts from an empty entry.
    ''' </summary>
    Private Sub btnPesquisar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        btnLimpar.PerformClick()

        TabEntradas.SelectedIndex = 0

        Call Button6_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Second step of the Enter chain, moving from the payment date to the UF combo.
    ''' </summary>
    Private Sub dtPagGNRE_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = 13 Then
            cboUFGNRE.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Having a DataError handler stops the DataGridView from showing its default error dialog. Bad
    ''' cell values are silently ignored.
    ''' </summary>
    Private Sub dgvProdutos_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvProdutos.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same suppression for the second product grid.
    ''' </summary>
    Private Sub dgvProdutos2_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvProdutos2.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs only when the first row of permissaoUsuario grants Permis03. After confirmation, it
    ''' writes txtCest into the product's RETVD, along with the name, through AlterarProdutoBo, and
    ''' logs the change.
    ''' </summary>
    Private Sub txtCest_Leave(sender As Object, e As EventArgs) Handles txtCest.Leave

        If CBool(permissaoUsuario.Rows(0)!Permis03) Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Alterar no Banco de Dados. ?", CaixaDialogoStyle.Question)
            frmModalGlobal.ShowDialog()

            Select Case frmModalGlobal.DialogResult
                Case Is = System.Windows.Forms.DialogResult.Yes
                ' A No answer tags btnExcluir with "nao" and moves the focus back to the form, so
                ' nothing is written.
                Case Is = System.Windows.Forms.DialogResult.No
                    btnExcluir.Tag = "nao"
                    Me.Select()
                    Exit Sub
            End Select

            Try
                Dim _alterarProduto As New AlterarProdutoBo
                ' Val yields 0 for empty or non-numeric text. The check below then raises
                ' AlterarProdutoExceptions, whose message the Catch shows.
                Dim txt = Val(txtCProd.Text.Trim)

                _Produto = New PRODUTO
                _Produto.CProd = CInt(txt)

                If Val(txt) = 0 Then Throw New AlterarProdutoExceptions("Você precisa selecionar antes um PRODUTO CADASTRADO para prosserguir !!!.")

                _Produto.RETVD = txtCest.Text.Trim()
                _Produto.NProd = txtNProd.Text.Trim()

                _alterarProduto._PRODUTO = _Produto

                ' retorno is a form-level field. When it is False, no log entry and no message are
                ' produced.
                retorno = _alterarProduto.AlterarProduto

                If retorno Then

                    _log = New KeyLog
                    ' x is the log key, built from the user code, the user name and today's date
                    ' passed through PreparaStringNFe. Str records the product, the application
                    ' user, the Windows user name and a full timestamp.
                    Dim x = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    Dim Str = "Alterou dados do Produto : " & txtCProd.Text.Trim & "-" & txtNProd.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                    _log.Log(_pathApp & "\LOG\", Str, x)
                    _log = Nothing

                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Arquivo atualização realizada com Sucesso !!!", CaixaDialogoStyle.Info)
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, CaixaDialogoStyle.Alert)
                frmModalGlobal.ShowDialog()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Freight adds a second question about spreading the value over every grid row, whose CUSTO
    ''' column receives the per-row result, so the four possible answer pairs lead to different
    ''' outcomes.
    ''' </summary>
    Private Sub txtvFrete2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtvFrete2.KeyDown
        If e.KeyCode = Keys.Enter Then


            Dim oPerc As String = ""

            ' Replacing "%" removes every percent sign, so the later Replace calls find nothing
            ' more and oPerc keeps only the numeric part, which the grid loop below reuses.
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Trim(sender.text.ToString.Trim), 1) = "%" Then
                oPerc = sender.text.ToString.Trim
                oPerc = oPerc.Replace("%", "")
                oPerc = oPerc.Replace("%%", "")
                oPerc = oPerc.Replace("%%%", "")
                oPerc = oPerc.Replace("%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
                oPerc = oPerc.Replace("%%%%%", "")
            End If

            If txtvFrete2.Text.Trim.Right(1) = "%" Then

                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja Este Percentual seja aplicado a todos os demais produtos desta relação ?", CaixaDialogoStyle.Question)
                frmModalGlobal.ShowDialog()

                ' No to the first question drops the remembered freight rate and only retotals the
                ' grid.
                Select Case frmModalGlobal.DialogResult
                    Case Is = System.Windows.Forms.DialogResult.Yes
                    Case Is = System.Windows.Forms.DialogResult.No
                        oPercentFrete = 0
                        TotalizaItem(False)
                        Exit Sub
                End Select

                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que o sistema Calcule em todos os items do grid ?", CaixaDialogoStyle.Question)
                frmModalGlobal.ShowDialog()

                ' No to the second question applies the rate to the current item alone, stores it,
                ' and exits after refreshing both the item and the grid totals.
                Select Case frmModalGlobal.DialogResult
                    Case Is = System.Windows.Forms.DialogResult.Yes
                    Case Is = System.Windows.Forms.DialogResult.No

                        oPercentFrete = txtvFrete2.Text.Trim.PegaNUmerodeumaString

                        Dim oValor = txtvFrete2.Text.Trim.Percent(txtQEmb.Text.Trim.isNumero * txtQuant.Text.Trim.isNumero * txtvUnCOM.Text.Trim.isNumero)

                        txtvFrete2.Text = FormatNumber(oValor, 2)

                        TotalizaItemResumido()

                        TotalizaItem(False)
                        Exit Sub
                End Select


                ' Yes to both applies the same percentage to each filled row's own QEmb × QCom ×
                ' vUNCom and writes it into CUSTO. The loop stops at the first row whose vProd is
                ' Nothing, such as the grid's empty new row.
                For i = 0 To dgvProdutos.RowCount - 1

                    If dgvProdutos.Rows(i).Cells("vProd").Value Is Nothing Then
                        Exit For
                    End If

                    ' The stripped percentage text becomes the remembered freight rate, assigned
                    ' again on each pass.
                    oPercentFrete = oPerc
                    Dim oValor = oPerc.Percent(dgvProdutos.Rows(i).Cells("QEmb").Value.ToString.Trim.isNumero * dgvProdutos.Rows(i).Cells("QCom").Value.ToString.Trim.isNumero * dgvProdutos.Rows(i).Cells("vUNCom").Value.ToString.trim.isNumero)

                    dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(oValor, 2)

                Next

                TotalizaItem(False)

            Else


                ' A plain amount was typed, so the user chooses between the current item and an
                ' even split across the grid.
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que o sistema Calcule em todos os items do grid ?", CaixaDialogoStyle.Question)
                frmModalGlobal.ShowDialog()

                Select Case frmModalGlobal.DialogResult
                    Case Is = System.Windows.Forms.DialogResult.No

                        ' Current item only: a remembered freight rate replaces the typed amount
                        ' with gross × rate / 100. Without one, the amount stays as typed.
                        If oPercentFrete > 0 Then

                            Dim oTot = txtQEmb.Text.Trim.isNumero * txtQuant.Text.Trim.isNumero * txtvUnCOM.Text.Trim.isNumero
                            Dim oVlrPercentini = oTot * oPercentFrete / 100
                            Dim oVlrPercentOut = FormatNumber(oVlrPercentini, 2)

                            txtvFrete2.Text = FormatNumber(oVlrPercentOut, 2)

                        End If

                    Case Else

                        ' Any answer other than No divides the typed freight by
                        ' dgvProdutos.RowCount. Example: 30.00 with RowCount 3 writes 10.00 into
                        ' CUSTO of each filled row.
                        Dim oTot = txtvFrete2.Text.Trim.isNumero / dgvProdutos.RowCount

                        For i = 0 To dgvProdutos.RowCount - 1
                            If dgvProdutos.Rows(i).Cells("vProd").Value Is Nothing Then
                                Exit For
                            End If
                            dgvProdutos.Rows(i).Cells("CUSTO").Value = FormatNumber(oTot, 2)
                        Next
                End Select

                ' Runs after either branch, so the grid totals reflect the new CUSTO values or the
                ' recalculated item freight.
                TotalizaItem(False)

            End If

        End If
    End Sub


End Class
