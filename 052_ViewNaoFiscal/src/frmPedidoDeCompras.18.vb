' Sets up and paints the two product grids of a purchase-order form and drives cell-by-cell
' navigation in the item grid dgvProdutos. ControlaGrid is the central step. Depending on the
' current column, it either appends a new item row or moves the cursor to the next cell, and
' applies discount rules along the way. Before navigating, it calls ItemLinha, which resolves the
' row's product by code or reference, opening a search form if needed, and leaves the result in
' the form-level dtProduto table that ControlaGrid then reads. Other shared form state includes
' percentual, percentualDescontoAplicar, tonoGrid, SaltarproximoItem and the configuration view
' dv.
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.Entidades
Imports Solar.Core
Imports System.ComponentModel

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the pointer enters a cell. Only committed rows and column 10 are touched, and
    ''' that cell's value is set to the red trash icon. Header cells have index -1 and are excluded
    ''' by the range checks.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 10 Then
                dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho  'nesta linha atribuo o icone 
            End If
        End If
    End Sub

    ''' <summary>
    ''' Styles dgvProdutos. With AutoGenerateColumns off, binding a data source fills only the
    ''' columns already defined on the grid and never adds new ones.
    ''' </summary>
    Private Sub PFormataGridViewProdutos()
        Dim dgv As DataGridView = dgvProdutos
        dgv.AutoGenerateColumns = False
        ' Define o cabeçalho com estilo do Excel.
        With dgv.ColumnHeadersDefaultCellStyle
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = Color.SteelBlue
            .ForeColor = Color.White
            .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
        End With
        ' Define cores do grid (opcional).
        dgv.GridColor = Color.Blue
        dgv.DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
        dgv.DefaultCellStyle.ForeColor = Color.Black
        ' Define linhas brancas e linhas cinza (de 2 em 2).
        dgv.RowsDefaultCellStyle.BackColor = Color.White
        dgv.AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
        ' This second GridColor assignment overrides the Blue set a few lines above, so the grid
        ' lines end up Silver.
        dgv.GridColor = Color.Silver
        ' Define a área do RowHeader com estilo do Excel.
        With dgv.RowHeadersDefaultCellStyle
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = Color.White
            .ForeColor = Color.MediumBlue
            .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
        End With
    End Sub
    ''' <summary>
    ''' Same styling as PFormataGridViewProdutos, applied to dgvProdutos2. Change both together to
    ''' keep the two grids looking alike.
    ''' </summary>
    Private Sub PFormataGridViewProdutos2()
        Dim dgv As DataGridView = dgvProdutos2
        dgv.AutoGenerateColumns = False
        ' Define o cabeçalho com estilo do Excel.
        With dgv.ColumnHeadersDefaultCellStyle
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = Color.SteelBlue
            .ForeColor = Color.White
            .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
        End With
        ' Define cores do grid (opcional).
        dgv.GridColor = Color.Blue
        dgv.DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
        dgv.DefaultCellStyle.ForeColor = Color.Black
        ' Define linhas brancas e linhas cinza (de 2 em 2).
        dgv.RowsDefaultCellStyle.BackColor = Color.White
        dgv.AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
        dgv.GridColor = Color.Silver
        ' Define a área do RowHeader com estilo do Excel.
        With dgv.RowHeadersDefaultCellStyle
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = Color.White
            .ForeColor = Color.MediumBlue
            .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
        End With
    End Sub

    ''' <summary>
    ''' Draws a 1-based, zero-padded row number in each row header after the row is painted. The
    ''' padding width is the digit count of RowCount. For example, with 120 rows, row index 4 is
    ''' shown as "005".
    ''' </summary>
    Private Sub dgvProdutos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgvProdutos.RowPostPaint
        ' e = DataGridViewRowPostPaintEventArgs
        Try
            Dim rowIndex As String = (e.RowIndex + 1).ToString()
            While rowIndex.Length < dgvProdutos.RowCount.ToString.Length
                rowIndex = "0" & rowIndex
            End While
            ' Determina o número de pixels que ocupa o texto.
            Dim tamanho As SizeF = e.Graphics.MeasureString(rowIndex, Me.Font)
            ' The header only ever grows, never shrinks. The extra 20 pixels cover the 15-pixel
            ' left offset used when drawing plus some margin.
            If dgvProdutos.RowHeadersWidth < CInt((tamanho.Width + 20)) Then
                dgvProdutos.RowHeadersWidth = CInt((tamanho.Width + 20))
            End If
            ' Desenha o RowHeader mostrando o índice ou número da linha.
            Dim b As Brush = SystemBrushes.ControlText
            ' Vertically centres the text by offsetting half the leftover height of the row
            ' bounds.
            e.Graphics.DrawString(rowIndex, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - tamanho.Height) / 2))
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same header numbering as dgvProdutos_RowPostPaint, applied to dgvProdutos2, padded to its
    ''' own row count.
    ''' </summary>
    Private Sub dgvProdutos2_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgvProdutos2.RowPostPaint
        ' e = DataGridViewRowPostPaintEventArgs
        Try
            Dim rowIndex As String = (e.RowIndex + 1).ToString()
            While rowIndex.Length < dgvProdutos2.RowCount.ToString.Length
                rowIndex = "0" & rowIndex
            End While
            ' Determina o número de pixels que ocupa o texto.
            Dim tamanho As SizeF = e.Graphics.MeasureString(rowIndex, Me.Font)
            If dgvProdutos2.RowHeadersWidth < CInt((tamanho.Width + 20)) Then
                dgvProdutos2.RowHeadersWidth = CInt((tamanho.Width + 20))
            End If
            ' Desenha o RowHeader mostrando o índice ou número da linha.
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(rowIndex, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - tamanho.Height) / 2))
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Advances editing in dgvProdutos from the current cell. tovindodoEndEdit = True keeps the
    ''' dtProduto already loaded and disables the SaltarproximoItem shortcut below. Any exception is
    ''' shown in a message box instead of propagating.
    ''' </summary>
    Public Sub ControlaGrid(Optional tovindodoEndEdit As Boolean = False)
        Try
            ' percentual is reset on every call, so a "apply to all items" answer lasts only for
            ' the call in which it was given.
            percentual = False
            txtOriginal_.Text = ""
            txtObs_.Text = ""
            txtFiscal_.Text = FormatNumber(0, 8)
            txtFisico_.Text = FormatNumber(0, 8)

            ' Outside the end-edit path, dtProduto is replaced by an empty table, which forces the
            ' product lookups below to run again.
            If Not tovindodoEndEdit Then
                dtProduto = Nothing
                dtProduto = New DataTable
            End If


            ' Despite its name, totalColunas holds the current column index, not a count.
            Dim totalColunas As Integer = dgvProdutos.CurrentCell.ColumnIndex
            Dim indice As Integer = dgvProdutos.CurrentCell.RowIndex
            ' Treated as end-of-row when the column equals Columns.Count - 13 or is past 7. For
            ' example, a grid with 18 columns sends column 5 down this path as well.
            If (totalColunas = dgvProdutos.Columns.Count - 13 OrElse totalColunas > 7) Then
                'ADICIONAR NOVA LINHA DE ITENS
                If dgvProdutos.Rows.Count = indice + 1 Then
                    If dgvProdutos.Rows(indice).Cells("CPRod").Value Is Nothing OrElse dgvProdutos.Rows(indice).Cells("NProd").Value Is Nothing Then Return
                    If dgvProdutos.Rows(indice).Cells("CProd").Value.ToString.Trim = "" OrElse dgvProdutos.Rows(indice).Cells("NProd").Value.ToString.Trim = "" OrElse isNumero(dgvProdutos.Rows(indice).Cells("qCOM").Value.ToString.Trim) <= 0 Then Return
                    adicioneiNovaLinha = True
                    If repetindo Then
                        Call AdicionarProdutoNoGrid2(True)
                    Else
                        Call AdicionarProdutoNoGrid(True)
                    End If
                Else
                    ' When the row is not the last, the cursor moves to column 0 of the next row.
                    dgvProdutos.CurrentCell = dgvProdutos(0, indice + 1)
                    'ALCANVANDO ULTIMA COLUNA
                End If

            Else
                ' From column 4 onward, a row without code, name or positive quantity stops
                ' navigation here.
                If totalColunas >= 4 Then
                    If dgvProdutos.Rows(indice).Cells("CPRod").Value Is Nothing OrElse dgvProdutos.Rows(indice).Cells("NProd").Value Is Nothing Then Return
                    If dgvProdutos.Rows(indice).Cells("CProd").Value.ToString.Trim = "" OrElse dgvProdutos.Rows(indice).Cells("NProd").Value.ToString.Trim = "" OrElse isNumero(dgvProdutos.Rows(indice).Cells("qCOM").Value.ToString.Trim) <= 0 Then Return
                End If

                Dim temItemSucess As Boolean = False

                ' ItemLinha may open the product search and add a product itself. It returns False
                ' when no product could be resolved.
                temItemSucess = ItemLinha(indice, totalColunas)
                If dgvProdutos.Rows(indice).Cells("CPRod").Value Is Nothing Then
                    Return
                ElseIf (dgvProdutos.Rows(indice).Cells("CPRod").Value Is Nothing) AndAlso Val(dgvProdutos.Rows(indice).Cells("CPRod").Value.ToString) > 0 Then
                    If (dgvProdutos.Rows(indice).Cells("NProd").Value Is Nothing) AndAlso dgvProdutos.Rows(indice).Cells("NProd").Value.ToString <> "" Then
                        If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then
                            Return
                        End If
                    End If
                End If


                ' Fallback lookup: when dtProduto is still empty, the product is fetched by the
                ' numeric code in the current row. If the code cell cannot be read, the method
                ' returns.
                If Not dtProduto Is Nothing Then
                    If dtProduto.Rows.Count = 0 Then
                        Dim ProdutoID As Integer = 0
                        Try
                            ProdutoID = Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString)
                        Catch ex As Exception
                            Return
                        End Try
                        If ProdutoID > 0 Then
                            Dim buscaProduto As New ObterRelacaoProdutos_2Bo
                            dtProduto = buscaProduto.ObterRelacaoProdutos(LinhaConexao, "", CInt(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value), "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                            buscaProduto = Nothing
                            GC.Collect()
                            If dtProduto Is Nothing Then
                                Return
                            End If
                        End If
                    End If
                End If


                ' Without product data, none of the navigation or discount steps below run.
                If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then Return

                ' When ItemLinha failed, the method appends a row if this is the last row, or else
                ' jumps to the next row.
                If Not temItemSucess Then
                    If dgvProdutos.Rows.Count = indice + 1 Then
                        Call AdicionarProdutoNoGrid(True)
                    Else
                        dgvProdutos.CurrentCell = dgvProdutos(0, indice + 1)
                    End If
                End If

                Dim codigoPEsquisado As String = ""
                Try
                    codigoPEsquisado = dgvProdutos.Rows(indice).Cells("CProd").Value.ToString.Trim
                Catch ex As Exception
                End Try

                ' With SaltarproximoItem set, and outside end-edit, per-cell navigation is
                ' skipped. A row is appended if a code exists, and control jumps to the final
                ' label.
                If Me.SaltarproximoItem Then
                    If Not tovindodoEndEdit Then
                        If codigoPEsquisado.Trim <> "" Then
                            AdicionarProdutoNoGrid(True)
                        End If
                        GoTo FimControlaGrid
                    End If
                End If

                ' Past column 3, price and a positive quantity must be present before any movement
                ' or discount work.
                If totalColunas > 3 Then
                    If dgvProdutos.Rows(indice).Cells("vUnCom").Value Is Nothing OrElse dgvProdutos.Rows(indice).Cells("qCOM").Value Is Nothing Then Return
                    If isNumero(dgvProdutos.Rows(indice).Cells("qCOM").Value.ToString.Trim) <= 0 Then Return
                End If


                ' Moves the current cell one column to the right by default. Cases 0–2 skip the
                ' name column when it is read-only. Case 0 lands on column 2 when the name is
                ' editable, otherwise on column 4.
                Select Case totalColunas
                    Case 0

                        If dgvProdutos.Rows(indice).Cells("NProd").ReadOnly <> True Then
                            totalColunas = 1
                            dgvProdutos.CurrentCell = dgvProdutos(totalColunas + 1, indice)
                        Else
                            totalColunas = 3
                            dgvProdutos.CurrentCell = dgvProdutos(totalColunas + 1, indice)
                        End If

                    Case 1, 2
                        If dgvProdutos.Rows(indice).Cells("NProd").ReadOnly <> True Then
                            dgvProdutos.CurrentCell = dgvProdutos(totalColunas + 1, indice)
                        Else
                            totalColunas = 3
                            dgvProdutos.CurrentCell = dgvProdutos(totalColunas + 1, indice)
                        End If
                    Case 3
                        dgvProdutos.CurrentCell = dgvProdutos(totalColunas + 1, indice)
                    Case 4

                        If dgvProdutos.Rows(indice).Cells("vUnCom").ReadOnly <> True Then
                            dgvProdutos.CurrentCell = dgvProdutos(totalColunas + 1, indice)
                        Else
                            ' Both branches of the vUnCom read-only test move to column 5.
                            dgvProdutos.CurrentCell = dgvProdutos(totalColunas + 1, indice)

                        End If

                    Case 5, 6

                        'atinge a coluna desconto
                        If totalColunas = 6 Then

                            ' Configuration key 147 is read through the shared view dv. The
                            ' RowFilter stays applied to dv after this method returns.
                            filtro = "CHAVE = 147"

                            dv.RowFilter = filtro 'limitar pela marcar

                            If dv.Count > 0 Then
                                ' Dados = 1 means discounts are blocked. A positive or "%" entry
                                ' is reset to "0,00" with a message. Otherwise, every row's
                                ' discount is zeroed and its margin recalculated.
                                If Val(dv.Item(0).Row("Dados").ToString) = 1 Then
                                    If isNumero(dgvProdutos.Rows(indice).Cells("vDesc").Value.ToString) > 0 OrElse ExtencaoSolar.Right(dgvProdutos.Rows(indice).Cells("vDesc").Value.ToString.Trim, 1) = "%" Then

                                        dgvProdutos.Rows(indice).Cells("vDesc").Value = "0,00"
                                        frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                   "A chave de Configuração 147 nao permite manipular descontos neste tipo de Operação.", 6, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                        dgvProdutos.CurrentCell = dgvProdutos(totalColunas + 1, indice)
                                        TotalizaItem()
                                    Else
                                        For I = 0 To dgvProdutos.RowCount - 1
                                            If dgvProdutos.Rows(I).Cells("vDesc").Value Is Nothing Then Continue For
                                            dgvProdutos.Rows(I).Cells("vDesc").Value = "0,00"
                                            Call Margem_Lucro_Unitaria(Me.dgvProdutos, I)
                                        Next
                                        TotalizaItem()
                                    End If
                                Else
                                    'NORMALMENTE O COMPORTAMENTO
                                    Dim varDesconto As Double = 0
                                    Dim varDescontoAplicar As String = dgvProdutos.Rows(indice).Cells("vDesc").Value.ToString.Trim

                                    ' A percentage entry, or a pending percentualDescontoAplicar,
                                    ' prompts whether to apply the same percentage to all items.
                                    ' Yes sets percentual and keeps the text for the loop below.
                                    If Me.percentual = False AndAlso (ExtencaoSolar.Right(dgvProdutos.Rows(indice).Cells("vDesc").Value.ToString.Trim, 1) = "%" OrElse Me.percentualDescontoAplicar > 0) Then
                                        frmModalGlobal = New MetroMessageBox("Tem Certeza?",
                                                   "Deseja que este percentual seja atribuído aos demais produtos do Pedido ?", 5, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                        Select Case frmModalGlobal.DialogResult
                                            Case Windows.Forms.DialogResult.Yes
                                                Me.percentualDescontoAplicar = isNumero(dgvProdutos.Rows(indice).Cells("vDesc").Value.ToString.Replace("%", ""))
                                                Me.percentual = True
                                            Case Else
                                                Me.percentualDescontoAplicar = isNumero(dgvProdutos.Rows(indice).Cells("vDesc").Value.ToString.Replace("%", ""))
                                                Me.percentual = False
                                                ' On No, the text is cleared, and the percentage is
                                                ' rebuilt from percentualDescontoAplicar with a "%"
                                                ' appended.
                                                varDescontoAplicar = ""
                                        End Select
                                    End If

                                    If Me.percentual = False Then 'CONFIGURAÇÃO PARA NÃO APLICAR GLOBALMENTE OS PERCENTUAIS INFORMADOS
                                        'AQUI EU CALUCLO SE TEM O RETORNO
                                        If Me.percentualDescontoAplicar > 0 Then
                                            varDescontoAplicar = CStr(Me.percentualDescontoAplicar)
                                            If Not varDescontoAplicar.Contains("%") Then
                                                varDescontoAplicar = varDescontoAplicar & "%"
                                            End If
                                        End If
                                        ' The discount is computed by Percent over the line gross
                                        ' value, quantity × unit price, and rounded to 2 decimals.
                                        ' For example, quantity 10 × price 5,00 gives a base of
                                        ' 50,00.
                                        varDesconto = FormatNumber(Percent(varDescontoAplicar, isNumero(dgvProdutos.Rows(indice).Cells("qCOM").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(indice).Cells("vUnCOM").Value.ToString.Trim)), 2)
                                        dgvProdutos.Rows(indice).Cells("vDesc").Value = FormatNumber(varDesconto, 2)
                                        Call Margem_Lucro_Unitaria(Me.dgvProdutos, indice)
                                        ' Both holders are cleared so the next row does not
                                        ' inherit this percentage.
                                        varDescontoAplicar = "0"
                                        Me.percentualDescontoAplicar = 0
                                        TotalizaItem()
                                    Else
                                        'CONFIGURAÇÃO PARA APLICAR O MESMO PERCENTUAL DE DESCONTO AO DEMAIS ITENS

                                        For I = 0 To dgvProdutos.RowCount - 1
                                            ' Each row with a code gets the same percentage text,
                                            ' converted to a value against that row's own gross. A
                                            ' row that fails conversion is skipped without
                                            ' stopping the loop.
                                            Try
                                                If dgvProdutos.Rows(I).Cells("CProd").Value Is Nothing Then Continue For
                                                dgvProdutos.Rows(I).Cells("vDesc").Value = varDescontoAplicar
                                                varDesconto = FormatNumber(Percent(dgvProdutos.Rows(I).Cells("vDesc").Value.ToString.Trim, isNumero(dgvProdutos.Rows(I).Cells("qCOM").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(I).Cells("vUnCOM").Value.ToString.Trim)), 2)
                                                dgvProdutos.Rows(I).Cells("vDesc").Value = FormatNumber(varDesconto, 2)
                                                Call Margem_Lucro_Unitaria(Me.dgvProdutos, I)
                                            Catch ex As Exception
                                            End Try
                                        Next
                                        TotalizaItem()
                                    End If
                                End If
                            End If

                            ' Checks the discount against the logged-in seller's limits: ADescAV
                            ' for cash and ADescAP for credit. Non-positive limits are treated as
                            ' 0.
                            If dtVendedor.Rows.Count > 0 Then

                                If isNumero(dgvProdutos.Rows(indice).Cells("vDesc").Value.ToString.Trim) > 0 Then

                                    Dim DescontoAPrazo As Double = 0
                                    If isNumero(dtVendedor.Rows(0).Item("ADescAP").ToString) > 0 Then
                                        DescontoAPrazo = isNumero(dtVendedor.Rows(0).Item("ADescAP").ToString)
                                    End If
                                    Dim DescontoAVista As Double = 0
                                    If isNumero(dtVendedor.Rows(0).Item("ADescAV").ToString) > 0 Then
                                        DescontoAVista = isNumero(dtVendedor.Rows(0).Item("ADescAV").ToString)
                                    End If
                                    Dim descontoMarcado As Double = 0

                                    If dtCOI.Rows.Count > 0 Then
                                        If CBool(dtCOI.Rows(0).Item("AVista")) = True Then

                                            ' The discount is turned into a fraction of the gross
                                            ' line value. For example, a discount of 5,00 on 10 ×
                                            ' 5,00 gives 0,10. That fraction is compared directly
                                            ' with the stored limit.
                                            descontoMarcado = isNumero(dgvProdutos.Rows(indice).Cells("vDesc").Value.ToString.Trim) / (isNumero(dgvProdutos.Rows(indice).Cells("qCom").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(indice).Cells("vUnCom").Value.ToString.Trim))
                                            If descontoMarcado > DescontoAVista Then
                                                frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                                                "O Desconto para este produto Excede o limite pré-estabelecido ao usuario logado (A Vista).", 6, 0, "", "", False, False, "")
                                                frmModalGlobal.ShowDialog()
                                                dgvProdutos.Rows(indice).Cells("vDesc").Value = "0,00"
                                                Call Margem_Lucro_Unitaria(Me.dgvProdutos, indice)
                                            End If
                                        End If
                                        ' The cash and credit flags are checked independently. An
                                        ' operation flagged as both goes through both checks, and
                                        ' the second check uses the value that may already have
                                        ' been reset.
                                        If CBool(dtCOI.Rows(0).Item("APrazo")) = True Then
                                            descontoMarcado = isNumero(dgvProdutos.Rows(indice).Cells("vDesc").Value.ToString.Trim) / (isNumero(dgvProdutos.Rows(indice).Cells("qCom").Value.ToString.Trim) * isNumero(dgvProdutos.Rows(indice).Cells("vUnCom").Value.ToString.Trim))

                                            If descontoMarcado > DescontoAPrazo Then
                                                frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                                                "O Desconto para este produto Excede o limite pré-estabelecido ao usuario logado (A Prazo).", 6, 0, "", "", False, False, "")
                                                frmModalGlobal.ShowDialog()
                                                dgvProdutos.Rows(indice).Cells("vDesc").Value = "0,00"
                                                Call Margem_Lucro_Unitaria(Me.dgvProdutos, indice)
                                            End If
                                        End If
                                    End If
                                End If

                            End If

                        End If

                        ' Column 5 has no discount logic, so only the unit margin is recalculated
                        ' before moving right.
                        If totalColunas = 5 Then
                            Call Margem_Lucro_Unitaria(Me.dgvProdutos, indice)
                        End If
                        dgvProdutos.CurrentCell = dgvProdutos(totalColunas + 1, indice)

                    Case 7
                        dgvProdutos.CurrentCell = dgvProdutos(totalColunas + 1, indice)

                End Select
            End If

