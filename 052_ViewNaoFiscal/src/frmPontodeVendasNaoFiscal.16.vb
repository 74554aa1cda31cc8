' Handles a non-fiscal point-of-sale form. It checks the products in the sale grid against stock
' before a sale goes on, copies configuration rows into form fields, loads the product list into
' the search box's autocomplete, and styles and summarizes the product grid. CarregaConfiguracoes
' filters dtConfigGeral by CHAVE and stores each Dados value in form state. VerificaRestricoes_1
' later reads some of that state, such as UsarBloqueioDeEstoqueNegativo and bloqueioestoqueminimo,
' together with the operation row in dtCoi. Failures reach the user in two ways: as text in
' MotivoBloqueio, or as a modal MetroMessageBox kept in frmModalGlobal.
Imports View.Fiscal

Imports Key.BLL
Imports Key.Entidades
Imports Solar.Core
Imports Key.EmpresaBLL
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Wait.BLL
Imports Cadastro.BLL
Imports System.Text.RegularExpressions
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

#Region "Variaveis Locais"

#End Region

    ''' <summary>
    ''' Returns True when the sale may proceed and False when it must stop. On a False result,
    ''' MotivoBloqueio holds the reason, or is empty when a dialog has already explained it. For
    ''' each grid row with a positive product code, it fetches that product's stock row and compares
    ''' the Fiscal and/or Fisico stock columns against the row's QCom. Which columns are compared
    ''' depends on the flags in the first row of dtCoi.
    ''' </summary>
    Private Function VerificaRestricoes_1() As Boolean
        Try
            ' An empty grid always blocks, before any configuration or stock is looked at.
            If Me.dgvProdutos.RowCount = 0 Then
                Me.MotivoBloqueio = "Não Existem produtos na sua Operação."
                Return False
            End If

            ' Stock is checked only when this field is 1. CarregaConfiguracoes sets it to 1 when
            ' key 440 holds a positive number.
            If UsarBloqueioDeEstoqueNegativo = 1 Then
                ' The check is further gated on btnPesquisar.Tag, using an Is reference comparison
                ' with the "não" literal.
                If Me.btnPesquisar.Tag Is "não" Then
                    Dim dtes As New System.Data.DataTable
                    ' If neither flag is set on the operation, no stock comparison runs for any
                    ' row.
                    If CBool(Me.dtCoi.Rows(0).Item("Fiscal")) = True OrElse CBool(Me.dtCoi.Rows(0).Item("Fisico")) = True Then
                        'obter os estoques do produto
                        For indexes As Integer = 0 To Me.dgvProdutos.RowCount - 1
                            ' The loop stops at the first row whose CProd cell is Nothing, so rows
                            ' after it are never checked.
                            If Me.dgvProdutos.Rows(indexes).Cells("CProd").Value Is Nothing Then Exit For
                            ' CInt throws on a non-numeric code, and the Catch at 117 turns that
                            ' into a block. A code of zero or less ends the loop at 124.
                            If CInt(Me.dgvProdutos.Rows(indexes).Cells("CProd").Value.ToString) > 0 Then
                                Try
                                    Dim boEs As New ObterRelacaoProdutos_2Bo
                                    ' Queries with this single product code. Only row 0 of the
                                    ' result is read below.
                                    dtes = boEs.ObterRelacaoProdutos(LinhaConexao, "", CInt(Me.dgvProdutos.Rows(indexes).Cells("CProd").Value.ToString), "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                                    boEs = Nothing
                                    GC.Collect()
                                    ' If the lookup returned rows, current stock is compared
                                    ' directly. The Else branch instead adds the quantity from
                                    ' produtoIDEs to stock before comparing.
                                    If dtes.Rows.Count > 0 Then
                                        ' A product whose Tipo is "S" returns True at once, which
                                        ' ends the whole check, so later rows are not examined.
                                        If dtes.Rows(0).Item("Tipo").ToString = "S" Then
                                            Return True
                                        End If
' Target of the GoTo at 113, which re-enters the plain comparison from the Else branch.
VerificarEstoque:
                                        ' When NEstoque is True the stock comparisons are skipped.
                                        ' The minimum-stock warning at 73 still runs, because it
                                        ' sits outside this If.
                                        If CBool(dtes.Rows(0).Item("NEstoque")) = False Then
                                            If CBool(Me.dtCoi.Rows(0).Item("Fiscal")) = True Then
                                                If IsNumeric(dtes.Rows(0).Item("Fiscal").ToString) = True Then
                                                    ' A non-numeric QCom counts as 0, so it never
                                                    ' blocks. Example: Fiscal "3" and QCom "5" gives 3 <
                                                    ' 5, so the dialog is shown and False is returned.
                                                    If If(IsNumeric(dtes.Rows(0).Item("Fiscal").ToString), CDbl(dtes.Rows(0).Item("Fiscal").ToString), 0) < If(IsNumeric(Me.dgvProdutos.Rows(indexes).Cells("QCom").Value.ToString), CDbl(Me.dgvProdutos.Rows(indexes).Cells("QCom").Value.ToString), 0) Then
                                                        frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto da linha : " & CStr(indexes + 1), "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbCrLf & "E o produto : " & CInt(Me.dgvProdutos.Rows(indexes).Cells("CProd").Value.ToString) & "-" & Me.dgvProdutos.Rows(indexes).Cells("NProd").Value.ToString & " , tem : " & dtes.Rows(0).Item("Fiscal").ToString & vbCrLf & ", e você está tentando baixar : " & Me.dgvProdutos.Rows(indexes).Cells("QCom").Value.ToString & vbCrLf & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                        Me.frmModalGlobal.ShowDialog()
                                                        ' Cleared because the dialog has already explained
                                                        ' the block.
                                                        Me.MotivoBloqueio = ""
                                                        Return False
                                                    End If

                                                End If
                                            End If
                                            If CBool(Me.dtCoi.Rows(0).Item("Fisico")) = True Then
                                                If IsNumeric(dtes.Rows(0).Item("Fisico").ToString) = True Then
                                                    ' Same rule as the fiscal check, applied to the
                                                    ' Fisico column. If both flags are set, a row must
                                                    ' pass both checks.
                                                    If If(IsNumeric(dtes.Rows(0).Item("Fisico").ToString), CDbl(dtes.Rows(0).Item("Fisico").ToString), 0) < If(IsNumeric(Me.dgvProdutos.Rows(indexes).Cells("QCom").Value.ToString), CDbl(Me.dgvProdutos.Rows(indexes).Cells("QCom").Value.ToString), 0) Then
                                                        frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto da linha : " & CStr(indexes + 1), "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbCrLf & "E o produto : " & CInt(Me.dgvProdutos.Rows(indexes).Cells("CProd").Value.ToString) & "-" & Me.dgvProdutos.Rows(indexes).Cells("NProd").Value.ToString & " , tem : " & dtes.Rows(0).Item("Fisico").ToString & vbCrLf & ", e você está tentando baixar : " & Me.dgvProdutos.Rows(indexes).Cells("QCom").Value.ToString & vbCrLf & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                        Me.frmModalGlobal.ShowDialog()
                                                        Me.MotivoBloqueio = ""
                                                        Return False
                                                    End If

                                                End If

                                            End If
                                        End If
                                        'Está Abaixo do Estoque minimo?
                                        If bloqueioestoqueminimo = True Then
                                            ' Unlike the checks above, this block only warns. It
                                            ' never returns False, and the loop moves on to the
                                            ' next row.
                                            If IsNumeric(dtes.Rows(0).Item("Fisico").ToString) = True Then
                                                ' A minimum of 1 or less is ignored. Only minimums
                                                ' above 1 can trigger the warning.
                                                If isNumero(dtes.Rows(0).Item("QMinimo").ToString) > 1 Then
                                                    ' Gives the stock left after this sale. Example:
                                                    ' Fisico 10 and QCom 4 give es = 6. With QMinimo 6,
                                                    ' 6 <= 6 shows the warning.
                                                    Dim es As Double = CDbl(dtes.Rows(0).Item("Fisico").ToString) - isNumero(Me.dgvProdutos.Rows(indexes).Cells("QCom").Value.ToString)
                                                    If es <= isNumero(dtes.Rows(0).Item("QMinimo").ToString) Then
                                                        frmModalGlobal = New MetroMessageBox("O Sistema foi configurado para alertar quando o estoque físico atual do produto estiver próximo ao MÍNIMO definido em cadastro de produtos, neste caso o produto da linha : " & CStr(indexes + 1), CInt(Me.dgvProdutos.Rows(indexes).Cells("CProd").Value.ToString) & "-" & Me.dgvProdutos.Rows(indexes).Cells("NProd").Value.ToString & " , tem : " & es & vbCrLf & ", somado ao que está tentando vender, e o estoque mínimo estipulado para bloqueio é : " & isNumero(dtes.Rows(0).Item("QMinimo").ToString) & vbCrLf & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                        Me.frmModalGlobal.ShowDialog()
                                                    End If
                                                End If

                                            End If
                                        End If

                                    Else
                                        If CBool(dtes.Rows(0).Item("NEstoque")) = False Then
                                            ' Called with the product code, the trimmed dtEmissao
                                            ' and the grid row's ID. The result is read back from
                                            ' produtoIDEs.
                                            ObterIDparaLinha(CInt(Me.dgvProdutos.Rows(indexes).Cells("CProd").Value), Me.dtEmissao.Trim, CInt(Me.dgvProdutos.Rows(indexes).Cells("ID").Value))
                                            If Me.produtoIDEs.Rows.Count > 0 Then
                                                Dim tipoES As String = Me.produtoIDEs.Rows(0).Item("Tipo").ToString
                                                ' CDbl throws if Quant is not numeric. The Catch at
                                                ' 117 turns that into a block.
                                                Dim quantES As Double = CDbl(Me.produtoIDEs.Rows(0).Item("Quant").ToString)
                                                If CBool(Me.dtCoi.Rows(0).Item("Fiscal")) = True Then
                                                    If IsNumeric(dtes.Rows(0).Item("Fiscal").ToString) = True Then
                                                        ' Quant is added to the current stock before the
                                                        ' comparison. Example: Fiscal 2, Quant 3 and QCom 4
                                                        ' give 5 < 4, which is false, so the row passes.
                                                        If If(IsNumeric(dtes.Rows(0).Item("Fiscal").ToString), CDbl(dtes.Rows(0).Item("Fiscal").ToString) + quantES, 0) < If(IsNumeric(Me.dgvProdutos.Rows(indexes).Cells("QCom").Value.ToString), CDbl(Me.dgvProdutos.Rows(indexes).Cells("QCom").Value.ToString), 0) Then
                                                            frmModalGlobal = New MetroMessageBox("Estoque Fiscal Insuficiente para o produto da linha : " & CStr(indexes + 1), "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbCrLf & "E o produto : " & CInt(Me.dgvProdutos.Rows(indexes).Cells("CProd").Value.ToString) & "-" & Me.dgvProdutos.Rows(indexes).Cells("NProd").Value.ToString & " , tem : " & dtes.Rows(0).Item("Fiscal").ToString & vbCrLf & ", e você está tentando baixar : " & Me.dgvProdutos.Rows(indexes).Cells("QCom").Value.ToString & vbCrLf & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                            Me.frmModalGlobal.ShowDialog()
                                                            Me.MotivoBloqueio = ""
                                                            Return False
                                                        End If
                                                    End If
                                                End If
                                                If CBool(Me.dtCoi.Rows(0).Item("Fisico")) = True Then
                                                    If IsNumeric(dtes.Rows(0).Item("Fisico").ToString) = True Then
                                                        If If(IsNumeric(dtes.Rows(0).Item("Fisico").ToString), CDbl(dtes.Rows(0).Item("Fisico").ToString) + quantES, 0) < If(IsNumeric(Me.dgvProdutos.Rows(indexes).Cells("QCom").Value.ToString), CDbl(Me.dgvProdutos.Rows(indexes).Cells("QCom").Value.ToString), 0) Then
                                                            frmModalGlobal = New MetroMessageBox("Estoque Físico Insuficiente para o produto da linha : " & CStr(indexes + 1), "O Sistema foi configurado para não permitir operações quando o estoque for insuficiente." & vbCrLf & "E o produto : " & CInt(Me.dgvProdutos.Rows(indexes).Cells("CProd").Value.ToString) & "-" & Me.dgvProdutos.Rows(indexes).Cells("NProd").Value.ToString & " , tem : " & dtes.Rows(0).Item("Fisico").ToString & vbCrLf & ", e você está tentando baixar : " & Me.dgvProdutos.Rows(indexes).Cells("QCom").Value.ToString & vbCrLf & "Recomendamos que verifique os demais produtos desta operação para não continuar a ver esta mensage.", 6, 0, "", "", False, False, "")
                                                            Me.frmModalGlobal.ShowDialog()
                                                            Me.MotivoBloqueio = ""
                                                            Return False
                                                        End If
                                                    End If
                                                End If
                                            Else
                                                ' With no produtoIDEs row, control jumps back to the
                                                ' plain comparison at VerificarEstoque.
                                                GoTo VerificarEstoque
                                            End If
                                        End If
                                    End If
                                Catch ex As Exception
                                    ' Any failure while handling a row blocks the sale, with the
                                    ' exception text as the reason.
                                    Me.MotivoBloqueio = "Tivemos um problema não esperado : " & ex.Message
                                    Return False
                                Finally
                                    ' Runs on every iteration, including those that return from
                                    ' inside the Try.
                                    GC.Collect()
                                End Try
                            Else
                                Exit For
                            End If
                        Next
                    End If

                End If
            End If

            ' Blocks when no operation is loaded. The stock section above reads dtCoi row 0 before
            ' this test runs.
            If Me.dtCoi.Rows.Count = 0 Then
                Me.MotivoBloqueio = "Você primeiro precisa escolher uma operação interna para prosseguir."
                Return False
            End If


        Catch ex As Exception
            ' Shows the error and records it in MotivoBloqueio. Execution then continues to the
            ' Return True below.
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.MotivoBloqueio = ex.Message
            Me.frmModalGlobal.ShowDialog()
        End Try
        ' Reached when no rule returned False, and also after the outer Catch.
        Return True
    End Function

    ''' <summary>
    ''' Reads dtConfigGeral through one DataView, dv, by resetting RowFilter for each key. Each read
    ''' uses the first matching row's Dados. The order of steps matters: key 573 sets idCClifor
    ''' before the customer lookup at 200, and key 486 is read before 487 depends on it. The method
    ''' can also prompt the user for an account and write key 589 back to the configuration.
    ''' </summary>
    Public Sub CarregaConfiguracoes()

        'esta relação estava em :CarregaGridContas

        RelacaoVendedor(DirectCast(usuario, IntCClifor).CCLifor)


        'Mostrar codigo da caixa e PDV
        Label23.Text = "Código do Caixa : " & Me.codigoCaixa
        Label26.Text = "Código do PDV : " & Me.codigoPDV

        ' dv and filtro are fields, so the last filter set here stays in place after the method
        ' returns.
        dv = New DataView(Me.dtConfigGeral)
        ' Receives indexX as it stands before key 215 reassigns it at 165.
        RelacaoCentroDecustos(indexX)


        filtro = "CHAVE = 215"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' FindString returns -1 when no item starts with the text, and setting SelectedIndex
            ' to -1 clears the combo's selection.
            indexX = cboCCusto.FindString(ZeroFill(dv.Item(0).Row("Dados").ToString, 5))
            cboCCusto.SelectedIndex = indexX
        End If

        filtro = "CHAVE = 573"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Not inside a Try, so a non-numeric Dados here throws to the caller.
            idCClifor = CInt(dv.Item(0).Row("Dados").ToString)
            RelacaoPessoa(idCClifor, "")
        End If

        Dim UsaVendaConsumidorFinal As Boolean = False
        filtro = "CHAVE = 485"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Only the value 1 turns the option on. Any other number leaves it False.
            If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                UsaVendaConsumidorFinal = True
            Else
                UsaVendaConsumidorFinal = False
            End If

        End If

        filtro = "CHAVE = 440"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Any positive value enables the stock block. Zero or a missing key leaves
            ' UsarBloqueioDeEstoqueNegativo as it was.
            If CDbl(dv.Item(0).Row("Dados").ToString) > 0 Then
                UsarBloqueioDeEstoqueNegativo = 1
            End If
        End If


        If UsaVendaConsumidorFinal = True Then
            ' Searches by the name "CONSUMIDOR" with code 0. If nothing is found, it falls back to
            ' the customer code from key 573.
            RelacaoPessoa(0, "CONSUMIDOR")
            'Verificar se CF está na empresa
            If Me.dtPessoa.Rows.Count = 0 Then

                RelacaoPessoa(idCClifor, "")
            End If
        Else
            RelacaoPessoa(idCClifor, "")

        End If

        If Me.dtPessoa.Rows.Count > 0 Then
            ' Filled only while blank, so a customer already chosen is kept. The format is the
            ' zero-filled code, two spaces, then the name.
            If Me.aPessoa.Trim = "" Then
                aPessoa = ZeroFill(Me.dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & Me.dtPessoa.Rows(0).Item("NClifor").ToString
            End If
        End If


        filtro = "CHAVE = 34"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' The same Dados value is passed to RelacaoCOI and kept in coipadraoPdv.
            RelacaoCOI(CInt(dv.Item(0).Row("Dados").ToString), True, True)
            coipadraoPdv = CInt(dv.Item(0).Row("Dados").ToString)
        End If

        filtro = "CHAVE = 492"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                usarBloqueioEmVendas = True
            Else
                usarBloqueioEmVendas = False
            End If

        End If

        filtro = "CHAVE = 562"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                bloquarVisaoClientesBloqueados = True
            Else
                bloquarVisaoClientesBloqueados = False
            End If

        End If


        filtro = "CHAVE = 62"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                barraspelaReferencia = True
            Else
                barraspelaReferencia = False
            End If

        End If


        ' The Tag "b" or "d" and the icon record which search mode key 62 selected.
        If barraspelaReferencia = True Then
            Me.picBusca.Tag = "b"
            Me.picBusca.Image = My.Resources.barcode
        Else
            Me.picBusca.Tag = "d"
            Me.picBusca.Image = My.Resources.hashtag
        End If


        'Buscar pelo seu codigo de produtos começando a pesquisar a apartir de X caracteres

        filtro = "CHAVE = 491"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Stored as an integer character count. A non-numeric value throws to the caller.
            seusabarrasComecarpesquisarapartirdeXcaracteres = CInt(dv.Item(0).Row("Dados").ToString)

        End If


        filtro = "CHAVE = 486"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                iniciarvendaUmaUnidade = True
            Else
                iniciarvendaUmaUnidade = False
            End If

        End If

        filtro = "CHAVE = 487"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 487 is read only when key 486 enabled one-unit sales. Otherwise
            ' saltarProximaLinhaseChave486forUM keeps its previous value.
            If iniciarvendaUmaUnidade = True Then
                If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                    saltarProximaLinhaseChave486forUM = True
                Else
                    saltarProximaLinhaseChave486forUM = False
                End If
            End If

        End If

        filtro = "CHAVE = 380"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Checked at 368, where zero produces a configuration warning.
            cliPadraoCx_Venda = CInt(dv.Item(0).Row("Dados").ToString)
        End If


        filtro = "CHAVE = 589"
        dv.RowFilter = filtro
        Dim criarChave As Boolean = False
        If dv.Count > 0 Then
            ' Parses Dados as an integer. A missing key instead sets criarChave and jumps straight
            ' into the prompt.
            contaPadraoCX_VENDA = CInt(CStr(CInt(dv.Item(0).Row("Dados").ToString)))
        Else
            criarChave = True
            GoTo trocarConta
        End If

        ' A present key whose value is 0 also leads to the prompt. In that case the existing key
        ' is altered rather than created.
        If Val(contaPadraoCX_VENDA) = 0 Then
trocarConta:
            'Criar chave se não existir
            frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa informar uma conta Gerencial para prosseguir...", 6, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()


            Try
trocarConta2:
                ' This loop repeats the account search until contaPadraoCX_VENDA is positive, so
                ' the method cannot continue without a choice.
                ChamaFormPesquisaContas()
                If Val(contaPadraoCX_VENDA) <= 0 Then
                    frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa mesmo informar uma conta Gerencial para prosseguir...", 6, 0, "", "", False, False, "")
                    Me.frmModalGlobal.ShowDialog()
                    GoTo trocarConta2
                End If
                If criarChave = True Then
                    _IncluirKey_SysBo = New IncluirKey_SysBo
                    ' A missing key is inserted with the chosen account. If the insert fails, the
                    ' account is reset to 0 after the message.
                    If _IncluirKey_SysBo.IncluirKey_SysBo(589, "CONTA GERENCIAL PADRAO VENDA CAIXA", CStr(contaPadraoCX_VENDA), False) = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                        Me.frmModalGlobal.ShowDialog()
                        contaPadraoCX_VENDA = 0
                    End If
                Else
                    _AlterarChaveKeySys = New AlterarValorKey_SysBo

                    ' An existing key is updated in place. If the update fails, the account is
                    ' reset to 0.
                    If _AlterarChaveKeySys.AlterarValorKey_Sys(CStr(contaPadraoCX_VENDA), CStr(589)) = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbCrLf & "ALTERE MANUALMENTE.", 6, 0, "", "", False, False, "")
                        Me.frmModalGlobal.ShowDialog()
                        contaPadraoCX_VENDA = 0
                    End If
                End If


            Catch exk As IncluirKey_SysExceptions
                ' Only IncluirKey_SysExceptions is handled here. Other exceptions propagate to the
                ' caller.
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exk.Message, 2, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If


        If Val(cliPadraoCx_Venda) = 0 Then
            ' Only shows the message. The method goes on loading the remaining keys.
            Me.frmModalGlobal = New MetroMessageBox("Falta configurar.", "Você deverá informar um valor diferente de ZERO para chave de configuração 382" & vbCrLf & "Este módulo deverá ser ENCERRADO.", 6, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        End If

        filtro = "CHAVE = 95"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            optantepelosimplesnacional = CInt(dv.Item(0).Row("Dados").ToString)
        End If

        filtro = "CHAVE = 120"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 120 is read after key 95, so when both exist, 120's value wins.
            optantepelosimplesnacional = CInt(dv.Item(0).Row("Dados").ToString)
        End If

        If Val(Me.DadosEmpresaLogada.PrefixoNFe) <= 1 Then
            ' Overrides both keys when Val of PrefixoNFe is 1 or less. A non-numeric prefix gives
            ' Val = 0, so it also forces 1.
            optantepelosimplesnacional = 1
        End If

        filtro = "CHAVE = 112"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Kept as raw text, with no trimming or conversion.
            msgp1 = dv.Item(0).Row("Dados").ToString
        End If
        filtro = "CHAVE = 113"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            msgp2 = dv.Item(0).Row("Dados").ToString
        End If


    End Sub



    ''' <summary>
    ''' Rebuilds the search box's autocomplete list from dtProdutoLista, with one entry per row. An
    ''' empty table leaves the list untouched and shows no wait screen.
    ''' </summary>
    Public Sub BindComboPodutos()
        Try
            If dtProdutoLista.Rows.Count > 0 Then
                ' Closes any earlier wait screen before opening this one.
                Wait.BLL.Wait.Close()
                Wait.BLL.Wait.Show("Aguarde!!!" & vbCrLf & "Carregando Relação de Produtos na memória.")

                Dim lst As New List(Of String)
                ' The list is assigned before it is filled and assigned again after the loop.
                txtBuscaProdutos.AutoCompleteList = lst

                For Each lprod As DataRow In dtProdutoLista.Rows
                    ' Lets the form process messages between rows while a long table loads.
                    Application.DoEvents()
                    ' The code is padded to 5 digits by keeping the rightmost five characters. For
                    ' example, 42 becomes "00042 - name", and 123456 becomes "23456 - name".
                    lst.Add(Strings.Right("00000" & lprod("CProd").ToString, 5) & " - " & lprod("NProd").ToString)
                Next

                txtBuscaProdutos.AutoCompleteList = lst
            End If
        Catch ex As Exception
            ' Errors are swallowed here. The only visible effect is that the wait screen closes.
            Wait.BLL.Wait.Close()

        Finally
            Wait.BLL.Wait.Close()

        End Try
    End Sub


    ''' <summary>
    ''' Clears dtProdutoLista, queries the full product list (code 0 with "M" among the filters),
    ''' then rebuilds the autocomplete from the result.
    ''' </summary>
    Public Sub CarregarRelacaoProdutos()
        Try
            dtProdutoLista = Nothing
            dtProdutoLista = New DataTable
            ' Runs against the new empty table, which BindComboPodutos skips because it has no
            ' rows.
            BindComboPodutos()

            _ObterRelacaoProdutos_2Bo = New ObterRelacaoProdutos_2Bo
            ' If this query throws, dtProdutoLista stays as the empty table, and the error is
            ' shown by the Catch.
            dtProdutoLista = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(LinhaConexao, "", 0, "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

            BindComboPodutos()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Finally
            Wait.BLL.Wait.Close()
            ' Drops the business-object reference whether or not the query succeeded.
            _ObterRelacaoProdutos_2Bo = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Shows the empty-sale label when the grid has no rows. Otherwise it shows the item count,
    ''' which is not zero-padded: 7 rows display "Total Itens : 7".
    ''' </summary>
    Private Sub VerificaDadosDataGridProdutosVenda()
        If Me.dgvProdutos.Rows.Count = 0 Then
            lblProdutosVenda.Visible = True

            lblItens.Visible = False
            lblItens.Text = "Total Itens : 000"
        Else

            lblItens.Visible = True
            lblItens.Text = "Total Itens : " & Me.dgvProdutos.Rows.Count

            lblProdutosVenda.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sets fonts, colors and header styles on dgvProdutos.
    ''' </summary>
    Private Sub PFormataGridView()
        With dgvProdutos
            ' Don't auto-generate Grid Columns here, provide own poistion in screen and Headers
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.FromArgb(13, 57, 141)
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With

            'Definey GridLine color
            .GridColor = Color.Blue

            ' Set property values to default Style
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            ' Replaces the blue grid color set just above, so Silver is the color that applies.
            .GridColor = Color.Silver

            ' Set property values to match RowHeader GUI style
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With


        End With
    End Sub

End Class
