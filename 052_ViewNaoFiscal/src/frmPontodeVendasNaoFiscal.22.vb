' Event handlers for a point-of-sale form that issues non-fiscal documents. The user types in
' txtNProd and a product list opens in lstDados under it, or a lookup by reference runs. Enter, a
' double click or a list key adds the chosen product through lstDados_DoubleClick, which reloads
' dtProduto and calls AdicionaProdutoNoGrid. Lookups read limits and modes from the shared
' dtConfigGeral table through the shared dv view. Closing the form asks for confirmation and, when
' a document number is still open, can release that number before the form is disposed.
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Search modes. NProd opens the name list, Ref looks up by reference, and Cprod marks a code
    ''' taken from a list line.
    ''' </summary>
    Enum OqueBusco
        Ref = 0
        NProd = 1
        Cprod = 2
    End Enum

    Private Sub dtEmis_ValueChanged(sender As Object, e As EventArgs) Handles dtEmis.ValueChanged

    End Sub

    ''' <summary>
    ''' Two confirmations in turn. The first covers any close. The second appears only when txtDoc
    ''' holds a document other than "Caixa Livre" and blPesquisando is False. Answering No to either
    ''' sets e.Cancel, so the form stays open.
    ''' </summary>
    Private Sub frmPontodeVendasNaoFiscal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Vai mesmo fechar este módulo ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.Yes
            Case DialogResult.No
                e.Cancel = True
                MyBase.Select()
                Exit Sub
        End Select

        ' With no document number there is nothing to release, so the form is disposed at once.
        If txtDoc.Text.Trim = "" Then
            Me.Dispose()
            GC.Collect()
        End If
        If Not txtDoc.Text.Trim = "" Then
            If Not txtDoc.Text.Trim = "Caixa Livre" Then
                If blPesquisando = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Preste muita ATENÇÃO !!!", "Percebemos que existe um processo de Emissão de um documento em andamento NÃO ENCERRADO." & vbCrLf & "Vai finalizar este módulo mesmo assim ? " & vbCrLf & "A Decisão é sua, mais gostariamos de lembrar que você irá possivelmente perder a sequência " & txtDoc.Text.Trim & vbCrLf & "Clique em SIM para continuar." & "(Nota...: é você quem estará tomando esta decisão, e não o Sistema.)" & vbCrLf & "Ou clique em NÃO para abortar.", 5, 0, "", "", False, False, "")

                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case DialogResult.Yes
                        Case DialogResult.No
                            e.Cancel = True
                            MyBase.Select()
                            Exit Sub
                    End Select
                    ' The user has accepted losing the sequence, so the pending number is handed
                    ' to Liberanumero before disposal.
                    Liberanumero()
                    Me.Dispose()
                    GC.Collect()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same conversion runs on Leave and on TextChanged, so dtEmissao stays a short-date string
    ''' even if focus never leaves the picker.
    ''' </summary>
    Private Sub dtEmis_Leave(sender As Object, e As EventArgs) Handles dtEmis.Leave
        dtEmissao = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        qRowSelecionada = 99999
    End Sub
    Private Sub dtEmis_TextChanged(sender As Object, e As EventArgs) Handles dtEmis.TextChanged
        dtEmissao = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
    End Sub
    ''' <summary>
    ''' Live search while typing. Config key 61 gives the minimum text length before a query runs.
    ''' If it is 3, typing "ar" does nothing and "arr" queries; if the key is missing the minimum is
    ''' 0, so every change queries.
    ''' </summary>
    Private Sub txtNProd_TextChanged(sender As Object, e As EventArgs) Handles txtNProd.TextChanged
        Try
            Dim PermissaoFiltro As Integer = 0
            lstDados.Visible = False
            filtro = "CHAVE = 61"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro
            If Not dv.Count = 0 Then
                PermissaoFiltro = CInt(dv.Item(0).Row.Item("Dados").ToString())
            End If
            If txtNProd.Text.Trim.Length >= PermissaoFiltro Then
                ' Only the "d" search mode shows the name list while typing; other modes wait for
                ' Enter in KeyPress.
                If picBusca.Tag Is "d" Then
                    RelacaoViewProdutosSemCamadas(OqueBusco.NProd)
                    If (lstDados.Items.Count > 0) Then
                        lstDados.Visible = True
                        ' The list is placed one pixel below the text box, as wide as it and five
                        ' text-box heights tall.
                        lstDados.Location = New System.Drawing.Point(txtNProd.Left, txtNProd.Top + txtNProd.Height + 1)
                        lstDados.Size = New System.Drawing.Size(txtNProd.Width, txtNProd.Height * 5)
                        ' Selecting index 0 raises SelectedValueChanged, which fills lblNProd with
                        ' the first product's name and price.
                        lstDados.SelectedIndex = 0

                    Else
                        lstDados.Visible = False
                        lblNProd.Text = txtBuscaProdutos.ValorSelecionado
                    End If
                End If
            Else
                Exit Sub
            End If
        Catch ex As Cadastro.BLL.ObterRelacaoProdutosExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtNProd.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Enter commits the search. In other modes it looks up by reference; in "d" mode it adds the
    ''' line currently selected in the list.
    ''' </summary>
    Private Sub txtNProd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNProd.KeyPress
        If txtNProd.Text.Trim = "" Then
            lstDados.Visible = False
            lblNProd.Text = txtBuscaProdutos.ValorSelecionado
        End If
        If e.KeyChar = Chr(13) Then
            Try
                ' In search mode the edit-or-new question is asked only once. Yes sets
                ' blJaperguntei so it is not asked again. No clears the form through btnLimpar and
                ' leaves the flag False.
                If btnPesquisar.Tag Is "sim" Then
                    If Not blJaperguntei Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!", "Você está em modo de PESQUISA, " & "se sua intenção for EDITAR este documento é só clicar em SIM, " & "se sua intenção é fazer um NOVO documento CLIQUE EM NÃO.", 5, 0, "", "", False, False, "")

                        frmModalGlobal.ShowDialog()

                        Select Case frmModalGlobal.DialogResult
                            Case DialogResult.Yes
                            Case DialogResult.No
                                blJaperguntei = False
                                btnLimpar.PerformClick()
                                Exit Sub
                        End Select
                        blJaperguntei = True
                    End If
                End If
                Dim PermissaoFiltro As Integer = 0
                lstDados.Visible = False
                filtro = "CHAVE = 61"
                dv = New DataView(dtConfigGeral)
                dv.RowFilter = filtro
                If Not dv.Count = 0 Then
                    PermissaoFiltro = CInt(dv.Item(0).Row.Item("Dados").ToString())
                End If
                If txtNProd.Text.Trim.Length >= PermissaoFiltro Then
                    If Not picBusca.Tag Is "d" Then
                        RelacaoViewProdutosSemCamadas(OqueBusco.Ref)
                        If (lstDados.Items.Count > 0) Then
                            ' When the reference lookup fills the list, the first entry is added
                            ' as if double-clicked.
                            lstDados_DoubleClick(Nothing, Nothing)
                            lstDados.Visible = False
                        End If

                    Else
                        lstDados.Focus()
                        lstDados_DoubleClick(Nothing, Nothing)
                        lstDados.Visible = False

                    End If
                Else
                    Exit Sub
                End If
            Catch ex As Cadastro.BLL.ObterRelacaoProdutosExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtNProd.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")

                frmModalGlobal.ShowDialog()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Down and Enter move focus into the list so the arrow keys can pick an entry.
    ''' </summary>
    Private Sub txtNProd_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNProd.KeyDown
        If e.KeyCode = Keys.Down Then
            lstDados.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstDados.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Single path for adding a product to the grid. It takes a code from the list and runs a fresh
    ''' lookup into the shared dtProduto. On a hit it hands off to AdicionaProdutoNoGrid and clears
    ''' txtNProd for the next item.
    ''' </summary>
    Private Sub lstDados_DoubleClick(sender As Object, e As EventArgs) Handles lstDados.DoubleClick
        If lstDados.Items.Count > 0 Then
            Dim monoProduto As Boolean = False
            Dim PesquisatxtNprod As OqueBusco
            Dim cprod As String = ""
            If picBusca.Tag Is "d" Then
                If lstDados.Text.Trim = "" Then Exit Sub
                ' In "d" mode the first five characters of the selected line are the code. For
                ' example, "00123 Arroz" gives "00123".
                cprod = ExtencaoSolar.Left(lstDados.Text, 5).Trim
                PesquisatxtNprod = OqueBusco.Cprod
            Else
                ' Outside "d" mode the code is characters 9 to 23 of the first list item, not of
                ' the selected one.
                cprod = Mid(lstDados.Items(0).ToString(), 9, 15).Trim
                If cprod.Trim = "" Then
                    Exit Sub
                Else
                    PesquisatxtNprod = OqueBusco.Ref
                End If

            End If
            Dim PesquisaNum As Integer = 0
            Dim PesquisaTexto As String = ""
            ' In "b" mode with text typed, config key 607 decides the lookup type. A value of "1"
            ' converts the code to a number; any other value, or a missing key, searches by text.
            ' This filter reuses the shared dv that the text handlers last built over
            ' dtConfigGeral.
            If picBusca.Tag Is "b" AndAlso Not txtNProd.Text.Trim = "" Then
                filtro = "CHAVE = 607"
                dv.RowFilter = filtro
                If Not dv.Count = 0 Then
                    If dv.Item(0).Row.Item("Dados").ToString = "1" Then
                        PesquisaNum = CInt(cprod)
                    Else
                        PesquisaTexto = cprod
                    End If

                Else
                    PesquisaTexto = cprod
                End If
            Else
                PesquisaNum = CInt(cprod)
            End If

            ' A numeric code of 0 with no text means there is nothing to search, so the method
            ' stops without a lookup.
            If PesquisaNum = 0 Then
                If PesquisaTexto.Trim = "" Then Exit Sub
            End If
            Dim RelacaoProdutos As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            dtProduto = RelacaoProdutos.ObterRelacaoProdutos(LinhaConexao, "", CInt(Val(PesquisaNum)), "", PesquisaTexto, "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, monoProduto, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            RelacaoProdutos = Nothing
            GC.Collect()

            If dtProduto.Rows.Count > 0 Then
                AdicionaProdutoNoGrid()
                txtNProd.Text = ""
                txtNProd.Focus()
            Else
                ' With no match, the warning appears only when lblNProd is empty; either way the
                ' input is cleared for a new attempt.
                If Not lblNProd.Text.Trim = "" Then
                Else
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não vamos prosseguir.", "Só é possível incluir um produto depois de buscar ele em sua base de dados.", 6, 0, "", "", False, False, "")

                    frmModalGlobal.ShowDialog()
                End If
                txtNProd.Text = ""
                txtNProd.Focus()
            End If
        End If
    End Sub

    Private Sub Label53_Click(sender As Object, e As EventArgs) Handles Label53.Click
        ChamaFormPesquisaProduto(True)
    End Sub

    Private Sub txtVOutro_TextChanged(sender As Object, e As EventArgs) Handles txtVOutro.TextChanged

    End Sub

    Private Sub lstDados_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstDados.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter adds the selected product. Up on the first line returns to txtNProd with its text
    ''' selected, so the next keystroke replaces it.
    ''' </summary>
    Private Sub lstDados_KeyDown(sender As Object, e As KeyEventArgs) Handles lstDados.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstDados.Items.Count > 0 Then
                lstDados_DoubleClick(Nothing, Nothing)

            End If
        ElseIf e.KeyCode = Keys.Up Then
            If lstDados.SelectedIndex = 0 Then
                txtNProd.Focus()
                txtNProd.SelectAll()

            End If
        End If
    End Sub

    Private Sub btnPesquisar_Click_1(sender As Object, e As EventArgs) Handles btnPesquisar.Click

    End Sub
    Private Sub txtNProd_TextChanged_1(sender As Object, e As EventArgs) Handles txtNProd.TextChanged

    End Sub

    ''' <summary>
    ''' Saves the checkbox to config key 656 as "1" or "0" and throws if the save fails. It then
    ''' reloads dtConfigGeral so later key filters see the new value.
    ''' </summary>
    Private Sub chpPrint1a1_CheckedChanged(sender As Object, e As EventArgs) Handles chpPrint1a1.CheckedChanged
        If chpPrint1a1.Checked Then
            imprimiritensindividuaisPDV = 1
        Else
            imprimiritensindividuaisPDV = 0
        End If
        Dim AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo
        Dim alterou As Boolean = AlterarValorKey_SysBo.AlterarValorKey_Sys(CStr(imprimiritensindividuaisPDV), CStr(656))
        If Not alterou Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        Dim AlterarValorKey_SysBo2 As New Key.BLL.ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = AlterarValorKey_SysBo2.ObterDadosChave("", "")
        AlterarValorKey_SysBo2 = Nothing
        AlterarValorKey_SysBo = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Preview of the highlighted product. The first five characters of the line are the numeric
    ''' code, and the label shows the name cut to 40 characters, then " - R$ : " and the sale price
    ''' with two decimals. Any failure, such as non-numeric leading characters, is swallowed and
    ''' leaves the label empty.
    ''' </summary>
    Private Sub lstDados_SelectedValueChanged(sender As Object, e As EventArgs) Handles lstDados.SelectedValueChanged
        lblNProd.Text = ""


        Try
            Dim cprod As Integer = CInt(ExtencaoSolar.Left(lstDados.Text, 5))

            Dim RelacaoProdutos As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            dtProduto = RelacaoProdutos.ObterRelacaoProdutos(LinhaConexao, "", cprod, "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, False, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            RelacaoProdutos = Nothing
            GC.Collect()
            If dtProduto.Rows.Count > 0 Then
                Dim linha As String
                linha = AlinT(ExtencaoSolar.Left(dtProduto.Rows(0).Item("NProd").ToString.Trim, 40), 45) & " - R$ : " & FormatNumber(isNumero(AlinN(dtProduto.Rows(0).Item("Venda").ToString.Trim, 13)), 2)
                lblNProd.Text = linha
            End If


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' The saved printer is cleared and saved before the dialog opens, so cancelling leaves no
    ''' printer stored; OK stores the chosen printer's name.
    ''' </summary>
    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        My.Settings.printer = ""
        My.Settings.Save()
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

        My.Settings.printer = PrintDialog1.PrinterSettings.PrinterName
        My.Settings.Save()
    End Sub

    Private Sub chpPrint1a1_Leave(sender As Object, e As EventArgs) Handles chpPrint1a1.Leave

    End Sub
End Class