' Reached by normal completion and by the SaltarproximoItem jump. The early Returns above skip it
' and leave tonoGrid unchanged.
FimControlaGrid:
            tonoGrid = True
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.",
                  ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the product for row iRow and fills dtProduto, adding it to the grid when found. The
    ''' code comes from CProd, falling back to Ref. A non-empty code goes to the simple lookup. An
    ''' empty or unreadable code goes to the search path.
    ''' </summary>
    Public Function ItemLinha(iRow As Integer, acoluna As Integer) As Boolean
        Dim achou As Boolean = False
        Try
            Dim codigoPEsquisado As String = ""
            Try
                codigoPEsquisado = dgvProdutos.Rows(iRow).Cells("CProd").Value.ToString.Trim
                If codigoPEsquisado.Trim = "" Then codigoPEsquisado = dgvProdutos.Rows(iRow).Cells("Ref").Value.ToString.Trim
            Catch ex As Exception
                ' An unreadable cell, such as a Nothing value, sends control straight to the
                ' search path.
                GoTo procurarNovamente
            End Try

            If codigoPEsquisado <> "" Then
                GoTo ProcuraSimples
            End If

' Looks the product up by reference text. If the search form returned selected products, they are
' added through fechandoForm.
procurarNovamente:
            Try
                If codigoPEsquisado.Trim = "" Then codigoPEsquisado = dgvProdutos.Rows(iRow).Cells("Ref").Value.ToString.Trim
                Call DadosDoProduto(0, True, codigoPEsquisado)
                If oFormProduto IsNot Nothing Then
                    If oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                        GoTo fechandoForm
                    End If
                End If
                If dtProduto.Rows.Count > 0 Then
                    Call AdicionarProdutoNoGrid(False)
                Else
                    ' With no code at all, the product search form is opened. The result is True
                    ' only if dtProduto then has rows.
                    If codigoPEsquisado.Trim = "" Then
                        Call ChamaFormPesquisaProduto(True, True, "")
                        If oFormProduto IsNot Nothing Then
                            If oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                                GoTo fechandoForm
                            End If
                        End If
                    End If
                    If dtProduto.Rows.Count > 0 Then
                        Call AdicionarProdutoNoGrid(False)
                        achou = True
                    Else
                        achou = False
                    End If
                    Return achou
                End If
                If dtProduto.Rows.Count > 0 Then
                    achou = True
                End If
                Return achou
            Catch ex As Exception
            End Try

            ' Reached only when the search block threw, for example because dtProduto was Nothing.
            ' The search form is opened, and choosing nothing with no data shows the
            ' mandatory-selection message and returns False.
            Call ChamaFormPesquisaProduto(True, True, "")
            If oFormProduto IsNot Nothing AndAlso oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                GoTo fechandoForm
            Else
                If dtProduto.Rows.Count = 0 Then
                    frmModalGlobal = New MetroMessageBox("Erro ESPERADO.",
                                "Para prosseguir você precisa OBRIGATÓRIAMENTE selecionar um produto.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    achou = False
                    Return achou
                End If
            End If
' Adds the chosen product to the grid. Exit Try then leads to the final Return with True.
fechandoForm:
            Call AdicionarProdutoNoGrid(False)
            achou = True
            Exit Try
' A lookup happens only in columns 0 and 1 with an empty dtProduto. A numeric code is used as the
' product ID, and any other text as a search string.
ProcuraSimples:
            If acoluna = 0 OrElse acoluna = 1 Then

                If dtProduto.Rows.Count = 0 Then

                    If IsNumeric(codigoPEsquisado) Then
                        Call DadosDoProduto(CInt(codigoPEsquisado), True, "")
                    Else
                        Call DadosDoProduto(0, True, codigoPEsquisado)
                    End If
                    If dtProduto Is Nothing OrElse dtProduto.Rows.Count = 0 Then
                        Return achou
                    End If
                    If dtProduto.Rows.Count > 0 Then
                        Call AdicionarProdutoNoGrid(False)
                    Else
                        achou = False
                        Return achou
                    End If
                End If
                If dtProduto.Rows.Count = 0 Then
                    achou = False
                    Return achou
                End If
            End If

            If dtProduto.Rows.Count > 0 Then
                achou = True
            End If

            ' Any non-empty code yields True even when dtProduto is empty. For example, column 4
            ' with code "123" and no loaded data returns True.
            If codigoPEsquisado.Trim <> "" Then
                achou = True
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.",
                          ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return achou
    End Function

End Class
