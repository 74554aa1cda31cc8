' Builds and runs a filtered query over the receivables table Areceber and returns the rows as a
' DataTable. The query joins CLIFOR twice, as customer C and seller V, and joins CX_CONTA once.
' The one function fills a 28-row slot table with one slot per optional filter, and adds an OleDb
' parameter whenever a slot receives a value. A loop then joins the filled slots into the WHERE
' clause in slot order. Extra fixed conditions, a computed delay column and an ORDER BY chosen by
' aOrdem complete the Jet-style SQL, and the connection is opened through Conexao at the start and
' closed in the Finally block.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar


Public Class ObterRelacaoContasAReceberDao
    Dim Dt As DataTable

    ''' <summary>
    ''' Command is a class field, so every parameter added during a call accumulates on it until the
    ''' Finally block disposes it and clears the field.
    ''' </summary>
    Dim Command As New OleDbCommand
    Dim da As OleDbDataAdapter = Nothing

    ''' <summary>
    ''' Each default (0, empty string, Nothing, or "S" for Bco and Origem2) leaves its filter off,
    ''' so a call with no arguments builds no WHERE clause and returns every joined row ordered by
    ''' DVenc. Most text filters match anywhere in the column through surrounding % wildcards.
    ''' </summary>
    Public Function ObterRelacaoContasAReceber(Optional ByVal CCLifor As Integer = 0, Optional ByVal NClifor As String = "", Optional ByVal Doc As String = "", Optional ByVal dInicio As Date? = Nothing, Optional ByVal dTFim As Date? = Nothing, Optional ByVal CConta As Integer = 0, Optional ByVal NConta As String = "", Optional ByVal TDoc As String = "", Optional ByVal Vencidas As Boolean? = Nothing, Optional ByVal AVencer As Boolean? = Nothing, Optional VencemHoje As Boolean? = Nothing, Optional ByVal Valor As Double = 0.0, Optional ByVal Bco As String = "S", Optional Origem2 As String = "S", Optional ByVal CPFCNPJ As String = "", Optional ByVal IE As String = "", Optional ByVal NNumero As String = "", Optional ByVal Saldo As Double = 0.0, Optional ByVal porOnde As String = "DVenc", Optional ByVal ID As Integer = 0, Optional ByVal ComRemessa As Boolean? = Nothing, Optional ByVal CBanco As Integer = 0, Optional ByVal Exceto As String = "", Optional ByVal ContaAG As Boolean = False, Optional ByVal CContaAG As String = "", Optional ByVal Origem1 As String = "", Optional ByVal pegarLeft As Boolean = True, Optional ByVal sCCusto As Integer = 0, Optional ByVal nSecBoleto As Integer = 0, Optional ByVal CVend As Integer = 0, Optional ByVal aOrdem As Integer = 0, Optional ByVal verBloqueados As Boolean = True, Optional sooinicio As Boolean = False, Optional trazersuframa As Boolean? = Nothing, Optional precisamente As Boolean? = False) As DataTable
        Try
            Dim sql As String = ""
            With Command
                ' The connection must be opened before it is attached to the command; the matching
                ' Desconectar runs in Finally.
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text

                ' Column 0 of each row holds the SQL text up to the operator, and column 1 holds
                ' the placeholder or inlined literal. A slot joins the WHERE clause only when
                ' column 1 is non-empty, so column 0 may be set even for filters that stay off.
                Dim rString(27, 1) As Object
                Dim nParams As Integer = 0
                Dim StrWhere As Object = ""

                ' == Where by Tabela 
                ' Dados cadastrais
                rString(0, 0) = "Areceber.NClifor Like " ' Sempre desse jeito pois busca qdo é vazio 
                If Not NClifor.Trim = "" Then
                    rString(0, 1) = "@NClifor"
                    ' OleDb matches parameters to placeholders by position, so each Add must
                    ' happen in the same order as its slot index. Keep any new filter in ascending
                    ' slot order.
                    .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & NClifor.Trim & "%"
                Else
                    rString(0, 1) = ""
                End If
                Dim incapcampo As String = ""
                ' Only when both Bco and Origem2 are passed as empty strings must Origem2 be Null;
                ' their "S" defaults keep this condition off. The text is appended after the WHERE
                ' clause in the final SQL.
                If Bco = "" And Origem2 = "" Then
                    incapcampo = " AND Origem2 is Null "
                End If
                ' With pegarLeft at its default of True, only the first 9 characters of Doc are
                ' compared.
                If Not pegarLeft Then
                    rString(1, 0) = "Doc Like "
                Else
                    rString(1, 0) = "left([Doc],9) Like "
                End If
                If Not Doc.Trim = "" Then
                    rString(1, 1) = "@Doc"
                    ' For Doc "123" the default gives "%123%" (anywhere), sooinicio True gives
                    ' "123%" (prefix), and precisamente True gives "123" with no wildcards, so the
                    ' Like acts as an equality test. precisamente takes precedence over sooinicio.
                    If Not precisamente Then
                        If Not sooinicio Then
                            .Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Doc.Trim & "%"
                        Else
                            .Parameters.Add("@Doc", OleDbType.Char).Value = Doc.Trim & "%"
                        End If
                    Else
                        .Parameters.Add("@Doc", OleDbType.Char).Value = Doc.Trim & ""
                    End If
                Else
                    rString(1, 1) = ""
                End If

                rString(2, 0) = "Areceber.CCLifor= "
                ' Zero or negative codes leave the customer filter off; the same Val(...) > 0 test
                ' guards the other numeric codes below.
                If Val(CCLifor) > 0 Then
                    rString(2, 1) = "@CCLifor"
                    .Parameters.Add("@CCLifor", OleDbType.Integer).Value = CCLifor
                Else
                    rString(2, 1) = ""
                End If

                rString(3, 0) = "NConta Like "
                If Not NConta.Trim = "" Then
                    rString(3, 1) = "@NConta"
                    .Parameters.Add("@NConta", OleDbType.Char).Value = "%" & NConta.Trim & "%"
                Else
                    rString(3, 1) = ""
                End If

                rString(4, 0) = "Areceber.TDoc Like "
                If Not TDoc.Trim = "" Then
                    rString(4, 1) = "@TDoc"
                    .Parameters.Add("@TDoc", OleDbType.Char).Value = "%" & TDoc.Trim & "%"
                Else
                    rString(4, 1) = ""
                End If

                rString(5, 0) = "Areceber.CConta= "
                If Val(CConta) > 0 Then
                    rString(5, 1) = "@CConta"
                    .Parameters.Add("@CConta", OleDbType.Char).Value = CConta
                Else
                    rString(5, 1) = ""
                End If

                rString(6, 0) = "Valor= "
                ' Valor and Saldo filter by exact equality, and only when greater than zero.
                If Val(Valor) > 0 Then
                    rString(6, 1) = "@Valor"
                    .Parameters.Add("@Valor", OleDbType.Double).Value = Valor
                Else
                    rString(6, 1) = ""
                End If

                ' The due-date shortcuts are checked only for being set, not for their value, so
                ' passing False still applies them. Vencidas takes precedence over AVencer, which
                ' takes precedence over VencemHoje, and any of them disables the dInicio/dTFim
                ' range. Dates are inlined as Jet literals in month/day/year order rather than
                ' passed as parameters.
                If Vencidas IsNot Nothing Then
                    rString(7, 1) = ""
                    rString(9, 1) = ""
                    rString(10, 1) = ""
                    Dim sDate As String = ""
                    ' FormatDateTime yields a short date string that converts back to a Date at
                    ' midnight, which drops the time part.
                    Dim dDate As Date = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    rString(8, 0) = "DVenc < "
                    sDate = "#" & dDate.ToString("MM/dd/yyyy") & "#"
                    rString(8, 1) = sDate
                ElseIf AVencer IsNot Nothing Then
                    rString(7, 1) = ""
                    rString(8, 1) = ""
                    rString(10, 1) = ""
                    Dim sDate As String = ""
                    ' AVencer keeps only items due exactly tomorrow.
                    Dim dDate As Date = FormatDateTime(DateAdd("d", 1, Now), DateFormat.ShortDate)
                    rString(9, 0) = "DVenc = "
                    sDate = "#" & dDate.ToString("MM/dd/yyyy") & "#"
                    rString(9, 1) = sDate
                ElseIf VencemHoje IsNot Nothing Then
                    rString(7, 1) = ""
                    rString(8, 1) = ""
                    rString(9, 1) = ""
                    Dim sDate As String = ""
                    Dim dDate As Date = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    rString(10, 0) = "DVenc = "
                    sDate = "#" & dDate.ToString("MM/dd/yyyy") & "#"
                    rString(10, 1) = sDate
                Else
                    rString(8, 1) = ""
                    rString(9, 1) = ""
                    rString(10, 1) = ""

                    ' Intervalo de Datas
                    If dInicio IsNot Nothing Then ' Restringe pelo Periodo de Datas
                        Dim sDate As String = ""
                        Dim dDate As Date = FormatDateTime(dInicio, DateFormat.ShortDate)

                        Dim sDateFim As String = ""
                        Dim dDateFim As Date = FormatDateTime(dTFim, DateFormat.ShortDate)

                        ' porOnde names the column for the range (DVenc by default), and its text
                        ' goes into the SQL as is. The range is written only when IsDate accepts
                        ' both bounds.
                        rString(7, 0) = porOnde & " Between "
                        If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                            sDate = "#" & dDate.ToString("MM/dd/yyyy") & "#"
                            sDateFim = "#" & dDateFim.ToString("MM/dd/yyyy") & "#"
                            rString(7, 1) = sDate & " and " & sDateFim
                        Else
                            rString(7, 1) = ""
                        End If
                    Else
                        rString(7, 1) = ""
                    End If
                End If

                Dim temp As String = ""
                ' PreparaStringNFe normalises the number, and its length picks the column. More
                ' than 12 characters goes through ZeroFill(14), otherwise ZeroFill(11). A result
                ' 14 long is searched in C.CGC, anything else in C.CPF. For example, an
                ' 11-character input goes to ZeroFill(11) and then to C.CPF.
                If Not CPFCNPJ.Trim = "" Then
                    CPFCNPJ = CPFCNPJ.ToString.PreparaStringNFe(True, True)
                    If CPFCNPJ.Length > 12 Then
                        CPFCNPJ = CPFCNPJ.ZeroFill(14)
                    Else
                        CPFCNPJ = CPFCNPJ.ZeroFill(11)
                    End If
                    If CPFCNPJ.Trim.Length = 14 Then
                        temp = "C.CGC"
                    Else
                        temp = "C.CPF"
                    End If
                End If
                ' With no document number, temp stays empty and column 0 reads only " Like ". That
                ' is harmless because column 1 is then empty.
                rString(11, 0) = temp & " Like "
                If Not CPFCNPJ.Trim = "" Then
                    ' The parameter name takes the column text, giving "@C.CGC" or "@C.CPF".
                    rString(11, 1) = "@" & temp
                    .Parameters.Add("@" & temp, OleDbType.Char).Value = "%" & CPFCNPJ.Trim & "%"
                Else
                    rString(11, 1) = ""
                End If

                rString(12, 0) = "C.IE Like "
                If Not IE.Trim = "" Then
                    rString(12, 1) = "@IE"
                    .Parameters.Add("@IE", OleDbType.Char).Value = "%" & IE.Trim & "%"
                Else
                    rString(12, 1) = ""
                End If

                rString(13, 0) = "Saldo = "
                If Saldo > 0 Then
                    rString(13, 1) = "@Saldo"
                    .Parameters.Add("@Saldo", OleDbType.Double).Value = Saldo
                Else
                    rString(13, 1) = ""
                End If

                rString(14, 0) = "Origem2 lIKE "
                ' NNumero is matched against Origem2, not against a column of its own name.
                If Not NNumero.Trim = "" Then
                    rString(14, 1) = "@NNumero"
                    .Parameters.Add("@NNumero", OleDbType.Char).Value = "%" & NNumero.Trim & "%"
                Else
                    rString(14, 1) = ""
                End If


                rString(15, 0) = "Areceber.ID = "
                If Val(ID) > 0 Then
                    rString(15, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value = ID
                Else
                    rString(15, 1) = ""
                End If

                ' ComRemessa True requires CF = 'S' and False requires CF = 'N'. Nothing leaves CF
                ' unfiltered.
                If ComRemessa IsNot Nothing Then
                    Dim TemRemessa As String = ""
                    If ComRemessa Then
                        TemRemessa = "S"
                    Else
                        TemRemessa = "N"
                    End If
                    rString(16, 0) = "CF="
                    rString(16, 1) = "@TemRemessa"
                    .Parameters.Add("@TemRemessa", OleDbType.Char).Value = TemRemessa.Trim
                Else
                    rString(16, 1) = ""
                End If

                rString(17, 0) = "COutro= "
                ' CBanco is compared to the COutro column.
                If Val(CBanco) > 0 Then
                    rString(17, 1) = "@Cbanco"
                    .Parameters.Add("@Cbanco", OleDbType.Char).Value = CBanco
                Else
                    rString(17, 1) = ""
                End If

                rString(18, 0) = "Areceber.NClifor Not Like "
                ' Exceto excludes customers whose name contains the given text.
                If Not Exceto.Trim = "" Then
                    rString(18, 1) = "@NClifor"
                    .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & Exceto.Trim & "%"
                Else
                    rString(18, 1) = ""
                End If


                ' The account-group filter applies only when ContaAG is True and no account code
                ' or name was given. The trimmed CContaAG is split by length: 1 character fills
                ' Class1; 3 fill Class1 and Class2; 5 fill Class1, Class2 and Class3. For example,
                ' "10203" gives Class1 "1", Class2 "02" and Class3 "03". Other lengths add no
                ' condition.
                If ContaAG Then
                    Dim tamanhoi As Integer = 0
                    If CConta = 0 AndAlso NConta.Trim = "" Then
                        If Not CContaAG.Trim = "" Then
                            tamanhoi = CContaAG.Trim.Length
                            Select Case tamanhoi
                                Case 1
                                    Dim cClass1 = CContaAG.Trim
                                    rString(19, 0) = "CX_CONTA.CLASS1="
                                    rString(19, 1) = "@sClass1"
                                    .Parameters.Add("@sClass1", OleDbType.Char).Value = Trim(cClass1)
                                Case 3
                                    Dim cClass1 = (Left(CContaAG.Trim, 1))
                                    Dim cClass2 = (CContaAG.Trim.Substring(1, 2))
                                    Dim Campo1 = "Class1"
                                    Dim Campo2 = "Class2"
                                    rString(19, 0) = "CX_CONTA.CLASS1="
                                    rString(19, 1) = "@sClass1"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value = Trim(cClass1)
                                    rString(20, 0) = "CX_CONTA.CLASS2="
                                    rString(20, 1) = "@sClass2"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value = Trim(cClass2)
                                Case 5
                                    Dim cClass1 = (Left(CContaAG.Trim, 1))
                                    Dim cClass2 = (CContaAG.Trim.Substring(1, 2))
                                    Dim cClass3 = (CContaAG.Trim.Substring(3, 2))
                                    Dim Campo1 = "Class1"
                                    Dim Campo2 = "Class2"
                                    Dim Campo3 = "Class3"
                                    rString(19, 0) = "CX_CONTA.CLASS1="
                                    rString(19, 1) = "@sClass1"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value = Trim(cClass1)
                                    rString(20, 0) = "CX_CONTA.CLASS2="
                                    rString(20, 1) = "@sClass2"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value = Trim(cClass2)
                                    rString(21, 0) = "CX_CONTA.CLASS3="
                                    rString(21, 1) = "@sClass3"
                                    .Parameters.Add("@sClass3", OleDbType.Char).Value = Trim(cClass3)
                            End Select
                        End If
                    Else
                        rString(19, 1) = ""
                        rString(20, 1) = ""
                        rString(21, 1) = ""
                    End If
                Else
                    rString(19, 1) = ""
                    rString(20, 1) = ""
                    rString(21, 1) = ""
                End If

                rString(22, 0) = "Areceber.Origem1 Like "
                ' Origem1 matches anywhere in Areceber.Origem1.
                If Not Origem1.Trim = "" Then
                    rString(22, 1) = "@Origem1"
                    .Parameters.Add("@Origem1", OleDbType.Char).Value = "%" & Origem1.Trim & "%"
                Else
                    rString(22, 1) = ""
                End If

                rString(23, 0) = "Areceber.CCusto = "
                If Val(sCCusto) > 0 Then
                    rString(23, 1) = "@CCusto"
                    .Parameters.Add("@CCusto", OleDbType.Integer).Value = sCCusto
                Else
                    rString(23, 1) = ""
                End If

                rString(24, 0) = "Areceber.Bco = "
                ' nSecBoleto is compared to Areceber.Bco, unlike the Bco argument above, which
                ' only drives the Origem2 Null test.
                If Val(nSecBoleto) > 0 Then
                    rString(24, 1) = "@nSecBoleto"
                    .Parameters.Add("@nSecBoleto", OleDbType.Integer).Value = nSecBoleto
                Else
                    rString(24, 1) = ""
                End If

                rString(25, 0) = "Areceber.CVend= "
                If Val(CVend) > 0 Then
                    rString(25, 1) = "@CVend"
                    .Parameters.Add("@CVend", OleDbType.Integer).Value = CVend
                Else
                    rString(25, 1) = ""
                End If

                ' As with the date shortcuts, only whether trazersuframa is set matters, and the
                ' excluded value '9' is inlined as a literal.
                If trazersuframa IsNot Nothing Then
                    rString(26, 0) = "C.Suframa <>  "
                    rString(26, 1) = "'9'"
                Else
                    rString(26, 1) = ""
                End If

                ' With verBloqueados False, customers whose C.NHabil or C.[Lock] flag is set are
                ' left out. These conditions are chained onto incapcampo rather than placed in a
                ' slot.
                If verBloqueados = False Then
                    If incapcampo.Trim = "" Then
                        incapcampo = " and C.NHabil = false and C.[Lock] = false "
                    Else
                        incapcampo = incapcampo & "  and C.NHabil = false and C.[Lock] = false  "
                    End If
                End If
                ' Slots are visited in index order, which is also the order their placeholders
                ' appear in the SQL. Each filled slot adds "column op value And ". For example,
                ' NClifor "ana" with CCLifor 5 yields "Areceber.NClifor Like @NClifor And
                ' Areceber.CCLifor= @CCLifor And ", and the next step cuts the last five
                ' characters and prefixes WHERE.
                For i As Integer = 0 To 27
                    If rString(i, 1) <> "" Then
                        nParams += 1
                        StrWhere += rString(i, 0) & rString(i, 1) & " And "
                    End If
                Next

                If StrWhere.ToString <> "" Then
                    StrWhere = "WHERE " & Left(StrWhere, Len(StrWhere) - 5)
                End If

                Dim OrdemUnica As String = ""
                ' aOrdem picks the single ascending sort column, with 7 sorting by account name
                ' and 8 by ID.
                Select Case aOrdem
                    Case 0
                        OrdemUnica = " AReceber.DVenc "
                    Case 1
                        OrdemUnica = " AReceber.DEmis "
                    Case 2
                        OrdemUnica = " AReceber.DMov "
                    Case 3
                        OrdemUnica = " AReceber.NClifor "
                    Case 4
                        OrdemUnica = " AReceber.CVend "
                    Case 5
                        OrdemUnica = " AReceber.Valor "
                    Case 7
                        OrdemUnica = " CX_CONTA.NCOnta "
                    Case 8
                        OrdemUnica = " AReceber.ID "
                End Select

                ' Exposes one CPFCNPJ column, taking CGC when it is non-empty and CPF otherwise.
                Dim campodecgcOucpf As String = "+IIF(C.CGC<>'', C.CGC,  C.CPF) as CPFCNPJ"

                ' atraso counts days from DVenc. It counts to DDesc when DDesc holds a date other
                ' than 01/01/1980, and to the current moment otherwise, so for those rows the
                ' value grows each day.
                Dim Retirarconsistencia As String = " , +IIF(isdate(Areceber.DDesc)=true,+IIF(datevalue(Areceber.DDesc) <>'01/01/1980',DateDiff('d',Areceber.DVenc,Areceber.DDesc),DateDiff('d',Areceber.DVenc,(now))),DateDiff('d',Areceber.DVenc,(now))) as atraso"

                ' V supplies the seller name as NVend, and C supplies phone, trade name and
                ' document. incapcampo follows the WHERE text. When no WHERE was built, " and" is
                ' replaced with " where" so these extra conditions can open the clause themselves.
                Sql = "Select Areceber.*, Areceber.CConta as CCOnta,CX_CONTA.Natu,CX_CONTA.NCONTA,V.NClifor as NVend, Areceber.CClifor as CClifor,Areceber.NClifor as NClifor ,Areceber.TDoc as TDoc, C.FONE1,C.Fant, " & campodecgcOucpf & Retirarconsistencia & " FROM ((Areceber LEFT JOIN CLIFOR as V ON Areceber.CVend=V.CCLifor) LEFT JOIN CX_CONTA ON Areceber.CCONTA=CX_CONTA.CCOnta) LEFT JOIN CLIFOR as C ON Areceber.CCLifor=C.CCLifor   " & StrWhere & IIf(StrWhere.ToString.Trim = "", incapcampo.ToString.Replace(" and", " where"), incapcampo) & " order by " & OrdemUnica & " asc"
                .CommandText = Sql
            End With

            ' Filling the adapter runs the query with the parameters gathered above.
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' Callers receive a plain Exception carrying only the message; the original exception
            ' type and stack are not passed on.
            Throw New Exception(ex.Message)
        Finally
            ' This cleanup runs on both success and failure. It disposes the adapter and command,
            ' clears the command field, forces a collection and closes the connection through
            ' Conexao.
            If Not IsNothing(da) Then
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
