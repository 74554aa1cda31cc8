' Runs the document conversion screen. The user narrows a list of documents by person, date range
' and search text, ticks documents in dvDocumentos for conversion, and sees their products in
' dgvProdutos. Ticking a document first passes checks driven by dtConfigGeral keys 561 and 596,
' then records its Obs and Doc in the shared lists _DocsOBs and _DocsConversao and loads its
' products; unticking undoes those steps. The Load handler fills the configuration flags and the
' month range before its first Relaciona call, so later handlers find them set. Product rows are
' coloured by balance and numbered as they paint.
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Loguin.Entidades
Imports Solar.Core
Imports Key.Entidades
Imports Loguin.BLL
Imports Key.BLL
Imports Cadastro.BLL
Imports Key.LOG
Imports VIew.Cadastros
Imports Vendas.BLL.PreVendaBLL
Imports ChamaBoleto.BLL
Imports Key.EmpresaBLL
Imports Key.Entidades.Empresa
Imports Financeiro.BLL
Imports ImportarNFe.BLL
Imports NFe.Classes
Imports Wait.BLL
Imports Compras.BLL
Imports Key.Entidades.CrystalReportViewerSolar
Imports Key.BLL.DocEletronicoBLL

Partial Public Class frmConverte
    Inherits System.Windows.Forms.Form


