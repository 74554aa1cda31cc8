' Handles the grid interaction of the boleto remittance and return form. It numbers the row
' headers of three grids, lets the user tick documents, banks and return entries, and keeps the
' totals and counters in step with those ticks. Clicking a return entry in dvRetorno looks up its
' matching receivable through ObterRelacaoContasAReceberBo, copies the found ids into the row,
' decides whether the row should be written off, and then re-sums the ticked values and recounts
' the ticks. Clicking a bank in dgbancos keeps a single bank ticked, derives _tipCobranca from the
' bank name, and then calls DadosCorrentista, Relaciona and UltimaRemessabancoSelecionado in that
' order. In dvDocumentos a date picker is laid over column index 5 to edit due dates, and a header
' checkbox ticks all rows; both paths end in ClicarNoGrid, which refreshes txtSelecionado.
Imports System.Data.OleDb
Imports Solar.Extencao
Imports Solar.Core
Imports BoletoBancario
Imports System.Math
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Windows
Imports Solar.Windows.FUNCOES
Imports Solar.Botoes
Imports BoletoBancario.Boleto.Enumeradores
Imports Extencoes_Solar
Imports RetornoBoleto.EnumModel
Partial Public Class frmRemessaBoleto
    Inherits System.Windows.Forms.Form


#Region "Financeiro"

    'conbta a receber
#End Region

