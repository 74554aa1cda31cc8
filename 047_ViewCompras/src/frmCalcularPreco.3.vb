' Builds and styles the product pricing grid. PFormataGridView sets the look of gridNF's headers,
' rows and row headers. AdcionaProdutosnoGrid copies one row of dtProduto into the shared rowNew,
' turning every numeric field into two-decimal text and filling in a default CSTPIS.
' VerificaDadosDataGrid updates the loaded-products label and recolors the tax and price cells
' while stepping the progress bar Pb. rowNew must already be a row with all the columns used here
' before AdcionaProdutosnoGrid is called.
Imports Solar.Extencao

Partial Public Class frmCalcularPreco
    Inherits System.Windows.Forms.Form

#Region "Propriedades"
#End Region

    ''' <summary>
    ''' Verificar Dados da Datagrid
    ''' </summary>
    Private Sub VerificaDadosDataGrid()

        ' An empty grid shows the lblProdutos notice and a count of 0; otherwise the notice is
        ' hidden and the count is appended, e.g. 12 rows gives "Produtos Carregados : 12".
        If gridNF.RowCount = 0 Then
            lblProdutos.Visible = True
            Label29.Text = "Produtos Carregados : 0"
        Else
            lblProdutos.Visible = False
            Label29.Text = "Produtos Carregados : " & gridNF.RowCount
        End If

        ' Pb is set up and shown only when there are rows; the Else branch resets and hides it.
        If gridNF.RowCount > 0 Then

            Pb.Minimum = 0
            Pb.Value = 0
            Pb.Step = 1
            ' The range is 0 to RowCount - 1, so with 3 rows Maximum is 2.
            Pb.Maximum = gridNF.RowCount - 1
            Pb.DisplayFormat = "{0}% Definindo cor de Tributação !!!"
            Pb.Visible = True

            For i As Integer = 0 To gridNF.RowCount - 1
                ' Only rows whose CProd converts to a positive integer get colored and advance Pb;
                ' rows with 0 or a negative code keep their current styling.
                If CInt(gridNF.Rows(i).Cells("CProd").Value.ToString) > 0 Then

                    ' Val reads the leading numeric part of the text, so "060" gives 60 and empty
                    ' text gives 0.
                    Dim teste As Double = Val(gridNF.Rows(i).Cells("CST").Value.ToString)

                    ' CST 60 marks the product code in gold; every other CST resets it to white,
                    ' clearing any earlier highlight.
                    If teste = 60 Then
                        gridNF.Rows(i).Cells("CProd").Style.BackColor = Color.Gold
                    Else
                        gridNF.Rows(i).Cells("CProd").Style.BackColor = Color.White
                    End If

                    ' This check runs after the CST one, so when isNumero returns above zero for
                    ' AFx and the company's PrefixoNFe is 1, the code cell turns gold even if CST
                    ' set it to white.
                    If isNumero(gridNF.Rows(i).Cells("AFx").Value.ToString) > 0 Then
                        If DadosEmpresaLogada.PrefixoNFe = 1 Then
                            gridNF.Rows(i).Cells("CProd").Style.BackColor = Color.Gold
                        End If
                    End If

                    ' The four price columns get fixed background colors on every counted row,
                    ' whatever the tax values are.
                    gridNF.Rows(i).Cells("Venda").Style.BackColor = Color.FromArgb(255, 255, 192)
                    gridNF.Rows(i).Cells("VPromo").Style.BackColor = Color.FromArgb(192, 192, 0)
                    gridNF.Rows(i).Cells("VMinimo").Style.BackColor = Color.Yellow
                    gridNF.Rows(i).Cells("VVista").Style.BackColor = Color.FromArgb(255, 255, 128)

                    ' Pb wraps to 0 when it reaches Maximum before stepping. With 3 counted rows
                    ' (Maximum 2) the value goes 1, 2, then resets and ends at 1.
                    If Pb.Value = Pb.Maximum Then
                        Pb.Value = 0
                    End If

                    Pb.PerformStep()

                End If
            Next i
        Else
            Pb.Value = 0
            Pb.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Serve para formatar algumas informações do gridNF do cadastro de produto.
    ''' </summary>
    Private Sub PFormataGridView()

        'cabeçalho
        With gridNF
            ' Columns are not created from the bound data, so every column these methods use must
            ' already be defined on the grid.
            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            'cor dos textos
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption 'Cor da linha
            ' GridColor is also set to Blue above; this later assignment, Silver, is the one that
            ' takes effect.
            .GridColor = Color.Silver

            ' cor, alinhamento e fontes  o número da linha por exemplo
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Executar Rotina de adição de produtos no grid, responsabilidade da rotina 
    ''' verificar se o produto já existe e se nao existir executar a inserção.
    ''' </summary>
    ''' <param name="linha">Código do Produto</param>
    Public Sub AdcionaProdutosnoGrid(Optional linha As Integer = 0)
        ' Any failure while reading dtProduto, such as linha past the last row or a missing
        ' column, lands in the outer Catch.
        Try

            ' linha is the index of the row in dtProduto, not a product code; it defaults to the
            ' first row.
            rowNew("CProd") = dtProduto.Rows(linha).Item("CProd").ToString.Trim
            rowNew("Ref") = dtProduto.Rows(linha).Item("Ref").ToString.Trim
            rowNew("Original") = dtProduto.Rows(linha).Item("Original").ToString.Trim
            rowNew("NProd") = dtProduto.Rows(linha).Item("NProd").ToString.Trim
            ' Each numeric field follows the same pattern: text that IsNumeric accepts is
            ' converted, anything else becomes 0, and FormatNumber turns it into two-decimal text
            ' using the current culture's separators, e.g. 7 becomes "7.00" or "7,00".
            rowNew("Fabrica") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("Fabrica").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("Fabrica").ToString.Trim), CDbl(0)), 2)
            rowNew("CMC") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("CMC").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("CMC").ToString.Trim.Trim), CDbl(0)), 2)

            rowNew("ADescC") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("ADescC").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("ADescC").ToString.Trim), CDbl(0)), 2)
            rowNew("AOutro") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AOutro").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("AOutro").ToString.Trim), CDbl(0)), 2)
            rowNew("AFrete") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AFrete").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("AFrete").ToString.Trim), CDbl(0)), 2)
            rowNew("AST") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AST").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("AST").ToString.Trim), CDbl(0)), 2)
            ' Both fields start at 0 here rather than being read from dtProduto.
            rowNew("VFrete2") = 0
            rowNew("VICMSST2") = 0

            rowNew("AIPI") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AIPI").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("AIPI").ToString.Trim), CDbl(0)), 2)

            ' The AFX field takes its value from the AICMSST source column.
            rowNew("AFX") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AICMSST").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("AICMSST").ToString.Trim), CDbl(0)), 2)

            rowNew("AICMSD") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AICMSD").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("AICMSD").ToString.Trim), CDbl(0)), 2)
            rowNew("AICMSC") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AICMSC").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("AICMSC").ToString.Trim), CDbl(0)), 2)

            rowNew("AST") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AST").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("AST").ToString.Trim), CDbl(0)), 2)

            rowNew("ART") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("ART").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("ART").ToString.Trim), CDbl(0)), 2)
            rowNew("AComis") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AComis").ToString), CDbl(dtProduto.Rows(linha).Item("AComis").ToString.Trim), CDbl(0)), 2)
            rowNew("AIF") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AIF").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("AIF").ToString), CDbl(0)), 2)
            rowNew("AVenda") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AVenda").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("AVenda").ToString.Trim), CDbl(0)), 2)
            rowNew("AVVista") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AVVista").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("AVVista").ToString.Trim), CDbl(0)), 2)
            rowNew("AVMinimo") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AVMinimo").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("AVMinimo").ToString.Trim), CDbl(0)), 2)
            rowNew("AVPromo") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("AVPromo").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("AVPromo").ToString.Trim), CDbl(0)), 2)
            rowNew("Venda") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("Venda").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("Venda").ToString.Trim), CDbl(0)), 2)
            rowNew("VVista") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("VVista").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("VVista").ToString.Trim), CDbl(0)), 2)
            rowNew("VMinimo") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("VMinimo").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("VMinimo").ToString.Trim), CDbl(0)), 2)
            rowNew("VPromo") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("VPromo").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("VPromo").ToString.Trim), CDbl(0)), 2)
            rowNew("CSTPIS") = dtProduto.Rows(linha).Item("CSTPIS").ToString.Trim
            rowNew("NCM") = dtProduto.Rows(linha).Item("NCM").ToString.Trim
            ' A blank CSTPIS gets a default based on bytOptanteSimplesNacional: "01" when it is
            ' False, "08" otherwise.
            If rowNew("CSTPIS").ToString.Trim = "" Then
                If bytOptanteSimplesNacional = False Then
                    rowNew("CSTPIS") = "01"
                Else
                    rowNew("CSTPIS") = "08"
                End If
            End If

            rowNew("BCICMS_EXT") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("BCICMS_EXT").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("BCICMS_EXT").ToString.Trim), CDbl(0)), 2)
            rowNew("BCICMS_INT") = FormatNumber(If(IsNumeric(dtProduto.Rows(linha).Item("BCICMS_INT").ToString.Trim), CDbl(dtProduto.Rows(linha).Item("BCICMS_INT").ToString.Trim), CDbl(0)), 2)
            rowNew("CST") = dtProduto.Rows(linha).Item("CST").ToString.Trim
            ' Once a product has been loaded, the "no products" notice is hidden.
            lblProdutos.Visible = False

            ' These four fields sit in their own Try, so a missing column does not abort the row.
            ' The first failure silently skips the rest, e.g. if "Doc" is absent then id, ADesc
            ' and Quant are also left unset.
            Try
                rowNew("Doc") = dtProduto.Rows(linha).Item("Doc").ToString.Trim
                rowNew("id") = dtProduto.Rows(linha).Item("id").ToString.Trim
                rowNew("ADesc") = dtProduto.Rows(linha).Item("ADesc").ToString.Trim
                rowNew("Quant") = dtProduto.Rows(linha).Item("Quant").ToString.Trim
            Catch ex As Exception

            End Try

        Catch ex As Exception

            ' parar is set so callers can stop, and the error message is shown in a modal dialog.
            parar = True
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' A garbage collection is forced after every call, whether it succeeded or failed.
            GC.Collect()
        End Try
    End Sub

End Class
