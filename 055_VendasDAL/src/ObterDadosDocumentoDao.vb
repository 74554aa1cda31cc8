' Runs filtered read queries over document headers, their product lines, installments and
' payables, and returns each result as a DataTable. Each public function builds a two-column array
' of WHERE fragments and values from its optional arguments. It adds a command parameter for each
' active filter, joins the non-empty fragments with And into a WHERE clause, then fills a new
' DataTable through an OleDbDataAdapter. Every call opens the shared connection from
' Loguin.DAL.Conexao through Conectar and releases it through Desconectar in Finally. The class
' fields for table, command and adapter are reused across calls and cleared at the end of each
' one.
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbConnection
Imports Loguin.DAL.Conexao

Imports Key.Entidades

''' <summary>
''' Instances keep per-call working objects in fields, so each call replaces the previous call's
''' table, adapter and command.
''' </summary>
Public Class ObterDadosDocumentoDao
    ''' <summary>
    ''' Receives a brand-new DataTable on every call, so a table already returned to a caller is not
    ''' refilled by a later call.
    ''' </summary>
    Dim Dt As DataTable
    ''' <summary>
    ''' ObterDadosPessoaDocumento is the only method that builds its query on this field; every
    ''' Finally cancels, disposes and sets it to Nothing, so it has to be recreated before the next
    ''' use.
    ''' </summary>
    Dim Command As New OleDbCommand()
    ''' <summary>
    ''' Adapter of the current call; each Finally disposes it and resets it to Nothing, so it never
    ''' holds a live adapter between calls.
    ''' </summary>
    Dim da As OleDb.OleDbDataAdapter = Nothing

    ''' <summary>
    ''' Returns the client or supplier of the matching documents. For VENDA it reads CCLIFOR,
    ''' NCLIFOR and CLOCAL straight from VENDA; any other TipoDoc reads ENTRADA and takes the name
    ''' from CLIFOR. With every filter left at its default no WHERE is produced, so every row of the
    ''' table comes back.
    ''' </summary>
    Public Function ObterDadosPessoaDocumento(Optional ByVal dInicio As Date? = Nothing,
                                               Optional ByVal dTFim As Date? = Nothing,
                                              Optional ByVal Doc As String = "",
                                              Optional ByVal TipoDoc As String = "VENDA",
                                              Optional ByVal oID As Integer = 0, Optional ByVal CVend As Integer = 0) As DataTable

        Try
            Dim sql As String = ""


            Dim cms As OleDbCommand = Nothing

            ' A previous call's Finally leaves the field as Nothing, so a fresh command is created
            ' here before it is used.
            If Command Is Nothing Then Command = New OleDbCommand()

            With Command
                ' Conectar runs before the shared connection object is read, so the command is
                ' bound to the connection just prepared.
                Conectar()
                Command.Connection() = Loguin.DAL.Conexao.connection
            End With
            cms = Command

            With cms
                .CommandType = System.Data.CommandType.Text
                ' Row i holds the column-and-operator text in (i,0) and the placeholder or literal
                ' in (i,1). A row enters the WHERE only when (i,1) is non-empty. Rows never
                ' assigned stay Nothing, which VB compares as equal to "", so they are skipped.
                ' Slots used: 0 Doc, 1 date range, 3 ID, 4 seller.
                Dim obj(5, 1) As Object, Nobj As Integer = 0, Campos As Object = "" 'matriz que detalha os campos do filtro pesquisa
                'Doc
                If TipoDoc.Trim() = "VENDA" Then
                    ' Sales use a partial match: Doc "123" is sent as "%123%", so any document
                    ' number containing 123 qualifies.
                    obj(0, 0) = "Doc Like "
                    If Doc.Trim() <> "" Then
                        obj(0, 1) = "@Doc"
                        .Parameters.Add("@Doc", OleDbType.Char).Value = "%" + Doc.Trim + "%"
                    Else
                        obj(0, 1) = ""
                    End If
                Else
                    ' Other document types match Doc exactly, and the Doc filter is dropped
                    ' whenever oID is given, so the ID alone selects the row.
                    obj(0, 0) = "Doc = "
                    If Doc.Trim() <> "" Then
                        If oID = 0 Then
                            obj(0, 1) = "@Doc"
                            .Parameters.Add("@Doc", OleDbType.Char).Value = If(Doc.Trim, "")
                        Else
                            obj(0, 1) = ""
                        End If
                    Else
                        obj(0, 1) = ""
                    End If
                End If
                'Data
                Dim odti, odtf As Date, sodti, sodtf As String
                If dInicio IsNot Nothing Then
                    ' FormatDateTime yields short-date text, and assigning it to a Date converts
                    ' it back, discarding any time-of-day before the literal is built.
                    sodti = "" : odti = FormatDateTime(dInicio, DateFormat.ShortDate)
                    sodtf = "" : odtf = FormatDateTime(dTFim, DateFormat.ShortDate)
                    obj(1, 0) = "DEmis Between "
                    If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                        obj(2, 1) = ""
                        ' The range is embedded as a #MM/dd/yyyy# literal, not as a parameter. The
                        ' fifth of March becomes #03/05/ plus the year and a closing #, and the
                        ' row reads "DEmis Between #..# and #..#".
                        sodti = "#" & odti.ToString("MM/dd/yyyy") & "#"
                        sodtf = "#" & odtf.ToString("MM/dd/yyyy") & "#"
                        obj(1, 1) = sodti & " and " & sodtf
                    Else
                        obj(1, 1) = "" : obj(2, 1) = ""
                    End If
                Else
                    obj(1, 1) = ""
                    obj(2, 1) = ""
                End If
                ' A lookup by ID overrides the date window, so a document outside the range is
                ' still found.
                If oID > 0 Then
                    obj(1, 1) = ""
                    obj(2, 1) = ""
                End If
                'ID
                obj(3, 0) = "ID = "
                If oID > 0 Then
                    obj(3, 1) = "@ID"
                    ' The OLE DB provider binds parameters by position, not by name, so they must
                    ' be added in the same order their rows appear in the WHERE (0, then 3, then
                    ' 4); the checks here run in that order.
                    .Parameters.Add("@ID", OleDbType.Integer).Value = oID
                Else
                    obj(3, 1) = ""
                End If

                'CVEND
                obj(4, 0) = "VENDA.CVend = "
                If CVend > 0 Then
                    obj(4, 1) = "@CVend"
                    .Parameters.Add("@CVend", OleDbType.Integer).Value = CVend
                Else
                    obj(4, 1) = ""
                End If


                ' Each active row appends its fragment, its value and " And ", so the text always
                ' ends with a trailing " And ".
                For i = 0 To 5
                    If obj(i, 1) <> "" Then
                        Nobj += 1
                        Campos += obj(i, 0) + obj(i, 1) + " And "
                    End If
                Next i
                If Campos.ToString <> "" Then
                    ' Removes the final five characters " And ". For example, "Doc Like @Doc And
                    ' ID = @ID And " becomes "WHERE Doc Like @Doc And ID = @ID". An empty Campos
                    ' adds no WHERE at all.
                    Campos = "WHERE " & Left(Campos, Len(Campos) - 5)
                End If

                If TipoDoc.Trim() = "VENDA" Then
                    sql = "Select  CCLIFOR,NCLIFOR,CLOCAL FROM  VENDA  " & Campos
                Else

                    ' ENTRADA is left-joined to CLIFOR to obtain the name; an entry without a
                    ' matching supplier still returns, with a null NCLIFOR.
                    sql = "Select  ENTRADA.CCLIFOR as CCLIFOR,CLIFOR.NCLIFOR as NCLIFOR  FROM  ENTRADA LEFT JOIN CLIFOR ON ENTRADA.CCLIFOR = CLIFOR.CCLIFOR  " & Campos
                End If
                .CommandText() = sql
            End With
            ' Clears only the local alias; the adapter below is built on the Command field, which
            ' still holds the prepared command.
            cms = Nothing
            da = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' A bare Throw rethrows the original exception with its stack, and Finally still runs
            ' before it leaves the method.
            Throw
        Finally
            ' Runs on success and on failure: it releases the adapter and command, forces a
            ' collection and disconnects, so the connection is given back even when Fill throws.
            If da IsNot Nothing Then da.Dispose() : da = Nothing
            If Command IsNot Nothing Then Command.Cancel() : Command.Dispose() : Command = Nothing
            GC.Collect()
            Desconectar()
        End Try
    End Function


    ''' <summary>
    ''' Selects which COI flag filter ObterDadosProdutosDocumento applies; Todas adds none.
    ''' </summary>
    Public Enum TipoVenda
        Venda
        Diverso
        Transferencia
        Devolucao
        Todas
    End Enum

    ''' <summary>
    ''' Returns full document rows. TipoDoc values other than VENDA become ENTRADA and are used as
    ''' table name and qualifier. porOnde names the date column, buscarOque picks one extra filter
    ''' whose value comes from oParametro, and naOrdem is appended as ORDER BY text in the joined
    ''' queries.
    ''' </summary>
    Public Function ObterDadosDetalhesDocumento(Optional ByVal dInicio As Date? = Nothing,
                                         Optional ByVal dTFim As Date? = Nothing,
                            Optional Doc As String = "",
                            Optional ByVal TipoDoc As String = "VENDA",
                             Optional ByVal oLike As Boolean = True,
                             Optional ByVal oID As Integer = 0,
                            Optional porOnde As String = "DEmis", Optional ByVal oParametro As String = "", Optional ByVal buscarOque As String = "", Optional ByVal naOrdem As String = "", Optional ByVal apenasCoiComissao As Boolean? = Nothing, Optional ByVal cVend As Integer = 0) As DataTable

        Try
            Dim sql As String = "", cms As New OleDbCommand()

            'Filtro DOC
            If TipoDoc.Trim() <> "VENDA" Then
                ' The string is spliced into the SQL as a table name ("ENTRADA.*", "ENTRADA.id"),
                ' so it is reduced to one of the two known tables.
                TipoDoc = "ENTRADA"
            End If

            With cms
                Conectar()
                cms.Connection() = Loguin.DAL.Conexao.connection
                .CommandType = System.Data.CommandType.Text
                ' Slots used: 0 Doc, 1 date range, 3 ID, 4 the buscarOque filter, 5 commission
                ' flag, 6 seller; 2 and 7 stay Nothing and are skipped.
                Dim obj(7, 1) As Object, Nobj As Integer = 0, Campos As Object = "" 'matriz que detalha os campos do filtro pesquisa
                'Doc
                If oLike Then
                    obj(0, 0) = "Doc Like "
                    If Doc.Trim() <> "" Then
                        ' As in the exact branch, a given oID suppresses the Doc filter, so an ID
                        ' lookup is not narrowed by Doc.
                        If oID = 0 Then
                            obj(0, 1) = "@Doc"
                            .Parameters.Add("@Doc", OleDbType.Char).Value = "%" + Doc.Trim + "%"
                        Else
                            obj(0, 1) = ""
                        End If

                    Else
                        obj(0, 1) = ""
                    End If
                Else
                    obj(0, 0) = "Doc = "
                    If Doc.Trim() <> "" Then
                        If oID = 0 Then
                            obj(0, 1) = "@Doc"
                            .Parameters.Add("@Doc", OleDbType.Char).Value = If(Doc.Trim, "")
                        Else
                            obj(0, 1) = ""
                        End If
                    Else
                        obj(0, 1) = ""
                    End If
                End If


                'Data
                Dim odti, odtf As Date, sodti, sodtf As String
                If dInicio IsNot Nothing Then
                    sodti = "" : odti = FormatDateTime(dInicio, DateFormat.ShortDate)
                    sodtf = "" : odtf = FormatDateTime(dTFim, DateFormat.ShortDate)
                    ' porOnde is placed into the SQL verbatim as the column compared with the
                    ' range; the default compares DEmis.
                    obj(1, 0) = porOnde & " Between "
                    If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                        obj(2, 1) = ""
                        sodti = "#" & odti.ToString("MM/dd/yyyy") & "#"
                        sodtf = "#" & odtf.ToString("MM/dd/yyyy") & "#"
                        obj(1, 1) = sodti & " and " & sodtf
                    Else
                        obj(1, 1) = "" : obj(2, 1) = ""
                    End If
                Else
                    obj(1, 1) = ""
                    obj(2, 1) = ""
                End If
                ' An ID lookup ignores the date window, as in ObterDadosPessoaDocumento.
                If oID > 0 Then
                    obj(1, 1) = ""
                    obj(2, 1) = ""
                End If
                'ID
                If TipoDoc.Trim() = "VENDA" Then
                    ' The ENTRADA query joins COI and CLIFOR, so its id is written with the table
                    ' name. The VENDA-only query uses the bare column.
                    obj(3, 0) = "id = "
                Else
                    obj(3, 0) = "ENTRADA.id = "
                End If

                If oID > 0 Then
                    obj(3, 1) = "@id"
                    .Parameters.Add("@id", OleDbType.Integer).Value = oID
                Else
                    obj(3, 1) = ""
                End If
                'Outros Filtros
                If buscarOque.Trim = "" Then
                    obj(4, 1) = ""
                Else
                    Select Case buscarOque.Trim()
                        Case "Venda.CCLifor"
                            obj(4, 0) = "Venda.CCLifor = "
                            If oParametro.Trim = "" OrElse oParametro.Trim = "0" Then
                                obj(4, 1) = "" : Else : obj(4, 1) = "@CClifor"
                                ' The integer parameter receives the trimmed text and is left to
                                ' convert it at execution.
                                .Parameters.Add("@CClifor", OleDbType.Integer).Value = oParametro.Trim
                            End If

                        Case "Venda.CCOi"
                            obj(4, 0) = "Venda.CCoi = "
                            If oParametro.Trim = "" OrElse oParametro.Trim = "0" Then
                                obj(4, 1) = "" : Else : obj(4, 1) = "@CCoi"
                                .Parameters.Add("@CCoi", OleDbType.Integer).Value = oParametro.Trim
                            End If

                        ' Adds a second @Doc parameter in slot 4. With positional binding, the
                        ' slot 0 value and this one are consumed in slot order, so both may be
                        ' active together.
                        Case "Doc"
                            If oParametro.Trim <> "" AndAlso oParametro.Trim <> "0" Then
                                If oLike Then
                                    obj(4, 0) = "Doc Like " : obj(4, 1) = "@Doc"
                                    .Parameters.Add("@Doc", OleDbType.Char).Value = "%" + oParametro.Trim + "%"
                                Else
                                    obj(4, 0) = "Doc = " : obj(4, 1) = "@Doc"
                                    .Parameters.Add("@Doc", OleDbType.Char).Value = If(oParametro.Trim, "")
                                End If
                            Else
                                obj(4, 1) = ""
                            End If

                        Case "Entrada.CCOi" 'Condicao Interna
                            obj(4, 0) = "Entrada.CCoi = "
                            If oParametro.Trim = "" OrElse oParametro.Trim = "0" Then
                                obj(4, 1) = "" : Else : obj(4, 1) = "@CCoi"
                                .Parameters.Add("@CCoi", OleDbType.Integer).Value = oParametro.Trim
                            End If

                        Case "Venda.CCOi" 'Condicao Interna
                            obj(4, 0) = "Venda.CCoi = "
                            If oParametro.Trim = "" OrElse oParametro.Trim = "0" Then
                                obj(4, 1) = "" : Else : obj(4, 1) = "@CCoi"
                                .Parameters.Add("@CCoi", OleDbType.Integer).Value = oParametro.Trim
                            End If
                        Case "Entrada.CClifor"
                            obj(4, 0) = "Entrada.CClifor = "
                            If oParametro.Trim = "" OrElse oParametro.Trim = "0" Then
                                obj(4, 1) = "" : Else : obj(4, 1) = "@CClifor"
                                .Parameters.Add("@CClifor", OleDbType.Integer).Value = oParametro.Trim
                            End If
                        Case "Venda.CClifor"
                            obj(4, 0) = "Venda.CClifor = "
                            If oParametro.Trim = "" OrElse oParametro.Trim = "0" Then
                                obj(4, 1) = "" : Else : obj(4, 1) = "@CClifor"
                                .Parameters.Add("@CClifor", OleDbType.Integer).Value = oParametro.Trim
                            End If
                        ' These name columns of COI and CLIFOR, which appear in the FROM only in
                        ' the joined queries built below.
                        Case "COI.NCoi"
                            If oParametro.Trim <> "" AndAlso oParametro.Trim <> "0" Then
                                If oLike Then
                                    obj(4, 0) = "COI.NCOI like " : obj(4, 1) = "@NCoi"
                                    .Parameters.Add("@NCoi", OleDbType.Char).Value = "%" + oParametro.Trim + "%"
                                Else
                                    obj(4, 0) = "COI.NCOI = " : obj(4, 1) = "@NCoi"
                                    .Parameters.Add("@NCoi", OleDbType.Char).Value = oParametro.Trim()
                                End If
                            Else
                                obj(4, 1) = ""
                            End If
                        Case "Clifor.NClifor"
                            If oParametro.Trim <> "" AndAlso oParametro.Trim <> "0" Then
                                If oLike Then
                                    obj(4, 0) = "Clifor.NClifor like " : obj(4, 1) = "@NClifor"
                                    .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" + oParametro.Trim + "%"
                                Else
                                    obj(4, 0) = "Clifor.NClifor = " : obj(4, 1) = "@NClifor"
                                    .Parameters.Add("@NClifor", OleDbType.Char).Value = oParametro.Trim()
                                End If
                            Else
                                obj(4, 1) = ""
                            End If

                        Case "Entrada.VDoc"
                            obj(4, 0) = "Entrada.VDoc = "
                            If oParametro.Trim = "" OrElse oParametro.Trim = "0" Then
                                obj(4, 1) = "" : Else : obj(4, 1) = "@VDoc"
                                ' Value filter compared as a Double, again taking the trimmed text
                                ' as its value.
                                .Parameters.Add("@VDoc", OleDbType.Double).Value = oParametro.Trim
                            End If

                        Case "venda.CVend"
                            obj(4, 0) = "Venda.CVend = "
                            If oParametro.Trim = "" OrElse oParametro.Trim = "0" Then
                                obj(4, 1) = "" : Else : obj(4, 1) = "@CVend"
                                .Parameters.Add("@CVend", OleDbType.Integer).Value = oParametro.Trim
                            End If
                    End Select
                End If
                ' Only presence counts: True or False both add the literal "Coi.Comis = true" and
                ' switch to the joined VENDA query at the end. Being a literal, it needs no
                ' parameter.
                If apenasCoiComissao IsNot Nothing Then
                    obj(5, 0) = "Coi.Comis = "
                    obj(5, 1) = " true"
                Else
                    obj(5, 1) = ""
                End If

                'CVEND
                obj(6, 0) = "VENDA.CVend = "
                ' Slot 6 comes after slot 4, so its parameter is added after any buscarOque
                ' parameter, keeping position order.
                If cVend > 0 Then
                    obj(6, 1) = "@CVend"
                    .Parameters.Add("@CVend", OleDbType.Integer).Value = cVend
                Else
                    obj(6, 1) = ""
                End If
                ' Slots 2 and 7 are never filled and are skipped as Nothing.
                For i = 0 To 7
                    If obj(i, 1) <> "" Then
                        Nobj += 1
                        Campos += obj(i, 0) + obj(i, 1) + " And "
                    End If
                Next i
                If Campos.ToString <> "" Then
                    Campos = "WHERE " & Left(Campos, Len(Campos) - 5)
                End If
                If apenasCoiComissao IsNot Nothing Then
                    ' Adds COI name, class and term columns plus the client name to every VENDA
                    ' column.
                    Dim tbCpRv As String = " COI.NCOI, COI.CLASS,COI.APrazo,COI.AVista, CLIFOR.NCLIFOR "
                    ' The first join is wrapped in parentheses, the form this SQL dialect requires
                    ' when chaining more than one JOIN.
                    sql = "Select " & TipoDoc & ".*," & tbCpRv & " FROM (VENDA LEFT JOIN COI ON VENDA.CCOI = COI.CCOI)  LEFT JOIN CLIFOR ON VENDA.CCLIFOR = CLIFOR.CCLIFOR " & Campos & " " & If(naOrdem.Trim <> "", " order by " & naOrdem, "")
                Else
                    If TipoDoc.Trim() = "VENDA" Then
                        ' Plain VENDA read without joins; naOrdem is not appended on this path.
                        sql = "Select * from " & TipoDoc & " " & Campos
                    Else
                        Dim tbCpRv As String = " COI.NCOI, COI.CLASS,COI.APrazo,COI.AVista, CLIFOR.NCLIFOR "
                        ' Same layout as the commission query but keyed on ENTRADA, with the
                        ' optional ORDER BY.
                        sql = "Select " & TipoDoc & ".*," & tbCpRv & " FROM (ENTRADA LEFT JOIN COI ON ENTRADA.CCOI = COI.CCOI)  LEFT JOIN CLIFOR ON ENTRADA.CCLIFOR = CLIFOR.CCLIFOR " & Campos & " " & If(naOrdem.Trim <> "", " order by " & naOrdem, "")
                    End If
                End If
                .CommandText() = sql
            End With
            da = New OleDb.OleDbDataAdapter(cms)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Throw
        Finally
            If da IsNot Nothing Then da.Dispose() : da = Nothing
            If Command IsNot Nothing Then Command.Cancel() : Command.Dispose() : Command = Nothing
            GC.Collect()
            Desconectar()
        End Try
    End Function


    ''' <summary>
    ''' Returns product-line rows from ES_PRODUTO enriched with product, operation, CFOP, group,
    ''' subgroup, section and client data. Up to 21 independent filters can be combined. TipoDoc
    ''' only chooses the class value used by the docFiscal filter.
    ''' </summary>
    Public Function ObterDadosProdutosDocumento(Optional ByVal dInicio As Date? = Nothing,
                                          Optional ByVal dTFim As Date? = Nothing,
                           Optional Doc As String = "",
                           Optional ByVal TipoDoc As String = "VENDA", Optional CClifor As Integer = 0, Optional ByVal olike As Boolean? = Nothing, Optional ByVal docFiscal As Boolean = False, Optional porOnde As String = "DEmis", Optional removerInventarios As Boolean = False, Optional removerExclusoes As Boolean = False, Optional ByVal CProd As Integer = 0, Optional ByVal naOrdemProd As String = "", Optional ByVal oCFOP As String = "", Optional aCST As String = "", Optional ByVal nPRod As String = "", Optional ByVal nCFOP As String = "", Optional vProd As Double = 0, Optional ByVal refprod As String = "", Optional ByVal tipoPoM As String = "", Optional ByVal CGRU As Integer? = Nothing, Optional ByVal CSUB As Integer? = Nothing, Optional ByVal CSEC As Integer? = Nothing, Optional ByVal oTipoDoc As mTipoDoc = mTipoDoc.Qualquer, Optional local As String = "", Optional local2 As String = "", Optional TipoVenda As TipoVenda = Vendas.DAL.ObterDadosDocumentoDao.TipoVenda.Todas, Optional CCoi As Integer = 0, Optional CFunc As Integer = 0) As DataTable

        Try
            Dim sql As String = "", cms As New OleDbCommand()

            With cms
                Conectar()
                cms.Connection() = Loguin.DAL.Conexao.connection
                .CommandType = System.Data.CommandType.Text
                ' Slots 0 to 20 each hold one filter; slot 21 stays Nothing. Parameters are added
                ' in slot order, matching their position in the WHERE.
                Dim obj(21, 1) As Object, Nobj As Integer = 0, Campos As Object = "" 'matriz que detalha os campos do filtro pesquisa
                'Doc
                If olike = True OrElse olike Is Nothing Then
                    obj(0, 0) = "Doc Like "
                    If Doc.Trim() <> "" Then
                        obj(0, 1) = "@Doc"
                        .Parameters.Add("@Doc", OleDbType.Char).Value = "%" + Doc.Trim + "%"
                    Else
                        obj(0, 1) = ""
                    End If
                Else
                    obj(0, 0) = "Doc = "
                    If Doc.Trim() <> "" Then
                        obj(0, 1) = "@Doc"
                        .Parameters.Add("@Doc", OleDbType.Char).Value = If(Doc.Trim, "")
                    Else
                        obj(0, 1) = ""
                    End If
                End If
                'Data
                Dim odti, odtf As Date, sodti, sodtf As String
                If dInicio IsNot Nothing Then
                    sodti = "" : odti = FormatDateTime(dInicio, DateFormat.ShortDate)
                    sodtf = "" : odtf = FormatDateTime(dTFim, DateFormat.ShortDate)
                    ' tipoPoM is placed verbatim, with a space, before DEmis in the date fragment;
                    ' empty gives plain "DEmis Between".
                    If tipoPoM.Trim = "" Then
                        obj(1, 0) = " DEmis Between "
                    Else
                        obj(1, 0) = " " & tipoPoM.Trim & " DEmis Between "
                    End If
                    If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                        ' Slot 2 is reset here but assigned again by the client filter below,
                        ' which decides its final value.
                        obj(2, 1) = ""
                        sodti = "#" & odti.ToString("MM/dd/yyyy") & "#"
                        sodtf = "#" & odtf.ToString("MM/dd/yyyy") & "#"
                        obj(1, 1) = sodti & " and " & sodtf
                    Else
                        obj(1, 1) = "" : obj(2, 1) = ""
                    End If
                Else
                    obj(1, 1) = ""
                    obj(2, 1) = ""
                End If
                'Cliente/Fornecedor
                obj(2, 0) = "ES_PRODUTO.CClifor = "
                ' Filters by client or supplier code; zero or negative leaves it out.
                If CClifor > 0 Then
                    obj(2, 1) = "@CClifor"
                    .Parameters.Add("@CClifor", OleDbType.Integer).Value = CClifor
                Else
                    obj(2, 1) = ""
                End If
                'Documento Fiscal
                If docFiscal Then
                    obj(3, 0) = "COI.CLASS = "
                    obj(3, 1) = "@op"
                    ' The required COI class is "NF" for VENDA and "COMPRA" for any other TipoDoc.
                    .Parameters.Add("@op", OleDbType.Char).Value = If(TipoDoc.Trim = "VENDA", "NF", "COMPRA")
                Else
                    obj(3, 1) = ""
                End If

                If removerInventarios Then
                    ' Inventory and exclusion documents are recognised by their first two Doc
                    ' characters. They use separate slots 4 and 5, so both exclusions can apply at
                    ' once.
                    obj(4, 0) = "Left(Doc,2) <> "
                    obj(4, 1) = "@DocIV"
                    .Parameters.Add("@DocIV", OleDbType.Char).Value = "IV"
                Else
                    obj(4, 1) = ""
                End If

                If removerExclusoes Then
                    obj(5, 0) = "Left(Doc,2) <> "
                    obj(5, 1) = "@DocEX"
                    .Parameters.Add("@DocEX", OleDbType.Char).Value = "EX"
                Else
                    obj(5, 1) = ""
                End If
                obj(6, 0) = "ES_PRODUTO.CProd = "
                If CProd > 0 Then
                    obj(6, 1) = "@CProd"
                    .Parameters.Add("@CProd", OleDbType.Integer).Value = CProd
                Else
                    obj(6, 1) = ""
                End If
                'Cod
                obj(7, 0) = "ES_PRODUTO.CCFOP = "
                ' Val reads the leading digits, so "", "0" or non-numeric text give 0 and no
                ' filter. The parameter carries the trimmed text, not the parsed number.
                If Val(oCFOP.Trim) > 0 Then
                    obj(7, 1) = "@CCFOP"
                    .Parameters.Add("@CCFOP", OleDbType.Char).Value = If(oCFOP.Trim, "")
                Else
                    obj(7, 1) = ""
                End If
                obj(8, 0) = "ES_PRODUTO.CST = "
                If Val(aCST.Trim) > 0 Then
                    obj(8, 1) = "@CST"
                    .Parameters.Add("@CST", OleDbType.Char).Value = If(aCST, "")
                Else
                    obj(8, 1) = ""
                End If

                obj(9, 0) = "ES_PRODUTO.NProd Like "
                If nPRod.Trim <> "" Then
                    obj(9, 1) = "@NProd"
                    .Parameters.Add("@NProd", OleDbType.Char).Value = "%" + nPRod.Trim + "%"
                Else
                    obj(9, 1) = ""
                End If

                obj(10, 0) = "CFOPX.NCFOP Like "
                If nCFOP.Trim <> "" Then
                    obj(10, 1) = "@nCFOP"
                    .Parameters.Add("@nCFOP", OleDbType.Char).Value = "%" + nCFOP.Trim + "%"
                Else
                    obj(10, 1) = ""
                End If

                obj(11, 0) = "ES_PRODUTO.VProd = "
                ' Exact equality on the unit value; zero or negative disables it.
                If vProd > 0 Then
                    obj(11, 1) = "@VProd"
                    .Parameters.Add("@VProd", OleDbType.Double).Value = vProd
                Else
                    obj(11, 1) = ""
                End If

                obj(12, 0) = "ES_PRODUTO.ref Like "
                If refprod.Trim <> "" Then
                    obj(12, 1) = "@ref"
                    .Parameters.Add("@ref", OleDbType.Char).Value = "%" + refprod.Trim + "%"
                Else
                    obj(12, 1) = ""
                End If

                obj(13, 0) = "PRODUTO.CGRU = "
                ' Nullable codes: any value, including 0, filters, and only Nothing leaves it out.
                If CGRU IsNot Nothing Then
                    obj(13, 1) = "@CGRU"
                    .Parameters.Add("@CGRU", OleDbType.Integer).Value = CGRU
                Else
                    obj(13, 1) = ""
                End If

                obj(14, 0) = "PRODUTO.CSUB = "
                If CSUB IsNot Nothing Then
                    obj(14, 1) = "@CSUB"
                    .Parameters.Add("@CSUB", OleDbType.Integer).Value = CSUB
                Else
                    obj(14, 1) = ""
                End If

                obj(15, 0) = "PRODUTO.CSEC = "
                If CSEC IsNot Nothing Then
                    obj(15, 1) = "@CSEC"
                    .Parameters.Add("@CSEC", OleDbType.Integer).Value = CSEC
                Else
                    obj(15, 1) = ""
                End If
                ' Document-kind filters are inline literals with no parameter. Ambos, Qualquer,
                ' NaoFiscal and NFeNFCe add nothing.
                If oTipoDoc = Vendas.DAL.ObterDadosDocumentoDao.mTipoDoc.NFe Then
                    obj(16, 0) = "Left(Doc,2)="
                    obj(16, 1) = "'NF'"
                ElseIf oTipoDoc = Vendas.DAL.ObterDadosDocumentoDao.mTipoDoc.NFCe Then
                    obj(16, 0) = "Left(Doc,2)="
                    obj(16, 1) = "'NC'"
                ElseIf oTipoDoc = Vendas.DAL.ObterDadosDocumentoDao.mTipoDoc.PedidoEOS Then
                    ' The fragment and value together form "(COI.CLASS= 'OS' or
                    ' COI.CLASS='PEDIDO')", keeping the OR inside parentheses so it does not break
                    ' the surrounding And chain.
                    obj(16, 0) = "(COI.CLASS= 'OS' or COI.CLASS="
                    obj(16, 1) = "'PEDIDO')"
                ElseIf oTipoDoc = Vendas.DAL.ObterDadosDocumentoDao.mTipoDoc.OS Then
                    obj(16, 0) = "COI.CLASS="
                    obj(16, 1) = "'OS'"

                ElseIf oTipoDoc = Vendas.DAL.ObterDadosDocumentoDao.mTipoDoc.Pedido Then
                    obj(16, 0) = "COI.CLASS="
                    obj(16, 1) = "'PEDIDO'"
                ElseIf oTipoDoc = Vendas.DAL.ObterDadosDocumentoDao.mTipoDoc.ORCAMENTO Then
                    obj(16, 0) = "COI.CLASS="
                    obj(16, 1) = "'PROPOSTA'"
                Else
                    obj(16, 1) = ""
                End If
                ' Only local set gives an exact location match; both set give an inclusive Between
                ' range; only local2 set gives no filter.
                If local2.Trim = "" AndAlso local.Trim <> "" Then
                    obj(17, 0) = "PRODUTO.[LOCAL] = "
                    If local.Trim() <> "" Then
                        obj(17, 1) = "@LOCAL"
                        .Parameters.Add("@LOCAL", OleDbType.Char).Value = local.Trim
                    Else
                        obj(17, 1) = ""
                    End If
                Else
                    If local2.Trim() <> "" AndAlso local.Trim <> "" Then
                        obj(17, 0) = " PRODUTO.[LOCAL] Between "
                        obj(17, 1) = "@LOCAL and @LOCAL2"
                        .Parameters.Add("@LOCAL", OleDbType.Char).Value = local.Trim
                        .Parameters.Add("@LOCAL2", OleDbType.Char).Value = local2.Trim
                    Else
                        obj(17, 1) = ""
                    End If
                End If

                If TipoVenda = Vendas.DAL.ObterDadosDocumentoDao.TipoVenda.Devolucao Then
                    ' Uses "?" placeholders with AddWithValue, which works because binding is
                    ' positional. Each of these cases requires its COI flag to be true.
                    obj(18, 0) = "COI.Devol="
                    obj(18, 1) = "?"
                    .Parameters.AddWithValue("?", True)

                ElseIf TipoVenda = Vendas.DAL.ObterDadosDocumentoDao.TipoVenda.Transferencia Then
                    obj(18, 0) = "COI.Transf="
                    obj(18, 1) = "?"
                    .Parameters.AddWithValue("?", True)

                ElseIf TipoVenda = Vendas.DAL.ObterDadosDocumentoDao.TipoVenda.Diverso Then
                    obj(18, 0) = "COI.Diverso="
                    obj(18, 1) = "?"
                    .Parameters.AddWithValue("?", True)

                ElseIf TipoVenda = Vendas.DAL.ObterDadosDocumentoDao.TipoVenda.Venda Then
                    ' A plain sale needs Diverso and Transf false in the literal text, and Devol
                    ' bound to False.
                    obj(18, 0) = "COI.Diverso=false and COI.Transf=false and COI.Devol="
                    obj(18, 1) = "?"
                    .Parameters.AddWithValue("?", False)
                ElseIf TipoVenda = Vendas.DAL.ObterDadosDocumentoDao.TipoVenda.Todas Then
                    obj(18, 1) = ""
                End If

                obj(19, 0) = "ES_PRODUTO.CCoi = "
                If CCoi > 0 Then
                    obj(19, 1) = "@CCoi"
                    ' The operation code is bound as a Double.
                    .Parameters.Add("@CCoi", OleDbType.Double).Value = CCoi
                Else
                    obj(19, 1) = ""
                End If

                obj(20, 0) = "ES_PRODUTO.CFunc = "
                If CFunc > 0 Then
                    obj(20, 1) = "@CFunc"
                    .Parameters.Add("@CFunc", OleDbType.Integer).Value = CFunc
                Else
                    obj(20, 1) = ""
                End If

                ' Slot 21 and any slot left Nothing are skipped.
                For i = 0 To 21
                    If obj(i, 1) <> "" Then
                        Nobj += 1
                        Campos += obj(i, 0) + obj(i, 1) + " And "
                    End If
                Next i
                If Campos.ToString <> "" Then
                    Campos = "WHERE " & Left(Campos, Len(Campos) - 5)
                End If



                ' Each LEFT JOIN is nested in its own parentheses for this SQL dialect. Product
                ' columns that share names with ES_PRODUTO columns get aliases (TPMERC, CSTPIS_P,
                ' EST_FISICO, EST_FISCAL), so the DataTable gets distinct columns. naOrdemProd is
                ' appended verbatim.
                sql = "Select ES_PRODUTO.*,clifor.nclifor,SECAO.NSEC,PRODUTO.CSEC,SUBGRUPO.NSUB,PRODUTO.CSUB,GRUPO.NGRU,PRODUTO.CGRU,CFOPX.NCFOP,COI.Transf,COI.Devol,COI.DIverso,COI.Fisico, COI.Fiscal, COI.CLASS,PRODUTO.[LOCAL], PRODUTO.TIPO as TPMERC,PRODUTO.CBarra,PRODUTO.NCM,PRODUTO.CSTPIS as CSTPIS_P, PRODUTO.AICMSD,PRODUTO.RETVD, PRODUTO.CprodForn,PRODUTO.FISICO as EST_FISICO, PRODUTO.FISCAL as EST_FISCAL FROM ((((((ES_PRODUTO LEFT JOIN PRODUTO ON ES_PRODUTO.CPROD = PRODUTO.CPROD) LEFT JOIN COI ON ES_PRODUTO.CCOI=COI.CCOI) LEFT JOIN CFOPX ON ES_PRODUTO.CCFOP = CFOPX.CCFOP) LEFT JOIN GRUPO ON PRODUTO.CGRU = GRUPO.CGRU) LEFT JOIN SUBGRUPO ON PRODUTO.CSUB = SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC = SECAO.CSEC) left join clifor on es_produto.cclifor = clifor.cclifor  " & Campos & If(naOrdemProd <> "", " order by " & naOrdemProd, "")
                .CommandText() = sql
            End With
            da = New OleDb.OleDbDataAdapter(cms)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Throw
        Finally
            If da IsNot Nothing Then da.Dispose() : da = Nothing
            If Command IsNot Nothing Then Command.Cancel() : Command.Dispose() : Command = Nothing
            GC.Collect()
            Desconectar()
        End Try
    End Function

    ''' <summary>
    ''' Reads installment rows from PARCELA by Doc, partial or exact according to olike, and by
    ''' exact Origem. With both empty, the whole table is returned.
    ''' </summary>
    Public Function ObterDadosParcelaDocumento(Optional ByVal Doc As String = "", Optional ByVal Origem As String = "", Optional ByVal olike As Boolean = True) As DataTable

        Try
            Dim sql As String = "", cms As New OleDbCommand()

            With cms
                Conectar()
                cms.Connection() = Loguin.DAL.Conexao.connection
                .CommandType = System.Data.CommandType.Text
                ' Slot 2 is never filled, so only Doc and Origem can enter the WHERE.
                Dim obj(2, 1) As Object, Nobj As Integer = 0, Campos As Object = "" 'matriz que detalha os campos do filtro pesquisa
                'Doc
                If olike Then
                    obj(0, 0) = "Doc Like "
                Else
                    obj(0, 0) = "Doc = "
                End If

                If Doc.Trim() <> "" Then
                    obj(0, 1) = "@Doc"
                    If olike Then
                        .Parameters.Add("@Doc", OleDbType.Char).Value = "%" + Doc.Trim + "%"
                    Else
                        .Parameters.Add("@Doc", OleDbType.Char).Value = If(Doc.Trim, "")
                    End If

                Else
                    obj(0, 1) = ""
                End If
                obj(1, 0) = "Origem = "
                If Origem.Trim() <> "" Then
                    obj(1, 1) = "@Origem"
                    .Parameters.Add("@Origem", OleDbType.Char).Value = If(Origem.Trim, "")
                Else
                    obj(1, 1) = ""
                End If

                For i = 0 To 2
                    If obj(i, 1) <> "" Then
                        Nobj += 1
                        Campos += obj(i, 0) + obj(i, 1) + " And "
                    End If
                Next i
                If Campos.ToString <> "" Then
                    Campos = "WHERE " & Left(Campos, Len(Campos) - 5)
                End If

                sql = "Select * from PARCELA  " & Campos
                .CommandText() = sql
            End With
            da = New OleDb.OleDbDataAdapter(cms)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' Callers receive a plain Exception carrying the message only; the original exception
            ' type is not passed on.
            Throw New Exception(ex.Message)
        Finally
            If da IsNot Nothing Then da.Dispose() : da = Nothing
            If Command IsNot Nothing Then Command.Cancel() : Command.Dispose() : Command = Nothing
            GC.Collect()
            Desconectar()
        End Try
    End Function
    ''' <summary>
    ''' Used by ObterDadosProdutosDocumento. Only NFe, NFCe, Pedido, OS, ORCAMENTO and PedidoEOS
    ''' produce a filter there.
    ''' </summary>
    Public Enum mTipoDoc
        NFe
        NFCe
        Ambos
        Qualquer
        NaoFiscal
        NFeNFCe
        Pedido
        OS
        ORCAMENTO
        PedidoEOS
    End Enum

    ''' <summary>
    ''' Same filter scheme as ObterDadosParcelaDocumento, but it reads the Apagar table and matches
    ''' the origin against the Origem1 column.
    ''' </summary>
    Public Function ObterDadosFinanceiroDocumento(Optional ByVal Doc As String = "", Optional ByVal Origem As String = "", Optional ByVal olike As Boolean = True) As DataTable

        Try
            Dim sql As String = "", cms As New OleDbCommand()

            With cms
                Conectar()
                cms.Connection() = Loguin.DAL.Conexao.connection
                .CommandType = System.Data.CommandType.Text
                Dim obj(2, 1) As Object, Nobj As Integer = 0, Campos As Object = "" 'matriz que detalha os campos do filtro pesquisa
                'Doc
                If olike Then
                    obj(0, 0) = "Doc Like "
                Else
                    obj(0, 0) = "Doc = "
                End If

                If Doc.Trim() <> "" Then
                    obj(0, 1) = "@Doc"
                    If olike Then
                        .Parameters.Add("@Doc", OleDbType.Char).Value = "%" + Doc.Trim + "%"
                    Else
                        .Parameters.Add("@Doc", OleDbType.Char).Value = If(Doc.Trim, "")
                    End If

                Else
                    obj(0, 1) = ""
                End If
                ' The origin column in Apagar is Origem1, an exact match when Origem is non-empty.
                obj(1, 0) = "Origem1 = "
                If Origem.Trim() <> "" Then
                    obj(1, 1) = "@Origem1"
                    .Parameters.Add("@Origem1", OleDbType.Char).Value = If(Origem.Trim, "")
                Else
                    obj(1, 1) = ""
                End If

                For i = 0 To 2
                    If obj(i, 1) <> "" Then
                        Nobj += 1
                        Campos += obj(i, 0) + obj(i, 1) + " And "
                    End If
                Next i
                If Campos.ToString <> "" Then
                    Campos = "WHERE " & Left(Campos, Len(Campos) - 5)
                End If

                sql = "Select * from Apagar  " & Campos
                .CommandText() = sql
            End With
            da = New OleDb.OleDbDataAdapter(cms)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' As in ObterDadosParcelaDocumento, only the message is passed on in a new plain
            ' Exception.
            Throw New Exception(ex.Message)
        Finally
            If da IsNot Nothing Then da.Dispose() : da = Nothing
            If Command IsNot Nothing Then Command.Cancel() : Command.Dispose() : Command = Nothing
            GC.Collect()
            Desconectar()
        End Try
    End Function

End Class
