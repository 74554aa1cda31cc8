' Handles the interactive parts of a product window: a favourite toggle, the refresh of the
' date-range analysis tab, photo zoom and webcam capture, opening related product forms, and the
' product grid's selection, row numbering and printing. Several handlers depend on the selected
' product code, which they read as the numeric value of the last five characters of lblCprod and
' treat as missing when it is zero. The webcam handlers share CamContainer, Camera, CaptureInfo
' and caminhoImagem, and the zoom handler keeps larguraAnterior and alturaAnterior between clicks.
' Grid clicks and arrow keys all lead to the same three loaders for details, grouped products and
' similar products. Changes to the date pickers and the filter check boxes re-run
' relacionaAnaliseProdutos(False).
Imports System.Data.Common
Imports Cadastro.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.IO
Imports Key.BLL

Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tag holds the favourite state: each click flips between "v" and "p" and swaps in the
    ''' matching icon. A Tag with any other value makes the click do nothing.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        If PictureBox3.Tag = "v" Then
            PictureBox3.Tag = "p"
            PictureBox3.Image = My.Resources.favoritoPreto16
        ElseIf PictureBox3.Tag = "p" Then
            PictureBox3.Tag = "v"
            PictureBox3.Image = My.Resources.favoritoVerde16
        End If
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        WindowState = FormWindowState.Minimized
    End Sub
   
    ''' <summary>
    ''' The hover icon is only temporary. MouseLeave restores the icon that matches Tag, so hovering
    ''' never changes the stored favourite state.
    ''' </summary>
    Private Sub PictureBox3_MouseHover(sender As Object, e As EventArgs) Handles PictureBox3.MouseHover
        PictureBox3.Image = My.Resources.favoritoVermelho16
        Dim textoTootip As String = "Você poderá tornar este produto um produto Favorito" & vbNewLine
        textoTootip += "No módulo PDV esta informação poderá ser utilizada." & vbNewLine
        textoTootip += "---------------------------------------------------" & vbNewLine
        ToolTip1.SetToolTip(PictureBox3, textoTootip)
    End Sub

    Private Sub PictureBox3_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox3.MouseLeave
        If PictureBox3.Tag = "v" Then
            PictureBox3.Image = My.Resources.favoritoVerde16
        ElseIf PictureBox3.Tag = "p" Then
            PictureBox3.Image = My.Resources.favoritoPreto16
        End If

    End Sub

    Public Enum GSS
        GRUPO
        SUBGRUPO
        SECAO
    End Enum

    Public Enum OqueBusco
        Ref
        NProd
    End Enum

    ''' <summary>
    ''' Index 1 re-enables pnCadastros only when dtProduto has rows and the search button's Tag is
    ''' "sim". Index 2 rebuilds the analysis view for the selected product.
    ''' </summary>
    Private Sub tabProduto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabProduto.SelectedIndexChanged
        Select Case tabProduto.SelectedIndex
            Case 1
                If dtProduto.Rows.Count > 0 Then
                    If btnPesquisar.Tag Is "sim" Then
                        pnCadastros.Enabled = True
                    End If
                End If
            Case 2
                ' Joins the code and the name, for example "00012" and "Parafuso" give
                ' "00012-Parafuso".
                lblNProd.Text = lblCprod.Text.Trim & "-" & txtNProd.Text.Trim
                ' Val turns the five-character tail into a number. "00012" gives 12 and passes,
                ' while an empty or non-numeric tail gives 0. A zero blocks the tab and sends the
                ' user back to tab 0.
                If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(lblCprod.Text.Trim, 5)) <= 0 Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Esperado.", "Primeiro você precisa pesquisar o produto (já cadastrado).", 2)
                    frmModalGlobal.ShowDialog()
                    tabProduto.SelectedIndex = 0
                    Exit Sub
                End If

                ' The date three years before now is held as text through VB's implicit conversion
                ' and passed to PrimeiroDiaAno. The end of the range comes from UltimoDiaMes
                ' applied to today.
                Dim Data_Inicio As String = DateAdd("yyyy", -3, Date.Now)
                dtInicio.Value = FormatDateTime(PrimeiroDiaAno(Data_Inicio), DateFormat.ShortDate)
                dtFim.Value = FormatDateTime(UltimoDiaMes(Date.Now), DateFormat.ShortDate)
                dtInicio.Focus()
                ' Focus goes to dtInicio first, so leaving it later triggers the Leave refresh as
                ' well as this initial load.
                relacionaAnaliseProdutos(False)

        End Select
    End Sub

    ''' <summary>
    ''' Enter moves focus between the two pickers. Each move fires a Leave handler, so every Enter
    ''' re-runs the analysis with the current range.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If
    End Sub

    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtInicio.Focus()
        End If
    End Sub

    Private Sub dtInicio_Leave(sender As Object, e As EventArgs) Handles dtInicio.Leave
        relacionaAnaliseProdutos(False)
    End Sub

    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave
        relacionaAnaliseProdutos(False)
    End Sub

    ''' <summary>
    ''' Tag "A" means normal size and "Z" means zoomed. The current size is saved before docking to
    ''' Fill so the second click can restore it. Any other Tag value leaves the picture unchanged.
    ''' </summary>
    Private Sub SolarUIButtonRodape5_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape5.Click
        If SolarUIButtonRodape5.Tag Is "A" Then

            larguraAnterior = picFoto.Width
            alturaAnterior = picFoto.Height
            picFoto.Dock = DockStyle.Fill
            SolarUIButtonRodape5.Image = My.Resources.zoom_out
            SolarUIButtonRodape5.Tag = "Z"
        ElseIf SolarUIButtonRodape5.Tag Is "Z" Then
            picFoto.Size = New Size(larguraAnterior, alturaAnterior)
            picFoto.Dock = DockStyle.None
            SolarUIButtonRodape5.Image = My.Resources.zoom_tool
            SolarUIButtonRodape5.Tag = "A"
            picFoto.Anchor = AnchorStyles.Bottom
            picFoto.Anchor = AnchorStyles.Left
            picFoto.Anchor = AnchorStyles.Right
            picFoto.Anchor = AnchorStyles.Top
        End If
    End Sub

    ''' <summary>
    ''' Reads Permis04 from the first row of permissaoUsuario. If that table is empty, Rows(0)
    ''' throws and the Catch shows the error. A zero product code also goes to the same Catch,
    ''' through AlterarProdutoExceptions.
    ''' </summary>
    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click
        Try
            If CBool(permissaoUsuario.Rows(0)("Permis04")) = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            Dim L_id As Double = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(lblCprod.Text.Trim, 5))
            If Val(L_id) = 0 Then
                Throw New Cadastro.BLL.AlterarProdutoExceptions("Você precisa selecionar antes um PRODUTO CADASTRADO para prosserguir !!!.")
            End If

            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE prosseguir com esta atualização ?", 5)
            frmModalGlobal.ShowDialog()
            Dim resultado = frmModalGlobal.DialogResult
            ' Only an explicit No cancels. Any other dialog result, including closing the box,
            ' continues to the update.
            If resultado <> DialogResult.No Then
                'ok prosseguir no ato
            Else
                ' On cancel, btnExcluir's Tag is set to "nao" and focus returns to the form before
                ' leaving.
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
            End If

            ' This button and PictureBox4 follow the same steps and differ only in the two flags.
            ' Here they are (False, True), and PictureBox4 passes (True, False).
            AlterarDetalhesProdutoPesquisado(False, True)
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves seven check boxes, so any change of checked state rebuilds the analysis
    ''' with the current filters.
    ''' </summary>
    Private Sub chkEntradas_CheckStateChanged(sender As Object, e As EventArgs) Handles chkAnaliseParalela.CheckStateChanged, chkInvent.CheckStateChanged, chkSaidas.CheckStateChanged, chkEntradas.CheckStateChanged, chkFiscal.CheckStateChanged, chkFisico.CheckStateChanged, chkOSAberta.CheckStateChanged
        relacionaAnaliseProdutos(False)
    End Sub

    Private Sub PictureBox11_MouseHover(sender As Object, e As EventArgs) Handles PictureBox11.MouseHover
        PictureBox11.Image = My.Resources.atualizar128Vermelho
    End Sub

    Private Sub PictureBox4_MouseHover(sender As Object, e As EventArgs) Handles PictureBox4.MouseHover
        PictureBox4.Image = My.Resources.atualizar128Vermelho
    End Sub

    ''' <summary>
    ''' Same permission, product and confirmation checks as PictureBox11_Click, then calls the
    ''' update with the flags reversed.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click

        Try

            If CBool(permissaoUsuario.Rows(0)("Permis04")) = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            Dim L_id As Double = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(lblCprod.Text.Trim, 5))
            If Val(L_id) = 0 Then
                Throw New Cadastro.BLL.AlterarProdutoExceptions("Você precisa selecionar antes um PRODUTO CADASTRADO para prosserguir !!!.")
            End If


            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE prosseguir com esta atualização ?", 5)
            frmModalGlobal.ShowDialog()
            Dim resultado = frmModalGlobal.DialogResult
            If resultado <> DialogResult.No Then
                'ok prosseguir no ato
            Else
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
            End If

            AlterarDetalhesProdutoPesquisado(True, False)
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try


    End Sub

    Private Sub PictureBox11_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox11.MouseLeave, PictureBox4.MouseLeave
        PictureBox11.Image = My.Resources.atualizar128Verde
    End Sub

    ''' <summary>
    ''' Setup runs on the first click, or after btnRemoveImagem clears CamContainer. It walks the
    ''' video input devices in order and keeps the first one whose capture opens. Preview goes to
    ''' picFoto, and AtualizaImagem is attached to each completed frame capture. Tag "d" makes later
    ''' clicks skip setup and only capture a new frame.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try

            If Button2.Tag Is "t" OrElse CamContainer Is Nothing Then
                CamContainer = New DirectX.Capture.Filters
                Button2.Tag = "d"

                Try
                    Dim sel As Integer

                    'Finding the installed devices
                    For sel = 0 To CamContainer.VideoInputDevices.Count - 1
                        Try
                            Camera = CamContainer.VideoInputDevices(sel)
                            'Initiate capture of the frames from the camera
                            CaptureInfo = New DirectX.Capture.Capture(Camera, Nothing)
                            'Define destination control for video
                            CaptureInfo.PreviewWindow = picFoto
                            'If need complete image from the camera based on the event
                            AddHandler CaptureInfo.FrameCaptureComplete, AddressOf AtualizaImagem
                            CaptureInfo.CaptureFrame()
                            ' Stops at the first device that opens. A device that fails shows the
                            ' placeholder image and the loop tries the next one.
                            Exit For
                        Catch ex As Exception
                            picFoto.Image = My.Resources.semFotoPreto128
                        End Try
                    Next
                Catch ex As Exception
                    picFoto.Image = My.Resources.semFotoPreto128
                End Try
            End If
            ' Runs on every click, so the setup click captures twice. If no device ever opened,
            ' CaptureInfo is Nothing, the call throws, and the outer Catch shows the placeholder.
            CaptureInfo.CaptureFrame()
        Catch ex As Exception
            picFoto.Image = My.Resources.semFotoPreto128
        End Try
    End Sub

    ''' <summary>
    ''' Saves the picture currently in picFotoX as a JPEG under _pathApp\Imagens, creating the
    ''' folder first if needed.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Dim oFuncao As New Extencoes_Solar.Solar.Extencao.Funcoes.funcoes

            Dim pathApp As String = _pathApp
            If Not Directory.Exists(pathApp & "\Imagens\") Then
                Directory.CreateDirectory(pathApp & "\Imagens\")
            End If
            pathApp = pathApp & "\Imagens\"
            ' The name is the product label, then "ImagemWebCam", then day, month, year and
            ' millisecond written with no separators. For example, label "00012", day 5, month 3
            ' and millisecond 47 give "00012ImagemWebCam53" followed by the year and "47.jpg".
            caminhoImagem = pathApp & lblCprod.Text.Trim & "ImagemWebCam" & DateTime.Now.Day.ToString() & DateTime.Now.Month.ToString() & DateTime.Now.Year.ToString() & DateTime.Now.Millisecond.ToString() & ".jpg"
            picFotoX.Image.Save(caminhoImagem, Imaging.ImageFormat.Jpeg)
            picFoto.Visible = False
            picFotoX.Visible = True
            ' The saved file is loaded back for display. Image.FromFile keeps the file locked
            ' while this image is in use. caminhoImagem keeps the path until btnRemoveImagem
            ' clears it.
            picFotoX.Image = Image.FromFile(caminhoImagem)
        Catch ex As Exception
            picFoto.Image = My.Resources.semImagem128
        End Try

    End Sub

    ''' <summary>
    ''' Resets both picture boxes and shows picFoto again. Clearing CamContainer forces the next
    ''' Button2 click to rebuild the capture setup.
    ''' </summary>
    Private Sub btnRemoveImagem_Click(sender As Object, e As EventArgs) Handles btnRemoveImagem.Click
        picFotoX.Image = My.Resources.sem
        picFotoX.Visible = False
        picFoto.Image = My.Resources.sem
        picFoto.Visible = True
        caminhoImagem = ""
        CamContainer = Nothing
    End Sub

    Private Sub PictureBox4_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox4.MouseLeave
        PictureBox4.Image = My.Resources.atualizar128Verde
    End Sub

    Private Sub txtOriginal__KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtOriginal_.KeyPress
        ' Marking every key press as handled drops each typed character, so the box cannot be
        ' edited by typing.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Opens the similar-products form without blocking and hands it the same session objects this
    ''' form holds: configuration, paths, permissions, user, company and connection. The wait window
    ''' stays up only while the form is built.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        '6 - Produtos Similares
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frmProdutosSimilar As New frmProdutosSimilares
        frmProdutosSimilares.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frmProdutosSimilar.dtConfigGeral = dtConfigGeral
        frmProdutosSimilar._pathApp = _pathApp
        frmProdutosSimilar.executavelUninfe = executavelUninfe
        frmProdutosSimilar.permissaoUsuario = permissaoUsuario
        frmProdutosSimilar.usuario = usuario
        frmProdutosSimilar.DadosEmpresaLogada = DadosEmpresaLogada
        frmProdutosSimilar.LinhaConexao = LinhaConexao
        frmProdutosSimilar.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frmProdutosSimilar.ShowInTaskbar = True
        frmProdutosSimilar.Show()
        Wait.BLL.Wait.Close()

    End Sub

    ''' <summary>
    ''' Same pattern as the similar-products button, but opens the grouped-products form.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        '5 =Produtos Agrupados
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frmProdutosAgrupado As New frmProdutosAgrupados
        frmProdutosAgrupados.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frmProdutosAgrupado.dtConfigGeral = dtConfigGeral
        frmProdutosAgrupado._pathApp = _pathApp
        frmProdutosAgrupado.executavelUninfe = executavelUninfe
        frmProdutosAgrupado.permissaoUsuario = permissaoUsuario
        frmProdutosAgrupado.usuario = usuario
        frmProdutosAgrupado.DadosEmpresaLogada = DadosEmpresaLogada
        frmProdutosAgrupado.LinhaConexao = LinhaConexao
        frmProdutosAgrupado.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frmProdutosAgrupado.ShowInTaskbar = True
        frmProdutosAgrupado.Show()
        Wait.BLL.Wait.Close()

    End Sub

    Private Sub txtObs__KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtObs_.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Selects the text and gives focus to txtParametro2, so the next typing replaces the previous
    ''' search text.
    ''' </summary>
    Private Sub optpessoa_Click(sender As Object, e As EventArgs) Handles optpessoa.Click
        txtParametro2.SelectAll()
        txtParametro2.Focus()
    End Sub


    ''' <summary>
    ''' Draws a one-based row number in the header, zero-padded to the digit count of RowCount. With
    ''' 120 rows, row 7 shows "007". The header width grows to the text width plus 20 but never
    ''' shrinks. The number is drawn 15 pixels in and centred vertically, and drawing errors are
    ''' ignored.
    ''' </summary>
    Private Sub dgProdutos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgProdutos.RowPostPaint
        Try

            Dim index As String = (e.RowIndex + 1).ToString()
            While index.Length < dgProdutos.RowCount.ToString().Length
                index = "0" & index
            End While
            Dim textSize As SizeF = e.Graphics.MeasureString(index, Me.Font)
            If dgProdutos.RowHeadersWidth < CInt((textSize.Width + 20)) Then
                dgProdutos.RowHeadersWidth = CInt((textSize.Width + 20))
            End If
            Dim b As Brush = System.Drawing.SystemBrushes.ControlText

            e.Graphics.DrawString(index, Me.Font, b, e.RowBounds.Location.X + 15,
                                    e.RowBounds.Location.Y + ((e.RowBounds.Height - textSize.Height) / 2))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Double-click passes True to the detail loader, while a single click passes False. Both then
    ''' reload the grouped and similar lists for the same code, which is converted implicitly from
    ''' the mCProd cell.
    ''' </summary>
    Private Sub dgProdutos_DoubleClick(sender As Object, e As EventArgs) Handles dgProdutos.DoubleClick
        If dgProdutos.Rows.Count > 0 Then
            Dim CProd As Integer = dgProdutos.Rows(dgProdutos.CurrentRow.Index).Cells("mCProd").Value.ToString()

            ObterDadosLinhaSelecionadaSemCamadasGrid(CProd, True)
            RelacaoViewProdutosAgrupadosSemCamadas(CProd)
            RelacaoViewProdutosSimilaresSemCamadas(CProd)
        End If
    End Sub

    Private Sub dgProdutos_Click(sender As Object, e As EventArgs) Handles dgProdutos.Click
        If dgProdutos.Rows.Count > 0 Then
            Dim CProd As Integer = dgProdutos.Rows(dgProdutos.CurrentRow.Index).Cells("mCProd").Value.ToString()

            ObterDadosLinhaSelecionadaSemCamadasGrid(CProd, False)
            RelacaoViewProdutosAgrupadosSemCamadas(CProd)
            RelacaoViewProdutosSimilaresSemCamadas(CProd)
        End If

    End Sub

    Private Sub dtFim_ValueChanged(sender As Object, e As EventArgs) Handles dtFim.ValueChanged

    End Sub

    ''' <summary>
    ''' KeyDown fires before the grid moves, so the target row is computed here: Down gives index+1
    ''' and Up gives index-1, except with a single row, which stays put. At either end of the grid
    ''' the index falls outside the rows, and the exception is swallowed with nothing loaded.
    ''' </summary>
    Private Sub dgProdutos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgProdutos.KeyDown
        Try
            Dim x As Integer = 0
            If (e.KeyCode = Keys.Down) Then
                If dgProdutos.Rows.Count = 1 Then
                    x = dgProdutos.CurrentRow.Index
                Else
                    x = dgProdutos.CurrentRow.Index + 1
                End If
                If dgProdutos.Rows.Count > 0 Then
                    Dim CProd As Integer = dgProdutos.Rows(x).Cells("mCProd").Value.ToString()

                    ObterDadosLinhaSelecionadaSemCamadasGrid(CProd, False)
                    RelacaoViewProdutosAgrupadosSemCamadas(CProd)
                    RelacaoViewProdutosSimilaresSemCamadas(CProd)
                End If
            ElseIf (e.KeyCode = Keys.Up) Then
                If dgProdutos.Rows.Count = 1 Then
                    x = dgProdutos.CurrentRow.Index
                Else
                    x = dgProdutos.CurrentRow.Index - 1
                End If
                If dgProdutos.Rows.Count > 0 Then
                    Dim CProd As Integer = dgProdutos.Rows(x).Cells("mCProd").Value.ToString()

                    ObterDadosLinhaSelecionadaSemCamadasGrid(CProd, False)
                    RelacaoViewProdutosAgrupadosSemCamadas(CProd)
                    RelacaoViewProdutosSimilaresSemCamadas(CProd)
                    ' The check uses the row that was current before the key took effect. It is
                    ' reached with index 0 when the grid has a single row, and then focus returns
                    ' to the search box.
                    If dgProdutos.CurrentRow.Index = 0 Then
                        txtParametro.Focus()
                        txtParametro.SelectAll()
                    End If
                End If
            ElseIf e.KeyCode = Keys.Enter Then
                If dgProdutos.Rows.Count > 0 Then
                    ' Enter reuses the double-click path. That handler ignores its arguments and
                    ' reads CurrentRow, so the placeholder cell arguments have no effect.
                    dgProdutos_DoubleClick(dgProdutos, New DataGridViewCellEventArgs(0, 0))
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds a one-row company table and a product table copied from the grid, puts both into one
    ''' DataSet, and opens the product-list print preview. It then minimizes this window.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click

        If dgProdutos.Rows.Count > 0 Then

            Dim dtEmpresa As New dsDados.dtEmpresaDataTable
            Dim dtProduto As New dsDados.dtProdutosDataTable


            Dim objDrEmpresa As DataRow
            objDrEmpresa = dtEmpresa.NewRow

            objDrEmpresa("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            objDrEmpresa("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            objDrEmpresa("End") = DadosEmpresaLogada.End.ToString.Trim
            objDrEmpresa("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            objDrEmpresa("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            objDrEmpresa("UF") = DadosEmpresaLogada.UF.ToString.Trim
            objDrEmpresa("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            objDrEmpresa("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            objDrEmpresa("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The digits-only document goes through ValidaCNPJ. When it validates it is formatted
            ' as a CNPJ, and otherwise as a CPF.
            If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                objDrEmpresa("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                objDrEmpresa("CGC") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            objDrEmpresa("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtEmpresa.Rows.Add(objDrEmpresa)
            dtEmpresa.AcceptChanges()

            Wait.BLL.Wait.Close()
            Wait.BLL.Wait.Show("Aguarde..." & vbNewLine & "Carregando Produtos.")



            ' Copying stops at the first row whose mCprod cell holds Nothing. Fisico and Venda go
            ' through CDbl, which throws on non-numeric text, and this loop is outside the Try
            ' below.
            For i = 0 To dgProdutos.RowCount - 1
                If dgProdutos.Rows(i).Cells("mCprod").Value Is Nothing Then
                    Exit For
                End If

                Dim objDrproduto As DataRow
                objDrproduto = dtProduto.NewRow
                objDrproduto("Cprod") = dgProdutos.Rows(i).Cells("mCprod").Value.ToString
                objDrproduto("Nprod") = dgProdutos.Rows(i).Cells("mNProd").Value.ToString
                objDrproduto("UN") = dgProdutos.Rows(i).Cells("UN").Value.ToString
                objDrproduto("Quant") = CDbl(dgProdutos.Rows(i).Cells("Fisico").Value.ToString)
                objDrproduto("VUn") = CDbl(dgProdutos.Rows(i).Cells("Venda").Value.ToString)
                objDrproduto("ref") = dgProdutos.Rows(i).Cells("Ref").Value.ToString
                objDrproduto("NCM") = dgProdutos.Rows(i).Cells("NCM").Value.ToString

                dtProduto.Rows.Add(objDrproduto)
                dtProduto.AcceptChanges()
            Next


            Try
                Dim _dtRelatorio_ As New DataSet
                ' The report receives the product table first and the company table second, each
                ' under its typed-dataset name.
                _dtRelatorio_.Tables.Add(dtProduto)
                _dtRelatorio_.Tables.Add(dtEmpresa)
                _dtRelatorio_.AcceptChanges()

                Dim frmVisualizarConhecimento As New frmPrinterProdutos
                frmVisualizarConhecimento = New frmPrinterProdutos(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao,
                                                     "Lista de ", "(Produtos). ", "Lista de (Produtos)", True, "Lista de Produtos", Nothing, dtConfigGeral, _dtRelatorio_)
                Wait.BLL.Wait.Close()
                frmVisualizarConhecimento.Show()

                WindowState = FormWindowState.Minimized

            Catch ex As Exception

            Finally
                ' The wait window is closed whether or not the preview opened. Errors here are
                ' swallowed without a message.
                Wait.BLL.Wait.Close()
            End Try
        End If


    End Sub

    Private Sub frmProduto_LostFocus(sender As Object, e As EventArgs) Handles Me.LostFocus
    End Sub

  
End Class
