' Fills the sales quote's product grid dgvProdutos from one of three sources: the product codes
' gathered on oFormProduto, the grouped items in dtProdutoA, or the product already loaded into
' dtProduto for the current row. For each row it calls DadosDoProduto so dtProduto holds that
' product, then copies its fields into the cells and formats quantity, discount and price. It
' computes vProd as quantity times unit price and writes it to TProd or TServ by Tipo, and fills
' CUSTO, LUCRO and FEDERAIS from the shared fields sLblCustoTT, sLucroLiq and sValorTT around
' calls to Margem_Lucro_Unitaria. Edit mode hands off to AdicionarProdutoNoGrid2, and every
' filling path ends at the fim label, which closes the Wait dialog and may create a document code
' once.
Imports View.Vendas
Imports Vendas.BLL.ProdutoBLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Loguin.Entidades
Imports Loguin.BLL
Imports System.ComponentModel
Imports Solar.Form.Base
Imports Key.BLL
Imports Cadastro.BLL
Imports Wait.BLL
Imports View.Cadastros
Imports Cadastro.BLL.ClienteBLL
Imports View.Fiscal
Imports Solar.Form.Base.clValoresMoedaCotacao
Imports Key.EmpresaBLL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports GENERIC.BLL.GenericoBLL
Imports Key.Entidades.EnumeradoresSistemas
Imports Key.Entidades.SistemasAuxiliares