#Region "Metodos"

    ''' <summary>
    ''' Runs for every click on a real document row, not only on the Converter column. The Finally
    ''' block always clears the wait label and recolours the product grid, including after an early
    ''' Exit Sub from one of the checks.
    ''' </summary>
    Private Sub dvDocumentos_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvDocumentos.CellClick
        Try
            If e.RowIndex >= 0 AndAlso Not Me.dvDocumentos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
                Me.Pb2.Visible = True
                lblAguarde.Text = "Aguarde... Relacionando itens do Documento !!!"
                Me.lblAguarde.Refresh()
                ' Only the Converter column toggles selection; clicks on other columns just
                ' refresh the detail panel at the end.
                If e.ColumnIndex = dvDocumentos.Columns("Converter").Index Then
                    ' The handler sets the check value itself. A False value here means the user
                    ' is choosing the document, and True means the user is dropping it.
                    Dim sFatu As Boolean = CBool(dvDocumentos.Rows(e.RowIndex).Cells("Converter").Value)
                    If sFatu = False Then ' Vai escolher Doc para Conversão

                        ' Regra para verificar se o documento em cancelamento pode ser convertido
                        If dvDocumentos.Rows(e.RowIndex).Cells("Status").Value.ToString = "CANCEL" Then
                            ' The check is forced back to False before the message so the row
                            ' never looks selected. The same is done for the key 561 check below.
                            dvDocumentos.Rows(e.RowIndex).Cells("Converter").Value = False
                            frmModalGlobal = New MetroMessageBox("Este já está CANCELADO", _
                                                                 "Não é possível converter um documento que se encontra CANCELADO.", 2, 0)
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If

                        ' Regra para verificar se Sistema permite reconvesão de um documento que já se encontra convertido...
                        ' Não existe implementação no sistema para desfazer convenção ou DESCONVERTER um Doc que já está CONVERTIDO.
                        Dim sFiltroOperacao As String = "CHAVE = 561"
                        ' Key 561 is read from the configuration table each time. If the key is
                        ' missing, VD.Count is 0 and reconversion is allowed.
                        Dim VD As New DataView(dtConfigGeral)
                        VD.RowFilter = sFiltroOperacao
                        If VD.Count > 0 Then
                            ' Blocks only when Dados parses to 1 and the trimmed Conv cell is "R".
                            ' For example, Dados "1" with Conv " R" blocks, while Dados "0" lets
                            ' the document through. A non-numeric Dados makes CInt throw, which
                            ' the outer Catch reports.
                            If CInt(VD(0).Row("Dados").ToString) = 1 AndAlso dvDocumentos.Rows(e.RowIndex).Cells("Conv").Value.ToString.Trim = "R" Then
                                dvDocumentos.Rows(e.RowIndex).Cells("Converter").Value = False
                                frmModalGlobal = New MetroMessageBox("Configuração em Chave do Sistema.", _
                                                                 "O Sistema foi configurado para NÃO permitir que documentos que já se encontram CONVERTIDOS sejam novamente CONVERTIDOS." & vbNewLine & "Você pode estar alterando o valor da chave de configuração 561 para contornar este problema.", 2, 0)
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                            End If
                        End If


                        ' Regra para AVISAR o usuário que ele está tentando converter um documento de proposta ou orçamento diretamente para Nota Fiscal.
                        If blProibepropostaParaNF Then
                            ' blProibepropostaParaNF comes from key 596 in the Load handler. The
                            ' block needs all three conditions: the flag set, a Doc starting with
                            ' "OR", and "NF" in the Class column of the first dtCOI row.
                            If ExtencaoSolar.Left(dvDocumentos.Rows(e.RowIndex).Cells("Doc").Value.ToString, 2) = "OR" Then
                                If dtCOI.Rows(0).Item("Class").ToString = "NF" Then
                                    frmModalGlobal = New MetroMessageBox("Não será possível escolher este documento", _
                                                                 "O Sistema foi configurado para não permitir que documentos do tipo Orçamento / proposta sejam diretamente convertidos em Nota Fiscal." & vbNewLine & "Isto pode ser manipulado pela chave de configuração 596.", 6, 0)
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                End If
                            End If
                        End If

                        ' Selection is committed only after every check above has passed. From
                        ' here the Obs text and Doc key enter the shared lists that the rest of
                        ' the form reads.
                        dvDocumentos.Rows(e.RowIndex).Cells("Converter").Value = True
                        'Selecionando OBs
                        If Not _DocsOBs.Contains(dvDocumentos.Rows(e.RowIndex).Cells("Obs").Value.ToString.Trim) Then
                            _DocsOBs.Add(dvDocumentos.Rows(e.RowIndex).Cells("Obs").Value.ToString.Trim)
                        End If
                        If Not _DocsOBs.Contains(dvDocumentos.Rows(e.RowIndex).Cells("Obs").Value.ToString.Trim) Then
                            _DocsOBs.Add(dvDocumentos.Rows(e.RowIndex).Cells("Obs").Value.ToString.Trim)
                        End If
                        ' _DocsConversao gets the Doc without a Contains check, so its entries
                        ' follow the tick/untick sequence. The untick branch removes one
                        ' occurrence per click.
                        _DocsConversao.Add(dvDocumentos.Rows(e.RowIndex).Cells("Doc").Value.ToString.Trim)
                        ' Loads this document's products, passing the emission date from DEmis and
                        ' the CCLifor code. Both are converted from their cell text, so an empty
                        ' or malformed cell throws into the Catch below.
                        RelacionaProdutos(dvDocumentos.Rows(e.RowIndex).Cells("Doc").Value.ToString.Trim, CDate(dvDocumentos.Rows(e.RowIndex).Cells("DEmis").Value.ToString.Trim), CInt(dvDocumentos.Rows(e.RowIndex).Cells("CCLifor").Value.ToString.Trim))

                    Else
                        ' Deselection mirrors the selection steps: Obs leaves _DocsOBs, the check
                        ' is cleared, and the Doc leaves _DocsConversao.
                        If _DocsOBs.Contains(dvDocumentos.Rows(e.RowIndex).Cells("Obs").Value.ToString.Trim) Then
                            _DocsOBs.Remove(dvDocumentos.Rows(e.RowIndex).Cells("Obs").Value.ToString.Trim)
                        End If
                        dvDocumentos.Rows(e.RowIndex).Cells("Converter").Value = False
                        If _DocsOBs.Contains(dvDocumentos.Rows(e.RowIndex).Cells("Obs").Value.ToString.Trim) Then
                            _DocsOBs.Remove(dvDocumentos.Rows(e.RowIndex).Cells("Obs").Value.ToString.Trim)
                        End If
                        _DocsConversao.Remove(dvDocumentos.Rows(e.RowIndex).Cells("Doc").Value.ToString.Trim)

                        ' blTable records which product table held rows, so that the same table is
                        ' rebound and totalled afterwards.
                        Dim blTable As Boolean = False

                        ' dtProdutos takes priority. dtRelacaoProdutos is cleaned only when
                        ' dtProdutos is empty.
                        If dtProdutos.Rows.Count > 0 Then ' Tabela com produtos que foram retirados
                            blTable = True
                            ' The loop bound is taken once at the start, and each pass removes at
                            ' most one row for this Doc. With 5 rows, of which 3 belong to the
                            ' Doc, the first three passes remove them and the last two find
                            ' nothing.
                            For i As Integer = 0 To Me.dtProdutos.Rows.Count - 1
                                Dim FiltraDados() As DataRow = dtProdutos.Select("Doc='" & dvDocumentos.Rows(e.RowIndex).Cells("Doc").Value.ToString.Trim & "'")
                                If FiltraDados.Count > 0 Then
                                    dtProdutos.Rows.Remove(FiltraDados(0))
                                End If
                            Next
                        Else
                            If dtRelacaoProdutos.Rows.Count > 0 Then ' Tabela com produtos relacionados
                                For i As Integer = 0 To Me.dtRelacaoProdutos.Rows.Count - 1
                                    Dim FiltraDados() As DataRow = dtRelacaoProdutos.Select("Doc='" & dvDocumentos.Rows(e.RowIndex).Cells("Doc").Value.ToString.Trim & "'")
                                    If FiltraDados.Count > 0 Then
                                        dtRelacaoProdutos.Rows.Remove(FiltraDados(0))
                                    End If
                                Next
                            End If
                        End If

                        ' Rebinds the grid to whichever table was cleaned and recomputes the total
                        ' from its VTot column.
                        If blTable Then
                            dgvProdutos.DataSource = dtProdutos
                            ' SUM over a table with no rows returns DBNull, whose text is empty.
                            ' That case shows 0,00; otherwise the sum is shown with two decimals.
                            Dim dblDadosSoma As String = dtProdutos.Compute("SUM(VTot)", Nothing).ToString()
                            If dblDadosSoma.Trim <> "" Then
                                Me.vTotProd.Text = FormatNumber(dblDadosSoma, 2)
                            Else
                                Me.vTotProd.Text = FormatNumber(0, 2)
                            End If
                        Else
                            dgvProdutos.DataSource = dtRelacaoProdutos
                            Dim dblDadosSoma As String = dtRelacaoProdutos.Compute("SUM(VTot)", Nothing).ToString()
                            If dblDadosSoma.Trim <> "" Then
                                Me.vTotProd.Text = FormatNumber(dblDadosSoma, 2)
                            Else
                                Me.vTotProd.Text = FormatNumber(0, 2)
                            End If
                        End If
                    End If
                End If

                ' Refreshes the detail area for the clicked row, whichever column was clicked and
                ' whichever branch ran.
                ObterDadosLinhaSelecionadaDetalhes(e.RowIndex)
            End If

        Catch ex As Exception
            lblAguarde.Text = ""
            Me.lblAguarde.Refresh()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            lblAguarde.Text = ""
            Me.lblAguarde.Refresh()
            VerificaDadosDataGridProdutos()
        End Try
    End Sub

    ''' <summary>
    ''' Styles the product grid. AutoGenerateColumns is switched off so that only the grid's defined
    ''' columns show when dtProdutos or dtRelacaoProdutos is bound. GridColor is set twice, and
    ''' Silver is the value that stays.
    ''' </summary>
    Private Sub PFormataGridViewProdutos()
        With Me.dgvProdutos
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub
    ''' <summary>
    ''' Colours the Saldo and Baixar cells of each product row by comparing the quantity with the
    ''' amount already taken, then updates the count labels. It is called after every document
    ''' click, product removal and form load.
    ''' </summary>
    Private Sub VerificaDadosDataGridProdutos()

        For i As Integer = 0 To dgvProdutos.Rows.Count - 1

            ' Reading stops at the first row whose CProd is empty, so rows after it keep their
            ' previous colours.
            If dgvProdutos.Rows(i).Cells("CProd").Value.ToString = "" Then
                Exit For
            End If

            Dim DQCom As Decimal = 0
            Dim DBaixado As Decimal = 0
            Dim DSaldo As Decimal = 0
            ' All three values are converted from text with CDec, so a blank or non-numeric cell
            ' raises an exception to the caller. Saldo is read but not used in the comparison.
            DQCom = CDec(dgvProdutos.Rows(i).Cells("QCom").Value.ToString)
            DBaixado = CDec(dgvProdutos.Rows(i).Cells("Retirado").Value.ToString)
            DSaldo = CDec(dgvProdutos.Rows(i).Cells("Saldo").Value.ToString)

            ' Green when there is still something to take, for example QCom 10 with Retirado 4.
            ' Red when nothing remains, for example QCom 10 with Retirado 10, or 10 with 12.
            If DQCom > DBaixado Then
                dgvProdutos.Rows(i).Cells("Saldo").Style.BackColor = Color.Green
                dgvProdutos.Rows(i).Cells("Baixar").Style.BackColor = Color.Green
            ElseIf Not DQCom > DBaixado Then
                dgvProdutos.Rows(i).Cells("Saldo").Style.BackColor = Color.Red
                dgvProdutos.Rows(i).Cells("Baixar").Style.BackColor = Color.Red
            End If
        Next
        ' An empty grid shows the no-products message; otherwise the result label shows the row
        ' count.
        If Me.dgvProdutos.RowCount = 0 Then
            Me.lblMensagemProdutos.Visible = True
            Me.lblResultProdutos.Visible = False
        Else
            Me.lblMensagemProdutos.Visible = False
            Me.lblResultProdutos.Visible = True
            Me.lblResultProdutos.Text = "Produtos Listados : " & Me.dgvProdutos.RowCount
        End If
    End Sub

    ''' <summary>
    ''' When the mouse leaves column 11 the image returns to lixeira16Preto. CellMouseEnter sets
    ''' lixeira16Vermeho on the same column, so the pair acts as a hover effect.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseLeave
        Try
            If e.RowIndex >= 0 AndAlso Not Me.dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
                ' Column 11 is addressed by index, so it must stay in that position in the grid's
                ' column order.
                If e.ColumnIndex = 11 Then
                    dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ' ---------------------------------------------
    ' Recalcula e recupera a seleção na grid total
    ' ---------------------------------------------
    Private Sub dgvProdutos_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit
        ' Remembers the edited cell and sets resetRow before Totalizador2 runs. The
        ' SelectionChanged that follows then moves the cursor one cell forward instead of leaving
        ' it where the grid puts it.
        If e.RowIndex >= 0 AndAlso Not Me.dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            resetRow = True
            currentRow = e.RowIndex
            currentCell = e.ColumnIndex
            Totalizador2()
        End If
    End Sub
    ''' <summary>
    ''' Acts only once after each CellEndEdit because resetRow is cleared first. It moves to the
    ''' next column, or to column 0 of the next row when the current cell is in the last column.
    ''' </summary>
    Private Sub dgvProdutos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvProdutos.SelectionChanged
        Try
            If resetRow Then
                resetRow = False
                If Me.dgvProdutos.CurrentCell.ColumnIndex <> (Me.dgvProdutos.Columns.Count - 1) Then
                    Me.dgvProdutos.CurrentCell = Me.dgvProdutos.Rows(currentRow).Cells(currentCell + 1)
                Else
                    ' On the last row, currentRow + 1 is out of range. The exception is swallowed
                    ' by the empty Catch, so the selection stays where the grid left it.
                    Me.dgvProdutos.CurrentCell = Me.dgvProdutos.Rows(currentRow + 1).Cells(0)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub dgvProdutos_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseEnter
        Try
            If e.RowIndex >= 0 AndAlso Not Me.dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
                If e.ColumnIndex = 11 Then
                    ' Shows the lixeira16Vermeho image while the pointer is over column 11;
                    ' CellMouseLeave puts lixeira16Preto back.
                    dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    Private Sub dgvProdutos_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellClick

        ' Both price boxes are reset before any checks, so a click on a header or on the new row
        ' leaves them at 0,00.
        Me.txtFiscal_.Text = "0,00"
        Me.txtFisico_.Text = "0,00"

        Try
            If e.RowIndex >= 0 AndAlso Not Me.dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then

                ' Both values use the regional default for decimal places. The first passes -1
                ' explicitly, and the second uses the default argument.
                Me.txtFiscal_.Text = FormatNumber(dgvProdutos.Rows(e.RowIndex).Cells("PFISCAL").Value, -1)
                Me.txtFisico_.Text = FormatNumber(dgvProdutos.Rows(e.RowIndex).Cells("PFISICO").Value)
                ' The double negative means this branch runs only for column 11, the image column.
                If Not e.ColumnIndex <> 11 Then
                    If Not Me.dgvProdutos.CurrentRow.IsNewRow Then
                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Produto ?", 5, 0)
                        frmModalGlobal.ShowDialog()
                        ' Yes continues to the removal below; No returns focus to the form and
                        ' leaves the row in place.
                        Select Case frmModalGlobal.DialogResult
                            Case Windows.Forms.DialogResult.Yes
                            Case Windows.Forms.DialogResult.No
                                Me.Select()
                                Exit Sub
                        End Select
                        ' Removes the grid row. Totalizador2 and VerificaDadosDataGridProdutos
                        ' then recompute the totals, colours and count label from the rows that
                        ' remain.
                        Me.dgvProdutos.Rows.RemoveAt(dgvProdutos.CurrentRow.Index)
                        Me.dgvProdutos.Refresh()
                        Totalizador2()
                        VerificaDadosDataGridProdutos()
                    End If
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Draws a row number in each row header after the row paints, padded with zeros to the digit
    ''' count of RowCount. For example, with 120 rows, the row at index 4 shows "005".
    ''' </summary>
    Private Sub dgvProdutos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvProdutos.RowPostPaint
        Try
            'Contaodo numero real das linhas
            Dim ContNumRow As String = (e.RowIndex + 1).ToString
            'zerando numero, se for necessario
            While ContNumRow.Length < dgvProdutos.RowCount.ToString.Length
                ContNumRow = "0" & ContNumRow
            End While
            'Mudando tamanho para enquadrar no grid
            Dim centralizador As SizeF = e.Graphics.MeasureString(ContNumRow, Me.Font)
            ' The header width only grows: it is widened when the text plus a 20-pixel margin does
            ' not fit, and never shrunk.
            If (dgvProdutos.RowHeadersWidth < centralizador.Width + 20) Then
                dgvProdutos.RowHeadersWidth = CInt(centralizador.Width + 20)
            End If
            'Cor do numero, mesma cor do forecolor da linha
            'OBS: poderia ser outra........
            Dim foreBrush As Brush = SystemBrushes.ControlText
            'Escrevendo Numero
            e.Graphics.DrawString(ContNumRow, Me.Font, foreBrush, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - centralizador.Height)) / 2)

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
#End Region

