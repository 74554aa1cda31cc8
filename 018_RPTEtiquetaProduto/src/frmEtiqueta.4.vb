' Collects the products for label printing into the dgEtiqueta grid, either from a purchase
' invoice looked up by number and supplier, or one product code at a time. The invoice search
' loads the entry header into dtEntrada and its items into dtProdutosEntrada. The items table is
' bound to the grid, and deleting a row swaps in a new table and rebinds it. Printing comes last:
' btnGravar first checks the marking with VerificaMarcado, then calls the print routine for each
' checked label-layout option. The option radio buttons switch which text box accepts typing, so
' only one input mode is active at a time.
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Compras.BLL.ObterRelacaoComprasBo

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class frmEtiqueta
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Business objects are created for each search and set to Nothing in its Finally block, so they
  ''' hold nothing between searches.
  ''' </summary>
  Dim _ObterRelacaoEntradas As Compras.BLL.ObterRelacaoComprasBo
  Dim _ObterProdutosEntrada As Vendas.BLL.ObterRelacaoProdutosDocumentoBo
    ''' <summary>
    ''' dtEntrada holds the invoice headers that match the number typed. More than one row means the
    ''' same invoice number exists for several suppliers.
    ''' </summary>
    Dim dtEntrada As System.Data.DataTable
    ''' <summary>
    ''' dtProdutosEntrada is the table bound to dgEtiqueta. The Delete-key handler replaces it with
    ''' the table returned after a row is removed.
    ''' </summary>
    Dim dtProdutosEntrada As System.Data.DataTable

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' These layout options are read only by btnGravar_Click to choose a print routine.
  ''' </summary>
  Friend WithEvents optZebra_3x35_3X As System.Windows.Forms.RadioButton
  Friend WithEvents barras0310X0170X6 As System.Windows.Forms.RadioButton
  Friend WithEvents optzebra33x22 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Searches by invoice number and fills the grid with its items. It only runs when invoice mode
    ''' is selected, not product-registry mode.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If optCadastro.Checked Then
            frmModalGlobal = New MetroMessageBox("Faça a escolha correta.", "Esta não é a Escolha Certa, visto que escolheu  gerar Etiquetas a partir de uma Nota Fiscal de Compra.", ModalGlobaltipo.Information, ModalGlobalBotoes.Ok)
            frmModalGlobal.ShowDialog()
            Exit Sub

        End If

        Try

            ' Val parses the leading number, so "12abc" gives 12 and an empty box gives 0.
            ' Negatives are clamped to 0, and 0 is passed as the supplier filter.
            Dim lCLiFor As Integer = Val(txtCClifor.Text.Trim)
            If lCLiFor <= 0 Then lCLiFor = 0