#Region "PreparaçÃo Grid Documentos"





    ''' <summary>
    ''' Draws a 1-based row number in the row header, zero-padded to the digit count of RowCount, so
    ''' with 120 rows the row at index 4 is drawn as "005". The header width only ever grows, to the
    ''' measured text width plus 20 pixels, so it does not shrink when rows are removed. The text is
    ''' drawn 15 pixels in from the row's left edge and centred vertically.
    ''' </summary>
    Private Sub dvDocumentos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dvDocumentos.RowPostPaint
        Try
            ' numerador do gride 
            Dim strRowNUmber As String = (e.RowIndex + 1).ToString()
            While strRowNUmber.Length < dvDocumentos.RowCount.ToString().Length
                strRowNUmber = "0" + strRowNUmber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNUmber, Me.Font)

            If dvDocumentos.RowHeadersWidth < CInt((size.Width + 20)) Then
                dvDocumentos.RowHeadersWidth = CInt((size.Width + 20))
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNUmber, Me.Font, b, e.RowBounds.Location.X + 15, _
                e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)
        Catch ex As Exception
            ' RowPostPaint fires for each painted row, so an error that keeps recurring can raise
            ' one modal box per painted row.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroButton.Close, MetroModalSize.Small)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Same numbering as dvDocumentos_RowPostPaint, applied to the bank grid and padded against
    ''' dgbancos.RowCount.
    ''' </summary>
    Private Sub dgbancos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgbancos.RowPostPaint
        Try
            ' numerador do gride 
            Dim strRowNUmber As String = (e.RowIndex + 1).ToString()
            While strRowNUmber.Length < dgbancos.RowCount.ToString().Length
                strRowNUmber = "0" + strRowNUmber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNUmber, Me.Font)

            If dgbancos.RowHeadersWidth < CInt((size.Width + 20)) Then
                dgbancos.RowHeadersWidth = CInt((size.Width + 20))
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNUmber, Me.Font, b, e.RowBounds.Location.X + 15, _
                e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroButton.Close, MetroModalSize.Small)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Same numbering applied to the return grid: with 9 rows the numbers have a single digit,
    ''' while with 10 rows the first row reads "01".
    ''' </summary>
    Private Sub dvRetorno_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dvRetorno.RowPostPaint
        Try
            ' numerador do gride 

            Dim strRowNUmber As String = (e.RowIndex + 1).ToString()
            While strRowNUmber.Length < dvRetorno.RowCount.ToString().Length
                strRowNUmber = "0" + strRowNUmber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNUmber, Me.Font)

            If dvRetorno.RowHeadersWidth < CInt((size.Width + 20)) Then
                dvRetorno.RowHeadersWidth = CInt((size.Width + 20))
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNUmber, Me.Font, b, e.RowBounds.Location.X + 15, _
                e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroButton.Close, MetroModalSize.Small)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub


    'Começa aqui
    Private Sub dvRetorno_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvRetorno.CellClick
        ' Only real data cells react; header clicks (RowIndex -1), row-header clicks (ColumnIndex
        ' -1) and the new-row placeholder are ignored. Whatever column is clicked becomes the
        ' search field for SolarTextBox2, so any click also changes what the search filters on.
        If e.RowIndex >= 0 AndAlso dvRetorno.Rows(e.RowIndex).IsNewRow = False AndAlso e.ColumnIndex >= 0 Then
            campoFiltroRetorno = e.ColumnIndex
            SolarTextBox2.WaterMarkText = "Buscar no Resultato por " & dvRetorno.Columns(campoFiltroRetorno).HeaderText

            Dim Selecionado As Double = 0
            Dim liquido As Double = 0
            Dim valorTarifa As Double = 0

            ' Both totals are cleared to 0 before being recalculated. If the click is outside
            ' column index 11 they stay at 0, while the Finally block still recounts the ticks.
            txtBaixaSelecionado.Text = Selecionado
            txtBaixaLiquido.Text = Selecionado

            If dvRetorno.RowCount > 0 Then
                Try
                    'Executo quando clicar no campo que tem check
                    If e.ColumnIndex = 11 Then
                        ' Only a click in column index 11 toggles Baixar and recalculates the
                        ' totals. The toggle happens before the lookup below, so the lookup can
                        ' overwrite it while the row has no linked receivable yet.
                        linhaSelecionada = 0
                        'Separa as linhas
                        If dvRetorno.Rows(e.RowIndex).Cells("Baixar").Value = False Then
                            dvRetorno.Rows(e.RowIndex).Cells("Baixar").Value = True
                        Else
                            If dvRetorno.Rows(e.RowIndex).Cells("Baixar").Value = True Then
                                dvRetorno.Rows(e.RowIndex).Cells("Baixar").Value = False
                            End If
                        End If
                        ' The fee is read from the clicked row only, rounded to two decimals, and
                        ' later subtracted once from the sum of all ticked rows.
                        valorTarifa = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dvRetorno.Rows(e.RowIndex).Cells("Tarifa").Value.ToString()), 2)
                        For l = 0 To dvRetorno.RowCount - 1
                            ' The lookup works on the clicked row's cells and needs a non-blank
                            ' nossonumero, TemAR equal to "N" and a non-blank SeuNumero; a blank
                            ' nossonumero ends the loop. A match sets TemAR to "S", so later
                            ' clicks on that row skip the lookup and keep the toggled value.
                            If dvRetorno.Rows(e.RowIndex).Cells("nossonumero").Value.ToString.Trim <> "" Then
                                If dvRetorno.Rows(e.RowIndex).Cells("TemAR").Value.ToString.Trim = "N" Then
                                    If dvRetorno.Rows(e.RowIndex).Cells("SeuNumero").Value.ToString.Trim <> "" Then
                                        Dim Serie As String = ""
                                        Dim Vencimento As String = ""
                                        Dim Pessoa As String = ""
                                        Dim valorDocumento As Double = 0
                                        Serie = ""
                                        ' Serie keeps only the digits of SeuNumero. When those
                                        ' digits evaluate to zero, including when there are none,
                                        ' Serie is blanked before being passed to the lookup.
                                        Serie = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(dvRetorno.Rows(e.RowIndex).Cells("SeuNumero").Value.ToString.Trim)
                                        If Val(Serie) = 0 Then
                                            Serie = ""
                                        End If
                                        ' Vencimento is normalised to a short date string. Pessoa
                                        ' is the first 7 characters of the trimmed Pessoa cell,
                                        ' trimmed again.
                                        Vencimento = FormatDateTime(dvRetorno.Rows(e.RowIndex).Cells("Vencimento").Value.ToString.Trim, DateFormat.ShortDate)
                                        Pessoa = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(dvRetorno.Rows(e.RowIndex).Cells("Pessoa").Value.ToString.Trim, 7).Trim()
                                        valorDocumento = dvRetorno.Rows(e.RowIndex).Cells("Valor").Value.ToString

                                        _ObterRelacaoContasAReceber = New Financeiro.BLL.ObterRelacaoContasAReceberBo
                                        ' The same date is passed as both start and end, so the
                                        ' query is bounded to that one due date, together with the
                                        ' document value and the extracted series. Only the first
                                        ' returned row is used.
                                        Dim dt As DataTable = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(0, Pessoa, "",
                                                                                        Vencimento,
                                                                                        Vencimento,
                                                                                        0, "", "", Nothing, Nothing, Nothing, valorDocumento, "S", "S", "", "", "",
                                                                                       0, "DVenc", 0, Nothing, 0, "", False, "", Serie, True,
                                                                                       0, 0, 0, 0, True, False, Nothing, False)

                                        'Deve Receber os mesmo valores
                                        '   ControleProduto Quando for vazio não tras nada
                                        'documento quando for vazio não tras nada
                                        'servicoBusca quando for vazio não tras nada
                                        'paramentro1Busca Quando for vazio não tras nada
                                        'paramentro2Busca Quando for vazio não tras nada
                                        'codigo do cliente Será onome
                                        'codigo do fronecedor  Será onome
                                        'Pessoa quando for vazio não tras nada
                                        'Exata quando for vazio não tras nada
                                        'Documento 
                                        'Tipo de lancamento ELe jaja está no contas a receber

                                        '  Tenta achar o Doc um a um pelo Seu numero
                                        If dt.Rows.Count > 0 Then
                                            ' On a match, the receivable's ID, client, account,
                                            ' document, origin number, form, due date and cost
                                            ' centre are copied into grid columns. nossonumero is
                                            ' reduced to the digits of Origem2, while NNUMERO
                                            ' keeps Origem2 as it is. CInt on ID, CClifor, CConta
                                            ' or CCusto throws if that column is empty, which
                                            ' skips the totals but not the Finally recount.
                                            dvRetorno.Rows(e.RowIndex).Cells("TemAR").Value = "S"
                                            dvRetorno.Rows(e.RowIndex).Cells("nossonumero").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(dt.Rows(0)("Origem2").ToString())
                                            dvRetorno.Rows(e.RowIndex).Cells("IDAR").Value = CInt(dt.Rows(0)("ID").ToString())
                                            dvRetorno.Rows(e.RowIndex).Cells("idCClifor").Value = CInt(dt.Rows(0)("CClifor").ToString())
                                            dvRetorno.Rows(e.RowIndex).Cells("CConta").Value = CInt(dt.Rows(0)("CConta").ToString())
                                            dvRetorno.Rows(e.RowIndex).Cells("Doc").Value = dt.Rows(0)("Doc").ToString()
                                            dvRetorno.Rows(e.RowIndex).Cells("NNUMERO").Value = dt.Rows(0)("Origem2").ToString()
                                            dvRetorno.Rows(e.RowIndex).Cells("Forma").Value = dt.Rows(0)("Forma").ToString()
                                            dvRetorno.Rows(e.RowIndex).Cells("DVencAR").Value = dt.Rows(0)("DVenc").ToString()
                                            dvRetorno.Rows(e.RowIndex).Cells("CCusto").Value = CInt(dt.Rows(0)("CCusto").ToString())
                                            ' For bank code 756, only a Motivo of 6 keeps the row
                                            ' ticked for write-off, and any other Motivo unticks
                                            ' it. Matched rows of other banks are always ticked,
                                            ' and rows with no match are always unticked.
                                            If CInt(dvRetorno.Rows(e.RowIndex).Cells("Banco").Value) = 756 Then
                                                'Para esse Banco Verifica se é para baixar ou recusar ou só enviar avisos
                                                If CInt(dvRetorno.Rows(e.RowIndex).Cells("Motivo").Value) = 6 Then
                                                    dvRetorno.Rows(e.RowIndex).Cells("Baixar").Value = True
                                                Else
                                                    dvRetorno.Rows(e.RowIndex).Cells("Baixar").Value = False
                                                End If
                                            Else
                                                dvRetorno.Rows(e.RowIndex).Cells("Baixar").Value = True
                                            End If
                                        Else
                                            dvRetorno.Rows(e.RowIndex).Cells("Baixar").Value = False
                                        End If

                                        ' The table and BLL references are dropped and a
                                        ' collection is forced after each lookup; a new BLL object
                                        ' is created for every lookup.
                                        dt = Nothing
                                        _ObterRelacaoContasAReceber = Nothing
                                        GC.Collect()

                                    End If
                                End If
                            Else
                                Exit For
                            End If
                        Next

                        'Fim do teste

                        Dim j As Integer = 0
                        ' Sums Valor over every ticked row in the grid, not just the clicked one.
                        ' Each value is parsed with isNumero and rounded to two decimals before it
                        ' is added.
                        For j = 0 To dvRetorno.RowCount - 1
                            'Em toda linha que tem check marcado soma
                            If (CType(dvRetorno.Rows(j).Cells("Baixar").Value, Boolean) = True) Then
                                Selecionado = Selecionado + FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dvRetorno.Rows(j).Cells("Valor").Value.ToString()), 2)
                            End If

                        Next
                        ' With chkValorLiquido checked, the net total is the ticked sum minus the
                        ' clicked row's fee; for example, 300.00 ticked with a 2.50 fee gives
                        ' 297.50. When nothing is ticked, the net total stays at the 0 set above.
                        ' With the box unchecked, net equals the gross sum.
                        If chkValorLiquido.Checked = True Then
                            If (Selecionado > 0) Then
                                txtBaixaLiquido.Text = FormatNumber(Selecionado - valorTarifa, 2)
                            End If
                        Else
                            txtBaixaLiquido.Text = FormatNumber(Selecionado, 2)
                        End If

                        txtBaixaSelecionado.Text = FormatNumber(Selecionado, 2)
                    End If
                Catch ex As Exception

                Finally


                    ' Runs after every accepted click, even outside column index 11 or after an
                    ' error, so Label14 reflects the current ticks. A Baixar value that cannot be
                    ' converted to Boolean, such as DBNull in a fresh row, is reset to False and
                    ' not counted.
                    Dim cont As Integer = 0
                    Dim i As Integer = 0
                    Label14.Text = "Selecionados : 0"
                    For i = 0 To dvRetorno.RowCount - 1
                        Try
                            If CType(dvRetorno.Rows(i).Cells("Baixar").Value, Boolean) = True Then
                                cont = cont + 1
                            End If
                        Catch ex As Exception
                            dvRetorno.Rows(i).Cells("Baixar").Value = False
                        End Try

                    Next

                    Label14.Text = "Selecionados: " & cont
                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles ticking a bank in column index 20 of dgbancos. Rows whose first cell gives an id of
    ''' zero or less are ignored.
    ''' </summary>
    Private Sub dgbancos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgbancos.CellClick
        If e.RowIndex >= 0 AndAlso dgbancos.Rows(e.RowIndex).IsNewRow = False AndAlso e.ColumnIndex >= 0 Then
            If dgbancos.RowCount > 0 Then
                If Val(e.RowIndex) < 0 Then
                    Exit Sub
                End If
                ' idBanco is a form-level field, so it is overwritten on any click in a valid row,
                ' before the column is checked.
                idBanco = CInt(dgbancos.Rows(e.RowIndex).Cells(0).Value)
                If Val(idBanco) > 0 Then
                    Try
                        If e.ColumnIndex = 20 Then
                            linhaSelecionada = 0
                            If CType(dgbancos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, Boolean) = True Then
                                dgbancos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
                            Else
                                dgbancos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True
                            End If
                            ' linhaSelecionada is first zeroed, then set to the clicked row. Every
                            ' other row's EscolhaBco is cleared, so at most one bank stays ticked,
                            ' and clicking the ticked bank again unticks it without selecting
                            ' another.
                            linhaSelecionada = e.RowIndex
                            Dim codigoCorrentista As Integer
                            ' Desmarca os demais bancos
                            For j = 0 To dgbancos.RowCount - 1
                                If j <> linhaSelecionada Then
                                    dgbancos.Rows(j).Cells("EscolhaBco").Value = False
                                End If
                            Next
                            ' The correspondent's data is loaded first. The collection type is
                            ' then chosen by searching the upper-cased bank name, and the first
                            ' matching word wins, so "SICRED" is tested before the shorter "SICO".
                            ' A name that matches none of the words leaves _tipCobranca as it was,
                            ' and Relaciona and UltimaRemessabancoSelecionado then run with that
                            ' earlier value.
                            codigoCorrentista = CInt(dgbancos.Rows(e.RowIndex).Cells("CCorrentista").Value)
                            DadosCorrentista(codigoCorrentista)
                            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Encontra_Palavra_String(dgbancos.Rows(e.RowIndex).Cells("NBCo").Value.ToString().ToUpper(), "BRASIL") Then
                                _tipCobranca = BoletoBancario.Boleto.Enumeradores.TipoCobranca.BancoDoBrasil
                            ElseIf Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Encontra_Palavra_String(dgbancos.Rows(e.RowIndex).Cells("NBCo").Value.ToString().ToUpper(), "BRADESCO") Then
                                _tipCobranca = BoletoBancario.Boleto.Enumeradores.TipoCobranca.Bradesco
                            ElseIf Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Encontra_Palavra_String(dgbancos.Rows(e.RowIndex).Cells("NBCo").Value.ToString().ToUpper(), "CAIXA") Then
                                _tipCobranca = BoletoBancario.Boleto.Enumeradores.TipoCobranca.Caixa
                            ElseIf Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Encontra_Palavra_String(dgbancos.Rows(e.RowIndex).Cells("NBCo").Value.ToString().ToUpper(), "HSBC") Then
                                _tipCobranca = BoletoBancario.Boleto.Enumeradores.TipoCobranca.HSBC
                            ElseIf Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Encontra_Palavra_String(dgbancos.Rows(e.RowIndex).Cells("NBCo").Value.ToString().ToUpper(), "SICRED") Then
                                _tipCobranca = BoletoBancario.Boleto.Enumeradores.TipoCobranca.Sicredi
                            ElseIf Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Encontra_Palavra_String(dgbancos.Rows(e.RowIndex).Cells("NBCo").Value.ToString().ToUpper(), "SICO") Then
                                _tipCobranca = BoletoBancario.Boleto.Enumeradores.TipoCobranca.Sicoob
                            End If
                            Relaciona()
                            UltimaRemessabancoSelecionado()
                        End If
                    Catch ex As Exception
                        ' Any failure, including a non-numeric CCorrentista, is reported with a
                        ' generic lookup message instead of the exception text.
                        frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações do cadastro selecionado.", MetroButton.Close, MetroModalSize.Small)
                        frmModalGlobal.ShowDialog()
                    End Try
                End If
            End If
        End If
    End Sub

