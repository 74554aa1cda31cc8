' Runs one filtered query over CX_RECEBIDAS, left-joined to CLIFOR, CX_CONTA and BCO, and returns
' the rows as a DataTable with the highest ID first. The single function fills an array of
' SQL-text/value pairs, one row per possible filter, and adds an OleDb parameter for each filter
' the caller supplied. It then joins the filled rows with And into a WHERE clause. OleDb binds
' parameters by position, so each parameter is added in the same row order in which its
' placeholder appears in the SQL. The command and adapter fields exist for the call and are
' released in its Finally block.
Imports Loguin.DAL
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Keeps the command, adapter and result table as instance fields so the Finally block of the query
''' can release them whether the fill succeeded or threw.
''' </summary>
Public Class ObterrelacaoContasRecebidasDao

    Private Dt As DataTable
    ''' <summary>
    ''' Created with the instance; the query's Finally block disposes it and sets it to Nothing, so
    ''' an instance serves one query call.
    ''' </summary>
    Private Command As New OleDbCommand
    Private da As OleDbDataAdapter = Nothing

    ''' <summary>
    '''Listando contas recebidas conforme os filtros informados
    ''' </summary>
    ''' <param name="porOnde">Campo de data usado no filtro por período</param>
    ''' <returns>DataTable com o resultado da pesquisa</returns>

    Public Function ObterrelacaoContasRecebidas(Optional ByVal CCLifor As Integer = 0, Optional ByVal NClifor As String = "", Optional ByVal Doc As String = "", Optional ByVal dInicio As Date? = Nothing, Optional ByVal dTFim As Date? = Nothing, Optional ByVal CConta As Integer = 0, Optional ByVal NConta As String = "", Optional ByVal TDoc As String = "", Optional ByVal Vencidas As Boolean? = Nothing, Optional ByVal AVencer As Boolean? = Nothing, Optional ByVal VencemHoje As Boolean? = Nothing, Optional ByVal Valor As Double = 0, Optional ByVal Bco As String = "S", Optional ByVal Origem2 As String = "S", Optional ByVal CPFCNPJ As String = "", Optional ByVal IE As String = "", Optional ByVal NNumero As String = "", Optional ByVal Saldo As Double = 0, Optional ByVal porOnde As String = "DVenc", Optional ByVal ID As Integer = 0, Optional ByVal ComRemessa As Boolean? = Nothing, Optional ByVal CBanco As Integer = 0, Optional ByVal Exceto As String = "", Optional tipoBCO As Boolean? = Nothing, Optional _Removejuro As Boolean? = Nothing, Optional ByVal ContaAG As Boolean = False, Optional ByVal CContaAG As String = "", Optional CCusto As Integer = 0, Optional ByVal Origem1 As String = "") As DataTable

        ' Every argument's default (0, "", Nothing or False) means "no filter", so a call with no
        ' arguments lists every received row.
        Try

            Dim Resp As String = ""
            With Command

                ' Conexao.Conectar is called before its connection is handed to the command, and
                ' Conexao.Desconectar is called in Finally on both success and failure.
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text

                ' Column 0 of each row holds the SQL text and column 1 the placeholder or literal.
                ' A row reaches the WHERE clause only when column 1 is non-empty. Rows never
                ' assigned (such as 19, 20 and 26 in some calls) stay Nothing, which VB compares
                ' equal to "", so they are skipped.
                Dim Where As Object(,) = New Object(26, 1) {}
                Dim i As Integer = 0
                Dim Parametros As Object = ""
                Where(0, 0) = "CX_RECEBIDAS.NClifor Like "
                If NClifor.Trim <> "" Then
                    Where(0, 1) = "@NClifor"
                    ' The value is wrapped in % on both sides for a contains match, for example
                    ' "ana" becomes "%ana%".
                    .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & NClifor.Trim & "%"
                Else
                    Where(0, 1) = ""
                End If
                Dim SSQLORIG As String = ""

                ' With both Bco and Origem2 passed as "", an extra Origem2-is-Null condition is
                ' kept aside and appended after the WHERE clause is built.
                If Bco = "" AndAlso Origem2 = "" Then
                    SSQLORIG = " AND Origem2 is Null "
                End If


                ' Only the first nine characters of Doc are compared, as a prefix match: "123"
                ' becomes "123%".
                Where(1, 0) = "left([Doc],9) Like "
                If Doc.Trim <> "" Then
                    Where(1, 1) = "@Doc"
                    .Parameters.Add("@Doc", OleDbType.Char).Value = Doc.Trim & "%"
                Else
                    Where(1, 1) = ""
                End If

                Where(2, 0) = "CX_RECEBIDAS.CCLifor= "
                ' Zero or negative codes leave this filter off; the same rule applies to CConta,
                ' Valor, ID, CBanco and CCusto below.
                If Val(CCLifor) > 0 Then
                    Where(2, 1) = "@CCLifor"
                    .Parameters.Add("@CCLifor", OleDbType.Integer).Value = CCLifor
                Else
                    Where(2, 1) = ""
                End If

                Where(3, 0) = "NConta Like "
                If NConta.Trim <> "" Then
                    Where(3, 1) = "@NConta"
                    .Parameters.Add("@NConta", OleDbType.Char).Value = "%" & NConta.Trim & "%"
                Else
                    Where(3, 1) = ""
                End If

                Where(4, 0) = "CX_RECEBIDAS.TDoc Like "
                Try
                    If TDoc.Trim <> "" Then
                        Where(4, 1) = "@TDoc"
                        .Parameters.Add("@TDoc", OleDbType.Char).Value = "%" & TDoc.Trim & "%"
                    Else
                        Where(4, 1) = ""
                    End If
                Catch ex As Exception
                    Where(4, 1) = ""
                End Try


                Where(5, 0) = "CX_RECEBIDAS.CConta= "
                If Val(CConta) > 0 Then
                    Where(5, 1) = "@CConta"
                    .Parameters.Add("@CConta", OleDbType.Char).Value = CConta
                Else
                    Where(5, 1) = ""
                End If


                Where(6, 0) = "Valor= "
                If Val(Valor) > 0 Then
                    Where(6, 1) = "@Valor"
                    .Parameters.Add("@Valor", OleDbType.Char).Value = Valor
                Else
                    Where(6, 1) = ""
                End If


                ' Only one due-date filter applies, in the order Vencidas, AVencer, VencemHoje,
                ' then the dInicio/dTFim range. Only HasValue is tested, so passing False selects
                ' a branch just as True does.
                If Vencidas.HasValue Then
                    Where(7, 1) = ""
                    Where(9, 1) = ""
                    Where(10, 1) = ""

                    Dim WDVenc As String = ""
                    Dim DtInic As Date = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))
                    Where(8, 0) = "DVenc < "
                    ' The date is written straight into the SQL as a #month/day/year# literal
                    ' rather than a parameter, so it takes no place in the positional parameter
                    ' list.
                    WDVenc = "#" & DtInic.ToString("MM/dd/yyyy") & "#"
                    Where(8, 1) = WDVenc
                ElseIf AVencer.HasValue Then
                    Where(7, 1) = ""
                    Where(8, 1) = ""
                    Where(10, 1) = ""

                    Dim WDVenc As String = ""
                    ' The day after today is used, so this branch lists rows whose DVenc equals
                    ' tomorrow.
                    Dim DtInic As Date = CDate(FormatDateTime(DateAdd("d", 1, Now), DateFormat.ShortDate))
                    Where(9, 0) = "DVenc = "
                    WDVenc = "#" & DtInic.ToString("MM/dd/yyyy") & "#"
                    Where(9, 1) = WDVenc
                ElseIf VencemHoje.HasValue Then
                    Where(7, 1) = ""
                    Where(8, 1) = ""
                    Where(9, 1) = ""

                    Dim WDVenc As String = ""
                    Dim DtInic As Date = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))

                    Where(10, 0) = "DVenc = "
                    WDVenc = "#" & DtInic.ToString("MM/dd/yyyy") & "#"
                    Where(10, 1) = WDVenc
                Else
                    Where(8, 1) = ""
                    Where(9, 1) = ""
                    Where(10, 1) = ""

                    ' porOnde is concatenated into the SQL as the column to compare, defaulting to
                    ' DVenc. Whenever dInicio has a value, dTFim must have one too, because
                    ' dTFim.Value is read unconditionally.
                    If dInicio.HasValue = False Then
                        Where(7, 1) = ""
                    Else
                        Dim DtInic As String = ""
                        Dim DtIni As Date = CDate(FormatDateTime(dInicio.Value, DateFormat.ShortDate))
                        Dim DtFina As String = ""
                        Dim DtFi As Date = CDate(FormatDateTime(dTFim.Value, DateFormat.ShortDate))
                        Where(7, 0) = porOnde & " Between "
                        If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                            DtInic = "#" & DtIni.ToString("MM/dd/yyyy") & "#"
                            DtFina = "#" & DtFi.ToString("MM/dd/yyyy") & "#"
                            Where(7, 1) = DtInic & " and " & DtFina
                        Else
                            Where(7, 1) = ""
                        End If

                    End If
                End If
                Dim WhereCCFC As String = ""
                Try
                    If CPFCNPJ.Trim <> "" Then
                        ' After PreparaStringNFe, a value of exactly 14 characters is matched
                        ' against the CGC column and any other length against CPF. If
                        ' normalization throws, CPF is used.
                        CPFCNPJ = CPFCNPJ.ToString.PreparaStringNFe(True, True)

                        If CPFCNPJ.Trim.Length = 14 Then
                            'CGc
                            WhereCCFC = "CGC"
                        Else
                            'CPF
                            WhereCCFC = "CPF"
                        End If
                    End If
                Catch ex As Exception
                    WhereCCFC = "CPF"
                End Try


                ' When no document was given, WhereCCFC is empty and the SQL text is just " Like
                ' ", but row 11 then has an empty value and is skipped.
                Where(11, 0) = WhereCCFC & " Like "
                Try


                    If CPFCNPJ.Trim <> "" Then
                        Where(11, 1) = "@" & WhereCCFC
                        .Parameters.Add("@" & WhereCCFC, OleDbType.Char).Value = "%" & CPFCNPJ.Trim & "%"
                    Else
                        Where(11, 1) = ""
                    End If
                Catch ex As Exception
                    Where(11, 1) = ""
                End Try

                Where(12, 0) = "IE Like "
                Try


                    If IE.Trim <> "" Then
                        Where(12, 1) = "@IE"
                        .Parameters.Add("@IE", OleDbType.Char).Value = "%" & IE.Trim & "%"
                    Else
                        Where(12, 1) = ""
                    End If
                Catch ex As Exception
                    Where(12, 1) = ""
                End Try

                ' The Saldo argument is compared for equality with the Recebido column.
                Where(13, 0) = "Recebido = "
                If Saldo > 0 Then
                    Where(13, 1) = "@Saldo"
                    .Parameters.Add("@Saldo", OleDbType.Double).Value = Saldo
                Else
                    Where(13, 1) = ""
                End If

                ' NNumero is matched as a contains search against the Origem2 column.
                Where(14, 0) = "Origem2 lIKE "
                Try
                    If NNumero.Trim <> "" Then
                        Where(14, 1) = "@NNumero"
                        .Parameters.Add("@NNumero", OleDbType.Char).Value = "%" & NNumero.Trim & "%"
                    Else
                        Where(14, 1) = ""
                    End If
                Catch ex As Exception
                    Where(14, 1) = ""
                End Try

                Where(15, 0) = "CX_RECEBIDAS.ID = "
                If Val(ID) > 0 Then
                    Where(15, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value = ID
                Else
                    Where(15, 1) = ""
                End If

                ' Any value selects the filter; True matches CF = 'S' and False matches CF = 'N'.
                If ComRemessa.HasValue Then
                    Dim cfield As String = ""
                    If ComRemessa Then
                        cfield = "S"
                    Else
                        cfield = "N"
                    End If

                    Where(16, 0) = "CF="
                    Where(16, 1) = "@TemRemessa"
                    .Parameters.Add("@TemRemessa", OleDbType.Char).Value = cfield.Trim
                Else
                    Where(16, 1) = ""
                End If

                Where(17, 0) = "COutro= "
                If Val(CBanco) > 0 Then
                    Where(17, 1) = "@Cbanco"
                    .Parameters.Add("@Cbanco", OleDbType.Char).Value = CBanco
                Else
                    Where(17, 1) = ""
                End If

                ' Exceto excludes rows whose NClifor contains the given text, the inverse of row
                ' 0.
                Where(18, 0) = "CX_RECEBIDAS.NClifor Not Like "
                Try
                    If Exceto.Trim <> "" Then
                        Where(18, 1) = "@NClifor"
                        .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & Exceto.Trim & "%"
                    Else
                        Where(18, 1) = ""
                    End If
                Catch ex As Exception
                    Where(18, 1) = ""
                End Try

                ' With no value, row 19 is left unassigned and skipped. True or False compare
                ' CX_CONTA.BCo to that boolean.
                If tipoBCO.HasValue Then

                    Where(19, 0) = "CX_CONTA.BCo= "
                    If tipoBCO Then
                        Where(19, 1) = "@tipoBCO"
                        .Parameters.Add("@tipoBCO", OleDbType.Boolean).Value = True
                    Else
                        Where(19, 1) = "@tipoBCO"
                        .Parameters.Add("@tipoBCO", OleDbType.Boolean).Value = False
                    End If

                End If

                Where(20, 0) = "CX_CONTA.NCONTA Not LIKE "
                Dim Rcrett As String

                ' Any value, True or False, excludes accounts whose CX_CONTA.NCONTA contains JURO.
                ' Without a value, row 20 stays unassigned and is skipped.
                If _Removejuro.HasValue Then
                    Rcrett = "NCONTA"

                    Where(20, 1) = "@sPar"
                    .Parameters.Add("@sPar", OleDbType.Char).Value = "%JURO%"
                End If

                ' The grouped-account filter applies only when ContaAG is set and neither CConta
                ' nor NConta was given, so an explicit account always takes precedence.
                If ContaAG Then

                    Dim iQtdeDig As Integer = 0

                    If CConta = 0 AndAlso NConta.Trim = "" Then
                        'pegar CContaAG

                        If CContaAG.Trim <> "" Then
                            iQtdeDig = CContaAG.Trim.Length


                            Dim sClass1 As String
                            Dim sClass2 As String
                            Dim sClass3 As String


                            Dim NClass1 As String
                            Dim nclass2 As String
                            Dim NClass3 As String

                            ' The code splits into Class1 (one character), Class2 (next two) and
                            ' Class3 (next two). For example, "12345" gives Class1 "1", Class2
                            ' "23" and Class3 "45", while "123" gives "1" and "23". Lengths other
                            ' than 1, 3 or 5 add no filter.
                            Select Case iQtdeDig

                                Case 1

                                    sClass1 = CContaAG.Trim

                                    NClass1 = "Class1"


                                    Where(21, 0) = "CX_CONTA.CLASS1="
                                    Where(21, 1) = "@sClass1"
                                    .Parameters.Add("@sClass1", OleDbType.Char).Value = sClass1.Trim

                                Case 3
                                    sClass1 = CContaAG.Trim.Left(1)

                                    sClass2 = CContaAG.Trim.Substring(1, 2)

                                    NClass1 = "Class1"
                                    nclass2 = "Class2"


                                    Where(21, 0) = "CX_CONTA.CLASS1="
                                    Where(21, 1) = "@sClass1"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value = sClass1.Trim
                                    Where(22, 0) = "CX_CONTA.CLASS2="
                                    Where(22, 1) = "@sClass2"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value = sClass2.Trim

                                Case 5
                                    sClass1 = CContaAG.Trim.Left(1)

                                    sClass2 = CContaAG.Trim.Substring(1, 2)

                                    sClass3 = CContaAG.Trim.Substring(3, 2)


                                    NClass1 = "Class1"
                                    nclass2 = "Class2"
                                    NClass3 = "Class3"


                                    Where(21, 0) = "CX_CONTA.CLASS1="
                                    Where(21, 1) = "@sClass1"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value = sClass1.Trim
                                    Where(22, 0) = "CX_CONTA.CLASS2="
                                    Where(22, 1) = "@sClass2"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value = sClass2.Trim
                                    Where(23, 0) = "CX_CONTA.CLASS3="
                                    Where(23, 1) = "@sClass3"
                                    .Parameters.Add("@sClass3", OleDbType.Char).Value = sClass3.Trim


                            End Select
                        End If

                    Else
                        Where(21, 1) = ""
                        Where(22, 1) = ""
                        Where(23, 1) = ""
                    End If

                Else
                    Where(21, 1) = ""
                    Where(22, 1) = ""
                    Where(23, 1) = ""
                End If
                Where(24, 0) = "CX_RECEBIDAS.CCUsto= "
                If Val(CCusto) > 0 Then
                    Where(24, 1) = "@CCusto"
                    .Parameters.Add("@CCusto", OleDbType.Integer).Value = CCusto
                Else
                    Where(24, 1) = ""
                End If
                'Origem1
                Where(25, 0) = "Origem1 lIKE "
                If Origem1.Trim <> "" Then
                    Where(25, 1) = "@Origem1"
                    .Parameters.Add("@Origem1", OleDbType.Char).Value = "%" & Origem1.Trim & "%"
                Else
                    Where(25, 1) = ""
                End If

                ' Filled rows are concatenated as text, value and " And ". For example, NClifor
                ' "ana" plus CCLifor 7 give "CX_RECEBIDAS.NClifor Like @NClifor And
                ' CX_RECEBIDAS.CCLifor= @CCLifor And ".
                For iw As Integer = 0 To 26
                    If Where(iw, 1) <> "" Then
                        i += 1
                        Parametros = Parametros & Where(iw, 0) & Where(iw, 1) & " And "
                    End If
                Next

                ' The last five characters, the trailing " And ", are cut off before WHERE is
                ' prefixed. With no filled rows, Parametros stays "".
                If Parametros.ToString <> "" Then
                    Parametros = "WHERE " & CStr(Parametros).Left(Len(Parametros) - 5)
                End If

                ' The computed CPFCNPJ column shows CLIFOR.CGC when it is not empty, otherwise
                ' CLIFOR.CPF.
                Dim WCCFD As String = "+IIF(CLifor.CGC<>'', CLIFOR.CGC,  CLIFOR.CPF) as CPFCNPJ"



                ' The Origem2-is-Null condition follows the WHERE clause. If no filter row was
                ' filled, its leading " AND" is replaced by " WHERE" so it starts the clause. The
                ' BCO join uses Like on the bank code, and results are ordered by CX_RECEBIDAS.id
                ' descending.
                Resp = "Select CX_RECEBIDAS.*, CX_CONTA.id as ID_CX_CONTA, CX_CONTA.NCONTA, CX_RECEBIDAS.CClifor as CClifor,CX_RECEBIDAS.NClifor as NClifor ,CX_RECEBIDAS.TDoc as TDoc, BCo.CBco as CBco , BCo.NBCO, BCO.CCor, CLIFOR.FONE1,Clifor.Fant,Clifor.DCad, " & WCCFD & " FROM  ((CX_RECEBIDAS LEFT JOIN CLIFOR ON CX_RECEBIDAS.CCLifor=CLifor.CCLifor) LEFT JOIN CX_CONTA ON CX_RECEBIDAS.CCONTA=CX_CONTA.CCONTA) LEFT JOIN BCO ON CX_RECEBIDAS.Bco Like BCO.CBCO  " & Parametros & IIf(Parametros.ToString.Trim = "", SSQLORIG.ToString.Replace(" AND", " WHERE"), SSQLORIG) & " order by CX_RECEBIDAS.id Desc"

                .CommandText = Resp
            End With

            ' The adapter runs the command built above and fills a new DataTable, which becomes
            ' the return value.
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            ' Callers receive a plain Exception that carries only the original message.
            Throw New Exception(ex.Message)
        Finally
            ' The adapter is disposed and cleared even when filling fails.
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If

            ' The command is cancelled and disposed, then the field is set to Nothing, which ends
            ' this instance's use of it.
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            ' Disconnects after the fill, whether it succeeded or threw.
            Conexao.Desconectar()
        End Try
    End Function

End Class
