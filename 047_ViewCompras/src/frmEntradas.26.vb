' Freight, observation and item-charge handling for the entry form. The freight grid can delete a
' freight, toggle its conversion flag or pick the column used for searching. Two buttons open the
' freight dialog: one for a standalone freight and one linked to the current document. The
' item-charge handlers share the remembered percentages oPercentDesc, oPercentFrete and
' oPercentOutro. Once a percentage is typed with a trailing "%", each later Enter on that field
' applies it to the current item's base, QEmb × Quant × vUnCOM. Gated actions read the first row
' of permissaoUsuario, so that table must hold at least one row.
Imports Key.Entidades
Imports System.Windows.Forms
Imports Cadastro.BLL
Imports Solar.Core
Imports Key.BLL
Imports Entradas.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Compras.BLL
Imports GENERIC.BLL.GenericasBLL
Imports Loguin.Entidades

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    Public WithEvents txtObsDiversas As Solar.Core.SolarTextBox_

    ''' <summary>
    ''' Shows the trash icon in the deleteFrete cell under the mouse. RowIndex &gt;= 0 skips the
    ''' header row, and IsNewRow skips the grid's placeholder row.
    ''' </summary>
    Private Sub dgFretes_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgFretes.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not dgFretes.Rows(e.RowIndex).IsNewRow Then

            If e.ColumnIndex >= 0 Then
                If e.ColumnIndex = dgFretes.Columns("deletarFrete").Index Then
                    dgFretes.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the freight dialog for a standalone freight that is not tied to the current document,
    ''' gated on Permis02. Only when the dialog's retorno comes back True does it show success and
    ''' reload the freight list with VerificaFretes.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If CBool(permissaoUsuario.Rows(0).Item("Permis02")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If

        ' A new instance is created every time, so anything typed into an earlier oFormFrete is
        ' dropped. The fields are preset to a blank note and conhecimento, today's date and a
        ' value of 0.00.
        oFormFrete = New oFormFrete
        oFormFrete.temDados = True
        oFormFrete.usuario = Me.usuario
        oFormFrete.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormFrete.dtConfigGeral = Me.dtConfigGeral
        oFormFrete._pathApp = Me._pathApp
        oFormFrete.executavelUninfe = Me.executavelUninfe
        oFormFrete.permissaoUsuario = Me.permissaoUsuario
        oFormFrete.DadosEmpresaLogada = Me.DadosEmpresaLogada
        oFormFrete.LinhaConexao = Me.LinhaConexao
        oFormFrete.lancarAvulso = True
        oFormFrete.txtNota.Text = ""
        oFormFrete.dtEmis.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)
        oFormFrete.txtConhecimento.Text = ""
        oFormFrete.txtValor.Text = FormatNumber(0, 2)
        oFormFrete.ShowDialog()
        ' retorno is read after ShowDialog returns, so it reflects how the user closed the dialog.
        If oFormFrete.retorno = True Then
            frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Frete(s) incluído(s) com Sucesso !!!", 0, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            VerificaFretes()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the freight grid on demand.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        VerificaFretes()
    End Sub
    ''' <summary>
    ''' Reloads the entries, passing neutral arguments to CarregarEntradas (zero, False and empty
    ''' strings).
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        CarregarEntradas(0, False, "", "", 0, False, "")
    End Sub
    ''' <summary>
    ''' The clicked column picks the action. The delete column removes the freight and returns
    ''' early. The ConverterFrete column toggles the checkbox. Any column left of ConverterFrete
    ''' becomes the search column. The Finally block always moves focus to txtBoleto, even after an
    ''' Exit Sub or a caught exception.
    ''' </summary>
    Private Sub dgFretes_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgFretes.CellClick

        Try

            If e.RowIndex >= 0 AndAlso Not dgFretes.Rows(e.RowIndex).IsNewRow Then

                If e.ColumnIndex >= 0 Then
                    If e.ColumnIndex = dgFretes.Columns("deletarFrete").Index Then
                        Dim conv = CBool(dgFretes.Rows(e.RowIndex).Cells("ConverterFrete").Value)

                        ' Deleting needs Permis04, a stricter flag than the Permis02 used to add
                        ' freights.
                        If CBool(permissaoUsuario.Rows(0).Item("Permis04")) = False Then
                            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()

                            Exit Sub
                        End If

                        ' FIMFrete True marks a freight as already converted, and such rows can
                        ' neither be deleted nor toggled.
                        If CBool(dgFretes.Rows(e.RowIndex).Cells("FIMFrete").Value) = False Then
                            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            ' Yes falls through to the deletion below. No sets btnExcluir.Tag to
                            ' "nao", returns focus to the form and leaves.
                            Select Case frmModalGlobal.DialogResult
                                Case Windows.Forms.DialogResult.Yes

                                Case Windows.Forms.DialogResult.No
                                    btnExcluir.Tag = "nao"
                                    Me.Select()
                                    Exit Sub
                            End Select

                            ' The freight is identified by the IDFrete cell's value, converted to
                            ' a string.
                            Me.ExcluirFrete(dgFretes.Rows(e.RowIndex).Cells("IDFrete").Value.ToString())

                            ' retorno is the form-level flag checked after ExcluirFrete, and the
                            ' success message appears only when it is True.
                            If retorno = True Then
                                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Frete Excluído com Sucesso !!!", 0, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If

                        Else
                            frmModalGlobal = New MetroMessageBox("Procedimento não Autorizado.", "Este Frete já foi Convertido !!!" & vbNewLine & "Não iremos prosseguir.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If

                        ' Leaving here keeps the search-column logic below from running for the
                        ' delete column; the Finally block still runs.
                        Exit Sub
                    End If
                    ' Flips the checkbox value in code, True becoming False and vice versa.
                    ' VerificaDadosGridViewFrete runs afterwards whether or not the flip happened.
                    If e.ColumnIndex = dgFretes.Columns("ConverterFrete").Index Then
                        Dim conv = CBool(dgFretes.Rows(e.RowIndex).Cells("ConverterFrete").Value)

                        If CBool(dgFretes.Rows(e.RowIndex).Cells("FIMFrete").Value) = False Then
                            If conv = True Then
                                dgFretes.Rows(e.RowIndex).Cells("ConverterFrete").Value = False
                            Else
                                dgFretes.Rows(e.RowIndex).Cells("ConverterFrete").Value = True
                            End If
                        Else
                            frmModalGlobal = New MetroMessageBox("Procedimento não Autorizado.", "Este Frete já foi Convertido !!!" & vbNewLine & "Não iremos prosseguir.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If

                        VerificaDadosGridViewFrete()
                    End If
                    ' Columns left of ConverterFrete become the search field: their index is saved
                    ' in campoFiltroRetorno1 and the search box gets focus. For example, clicking
                    ' column 2 makes the watermark read "Buscar por " plus that column's header
                    ' text.
                    If e.ColumnIndex < dgFretes.Columns("ConverterFrete").Index Then
                        campoFiltroRetorno1 = e.ColumnIndex
                        SolarTextBox1.Focus()
                        SolarTextBox1.SelectAll()
                    End If
                    ' Runs for every valid column click. Clicks on ConverterFrete or columns to
                    ' its right keep the previously saved index.
                    SolarTextBox1.WaterMarkText = "Buscar por " & dgFretes.Columns(campoFiltroRetorno1).HeaderText
                End If
            End If
        Catch ex As Exception

        Finally
            txtBoleto.Focus()
            txtBoleto.SelectAll()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the observation dialog only when at least one product row exists. When the existing
    ''' instance already has data, the user confirms before it is disposed and recreated empty. The
    ''' user is passed in before the dialog is shown modally.
    ''' </summary>
    Private Sub btnPbs_Click(sender As Object, e As EventArgs) Handles btnPbs.Click

        If dgvProdutos.Rows.Count = 0 Then
            frmModalGlobal = New MetroMessageBox("Veja bem.", "Se não tem nenhum produto lançado em sua relação de Fatura porque quer abrir esta janela ?." & vbNewLine & "Sem produtos não há como prosseguir com sua solicitação.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If
        ' The reuse-or-reset decision applies only while btnPesquisar.Tag holds "nao". Otherwise
        ' an existing oFormOBS is shown again with whatever text it still has.
        If btnPesquisar.Tag Is "nao" Then
            If oFormOBS Is Nothing Then oFormOBS = New frmObservacao
            If oFormOBS.temDados = True Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Escolher SIM irá limpar o Formulário que está querendo abrir. ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        Me.Select()
                        Exit Sub
                    Case Windows.Forms.DialogResult.Yes

                        oFormOBS.Dispose()
                        System.GC.Collect()
                        oFormOBS = New frmObservacao
                        oFormOBS.txtObsDiversas.Text = ""

                End Select
            Else
                ' An instance without data is replaced by a fresh one as well.
                oFormOBS = New frmObservacao
            End If
        End If

        ' Covers the path where the Tag check was skipped and no instance exists yet.
        If oFormOBS Is Nothing Then oFormOBS = New frmObservacao

        oFormOBS.usuario = Me.usuario
        oFormOBS.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the freight dialog linked to the current document, also gated on Permis02. An existing
    ''' oFormFrete whose temDados is True is kept, so earlier input survives between openings;
    ''' otherwise a new one is built. Unlike the standalone button, it does not check retorno or
    ''' reload the freight list afterwards.
    ''' </summary>
    Private Sub btnTransportador_Click(sender As Object, e As EventArgs) Handles btnTransportador.Click
        If CBool(permissaoUsuario.Rows(0).Item("Permis02")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If
        If oFormFrete Is Nothing Then
            Try

                oFormFrete = New oFormFrete
            Catch ex As Exception

            End Try

        Else
            If oFormFrete.temDados = False Then
                Try
                    oFormFrete = Nothing
                    oFormFrete = New oFormFrete
                Catch ex As Exception

                End Try

                oFormFrete.temDados = False
            End If
        End If

        ' Second attempt at creating the form, outside any Try, for the case where construction
        ' failed above and the exception was swallowed.
        If oFormFrete Is Nothing Then
            oFormFrete = New oFormFrete
        End If

        oFormFrete.usuario = Me.usuario
        oFormFrete.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormFrete.dtConfigGeral = Me.dtConfigGeral
        oFormFrete._pathApp = Me._pathApp
        oFormFrete.executavelUninfe = Me.executavelUninfe
        oFormFrete.permissaoUsuario = Me.permissaoUsuario


        oFormFrete.DadosEmpresaLogada = Me.DadosEmpresaLogada
        oFormFrete.LinhaConexao = Me.LinhaConexao
        ' lancarAvulso False marks this freight as tied to the document number copied from txtDoc.
        oFormFrete.lancarAvulso = False

        oFormFrete.txtNota.Text = txtDoc.Text.Trim
        oFormFrete.dtEmis.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)
        oFormFrete.txtConhecimento.Text = ""
        ' FormatNumber converts the text, so txtvFreteT must hold something convertible to a
        ' number. The dialog receives the document's total freight rounded to two decimals.
        oFormFrete.txtValor.Text = FormatNumber(txtvFreteT.Text.Trim, 2)


        oFormFrete.ShowDialog()

    End Sub

    ''' <summary>
    ''' Shows product availability on hover, only when txtCProd starts with a positive number. Val
    ''' reads leading digits, so "12abc" is treated as 12. The same lines are joined by newlines
    ''' into tooltips on both txtQuant and the icon.
    ''' </summary>
    Private Sub PictureBox9_MouseHover(sender As Object, e As EventArgs) Handles PictureBox9.MouseHover

        If txtCProd.Text.Trim <> "" Then
            If Val(txtCProd.Text.Trim) > 0 Then
                Dim lista As New List(Of String)
                lista = RelacionaProdutosDisponibilidade(txtCProd.Text.Trim)
                ToolTip1.SetToolTip(txtQuant, String.Join(Environment.NewLine, lista))
                ToolTip1.SetToolTip(PictureBox9, String.Join(Environment.NewLine, lista))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving the base-reduction percentage field clamps it to 100. ICMS is estimated only when
    ''' the explicit base txtvBC is empty or not positive and an ICMS rate is set. For example,
    ''' products 1000, reduction field 60 and rate 18 give a base of 600 and ICMS 108.00. The
    ''' computed base itself is not written back to txtvBC.
    ''' </summary>
    Private Sub txtPBCICms_Leave(sender As Object, e As EventArgs) Handles txtPBCICms.Leave
        'Calculo do ICMS
        If isNumero(txtPBCICms.Text.ToString()) > 100 Then txtPBCICms.Text = "100"
        If isNumero(txtPBCICms.Text.Trim()) > 0 Then
            Dim valorPercent As Double = isNumero(txtPBCICms.Text.Trim())
            If isNumero(txtvBC.Text.Trim()) <= 0 Then

                Dim vBRDois As Double = isNumero(txtVTotProd.Text.Trim()) * valorPercent / 100

                If isNumero(txtpICMS.Text.Trim()) > 0 Then
                    Dim valorIcms As Double = 0

                    valorIcms = vBRDois * isNumero(txtpICMS.Text.Trim()) / 100

                    txtvICMS.Text = FormatNumber(valorIcms, 2)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reapplies the remembered discount percentage to the current item. For example, QEmb 2 ×
    ''' Quant 5 × vUnCOM 10 = 100, and 5% gives 5.00. The item totals are then refreshed.
    ''' </summary>
    Private Sub txtvDesc_Enter(sender As Object, e As EventArgs) Handles txtvDesc.Enter
        If oPercentDesc > 0 Then
            Dim valorDesc As Double = (isNumero(txtQEmb.Text.Trim) * isNumero(txtQuant.Text.Trim) * isNumero(txtvUnCOM.Text.Trim)) * oPercentDesc / 100
            txtvDesc.Text = FormatNumber(valorDesc, 2)
            TotalizaItemResumido()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the discount field. A value ending in "%" has its percent signs stripped into
    ''' valAux.
    ''' </summary>
    Private Sub txtvDesc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtvDesc.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Dim valAux As String = ""
            If Microsoft.VisualBasic.Right(Strings.Trim(sender.text.ToString.Trim), 1) = "%" Then
                valAux = sender.text.ToString.Trim
                valAux = valAux.Replace("%", "")
                valAux = valAux.Replace("%%", "")
                valAux = valAux.Replace("%%%", "")
                valAux = valAux.Replace("%%%%", "")
                valAux = valAux.Replace("%%%%%", "")
                valAux = valAux.Replace("%%%%%", "")
                valAux = valAux.Replace("%%%%%", "")
                valAux = valAux.Replace("%%%%%", "")
            End If

            ' Without a trailing "%", valAux stays empty and Val gives 0. The remembered
            ' percentage is then cleared and the typed amount stays as the discount, as does a
            ' zero or negative percentage.
            If Val(valAux) <= 0 Then
                oPercentDesc = 0
                Exit Sub
            End If


            If ExtencaoSolar.Right(txtvDesc.Text.Trim, 1) = "%" Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja Este Percentual seja aplicado a todos os demais produtos desta relação ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.Yes

                    Case Windows.Forms.DialogResult.No
                        oPercentDesc = 0
                        Exit Sub
                End Select


                ' The numeric part is stored as oPercentDesc, which is how later items get the
                ' same percentage: their txtvDesc_Enter reapplies it. The field text is then
                ' replaced by the amount from ExtencaoSolar.Percent, formatted to two decimals.
                oPercentDesc = ExtencaoSolar.PegaNUmerodeumaString(txtvDesc.Text.Trim)

                Dim valPercent = ExtencaoSolar.Percent(txtvDesc.Text.Trim, (isNumero(txtQEmb.Text.Trim) * isNumero(txtQuant.Text.Trim) * isNumero(txtvUnCOM.Text.Trim)))
                txtvDesc.Text = FormatNumber(valPercent, 2)
                TotalizaItemResumido()
            Else

                If oPercentDesc > 0 Then
                    Dim multiplica = (isNumero(txtQEmb.Text.Trim) * isNumero(txtQuant.Text.Trim) * isNumero(txtvUnCOM.Text.Trim))
                    Dim adiciona = (multiplica * oPercentDesc) / 100

                    Dim formataNumero = FormatNumber(adiciona, 2)
                    txtvDesc.Text = FormatNumber(formataNumero, 2)
                    TotalizaItemResumido()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reapplication as for the discount, using oPercentFrete.
    ''' </summary>
    Private Sub txtvFrete_Enter(sender As Object, e As EventArgs) Handles txtvFrete.Enter

        If oPercentFrete > 0 Then
            Dim valorFrete As Double = (isNumero(txtQEmb.Text.Trim) * isNumero(txtQuant.Text.Trim) * isNumero(txtvUnCOM.Text.Trim)) * oPercentFrete / 100
            txtvFrete.Text = FormatNumber(valorFrete, 2)
            TotalizaItemResumido()
        End If
    End Sub
    ''' <summary>
    ''' Enter on the freight field, in two modes. With a trailing "%", the user chooses between no
    ''' percentage, the current item only, or every grid row. Without "%", the user chooses between
    ''' reapplying the remembered percentage to the current item or splitting the typed amount
    ''' evenly across the rows. Both modes finish with TotalizaItem(False).
    ''' </summary>
    Private Sub txtvFrete_KeyDown(sender As Object, e As KeyEventArgs) Handles txtvFrete.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim valAux As String = ""

            If Microsoft.VisualBasic.Right(Strings.Trim(sender.text.ToString.Trim), 1) = "%" Then
                valAux = sender.text.ToString.Trim
                valAux = valAux.Replace("%", "")
                valAux = valAux.Replace("%%", "")
                valAux = valAux.Replace("%%%", "")
                valAux = valAux.Replace("%%%%", "")
                valAux = valAux.Replace("%%%%%", "")
                valAux = valAux.Replace("%%%%%", "")
                valAux = valAux.Replace("%%%%%", "")
                valAux = valAux.Replace("%%%%%", "")
            End If

            If ExtencaoSolar.Right(txtvFrete.Text.Trim, 1) = "%" Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja Este Percentual seja aplicado a todos os demais produtos desta relação ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

                ' No clears the remembered percentage and leaves the typed text as it is. Any
                ' other answer leads to the second question about the whole grid.
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        oPercentFrete = 0
                    Case Else
                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que o sistema Calcule em todos os items do grid ?", 5, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Select Case frmModalGlobal.DialogResult
                            Case Windows.Forms.DialogResult.No
                                ' Current item only: the percentage is remembered and the field
                                ' shows the computed amount.
                                oPercentFrete = ExtencaoSolar.PegaNUmerodeumaString(txtvFrete.Text.Trim)

                                Dim valPercent = ExtencaoSolar.Percent(txtvFrete.Text.Trim, (isNumero(txtQEmb.Text.Trim) * isNumero(txtQuant.Text.Trim) * isNumero(txtvUnCOM.Text.Trim)))
                                txtvFrete.Text = FormatNumber(valPercent, 2)
                                TotalizaItemResumido()
                            Case Else
                                ' Walks the grid but stops at the first row whose vProd cell is
                                ' empty, so rows after a blank one are left unchanged. Each row's
                                ' base is QEmb × QCom × vUNCom.
                                For i As Integer = 0 To dgvProdutos.RowCount - 1
                                    If dgvProdutos.Rows(i).Cells("vProd").Value Is Nothing Then
                                        Exit For
                                    End If

                                    ' Keeps the stripped percentage so that later Enter events on
                                    ' txtvFrete reapply it.
                                    oPercentFrete = valAux


                                    Dim valorPad = ExtencaoSolar.Percent(valAux, (isNumero(dgvProdutos.Rows(i).Cells("QEmb").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(i).Cells("QCom").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(i).Cells("vUNCom").Value.ToString.Trim)))
                                    dgvProdutos.Rows(i).Cells("vFrete").Value = FormatNumber(valorPad, 2)
                                Next
                        End Select
                End Select

                ' Recalculates totals after every answer in the percentage path, including No.
                TotalizaItem(False)
            Else
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que o sistema Calcule em todos os items do grid ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        ' Current item only, and only when a percentage was remembered earlier;
                        ' otherwise the typed amount is kept.
                        If oPercentFrete > 0 Then
                            Dim multiplica = (isNumero(txtQEmb.Text.Trim) * isNumero(txtQuant.Text.Trim) * isNumero(txtvUnCOM.Text.Trim))
                            Dim adiciona = (multiplica * oPercentFrete) / 100
                            Dim formataNumero = FormatNumber(adiciona, 2)
                            txtvFrete.Text = FormatNumber(formataNumero, 2)
                        End If
                    Case Else
                        ' Even split by row count. For example, 30.00 typed with 3 rows gives
                        ' 10.00 as each row's vFrete.
                        Dim padroniza = isNumero(txtvFrete.Text.Trim) / (dgvProdutos.RowCount)
                        For i As Integer = 0 To dgvProdutos.RowCount - 1
                            If dgvProdutos.Rows(i).Cells("vProd").Value Is Nothing Then
                                Exit For
                            End If

                            dgvProdutos.Rows(i).Cells("vFrete").Value = FormatNumber(padroniza, 2)
                        Next
                End Select
                TotalizaItem(False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same reapplication as for the discount and freight, using oPercentOutro. For example, a base
    ''' of 200 at 2% gives 4.00.
    ''' </summary>
    Private Sub txtvOutro_Enter(sender As Object, e As EventArgs) Handles txtvOutro.Enter

        If oPercentOutro > 0 Then
            Dim valorOutro As Double = (isNumero(txtQEmb.Text.Trim) * isNumero(txtQuant.Text.Trim) * isNumero(txtvUnCOM.Text.Trim)) * oPercentOutro / 100

            txtvOutro.Text = FormatNumber(valorOutro, 2)
            TotalizaItemResumido()
        End If
    End Sub

End Class
