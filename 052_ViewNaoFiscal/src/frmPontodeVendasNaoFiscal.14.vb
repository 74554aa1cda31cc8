' Adds the product held in the first row of dtProduto as a new line in the non-fiscal sale grid.
' It first requires an internal operation (dtCoi) with at least one row. If the product has no
' sale price, it asks for one, saves it through AlterarProdutoBo and reloads dtProduto. It then
' decodes a weight or price from the product's Ref when MPreco or CPerc is set, may add an
' interest percentage for credit sales, and fills the tax columns with fixed defaults. After that
' it may generate a document code once for a free cashier, and recalculaGrid runs whether or not
' the method succeeds.
Imports Cadastro.BLL
Imports System.Data.SqlClient
Imports Solar.Core.Solar_ToSTring
Imports Key.Entidades
Imports Key.BLL
Imports GENERIC.BLL
Imports Vendas.BLL
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Imports System.Drawing.Printing
Imports Key.EmpresaBLL
Imports ChamaBoleto.BLL
Imports Wait.BLL
Imports System.Windows.Forms
Imports System.Data.OleDb

Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

    Public Sub AdicionaProdutoNoGrid()

        ' Each throw below lands in the outer Catch, which shows the message; the Finally still
        ' recalculates the grid.
        Try

            'TESTA SE A CLIFOR TEM UMA COI DEFINIDA
            If dtCoi Is Nothing Then
                ' The operation field is cleared and focused before throwing so the user can type
                ' a new operation right after closing the error dialog.
                txtCCoi.Text = ""
                txtCCoi.Focus()
                Throw New Exception("Você precisa definir uma operação interna.")
            End If

            'TESTA SE A CLIFOR TEM UMA COI DEFINIDA
            If dtCoi.Rows.Count = 0 Then
                txtCCoi.Text = ""
                txtCCoi.Focus()
                Throw New Exception("Você precisa definir uma operação interna.")
            End If


            ' Neither of these two locals is read again in this method.
            Dim VProdCompraTot As Double = 0
            Dim Valor As Double = 0


            With dgvProdutos

                ' Rows.Add returns the index of the new empty row, and every cell assignment below
                ' goes through that index. The row already exists while the price prompt below
                ' runs.
                Dim qtdlinhas As Integer = .Rows.Add()


                ' The loop repeats only while the typed value parses to zero or less. A blank
                ' answer leaves the loop and the product is added with its current non-positive
                ' price. Any positive value ends the loop after one save attempt, whether the save
                ' succeeds or fails.
                While isNumero(dtProduto.Rows(0).Item("Venda").ToString) <= 0

                    frmModalGlobalImput = New Solar.Core.MetroImputBox("Produto sem Preço de Venda.", "", "O Produto : " & dtProduto.Rows(0).Item("NProd").ToString & ", está sem valor e precisamos arrumar isto.", "")
                    frmModalGlobalImput.ShowDialog()

                    ' The input box returns what the user typed through its Text property.
                    If frmModalGlobalImput.Text.Trim = "" Then Exit While

                    ' The typed value is rounded to 4 decimals before it is checked and saved.
                    Dim Valor_Informado As Double = CDbl(FormatNumber(isNumero(frmModalGlobalImput.Text.Trim), 4))
                    If Valor_Informado > 0 Then
                        _AlterarProduto = New AlterarProdutoBo
                        _produto = New PRODUTO
                        Try
                            ''ATUALIZA O PREÇO DE VENDA DO PRODUTO
                            Dim CPor As Integer = CInt(Val(dtProduto.Rows(0).Item("CProd").ToString))
                            _produto.CProd = CPor
                            _produto.Venda = Valor_Informado
                            _AlterarProduto._PRODUTO = _produto
                            ' Only CProd and Venda are set on the new PRODUTO before
                            ' AlterarProduto runs.
                            Dim _result As Boolean = _AlterarProduto.AlterarProduto()

                            If _result = True Then
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Produto alterado com Sucesso !!!", 0, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                Dim ObterRelacaoProdutos_2Bo_ As New ObterRelacaoProdutos_2Bo
                                ' After a successful save, dtProduto is queried again by CProd so
                                ' the code below reads the new Venda and not the old zero.
                                dtProduto = ObterRelacaoProdutos_2Bo_.ObterRelacaoProdutos(LinhaConexao, "", CInt(Val(CPor)), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                                ObterRelacaoProdutos_2Bo_ = Nothing
                                GC.Collect()
                            End If

                        Catch ex As Exception
                            ' A failed save is reported here and does not stop the method. The
                            ' Exit While below still runs, so the line is added with the old
                            ' price.
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        Finally
                            _AlterarProduto = Nothing
                            _produto = Nothing
                            GC.Collect()
                        End Try
                        Exit While

                    End If
                    ''''''ALTERA O PREÇO DE VENDA DO PRODUTO

                End While

                ''CPROD
                .Rows(qtdlinhas).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0).Item("CProd").ToString, 5)
                .Rows(qtdlinhas).Cells("Ref").Value = dtProduto.Rows(0).Item("Ref").ToString
                .Rows(qtdlinhas).Cells("NCM").Value = dtProduto.Rows(0).Item("NCM").ToString

                .Rows(qtdlinhas).Cells("NProd").Value = dtProduto.Rows(0).Item("NProd").ToString
                .Rows(qtdlinhas).Cells("UN").Value = dtProduto.Rows(0).Item("UN").ToString

                ' The quantity defaults to 1 and is replaced further down only when a KG weight is
                ' decoded from Ref.
                .Rows(qtdlinhas).Cells("qCOM").Value = FormatNumber(1, 4)

                Dim qcom As Double = 0
                Dim vUnCom_ As Double = 0
                ' This flag is not used in this method.
                Dim Faz_Outra_logica As Boolean = False
                ' Both columns are read as text and converted to Boolean by the implicit
                ' conversion, so each must hold text that converts, such as True or False. When
                ' either is true, characters 8 to 12 of Ref hold a weight or a price.
                If dtProduto.Rows(0).Item("MPreco").ToString OrElse dtProduto.Rows(0).Item("CPerc").ToString Then
                    Select Case dtProduto.Rows(0).Item("UN").ToString.Trim
                        ' For KG, the five digits are a weight with 3 decimals. For example, 01250
                        ' becomes 01,250, which is 1.25, and 00750 becomes 0,750, which is 0.75.
                        ' CDbl reads the comma as the decimal separator only under a culture that
                        ' uses comma decimals.
                        Case "KG"

                            Dim ss As String = Mid(dtProduto.Rows(0).Item("Ref").ToString, 8, 5)
                            If ExtencaoSolar.Left(ss, 2) = "00" Then
                                ss = "0" & "," & Strings.Right(ss, 3)
                            Else
                                ss = Strings.Left(ss, 2) & "," & Strings.Right(ss, 3)
                            End If
                            qcom = CDbl(ss)
                        Case Else
                            ' For other units, the five digits are a price with 2 decimals. For
                            ' example, 00045 becomes 0,45, 01234 becomes 12,34 and 12345 becomes
                            ' 123,45. Val removes leading zeros from the integer part.
                            Dim ss As String = Mid(dtProduto.Rows(0).Item("Ref").ToString, 8, 5)

                            If ExtencaoSolar.Left(ss, 3) = "000" Then
                                ss = Mid(ss, 4, 2)
                                ss = "0" & "," & Strings.Right(ss, 2)
                            ElseIf ExtencaoSolar.Left(ss, 2) = "00" Then
                                ss = Mid(ss, 3, 3)
                                ss = Val(Strings.Left(ss, 2)) & "," & Strings.Right(ss, 2)
                            ElseIf ExtencaoSolar.Left(ss, 1) = "0" Then
                                ss = Mid(ss, 2, 4)
                                ss = Val(Strings.Left(ss, 2)) & "," & Strings.Right(ss, 2)
                            Else
                                ss = Val(Strings.Left(ss, 3)) & "," & Strings.Right(ss, 2)
                            End If

                            ' A decoded price is only kept in vUnCom_. It replaces the product's
                            ' Venda in the price branches below.
                            vUnCom_ = CDbl(ss)
                    End Select
                End If


                If qcom > 0 Then .Rows(qtdlinhas).Cells("qCOM").Value = FormatNumber(qcom, 4)
                ' Interest is added only when the percentage is positive and usarJuros is 0.
                If porcentagemJuros > 0 AndAlso usarJuros = 0 Then
                    ' usarJuros = 0, acresdenta o juros na venda

                    'testa se a nota é a prazo.
                    'testa se esta operação é para o consumidor final (CPF...)
                    If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 AndAlso dtCoi.Rows(0).Item("APrazo") AndAlso txtCClifor.Text.Trim.Contains("CONSUMIDOR") = False Then
                        Dim vUnCom As Double = CDbl(FormatNumber(isNumero(dtProduto.Rows(0).Item("Venda").ToString), 2))
                        If vUnCom_ > 0 Then vUnCom = CDbl(FormatNumber(vUnCom_, 2))


                        ' The interest is a percentage of the unit price. For example, 10.00 at 5
                        ' percent adds 0.50, giving 10.50.
                        Dim vUnCom_Juros_Adicionado As Double = (vUnCom * porcentagemJuros) / 100
                        .Rows(qtdlinhas).Cells("vUnCom").Value = FormatNumber(vUnCom + vUnCom_Juros_Adicionado, 10)
                        ' vProd is set to the unit price as shown in vUnCom, rounded to 2
                        ' decimals, and is not multiplied by qCOM here.
                        .Rows(qtdlinhas).Cells("vProd").Value = FormatNumber(CDbl(.Rows(qtdlinhas).Cells("vUnCom").Value), 2)
                    Else
                        ' Without interest, Venda fills both columns, and a price decoded from Ref
                        ' replaces it.
                        .Rows(qtdlinhas).Cells("vUnCom").Value = FormatNumber(isNumero(dtProduto.Rows(0).Item("Venda").ToString), 10)
                        .Rows(qtdlinhas).Cells("vProd").Value = FormatNumber(isNumero(dtProduto.Rows(0).Item("Venda").ToString), 2)
                        If vUnCom_ > 0 Then
                            .Rows(qtdlinhas).Cells("vUnCom").Value = FormatNumber(vUnCom_, 10)
                            .Rows(qtdlinhas).Cells("vProd").Value = FormatNumber(vUnCom_, 2)
                        End If

                    End If

                Else
                    ' This branch repeats the no-interest pricing for the case where interest is
                    ' not configured at all.
                    .Rows(qtdlinhas).Cells("vUnCom").Value = FormatNumber(isNumero(dtProduto.Rows(0).Item("Venda").ToString), 10)
                    .Rows(qtdlinhas).Cells("vProd").Value = FormatNumber(isNumero(dtProduto.Rows(0).Item("Venda").ToString), 2)
                    If vUnCom_ > 0 Then
                        .Rows(qtdlinhas).Cells("vUnCom").Value = FormatNumber(vUnCom_, 10)
                        .Rows(qtdlinhas).Cells("vProd").Value = FormatNumber(vUnCom_, 2)
                    End If
                End If

                .Rows(qtdlinhas).Cells("CST").Value = ZeroFill(dtProduto.Rows(0).Item("CST").ToString.Trim, 3)
                ' Every line gets the fixed CFOP 5949, and the tax amounts below start at zero or
                ' blank.
                .Rows(qtdlinhas).Cells("CFOP").Value = "5949"
                .Rows(qtdlinhas).Cells("ANP").Value = ""

                .Rows(qtdlinhas).Cells("Qtrib").Value = 1
                ' VUnTrib always takes Venda, even when interest or a price decoded from Ref
                ' changed vUnCom.
                .Rows(qtdlinhas).Cells("VUnTrib").Value = FormatNumber(isNumero(dtProduto.Rows(0).Item("Venda").ToString), 2)
                ' CEST is filled from the product's RETVD column.
                .Rows(qtdlinhas).Cells("CEST").Value = ZeroFill(dtProduto.Rows(0).Item("RETVD").ToString.Trim, 7)
                .Rows(qtdlinhas).Cells("cEANTrib").Value = dtProduto.Rows(0).Item("Espe").ToString.Trim
                .Rows(qtdlinhas).Cells("cEAN").Value = dtProduto.Rows(0).Item("CBarra").ToString.Trim
                .Rows(qtdlinhas).Cells("uTrib").Value = dtProduto.Rows(0).Item("UN").ToString
                .Rows(qtdlinhas).Cells("vFrete").Value = 0
                .Rows(qtdlinhas).Cells("vDesc").Value = 0
                .Rows(qtdlinhas).Cells("vSeg").Value = 0
                .Rows(qtdlinhas).Cells("vOutro").Value = 0
                .Rows(qtdlinhas).Cells("MI").Value = 0
                .Rows(qtdlinhas).Cells("CUSTO").Value = 0
                .Rows(qtdlinhas).Cells("LUCRO").Value = 0
                .Rows(qtdlinhas).Cells("FEDERAIS").Value = 0
                .Rows(qtdlinhas).Cells("CMC").Value = 0
                .Rows(qtdlinhas).Cells("indTot").Value = "1"
                .Rows(qtdlinhas).Cells("vTotTrib").Value = "0"
                .Rows(qtdlinhas).Cells("pMVAST").Value = "0"
                .Rows(qtdlinhas).Cells("orig").Value = ""
                .Rows(qtdlinhas).Cells("vBC").Value = 0
                .Rows(qtdlinhas).Cells("pICMS").Value = 0
                .Rows(qtdlinhas).Cells("vBCST").Value = 0
                .Rows(qtdlinhas).Cells("vICMS").Value = 0
                .Rows(qtdlinhas).Cells("pICMSST").Value = 0
                .Rows(qtdlinhas).Cells("vICMSST").Value = 0
                .Rows(qtdlinhas).Cells("Origem1").Value = ""
                .Rows(qtdlinhas).Cells("pRedBC").Value = 0
                .Rows(qtdlinhas).Cells("pRedBCST").Value = 0
                .Rows(qtdlinhas).Cells("cEnq").Value = "999"
                .Rows(qtdlinhas).Cells("vBCIPI").Value = 0
                .Rows(qtdlinhas).Cells("pIPI").Value = 0
                .Rows(qtdlinhas).Cells("vIPI").Value = 0
                .Rows(qtdlinhas).Cells("qUnid").Value = "0"
                .Rows(qtdlinhas).Cells("vUnid").Value = "0"
                .Rows(qtdlinhas).Cells("CSTCOFINS").Value = dtProduto.Rows(0).Item("CSTCOFINS").ToString.Trim
                ' Both CST columns first take the product's CSTCOFINS value. The assignments
                ' further down replace both with 99, so the later value is the one that stays.
                .Rows(qtdlinhas).Cells("CSTPIs").Value = dtProduto.Rows(0).Item("CSTCOFINS").ToString.Trim
                .Rows(qtdlinhas).Cells("vBCPis").Value = FormatNumber(0, 2)
                .Rows(qtdlinhas).Cells("pPis").Value = FormatNumber(0, 2)
                .Rows(qtdlinhas).Cells("VPis").Value = FormatNumber(0, 2)
                .Rows(qtdlinhas).Cells("vBCCOFINS").Value = FormatNumber(0, 2)
                .Rows(qtdlinhas).Cells("pCOFINS").Value = FormatNumber(0, 2)
                .Rows(qtdlinhas).Cells("vCOFINS").Value = FormatNumber(0, 2)
                .Rows(qtdlinhas).Cells("CSTCOFINS").Value = "99"
                .Rows(qtdlinhas).Cells("CSTPIs").Value = "99"
                .Rows(qtdlinhas).Cells("vBCPis").Value = FormatNumber(0, 2)
                .Rows(qtdlinhas).Cells("vPis").Value = FormatNumber(0, 2)
                .Rows(qtdlinhas).Cells("pPis").Value = FormatNumber(0, 2)
                .Rows(qtdlinhas).Cells("vBCUFDest").Value = ""
                .Rows(qtdlinhas).Cells("pFCPUFDest").Value = ""
                .Rows(qtdlinhas).Cells("pICMSUFDest").Value = ""
                .Rows(qtdlinhas).Cells("pICMSInter").Value = ""
                .Rows(qtdlinhas).Cells("pICMSInterPart").Value = ""
                .Rows(qtdlinhas).Cells("vFCPUFDest").Value = ""
                .Rows(qtdlinhas).Cells("vICMSUFDest").Value = ""
                .Rows(qtdlinhas).Cells("vICMSUFRemet").Value = ""
                .Rows(qtdlinhas).Cells("produto_especifico").Value = ""


                ' Scrolls so the newly added last row is visible.
                Me.dgvProdutos.FirstDisplayedScrollingRowIndex = dgvProdutos.Rows.Count - 1


                Me.lblNProd.Text = dtProduto.Rows(0).Item("Nprod").ToString

                ' The physical and fiscal stock of the product are shown with 2 decimals.
                Me.lblFisico.Text = FormatNumber(isNumero(dtProduto.Rows(0).Item("Fisico").ToString), 2)
                Me.lblFiscal.Text = FormatNumber(isNumero(dtProduto.Rows(0).Item("Fiscal").ToString), 2)
            End With

            ' For a free cashier, a new document code is created only the first time a product is
            ' added. jaExecuteiele stops later additions from creating another one.
            If txtDoc.Text.Trim = "Caixa Livre" Then
                If dtCoi.Rows.Count > 0 Then
                    If jaExecuteiele = False Then
                        NovoCodigoDoc()
                        jaExecuteiele = True
                    End If

                End If


            End If

        Catch ex As Exception
            ' On any failure, the product label goes back to its prompt text and the wait window
            ' is closed before the error dialog opens.
            Me.lblNProd.Text = "Informe o nome ou o código do produto."
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' recalculaGrid runs on success and on failure, including when the operation check
            ' fails and no row was added.
            recalculaGrid()
            Wait.BLL.Wait.Close()
            GC.Collect()


        End Try

    End Sub

End Class
