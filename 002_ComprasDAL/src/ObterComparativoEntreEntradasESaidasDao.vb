' Builds a per-product comparison of stock entries against exits from an OleDb database reached
' through the shared Conexao connection. The one public function first defines the result columns.
' It then fills a filter array of condition/value pairs from its optional arguments, joins the
' filled pairs into a WHERE clause, and loads every matching movement row joined with its product,
' operation, supplier, group, subgroup and section. Those rows are folded into one result row per
' product, holding summed entries, summed exits, their difference and the supplier of the latest
' entry. The connection opens inside the call and closes in Finally, where the command and adapter
' fields are also disposed and set to Nothing, so each instance serves a single call.
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterComparativoEntreEntradasESaidasDao
    ''' <summary>
    ''' Raw movement rows returned by the query. The aggregation loop reads this table repeatedly,
    ''' and it is set to Nothing in Finally.
    ''' </summary>
    Private dtEntradaseSaidas As DataTable
    ''' <summary>
    ''' Output table. Its columns are added inside the function, and Columns.Add throws on a name
    ''' that already exists, so a second call on the same instance cannot rebuild it.
    ''' </summary>
    Private dtResultado As New DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter

    ''' <summary>
    ''' Sort keys that the Select Case below maps to ES_PRODUTO column names in OrderBy.
    ''' </summary>
    Public Enum Ordenar
        Ref = 0
        Nprod = 1
        Cprod = 2
    End Enum

    ''' <summary>
    ''' Each remove* flag set to True adds a condition that keeps only rows whose named column is
    ''' False, or greater than zero for the price and stock flags; False or Nothing adds no
    ''' condition. The two removerqueMov* flags instead require the COI column to equal the Boolean
    ''' passed, and add nothing when Nothing. The date range and the status condition are always
    ''' applied, so dInicio and dTFim are expected to carry values.
    ''' </summary>
    Public Function ObterComparativoEntreEntradasESaidas(Optional dInicio As Date? = Nothing,
                                                         Optional dTFim As Date? = Nothing,
                                                         Optional CGru As Integer? = Nothing,
                                                         Optional CSub As Integer? = Nothing,
                                                         Optional CSec As Integer? = Nothing,
                                                         Optional CProd As Integer? = Nothing,
                                                         Optional removeInvent As Boolean? = Nothing, Optional removeDevolucao As Boolean? = Nothing,
                                                         Optional removeDiverso As Boolean? = Nothing, Optional removeTransferencia As Boolean? = Nothing,
                                                         Optional removeConversao As Boolean? = Nothing, Optional removeValorIgualAZero As Boolean? = Nothing,
                                                         Optional removeProdutosDesabilitados As Boolean? = Nothing,
                                                         Optional removeSemEstoqueFisico As Boolean? = Nothing, Optional removeSemEstoqueFiscal As Boolean? = Nothing,
                                                         Optional removeNEstoque As Boolean? = Nothing, Optional ByVal ordem As String = "Asc",
                                                         Optional ByVal ordenarPor As Ordenar = Ordenar.Ref,
                                                         Optional removerqueMovEstoqueFisico As Boolean? = Nothing, Optional removerqueMovEstoqueFiscal As Boolean? = Nothing) As DataTable
        Dim i As Integer = 0
        Try

            ' The column order here must match the argument order of the Rows.Add call in the loop
            ' below.
            dtResultado.Columns.Add("CProd", GetType(Integer))
            dtResultado.Columns.Add("NProd")
            dtResultado.Columns.Add("Ref")
            dtResultado.Columns.Add("Entrada", GetType(Double))
            dtResultado.Columns.Add("Saida", GetType(Double))
            dtResultado.Columns.Add("Diferenca", GetType(Double))
            dtResultado.Columns.Add("Fisico", GetType(Double))
            dtResultado.Columns.Add("Fiscal", GetType(Double))
            dtResultado.Columns.Add("Fabrica", GetType(Double))
            dtResultado.Columns.Add("CClifor", GetType(Integer))
            dtResultado.Columns.Add("NClifor")
            dtResultado.Columns.Add("CGRu", GetType(Integer))
            dtResultado.Columns.Add("NGru")
            dtResultado.Columns.Add("CSub", GetType(Integer))
            dtResultado.Columns.Add("NSUb")
            dtResultado.Columns.Add("CSec", GetType(Integer))
            dtResultado.Columns.Add("NSec")
            dtResultado.Columns.Add("Original")
            dtResultado.TableName = "RESULTADO"

            Dim SQL As String = ""
            Dim OrderBy As String = ""
            Select Case ordenarPor
                Case Ordenar.Cprod
                    OrderBy = "ES_PRODUTO.CProd"
                Case Ordenar.Ref
                    OrderBy = "ES_PRODUTO.Ref"
                Case Ordenar.Nprod
                    OrderBy = "ES_PRODUTO.NProd"
            End Select

            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text
                ' Column 0 holds the SQL fragment and column 1 holds its value. A slot is used
                ' only when its value is non-empty. Slot 18 is never assigned, and Nothing
                ' compares equal to an empty string, so the loop skips it.
                Dim FilteroW(18, 1) As Object '0 colunas,1 linhas
                Dim camada As Integer = 0
                Dim Pesquisar As Object = ""
                Dim DT1 As String = ""
                Dim Data1 As Date = FormatDateTime(dInicio, DateFormat.ShortDate)
                Dim DT2 As String = ""
                Dim Data2 As Date = FormatDateTime(dTFim, DateFormat.ShortDate)
                'Data
                FilteroW(0, 0) = "ES_PRODUTO.DEmis Between "
                FilteroW(0, 1) = ""
                ' The #MM/dd/yyyy# form is the Jet date literal, read month-first whatever the
                ' machine culture. Between includes both end dates.
                DT1 = "#" & Data1.ToString("MM/dd/yyyy") & "#"
                DT2 = "#" & Data2.ToString("MM/dd/yyyy") & "#"

                FilteroW(0, 1) = DT1 & " and " & DT2

                'Grupo
                FilteroW(1, 0) = "PRODUTO.CGru="
                If CGru.HasValue = True Then
                    FilteroW(1, 1) = "" & CGru & ""
                Else
                    FilteroW(1, 1) = ""
                End If

                'Sub
                FilteroW(2, 0) = "PRODUTO.CSub="
                If CSub.HasValue = True Then
                    FilteroW(2, 1) = "" & CSub & ""
                Else
                    FilteroW(2, 1) = ""
                End If


                'Sec
                FilteroW(3, 0) = "PRODUTO.CSec="
                If CSec.HasValue = True Then
                    FilteroW(3, 1) = "" & CSec & ""
                Else
                    FilteroW(3, 1) = ""
                End If

                'Prod
                FilteroW(4, 0) = "PRODUTO.CProd="
                If CProd.HasValue = True Then
                    FilteroW(4, 1) = "" & CProd & ""
                Else
                    FilteroW(4, 1) = ""
                End If

                'NaoExibirInventarios
                Dim NotDOC As String = "'IV'"
                If removeInvent.HasValue = True Then
                    If removeInvent = True Then
                        FilteroW(5, 0) = "left([ES_PRODUTO].[DOC],2) <> "
                        FilteroW(5, 1) = NotDOC
                    Else
                        FilteroW(5, 1) = ""
                    End If
                Else
                    FilteroW(5, 1) = ""
                End If

                'removeDevolucao
                Dim removeDevolucaoValue As Boolean = False
                If removeDevolucao.HasValue = True Then
                    If removeDevolucao = True Then
                        FilteroW(6, 0) = "COI.DEvol="
                        ' Concatenating a Boolean yields the text "False", so the condition
                        ' becomes COI.DEvol=False. The flags below that follow this pattern work
                        ' the same way.
                        FilteroW(6, 1) = "" & removeDevolucaoValue & ""
                    Else
                        FilteroW(6, 1) = ""
                    End If
                Else
                    FilteroW(6, 1) = ""
                End If

                'removeDiverso
                Dim removeDiversoValue As Boolean = False
                If removeDiverso.HasValue = True Then
                    If removeDiverso = True Then
                        FilteroW(7, 0) = "COI.Diverso="
                        FilteroW(7, 1) = "" & removeDiversoValue & ""
                    Else
                        FilteroW(7, 1) = ""
                    End If
                Else
                    FilteroW(7, 1) = ""
                End If

                'removeTransferencia
                Dim removeTransferenciaValue As Boolean = False
                If removeTransferencia.HasValue = True Then
                    If removeTransferencia = True Then
                        FilteroW(8, 0) = "COI.Transf="
                        FilteroW(8, 1) = "" & removeTransferenciaValue & ""
                    Else
                        FilteroW(8, 1) = ""
                    End If
                Else
                    FilteroW(8, 1) = ""
                End If

                'removeConversao
                Dim removeConversaoValue As Boolean = False
                If removeConversao.HasValue = True Then
                    If removeConversao = True Then
                        FilteroW(9, 0) = "COI.Conv="
                        FilteroW(9, 1) = "" & removeConversaoValue & ""
                    Else
                        FilteroW(9, 1) = ""
                    End If
                Else
                    FilteroW(9, 1) = ""
                End If

                'removeValorIgualAZero
                Dim removeValorIgualAZeroValue As Double = 0
                If removeValorIgualAZero.HasValue = True Then
                    If removeValorIgualAZero = True Then
                        ' Produces "PRODUTO.Venda > 0", which keeps only products with a positive
                        ' sale price.
                        FilteroW(10, 0) = "PRODUTO.Venda > "
                        FilteroW(10, 1) = "" & removeValorIgualAZeroValue & ""
                    Else
                        FilteroW(10, 1) = ""
                    End If
                Else
                    FilteroW(10, 1) = ""
                End If

                'removeProdutosDesabilitados
                Dim removeProdutosDesabilitadosValue As Boolean = False
                If removeProdutosDesabilitados.HasValue = True Then
                    If removeProdutosDesabilitados = True Then
                        ' The fragment already contains the Desab test, and the appended value
                        ' completes "NHabil =False".
                        FilteroW(11, 0) = "PRODUTO.Desab = False And PRODUTO.NHabil ="
                        FilteroW(11, 1) = "" & removeProdutosDesabilitadosValue & ""
                    Else
                        FilteroW(11, 1) = ""
                    End If
                Else
                    FilteroW(11, 1) = ""
                End If

                'removeSemEstoqueFiscal
                Dim removeSemEstoqueFiscalValue As Double = 0
                If removeSemEstoqueFiscal.HasValue = True Then
                    If removeSemEstoqueFiscal = True Then
                        FilteroW(12, 0) = "PRODUTO.Fiscal >"
                        FilteroW(12, 1) = "" & removeSemEstoqueFiscalValue & ""
                    Else
                        FilteroW(12, 1) = ""
                    End If
                Else
                    FilteroW(12, 1) = ""
                End If

                'removeSemEstoqueFisico
                Dim removeSemEstoqueFisicoValue As Double = 0
                If removeSemEstoqueFisico.HasValue = True Then
                    If removeSemEstoqueFisico = True Then
                        FilteroW(13, 0) = "PRODUTO.Fisico >"
                        FilteroW(13, 1) = "" & removeSemEstoqueFisicoValue & ""
                    Else
                        FilteroW(13, 1) = ""
                    End If
                Else
                    FilteroW(13, 1) = ""
                End If

                'removeNEstoque
                Dim removeNEstoqueValue As Boolean = False
                If removeNEstoque.HasValue = True Then
                    If removeNEstoque = True Then
                        FilteroW(14, 0) = "PRODUTO.NEstoque="
                        FilteroW(14, 1) = "" & removeNEstoqueValue & ""
                    Else
                        FilteroW(14, 1) = ""
                    End If
                Else
                    FilteroW(14, 1) = ""
                End If

                Dim removeMovEstoqueFisicoValue As Boolean = True
                ' Nothing leaves the slot empty. Otherwise the fragment is always set, and the
                ' value is the flag itself, so True keeps only operations with COI.Fisico=True.
                If Not removerqueMovEstoqueFisico.HasValue Then
                    FilteroW(15, 1) = ""
                Else
                    If removerqueMovEstoqueFisico = False Then
                        FilteroW(15, 0) = "COI.Fisico="
                        FilteroW(15, 1) = "" & False & ""
                    Else
                        FilteroW(15, 0) = "COI.Fisico="
                        FilteroW(15, 1) = "" & True & ""
                    End If
                End If

                Dim removeMovEstoqueFiscalValue As Boolean = True
                If Not removerqueMovEstoqueFiscal.HasValue Then
                    FilteroW(16, 1) = ""
                Else
                    If removerqueMovEstoqueFiscal = False Then
                        FilteroW(16, 0) = "COI.Fiscal="
                        FilteroW(16, 1) = "" & False & ""
                    Else
                        FilteroW(16, 0) = "COI.Fiscal="
                        FilteroW(16, 1) = "" & True & ""
                    End If
                End If

                'StatusES
                FilteroW(17, 0) = "ES_PRODUTO.STATUS<>"
                FilteroW(17, 1) = "'CANCEL'"



                ' With only CGru=3 passed, Pesquisar becomes the date range, then "And
                ' PRODUTO.CGru=3", then "And ES_PRODUTO.STATUS<>'CANCEL'", followed by a trailing
                ' " And ". The camada counter rises to 3.
                For indice As Integer = 0 To 18
                    If FilteroW(indice, 1) <> "" Then
                        camada += 1
                        Pesquisar = Pesquisar & FilteroW(indice, 0) & FilteroW(indice, 1) & " And "
                    End If
                Next

                If Pesquisar.ToString() <> "" Then
                    ' Len minus 5 removes the trailing " And " (space, And, space) that the loop
                    ' leaves after the last condition.
                    Pesquisar = " WHERE " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Pesquisar, Len(Pesquisar) - 5)
                End If

                ' The nested parentheses are the join syntax Jet requires for several joins.
                ' Because every join is inner, a movement whose product, operation, supplier,
                ' group, subgroup or section row is missing is dropped. Quant is not summed here,
                ' so each row is one movement, and the output is ordered by Tipo and then CProd.
                SQL = "Select Produto.Original,Produto.CGru,GRUPO.NGRU,Produto.CSub,SUBGRUPO.NSUB,Produto.CSec, SECAO.NSEC,ES_PRODUTO.Tipo,ES_PRODUTO.CProd,ES_PRODUTO.DEmis, Produto.Ref, Produto.NProd, PRODUTO.Fabrica, PRODUTO.Fisico, PRODUTO.Fiscal, ES_PRODUTO.Quant As SomaDeQuant, ES_PRODUTO.CCliFor, CLIFOR.NCliFor " &
                      "FROM (((((ES_PRODUTO " &
                      "inner JOIN PRODUTO On ES_PRODUTO.CProd = PRODUTO.CProd) " &
                      "inner JOIN COI On ES_PRODUTO.CCOI = COI.CCoi) " &
                      "inner JOIN CLIFOR On ES_PRODUTO.CCliFor = CLIFOR.CCliFor) " &
                      "inner JOIN GRUPO On PRODUTO.CGru = GRUPO.CGRU) " &
                      "inner JOIN SUBGRUPO On PRODUTO.CSub = SUBGRUPO.CSub) " &
                      "inner JOIN SECAO On PRODUTO.CSec = SECAO.CSec " & Pesquisar &
                      "  order By ES_PRODUTO.Tipo,ES_PRODUTO.CProd asc"

                .CommandText = SQL
            End With

            da = New OleDbDataAdapter(Command)
            dtEntradaseSaidas = New DataTable
            da.Fill(dtEntradaseSaidas)

            ' Only the first row seen for each product builds a result row. The Select on the
            ' result table skips that product's later rows, since everything for it is computed
            ' from the whole table at once.
            For Each drow As DataRow In dtEntradaseSaidas.Rows

                Dim drEncont() As DataRow = dtResultado.Select("CProd=" & drow("CProd"))

                If drEncont.Count > 0 Then
                    Continue For
                End If
                Dim Entrada As String = ""
                ' Sums SomaDeQuant over the product's Tipo 'E' rows. The text is passed through
                ' isNumero and formatted to 2 decimals. For example, entries of 10 and 5.5 give
                ' "15.50".
                Entrada = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dtEntradaseSaidas.Compute("SUM(SomaDeQuant)", "Tipo='E' AND CProd=" & drow("CProd")).ToString), 2)
                Dim Saida As String = ""

                ' The body runs once and exits, so Saida ends up as the sum of the product's Tipo
                ' 'S' rows as text.
                For Each Drow2 As DataRow In dtEntradaseSaidas.Rows
                    Saida = dtEntradaseSaidas.Compute("SUM(SomaDeQuant)", "Tipo ='S' AND CProd=" & drow("CProd")).ToString
                    Exit For
                Next

                Saida = FormatNumber(CStr(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Saida.ToString)), 2)
                Dim CClifor As Integer = 0
                Dim NCliFor As String = ""
                Dim DEmis As Date = Nothing
                Dim ultimaEntrada As Date = Nothing

                ' Scans every movement row to find the product's most recent entry and takes its
                ' supplier. A product with no entry rows keeps CClifor 0 and an empty NCliFor.
                For Each drowSub As DataRow In dtEntradaseSaidas.Rows
                    If drowSub("Tipo") = "E" AndAlso CType(drowSub("CProd").ToString.Trim, String) = drow("CProd").ToString.Trim Then
                        DEmis = FormatDateTime(CType(drowSub("DEmis"), Date), DateFormat.ShortDate)

                        ' An unset Date equals Date.MinValue, so the first matching entry row
                        ' initialises the date and supplier.
                        If ultimaEntrada = Nothing Then
                            ultimaEntrada = DEmis
                            CClifor = CType(drowSub("CClifor"), Integer)
                            NCliFor = CType(drowSub("NClifor"), String)
                        End If

                        ' The comparison is strict, so when several entries share the latest date,
                        ' the first one met in query order keeps the supplier.
                        If DEmis > ultimaEntrada Then
                            CClifor = CType(drowSub("CClifor"), Integer)
                            NCliFor = CType(drowSub("NClifor"), String)
                            ultimaEntrada = DEmis
                        End If
                    End If

                Next

                Dim Diferenca As Double? = 0
                ' Both strings are converted back to Double before subtracting. Entrada "15.50"
                ' and Saida "4.00" give 11.5, which is stored rounded to 2 decimals.
                Diferenca = FormatNumber(CType(Entrada, Double) - CType(Saida, Double), 2)

                ' Product, stock and category fields come from the first row seen for the product.
                ' They repeat on all of its rows because they come from the joined PRODUTO and
                ' category tables.
                dtResultado.Rows.Add(drow("CProd"), drow("NProd"), drow("Ref"), Entrada, Saida, Diferenca, drow("Fisico"), drow("Fiscal"), drow("Fabrica"),
                                     CClifor, NCliFor, drow("CGru"), drow("NGru"), drow("CSub"), drow("NSub"), drow("CSec"), drow("NSec"), drow("Original"))
                i += 1
                ' Marks the added row as unchanged, so the returned table carries no pending
                ' additions.
                dtResultado.AcceptChanges()
            Next

            Return dtResultado

        Catch ex As Exception
            Dim str As String
            str = i
            ' Only the message is carried on. The original exception type, stack trace and inner
            ' exception are not attached.
            Throw New Exception(ex.Message)
        Finally

            ' Runs on success and on failure. The adapter and command are disposed and cleared,
            ' and the connection is always closed through Conexao.Desconectar.
            dtEntradaseSaidas = Nothing
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If

            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()
            Conexao.Desconectar()
        End Try

    End Function

End Class
