' Drives the product grids of the sales order form: it styles dgvProdutos and dgvProdutos2, paints
' zero-padded row numbers into their row headers, swaps the delete-column icon on hover, and runs
' ControlaGrid, which moves the cursor through dgvProdutos after each cell is finished.
' ControlaGrid checks the current row, looks the product up through Cadastro.BLL when dtProduto is
' empty, and then acts on the column just left: it opens the cubic-metre or last-prices dialogs,
' applies discounts and checks them against the seller's limits. It shares form state with the
' rest of the class, including dtProduto, percentual, percentualDescontoAplicar,
' SaltarproximoItem, repetindo, dv, dtVendedor, dtCOI and tonoGrid. Per-row recalculation goes
' through Margem_Lucro_Unitaria and order totals through TotalizaItem.
Imports Solar.Core
Imports Solar.Form.Base
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores the column-10 image to lixeira16Preto when the pointer leaves the cell; it pairs
    ''' with CellMouseEnter, which sets lixeira16Vermeho, so the icon changes only while the pointer
    ''' is over the cell.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseLeave
        ' Header cells (RowIndex -1) and the uncommitted new row are ignored, so the icon is set
        ' only on real product rows.
        If e.RowIndex < 0 OrElse dgvProdutos.Rows(e.RowIndex).IsNewRow Then Exit Sub
        If e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 10 Then
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of CellMouseLeave: sets the column-10 image to lixeira16Vermeho while the pointer is
    ''' over that cell.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseEnter
        If e.RowIndex < 0 OrElse dgvProdutos.Rows(e.RowIndex).IsNewRow Then Exit Sub
        If e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 10 Then
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the look of dgvProdutos. AutoGenerateColumns is turned off so a bound data source
    ''' cannot add columns, which matters because ControlaGrid moves the cursor by fixed column
    ''' positions.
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
            ' This later assignment is the grid colour that takes effect, because it follows the
            ' earlier one.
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
    ''' Same styling as PFormataGridViewProdutos, applied to dgvProdutos2; a change to one does not
    ''' reach the other.
    ''' </summary>
    Private Sub PFormataGridViewProdutos2()
        With Me.dgvProdutos2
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
    ''' Draws the 1-based row number into each row header after the row is painted. It pads the
    ''' number with leading zeros to the digit count of RowCount, so with 120 rows, row index 4
    ''' shows "005" and every label has the same width.
    ''' </summary>
    Private Sub dgvProdutos_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvProdutos.RowPostPaint

        ' Any drawing error is swallowed, so a failed paint leaves the header blank and does not
        ' interrupt the grid.
        Try
            ' Pegando o Número da fila que será exibido no grid  
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()

            ' Ajustando a Formatação para exibir o Número da Fila
            While strRowNumber.Length < dgvProdutos.RowCount.ToString().Length
                strRowNumber = "0" + strRowNumber
            End While

            ' Criando o Tamanho da String  
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)

            ' Ajustando a Largura do Grid Pai para acomodar o número da fila  
            If dgvProdutos.RowHeadersWidth < CInt(size.Width + 20) Then
                ' The header only ever widens: it becomes the text width plus 20 pixels of margin,
                ' and a header already wider is left as is.
                dgvProdutos.RowHeadersWidth = CInt(size.Width + 20)
            End If

            ' Criando o Brush
            Dim b As Brush = SystemBrushes.ControlText

            ' Desenhando a String com um G de Graphic Class
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same numbering logic as dgvProdutos_RowPostPaint, using dgvProdutos2's row count and header
    ''' width.
    ''' </summary>
    Private Sub dgvProdutos2_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvProdutos2.RowPostPaint
        Try
            ' Pegando o Número da fila que será exibido no grid  
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()

            ' Ajustando a Formatação para exibir o Número da Fila
            While strRowNumber.Length < dgvProdutos2.RowCount.ToString().Length
                strRowNumber = "0" + strRowNumber
            End While

            ' Criando o Tamanho da String  
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)

            ' Ajustando a Largura do Grid Pai para acomodar o número da fila  
            If dgvProdutos2.RowHeadersWidth < CInt(size.Width + 20) Then
                dgvProdutos2.RowHeadersWidth = CInt(size.Width + 20)
            End If

            ' Criando o Brush
            Dim b As Brush = SystemBrushes.ControlText

            ' Desenhando a String com um G de Graphic Class
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves the cursor after a cell of dgvProdutos is finished, running the checks and side
    ''' actions tied to that column. tovindodoEndEdit True keeps the product already loaded in
    ''' dtProduto and changes how SaltarproximoItem is handled further down. Any exception is shown
    ''' in a MetroMessageBox, and an early Return leaves tonoGrid untouched.
    ''' </summary>
    Sub ControlaGrid(Optional ByVal tovindodoEndEdit As Boolean = False)
        Try
            ' The percentual flag and the side text boxes are cleared on every call, so one
            ' discount choice does not carry into the next cell; the two quantity boxes show zero
            ' with 8 decimals.
            percentual = False
            Me.txtOriginal_.Text = ""
            Me.txtObs_.Text = ""
            Me.txtFiscal_.Text = FormatNumber(0, 8)
            Me.txtFisico_.Text = FormatNumber(0, 8)
            ' Outside an end-edit the product cache is discarded, which forces the database lookup
            ' below to run again for the current row.
            If Not tovindodoEndEdit Then
                dtProduto = Nothing
                dtProduto = New DataTable
            End If
            Dim ColunaAtual = dgvProdutos.CurrentCell.ColumnIndex
            Dim LinhaAtual = dgvProdutos.CurrentCell.RowIndex

            ' Columns from 8 on, or the column at Count - 13, are treated as the end of the row.
            ' With 20 columns, for example, Count - 13 is 7, so column 7 and beyond take this
            ' branch.
            If ColunaAtual = dgvProdutos.Columns.Count - 13 OrElse ColunaAtual > 7 Then  'são as colunas que estão fora do foco do
                ' On the last row, a new line is added only when code, name and a positive
                ' quantity are filled. Otherwise the method returns and the cursor stays where it
                ' is.
                If dgvProdutos.Rows.Count = LinhaAtual + 1 Then  'estou na ultima linha de lancamentos
                    'alguns campos não preenchidos, eu saltei...
                    If dgvProdutos.Rows(LinhaAtual).Cells("CPRod").Value Is Nothing Then Return
                    If dgvProdutos.Rows(LinhaAtual).Cells("NProd").Value Is Nothing Then Return
                    If dgvProdutos.Rows(LinhaAtual).Cells("CProd").Value.ToString.Trim = "" Then Return
                    If dgvProdutos.Rows(LinhaAtual).Cells("NProd").Value.ToString.Trim = "" Then Return
                    If ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("qCOM").Value.ToString.Trim) <= 0 Then Return
                    ' Sets the form flag that records a line was just added. repetindo then
                    ' chooses between AdicionarProdutoNoGrid2 and AdicionarProdutoNoGrid.
                    adicioneiNovaLinha = True
                    If repetindo = True Then
                        AdicionarProdutoNoGrid2(1)
                    Else
                        AdicionarProdutoNoGrid(1)
                    End If

                Else 'ou estou em qualquer outra linha passo então para a proxima linha!
                    ' Any row other than the last simply sends the cursor to column 0 of the next
                    ' row.
                    dgvProdutos.CurrentCell = dgvProdutos.Item(0, LinhaAtual + 1)
                End If
            Else
                ' Columns 0 to 3 are where the product is entered, so the completeness checks
                ' apply only from column 4 on.
                If ColunaAtual >= 4 Then 'n está na primeira col de lancametns
                    If dgvProdutos.Rows(LinhaAtual).Cells("CPRod").Value Is Nothing Then Return
                    If dgvProdutos.Rows(LinhaAtual).Cells("NProd").Value Is Nothing Then Return
                    If dgvProdutos.Rows(LinhaAtual).Cells("CProd").Value.ToString.Trim = "" Then Return
                    If dgvProdutos.Rows(LinhaAtual).Cells("NProd").Value.ToString.Trim = "" Then Return
                    If ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("qCOM").Value.ToString.Trim) <= 0 Then Return
                End If
                'adiciona a nova linha caso primeiros itens não estejam em branco
                Dim verifiquei As Boolean = False
                ' ItemLinha reports whether the row already held an item. A False result later
                ' makes the method add a line or move to the next row.
                verifiquei = ItemLinha(LinhaAtual, ColunaAtual)

                ' Without a product code there is nothing to look up, so the method stops here.
                If dgvProdutos.Rows(LinhaAtual).Cells("CPRod").Value Is Nothing Then Return
                If dgvProdutos.Rows(LinhaAtual).Cells("CPRod").Value Is Nothing AndAlso
                Val(dgvProdutos.Rows(LinhaAtual).Cells("CPRod").Value.ToString) > 0 Then
                    If dgvProdutos.Rows(LinhaAtual).Cells("NProd").Value Is Nothing AndAlso
                    dgvProdutos.Rows(LinhaAtual).Cells("NProd").Value.ToString <> "" Then
                        If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then Return
                    End If
                End If
                'entrou codigo de produto então trata de puxar os dados
                If dtProduto IsNot Nothing Then
                    ' The product is looked up only when the cache is empty, using the CProd cell
                    ' of the current row; a code that is not numeric or is not positive ends the
                    ' method.
                    If dtProduto.Rows.Count = 0 Then
                        Dim CProd As Integer = 0

                        Try
                            CProd = Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString)
                        Catch ex As Exception
                            Return
                        End Try

                        If CProd <= 0 Then Return
                        Dim obrProdutos As New Cadastro.BLL.ObterRelacaoProdutos_2Bo()
                        ' The lookup passes only the product code, together with the connection
                        ' string in LinhaConexao; every other filter is left blank, zero, False or
                        ' Nothing. A Nothing result ends the method.
                        dtProduto = obrProdutos.ObterRelacaoProdutos(LinhaConexao, "", dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        obrProdutos = Nothing
                        System.GC.Collect()
                        If dtProduto Is Nothing Then Return

                    End If
                End If
                ' From here on the rest of the method needs a loaded product; an empty table means
                ' the code matched nothing.
                If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then Return

                'adicionei nova linha e ponho o foco na CProd dela
                If verifiquei = False Then 'ou seja não tem nada no gride!
                    ' With no item yet on the row, the method adds a line if it is on the last
                    ' row, or else moves to column 0 of the next row.
                    If dgvProdutos.Rows.Count = LinhaAtual + 1 Then
                        AdicionarProdutoNoGrid(1)
                    Else
                        dgvProdutos.CurrentCell = dgvProdutos.Item(0, LinhaAtual + 1)
                    End If
                End If
                Dim CodigodoItem = ""
                Try
                    CodigodoItem = dgvProdutos.Rows(LinhaAtual).Cells("CProd").Value.ToString.Trim
                Catch ex As Exception

                End Try
                ' When SaltarproximoItem is set and this is not an end-edit, a line is added if
                ' the row has a code, and the column handling is skipped. During an end-edit the
                ' column handling still runs.
                If SaltarproximoItem Then
                    'Ponho o foco no 'CProd' da nova linha, que acabei de criar.

                    If tovindodoEndEdit Then
                        'gravou um produto mas, não foi ate o final deve ter encontrado um produto que já estava preenchido dai tenho que saltar a 
                        'verificacao abaixo que eu saltaria o proximo item... portando o desvio!
                        GoTo saltaproduto
                    Else
                        'Ou seja tinha um produto no item, mas já estava então não adiciono nada segue para o proximo item da linha
                        If CodigodoItem.Trim <> "" Then
                            AdicionarProdutoNoGrid(1)
                        End If
                        GoTo fimControlaGrid
                    End If
                End If
saltaproduto:
                ' From column 4 on, the column actions need a unit price and a positive quantity;
                ' without them the method returns before the cursor moves.
                Select Case ColunaAtual
                    Case Is > 3 'qCom
                        If dgvProdutos.Rows(LinhaAtual).Cells("vUnCom").Value Is Nothing Then Return
                        If dgvProdutos.Rows(LinhaAtual).Cells("qCOM").Value Is Nothing Then Return
                        If ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("qCOM").Value.ToString.Trim) <= 0 Then Return
                End Select
                'Ponho o foco no preço unitario que acabei de sair...
                Select Case ColunaAtual
                    ' After the code column, the cursor goes to column 2 when the name is
                    ' editable. When it is read-only, the cursor skips to column 4.
                    Case 0
                        If dgvProdutos.Rows(LinhaAtual).Cells("NProd").ReadOnly = False Then
                            ColunaAtual = 1
                            dgvProdutos.CurrentCell = dgvProdutos.Item(ColunaAtual + 1, LinhaAtual)
                        Else
                            ColunaAtual = 3
                            dgvProdutos.CurrentCell = dgvProdutos.Item(ColunaAtual + 1, LinhaAtual)
                        End If
                    ' Columns 1 and 2 step one cell right while the name is editable; otherwise
                    ' they also jump to column 4.
                    Case 1, 2
                        If dgvProdutos.Rows(LinhaAtual).Cells("NProd").ReadOnly = False Then
                            dgvProdutos.CurrentCell = dgvProdutos.Item(ColunaAtual + 1, LinhaAtual)
                        Else
                            ColunaAtual = 3
                            dgvProdutos.CurrentCell = dgvProdutos.Item(ColunaAtual + 1, LinhaAtual)
                        End If
                    ' Leaving column 3 moves to column 4. For unit "M3" it also opens
                    ' frmMetroCubico, seeded with the unit price formatted to 2 decimals.
                    Case 3
                        dgvProdutos.CurrentCell = dgvProdutos.Item(ColunaAtual + 1, LinhaAtual)
                        If dgvProdutos.Rows(LinhaAtual).Cells("UN").Value.ToString = "M3" Then
                            Me.oFormMetroCubico = New frmMetroCubico
                            Me.oFormMetroCubico.txtBCML.Text = FormatNumber(ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vUnCom").Value.ToString), 2)
                            Me.oFormMetroCubico.ShowDialog()
                            ' The quantity is replaced, as the dialog's txtMC value with 5
                            ' decimals, only when the dialog reports terminei; a cancelled dialog
                            ' leaves qCOM unchanged.
                            If oFormMetroCubico.terminei Then
                                dgvProdutos.Rows(LinhaAtual).Cells("qCOM").Value = FormatNumber(ExtencaoSolar.isNumero(oFormMetroCubico.txtMC.Text.Trim), 5)
                            End If
                        End If
                    ' Leaving column 4 with an editable unit price and chkUltimosValores checked
                    ' opens the last-prices form for this product. The form gets the session
                    ' context, plus the customer code when txtCClifor is positive.
                    Case 4
                        If dgvProdutos.Rows(LinhaAtual).Cells("vUnCom").ReadOnly = False Then

                            If Me.chkUltimosValores.Checked = True Then
                                Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
                                Dim o As Fiscal.frmPrecosProdutosVendidos = Nothing
                                Try
                                    o.Dispose()
                                    o = Nothing
                                Catch ex As Exception

                                End Try
                                o = New Fiscal.frmPrecosProdutosVendidos
                                o.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                                o.dtConfigGeral = Me.dtConfigGeral
                                o._pathApp = Me._pathApp
                                o.executavelUninfe = Me.executavelUninfe
                                o.permissaoUsuario = Me.permissaoUsuario
                                o.usuario = Me.usuario
                                o._CProd = dgvProdutos.Rows(LinhaAtual).Cells("CProd").Value
                                o.DadosEmpresaLogada = Me.DadosEmpresaLogada
                                o.LinhaConexao = Me.LinhaConexao
                                o.ShowInTaskbar = True
                                If Val(Me.txtCClifor.Text.Trim) > 0 Then
                                    o.oCCLifor = Val(Me.txtCClifor.Text.Trim)
                                End If
                                Wait.BLL.Wait.Close()
                                o.ShowDialog()
                                ' Only a returned value that is numeric and greater than zero
                                ' replaces vUnCom (with 9 decimals) and recomputes the row margin;
                                ' zero or text keeps the typed price.
                                If IsNumeric(o._Valor.ToString) Then
                                    If If(IsNumeric(o._Valor.ToString), CDbl(o._Valor.ToString), 0) > 0 Then
                                        dgvProdutos.Rows(LinhaAtual).Cells("vUnCom").Value = FormatNumber(ExtencaoSolar.isNumero(o._Valor.ToString), 9)
                                        Margem_Lucro_Unitaria(dgvProdutos, LinhaAtual)

                                    End If
                                End If
                                Wait.BLL.Wait.Close()
                                o = Nothing
                                System.GC.Collect()
                                ' After the price dialog the cursor moves two columns, from 4 to
                                ' 6, skipping column 5; the other paths move one column.
                                dgvProdutos.CurrentCell = dgvProdutos.Item(ColunaAtual + 2, LinhaAtual)
                            Else
                                dgvProdutos.CurrentCell = dgvProdutos.Item(ColunaAtual + 1, LinhaAtual)
                            End If
                        Else
                            dgvProdutos.CurrentCell = dgvProdutos.Item(ColunaAtual + 1, LinhaAtual)
                        End If
                    Case 5, 6 'desconto
                        ' Discount handling runs only when leaving column 6, which holds vDesc.
                        If ColunaAtual = 6 Then
                            filtro = "CHAVE = 147"
                            ' Filters the shared configuration view dv to key 147. When its Dados
                            ' value is 1, discounts are blocked for this operation.
                            dv.RowFilter = filtro
                            If dv.Count > 0 Then
                                If Val(dv(0).Row("Dados").ToString) = 1 Then
                                    ' A discount typed on a blocked operation, either a positive
                                    ' amount or text ending in "%", is reset to "0,00" with a
                                    ' message. The cursor then moves on and the order is
                                    ' re-totalled.
                                    If ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString) > 0 OrElse
                                   ExtencaoSolar.Right(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Trim, 1) = "%" Then
                                        dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value = "0,00"
                                        frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "A chave de Configuração 147 nao permite manipular descontos neste tipo de Operação.", MetroMessageBox.TipoBoxType.Ok)
                                        frmModalGlobal.ShowDialog()
                                        dgvProdutos.CurrentCell = dgvProdutos.Item(ColunaAtual + 1, LinhaAtual)
                                        TotalizaItem()
                                    Else
                                        ' When the current row has no discount, every row that has
                                        ' a vDesc value is set to "0,00" and its margin
                                        ' recomputed, so no earlier discount remains.
                                        For x = 0 To dgvProdutos.RowCount - 1
                                            If dgvProdutos.Rows(x).Cells("vDesc").Value Is Nothing Then Continue For
                                            dgvProdutos.Rows(x).Cells("vDesc").Value = "0,00"
                                            Margem_Lucro_Unitaria(dgvProdutos, x)
                                        Next
                                        TotalizaItem()
                                    End If
                                Else
                                    Dim vTotal As Double = 0
                                    Dim valor As String = dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Trim
                                    If percentual = False Then
                                        ' A value ending in "%", or a pending percentage, prompts
                                        ' the user to apply it to every item. Yes stores the
                                        ' number without the "%" and jumps to label 1 with
                                        ' percentual True.
                                        If ExtencaoSolar.Right(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Trim, 1) = "%" OrElse percentualDescontoAplicar > 0 Then
                                            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja que este percentual seja atribuído aos demais produtos do Pedido ?", MetroMessageBox.TipoBoxType.YesNo)
                                            frmModalGlobal.ShowDialog()
                                            Select Case frmModalGlobal.DialogResult
                                                Case System.Windows.Forms.DialogResult.Yes
                                                    percentualDescontoAplicar = ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Replace("%", ""))
                                                    percentual = True
                                                    GoTo 1
                                            End Select

                                            ' On No the percentage is still stored but only the
                                            ' current row gets it. valor is cleared so that it is
                                            ' rebuilt from percentualDescontoAplicar below.
                                            percentualDescontoAplicar = ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Replace("%", ""))
                                            percentual = False
                                            valor = ""
                                        End If

                                    End If
