' Runs one filtered query over the Apagar table, left-joined to CLIFOR and CX_CONTA, and returns
' the rows ordered by DVenc. The method fills a slot array in which each row holds a condition
' prefix and either an OleDb placeholder or an inline date literal. Each non-empty slot becomes
' one AND term of the WHERE clause. Parameters are added in the same order as their slots, because
' the OleDb provider binds them by position. After the fill, the adapter, command and connection
' are released in Finally.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Key.Entidades.Pessoas
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterRelacaoContasAPagarDao

    ''' <summary>
    ''' Command is shared between building the SQL and filling; da wraps it only once its text is
    ''' complete.
    ''' </summary>
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Dim da As OleDbDataAdapter = Nothing
    ''' <summary>
    ''' Every filter is optional; an empty string, zero or Nothing leaves its slot empty, so a call
    ''' with no arguments returns all rows of Apagar, because Bco and Origem2 default to "S".
    ''' </summary>
    Function ObterRelacaoContasAPagar(Optional ByVal CCLifor As Integer = 0, Optional ByVal NClifor As String = "", _
  Optional ByVal Doc As String = "", Optional ByVal dInicio As DateTime? = Nothing, Optional ByVal dTFim As DateTime? = Nothing, _
 Optional ByVal CConta As Integer = 0, Optional ByVal NConta As String = "", Optional ByVal TDoc As String = "", _
 Optional ByVal Vencidas As Boolean? = Nothing, Optional ByVal AVencer As Boolean? = Nothing, _
 Optional ByVal VencemHoje As Boolean? = Nothing, Optional ByVal Valor As Double = 0, _
 Optional ByVal Bco As String = "S", Optional ByVal Origem2 As String = "S", _
 Optional ByVal CPFCNPJ As String = "", Optional ByVal IE As String = "", Optional ByVal NNumero As String = "", Optional ByVal Saldo As Double = 0, _
 Optional ByVal porOnde As String = "DVenc", Optional ByVal ID As Integer = 0, Optional ByVal ComRemessa As Boolean? = Nothing, _
 Optional ByVal CBanco As Integer = 0, Optional ByVal Exceto As String = "", Optional ByVal ContaAG As Boolean = False, Optional ByVal CContaAG As String = "", Optional ByVal Origem1 As String = "", Optional ByVal pegarLeft As Boolean = True, Optional ByVal sCCusto As Integer = 0, Optional ByVal sooinicio As Boolean = False) As DataTable


        Dim sSQL As String = ""
        Try
            With Command
                Conectar()
                Command.Connection = connection
                .CommandType = CommandType.Text
                ' Rows 0 to 23 are used; row 24 is never set, and an unset placeholder compares
                ' equal to an empty string, so it adds nothing.
                Dim sParam(24, 1)

                Dim contador As Integer = 0
                Dim Strr As Object = ""

                sParam(0, 0) = "Apagar.NClifor Like "
                If NClifor.Trim <> "" Then
                    sParam(0, 1) = "@NClifor"
                    ' Text filters wrap the value in % so that it matches anywhere in the column.
                    .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & NClifor.Trim & "%"
                Else
                    sParam(0, 1) = ""
                End If
                Dim Filtroextra As String = ""
                ' The extra Origem2 is Null term is added only when both Bco and Origem2 are
                ' empty, and it is appended after the WHERE clause instead of going through a
                ' slot.
                If Bco = "" And Origem2 = "" Then
                    Filtroextra = " AND Origem2 is Null "
                End If
                ' pegarLeft compares only the first nine characters of Doc, and sooinicio switches
                ' the pattern from contains to starts-with; for example, Doc "123" gives "123%"
                ' instead of "%123%".
                If Doc.Trim <> "" Then
                    If pegarLeft = False Then
                        sParam(1, 0) = "Doc Like "
                    Else
                        sParam(1, 0) = "left([Doc],9) Like "
                    End If
                Else
                    sParam(1, 1) = ""
                End If
                If Doc.Trim <> "" Then
                    sParam(1, 1) = "@Doc"
                    If sooinicio = False Then
                        .Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Doc.Trim & "%"
                    Else
                        .Parameters.Add("@Doc", OleDbType.Char).Value = Doc.Trim & "%"
                    End If
                Else
                    sParam(1, 1) = ""
                End If


                sParam(2, 0) = "Apagar.CCLifor= "
                If Val(CCLifor) > 0 Then
                    sParam(2, 1) = "@CCLifor"
                    .Parameters.Add("@CCLifor", OleDbType.Integer).Value = CCLifor
                Else
                    sParam(2, 1) = ""
                End If

                sParam(3, 0) = "CX_CONTA.NConta Like "
                If NConta.Trim <> "" Then
                    sParam(3, 1) = "@NConta"
                    .Parameters.Add("@NConta", OleDbType.Char).Value = "%" & NConta.Trim & "%"
                Else
                    sParam(3, 1) = ""
                End If

                sParam(4, 0) = "Apagar.TDoc Like "
                If TDoc.Trim <> "" Then
                    sParam(4, 1) = "@TDoc"
                    .Parameters.Add("@TDoc", OleDbType.Char).Value = "%" & TDoc.Trim & "%"
                Else
                    sParam(4, 1) = ""
                End If

                sParam(5, 0) = "APAGAR.CConta= "
                If Val(CConta) > 0 Then
                    sParam(5, 1) = "@CConta"
                    .Parameters.Add("@CConta", OleDbType.Char).Value = CConta
                Else
                    sParam(5, 1) = ""
                End If

                sParam(6, 0) = "Valor= "
                If Val(Valor) > 0 Then
                    sParam(6, 1) = "@Valor"
                    .Parameters.Add("@Valor", OleDbType.Double).Value = Valor
                Else
                    sParam(6, 1) = ""
                End If

                ' The due-date filters exclude one another and are checked in this order:
                ' Vencidas, AVencer, VencemHoje, then an explicit range. Only whether the nullable
                ' has a value matters, so passing False still turns a filter on.
                If Not Vencidas Is Nothing Then
                    sParam(7, 1) = ""
                    sParam(9, 1) = ""
                    sParam(10, 1) = ""
                    Dim Condicao As String = ""
                    ' Dates are written inline as Jet #MM/dd/yyyy# literals rather than as
                    ' parameters, so slots 7 to 10 take no parameter position; Vencidas selects
                    ' DVenc before today.
                    Dim DVencinicio As Date = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    sParam(8, 0) = "DVenc < "
                    Condicao = "#" & DVencinicio.ToString("MM/dd/yyyy") & "#"
                    sParam(8, 1) = Condicao
                ElseIf Not AVencer Is Nothing Then
                    sParam(7, 1) = ""
                    sParam(8, 1) = ""
                    sParam(10, 1) = ""
                    Dim Condicao As String = ""
                    ' AVencer selects entries due exactly tomorrow, not every later date.
                    Dim DVencinicio As Date = FormatDateTime(DateAdd("d", +1, Now), DateFormat.ShortDate)
                    sParam(9, 0) = "DVenc = "
                    Condicao = "#" & DVencinicio.ToString("MM/dd/yyyy") & "#"
                    sParam(9, 1) = Condicao
                ElseIf Not VencemHoje Is Nothing Then
                    sParam(7, 1) = ""
                    sParam(8, 1) = ""
                    sParam(9, 1) = ""
                    Dim Condicao As String = ""
                    ' VencemHoje selects entries whose DVenc equals today.
                    Dim DVencinicio As Date = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    sParam(10, 0) = "DVenc = "
                    Condicao = "#" & DVencinicio.ToString("MM/dd/yyyy") & "#"
                    sParam(10, 1) = Condicao
                Else
                    sParam(8, 1) = ""
                    sParam(9, 1) = ""
                    sParam(10, 1) = ""

                    If dInicio Is Nothing Then
                        sParam(7, 1) = ""
                    Else
                        Dim Condicao As String = ""
                        Dim DVencinicio As Date = FormatDateTime(dInicio, DateFormat.ShortDate)
                        Dim DVencTfim As String = ""
                        Dim DVencTTfim As Date = FormatDateTime(dTFim, DateFormat.ShortDate)

                        ' porOnde is concatenated into the SQL as a column name, so any value with
                        ' characters other than letters, digits, underscore, dot or brackets falls
                        ' back to DVenc.
                        If porOnde Is Nothing OrElse Not System.Text.RegularExpressions.Regex.IsMatch(porOnde, "^[A-Za-z0-9_.\[\]]+$") Then
                            porOnde = "DVenc"
                        End If
                        sParam(7, 0) = porOnde & " Between "
                        ' The range is applied only when both ends are dates, and Between includes
                        ' both ends.
                        If IsDate(dInicio) And IsDate(dTFim) Then
                            Condicao = "#" & DVencinicio.ToString("MM/dd/yyyy") & "#"
                            DVencTfim = "#" & DVencTTfim.ToString("MM/dd/yyyy") & "#"
                            sParam(7, 1) = Condicao & " and " & DVencTfim
                        Else
                            sParam(7, 1) = ""
                        End If
                    End If
                End If

                Dim campocomp As String = ""
                ' The number goes through PreparaStringNFe, then ZeroFill is asked for 14
                ' characters when the result is longer than 12 and for 11 otherwise. A result
                ' exactly 14 long filters CGC and anything else filters CPF; for example, a
                ' 13-character input is filled to 14 and searched in CGC.
                If CPFCNPJ.Trim <> "" Then
                    CPFCNPJ = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(CPFCNPJ.ToString, True, True)
                    If CPFCNPJ.Length > 12 Then
                        CPFCNPJ = ExtencaoSolar.ZeroFill(CPFCNPJ, 14)
                    Else
                        CPFCNPJ = ExtencaoSolar.ZeroFill(CPFCNPJ, 11)
                    End If
                    If CPFCNPJ.Trim.Length = 14 Then
                        campocomp = "CGC"
                    Else
                        campocomp = "CPF"
                    End If
                End If
                ' When CPFCNPJ is empty, campocomp stays empty, but the slot is skipped because
                ' its placeholder is empty.
                sParam(11, 0) = campocomp & " Like "
                If CPFCNPJ.Trim <> "" Then
                    sParam(11, 1) = "@" & campocomp
                    .Parameters.Add("@" & campocomp, OleDbType.Char).Value = "%" & CPFCNPJ.Trim & "%"
                Else
                    sParam(11, 1) = ""
                End If

                sParam(12, 0) = "IE Like "
                If IE.Trim <> "" Then
                    sParam(12, 1) = "@IE"
                    .Parameters.Add("@IE", OleDbType.Char).Value = "%" & IE.Trim & "%"
                Else
                    sParam(12, 1) = ""
                End If

                sParam(13, 0) = "Saldo = "
                ' Saldo, like Valor, filters by exact equality and only when positive.
                If Saldo > 0 Then
                    sParam(13, 1) = "@Saldo"
                    .Parameters.Add("@Saldo", OleDbType.Double).Value = Saldo
                Else
                    sParam(13, 1) = ""
                End If

                ' NNumero is matched against the Origem2 column.
                sParam(14, 0) = "Origem2 lIKE "
                If NNumero.Trim <> "" Then
                    sParam(14, 1) = "@NNumero"
                    .Parameters.Add("@NNumero", OleDbType.Char).Value = "%" & NNumero.Trim & "%"
                Else
                    sParam(14, 1) = ""
                End If

                sParam(15, 0) = "Apagar.ID = "
                If Val(ID) > 0 Then
                    sParam(15, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value = ID
                Else
                    sParam(15, 1) = ""
                End If

                ' ComRemessa maps True to "S" and False to "N", compared with the CF column.
                If Not ComRemessa Is Nothing Then
                    Dim cCom As String = ""
                    If ComRemessa = True Then
                        cCom = "S"
                    Else
                        cCom = "N"
                    End If

                    sParam(16, 0) = "CF="
                    sParam(16, 1) = "@TemRemessa"
                    .Parameters.Add("@TemRemessa", OleDbType.Char).Value = cCom.Trim

                Else
                    sParam(16, 1) = ""
                End If

                ' CBanco is compared with the COutro column.
                sParam(17, 0) = "COutro= "
                If Val(CBanco) > 0 Then
                    sParam(17, 1) = "@Cbanco"
                    .Parameters.Add("@Cbanco", OleDbType.Char).Value = CBanco
                Else
                    sParam(17, 1) = ""
                End If


                ' Exceto excludes names containing the text. It reuses the placeholder name
                ' @NClifor, but with positional binding this value stays separate from the one in
                ' slot 0.
                sParam(18, 0) = "Apagar.NClifor Not Like "
                If Exceto.Trim <> "" Then
                    sParam(18, 1) = "@NClifor"
                    .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & Exceto.Trim & "%"
                Else
                    sParam(18, 1) = ""
                End If
                ' The account-class filter applies only when ContaAG is set and neither CConta nor
                ' NConta is given. CContaAG is split by its length: one character filters CLASS1,
                ' and three characters give CLASS1 from the first and CLASS2 from the next two
                ' (for example, "101" gives "1" and "01"). Five characters also fill CLASS3, and
                ' any other length adds no class filter.
                If ContaAG = True Then
                    Dim defdig As Integer = 0

                    If CConta = 0 And NConta.Trim = "" Then

                        If CContaAG.Trim <> "" Then
                            defdig = Len(CContaAG.Trim)
                            Select Case defdig
                                Case 1
                                    Dim Cl1 As String = CContaAG.Trim
                                    sParam(19, 0) = "CX_CONTA.CLASS1="
                                    sParam(19, 1) = "@sClass1"
                                    .Parameters.Add("@sClass1", OleDbType.Char).Value = Cl1.Trim
                                Case 3
                                    Dim Cl1 As String = ExtencaoSolar.Left(CContaAG.Trim, 1)
                                    Dim Cl2 As String = CContaAG.Trim.Substring(1, 2)
                                    Dim V1 As String = "Class1"
                                    Dim V2 As String = "Class2"
                                    sParam(19, 0) = "CX_CONTA.CLASS1="
                                    sParam(19, 1) = "@sClass1"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value = Cl1.Trim
                                    sParam(20, 0) = "CX_CONTA.CLASS2="
                                    sParam(20, 1) = "@sClass2"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value = Cl2.Trim
                                Case 5
                                    Dim Cl1 As String = ExtencaoSolar.Left(CContaAG.Trim, 1)
                                    Dim Cl2 As String = CContaAG.Trim.Substring(1, 2)
                                    Dim Cl3 As String = CContaAG.Trim.Substring(3, 3)

                                    Dim V1 As String = "Class1"
                                    Dim V2 As String = "Class2"
                                    Dim V3 As String = "Class3"

                                    sParam(19, 0) = "CX_CONTA.CLASS1="
                                    sParam(19, 1) = "@sClass1"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value = Cl1.Trim
                                    sParam(20, 0) = "CX_CONTA.CLASS2="
                                    sParam(20, 1) = "@sClass2"
                                    .Parameters.Add("@sClass2", OleDbType.Char).Value = Cl2.Trim
                                    sParam(21, 0) = "CX_CONTA.CLASS3="
                                    sParam(21, 1) = "@sClass3"
                                    .Parameters.Add("@sClass3", OleDbType.Char).Value = Cl3.Trim
                            End Select
                        End If
                    Else
                        sParam(19, 1) = ""
                        sParam(20, 1) = ""
                        sParam(21, 1) = ""
                    End If
                Else
                    sParam(19, 1) = ""
                    sParam(20, 1) = ""
                    sParam(21, 1) = ""
                End If

                ' Origem1 is a contains match, and sCCusto below matches only when positive.
                sParam(22, 0) = "Apagar.Origem1 Like "
                If Origem1.Trim <> "" Then
                    sParam(22, 1) = "@Origem1"
                    .Parameters.Add("@Origem1", OleDbType.Char).Value = "%" & Origem1.Trim & "%"
                Else
                    sParam(22, 1) = ""
                End If

                sParam(23, 0) = "Apagar.CCUsto= "
                If Val(sCCusto) > 0 Then
                    sParam(23, 1) = "@CCUsto"
                    .Parameters.Add("@CCUsto", OleDbType.Integer).Value = sCCusto
                Else
                    sParam(23, 1) = ""
                End If

                ' Example: NClifor "ana" and Valor 10 build "Apagar.NClifor Like @NClifor And
                ' Valor= @Valor And "; removing the last five characters drops the trailing " And
                ' ".
                For i = 0 To 24
                    If sParam(i, 1) <> "" Then
                        contador = contador + 1
                        Strr = Strr & sParam(i, 0) & sParam(i, 1) & " And "
                    End If
                Next

                If Strr.ToString <> "" Then
                    Strr = "WHERE " & ExtencaoSolar.Left(Strr, Len(Strr) - 5)
                End If

                ' The computed CPFCNPJ column shows CLIFOR.CGC when it is not empty and CLIFOR.CPF
                ' otherwise.
                Dim ComposicaoCPFCNPJ As String = "+IIF(CLifor.CGC<>'', CLIFOR.CGC,  CLIFOR.CPF) as CPFCNPJ"
                ' Jet needs the parentheses around the first join when joins are chained. When no
                ' slot produced a WHERE clause, the leading AND of Filtroextra is replaced with
                ' WHERE so the Origem2 filter still applies.
                sSQL = "Select Apagar.*, APAGAR.CConta as CCOnta,Apagar.CClifor as CClifor,Apagar.NClifor as NClifor " _
                     & ",CX_CONTA.Natu, CX_CONTA.NCOnta,Apagar.TDoc as TDoc, CLIFOR.FONE1,Clifor.Fant, " & ComposicaoCPFCNPJ _
                     & " FROM  (Apagar LEFT JOIN CLIFOR ON Apagar.CCLifor=CLifor.CCLifor)  " _
                     & " LEFT JOIN CX_CONTA ON Apagar.CCONTA=CX_CONTA.CCONTA  " & Strr _
                     & IIf(Strr.ToString.Trim = "", Filtroextra.ToString.Replace(" AND", " WHERE"), Filtroextra) & " order by dvenc asc"

                .CommandText = sSQL

            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt


        Catch ex As Exception

            ' Only the message is carried into the new exception.
            Throw New Exception(ex.Message)

        Finally

            ' This cleanup runs on both success and failure, and the connection is closed last.
            If (Not da Is Nothing) Then
                da.Dispose()
                da = Nothing
            End If

            If (Not Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()

            Desconectar()
        End Try

    End Function

End Class