Partial Public Class frmOrcamentoDeVendas
    Inherits Form

    ''' <summary>
    ''' With apenasaddLinhavazia True it only appends an empty row and opens it for typing; with
    ''' False it fills rows from data. Nothing happens unless the form is in new or edit mode, which
    ''' is read from the "sim"/"nao" text held in the Tag of btnNovo and btnEditar.
    ''' </summary>
    Public Sub AdicionarProdutoNoGrid(Optional ByVal apenasaddLinhavazia As Boolean = True)
        If btnNovo.Tag Is "nao" AndAlso btnEditar.Tag Is "nao" Then
            Exit Sub
        End If

        ' Edit mode never reaches the code below; all its work is done by AdicionarProdutoNoGrid2
        ' with the same argument.
        If btnEditar.Tag Is "sim" Then
            AdicionarProdutoNoGrid2(apenasaddLinhavazia)
            Exit Sub
        End If

        Dim temlinhasAddandoKey As Boolean = False


        ' Pending codes on oFormProduto take priority over everything else: the jump to daqui
        ' skips the grouped-items question and the empty-row mode, even when apenasaddLinhavazia
        ' is True.
        If oFormProduto IsNot Nothing Then
            If oFormProduto.listaProdutosDoCaralho.Count > 0 Then
                temlinhasAddandoKey = True
                GoTo daqui
            End If
        End If


        ' The grouped-items question is asked only while queroVermaisInformacoescomoessa is False
        ' and dtProdutoA has rows; any answer other than Yes leaves VouusarAgrupados as it was.
        If queroVermaisInformacoescomoessa = False Then

            If dtProdutoA.Rows.Count > 0 Then

                'modal global pergunta
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que o Sistema use os Itens Agrupados no grid de Venda e suas Respectivas quantidades de Agrupamento ?", MetroMessageBox.enumIcone.Aviso)
                ' The flag is set before the dialog opens, so later calls skip the question
                ' whatever the user answers.
                queroVermaisInformacoescomoessa = True
                frmModalGlobal.ShowDialog()
                Dim result As DialogResult
                result = frmModalGlobal.DialogResult
                Select Case result

                    Case DialogResult.Yes
                        VouusarAgrupados = True
                    Case Else
                End Select

            End If

        Else


            ' On later calls grouped mode is switched off when dtProdutoA is Nothing or empty, so
            ' the loop over dtProdutoA.Rows further down is not reached with a missing table.
            If dtProdutoA Is Nothing Then
                VouusarAgrupados = False
            Else
                If dtProdutoA.Rows.Count = 0 Then
                    VouusarAgrupados = False
                End If
            End If

        End If


        ' Empty-row mode: the new row gets focus at column coluna and its editor opens.
        ' TotalizaItem runs only when adicioneiNovaLinha is True after
        ' VerificaDadosDataGridProdutosVenda has run, and the method returns without reaching fim,
        ' so the Wait dialog is not closed here.
        If apenasaddLinhavazia Then

            Dim linha As Integer
            linha = dgvProdutos.Rows.Add

            dgvProdutos.Focus()
            dgvProdutos.CurrentCell = dgvProdutos(coluna, linha)
            dgvProdutos.BeginEdit(False)
            VerificaDadosDataGridProdutosVenda()

            If adicioneiNovaLinha Then
                TotalizaItem()
            End If

            Exit Sub
        End If



daqui:

        ' After the loops this holds the index of the last row added; the cleanup loop uses it to
        ' spare that row.
        Dim linhaInsertNoGrid As Integer


        If temlinhasAddandoKey Then

            ' Each code string is turned into an Integer by implicit conversion, so a code that is
            ' not numeric raises an error out of this method.
            For Each cod As String In oFormProduto.listaProdutosDoCaralho


                linhaInsertNoGrid = dgvProdutos.Rows.Add

                'adicionei quantidade pq ao adicionar a uma nova linha e essa linha ainda nao tem uma celula valor no maldito evento 

                dgvProdutos.Rows(linhaInsertNoGrid).Cells("ID").Value = 0

                Dim CodProduto As Integer = cod.ToString
                ' DadosDoProduto reloads dtProduto for this code; every read below uses Rows(0),
                ' so it needs at least one row for the product.
                DadosDoProduto(CodProduto, False, "")


                ' When AEspec is false the product name and unit are locked in this row; otherwise
                ' the user may change them.
                If Not CBool(dtProduto.Rows(0).Item("AEspec").ToString) Then
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("NProd").ReadOnly = True
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("UN").ReadOnly = True
                Else
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("NProd").ReadOnly = False
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("UN").ReadOnly = False
                End If


                ' CUSTO is zeroed here and set again from sLblCustoTT near the end of the loop
                ' body.
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("NCM").Value = dtProduto.Rows(0).Item("NCM").ToString.Trim
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0).Item("CMC").ToString.Trim), 2)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString.Trim, 5)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString.Trim, 5)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("Ref").Value = dtProduto.Rows(0).Item("Ref").ToString.Trim

                dgvProdutos.Rows(linhaInsertNoGrid).Cells("NProd").Value = dtProduto.Rows(0).Item("NProd").ToString

                dgvProdutos.Rows(linhaInsertNoGrid).Cells("UN").Value = dtProduto.Rows(0).Item("UN").ToString


                'VALOR DE VENDA  vUnCom
                'Padronizando valor Unitário com 10 casas decimais
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("Venda").ToString), CDbl(dtProduto.Rows(0).Item("Venda").ToString), 0), 10)


                'Primeiro Produto Se for tipo Material soma em material caso seja tipo servico soma em servicos - 

                dgvProdutos.Rows(linhaInsertNoGrid).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString

                ' On a freshly added row QCOM, vDesc, vOutro and MI hold no value, so ToString
                ' fails and the Catch fills the defaults; the Try branch only reformats values
                ' that are already present.
                Try
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(linhaInsertNoGrid).Cells("QCOM").Value.ToString), 6)
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(linhaInsertNoGrid).Cells("vDesc").Value.ToString), 2)
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(linhaInsertNoGrid).Cells("vOutro").Value.ToString), 2)
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(linhaInsertNoGrid).Cells("MI").Value.ToString), 2)
                Catch ex As Exception

                    ' In this path txtQuant is only raised from 0 to 1; the quantity written is
                    ' always 1.
                    If txtQuant = 0 Then txtQuant = 1
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("QCOM").Value = FormatNumber(1, 6)
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vDesc").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vOutro").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("MI").Value = FormatNumber(0, 2)

                End Try

                'Permissão  para visualizar editar campo valor de venda
                'DataSet que  Retorna a permissao para o usuario logado para o Estoque - Se ele poderá Movimentar a Quantidade
                If CBool(permissaoUsuario.Rows(0).Item("Permis24")) Then
                    ' Permis24 in the first row of permissaoUsuario decides whether the unit price
                    ' of this row can be edited.
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vUnCom").ReadOnly = False
                Else
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vUnCom").ReadOnly = True
                End If

                'VALOR TOTAL DE VENDA CALCULANDO NA INSERÇÃO 
                '---

                'Valor do Produto qCom - Quantidade de venda / vUnCom

                Dim vProd As Double = 0

                Try
                    ' Example: QCOM 3 and vUnCom 2.5 give vProd 7.50, which is written to vProd
                    ' and then to TProd when Tipo is "M" or to TServ for any other Tipo. If either
                    ' cell cannot be read, the error is swallowed and these cells stay as they
                    ' were.
                    vProd = isNumero(dgvProdutos.Rows(linhaInsertNoGrid).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(linhaInsertNoGrid).Cells("vUnCom").Value.ToString)

                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vProd").Value = FormatNumber(vProd, 2)

                    If dtProduto.Rows(0).Item("Tipo").ToString.Trim = "M" Then
                        dgvProdutos.Rows(linhaInsertNoGrid).Cells("TProd").Value = FormatNumber(vProd, 2)
                    Else
                        dgvProdutos.Rows(linhaInsertNoGrid).Cells("TServ").Value = FormatNumber(vProd, 2)
                    End If

                Catch ex As Exception

                End Try


                ' The three cells are zeroed first and then overwritten from sLblCustoTT,
                ' sLucroLiq and sValorTT, each becoming 0 when its text is not numeric.
                ' Margem_Lucro_Unitaria is not called inside this loop; it runs only after all
                ' rows are added.
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("LUCRO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("FEDERAIS").Value = FormatNumber(0, 2)

                dgvProdutos.Rows(linhaInsertNoGrid).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)

                dgvProdutos.Rows(linhaInsertNoGrid).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString.Trim
            Next

            dgvProdutos.Refresh()

            Dim c As Integer
            ' Rows other than the last one inserted are removed when they have no CProd, for
            ' example an empty row left by an earlier empty-row call. The upper bound is taken
            ' once, before any removal.
            For c = 0 To dgvProdutos.RowCount - 1
                If Not (linhaInsertNoGrid = c) Then
                    If dgvProdutos.Rows(c).Cells("CProd").Value Is Nothing Then
                        dgvProdutos.Rows.RemoveAt(c)
                        dgvProdutos.Refresh()
                    End If
                End If
            Next

            ' Margem_Lucro_Unitaria runs for each row from the top and stops at the first row
            ' whose CProd is missing or not above zero, so rows after such a row are not
            ' processed.
            For c = 0 To dgvProdutos.RowCount - 1
                If dgvProdutos.Rows(c).Cells("CProd").Value IsNot Nothing AndAlso Val(dgvProdutos.Rows(c).Cells("CProd").Value.ToString) > 0 Then
                    Margem_Lucro_Unitaria(dgvProdutos, c)
                Else
                    Exit For
                End If
            Next


            ' The code list is cleared and the form reference dropped so the next call does not
            ' add the same products again; any error here is ignored.
            Try
                oFormProduto.listaProdutosDoCaralho.Clear()
                oFormProduto = Nothing
            Catch ex As Exception

            End Try

            ' The list path skips both the grouped path and the single-row path and goes to the
            ' shared ending.
            GoTo fim
        End If


        If VouusarAgrupados Then

            ' Grouped path: one new row for each row of dtProdutoA, built the same way as in the
            ' list path.
            For Each linha As DataRow In dtProdutoA.Rows


                linhaInsertNoGrid = dgvProdutos.Rows.Add


                'adicionei quantidade pq ao adicionar a uma nova linha e essa linha ainda nao tem uma celula valor no maldito evento 

                dgvProdutos.Rows(linhaInsertNoGrid).Cells("ID").Value = 0

                ' The product code comes from the CProd column of the grouped row and is converted
                ' to Integer implicitly.
                Dim CodProduto As Integer = linha("CProd").ToString
                DadosDoProduto(CodProduto, False, "")


                If Not CBool(dtProduto.Rows(0).Item("AEspec").ToString) Then
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("NProd").ReadOnly = True
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("UN").ReadOnly = True
                Else
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("NProd").ReadOnly = False
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("UN").ReadOnly = False
                End If


                dgvProdutos.Rows(linhaInsertNoGrid).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("NCM").Value = dtProduto.Rows(0).Item("NCM").ToString.Trim
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0).Item("CMC").ToString.Trim), 2)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString.Trim, 5)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString.Trim, 5)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("Ref").Value = dtProduto.Rows(0).Item("Ref").ToString.Trim

                dgvProdutos.Rows(linhaInsertNoGrid).Cells("NProd").Value = dtProduto.Rows(0).Item("NProd").ToString

                dgvProdutos.Rows(linhaInsertNoGrid).Cells("UN").Value = dtProduto.Rows(0).Item("UN").ToString


                'VALOR DE VENDA  vUnCom
                'Padronizando valor Unitário com 10 casas decimais
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("Venda").ToString), CDbl(dtProduto.Rows(0).Item("Venda").ToString), 0), 10)


                'Primeiro Produto Se for tipo Material soma em material caso seja tipo servico soma em servicos - 

                dgvProdutos.Rows(linhaInsertNoGrid).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString

                ' The same empty-cell failure as in the list path sends new rows to the Catch,
                ' which here takes the quantity from the grouped row's Quant instead of 1; for
                ' example, Quant 4 is written as 4 with six decimals.
                Try
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(linhaInsertNoGrid).Cells("QCOM").Value.ToString), 6)
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(linhaInsertNoGrid).Cells("vDesc").Value.ToString), 2)
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(linhaInsertNoGrid).Cells("vOutro").Value.ToString), 2)
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(linhaInsertNoGrid).Cells("MI").Value.ToString), 2)
                Catch ex As Exception
                    If txtQuant = 0 Then txtQuant = 1
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("QCOM").Value = FormatNumber((linha("Quant").ToString), 6)
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vDesc").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vOutro").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("MI").Value = FormatNumber(0, 2)
                End Try

                'Permissão  para visualizar editar campo valor de venda
                'DataSet que  Retorna a permissao para o usuario logado para o Estoque - Se ele poderá Movimentar a Quantidade
                If CBool(permissaoUsuario.Rows(0).Item("Permis24")) Then
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vUnCom").ReadOnly = False
                Else
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vUnCom").ReadOnly = True
                End If

                'VALOR TOTAL DE VENDA CALCULANDO NA INSERÇÃO 
                '---

                'Valor do Produto qCom - Quantidade de venda / vUnCom

                Dim vProd As Double = 0

                ' As in the list path, vProd is QCOM times vUnCom and goes to TProd for Tipo "M"
                ' or to TServ otherwise; errors leave the cells untouched.
                Try
                    vProd = isNumero(dgvProdutos.Rows(linhaInsertNoGrid).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(linhaInsertNoGrid).Cells("vUnCom").Value.ToString)
                    dgvProdutos.Rows(linhaInsertNoGrid).Cells("vProd").Value = FormatNumber(vProd, 2)

                    If dtProduto.Rows(0).Item("Tipo").ToString.Trim = "M" Then
                        dgvProdutos.Rows(linhaInsertNoGrid).Cells("TProd").Value = FormatNumber(vProd, 2)
                    Else
                        dgvProdutos.Rows(linhaInsertNoGrid).Cells("TServ").Value = FormatNumber(vProd, 2)
                    End If

                Catch ex As Exception

                End Try


                ' The cost, profit and federal cells are zeroed and then set from the shared
                ' fields, with 0 for non-numeric text; the margin step comes only after the loop.
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("LUCRO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("FEDERAIS").Value = FormatNumber(0, 2)

                dgvProdutos.Rows(linhaInsertNoGrid).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                dgvProdutos.Rows(linhaInsertNoGrid).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)

                dgvProdutos.Rows(linhaInsertNoGrid).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString.Trim
            Next

            dgvProdutos.Refresh()


            ' Unlike the list path, this loop reads CProd.Value.ToString without first checking
            ' for Nothing, and it stops at the first row whose code is not above zero.
            For c As Integer = 0 To dgvProdutos.RowCount - 1
                If Val(dgvProdutos.Rows(c).Cells("CProd").Value.ToString) > 0 Then
                    Margem_Lucro_Unitaria(dgvProdutos, c)
                Else
                    Exit For
                End If
            Next


            ' The grouped path skips the single-row code below.
            GoTo fim


        End If

        ' Single-row path: it works on the row holding the current cell and does not call
        ' DadosDoProduto, so dtProduto must already hold this product from an earlier call.
        Dim linha2 As Integer = dgvProdutos.CurrentCell.RowIndex

        'adicionei quantidade pq ao adicionar a uma nova linha e essa linha ainda nao tem uma celula valor no maldito evento 

        dgvProdutos.Rows(linha2).Cells("ID").Value = 0

        ' When AEspec is false the name and unit of the current row are locked; otherwise they can
        ' be edited.
        If Not CBool(dtProduto.Rows(0).Item("AEspec").ToString) Then
            dgvProdutos.Rows(linha2).Cells("NProd").ReadOnly = True
            dgvProdutos.Rows(linha2).Cells("UN").ReadOnly = True
        Else
            dgvProdutos.Rows(linha2).Cells("NProd").ReadOnly = False
            dgvProdutos.Rows(linha2).Cells("UN").ReadOnly = False
        End If


        dgvProdutos.Rows(linha2).Cells("CUSTO").Value = FormatNumber(0, 2)
        dgvProdutos.Rows(linha2).Cells("NCM").Value = dtProduto.Rows(0).Item("NCM").ToString.Trim
        dgvProdutos.Rows(linha2).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0).Item("CMC").ToString.Trim), 2)
        dgvProdutos.Rows(linha2).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString.Trim, 5)
        dgvProdutos.Rows(linha2).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString.Trim, 5)
        dgvProdutos.Rows(linha2).Cells("Ref").Value = dtProduto.Rows(0).Item("Ref").ToString.Trim

        dgvProdutos.Rows(linha2).Cells("NProd").Value = dtProduto.Rows(0).Item("NProd").ToString

        dgvProdutos.Rows(linha2).Cells("UN").Value = dtProduto.Rows(0).Item("UN").ToString

        'VALOR DE VENDA  vUnCom
        'Padronizando valor Unitário com 10 casas decimais
        dgvProdutos.Rows(linha2).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0).Item("Venda").ToString), CDbl(dtProduto.Rows(0).Item("Venda").ToString), 0), 10)

        'Primeiro Produto Se for tipo Material soma em material caso seja tipo servico soma em servicos - 
        dgvProdutos.Rows(linha2).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString


        ' Cells the user has not filled yet make ToString fail, and the Catch then uses txtQuant
        ' as the quantity, raised to 1 when it is 0, with zero discount, other charges and MI.
        Try
            dgvProdutos.Rows(linha2).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha2).Cells("QCOM").Value.ToString), 6)
            dgvProdutos.Rows(linha2).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha2).Cells("vDesc").Value.ToString), 2)
            dgvProdutos.Rows(linha2).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha2).Cells("vOutro").Value.ToString), 2)
            dgvProdutos.Rows(linha2).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(linha2).Cells("MI").Value.ToString), 2)
        Catch ex As Exception

            If txtQuant = 0 Then txtQuant = 1
            dgvProdutos.Rows(linha2).Cells("QCOM").Value = FormatNumber(txtQuant, 6)
            dgvProdutos.Rows(linha2).Cells("vDesc").Value = FormatNumber(0, 2)
            dgvProdutos.Rows(linha2).Cells("vOutro").Value = FormatNumber(0, 2)
            dgvProdutos.Rows(linha2).Cells("MI").Value = FormatNumber(0, 2)

        End Try

        'Permissão  para visualizar editar campo valor de venda
        'DataSet que  Retorna a permissao para o usuario logado para o Estoque - Se ele poderá Movimentar a Quantidade
        If CBool(permissaoUsuario.Rows(0).Item("Permis24")) Then
            ' Permis24 in the first row of permissaoUsuario controls whether the unit price of the
            ' current row can be edited.
            dgvProdutos.Rows(linha2).Cells("vUnCom").ReadOnly = False
        Else
            dgvProdutos.Rows(linha2).Cells("vUnCom").ReadOnly = True
        End If

        'VALOR TOTAL DE VENDA CALCULANDO NA INSERÇÃO NO GRID ----
        'Valor do Produto qCom - Quantidade de venda / vUnCom
        Dim vProdLinha As Double = 0

        Try
            ' Example: QCOM 2 and vUnCom 10 give 20.00 in vProd, copied to TProd for Tipo "M" or
            ' to TServ for any other Tipo; failures are ignored.
            vProdLinha = isNumero(dgvProdutos.Rows(linha2).Cells("qCOM").Value.ToString) * isNumero(dgvProdutos.Rows(linha2).Cells("vUnCom").Value.ToString)
            dgvProdutos.Rows(linha2).Cells("vProd").Value = FormatNumber(vProdLinha, 2)

            If dtProduto.Rows(0).Item("Tipo").ToString.Trim = "M" Then
                dgvProdutos.Rows(linha2).Cells("TProd").Value = FormatNumber(vProdLinha, 2)
            Else
                dgvProdutos.Rows(linha2).Cells("TServ").Value = FormatNumber(vProdLinha, 2)
            End If

        Catch ex As Exception

        End Try

        dgvProdutos.Rows(linha2).Cells("CUSTO").Value = FormatNumber(0, 2)
        dgvProdutos.Rows(linha2).Cells("LUCRO").Value = FormatNumber(0, 2)
        dgvProdutos.Rows(linha2).Cells("FEDERAIS").Value = FormatNumber(0, 2)

        ' Here Margem_Lucro_Unitaria runs for this row before CUSTO, LUCRO and FEDERAIS are read
        ' from the shared fields. In the list and grouped paths it runs only after all their rows
        ' are filled.
        Margem_Lucro_Unitaria(dgvProdutos, linha2)

        dgvProdutos.Rows(linha2).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
        dgvProdutos.Rows(linha2).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
        dgvProdutos.Rows(linha2).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)

        dgvProdutos.Rows(linha2).Cells("Tipo").Value = dtProduto.Rows(0).Item("Tipo").ToString.Trim

' The list, grouped and single-row paths all finish here; empty-row mode and edit mode have
' already returned.
fim:

        ' Closes the Wait dialog shared by the application before any further work.
        Wait.BLL.Wait.Close()

        ' NovoCodigoDoc(False) runs only when the document number box is blank, dtCOI has rows and
        ' jaExecuteiele is still False. Setting the flag afterwards keeps later calls from
        ' creating another code.
        If txtDoc.Text.Trim = "" Then
            If dtCOI.Rows.Count > 0 Then
                If jaExecuteiele = False Then

                    NovoCodigoDoc(False)
                    jaExecuteiele = True
                End If
            End If
        End If
    End Sub

End Class