#Region "Eventos"

    ''' <summary>
    ''' Leaving either date picker reloads the document list with the new date range.
    ''' </summary>
    Private Sub dtInicio_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInicio.Leave
        Relaciona()
    End Sub
    Private Sub dtFim_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFim.Leave
        Relaciona()
    End Sub

    ''' <summary>
    ''' Searches the loaded document list for the first Doc containing the typed text, ignoring
    ''' case. It starts only once the text reaches the minimum length in key 61.
    ''' </summary>
    Private Sub SolarTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SolarTextBox1.TextChanged
        Try

            ' If key 61 is missing, the minimum stays 0 and every keystroke searches.
            Dim iMinimo As Integer = 0
            '------------------------------
            ' Filtro na chave 61
            '------------------------------
            Dim sFiltroOperacao As String = "CHAVE = 61"
            ' Filtro com DataView para a tabela de Configuração
            Dim VD As New DataView(dtConfigGeral)
            VD.RowFilter = sFiltroOperacao
            ' Verifica se tem algo
            If VD.Count > 0 Then
                iMinimo = CInt(VD(0).Row("Dados").ToString)
            End If

            ' With a minimum of 3, typing "AB" does nothing and "AB1" starts the search.
            If SolarTextBox1.Text.Trim.Length >= iMinimo Then
                ' Selection is cleared and the grid is reformatted before each search so that only
                ' the new match is highlighted.
                dvDocumentos.ClearSelection()
                PFormataGridViewDetalhes()
                For i = 0 To dvDocumentos.Rows.Count - 1
                    ' Rows with an empty first cell are skipped, so Doc is read only from filled
                    ' rows.
                    If dvDocumentos.Rows(i).Cells(0).Value IsNot Nothing Then
                        If dvDocumentos.Rows(i).Cells("Doc").Value.ToString.ToUpper.Contains(SolarTextBox1.Text.Trim.ToUpper) Then
                            dvDocumentos.Rows(i).Selected = True
                            dvDocumentos.FirstDisplayedScrollingRowIndex = i
                            dvDocumentos.Rows(i).Cells("Doc").Style.BackColor = Color.Orange
                            dvDocumentos.Rows(i).Cells("Doc").Style.ForeColor = Color.White
                            ' Only the first match is selected, scrolled to and coloured; later
                            ' matches are ignored.
                            Exit For
                        End If
                    End If
                Next
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Faturas", _
                                                "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & _
                                                txtParametro.Text.Trim & vbNewLine & _
                                                "Se o problema persistir." & vbNewLine & _
                                                "Informe ao Suporte.", 6, 0)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the document list as the person filter is typed, following the same key 61 minimum
    ''' length as the document search.
    ''' </summary>
    Private Sub txtParametro_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtParametro.TextChanged
        Try
            If txtParametro.Text.Trim = "" Then
                ' An empty filter replaces dtPessoa with a new, empty table, so Relaciona and the
                ' Enter lookup no longer see the previous person.
                dtPessoa = Nothing
                dtPessoa = New DataTable
            End If

            Dim iMinimo As Integer = 0
            '------------------------------
            ' Filtro na chave 61
            '------------------------------
            Dim sFiltroOperacao As String = "CHAVE = 61"
            ' Filtro com DataView para a tabela de Configuração
            Dim VD As New DataView(dtConfigGeral)
            VD.RowFilter = sFiltroOperacao
            ' Verifica se tem algo
            If VD.Count > 0 Then
                iMinimo = CInt(VD(0).Row("Dados").ToString)
            End If

            ' Clearing the box always reloads the list, even when key 61 sets a minimum above 0.
            If txtParametro.Text.Trim.Length >= iMinimo OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Faturas", _
                                                "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & _
                                                txtParametro.Text.Trim & vbNewLine & _
                                                "Se o problema persistir." & vbNewLine & _
                                                "Informe ao Suporte.", 6, 0)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Down moves focus into the document grid at its first cell. Enter resolves the typed text to
    ''' a person and reloads the list.
    ''' </summary>
    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            'laça
            Me.dvDocumentos.CurrentCell = Me.dvDocumentos.Rows(0).Cells(0)
            Me.dvDocumentos.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            Dim iCodPessoa As Integer = 0
            If txtParametro.Text.Trim <> "" Then
                Try
                    ' Val reads the leading digits of the first five characters, so "123AB" gives
                    ' 123. A code above 0 is looked up first.
                    If Val(ExtencaoSolar.Left(txtParametro.Text.Trim, 5)) > 0 Then
                        iCodPessoa = CInt(Val(ExtencaoSolar.Left(txtParametro.Text.Trim, 5)))
                        RelacaoPessoa(iCodPessoa, "")
                    End If
                    '-----------------------------------------------------------
                    ' Procura por LKPessoa senão encontrou de outra forma
                    '-----------------------------------------------------------
                    If dtPessoa.Rows.Count = 0 Then ' Alterado em 20/02/2018 para according com comtexto
                        ' The second lookup also needs a numeric prefix. It passes the whole text
                        ' and a code of 0 when the code lookup found nothing.
                        If Val(ExtencaoSolar.Left(txtParametro.Text.Trim, 5)) > 0 Then
                            RelacaoPessoa(0, txtParametro.Text.Trim)
                        End If
                    End If
                    ' When neither lookup filled dtPessoa, the search form opens. Relaciona runs
                    ' afterwards in every case, so the list follows whatever person ended up
                    ' selected.
                    If dtPessoa.Rows.Count = 0 Then
                        ChamaFormPesquisaPessoa()
                    End If
                    Relaciona()
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa()
            End If
        End If
    End Sub

    Private Sub frmConverte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Turns off the check for cross-thread control access, so controls can be touched from
        ' other threads without that exception.
        Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        Me.lblAguarde.Text = ""
        Me.lblAguarde.Refresh()
        ' Both grids are formatted and their state labels set before any data is loaded, so the
        ' empty-grid messages show first.
        PFormataGridViewDetalhes()
        PFormataGridViewProdutos()
        Me.VerificaDadosDataGrid()
        VerificaDadosDataGridProdutos()
        fade_in()
        Maximizar()
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim Vs As Version = My.Application.Info.Version()
            ' The company part depends on DadosEmpresaLogada. If reading it throws, the label
            ' falls back to the version alone.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try

        '-----------------------------
        ' Configurações Gerais
        '-----------------------------

        ' Filtro com DataView para a tabela de Configuração
        Dim DadosConfiguracao As New DataView(dtConfigGeral)

        ' Each key below is applied to the same DataView by changing RowFilter. A missing key
        ' leaves the matching field with its previous value.
        Dim sFiltroOperacao As String

        ' Filtro DataView para saber a condição da empresa perante Simples
        sFiltroOperacao = "CHAVE = 202"
        DadosConfiguracao.RowFilter = sFiltroOperacao
        If DadosConfiguracao.Count > 0 Then
            dblASimples = isNumero(DadosConfiguracao(0).Row("Dados").ToString)
        End If
        sFiltroOperacao = "CHAVE = 1107"
        DadosConfiguracao.RowFilter = sFiltroOperacao
        If DadosConfiguracao.Count > 0 Then
            sAlicPISN = isNumero(DadosConfiguracao(0).Row("Dados").ToString)
        End If
        sFiltroOperacao = "CHAVE = 1109"
        DadosConfiguracao.RowFilter = sFiltroOperacao
        If DadosConfiguracao.Count > 0 Then
            sAlicCOFINSN = isNumero(DadosConfiguracao(0).Row("Dados").ToString)
        End If
        sFiltroOperacao = "CHAVE = 213"
        DadosConfiguracao.RowFilter = sFiltroOperacao
        If DadosConfiguracao.Count > 0 Then
            ' Keys 213 and 204 both write dblagSTPadaro. When both exist, the value from key 204
            ' is the one kept.
            dblagSTPadaro = isNumero(DadosConfiguracao(0).Row("Dados").ToString)
        End If
        sFiltroOperacao = "CHAVE = 204"
        DadosConfiguracao.RowFilter = sFiltroOperacao
        If DadosConfiguracao.Count > 0 Then
            dblagSTPadaro = isNumero(DadosConfiguracao(0).Row("Dados").ToString)
        End If

        sFiltroOperacao = "CHAVE = 596"
        DadosConfiguracao.RowFilter = sFiltroOperacao
        If DadosConfiguracao.Count > 0 Then
            ' CBool on the text accepts numbers as well as True/False, so "0" turns the
            ' proposal-to-invoice block off and any other number turns it on. Text of neither kind
            ' throws, and this handler does not catch it.
            blProibepropostaParaNF = CBool(DadosConfiguracao(0).Row("Dados").ToString)
        End If
        cbotipo.SelectedIndex = 0
        Me.cboSituacao.SelectedIndex = 2
        ' Sets the default range to the current month. In March, for example, the range runs from
        ' the first to the last day of March.
        Me.dtInicio.Value = CDate(FormatDateTime(CDate(PrimeiroDiaMes(Date.Now)), DateFormat.ShortDate))
        Me.dtFim.Value = CDate(FormatDateTime(UltimoDiaMes(dtInicio.Value), DateFormat.ShortDate))

        ' Runs after all flags and dates are set, so the first listing uses the current month
        ' range and the chosen combo indexes. tm1 is started only after this.
        Relaciona()
        tm1.Enabled = True

    End Sub

#End Region

End Class
