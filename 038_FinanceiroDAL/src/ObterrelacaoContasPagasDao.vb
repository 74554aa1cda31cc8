' Runs a filtered query over paid payables (CX_PAGAS) joined to client/supplier, account and bank
' tables, and returns the rows as a DataTable. The single method turns each optional filter it is
' given into one slot of a two-column array. Each slot holds an SQL fragment and either a
' parameter marker or a literal. Matching OleDb parameters are added to the class-level command in
' the same slot order. A loop then joins the filled slots with AND into a WHERE clause, an ORDER
' BY column is appended, and a data adapter fills the table; the connection opened at the start is
' closed in the Finally block whether the query succeeds or throws.
Imports System.Text.RegularExpressions
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Loguin.DAL

Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class ObterrelacaoContasPagasDao

    Dim Dt As DataTable
    ''' <summary>
    ''' Class-level command that every filter adds its parameter to during a call; the Finally block
    ''' disposes it and sets it to Nothing.
    ''' </summary>
    Dim Command As New OleDbCommand
    ''' <summary>
    ''' Created from Command after the SQL is built, and disposed in the Finally block.
    ''' </summary>
    Dim da As OleDbDataAdapter = Nothing

    ''' <summary>
    ''' Todos os filtros usados
    ''' </summary>
    ''' <param name="CCLifor"></param>
    ''' <param name="NClifor"></param>
    ''' <param name="Doc"></param>
    ''' <param name="dInicio"></param>
    ''' <param name="dTFim"></param>
    ''' <param name="CConta"></param>
    ''' <param name="NConta"></param>
    ''' <param name="TDoc"></param>
    ''' <param name="Vencidas"></param>
    ''' <param name="AVencer"></param>
    ''' <param name="VencemHoje"></param>
    ''' <param name="Valor"></param>
    ''' <param name="Bco"></param>
    ''' <param name="Origem2"></param>
    ''' <param name="CPFCNPJ"></param>
    ''' <param name="IE"></param>
    ''' <param name="NNumero"></param>
    ''' <param name="Saldo"></param>
    ''' <param name="porOnde"></param>
    ''' <param name="ID"></param>
    ''' <param name="ComRemessa"></param>
    ''' <param name="CBanco"></param>
    ''' <param name="Exceto"></param>
    ''' <param name="tipoBCO"></param>
    ''' <param name="_Removejuro"></param>
    ''' <param name="ContaAG"></param>
    ''' <param name="CContaAG"></param>
    ''' <param name="CCUsto"></param>
    ''' <param name="naOrdem"></param>
    ''' <returns></returns>
    ''' <remarks>Todas os filtros que tinha nas telas antigas</remarks>
    Public Function ObterrelacaoContasPagas(Optional ByVal CCLifor As Integer = 0, Optional ByVal NClifor As String = "", Optional ByVal Doc As String = "", Optional ByVal dInicio As DateTime? = Nothing, Optional ByVal dTFim As DateTime? = Nothing, Optional ByVal CConta As Integer = 0, Optional ByVal NConta As String = "", Optional ByVal TDoc As String = "", Optional ByVal Vencidas As Boolean? = Nothing, Optional ByVal AVencer As Boolean? = Nothing, Optional ByVal VencemHoje As Boolean? = Nothing, Optional ByVal Valor As Double = 0, Optional ByVal Bco As String = "S", Optional ByVal Origem2 As String = "S", Optional ByVal CPFCNPJ As String = "", Optional ByVal IE As String = "", Optional ByVal NNumero As String = "", Optional ByVal Saldo As Double = 0, Optional ByVal porOnde As String = "DVenc", Optional ByVal ID As Integer = 0, Optional ByVal ComRemessa As Boolean? = Nothing, Optional ByVal CBanco As Integer = 0, Optional ByVal Exceto As String = "", Optional ByVal tipoBCO As Boolean? = Nothing, Optional ByVal _Removejuro As Boolean? = Nothing, Optional ByVal ContaAG As Boolean = False, Optional ByVal CContaAG As String = "", Optional ByVal CCUsto As Integer = 0, Optional ByVal naOrdem As String = "Dmov") As DataTable
        ' Any failure while building or filling is rethrown as a plain Exception that carries only
        ' the original message.
        Try
            Dim sSql As String = ""

            With Command
                ' Conectar must run first so that Conexao.connection is open before it is assigned
                ' to the command.
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text

                '        0          1
                '        Campo,   valor,
                Dim Param(25, 1), condicao As Object
                Dim ContF As Integer = 0
                condicao = ""

                Param(0, 0) = "CX_PAGAS.NClifor Like "
                If NClifor.Trim <> "" Then
                    Param(0, 1) = "@NClifor"
                    ' Wildcards on both sides match the text anywhere in the name, so "SILVA" is
                    ' bound as "%SILVA%".
                    .Parameters.Add("@NClifor", OleDbType.Char).Value() = "%" & NClifor.Trim & "%"
                Else
                    Param(0, 1) = ""
                End If

                Dim _Bco As String = ""

                ' The Origem2 IS NULL restriction applies only when both Bco and Origem2 are
                ' passed empty; the default "S" values leave it off.
                If Bco = "" AndAlso Origem2 = "" Then
                    _Bco = " AND Origem2 is Null "
                End If
                ' Doc matches by prefix on the first 9 characters, so "123" is bound as "123%".
                Param(1, 0) = "left([Doc],9) Like "
                If Doc.Trim <> "" Then
                    Param(1, 1) = "@Doc"
                    .Parameters.Add("@Doc", OleDbType.Char).Value() = Doc.Trim & "%"
                Else
                    Param(1, 1) = ""
                End If
                Param(2, 0) = "CX_PAGAS.CCLifor= "
                ' Numeric code filters are active only for values above zero; 0, the default,
                ' disables them.
                If Val(CCLifor) > 0 Then
                    Param(2, 1) = "@CCLifor"
                    .Parameters.Add("@CCLifor", OleDbType.Integer).Value() = CCLifor
                Else
                    Param(2, 1) = ""
                End If

                Param(3, 0) = "NConta Like "
                If NConta.Trim <> "" Then
                    Param(3, 1) = "@NConta"
                    .Parameters.Add("@NConta", OleDbType.Char).Value() = "%" & NConta.Trim & "%"
                Else
                    Param(3, 1) = ""
                End If
                Param(4, 0) = "CX_PAGAS.TDoc Like "
                If TDoc.Trim <> "" Then
                    Param(4, 1) = "@TDoc"
                    .Parameters.Add("@TDoc", OleDbType.Char).Value() = "%" & TDoc.Trim & "%"
                Else
                    Param(4, 1) = ""
                End If

                Param(5, 0) = "CX_PAGAS.CConta= "
                If Val(CConta) > 0 Then
                    Param(5, 1) = "@CConta"
                    .Parameters.Add("@CConta", OleDbType.Char).Value() = CConta
                Else
                    Param(5, 1) = ""
                End If

                Param(6, 0) = "Valor= "
                If Val(Valor) > 0 Then
                    Param(6, 1) = "@Valor"
                    .Parameters.Add("@Valor", OleDbType.Char).Value() = Valor
                Else
                    Param(6, 1) = ""
                End If

                ' The four date modes are checked in order Vencidas, AVencer, VencemHoje, then the
                ' custom range. Any non-Nothing value, even False, selects a mode, and each mode
                ' blanks the other date slots.
                If Vencidas IsNot Nothing Then
                    Param(7, 1) = ""
                    Param(9, 1) = ""
                    Param(10, 1) = ""
                    Dim DtI As String = ""

                    ' Dates are written as literals, not parameters, in the #MM/dd/yyyy# form the
                    ' Access SQL dialect reads month-first.
                    Dim Hoje As Date = FormatDateTime(DateTime.Now(), DateFormat.ShortDate)
                    Param(8, 0) = "DVenc < "
                    DtI = "#" & Hoje.ToString("MM/dd/yyyy") & "#"
                    Param(8, 1) = DtI

                ElseIf AVencer IsNot Nothing Then
                    Param(7, 1) = ""
                    Param(8, 1) = ""
                    Param(10, 1) = ""
                    Dim DtI As String = ""
                    ' "To fall due" means falling due exactly tomorrow, not on any later day.
                    Dim Hoje As Date = FormatDateTime((DateAdd("d", 1, Now)), DateFormat.ShortDate)
                    Param(9, 0) = "DVenc = "
                    DtI = "#" & Hoje.ToString("MM/dd/yyyy") & "#"
                    Param(9, 1) = DtI
                ElseIf VencemHoje IsNot Nothing Then
                    Param(7, 1) = ""
                    Param(8, 1) = ""
                    Param(9, 1) = ""
                    Dim DtI As String = ""
                    ' Selects rows due on today's date exactly.
                    Dim Hoje As Date = FormatDateTime(DateTime.Now(), DateFormat.ShortDate)
                    Param(10, 0) = "DVenc = "
                    DtI = "#" & Hoje.ToString("MM/dd/yyyy") & "#"
                    Param(10, 1) = DtI
                Else
                    Param(8, 1) = ""
                    Param(9, 1) = ""
                    Param(10, 1) = ""
                    ' The range filter is used only when dInicio is supplied. It applies to the
                    ' column named by porOnde, which defaults to DVenc.
                    If dInicio Is Nothing Then
                        Param(7, 1) = ""

                    Else
                        Dim DtI As String = ""
                        Dim DtI_1 As Date = FormatDateTime(dInicio.Value(), DateFormat.ShortDate)
                        Dim Dtf As String = ""
                        Dim Dtf_1 As Date = FormatDateTime(dTFim.Value(), DateFormat.ShortDate)
                        ' porOnde is concatenated into the SQL text, so any value other than word
                        ' characters, dots and brackets is replaced with DVenc. "CX_PAGAS.DMov"
                        ' passes; "DVenc;x" does not.
                        If porOnde IsNot Nothing AndAlso Not Regex.IsMatch(porOnde, "^[\w\.\[\]]+$") Then porOnde = "DVenc"
                        Param(7, 0) = porOnde & " Between "
                        ' Both dates must be valid, giving "DVenc Between #start# and #end#".
                        If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                            DtI = "#" & DtI_1.ToString("MM/dd/yyyy") & "#"
                            Dtf = "#" & Dtf_1.ToString("MM/dd/yyyy") & "#"
                            Param(7, 1) = DtI & " and " & Dtf
                        Else
                            Param(7, 1) = ""
                        End If


                    End If

                End If

                Dim nomeDoCPFCNPJ As String = ""
                ' After normalisation, a 14-character value is searched in CGC and any other
                ' length in CPF, so an 11-digit value uses CPF. The parameter name follows the
                ' chosen column.
                If CPFCNPJ.Trim <> "" Then
                    CPFCNPJ = CPFCNPJ.ToString.PreparaStringNFe(True, True)
                    If CPFCNPJ.Trim.Length = 14 Then
                        nomeDoCPFCNPJ = "CGC"
                    Else
                        nomeDoCPFCNPJ = "CPF"
                    End If
                End If
                ' With a blank CPFCNPJ the fragment is just " Like ", but the slot value stays ""
                ' so it is never emitted.
                Param(11, 0) = nomeDoCPFCNPJ & " Like "

                If CPFCNPJ.Trim <> "" Then
                    Param(11, 1) = "@" & nomeDoCPFCNPJ
                    .Parameters.Add("@" & nomeDoCPFCNPJ, OleDbType.Char).Value() = "%" & CPFCNPJ.Trim & "%"
                Else
                    Param(11, 1) = ""
                End If

                Param(12, 0) = "IE Like "
                If IE.Trim <> "" Then
                    Param(12, 1) = "@IE"
                    .Parameters.Add("@IE", OleDbType.Char).Value() = "%" & IE.Trim & "%"
                Else
                    Param(12, 1) = ""
                End If
                Param(13, 0) = "Pago = "
                ' Saldo is compared for equality with the Pago column and is ignored at zero or
                ' below.
                If Saldo > 0 Then
                    Param(13, 1) = "@Pago"
                    .Parameters.Add("@Pago", OleDbType.Double).Value() = Saldo
                Else
                    Param(13, 1) = ""
                End If
                Param(14, 0) = "Origem2 lIKE "
                ' NNumero is searched inside Origem2.
                If NNumero.Trim <> "" Then
                    Param(14, 1) = "@NNumero"
                    .Parameters.Add("@NNumero", OleDbType.Char).Value() = "%" & NNumero.Trim & "%"
                Else
                    Param(14, 1) = ""
                End If


                Param(15, 0) = "CX_PAGAS.ID = "
                If Val(ID) > 0 Then
                    Param(15, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value() = ID
                Else
                    Param(15, 1) = ""
                End If

                ' True is stored as "S" and False as "N" in the CF column; Nothing leaves the
                ' filter off.
                If ComRemessa IsNot Nothing Then
                    Dim Busca As String = ""
                    Dim aux As Boolean? = ComRemessa
                    If aux = True Then
                        Busca = "S"

                    Else
                        Busca = "N"
                    End If

                    Param(16, 0) = "CF="
                    Param(16, 1) = "@TemRemessa"
                    .Parameters.Add("@TemRemessa", OleDbType.Char).Value() = Busca.Trim
                Else
                    Param(16, 1) = ""
                End If

                Param(17, 0) = "COutro= "
                ' CBanco is matched against the COutro column.
                If Val(CBanco) > 0 Then
                    Param(17, 1) = "@Cbanco"
                    .Parameters.Add("@Cbanco", OleDbType.Char).Value() = CBanco
                Else
                    Param(17, 1) = ""
                End If
                Param(18, 0) = "CX_PAGAS.NClifor Not Like "
                ' Excludes suppliers whose name contains the Exceto text.
                If Exceto.Trim <> "" Then
                    Param(18, 1) = "@NClifor"
                    .Parameters.Add("@NClifor", OleDbType.Char).Value() = "%" & Exceto.Trim & "%"
                Else
                    Param(18, 1) = ""
                End If

                ' When tipoBCO is Nothing, slot 19 is never assigned; its Nothing value compares
                ' equal to "" in the loop and is skipped.
                If tipoBCO IsNot Nothing Then
                    Param(19, 0) = "CX_CONTA.BCo= "
                    Dim aux3 As Boolean? = tipoBCO
                    If aux3 = True Then
                        Param(19, 1) = "@tipoBCO"
                        .Parameters.Add("@tipoBCO", OleDbType.Boolean).Value() = True

                    Else
                        Param(19, 1) = "@tipoBCO"
                        .Parameters.Add("@tipoBCO", OleDbType.Boolean).Value() = False

                    End If
                End If

                Param(20, 0) = "CX_CONTA.NCONTA Not LIKE "

                ' Any non-Nothing value excludes accounts whose name contains JURO; otherwise slot
                ' 20 stays Nothing and is skipped.
                If _Removejuro IsNot Nothing Then
                    Dim sPar As String = "NCONTA"


                    Param(20, 1) = "@sPar"
                    .Parameters.Add("@sPar", OleDbType.Char).Value() = "%JURO%"

                End If

                ' The grouped-account filter applies only when neither CConta nor NConta was
                ' given. CContaAG lengths other than 1, 3 or 5 add no condition.
                If ContaAG = True Then
                    Dim iTamAG As Integer = 0
                    If CConta = 0 AndAlso NConta.Trim = String.Empty Then
                        If CContaAG.Trim <> String.Empty Then
                            iTamAG = CContaAG.Trim.Length

                            ' A 5-character code "12345" splits into CLASS1 "1", CLASS2 "23" and
                            ' CLASS3 "45"; a 3-character code uses only the first two levels.
                            Select Case iTamAG
                                Case 1
                                    Dim sClass_1 As String = "Class1"
                                    Param(21, 0) = "CX_CONTA.CLASS1="
                                    Param(21, 1) = "@sClass1"
                                    .Parameters.Add("@sClass1", OleDbType.Char).Value() = sClass_1.Trim
                                Case 3
                                    Dim sClass_A As String = CContaAG.Trim.Left(1)
                                    Dim sClass_B As String = CContaAG.Trim.Substring(1, 2)
                                    Dim sClass_1 As String = "Class1"
                                    Dim Class_2 As String = "Class2"

                                    Param(21, 0) = "CX_CONTA.CLASS1="
                                    Param(21, 1) = "@sClass1"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value() = sClass_A.Trim

                                    Param(22, 0) = "CX_CONTA.CLASS2="
                                    Param(22, 1) = "@sClass2"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value() = sClass_B.Trim
                                Case 5

                                    Dim sClass_A As String = CContaAG.Trim.Left(1)
                                    Dim sClass_B As String = CContaAG.Trim.Substring(1, 2)
                                    Dim sClass_C As String = CContaAG.Trim.Substring(3, 2)
                                    Dim Class_A As String = "Class1"
                                    Dim Class_B As String = "Class2"
                                    Dim Class_C As String = "Class3"

                                    Param(21, 0) = "CX_CONTA.CLASS1="
                                    Param(21, 1) = "@sClass1"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value() = sClass_A.Trim

                                    Param(22, 0) = "CX_CONTA.CLASS2="
                                    Param(22, 1) = "@sClass2"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value() = sClass_B.Trim

                                    Param(23, 0) = "CX_CONTA.CLASS3="
                                    Param(23, 1) = "@sClass3"
                                    .Parameters.Add("@sClass3", OleDbType.Char).Value() = sClass_C.Trim
                            End Select
                        End If
                    Else
                        Param(21, 1) = ""
                        Param(22, 1) = ""
                        Param(23, 1) = ""
                    End If
                Else
                    Param(21, 1) = ""
                    Param(22, 1) = ""
                    Param(23, 1) = ""
                End If
                ' Cost-centre filter; active only above zero.
                Param(24, 0) = "CX_PAGAS.CCusto= "
                If Val(CCUsto) > 0 Then
                    Param(24, 1) = "@CCusto"
                    .Parameters.Add("@CCusto", OleDbType.Integer).Value() = CCUsto
                Else
                    Param(24, 1) = ""
                End If

                ' Unused or blank slots are skipped, including slot 25, which is never set. Each
                ' used slot is followed by " And ", which is trimmed below.
                For I As Integer = 0 To 25
                    If Param(I, 1) <> "" Then
                        ContF = ContF + 1
                        condicao = condicao & Param(I, 0) & Param(I, 1) & " And "
                    End If
                Next
                ' Cutting the last 5 characters removes the trailing " And ", so "CX_PAGAS.ID =
                ' @ID And " becomes "WHERE CX_PAGAS.ID = @ID".
                If condicao.ToString <> "" Then condicao = "WHERE " & Left(condicao, Len(condicao) - 5)
                ' naOrdem is also concatenated into the SQL, after "CX_PAGAS.", so values outside
                ' the same pattern fall back to Dmov.
                If naOrdem IsNot Nothing AndAlso Not Regex.IsMatch(naOrdem, "^[\w\.\[\]]+$") Then naOrdem = "Dmov"
                ' The CPFCNPJ output column uses CGC when it is not empty, otherwise CPF.
                Dim str_3 As String = "+IIF(CLifor.CGC<>'', CLIFOR.CGC,  CLIFOR.CPF) as CPFCNPJ"
                ' LEFT JOINs keep payables with no matching supplier, account or bank, and the
                ' nested parentheses are needed for multiple joins in Access SQL. When no other
                ' condition exists, " AND Origem2 is Null " becomes " WHERE Origem2 is Null ".
                sSql = "Select CX_PAGAS.*, CX_CONTA.id as ID_CX_CONTA,CX_CONTA.NCONTA, CX_PAGAS.CClifor as CClifor,CX_PAGAS.NClifor as NClifor " &
                          ",CX_PAGAS.TDoc as TDoc,BCo.CBco as CBco , BCo.NBCO, BCO.CCor,CLIFOR.FONE1,Clifor.Fant, " & str_3 &
                           " FROM  ((CX_PAGAS LEFT JOIN CLIFOR ON CX_PAGAS.CCLifor=CLifor.CCLifor) " &
                           "LEFT JOIN CX_CONTA ON CX_PAGAS.CCONTA=CX_CONTA.CCONTA ) " &
                           "LEFT JOIN BCO ON CX_PAGAS.CBco=BCO.CBCO " & condicao & IIf(condicao.ToString.Trim = "", _Bco.ToString.Replace(" AND", " WHERE"), _Bco) & " order by CX_PAGAS." & naOrdem & " Asc"

                .CommandText = sSql
            End With

            ' The adapter opens nothing itself; it uses the connection already opened above.
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)

            Return Dt

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ' Runs on success and failure: it releases the adapter and command before
            ' disconnecting.
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            ' Disconnects last, after the command that used the connection has been disposed.
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function

End Class
