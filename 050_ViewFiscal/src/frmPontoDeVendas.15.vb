' Handles the point-of-sale screen's events: taking payment, switching configuration key 608
' between "1" and "2", and keyboard shortcuts. btnReceber copies the form's shared state (config
' table, paths, user, company, connection) into a receipt form. When that form reports data, it
' starts recording the sale with IniciaGravacao and resets the screen with Padrao. Both option
' handlers write key 608 and then reload dtConfigGeral and dv, so later reads see the new value.
' KeyDown maps function keys to buttons and handlers, and F2 edits a row's quantity and recomputes
' its line total and the grid.
Imports Solar.Core
Imports Loguin.Entidades
Imports Key.Entidades
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.EmpresaBLL
Imports Financeiro.Entidade
Imports Financeiro.BLL
Imports Cadastro.BLL.Cadastro_PessoaEnderecoBO
Imports Cadastro.Entidades.Cadastro_EmpresaEnderecoVO
Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

#Region "AMBIENTE DO FORMULARIO"
    'BLOCO 1  DECLARAÇOES DE VARIAVIES DO FORMULARIO

#End Region

#Region "EVENTOS"

    Private Sub btnReceber_Click(sender As Object, e As EventArgs) Handles btnReceber.Click
        ' A total that parses to zero or less blocks payment. Any wait screen is closed first, and
        ' then the warning is shown.
        If isNumero(txtVTotal.Text.Trim) <= 0 Then
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Esta certo disso ?", "Seu documento não tem um valor Total !!!", TipoIcone.atencao, TipoBotao.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            ' Disposes a previous receipt form that still holds data. Any exception, such as the
            ' one thrown when oFormRecebimento is Nothing on first use, is swallowed, and a fresh
            ' form is created below either way.
            Try
                If oFormRecebimento.temDados Then
                    oFormRecebimento.Dispose()
                    oFormRecebimento = Nothing
                    oFormRecebimento = New frmRecebimentoPDV
                End If
            Catch ex As Exception

            End Try

            oFormRecebimento = New frmRecebimentoPDV
            ' This is assigned through the class name rather than oFormRecebimento, so it targets
            ' a shared member or the default instance.
            frmRecebimentoPDV.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            oFormRecebimento.dtConfigGeral = dtConfigGeral
            oFormRecebimento._pathApp = _pathApp
            oFormRecebimento.executavelUninfe = executavelUninfe
            oFormRecebimento.permissaoUsuario = permissaoUsuario
            oFormRecebimento.usuario = usuario
            oFormRecebimento.DadosEmpresaLogada = DadosEmpresaLogada
            oFormRecebimento.LinhaConexao = LinhaConexao
            oFormRecebimento.ShowInTaskbar = True
            ' Cleared before the dialog opens, so a True value afterwards can only have been set
            ' by the receipt form during ShowDialog.
            oFormRecebimento.temDados = False
            ' Rounds the total to two decimals in the current culture's format; for example, 12.5
            ' becomes "12.50".
            oFormRecebimento.txtValordocumento.Text = FormatNumber(isNumero(txtVTotal.Text.Trim), 2)
            oFormRecebimento.dtEmissao = dtEmis.Value.ToString

            oFormRecebimento.ShowDialog()

            If oFormRecebimento.temDados Then
                ' Padrao resets the screen only when recording started, so on failure the sale
                ' stays on screen.
                Dim iniciou As Boolean = IniciaGravacao()
                If iniciou Then
                    Padrao()
                End If
            End If

        End If

    End Sub


    Private Sub optZeus_Click(sender As Object, e As EventArgs) Handles optZeus.Click
        Dim objNfe As New AlterarValorKey_SysBo
        ' Writes "2" into key "608". A failed write raises an exception instead of reloading.
        Dim GravouOK As Boolean = objNfe.AlterarValorKey_Sys("2", "608")
        If Not GravouOK Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")

        Dim objKeySys As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        ' Reloads the whole configuration table, and dv is rebuilt over it, so lookups see the
        ' changed key.
        dtConfigGeral = objKeySys.ObterDadosChave("", "")
        objKeySys = Nothing
        objNfe = Nothing
        GC.Collect()
        dv = New DataView(dtConfigGeral)
        objNfe = Nothing
        GC.Collect()
    End Sub

    Private Sub optUninfe_Click(sender As Object, e As EventArgs) Handles optUninfe.Click
        Dim objNfe As New AlterarValorKey_SysBo
        ' Same flow as optZeus_Click, but writes "1" into key "608".
        Dim GravouOK As Boolean = objNfe.AlterarValorKey_Sys("1", "608")
        If Not GravouOK Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")

        Dim objKeySys As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = objKeySys.ObterDadosChave("", "")
        objKeySys = Nothing
        objNfe = Nothing
        GC.Collect()
        dv = New DataView(dtConfigGeral)
        objNfe = Nothing
        GC.Collect()
    End Sub


    Private Sub picImgProduto_Click(sender As Object, e As EventArgs) Handles picImgProduto.Click
        ' Clicking the product image reuses PictureBox3's click handler.
        PictureBox3_Click(Nothing, Nothing)
    End Sub

    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click

    End Sub

    Private Sub frmPontoDeVendas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            If dgvProdutos.Rows.Count > 0 Then
                ' 99999 is treated as "no row chosen", so F2 then edits the last row.
                If qRowSelecionada = 99999 Then
                    qRowSelecionada = dgvProdutos.RowCount - 1
                End If
                frmModalGlobalImput = New MetroImputBox("Informe a quantidade  ", " Linha : " & CStr(qRowSelecionada + 1), "", "")
                frmModalGlobalImput.ShowDialog()
                If frmModalGlobalImput.Text.Trim <> "" Then
                    ' Empty input leaves the row untouched. The quantity is rounded to four
                    ' decimals, and values of zero or below are ignored.
                    Dim qPedida As Double = FormatNumber(isNumero(frmModalGlobalImput.Text.Trim), 4)
                    If qPedida > 0 Then
                        dgvProdutos.Rows(qRowSelecionada).Cells("qCom").Value = qPedida
                        dgvProdutos.Rows(qRowSelecionada).Cells("qTrib").Value = qPedida
                        ' Line total = unit price × quantity − discount + other charges, rounded
                        ' to two decimals; for example, 3 × 2.50 − 1.00 + 0.50 = 7.00.
                        dgvProdutos.Rows(qRowSelecionada).Cells("vProd").Value = FormatNumber((isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vUnCom").Value.ToString) * isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("qCOM").Value.ToString)) - isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vDesc").Value.ToString) + isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vOutro").Value.ToString), 2)
                        ' Grid totals are recomputed after the row changes, and then Timer1 is
                        ' started.
                        recalculaGrid()
                        Timer1.Enabled = True
                    End If
                End If
            End If
        End If
        ' F3 to F11 and Ctrl+F forward to existing buttons or label handlers, so each shortcut
        ' behaves like its click.
        If e.KeyCode = Keys.F3 Then btnCancelarItem.PerformClick()
        If e.KeyCode = Keys.F4 Then SolarUIButton1.PerformClick()
        If e.KeyCode = Keys.F5 Then btnLimpar.PerformClick()
        If e.KeyCode = Keys.F6 Then btnPesquisar.PerformClick()
        If e.KeyCode = Keys.F10 Then btnReceber.PerformClick()
        If e.KeyCode = Keys.F7 Then Label18_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F11 Then Label15_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F9 Then Label16_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F8 Then Label17_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F AndAlso e.Control Then
            Label29_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.F12 Then
            ' Reprinting needs a searched, already-emitted document; otherwise only an explanatory
            ' message is shown.
            If blPesquisando Then
                ImprimirDocumento(True)
            Else
                frmModalGlobal = New MetroMessageBox("Buscar um Documento antes.", "Este recurso só está habilitado para documentos já EMITIDOS e autorizados." & vbCrLf & "Então pesquise um documento para iniciar a impressão dele !!!", TipoIcone.informacao, TipoBotao.Ok, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If

    End Sub

#End Region

End Class