' Jump target used after the user supplies a supplier code, so both queries run again with the
' narrower filter.
TentarNovamente:


            _ObterRelacaoEntradas = New Compras.BLL.ObterRelacaoComprasBo
            dtEntrada = _ObterRelacaoEntradas.ObterRelacaoCompras(Nothing, Nothing, Compras.BLL.ObterRelacaoComprasBo.oQueBuscar.NotaFiscal, txtNota.Text.Trim, lCLiFor, True, 0, "", Nothing, "", "", "", 0, "", "", "DEmis", "")
            ' An empty header result is raised as ObterRelacaoComprasExceptions, which the first
            ' Catch turns into the "no result" message.
            If dtEntrada.Rows.Count = 0 Then Throw New Compras.BLL.ObterRelacaoComprasExceptions

            _ObterProdutosEntrada = New Vendas.BLL.ObterRelacaoProdutosDocumentoBo
            dtProdutosEntrada = _ObterProdutosEntrada.ObterRelacaoProdutosDocumentos(txtNota.Text.Trim, Nothing, Nothing, lCLiFor, 0, 0, 0, 0, "", "", False, "E", Nothing)

            If dtProdutosEntrada.Rows.Count = 0 Then
                Throw New Compras.BLL.ObterRelacaoComprasExceptions("Não encontramos produtos para este documento pesquisado.")
            Else
                Dim iProcura As Integer = 0

                ' An invoice number shared by several suppliers cannot be resolved to one item
                ' list, so a supplier code is requested before anything is bound.
                If dtEntrada.Rows.Count > 1 Then
                    While True
                        frmModalGlobalImput = New MetroImputBox("Informe ", "UM FORNECEDOR", "Você precisa informar um CÓDIGO de Fornecedor" & vbNewLine & "Porque existe mais de uma Nota Fiscal com este número:" + txtNota.Text.Trim, "")
                        frmModalGlobalImput.ShowDialog()
                        ' Each empty answer counts as one try, and the third empty answer abandons
                        ' the search. That Exit Sub is inside Try, so the Finally block still
                        ' runs.
                        If frmModalGlobalImput.Text = "" Then
                            iProcura += 1
                            If iProcura >= 3 Then
                                frmModalGlobal = New MetroMessageBox("Tentativas Esgotadas.", "Parece que você não tem certeza do que está fazendo." & vbNewLine & "Vamos interromper o processo", ModalGlobaltipo.Information, ModalGlobalBotoes.Ok)
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                            End If
                        Else
                            Exit While
                        End If
                    End While
                    ' The text is converted implicitly to Integer. Non-numeric text raises a
                    ' conversion exception, which is reported by the generic "Erro Inesperado"
                    ' handler.
                    lCLiFor = frmModalGlobalImput.Text
                    GoTo TentarNovamente
                Else
                    dgEtiqueta.DataSource = dtProdutosEntrada
                    ' Rows are prepared in grid order until the first row whose CProd is not
                    ' positive; the loop stops there.
                    For i As Integer = 0 To dgEtiqueta.RowCount - 1
                        If Val(dgEtiqueta.Rows(i).Cells("CProd").Value) > 0 Then
                            ' The label count starts as the item quantity formatted with two
                            ' decimals, for example 3 becomes 3 followed by two zero decimals in
                            ' the current culture's format.
                            dgEtiqueta.Rows(i).Cells("Etiquetas").Value = FormatNumber(dgEtiqueta.Rows(i).Cells("Quant").Value, 2)
                            ' Blank prices get the text "0,00" so later steps find a value in both
                            ' price columns.
                            If dgEtiqueta.Rows(i).Cells("Venda").Value Is Nothing Then dgEtiqueta.Rows(i).Cells("Venda").Value = "0,00"
                            If dgEtiqueta.Rows(i).Cells("VVista").Value Is Nothing Then dgEtiqueta.Rows(i).Cells("VVista").Value = "0,00"
                        Else
                            Exit For
                        End If
                    Next
                End If
            End If
        Catch ex As Compras.BLL.ObterRelacaoComprasExceptions
            frmModalGlobal = New MetroMessageBox("Não encontramos resultado para sua pesquisa.", "Você precisa informar uma nota fiscal de Entrada que tenha sido lançada no sistema.", ModalGlobaltipo.Information, ModalGlobalBotoes.Ok)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, ModalGlobaltipo.Warning, ModalGlobalBotoes.Ok)
            frmModalGlobal.ShowDialog()
        Finally
      ' Runs on every path, including errors and the abandoned supplier prompt, so the grid state
      ' is always rechecked after a search.
      VerificaDadosDataGrid()

            _ObterProdutosEntrada = Nothing
            _ObterRelacaoEntradas = Nothing
            GC.Collect()
        End Try

    End Sub

  ''' <summary>
  ''' The print checks are independent Ifs rather than ElseIf, so every checked option runs its own
  ''' routine in the order written.
  ''' </summary>
  Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If VerificaMarcado() = False Then Exit Sub

        If optZebra_5x25_2X.Checked Then IoptZebra_5x25_2X()                '//Etiqueta 5 x 2,5 - 2 Carreiras
        If optZebra_4x8_8X.Checked Then optZebra_4x8_1X()
        If optZebra_3x4_3X.Checked Then IoptZebra_3x4_3X()                '//Etiqueta 3 x 4 - 3 Carreiras
        If optBAR6103103.Checked Then IoptCB_630x310_3X(0)               '//Etiqueta 6,1 x 3,1
        If optZebra_5x3_2X.Checked Then IoptZebra_5x3_2X()                '//Etiqueta 5x3 - 2 Carreiras
        If optZebra_3x35_3X.Checked Then IoptZebra_3x4_35X()
        If optzebra33x22.Checked Then IoptZebra_33x22()
        ' The condition is true when any of barras0310X0170X6, barras0400X0200X5 or
        ' barras0450X0106X4 is checked. All three share the routine called with argument 1, while
        ' optBAR6103103 calls it with 0.
        If Not (barras0310X0170X6.Checked = False AndAlso barras0400X0200X5.Checked = False) OrElse barras0450X0106X4.Checked Then IoptCB_630x310_3X(1)               '//Etiqueta 6,1 x 3,1
  End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Only Enter acts. A non-empty code is looked up directly, and an empty box opens the product
    ''' search form.
    ''' </summary>
    Private Sub txtCprod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCprod.KeyDown
        If e.KeyCode <> Keys.Return Then Exit Sub

        If txtCprod.Text.Trim <> "" Then
            Try
                ' Only the first five characters are read as the code, so "00123ABC" gives 123.
                ' Text with no leading number falls back to the search form.
                If Val(ExtencaoSolar.Left(txtCprod.Text.Trim, 5)) > 0 Then
                    sCprod = Val(ExtencaoSolar.Left(txtCprod.Text.Trim, 5))
                    DadosDoProduto()
                Else
                    ChamaFormPesquisaProduto()
                    DadosDoProduto()
                End If
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, ModalGlobaltipo.Warning, ModalGlobalBotoes.Ok)
                frmModalGlobal.ShowDialog()
            End Try
        Else
            ChamaFormPesquisaProduto()
            DadosDoProduto()
        End If
        ' Button2's click logic is called directly with null arguments after every lookup attempt,
        ' including one that reported an error in the Catch.
        Button2_Click(Nothing, Nothing)
    txtCprod.Focus()

  End Sub

  Private Sub txtNota_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNota.TextChanged

    End Sub

  ''' <summary>
  ''' Delete removes the current item from the label list after confirmation. The grid's placeholder
  ''' new row is ignored.
  ''' </summary>
  Private Sub dgEtiqueta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgEtiqueta.KeyDown

        If e.KeyCode <> Keys.Delete Then Exit Sub
        If dgEtiqueta.CurrentRow.IsNewRow Then Exit Sub

    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir esta Etiqueta da Relação ?", ModalGlobaltipo.Question, ModalGlobalBotoes.Ok)
    frmModalGlobal.ShowDialog()
    ' Only a No result cancels; any other dialog result goes on to the deletion.
    Select Case frmModalGlobal.DialogResult
      Case Windows.Forms.DialogResult.No
        Me.Select()
        Exit Sub
    End Select

    Try
      ' The row is found by a filter on its trimmed product code, for example CProd 123 gives
      ' CPROD = '123'. The returned table becomes the grid's data source.
      dtProdutosEntrada = dtEtiqueta.DeletarLinhaDataTable("CPROD = '" & dgEtiqueta.Rows(dgEtiqueta.CurrentRow.Index).Cells("CProd").Value.ToString.Trim & "'")
      dgEtiqueta.DataSource = dtProdutosEntrada
    Catch ex As Cadastro.BLL.ExcluirDadosTelefoneClienteExceptions
      frmModalGlobal = New MetroMessageBox("Não foi possível Deletar a ETIQUETA Selecionada.", ex.Message, ModalGlobaltipo.Warning, ModalGlobalBotoes.Ok)
      frmModalGlobal.ShowDialog()
    Catch ex As Exception
      frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, ModalGlobaltipo.Warning, ModalGlobalBotoes.Ok)
      frmModalGlobal.ShowDialog()
    Finally
      ' Focus goes back to the input box of the active mode so the user can keep entering items.
      If optCadastro.Checked Then
      txtCprod.Focus()
      Else
          txtNota.Focus()
      End If
    VerificaDadosDataGrid()
    End Try

  End Sub

  Private Sub chkReferencia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReferencia.Click
    ' Together with chkInterno_Click, this keeps the reference and internal-code checkboxes
    ' mutually exclusive, while still allowing both to be unchecked.
    If chkReferencia.Checked Then chkInterno.Checked = False
  End Sub

  Private Sub chkInterno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkInterno.Click
    If chkInterno.Checked Then chkReferencia.Checked = False
  End Sub

  Private Sub NsControlButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
    Me.WindowState = FormWindowState.Minimized
  End Sub

  Private Sub NsControlButton1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
    Me.Close()
  End Sub


    Private Sub optNota_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optNota.CheckedChanged

  End Sub

  ''' <summary>
  ''' Enter in the invoice box runs the same search as Button3, then selects the text so the next
  ''' number replaces it.
  ''' </summary>
  Private Sub txtNota_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNota.KeyDown
    If e.KeyCode <> Keys.Return Then Exit Sub
    Button3_Click(Nothing, Nothing)
    txtNota.SelectAll()
    txtNota.Focus()
  End Sub

    Private Sub optCadastro_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCadastro.CheckedChanged

  End Sub

  Private Sub optNota_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optNota.Click
        ' Invoice mode blocks typing in the product box and opens the invoice box;
        ' optCadastro_Click does the reverse.
        If optNota.Checked Then
            txtCprod.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Sim
            txtNota.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Não
            txtNota.Focus()
        Else
            txtCprod.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Não
            txtNota.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Sim
        End If
    End Sub

    Private Sub txtCClifor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCClifor.TextChanged

    End Sub

    Private Sub optZebra_3x4_3X_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optZebra_3x4_3X.CheckedChanged

    End Sub

    Private Sub barras0310X0170X6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barras0310X0170X6.CheckedChanged

    End Sub

    Private Sub optCadastro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCadastro.Click
        If optCadastro.Checked Then
            txtCprod.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Não
            txtNota.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Sim
            txtCprod.Focus()
        Else
            txtCprod.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Sim
            txtNota.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Não
        End If
    End Sub

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Designer-managed components are released only on an explicit dispose. The base Form dispose
    ' runs even if that release throws.
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub
End Class