#Region "CheckBox no Header"

    ''' <summary>
    ''' Places headerCheckBox over the dvDocumentos header. It takes the display location of the
    ''' cell at column 8, row 0, applies fixed offsets of +463 and -47 pixels, and adds the box as a
    ''' child control of the grid. If that cell is not on screen, GetCellDisplayRectangle returns an
    ''' empty rectangle and the box lands at the bare offsets.
    ''' </summary>
    Public Sub CheckboxNoHeader()
        Try
            ' Obtenha o ponto superior esquerdo da primeira coluna
            Dim headerRectangle As Point = Me.dvDocumentos _
                .GetCellDisplayRectangle(colidx:=0, rowidx:=-1, cutOverflow:=True).Location
            '
            Dim celltRectangle As Object = Me.dvDocumentos.GetCellDisplayRectangle(colidx:=8, rowidx:=0, cutOverflow:=True).Location


            Dim newX
            Dim newY
            ' Mova mais um pixel para a direita para evitar sobrepor as linhas da borda 
            newX = celltRectangle.X + 463
            newY = celltRectangle.Y - 47

            ' Alinhe o checkbox
            Me.headerCheckBox.Location = New Point(newX, newY)

            ' o cabeçalho do checkbox é maior do que uma caixa de seleção padrão
            Me.headerCheckBox.BackColor = Color.SteelBlue
            Me.headerCheckBox.Size = New Size(18, 18)

            ' Adicionar alguma funcionalidade
            AddHandler Me.headerCheckBox.Click, AddressOf HeaderCheckBox_Clicked

            ' Adicionar a checkbox no datagridview
            Me.dvDocumentos.Controls.Add(Me.headerCheckBox)
        Catch ex As Exception

        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Writes the picker's text into the current cell on every change, so the due-date cell being
    ''' edited updates live while the picker is shown. CurrentCell must be set when this fires.
    ''' </summary>
    Private Sub dtVenci_ValueChanged(sender As Object, e As EventArgs) Handles dtVenci.ValueChanged
        dvDocumentos.CurrentCell.Value = dtVenci.Text
    End Sub

    ''' <summary>
    ''' Commits any pending edit first, so a cell still in edit mode does not keep its old edited
    ''' value. It then sets every row's Escolha to the header box state and calls ClicarNoGrid with
    ''' pula True, which skips the single-cell toggle and only recomputes txtSelecionado.
    ''' </summary>
    Private Sub HeaderCheckBox_Clicked(sender As Object, e As EventArgs)

        ' end-edit
        dvDocumentos.EndEdit()

        ' Iterar por toda linha e mudar o status 
        For Each row As DataGridViewRow In dvDocumentos.Rows
            Dim ckbCell As DataGridViewCheckBoxCell = TryCast(row.Cells("Escolha"), DataGridViewCheckBoxCell)
            ckbCell.Value = Me.headerCheckBox.Checked
        Next
        '   aqui executa a função do click no Grid
        ClicarNoGrid(Nothing, Nothing, True)
    End Sub

#Region "Validação"

    ''' <summary>
    ''' When editing of column index 5 ends while the grid has focus, the picker's DateTime value
    ''' replaces the text written by dtVenci_ValueChanged, and the picker is hidden.
    ''' </summary>
    Private Sub dvDocumentos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dvDocumentos.CellEndEdit
        If (dvDocumentos.Focused = True _
                    AndAlso dvDocumentos.CurrentCell.ColumnIndex = 5) Then

            ' coloca o valor e fecha
            dvDocumentos.CurrentCell.Value = Me.dtVenci.Value
            Me.dtVenci.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Lays dtVenci over the top-left corner of the column index 5 cell being edited and seeds it
    ''' with the cell's date. When the cell is DBNull or Nothing it falls back to the row's DVenc,
    ''' and editing any other column hides the picker. A value that CDate cannot convert ends in the
    ''' error box.
    ''' </summary>
    Private Sub dvDocumentos_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dvDocumentos.CellBeginEdit


        Try
            If (dvDocumentos.Focused = True _
                AndAlso dvDocumentos.CurrentCell.ColumnIndex = 5) Then

                ' Posiciona datetimepicker1 
                ' no canto superior esquerdo da  célula
                Me.dtVenci.Location = Me.dvDocumentos _
                .GetCellDisplayRectangle(colidx:=e.ColumnIndex, rowidx:=e.RowIndex,
                cutOverflow:=False).Location
                Me.dtVenci.Visible = True
                Me.dtVenci.Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)

                ' COloca o ultimo valor na edição
                If dvDocumentos.CurrentCell.Value IsNot DBNull.Value Then
                    If dvDocumentos.CurrentCell.Value IsNot Nothing Then
                        Me.dtVenci.Value = CDate(dvDocumentos.CurrentCell.Value)
                    Else
                        Me.dtVenci.Value = CDate(dvDocumentos.Rows(e.RowIndex).Cells("DVenc").Value)
                    End If
                Else
                    Me.dtVenci.Value = CDate(dvDocumentos.Rows(e.RowIndex).Cells("DVenc").Value)
                End If
            Else
                ' Desabilita o datetimepicker
                Me.dtVenci.Visible = False
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Informe ao Suporte.", MetroButton.Close, MetroModalSize.Small)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Recomputes txtSelecionado as the sum of Saldo over rows with Escolha ticked. With pula
    ''' False, it first toggles the clicked cell, but only for column index 11; other columns,
    ''' negative rows or an empty grid leave the total untouched. With pula True, as called from the
    ''' header box, e may be Nothing because the toggle step is skipped.
    ''' </summary>
    Public Sub ClicarNoGrid(Optional sender As Object = Nothing, Optional e As DataGridViewCellEventArgs = Nothing, Optional pula As Boolean = False)
        Try
            If pula Then
            Else
                If Me.dvDocumentos.RowCount > 0 Then
                    If Val(e.RowIndex) < 0 Then
                        Exit Sub
                    End If
                    If e.ColumnIndex = 11 Then

                        If CType(Me.dvDocumentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, Boolean) = True Then
                            Me.dvDocumentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
                        Else
                            Me.dvDocumentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True
                        End If
                    Else
                        Exit Try
                    End If
                Else
                    Exit Try
                End If
            End If

            Dim Selecionado As Double = 0

            ' The sum stops at the first row whose ID is not positive, so rows below a blank or
            ' zero ID are never counted. For example, ticked Saldo values of 100 and 50 above an
            ' empty-ID row and 30 below it give 150.
            For j = 0 To dvDocumentos.RowCount - 1
                'Em toda linha que tem check marcado soma

                If Val(dvDocumentos.Rows(j).Cells("ID").Value) > 0 Then
                    If CType(dvDocumentos.Rows(j).Cells("Escolha").Value, Boolean) = True Then
                        Selecionado = Selecionado + isNumero(dvDocumentos.Rows(j).Cells("Saldo").Value.ToString())
                    End If
                Else
                    Exit For
                End If

            Next
            txtSelecionado.Text = FormatNumber(Selecionado, 2)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações do cadastro selecionado.", MetroButton.Close, MetroModalSize.Small)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Corrigir o check para marcar todos que forem diferentes da baixa 
    ''' </summary>
    Private Sub dvDocumentos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvDocumentos.CellClick
        ' After a click in column index 11, the header box is checked only if every row's Escolha
        ' is ticked. EditedFormattedValue is read so that the pending value from this click
        ' counts. The clicked column then becomes SolarTextBox1's search field, with any failure
        ' there ignored, and ClicarNoGrid recalculates the total.
        If e.RowIndex >= 0 AndAlso dvDocumentos.Rows(e.RowIndex).IsNewRow = False AndAlso e.ColumnIndex >= 0 Then

            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 11 Then
                    Dim headerCellsChecked As Boolean = True

                    ' Iterar por toda Linha e checar o estado de cada checkbox da coluna
                    '  Se estiver marcado, no header colocar tembém
                    For Each row As DataGridViewRow In Me.dvDocumentos.Rows
                        If Convert.ToBoolean(row.Cells("Escolha").EditedFormattedValue) = False Then
                            headerCellsChecked = False
                            Exit For
                        End If
                    Next

                    ' Atualizar o estado datcheckbox
                    Me.headerCheckBox.Checked = headerCellsChecked
                End If
            End If

            Try
                campoFiltroRetorno1 = e.ColumnIndex
                SolarTextBox1.WaterMarkText = "Buscar no Resultato por " & dvDocumentos.Columns(campoFiltroRetorno1).HeaderText
            Catch
            End Try
            ClicarNoGrid(sender, e)
        End If
    End Sub

    'Aqui finaliza 
#End Region


    ''' <summary>
    ''' Enter in the start date moves focus to the end date.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the end date leaves focus on txtCClifor, since the first Focus call is immediately
    ''' superseded.
    ''' </summary>
    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
            txtCClifor.Focus()
        End If
    End Sub


End Class
