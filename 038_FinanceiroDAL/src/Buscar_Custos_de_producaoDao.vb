' Runs SELECT queries on CUSTOS_DE_PRODUCAO through OLE DB and returns either the filtered detail
' rows or summed totals grouped by account and date. Each method opens the shared Conexao
' connection and sets its SQL and parameters on the class-level Command. It then fills a new
' DataTable through an adapter. In Finally it disposes the adapter and command and disconnects.
' Optional arguments left empty, at zero or without both dates add no filter. Dates are written
' into the SQL as literals, while text and numbers are bound as parameters.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Solar.Core
Imports Loguin.DAL
''' <summary>
''' The Dt, da and Command fields are shared by all three methods, and Dt keeps referencing the last
''' filled table after a call returns.
''' </summary>
Public Class Buscar_Custos_de_producaoDao
    Dim Dt As DataTable
    Dim da As OleDbDataAdapter = Nothing
    Dim Command As New OleDbCommand
    ''' <summary>
    ''' Returns every column for rows that match all the given filters, ordered by id, and returns
    ''' the whole table when no filter is given. CContaBase and CConta must match exactly,
    ''' NCOntaBase, NCOnta and DESCRICAO match anywhere in the text, and Total and ID filter only
    ''' when above zero.
    ''' </summary>
    Public Function Buscar_Custos_de_producao(Optional CContaBase As String = "", Optional NCOntaBase As String = "",
                                              Optional CConta As String = "", Optional NCOnta As String = "",
                                              Optional DataInicio As Date? = Nothing, Optional DataFim As Date? = Nothing,
                                              Optional DESCRICAO As String = "", Optional Total As Double = 0, Optional ID As Integer = 0) As DataTable
        Try
            Dim strSql As String = ""
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text
                ' Each row of aClausula pairs a column test in column 0 with its placeholder or
                ' literal in column 1, and an empty column 1 marks the filter as unused. Rows 0 to
                ' 7 are filled below, and row 8 is never set.
                Dim aClausula(,) As Object = New Object(8, 1) {}

                Dim iLimite As Integer = 0
                Dim sLimite As Object = ""

                ' The range is applied only when both dates are present, so a single date adds no
                ' filter.
                If DataInicio.HasValue AndAlso DataFim.HasValue Then

                    aClausula(0, 0) = " Data Between "
                    Dim Data1 As Date
                    Dim sData1 As String = ""
                    ' FormatDateTime drops the time of day. Writing the result as MM/dd/yyyy
                    ' between # signs gives the month-first literal Jet SQL reads, whatever the
                    ' current culture.
                    Data1 = FormatDateTime(DataInicio.Value, DateFormat.ShortDate)
                    Dim Data2 As Date
                    Dim sData2 As String = ""
                    Data2 = FormatDateTime(DataFim.Value, DateFormat.ShortDate)
                    sData1 = "#" & Data1.ToString("MM/dd/yyyy") & "#"
                    sData2 = "#" & Data2.ToString("MM/dd/yyyy") & "#"
                    ' The dates go in as literal text, not as a parameter, so this clause adds
                    ' nothing to Parameters and does not shift the positions of the parameters
                    ' that follow.
                    aClausula(0, 1) = sData1 & " and " & sData2

                Else
                    aClausula(0, 1) = ""
                End If


                aClausula(1, 0) = "CContaBase = "
                ' OLE DB binds parameters by position, not by name. Each Parameters.Add must
                ' therefore happen in the same order in which its placeholder appears in the WHERE
                ' text, and here both follow the aClausula index order.
                If CContaBase.Trim <> "" Then
                    aClausula(1, 1) = "@CContaBase"
                    Dim oParamCContaBase As OleDbParameter = .Parameters.Add("@CContaBase", OleDbType.Char)
                    oParamCContaBase.Value = CStr(CContaBase.Trim)
                Else
                    aClausula(1, 1) = ""
                End If


                aClausula(2, 0) = "NCOntaBase Like "
                If NCOntaBase.Trim <> "" Then
                    aClausula(2, 1) = "@NCOntaBase"
                    Dim oParamNCOntaBase As OleDbParameter = .Parameters.Add("@NCOntaBase", OleDbType.Char)
                    ' Wrapping the trimmed text in % turns Like into a contains-match, so an input
                    ' of " mat " becomes %mat% and matches any name holding mat.
                    oParamNCOntaBase.Value = "%" & NCOntaBase.Trim & "%"
                Else
                    aClausula(2, 1) = ""
                End If

                aClausula(3, 0) = "CConta = "
                If CConta.Trim <> "" Then
                    aClausula(3, 1) = "@CConta"
                    Dim oParamCConta As OleDbParameter = .Parameters.Add("@CConta", OleDbType.Char)
                    oParamCConta.Value = CStr(CConta.Trim)
                Else
                    aClausula(3, 1) = ""
                End If

                aClausula(4, 0) = "NCOnta Like "
                If NCOnta.Trim <> "" Then
                    aClausula(4, 1) = "@NCOnta"
                    Dim oParamNCOnta As OleDbParameter = .Parameters.Add("@NCOnta", OleDbType.Char)
                    oParamNCOnta.Value = "%" & NCOnta.Trim & "%"
                Else
                    aClausula(4, 1) = ""
                End If

                aClausula(5, 0) = "DESCRICAO Like "
                If DESCRICAO.Trim <> "" Then
                    aClausula(5, 1) = "@DESCRICAO"
                    Dim oParamDESCRICAO As OleDbParameter = .Parameters.Add("@DESCRICAO", OleDbType.Char)
                    oParamDESCRICAO.Value = "%" & DESCRICAO.Trim & "%"
                Else
                    aClausula(5, 1) = ""
                End If

                aClausula(6, 0) = "Total = "
                ' A zero or negative Total never filters, so rows cannot be selected by those
                ' amounts.
                If Val(Total) > 0 Then
                    aClausula(6, 1) = "@Total"
                    Dim oParamTotal As OleDbParameter = .Parameters.Add("@Total", OleDbType.Double)
                    oParamTotal.Value = CDbl(Total)
                Else
                    aClausula(6, 1) = ""
                End If

                aClausula(7, 0) = "ID = "
                If Val(ID) > 0 Then
                    aClausula(7, 1) = "@ID"
                    Dim oParamID As OleDbParameter = .Parameters.Add("@ID", OleDbType.Integer)
                    oParamID.Value = CInt(ID)
                Else
                    aClausula(7, 1) = ""
                End If

                '' Separa os Parametros da condicao --------------------OK
                For i = 0 To 8
                    ' Row 8 holds Nothing, which VB's late-bound comparison treats as equal to an
                    ' empty string, so it is skipped like an unused filter.
                    If aClausula(i, 1) <> "" Then
                        iLimite += 1
                        ' Each used filter appends its test, its value and " And ". For example,
                        ' CConta 12 with ID 3 gives "CConta = @CConta And ID = @ID And ".
                        sLimite = sLimite & aClausula(i, 0) & aClausula(i, 1) & " And "
                    End If
                Next

                If sLimite.ToString <> "" Then
                    ' Len - 5 removes the trailing " And " (five characters), so the example
                    ' becomes "WHERE CConta = @CConta And ID = @ID". With no filters sLimite stays
                    ' empty and no WHERE is written.
                    sLimite = "WHERE " & Left(sLimite, Len(sLimite) - 5)
                End If '-----------------------------------------------------OK
                strSql = "SELECT * FROM CUSTOS_DE_PRODUCAO " & sLimite & " order by id"
                .CommandText = (strSql)
            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' The exception is rethrown with only its message, so callers get a plain Exception
            ' without the original type or stack trace.
            Throw New Exception(ex.Message)
        Finally
            ' Runs on success and failure alike, releasing the adapter and command and closing the
            ' shared connection.
            If Not da Is Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            System.GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function

    ''' <summary>
    ''' Returns one SumOfTotal per combination of CContaBase and Data inside the date range, without
    ''' returning the grouping columns. With op 0, account codes must start with CContaBase. With op
    ''' 1, they must start with either of two fixed prefixes.
    ''' </summary>
    Public Function Buscar_Totalizados(Optional CContaBase As String = "", Optional op As Byte = 0, Optional dIni As Date? = Nothing, Optional dFim As Date? = Nothing) As DataTable
        Try
            Dim strSql As String = ""
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text
                ''-----------------------------------------------------
                Dim sData As String = ""

                ' The HAVING text below ends with "and " followed by this range, so callers pass
                ' both dates to complete the condition.
                If dIni.HasValue AndAlso dFim.HasValue Then

                    sData = " Data Between "
                    Dim sData1 As String = ""
                    Dim Data1 As Date = FormatDateTime(dIni.Value, DateFormat.ShortDate)
                    Dim sData2 As String = ""
                    Dim Data2 As Date = FormatDateTime(dFim.Value, DateFormat.ShortDate)
                    sData1 = "#" & Data1.ToString("MM/dd/yyyy") & "#"
                    sData2 = "#" & Data2.ToString("MM/dd/yyyy") & "#"
                    sData = sData & sData1 & " and " & sData2

                End If

                Select Case op
                    Case 0

                        ' Grouping by Data as well as CContaBase gives each date its own row. A
                        ' range covering three dates with entries therefore yields up to three
                        ' sums per account, not one.
                        strSql = "SELECT  Sum(CUSTOS_DE_PRODUCAO.Total) AS SumOfTotal " &
                             " FROM CUSTOS_DE_PRODUCAO   " &
                             " GROUP BY  CUSTOS_DE_PRODUCAO.CContaBase,Data  " &
                             " HAVING CUSTOS_DE_PRODUCAO.CContaBase Like   @CContaBase and " & sData
                        Dim oParamCContaBase As OleDbParameter = .Parameters.Add("@CContaBase", OleDbType.Char)
                        ' The trailing % makes CContaBase a prefix match: "1.1" matches "1.1" and
                        ' "1.1.5". An empty CContaBase gives "%", which matches every code.
                        oParamCContaBase.Value = CContaBase.Trim & "%"

                    Case 1

                        ' The prefixes are written inline, so no parameter is added and CContaBase
                        ' is ignored in this case.
                        strSql = " SELECT  Sum(CUSTOS_DE_PRODUCAO.Total) AS SumOfTotal  " &
                                                "   FROM CUSTOS_DE_PRODUCAO   " &
                                                "  GROUP BY  CUSTOS_DE_PRODUCAO.CContaBase,Data " &
                                                "     HAVING (CUSTOS_DE_PRODUCAO.CContaBase Like   '1.1.1%' or CUSTOS_DE_PRODUCAO.CContaBase Like   '1.2.2%') " & " and " & sData

                End Select
                .CommandText = (strSql)
            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not da Is Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            System.GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function

    ''' <summary>
    ''' Filters like Buscar_Totalizados but also returns CConta and NCOnta, giving one sum per
    ''' sub-account, base account and date. With op 2 there is no account filter, and CCOntaBase and
    ''' NCOntaBase are returned as well.
    ''' </summary>
    Public Function Buscar_Totalizados_individual(Optional CContaBase As String = "", Optional op As Byte = 0, Optional dIni As Date? = Nothing, Optional dFim As Date? = Nothing) As DataTable
        Try
            Dim strSql As String = ""
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text
                ''-----------------------------------------------------
                Dim sData As String = ""

                If dIni.HasValue AndAlso dFim.HasValue Then

                    sData = " Data Between "
                    Dim sData1 As String = ""
                    Dim Data1 As Date = FormatDateTime(dIni.Value, DateFormat.ShortDate)
                    Dim sData2 As String = ""
                    Dim Data2 As Date = FormatDateTime(dFim.Value, DateFormat.ShortDate)
                    sData1 = "#" & Data1.ToString("MM/dd/yyyy") & "#"
                    sData2 = "#" & Data2.ToString("MM/dd/yyyy") & "#"
                    sData = sData & sData1 & " and " & sData2

                End If

                Select Case op
                    Case 0

                        ' Adding CConta and NCOnta to GROUP BY sums different sub-accounts under
                        ' the same base code and date separately.
                        strSql = "SELECT CConta,NCOnta,Sum(CUSTOS_DE_PRODUCAO.Total) AS SumOfTotal " &
                             " FROM CUSTOS_DE_PRODUCAO   " &
                             " GROUP BY CConta,NCOnta,CUSTOS_DE_PRODUCAO.CContaBase,Data  " &
                             " HAVING CUSTOS_DE_PRODUCAO.CContaBase Like   @CContaBase and " & sData
                        Dim oParamCContaBase As OleDbParameter = .Parameters.Add("@CContaBase", OleDbType.Char)
                        oParamCContaBase.Value = CContaBase.Trim & "%"

                    Case 1

                        strSql = " SELECT CConta,NCOnta,Sum(CUSTOS_DE_PRODUCAO.Total) AS SumOfTotal  " &
                                                "   FROM CUSTOS_DE_PRODUCAO   " &
                                                "  GROUP BY CConta,NCOnta,CUSTOS_DE_PRODUCAO.CContaBase,Data " &
                                                "     HAVING (CUSTOS_DE_PRODUCAO.CContaBase Like   '1.1.1%' or CUSTOS_DE_PRODUCAO.CContaBase Like   '1.2.2%') " & " and " & sData
                    Case 2

                        ' HAVING is followed only by the date text here, so this case needs both
                        ' dates to form a condition.
                        strSql = " SELECT CCOntaBase, NCOntaBase,CConta,NCOnta,Sum(CUSTOS_DE_PRODUCAO.Total) AS SumOfTotal  " &
                                                "   FROM CUSTOS_DE_PRODUCAO   " &
                                                "  GROUP BY CCOntaBase, NCOntaBase,CConta,NCOnta,CUSTOS_DE_PRODUCAO.CContaBase,Data " &
                                                "     HAVING    " & sData

                End Select
                .CommandText = (strSql)
            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not da Is Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            System.GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
End Class