1:
                                    ' Single-row path. A pending percentage becomes text such as
                                    ' "10%"; otherwise valor keeps the typed vDesc text. The
                                    ' discount is what ExtencaoSolar.Percent gives for that text
                                    ' and the gross amount qCOM × vUnCom, for example 2 × 50 =
                                    ' 100, rounded to 2 decimals.
                                    If percentual = False Then
                                        'somente uma linha
                                        If percentualDescontoAplicar > 0 Then
                                            valor = CStr(percentualDescontoAplicar)
                                            If Not valor.Contains("%") Then
                                                valor &= "%"
                                            End If
                                        End If
                                        vTotal = FormatNumber(ExtencaoSolar.Percent(valor,
                                                                                   (ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("qCOM").Value.ToString.Trim) * ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vUnCOM").Value.ToString.Trim))), 2)
                                        dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value = FormatNumber(vTotal, 2)
                                        'Jogando a Margem Nicessária para Redução Total do produto!
                                        Margem_Lucro_Unitaria(dgvProdutos, LinhaAtual)
                                        ' The pending percentage is cleared after use so that the
                                        ' next row does not reuse it.
                                        valor = "0"
                                        percentualDescontoAplicar = 0
                                        TotalizaItem()
                                    Else
                                        'atribuir os percentuais a todos os itens do Grid!
                                        For l = 0 To dgvProdutos.RowCount - 1
                                            Try
                                                If dgvProdutos.Rows(l).Cells("CProd").Value Is Nothing Then Continue For
                                                dgvProdutos.Rows(l).Cells("vDesc").Value = valor
                                                vTotal = FormatNumber(ExtencaoSolar.Percent(dgvProdutos.Rows(l).Cells("vDesc").Value.ToString.Trim,
                                                                                           (ExtencaoSolar.isNumero(dgvProdutos.Rows(l).Cells("qCOM").Value.ToString.Trim) * ExtencaoSolar.isNumero(dgvProdutos.Rows(l).Cells("vUnCOM").Value.ToString.Trim))), 2)
                                                dgvProdutos.Rows(l).Cells("vDesc").Value = FormatNumber(vTotal, 2)
                                                'Jogando a Margem Nicessária para Redução Total do produto!
                                                Margem_Lucro_Unitaria(dgvProdutos, l)
                                            Catch ex As Exception

                                            End Try
                                        Next
                                        TotalizaItem()
                                    End If
                                End If
                            End If

                            'verificando limites permitidos de desconto para o
                            If dtVendedor.Rows.Count > 0 Then
                                If ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Trim) > 0 Then
                                    Dim valorPagamentoMAximoConfiguradoAprazo As Double = 0
                                    If ExtencaoSolar.isNumero(dtVendedor.Rows(0)("ADescAP").ToString) > 0 Then
                                        valorPagamentoMAximoConfiguradoAprazo = ExtencaoSolar.isNumero(dtVendedor.Rows(0)("ADescAP").ToString)
                                    End If
                                    Dim valorPagamentoMAximoConfiguradoAVista As Double = 0
                                    If ExtencaoSolar.isNumero(dtVendedor.Rows(0)("ADescAV").ToString) > 0 Then
                                        valorPagamentoMAximoConfiguradoAVista = ExtencaoSolar.isNumero(dtVendedor.Rows(0)("ADescAV").ToString)
                                    End If
                                    Dim valorDescontoFOrmadoPagamentoUTilizado As Double = 0
                                    If dtCOI.Rows.Count > 0 Then
                                        If CBool(dtCOI.Rows(0)("AVista")) Then
                                            ' The share used is discount / (quantity × unit
                                            ' price). For example, 10 on 2 × 50 gives 0.1, which
                                            ' is then compared with ADescAV as stored.
                                            valorDescontoFOrmadoPagamentoUTilizado = _
                                                    (ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Trim) / _
                                                        (ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("qCom").Value.ToString.Trim) * _
                                                            ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vUnCom").Value.ToString.Trim)))
                                            If valorDescontoFOrmadoPagamentoUTilizado > valorPagamentoMAximoConfiguradoAVista Then
                                                frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "O Desconto para este produto Excede o limite pré-estabelecido ao usuario logado (A Vista).", MetroMessageBox.TipoBoxType.Ok)
                                                frmModalGlobal.ShowDialog()
                                                dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value = "0,00"
                                                Margem_Lucro_Unitaria(dgvProdutos, LinhaAtual)
                                            End If
                                        End If
                                        ' The term-payment check is separate from the cash check,
                                        ' so when dtCOI has both AVista and APrazo set, the
                                        ' discount must pass both limits. A discount over the
                                        ' limit is reset to "0,00" and the margin recomputed.
                                        If CBool(dtCOI.Rows(0)("APrazo")) Then
                                            valorDescontoFOrmadoPagamentoUTilizado = (ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value.ToString.Trim) / _
                                                            (ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("qCom").Value.ToString.Trim) * _
                                                            ExtencaoSolar.isNumero(dgvProdutos.Rows(LinhaAtual).Cells("vUnCom").Value.ToString.Trim)))
                                            If valorDescontoFOrmadoPagamentoUTilizado > valorPagamentoMAximoConfiguradoAprazo Then
                                                frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "O Desconto para este produto Excede o limite pré-estabelecido ao usuario logado (A Prazo).", MetroMessageBox.TipoBoxType.Ok)
                                                frmModalGlobal.ShowDialog()
                                                dgvProdutos.Rows(LinhaAtual).Cells("vDesc").Value = "0,00"
                                                Margem_Lucro_Unitaria(dgvProdutos, LinhaAtual)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        ' Leaving column 5 only recomputes the row margin before the cursor moves.
                        If ColunaAtual = 5 Then 'Calculando a Margem do Produto parao DataRow do dataTable!!!
                            Margem_Lucro_Unitaria(dgvProdutos, LinhaAtual)
                        End If
                        dgvProdutos.CurrentCell = dgvProdutos.Item(ColunaAtual + 1, LinhaAtual)

                    ' Leaving column 7 moves the cursor one cell right, to column 8.
                    Case 7 'chama boleto!
                        dgvProdutos.CurrentCell = dgvProdutos.Item(ColunaAtual + 1, LinhaAtual)
                End Select
' Jump target for the SaltarproximoItem case that bypasses the column handling.
fimControlaGrid:
            End If
            ' Set after any path that reaches the end without an early Return or an exception.
            tonoGrid = True
        Catch ex As Exception
            ' Errors are shown to the user, not thrown again, so the grid event that called
            ' ControlaGrid goes on as normal.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, MetroMessageBox.TipoBoxType.Erro)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub


End Class
