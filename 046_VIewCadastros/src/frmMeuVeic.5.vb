' Event handlers for a vehicle expense form: choosing a vehicle by code or through a search form,
' deriving a fuel line's average and total, and running the list-and-detail workflow of searching,
' editing, deleting and exporting records. Fleet lookups go through
' Cadastro.BLL.ObterControledaFrotaBo and their results land in the shared dtRelacao table.
' dtVeiculo holds the vehicle picked by DadosVeiculo or the search form. The buttons coordinate
' through their Tag strings "sim"/"nao", the retorno field read after saving or deleting, and the
' pnCadastros panel, which is enabled only while a record can be edited. Most resets call
' LimparControles and then Relaciona(0), while a grid double-click calls Relaciona with a row id
' to open that record on the second tab.
Imports System.IO
Imports System.Data.SqlClient
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Wait.BLL.Wait
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Math

Imports Cadastro.BLL
Imports Cadastro.Bll.SecretariaBo
Imports Cadastro.Bll.ParametroBo


Partial Public Class frmMeuVeic
    Inherits System.Windows.Forms.Form


#Region "Codigo do Veiculo"

    ''' <summary>
    ''' Only the Enter key does anything. It resolves the typed text to a vehicle, rewrites the box
    ''' as zero-filled code plus name, fills the last odometer, hour and total boxes, and always
    ''' ends by moving focus to txtCFUnc.
    ''' </summary>
    Private Sub txtCVeic_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCVeic.KeyDown
        Dim nCVeic As Integer

        If e.KeyCode = Keys.Enter Then
            ' Cleared first so a total left from the previous vehicle does not survive a lookup
            ' that finds nothing.
            txtMG.Text = "0,00"
            Dim consultarNomeCliente As String
            nCVeic = 0
            consultarNomeCliente = txtCVeic.Text.Trim

            If consultarNomeCliente <> "" Then
                Try
                    ' Only the first five characters are read, and Val stops at the first
                    ' non-digit, so "12abc" gives 12 and "00007-CARRO" gives 7. A zero result,
                    ' from letters or "00000", falls through to the search form.
                    If Val(ExtencaoSolar.Left(txtCVeic.Text.Trim, 5)) > 0 Then


                        nCVeic = Val(ExtencaoSolar.Left(txtCVeic.Text.Trim, 5))
                        ' dtVeiculo is read right after this call, so the lookup result must be
                        ' there by then. An empty table leaves the boxes unchanged.
                        DadosVeiculo(nCVeic)

                        If dtVeiculo.Rows.Count > 0 Then

                            ' Code 7 with name CARRO becomes "00007-CARRO". The five-digit padding
                            ' is what lets the later Left(..., 5) read the same code back out of
                            ' the rewritten text.
                            txtCVeic.Text = ExtencaoSolar.ZeroFill(dtVeiculo.Rows(0).Item("CVeic").ToString.Trim, 5) & "-" & dtVeiculo.Rows(0).Item("NVeic").ToString.Trim
                            txtPlaca.Text = dtVeiculo.Rows(0).Item("Placa").ToString.Trim


                            _ObterObterControledaFrota = New Cadastro.BLL.ObterControledaFrotaBo
                            dtRelacao = New DataTable

                            ' Binding the grid to a fresh empty table clears it before the query
                            ' runs.
                            dgGestao.DataSource = dtRelacao

                            ' The vehicle code is the only non-empty filter passed. With the final
                            ' flag False, the first returned row supplies ÚltimoDeKM_U and HR_U.
                            dtRelacao = _ObterObterControledaFrota.ObterControledaFrota("", "", "", "", "", Nothing, Nothing, "", Nothing, Nothing, 0.0, nCVeic, 0, False)

                            If dtRelacao.Rows.Count > 0 Then
                                ' FormatNumber keeps two decimal places, so a reading of 1200
                                ' shows as 1.200,00 under the form's comma-decimal format.
                                txtKM_U.Text = FormatNumber(dtRelacao.Rows(0).Item("ÚltimoDeKM_U").ToString, 2)
                                txtHR_U.Text = dtRelacao.Rows(0).Item("HR_U").ToString
                            End If

                            _ObterObterControledaFrota = Nothing


                            ' Reset again so the box reads 0,00 when the total query returns no
                            ' rows.
                            txtMG.Text = "0,00"
                            If Val(ExtencaoSolar.Left(txtCVeic.Text.Trim, 5)) > 0 Then

                                _ObterObterControledaFrota = New Cadastro.BLL.ObterControledaFrotaBo
                                dtRelacao = New DataTable

                                dgGestao.DataSource = dtRelacao

                                ' Same call with the final flag True, whose first row carries a
                                ' total column instead. The code is re-read from the rewritten box
                                ' and yields the same number as nCVeic.
                                dtRelacao = _ObterObterControledaFrota.ObterControledaFrota("", "", "", "", "", Nothing, Nothing, "", Nothing, Nothing, 0.0, CInt(Val(ExtencaoSolar.Left(txtCVeic.Text.Trim, 5))), 0, True)

                                If dtRelacao.Rows.Count > 0 Then
                                    txtMG.Text = FormatNumber(dtRelacao.Rows(0).Item("total").ToString, 2)
                                End If
                                _ObterObterControledaFrota = Nothing

                            End If

                        End If


                    Else
                        ' The search form must leave its choice in dtVeiculo. The steps that
                        ' follow mirror the direct lookup, except that the code is taken from the
                        ' rewritten box.
                        ChamaFormPesquisaVeiculo()
                        If dtVeiculo.Rows.Count > 0 Then

                            txtCVeic.Text = ExtencaoSolar.ZeroFill(dtVeiculo.Rows(0).Item("CVeic").ToString.Trim, 5) & "-" & dtVeiculo.Rows(0).Item("NVeic").ToString.Trim
                            txtPlaca.Text = dtVeiculo.Rows(0).Item("Placa").ToString.Trim

                            _ObterObterControledaFrota = New Cadastro.BLL.ObterControledaFrotaBo
                            dtRelacao = New DataTable

                            dgGestao.DataSource = dtRelacao

                            nCVeic = Val(ExtencaoSolar.Left(txtCVeic.Text.Trim, 5))

                            dtRelacao = _ObterObterControledaFrota.ObterControledaFrota("", "", "", "", "", Nothing, Nothing, "", Nothing, Nothing, 0.0, nCVeic, 0, False)

                            If dtRelacao.Rows.Count > 0 Then
                                txtKM_U.Text = FormatNumber(dtRelacao.Rows(0).Item("ÚltimoDeKM_U").ToString, 2)
                                txtHR_U.Text = dtRelacao.Rows(0).Item("HR_U").ToString
                            End If

                            _ObterObterControledaFrota = Nothing


                            txtMG.Text = "0,00"
                            If Val(ExtencaoSolar.Left(txtCVeic.Text.Trim, 5)) > 0 Then

                                _ObterObterControledaFrota = New Cadastro.BLL.ObterControledaFrotaBo
                                dtRelacao = New DataTable

                                dgGestao.DataSource = dtRelacao

                                dtRelacao = _ObterObterControledaFrota.ObterControledaFrota("", "", "", "", "", Nothing, Nothing, "", Nothing, Nothing, 0.0, CInt(Val(ExtencaoSolar.Left(txtCVeic.Text.Trim, 5))), 0, True)

                                If dtRelacao.Rows.Count > 0 Then
                                    txtMG.Text = FormatNumber(dtRelacao.Rows(0).Item("total").ToString, 2)
                                End If
                                _ObterObterControledaFrota = Nothing

                            End If

                        End If

                    End If
                Catch ex As Exception
                    ' A failure in any lookup is shown with the exception text in a modal box, and
                    ' execution still reaches the focus move below.
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            Else
                ' Empty input goes straight to the search form. This branch repeats the same fill
                ' steps, outside the Try.
                ChamaFormPesquisaVeiculo()

                If dtVeiculo.Rows.Count > 0 Then
                    txtCVeic.Text = ExtencaoSolar.ZeroFill(dtVeiculo.Rows(0).Item("CVeic").ToString.Trim, 5) & "-" & dtVeiculo.Rows(0).Item("NVeic").ToString.Trim
                    txtPlaca.Text = dtVeiculo.Rows(0).Item("Placa").ToString.Trim

                    _ObterObterControledaFrota = New Cadastro.BLL.ObterControledaFrotaBo
                    dtRelacao = New DataTable

                    dgGestao.DataSource = dtRelacao

                    nCVeic = Val(ExtencaoSolar.Left(txtCVeic.Text.Trim, 5))

                    dtRelacao = _ObterObterControledaFrota.ObterControledaFrota("", "", "", "", "", Nothing, Nothing, "", Nothing, Nothing, 0.0, nCVeic, 0, False)

                    If dtRelacao.Rows.Count > 0 Then
                        txtKM_U.Text = FormatNumber(dtRelacao.Rows(0).Item("ÚltimoDeKM_U").ToString, 2)
                        txtHR_U.Text = dtRelacao.Rows(0).Item("HR_U").ToString
                    End If

                    _ObterObterControledaFrota = Nothing


                    txtMG.Text = "0,00"
                    If Val(ExtencaoSolar.Left(txtCVeic.Text.Trim, 5)) > 0 Then

                        _ObterObterControledaFrota = New Cadastro.BLL.ObterControledaFrotaBo
                        dtRelacao = New DataTable

                        dgGestao.DataSource = dtRelacao

                        dtRelacao = _ObterObterControledaFrota.ObterControledaFrota("", "", "", "", "", Nothing, Nothing, "", Nothing, Nothing, 0.0, CInt(Val(ExtencaoSolar.Left(txtCVeic.Text.Trim, 5))), 0, True)

                        If dtRelacao.Rows.Count > 0 Then
                            txtMG.Text = FormatNumber(dtRelacao.Rows(0).Item("total").ToString, 2)
                        End If
                        _ObterObterControledaFrota = Nothing

                    End If

                End If

            End If

            txtCFUnc.Focus()

        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs when leaving txtVUnit. For fuel entries it derives the average, and then, for every
    ''' type, it recomputes the line total.
    ''' </summary>
    Private Sub SolarTextBox_1_Leave(sender As Object, e As EventArgs) Handles txtVUnit.Leave

        If cboTipo.Text = "COMBUSTÍVEL" Then
            ' All three readings must parse to positive numbers, otherwise the average keeps
            ' whatever text it had.
            If ExtencaoSolar.isNumero(txtKM_R.Text.Trim) > 0 Then
                If ExtencaoSolar.isNumero(txtKM_U.Text.Trim) > 0 Then
                    If ExtencaoSolar.isNumero(txtQuant.Text.Trim) > 0 Then

                        txtMedia.Text = "0,00"
                        ' Holds KM_R minus KM_U rounded to two places, for example 1500 minus 1200
                        ' gives 300.
                        Dim TotalLitros As Double = FormatNumber(ExtencaoSolar.isNumero(txtKM_R.Text.Trim) - ExtencaoSolar.isNumero(txtKM_U.Text.Trim), 2)

                        ' A reading at or below the last one leaves the average at 0,00 rather
                        ' than producing a negative figure.
                        If TotalLitros > 0 Then

                            ' 300 divided by a quantity of 30 gives 10,00.
                            Dim numero As Double = TotalLitros / ExtencaoSolar.isNumero(txtQuant.Text.Trim)
                            txtMedia.Text = FormatNumber(numero, 2)

                        End If

                    End If
                End If
            End If

        End If
        ' Quantity times unit value, for example 30 × 5,50 = 165,00, formatted to two decimals.
        txtTotal.Text = FormatNumber(ExtencaoSolar.isNumero(txtQuant.Text.Trim) * ExtencaoSolar.isNumero(txtVUnit.Text.Trim), 2)
    End Sub

    Private Sub txtQuant_Leave(sender As Object, e As EventArgs) Handles txtQuant.Leave
    End Sub

    Private Sub txtHR_R_TextChanged(sender As Object, e As EventArgs) Handles txtHR_R.TextChanged

    End Sub

    ''' <summary>
    ''' Returns the form to list mode: it clears the detail, locks the panel, reloads the list with
    ''' Relaciona(0), shows the first tab and preselects the plate option.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btnPesquisar.Click
        Try
            ' The wait window is closed in Finally, so it is closed even when a step throws.
            ' Exceptions here show no message.
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")
            LimparControles(True, 0)
            pnCadastros.Enabled = False
            Relaciona(0)

            ' Marks that a search was started. tm1 is switched on just after.
            btnPesquisar.Tag = "sim"

            tabVeiculos.SelectedIndex = 0
            tm1.Enabled = True
            txtParametro.SelectAll()
            optPlaca.Checked = True


        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    Private Sub btnExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluir.Click
        Dim _dgResult As DialogResult
        ' Deletion requires the Permis04 flag in the first row of permissaoUsuario. Without it the
        ' handler stops after a warning.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return
        End If

        btnExcluir.Tag = "sim"

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()

        ' Only a No answer cancels. Any other dialog result goes on to the delete.
        _dgResult = frmModalGlobal.DialogResult
        Select Case _dgResult
            Case DialogResult.No
                Me.Select()
                btnExcluir.Tag = "nao"
                Return
        End Select

        If btnExcluir.Tag = "sim" Then
            ' retorno is read right after the call. Only when it is True is the form cleared and
            ' the list reloaded with the panel locked.
            ExcluirVeiculoCliente()

            If retorno Then
                LimparControles(True, 0)
                Relaciona(0)
                pnCadastros.Enabled = False
            End If

        End If

    End Sub


    Private Sub btnEditar_Click(sender As System.Object, e As System.EventArgs) Handles btnEditar.Click

        ' Saving or editing requires the Permis03 flag, checked the same way as for deletion.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return
        End If

        ' The button works in two steps driven by its Tag. "nao" unlocks the panel and changes the
        ' caption to Salvar, and "sim" saves through GravarDados. Any other Tag value does
        ' nothing.
        If btnEditar.Tag = "nao" Then

            btnEditar.Tag = "sim"
            txtPlaca.Focus()
            pnCadastros.Enabled = True
            btnEditar.Text = "&Salvar"
        ElseIf btnEditar.Tag = "sim" Then

            GravarDados()

            ' When retorno is False, the panel stays enabled with the Salvar caption, so the user
            ' can correct the data and save again.
            If retorno Then

                btnEditar.Text = "&Editar"
                LimparControles(True, 0)
                pnCadastros.Enabled = False

                Relaciona(0)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same reset as after a save, ending with focus on the Novo button.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As System.Object, e As System.EventArgs) Handles btnLimpar.Click

        LimparControles(True, 0)
        pnCadastros.Enabled = False
        Relaciona(0)
        btnNovo.Focus()

    End Sub

    Private Sub cboTipo_Leave(sender As Object, e As EventArgs) Handles cboTipo.Leave
        ' The average only applies to fuel. The test uses the exact accented text "COMBUSTÍVEL",
        ' the same one the total handler checks.
        If cboTipo.Text <> "COMBUSTÍVEL" Then
            txtMedia.Text = "0,00"
        End If
    End Sub

    Private Sub SolarUIButtonRodape9_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape9.Click
        ' A single space as the custom format blanks the picker's displayed date when it uses
        ' custom formatting.
        txtDGarantia.CustomFormat = " "
    End Sub

    Private Sub txtHR_R_Leave(sender As System.Object, e As System.EventArgs) Handles txtHR_R.Leave

        ' Empty or unparseable input becomes "00:00:00". A valid time is rewritten in the current
        ' culture's long time format, so "14:30" shows with seconds.
        If txtHR_R.Text.Trim = "" Then

            txtHR_R.Text = "00:00:00"
        Else
            If IsDate(txtHR_R.Text.Trim) Then
                txtHR_R.Text = FormatDateTime(CDate(txtHR_R.Text.Trim), DateFormat.LongTime)

            Else

                txtHR_R.Text = "00:00:00"
            End If

        End If

    End Sub

    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave
        ' Changing the end date reloads the list with the current filters.
        Relaciona(0)
    End Sub

    Private Sub cboTipoLanc_Leave(sender As Object, e As EventArgs) Handles cboTipoLanc.Leave
        ' Changing the entry type also reloads the list.
        Relaciona(0)
    End Sub


    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        ' An empty grid only produces a warning, and no file dialog is opened.
        If dgGestao.RowCount = 0 Then
            frmModalGlobal = New MetroMessageBox("Aviso .", "Não existem registros para EXPORTAR.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Plexiglass(frmModalGlobal)
            Me.Select()
        Else
            ' Exposição de seleção de arquivo de saída, Use  a variável interna SaveFileDialog para obter o  local do arquivo de destino.
            Dim fex = New SaveFileDialog With {
        .InitialDirectory = 0,
        .Filter = "Arquivo Excel|*.xls",
        .Title = "Salvar Como Arquivo do Excel"
    }

            ' Cancelling leaves FileName empty, which ends the export below.
            fex.ShowDialog()

            ' se o caminho do arquivo não é nula  e não está vazio, tentam escrever .
            If fex.FileName.Equals("") = True Then
                Exit Sub
            Else
                ' Código de exportação.  Se estiver de acordo com o protocolo xml do arquivo TXT, você deve gerar assim:
                Dim xls = New StreamWriter(fex.FileName, False)
                ' Writes SpreadsheetML XML under an .xls name. The mso-application line tells
                ' Excel to open it as a workbook.
                Try
                    xls.WriteLine("<?xml version=""1.0""?>")
                    xls.WriteLine("<?mso-application progid=""Excel.Sheet""?>")
                    xls.WriteLine("<ss:Workbook xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")

                    'Escrever estilo negrito
                    xls.WriteLine("    <ss:Styles>")
                    ' Style ID 1 is the bold style applied to the header row.
                    xls.WriteLine("        <ss:Style ss:ID=""1"">")
                    xls.WriteLine("           <ss:Font ss:Bold=""1""/>")
                    xls.WriteLine("           <ss:FontName=""Courier New""/>")
                    xls.WriteLine("        </ss:Style>")
                    xls.WriteLine("    </ss:Styles>")
                    xls.WriteLine("    <ss:Worksheet ss:Name=""Sheet1"">")
                    xls.WriteLine("        <ss:Table>")

                    Dim i As Integer
                    ' Column 0 is never exported, and neither are hidden columns or those headed
                    ' "#". The width, header and data loops use the same test, so they must keep
                    ' matching filters to stay aligned.
                    For i = 1 To dgGestao.Columns.Count - 1
                        If (dgGestao.Columns(i).Visible AndAlso dgGestao.Columns(i).HeaderText <> "#") Then
                            xls.WriteLine("            <ss:Column ss:Width=""{0}""/>", dgGestao.Columns(i).Width)
                        End If
                    Next

                    'Forme o nome do cabeçalho
                    xls.WriteLine("            <ss:Row ss:StyleID=""1"">")

                    Dim u As Integer
                    For u = 1 To dgGestao.Columns.Count - 1
                        If (dgGestao.Columns(u).Visible AndAlso dgGestao.Columns(u).HeaderText <> "#") Then
                            xls.WriteLine("                <ss:Cell>")
                            xls.WriteLine(String.Format("                   <ss:Data ss:Type=""String"">{0}</ss:Data>",
                                          dgGestao.Columns(u).HeaderText))


                            xls.WriteLine("</ss:Cell>")
                        End If

                    Next

                    'cada linha de dados
                    xls.WriteLine("            </ss:Row>")
                    Dim j As Integer
                    For j = 0 To dgGestao.RowCount - 1
                        ' Each exported row keeps the grid row's height.
                        xls.WriteLine(String.Format("            <ss:Row ss:Height =""{0}"">", dgGestao.Rows(j).Height))
                        Dim k As Integer
                        For k = 1 To dgGestao.Columns.Count - 1

                            If (dgGestao.Columns(k).Visible AndAlso dgGestao.Columns(k).HeaderText <> "#") Then
                                xls.WriteLine("                <ss:Cell>")
                                ' Every value is written with type String, so numbers and dates
                                ' arrive in Excel as text.
                                xls.WriteLine(String.Format("                   <ss:Data ss:Type=""String"">{0}</ss:Data>",
                                       dgGestao.Item(k, j).Value.ToString()))
                                xls.WriteLine("                </ss:Cell>")
                            End If

                        Next
                        xls.WriteLine("            </ss:Row>")
                    Next

                    xls.WriteLine("        </ss:Table>")
                    xls.WriteLine("    </ss:Worksheet>")
                    xls.WriteLine("</ss:Workbook>")
                    'Operação de arquivo deve fechar, caso contrário, a saída de conteúdo não será salvo no disco.
                    xls.Close()
                    ' The writer is closed before Process.Start, so the whole file is on disk when
                    ' its associated program opens it.
                    xls.Dispose()
                    xls = Nothing
                    'abrir o arquivo recém-criado
                    Process.Start(fex.FileName)


                Catch ex As Exception
                    ' On any error the writer is closed to release the file, and a generic message
                    ' is shown instead of the exception text.
                    xls.Close()
                    xls.Dispose()
                    xls = Nothing

                    frmModalGlobal = New MetroMessageBox("Erro ao Exportar .", "Ocorreu um erro inesperado na tentativa de Gravar os dados de Sua planilha.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End Try

            End If

        End If

    End Sub

    Private Sub cbomovimento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbomovimento.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Opens the clicked record in the detail tab, already in save mode.
    ''' </summary>
    Private Sub dgGestao_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgGestao.CellDoubleClick
        Dim nIDNoveRegistro As Integer

        ' RowIndex -1 is the header row, and the grid's new-row placeholder is also skipped.
        If e.RowIndex >= 0 AndAlso dgGestao.Rows(e.RowIndex).IsNewRow = False Then
            If e.ColumnIndex >= 0 Then
                ' The id cell's text is converted to Integer, and an id of 0 or less opens
                ' nothing.
                nIDNoveRegistro = dgGestao.Rows(e.RowIndex).Cells("id").Value.ToString
                If nIDNoveRegistro > 0 Then
                    Relaciona(nIDNoveRegistro)
                    tabVeiculos.SelectedIndex = 1
                    btnEditar.Enabled = True
                    btnExcluir.Enabled = True
                    btnNovo.Enabled = False
                    btnNovo.Tag = "nao"
                    pnCadastros.Enabled = True
                    ' tm2 is switched on after the record loads, and the Novo button is locked
                    ' until the form is reset.
                    tm2.Enabled = True

                    btnEditar.Text = "&Salvar"

                End If
            End If
        End If
    End Sub

    Private Sub cbomovimento_Leave(sender As Object, e As EventArgs) Handles cbomovimento.Leave
        ' Leaving the movement combo reloads the list with the current filters.
        Relaciona(0)
    End Sub

End Class
