' Searches the product table through OLE DB and returns the matching rows, either as a DataTable
' or as a list of fixed-width PRODUTO entries. Both methods share one pattern. A two-column array
' pairs each optional filter's SQL fragment with a "?" marker. A positional OleDb parameter is
' added each time a marker is set. The marked fragments are joined with AND into a WHERE clause.
' That clause is spliced into a join of PRODUTO with GRUPO, SUBGRUPO and SECAO. Both methods use
' the shared Command field and, in their Finally blocks, dispose it and set it to Nothing.
Option Explicit On
Imports System.Data.OleDb
Imports System.Data.Common
Imports Key.Entidades
Imports Extencoes_Solar

''' <summary>
''' Each instance holds one command object in a field, and both methods fill that command's
''' parameters and run it.
''' </summary>
Public Class ObterRelacaoProdutos_2Dao


    ''' <summary>
    ''' Holds the result of ObterRelacaoProdutos. It is replaced with a new empty table at the start
    ''' of each call, so a failed query never returns rows left over from an earlier call.
    ''' </summary>
    Private Dt As DataTable
    ''' <summary>
    ''' Created once with the instance and reused by both methods. Each method clears its parameters
    ''' first, and each method's Finally block sets it to Nothing.
    ''' </summary>
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Builds a filtered product query and returns its rows. Parameters left at their defaults (0
    ''' for the integers, "" for the strings, Nothing for the nullable flags) add no condition. With
    ''' no filters set, every product is returned. refinar switches text filters between a contains
    ''' match (%x%) and a starts-with match (x%). Passing oCClifor or oNCLifor switches to a query
    ''' driven by ES_PRODUTO joined with CLIFOR.
    ''' </summary>
    Public Function ObterRelacaoProdutos(ByVal LinhadeConexao As String,
                                         Optional ByVal strQueri As String = "",
                                         Optional ByVal CProd As Integer = Nothing,
                                         Optional ByVal NProd As String = "",
                                         Optional ByVal Ref As String = "",
                                         Optional ByVal Original As String = "",
                                         Optional ByVal Marca As String = "",
                                         Optional ByVal Tipo As String = "",
                                         Optional ByVal CGru As Integer = Nothing,
                                         Optional ByVal CSub As Integer = Nothing,
                                         Optional ByVal CSec As Integer = Nothing,
                                         Optional ByVal Desab As Nullable(Of Boolean) = Nothing,
                                         Optional ByVal Local As String = "",
                                         Optional ByVal CBarra As String = "",
                                         Optional ByVal Obs As String = "",
                                         Optional ByVal MCF As Nullable(Of Boolean) = Nothing,
                                         Optional ByVal travarinteira As Nullable(Of Boolean) = Nothing,
                                         Optional ByVal refinar As Boolean = True,
                                         Optional ByVal oCClifor As Integer = Nothing,
                                         Optional ByVal oNCLifor As String = "",
                                         Optional ByVal Estoque As Nullable(Of Boolean) = Nothing,
                                         Optional ByVal local2 As String = "",
                                         Optional ByVal ordemRef As Boolean = False,
                                         Optional ByVal EstoqueF As Nullable(Of Boolean) = Nothing,
                                         Optional ByVal ValorV As Nullable(Of Boolean) = Nothing,
                                         Optional ByVal dequeid As Integer = Nothing) As DataTable
        ' Reset before the Try, so the caller gets an empty table rather than Nothing when it is
        ' not replaced by a successful fill.
        Dt = New DataTable
        Try
            ' The connection is disposed when the Using block ends, after the adapter has read
            ' every row into the DataSet.
            Using cn As New OleDbConnection(LinhadeConexao)
                With Command
                    ' Column 0 of each row holds the SQL text before the marker, such as "CProd=".
                    ' Column 1 holds "?", "? and ?", a complete condition, or "" when that filter
                    ' is not used. Slots 16 to 19 put a whole condition in column 1 and leave
                    ' column 0 unset, which concatenates as empty. Slot 20 is never assigned and
                    ' so is skipped by the loop.
                    Dim Parm(20, 1)
                    Dim N As Integer = 0
                    ' Typed as Object so the Left and Len calls below can trim it. It accumulates
                    ' "fragment AND " for every active slot.
                    Dim where As Object = ""
                    Dim strSql As String
                    ' OleDb binds parameters by position, not by name. They are added strictly in
                    ' slot order below, so the Nth "?" in the WHERE text receives the Nth
                    ' parameter. Any new filter must add its parameter in the same order as its
                    ' slot.
                    .Parameters.Clear()

                    ' Integer filters are active only for values above zero. Passing 0 or a
                    ' negative number means "no filter" rather than matching code 0.
                    Parm(0, 0) = "CProd="
                    If CProd > 0 Then
                        Parm(0, 1) = "?"
                        .Parameters.Add("@CProd", OleDbType.Integer).Value = CProd
                    Else
                        Parm(0, 1) = ""
                    End If

                    Parm(1, 0) = "PRODUTO.CGru="
                    If CGru > 0 Then
                        Parm(1, 1) = "?"
                        .Parameters.Add("@CGru", OleDbType.Integer).Value = CGru
                    Else
                        Parm(1, 1) = ""
                    End If

                    Parm(2, 0) = "PRODUTO.CSub="
                    If CSub > 0 Then
                        Parm(2, 1) = "?"
                        .Parameters.Add("@CSub", OleDbType.Char).Value = CSub
                    Else
                        Parm(2, 1) = ""
                    End If

                    Parm(3, 0) = "PRODUTO.CSec="
                    If CSec > 0 Then
                        Parm(3, 1) = "?"
                        .Parameters.Add("@CSec", OleDbType.Char).Value = CSec
                    Else
                        Parm(3, 1) = ""
                    End If

                    ' The wildcards go into the parameter value, not the SQL, so the fragment
                    ' stays "NProd Like?". For example, NProd " bolt " with refinar True becomes
                    ' "%bolt%", and with refinar False becomes "bolt%".
                    Parm(4, 0) = "NProd Like"
                    If NProd <> "" Then
                        Parm(4, 1) = "?"
                        If refinar Then
                            .Parameters.Add("@NProd", OleDbType.Char).Value = "%" & NProd.Trim & "%"
                        Else
                            .Parameters.Add("@NProd", OleDbType.Char).Value = NProd.Trim & "%"
                        End If
                    Else
                        Parm(4, 1) = ""
                    End If

                    Parm(5, 0) = "Ref Like"
                    If Ref <> "" Then
                        Parm(5, 1) = "?"
                        ' This test picks an exact match only when travarinteira is True. For
                        ' False, Not gives True. For Nothing, HasValue is False, so Not HasValue
                        ' is True. In both cases the wildcard branch runs, and Like with a value
                        ' that has no % then behaves as an equality test.
                        If Not travarinteira Or Not travarinteira.HasValue Then ' por solicitação dos usuários
                            If refinar Then
                                .Parameters.Add("@Ref", OleDbType.Char).Value = "%" & Ref.Trim & "%"
                            Else
                                .Parameters.Add("@Ref", OleDbType.Char).Value = Ref.Trim & "%"
                            End If
                        Else
                            .Parameters.Add("@Ref", OleDbType.Char).Value = Ref.Trim
                        End If
                    Else
                        Parm(5, 1) = ""
                    End If

                    Parm(6, 0) = "Original Like"
                    If Original <> "" Then
                        Parm(6, 1) = "?"
                        If refinar Then
                            .Parameters.Add("@Original", OleDbType.Char).Value = "%" & Original.Trim & "%"
                        Else
                            .Parameters.Add("@Original", OleDbType.Char).Value = Original.Trim & "%"
                        End If
                    Else
                        Parm(6, 1) = ""
                    End If

                    ' Local alone gives a Like match. Local and local2 together give an inclusive
                    ' BETWEEN range, with two markers and two parameters in slot 7, Local first.
                    ' local2 without Local gives no location filter at all.
                    If local2.Trim = "" And Local.Trim <> "" Then 'se não houver segundo parametro e houver o primeiro
                        Parm(7, 0) = "[Local] Like"
                        If Local <> "" Then
                            Parm(7, 1) = "?"
                            If refinar Then
                                .Parameters.Add("@Local", OleDbType.Char).Value = "%" & Local.Trim & "%"
                            Else
                                .Parameters.Add("@Local", OleDbType.Char).Value = Local.Trim & "%"
                            End If
                        Else
                            Parm(7, 1) = ""
                        End If
                    Else
                        If local2.Trim <> "" And Local.Trim <> "" Then
                            Parm(7, 0) = " PRODUTO.[LOCAL] Between "
                            Parm(7, 1) = "? and ?"
                            .Parameters.Add("@Local", OleDbType.Char).Value = Local.Trim
                            .Parameters.Add("@Local2", OleDbType.Char).Value = local2.Trim
                        Else
                            Parm(7, 1) = ""
                        End If
                    End If

                    Parm(8, 0) = "CBarra Like"
                    If CBarra <> "" Then
                        Parm(8, 1) = "?"
                        If refinar Then
                            .Parameters.Add("@CBarra", OleDbType.Char).Value = "%" & CBarra.Trim & "%"
                        Else
                            .Parameters.Add("@CBarra", OleDbType.Char).Value = CBarra.Trim & "%"
                        End If
                    Else
                        Parm(8, 1) = ""
                    End If

                    Parm(9, 0) = "Marca Like"
                    If Marca <> "" Then
                        Parm(9, 1) = "?"
                        If refinar Then
                            .Parameters.Add("@Marca", OleDbType.Char).Value = "%" & Marca.Trim & "%"
                        Else
                            .Parameters.Add("@Marca", OleDbType.Char).Value = Marca.Trim & "%"
                        End If
                    Else
                        Parm(9, 1) = ""
                    End If

                    Parm(10, 0) = "Obs Like"
                    If Obs <> "" Then
                        Parm(10, 1) = "?"
                        If refinar Then
                            .Parameters.Add("@Obs", OleDbType.Char).Value = "%" & Obs.Trim & "%"
                        Else
                            .Parameters.Add("@Obs", OleDbType.Char).Value = Obs.Trim & "%"
                        End If
                    Else
                        Parm(10, 1) = ""
                    End If

                    ' Nullable flags are tested with HasValue, so both True and False filter on
                    ' that value and only Nothing leaves the column unfiltered.
                    Parm(11, 0) = "Produto.Desab="
                    If Desab.HasValue Then
                        Parm(11, 1) = "?"
                        .Parameters.Add("@Desab", OleDbType.Boolean).Value = Desab
                    Else
                        Parm(11, 1) = ""
                    End If

                    ' Unlike the other text filters, Tipo gets no wildcards, so the caller's value
                    ' is matched as given and any % must be supplied by the caller.
                    Parm(12, 0) = "Tipo Like"
                    If Tipo <> "" Then
                        Parm(12, 1) = "?"
                        .Parameters.Add("@Tipo", OleDbType.Char).Value = Tipo.Trim
                    Else
                        Parm(12, 1) = ""
                    End If

                    Parm(13, 0) = "Produto.MCF="
                    If MCF.HasValue Then
                        Parm(13, 1) = "?"
                        .Parameters.Add("@MCF", OleDbType.Boolean).Value = MCF
                    Else
                        Parm(13, 1) = ""
                    End If

                    ' The CLIFOR filters in slots 14 and 15 refer to the CLIFOR table, which is
                    ' joined only in the ES_PRODUTO query below. Setting either of them also
                    ' switches the method to that query.
                    Parm(14, 0) = "CLIFOR.CClifor="
                    If oCClifor > 0 Then
                        Parm(14, 1) = "?"
                        .Parameters.Add("@oCClifor", OleDbType.Integer).Value = oCClifor
                    Else
                        Parm(14, 1) = ""
                    End If

                    Parm(15, 0) = "Clifor.NCLIFOR="
                    If oNCLifor.Trim <> "" Then
                        Parm(15, 1) = "?"
                        If refinar Then
                            .Parameters.Add("@oNclifor", OleDbType.Char).Value = "%" & oNCLifor.Trim & "%"
                        Else
                            .Parameters.Add("@oNclifor", OleDbType.Char).Value = oNCLifor.Trim & "%"
                        End If
                    Else
                        Parm(15, 1) = ""
                    End If

                    ' Slots 16 to 18 test only HasValue. Passing False adds the same "> 0"
                    ' condition as True, and only Nothing leaves stock and price unfiltered. These
                    ' slots add no parameter because their text contains no marker.
                    If Estoque.HasValue Then Parm(16, 1) = " PRODUTO.FISICO > 0 " Else Parm(16, 1) = ""

                    If EstoqueF.HasValue Then Parm(17, 1) = " PRODUTO.FISCAL > 0 " Else Parm(17, 1) = ""

                    If ValorV.HasValue Then Parm(18, 1) = " PRODUTO.FABRICA > 0 " Else Parm(18, 1) = ""

                    'PARAM DEQUE CHAPA
                    If dequeid > 0 Then Parm(19, 1) = " PRODUTO.CProd > " & dequeid Else Parm(19, 1) = ""

                    ' Walks every slot in index order, including slot 19, which limits results to
                    ' CProd values greater than dequeid. That value is written into the SQL text,
                    ' so it adds no marker and no parameter. For example, CProd=7 and Marca="ab"
                    ' with refinar True give "CProd=? AND Marca Like? AND ", with parameters 7 and
                    ' "%ab%" in that order.
                    For I As Integer = 0 To 20
                        If Parm(I, 1) <> "" Then
                            N = N + 1
                            Where = Where & Parm(I, 0) & Parm(I, 1) & " AND "
                        End If
                    Next

                    ' Removes the last five characters, which are the trailing " AND ", and
                    ' prefixes WHERE. The example becomes "WHERE CProd=? AND Marca Like?". When no
                    ' slot is active, Where stays "" and the query has no WHERE clause.
                    If Where.ToString <> "" Then Where = "WHERE " & Left(Where, Len(Where) - 5)

                    ' The plain product query is used when neither a CLIFOR code above zero nor a
                    ' CLIFOR name is given.
                    If oNCLifor.Trim = "" And Val(oCClifor) <= 0 Then
                        If strQueri.Trim = "" Then
                            strSql = "Select PRODUTO.*,PRODUTO.ASTrib as VICMSST2 , PRODUTO.LARG as VFRETE2, GRUPO.NGRU,SUBGRUPO.NSUB,SECAO.NSEC FROM ((PRODUTO LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU)  LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC  " & Where & " order By " & If(ordemRef, " val(PRODUTO.Ref)", " PRODUTO.CProd")
                        Else
                            ' A non-empty strQueri replaces only the text before the join list.
                            ' The joins, WHERE and ORDER BY are still appended, so strQueri must
                            ' end with a select list followed by FROM. ordemRef sorts by
                            ' Val(PRODUTO.Ref), which orders references numerically (9 before 10)
                            ' instead of as text.
                            strSql = strQueri.Trim & "  ((PRODUTO LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU)  LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC  " & Where & " order By " & If(ordemRef, " val(PRODUTO.Ref)", " PRODUTO.CProd")
                        End If
                    Else

                        ' Starts from ES_PRODUTO and left-joins PRODUTO and CLIFOR, and every
                        ' selected column is repeated in the GROUP BY. Rows that differ only in
                        ' duplicated links therefore collapse into one. The filter text is reused
                        ' as a HAVING clause by replacing WHERE, so its conditions can only name
                        ' grouped columns. strQueri and ordemRef are ignored on this path and no
                        ' ORDER BY is added. Obs and Original are cut to 1000 characters with Left
                        ' in both the select list and the grouping.
                        strSql = "Select " &
                        "Produto.UNC," &
                        "Produto.QEmb," &
                        "Produto.RetVN," &
                         "Produto.AComisAP," &
                          "Produto.BCICMS_INT," &
                           "Produto.BCICMS_EXT," &
                        "Produto.Marca," &
                        "Produto.CprodForn," &
                        "Produto.CBarra," &
                        "Produto.Espe," &
                        "Produto.RETVD," &
                        "Produto.Foto," &
                        "Produto.DCad," &
                        "Produto.ORIG_MERC," &
                        "Produto.ClFisc," &
                        "Produto.NEstoque," &
                        "Produto.[Lock]," &
                        "Produto.Promo," &
                        "Produto.AEspec," &
                        "Produto.CPerc ," &
                        "Produto.UFabrica," &
                        "Produto.UVenda," &
                        "PRODUTO.MPreco," &
                        "PRODUTO.CMC," &
                        "GRUPO.NGru, " &
                        "SUBGRUPO.NSub, " &
                        "SECAO.NSec," &
                        "left(PRODUTO.obs,1000) as OBS," &
                        " PRODUTO.NProd," &
                        "PRODUTO.CProd," &
                        " PRODUTO.[Desab]," &
                        "PRODUTO.CGru," &
                         "CLIFOR.CCliFor," &
                        "CLIFOR.NCliFor," &
                        " PRODUTO.CSub," &
                        " PRODUTO.CSec," &
                        " PRODUTO.Tipo," &
                        " PRODUTO.Ref," &
                        " left(PRODUTO.[Original],1000)  as original," &
                        " PRODUTO.Un," &
                        " PRODUTO.[Local]," &
                        " PRODUTO.QMaximo," &
                        " PRODUTO.QMinimo," &
                        " PRODUTO.Fisico," &
                        " PRODUTO.Fiscal," &
                        " PRODUTO.Venda," &
                        " PRODUTO.VVista," &
                        " PRODUTO.VMinimo," &
                        " PRODUTO.VPromo," &
                        " PRODUTO.Fabrica," &
                        " PRODUTO.Peso," &
                        " PRODUTO.NCM," &
                        " PRODUTO.CSTCOFINS," &
                        " PRODUTO.CST," &
                        " PRODUTO.CSTPIS," &
                        " PRODUTO.[Depos]," &
                        " PRODUTO.[Consig]," &
                        " PRODUTO.Empres," &
                        " PRODUTO.Reserva," &
                        " PRODUTO.DUReaj," &
                        " PRODUTO.Bitola " &
                         " FROM ((((ES_PRODUTO " &
                    "LEFT JOIN PRODUTO ON ES_PRODUTO.CPROD=PRODUTO.CPROD)" &
                    "  LEFT JOIN CLIFOR ON  ES_PRODUTO.CCLIFOR=CLIFOR.CCLIFOR) " &
                    " LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU)" &
                    "  LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB)" &
                    " LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC  " &
                     "  GROUP BY  " &
                        "Produto.UNC," &
                        "Produto.QEmb," &
                        "Produto.RetVN," &
                         "Produto.AComisAP," &
                          "Produto.BCICMS_INT," &
                           "Produto.BCICMS_EXT," &
                        "Produto.Marca," &
                        "Produto.CprodForn," &
                        "Produto.CBarra," &
                        "Produto.Espe," &
                        "Produto.RETVD," &
                        "Produto.Foto," &
                        "Produto.DCad," &
                        "Produto.ORIG_MERC," &
                        "Produto.ClFisc," &
                        "Produto.NEstoque," &
                        "Produto.[Lock]," &
                        "Produto.Promo," &
                        "Produto.AEspec," &
                        "Produto.CPerc ," &
                        "Produto.UFabrica," &
                        "Produto.UVenda," &
                        "PRODUTO.MPreco," &
                        "PRODUTO.CMC," &
                        " GRUPO.NGru," &
                        " SUBGRUPO.NSub," &
                        " SECAO.NSec," &
                        " left(PRODUTO.obs,1000)," &
                        "PRODUTO.NProd," &
                        "PRODUTO.CProd," &
                        " PRODUTO.[Desab]," &
                         " CLIFOR.CCliFor," &
                        "CLIFOR.NCliFor," &
                        " PRODUTO.CGru," &
                        " PRODUTO.CSub," &
                        " PRODUTO.CSec," &
                        " PRODUTO.Tipo," &
                        " PRODUTO.Ref," &
                        " left(PRODUTO.[Original],1000)  ," &
                        " PRODUTO.Un," &
                        " PRODUTO.[Local]," &
                        " PRODUTO.QMaximo," &
                        " PRODUTO.QMinimo," &
                        " PRODUTO.Fisico," &
                        " PRODUTO.Fiscal," &
                        " PRODUTO.Venda," &
                        " PRODUTO.VVista," &
                        " PRODUTO.VMinimo," &
                        " PRODUTO.VPromo," &
                        " PRODUTO.Fabrica," &
                        " PRODUTO.Peso," &
                        " PRODUTO.NCM," &
                        " PRODUTO.CSTCOFINS," &
                        " PRODUTO.CST," &
                        " PRODUTO.CSTPIS," &
                        " PRODUTO.[Depos]," &
                        " PRODUTO.[Consig]," &
                        " PRODUTO.Empres," &
                        " PRODUTO.Reserva," &
                        " PRODUTO.DUReaj," &
                        " PRODUTO.Bitola " & Where.ToString.Replace("WHERE", "HAVING")

                    End If

                    ' The command is bound to the connection only after the SQL and every
                    ' parameter are final.
                    If cn.State = ConnectionState.Closed Then cn.Open()
                    .Connection = cn
                    .CommandType = CommandType.Text
                    .CommandText = strSql

                    Dim da As New OleDbDataAdapter(Command)
                    ' AddWithKey brings key and schema information from the source into the filled
                    ' table in addition to the rows.
                    da.MissingSchemaAction = MissingSchemaAction.AddWithKey
                    Dim ds As New DataSet
                    da.Fill(ds, "PRODUTO")
                    ' The DataSet holds only the single table filled as "PRODUTO", so index 0 is
                    ' that result.
                    Dt = ds.Tables(0)
                End With
            End Using
        Catch ex As Exception
            ' Rethrows with the original message only. The caller receives a plain Exception,
            ' without the original exception type or inner exception.
            Throw New Exception(ex.Message)
        Finally
            ' Runs after both success and failure. It cancels and disposes the shared command and
            ' leaves the field set to Nothing.
            If (Command IsNot Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' Forces a full garbage collection at the end of every call.
            GC.Collect()
        End Try
        ' Returns the filled table, or the empty table from the start when the fill did not
        ' complete.
        Return Dt
    End Function

    ''' <summary>
    ''' A reduced form of the search above that returns a list instead of a table. It supports only
    ''' the first fourteen filter slots, with no CLIFOR, stock, price or range options, and always
    ''' orders by CProd. Each row becomes a PRODUTO carrying only CProd, Ref, Original and NProd,
    ''' padded to fixed widths.
    ''' </summary>
    Public Function ObterRelacaoProdutosListOF(ByVal LinhadeConexao As String,
                                   Optional ByVal strQueri As String = "",
                                   Optional ByVal CProd As Integer = Nothing,
                                   Optional ByVal NProd As String = "",
                                   Optional ByVal Ref As String = "",
                                   Optional ByVal Original As String = "",
                                   Optional ByVal Marca As String = "",
                                   Optional ByVal Tipo As String = "",
                                   Optional ByVal CGru As Integer = Nothing,
                                   Optional ByVal CSub As Integer = Nothing,
                                   Optional ByVal CSec As Integer = Nothing,
                                   Optional ByVal Desab As Nullable(Of Boolean) = Nothing,
                                   Optional ByVal Local As String = "",
                                   Optional ByVal CBarra As String = "",
                                   Optional ByVal Obs As String = "",
                                   Optional ByVal MCF As Nullable(Of Boolean) = Nothing,
                                   Optional ByVal travarinteira As Nullable(Of Boolean) = Nothing,
                                   Optional ByVal refinar As Boolean = True) As List(Of PRODUTO)
        ' Stays empty when no rows match, and is returned as-is rather than Nothing.
        Dim lista As New List(Of PRODUTO)
        Dim _OF As New PRODUTO
        Try
            Using cn As New OleDbConnection(LinhadeConexao)
                With Command
                    ' Same slot layout as the table version. Here slots 0 to 13 are used and slot
                    ' 14 is left unset, so the loop skips it.
                    Dim Parm(14, 1)
                    Dim N As Integer = 0
                    Dim where As Object = ""
                    Dim strSql As String
                    .Parameters.Clear()
                    Parm(0, 0) = "CProd="
                    If CProd > 0 Then
                        Parm(0, 1) = "?"
                        .Parameters.Add("@CProd", OleDbType.Integer).Value = CProd
                    Else
                        Parm(0, 1) = ""
                    End If

                    Parm(1, 0) = "PRODUTO.CGru="
                    If CGru > 0 Then
                        Parm(1, 1) = "?"
                        .Parameters.Add("@CGru", OleDbType.Integer).Value = CGru
                    Else
                        Parm(1, 1) = ""
                    End If

                    Parm(2, 0) = "PRODUTO.CSub="
                    If CSub > 0 Then
                        Parm(2, 1) = "?"
                        .Parameters.Add("@CSub", OleDbType.Char).Value = CSub
                    Else
                        Parm(2, 1) = ""
                    End If

                    Parm(3, 0) = "PRODUTO.CSec="
                    If CSec > 0 Then
                        Parm(3, 1) = "?"
                        .Parameters.Add("@CSec", OleDbType.Char).Value = CSec
                    Else
                        Parm(3, 1) = ""
                    End If

                    Parm(4, 0) = "NProd Like"
                    If NProd <> "" Then
                        Parm(4, 1) = "?"
                        If refinar Then
                            .Parameters.Add("@NProd", OleDbType.Char).Value = "%" & NProd.Trim & "%"
                        Else
                            .Parameters.Add("@NProd", OleDbType.Char).Value = NProd.Trim & "%"
                        End If
                    Else
                        Parm(4, 1) = ""
                    End If


                    Parm(5, 0) = "Ref Like"
                    If Ref <> "" Then
                        Parm(5, 1) = "?"
                        If Not travarinteira Or Not travarinteira.HasValue Then ' por solicitação dos usuários
                            If refinar Then
                                .Parameters.Add("@Ref", OleDbType.Char).Value = "%" & Ref.Trim & "%"
                            Else
                                .Parameters.Add("@Ref", OleDbType.Char).Value = Ref.Trim & "%"
                            End If
                        Else
                            .Parameters.Add("@Ref", OleDbType.Char).Value = Ref.Trim
                        End If
                    Else
                        Parm(5, 1) = ""
                    End If

                    Parm(6, 0) = "Original Like"
                    If Original <> "" Then
                        Parm(6, 1) = "?"
                        If refinar Then
                            .Parameters.Add("@Original", OleDbType.Char).Value = "%" & Original.Trim & "%"
                        Else
                            .Parameters.Add("@Original", OleDbType.Char).Value = Original.Trim & "%"
                        End If
                    Else
                        Parm(6, 1) = ""
                    End If

                    ' Location here is always a Like match. There is no second bound and no
                    ' BETWEEN form.
                    Parm(7, 0) = "[Local] Like"
                    If Local <> "" Then
                        Parm(7, 1) = "?"
                        If refinar Then
                            .Parameters.Add("@Local", OleDbType.Char).Value = "%" & Local.Trim & "%"
                        Else
                            .Parameters.Add("@Local", OleDbType.Char).Value = Local.Trim & "%"
                        End If
                    Else
                        Parm(7, 1) = ""
                    End If

                    Parm(8, 0) = "CBarra Like"
                    If CBarra <> "" Then
                        Parm(8, 1) = "?"
                        If refinar Then
                            .Parameters.Add("@CBarra", OleDbType.Char).Value = "%" & CBarra.Trim & "%"
                        Else
                            .Parameters.Add("@CBarra", OleDbType.Char).Value = CBarra.Trim & "%"
                        End If
                    Else
                        Parm(8, 1) = ""
                    End If

                    Parm(9, 0) = "Marca Like"
                    If Marca <> "" Then
                        Parm(9, 1) = "?"
                        If refinar Then
                            .Parameters.Add("@Marca", OleDbType.Char).Value = "%" & Marca.Trim & "%"
                        Else
                            .Parameters.Add("@Marca", OleDbType.Char).Value = Marca.Trim & "%"
                        End If
                    Else
                        Parm(9, 1) = ""
                    End If

                    Parm(10, 0) = "Obs Like"
                    If Obs <> "" Then
                        Parm(10, 1) = "?"
                        If refinar Then
                            .Parameters.Add("@Obs", OleDbType.Char).Value = "%" & Obs.Trim & "%"
                        Else
                            .Parameters.Add("@Obs", OleDbType.Char).Value = Obs.Trim & "%"
                        End If
                    Else
                        Parm(10, 1) = ""
                    End If

                    Parm(11, 0) = "Produto.Desab="
                    If Desab.HasValue Then
                        Parm(11, 1) = "?"
                        .Parameters.Add("@Desab", OleDbType.Boolean).Value = Desab
                    Else
                        Parm(11, 1) = ""
                    End If

                    Parm(12, 0) = "Tipo Like"
                    If Tipo <> "" Then
                        Parm(12, 1) = "?"
                        .Parameters.Add("@Tipo", OleDbType.Char).Value = Tipo.Trim
                    Else
                        Parm(12, 1) = ""
                    End If

                    Parm(13, 0) = "Produto.MCF="
                    If MCF.HasValue Then
                        Parm(13, 1) = "?"
                        .Parameters.Add("@MCF", OleDbType.Boolean).Value = MCF
                    Else
                        Parm(13, 1) = ""
                    End If

                    ' Joins active slots in index order, matching the order in which the
                    ' positional parameters were added. The next line then trims the final " AND "
                    ' exactly as in the table version.
                    For I As Integer = 0 To 14
                        If Parm(I, 1) <> "" Then
                            N = N + 1
                            Where = Where & Parm(I, 0) & Parm(I, 1) & " AND "
                        End If
                    Next

                    If Where.ToString <> "" Then Where = "WHERE " & Left(Where, Len(Where) - 5)

                    ' DISTINCT removes duplicate rows from the default query. A caller-supplied
                    ' strQueri replaces it, and must likewise end with FROM because the joins are
                    ' appended directly.
                    If strQueri.Trim = "" Then
                        strSql = "Select DISTINCT PRODUTO.*,GRUPO.NGRU,SUBGRUPO.NSUB,SECAO.NSEC FROM ((PRODUTO LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU)  LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC  " & Where & " order By PRODUTO.CProd"

                    Else
                        strSql = strQueri.Trim & " ((PRODUTO LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU)  LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC  " & Where & " order By PRODUTO.CProd"
                    End If

                    If cn.State = ConnectionState.Closed Then cn.Open()
                    .Connection = cn
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    ' Reads rows forward-only straight from the command, and no DataTable is
                    ' created. The query must return columns named Cprod, Ref, Original and Nprod,
                    ' or the indexer below throws.
                    Dim dr = Command.ExecuteReader
                    Dim _cprod As String
                    Dim _Ref As String
                    Dim _Original As String
                    Dim _nprod As String


                    While dr.Read
                        ' Left-pads the code with zeros to at least five characters. For example,
                        ' 42 becomes "00042", and a longer code such as 123456 is kept whole.
                        _cprod = dr("Cprod").ToString.PadLeft(5, "0")
                        ' Ref is cut to 15 characters and then padded with spaces to exactly 15.
                        ' For example, "AB12" becomes "AB12" followed by 11 spaces, so the Space
                        ' count is never negative. Original and NProd follow the same rule with
                        ' widths 20 and 60.
                        _Ref = Left(dr("Ref").ToString, 15) & Space(15 - Left(dr("Ref").ToString, 15).Length)
                        _Original = Left(dr("Original").ToString, 20) & Space(20 - Left(dr("Original").ToString, 20).Length)
                        _nprod = Left(dr("Nprod").ToString, 60) & Space(60 - Left(dr("Nprod").ToString, 60).Length)

                        ' A new PRODUTO is created for each row, so every list entry is a separate
                        ' object.
                        _OF = New PRODUTO
                        _OF.CProd = _cprod
                        _OF.Ref = _Ref
                        _OF.Original = _Original
                        _OF.NProd = _nprod
                        lista.Add(_OF)
                    End While
                    ' The reader is closed before the command is disposed. The Finally block then
                    ' cancels and disposes the same command again and sets the field to Nothing.
                    dr.Close()
                    Command.Dispose()
                End With
            End Using
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
        End Try
        ' Returns whatever entries were added. When an exception is thrown, the rethrow happens
        ' first and no list is returned.
        Return lista
    End Function
End Class
