' Builds and runs a filtered query over the CX_BANCO bank-movement table through OleDb and returns
' the rows as a DataTable. Each optional argument holding a non-empty string or a positive number
' fills one slot of a condition array, and its value is added as a command parameter in the same
' slot order. The filled slots are joined with And into a WHERE clause. A date range is written as
' literal dates instead of parameters, and porOnde picks its column. JoinCaixa chooses between a
' plain query and one that also joins CX_CAIXA and CLIFOR, and the Conexao connection is opened
' first and closed in Finally.
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterRelacaoCX_BancoDao

    Dim Dt As DataTable
    ''' <summary>
    ''' Created once with the instance, this command collects every filter parameter for the query
    ''' and is cancelled, disposed and cleared in Finally.
    ''' </summary>
    Dim Command As New OleDbCommand
    Dim da As OleDbDataAdapter = Nothing

    Function ObterRelacaoCX_Banco(Optional origem As String = "", Optional CBco As Integer = Nothing, Optional Doc As String = "", _
                                                    Optional dtInicio As Date? = Nothing, Optional dtFim As Date? = Nothing, Optional porOnde As String = "DVenc", _
                                                    Optional CConta As Integer = Nothing, Optional NConta As String = "", Optional Natu As String = "", Optional Valor As Double = Nothing, _
                                                    Optional COrigem As Integer = Nothing, Optional NOrigem As String = "", Optional CDestino As Integer = Nothing, Optional NDestino As String = "", _
                                                    Optional OBS As String = "", Optional ID As Integer = Nothing, Optional JoinCaixa As Boolean = False, Optional statusCX As String = "", Optional CUsuario As Integer = Nothing, Optional CCX As Integer = Nothing, Optional NBanco As String = "", Optional tipoDoc As String = "", Optional _chequeEnvcado As String = "", Optional tentarCheque As Boolean = False, Optional aDComp As String = "", Optional aOrdem As String = "") As DataTable

        Try
            Dim _sql As String = ""
            With Command
                Conexao.Conectar()
                .Connection = Conexao.connection
                .CommandType = CommandType.Text

                ' Each row of vetor is one condition: column 0 holds the column and operator text,
                ' column 1 the placeholder or literal that completes it. A row whose column 1 is
                ' empty is skipped. Rows 0 to 21 are used; row 22 is never set, and an unset
                ' Nothing compares equal to "" so it is skipped too.
                Dim vetor(22, 1) As Object, sapareC As Integer : Dim centro As Object = ""


                ' OleDb binds parameters by position, not by name, so they must be added in the
                ' same order their slots appear in the WHERE text. Every block below keeps slot
                ' order, and the date slot and the aDComp slot add no parameter.
                If origem.Trim <> "" Then
                    vetor(0, 0) = "CX_BANCO.origem Like "
                    vetor(0, 1) = "@origem"
                    ' Wrapping the trimmed text in % makes Like a contains match, e.g. origem "
                    ' abc " becomes "%abc%".
                    .Parameters.Add("@origem", OleDbType.Char).Value = "%" + origem.Trim + "%"
                Else
                    vetor(0, 1) = ""
                End If

                vetor(1, 0) = "CX_BANCO.CBco= "
                ' An omitted Integer argument is 0, so zero or a negative code means no filter on
                ' that column.
                If Val(CBco) > 0 Then
                    vetor(1, 1) = "@CBco"
                    .Parameters.Add("@CBco", OleDbType.Integer).Value = CBco
                Else
                    vetor(1, 1) = ""
                End If

                vetor(2, 0) = "CX_BANCO.Doc Like "
                If Doc.Trim <> "" Then
                    vetor(2, 1) = "@Doc"
                    .Parameters.Add("@Doc", OleDbType.Char).Value = "%" + Doc.Trim + "%"
                Else
                    vetor(2, 1) = ""
                End If

                vetor(3, 0) = "CX_CONTA.NConta Like "
                If NConta.Trim <> "" Then
                    vetor(3, 1) = "@NConta"
                    .Parameters.Add("@NConta", OleDbType.Char).Value = "%" + NConta.Trim + "%"
                Else
                    vetor(3, 1) = ""
                End If

                vetor(4, 0) = "CX_BANCO.CConta= "
                If Val(CConta) > 0 Then
                    vetor(4, 1) = "@CConta"
                    .Parameters.Add("@CConta", OleDbType.Integer).Value = CConta
                Else
                    vetor(4, 1) = ""
                End If

                vetor(5, 0) = "CX_BANCO.Natu Like "
                If Natu.Trim <> "" Then
                    vetor(5, 1) = "@Natu"
                    .Parameters.Add("@Natu", OleDbType.Char).Value = "%" + Natu.Trim + "%"
                Else
                    vetor(5, 1) = ""
                End If

                vetor(6, 0) = "CX_BANCO.Valor= "
                ' Because only a positive Valor adds the condition, a movement of value 0 or below
                ' cannot be selected by amount.
                If Val(Valor) > 0 Then
                    vetor(6, 1) = "@Valor"
                    .Parameters.Add("@Valor", OleDbType.Double).Value = Valor
                Else
                    vetor(6, 1) = ""
                End If

                ' porOnde picks the date rule: "CU" filters DMov with DComp still empty, "CHANA"
                ' filters DComp, and any other value is used directly as the CX_BANCO date column.
                ' The date filter only applies when both dtInicio and dtFim are given.
                If porOnde.Trim = "CU" Then
                    If dtInicio IsNot Nothing AndAlso dtFim IsNot Nothing Then
                        ' Converting the short-date text back to a Date drops the time part. The
                        ' month/day/year string between # marks is then a date literal embedded in
                        ' the SQL, not a parameter.
                        Dim ini1 As String = "" : Dim dtini1 As Date = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
                        Dim fim1 As String = "" : Dim dtfim1 As Date = FormatDateTime(dtFim.Value, DateFormat.ShortDate)
                        ini1 = "#" + dtini1.ToString("MM/dd/yyyy") + "#" : fim1 = "#" + dtfim1.ToString("MM/dd/yyyy") + "#"
                        ' The key carries the whole DMov range plus "AND CX_BANCO.DComp", and the
                        ' value "Is Null" completes it, so the slot yields rows moved in the range
                        ' that have no DComp.
                        vetor(7, 0) = "CX_BANCO.DMov Between " + ini1 + " and " + fim1 + " AND CX_BANCO.DComp "
                        vetor(7, 1) = "Is Null"
                    Else
                        vetor(7, 1) = ""
                    End If
                ElseIf porOnde.Trim = "CHANA" Then
                    If dtInicio IsNot Nothing AndAlso dtFim IsNot Nothing Then
                        Dim ini1 As String = "" : Dim dtini1 As Date = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
                        Dim fim1 As String = "" : Dim dtfim1 As Date = FormatDateTime(dtFim.Value, DateFormat.ShortDate)
                        ini1 = "#" + dtini1.ToString("MM/dd/yyyy") + "#" : fim1 = "#" + dtfim1.ToString("MM/dd/yyyy") + "#"
                        ' The Between is split across both columns, with the end literal as the
                        ' value, so the slot counts as filled and the joined text reads "DComp
                        ' Between #start# and #end#".
                        vetor(7, 0) = "CX_BANCO.DComp Between " + ini1 + " and "
                        vetor(7, 1) = fim1
                    Else
                        vetor(7, 1) = ""
                    End If
                Else
                    If dtInicio IsNot Nothing AndAlso dtFim IsNot Nothing Then
                        ' porOnde is inserted as a column name, so it must name a date column of
                        ' CX_BANCO; the default is DVenc.
                        vetor(7, 0) = "CX_BANCO." + porOnde + " Between "
                        Dim ini1 As String = "" : Dim dtini1 As Date = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
                        Dim fim1 As String = "" : Dim dtfim1 As Date = FormatDateTime(dtFim.Value, DateFormat.ShortDate)
                        ini1 = "#" + dtini1.ToString("MM/dd/yyyy") + "#" : fim1 = "#" + dtfim1.ToString("MM/dd/yyyy") + "#"
                        vetor(7, 1) = ini1 + " and " + fim1
                    Else
                        vetor(7, 1) = ""
                    End If

                End If

                vetor(8, 0) = "CX_BANCO.COrigem ="
                If Val(COrigem) > 0 Then
                    vetor(8, 1) = "@COrigem"
                    .Parameters.Add("@COrigem", OleDbType.Integer).Value = COrigem
                Else
                    vetor(8, 1) = ""
                End If

                vetor(9, 0) = "CX_BANCO.NOrigem Like "
                If NOrigem.Trim <> "" Then
                    vetor(9, 1) = "@NOrigem"
                    .Parameters.Add("@NOrigem", OleDbType.Char).Value = "%" + NOrigem.Trim + "%"
                Else
                    vetor(9, 1) = ""
                End If

                vetor(10, 0) = "CX_BANCO.CDestino ="
                If Val(CDestino) > 0 Then
                    vetor(10, 1) = "@CDestino"
                    .Parameters.Add("@CDestino", OleDbType.Integer).Value = CDestino
                Else
                    vetor(10, 1) = ""
                End If

                vetor(11, 0) = "CX_BANCO.NDestino Like "
                If NDestino.Trim <> "" Then
                    vetor(11, 1) = "@NDestino"
                    .Parameters.Add("@NDestino", OleDbType.Char).Value = "%" + NDestino.Trim + "%"
                Else
                    vetor(11, 1) = ""
                End If

                vetor(12, 0) = "CX_BANCO.OBS lIKE "
                If OBS.Trim <> "" Then
                    vetor(12, 1) = "@OBS"
                    .Parameters.Add("@OBS", OleDbType.Char).Value = "%" + OBS.Trim + "%"
                Else
                    vetor(12, 1) = ""
                End If

                vetor(13, 0) = "CX_BANCO.ID = "
                If Val(ID) > 0 Then
                    vetor(13, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value = ID
                Else
                    vetor(13, 1) = ""
                End If


                ' The statusCX, CCX, CUsuario and tipoDoc conditions name CX_CAIXA columns, which
                ' exist in the query only when JoinCaixa is True.
                vetor(14, 0) = "CX_CAIXA.Status = "
                If statusCX.Trim <> "" Then
                    vetor(14, 1) = "@statusCX"
                    .Parameters.Add("@statusCX", OleDbType.Char).Value = "%" + statusCX.Trim + "%"
                Else
                    vetor(14, 1) = ""
                End If

                vetor(15, 0) = "CX_CAIXA.CCX = "
                If Val(CCX) > 0 Then
                    vetor(15, 1) = "@CCX"
                    .Parameters.Add("@CCX", OleDbType.Integer).Value = CCX
                Else
                    vetor(15, 1) = ""
                End If

                vetor(16, 0) = "CX_CAIXA.CUsuario = "
                If Val(CUsuario) > 0 Then
                    vetor(16, 1) = "@CUsuario"
                    .Parameters.Add("@CUsuario", OleDbType.Integer).Value = CUsuario
                Else
                    vetor(16, 1) = ""
                End If

                vetor(17, 0) = "BCo.NBCo Like "
                If NBanco.Trim <> "" Then
                    vetor(17, 1) = "@NBanco"
                    .Parameters.Add("@NBanco", OleDbType.Char).Value = "%" + NBanco.Trim + "%"
                Else
                    vetor(17, 1) = ""
                End If

                vetor(18, 0) = "CX_CAIXA.Tipo = "
                If tipoDoc.Trim <> "" Then
                    vetor(18, 1) = "@tipoDoc"
                    .Parameters.Add("@tipoDoc", OleDbType.Char).Value = CStr(tipoDoc.Trim)
                Else
                    vetor(18, 1) = ""
                End If

                vetor(19, 0) = "CX_BANCO.Venda Like "
                If _chequeEnvcado.Trim <> "" Then
                    vetor(19, 1) = "@_chequeEnvcado"
                    .Parameters.Add("@_chequeEnvcado", OleDbType.Char).Value = "%" + _chequeEnvcado.Trim + "%"
                Else
                    vetor(19, 1) = ""
                End If

                ' When tentarCheque is set, only rows whose DOC starts with "CH" are kept; the
                ' parameter value is fixed rather than taken from the caller.
                If tentarCheque Then
                    vetor(20, 0) = "Left(CX_BANCO.DOC,2) = "
                    vetor(20, 1) = "@socheq"
                    .Parameters.Add("@socheq", OleDbType.Char).Value = CStr("CH")
                Else
                    vetor(20, 1) = ""
                End If

                ' aDComp is appended verbatim after the DOC column, so the caller must supply the
                ' operator and operand as SQL text.
                If aDComp.Trim <> "" Then
                    vetor(21, 0) = " CX_BANCO.DOC   "
                    vetor(21, 1) = aDComp
                Else
                    vetor(21, 1) = ""
                End If

                ' Filled slots are concatenated in index order, each followed by " And ", which
                ' keeps the text order matching the parameter order.
                For i As Integer = 0 To 22
                    If vetor(i, 1) <> "" Then
                        sapareC = sapareC + 1
                        centro = centro & vetor(i, 0) & vetor(i, 1) & " And "
                    End If
                Next

                If centro.ToString <> "" Then
                    ' Left drops the trailing " And " (5 characters), e.g. "CX_BANCO.CBco= @CBco
                    ' And CX_BANCO.Doc Like @Doc And " becomes "WHERE CX_BANCO.CBco= @CBco And
                    ' CX_BANCO.Doc Like @Doc". With no filters centro stays empty and no WHERE is
                    ' added.
                    centro = ("WHERE " + Left(centro, Len(centro) - 5))
                End If

                ' aOrdem, when given, replaces the whole order list as raw SQL.
                Dim centro2 = " order by CX_BANCO.id,dvenc"
                If aOrdem.Trim <> "" Then
                    centro2 = " order by " + aOrdem
                End If

                ' The plain query joins only CX_CONTA and Bco, adding the bank's account-holder,
                ' branch and account columns to every CX_BANCO row.
                If JoinCaixa = False Then
                    _sql = ("Select DISTINCT CX_BANCO.*, CX_BANCO.ID, Bco.Correntista,Bco.NBco, Bco.Agencia, Bco.CCor, Bco.digAg, Bco.digCC FROM (CX_BANCO LEFT JOIN CX_CONTA ON CX_BANCO.CConta = CX_CONTA.CConta) LEFT JOIN Bco ON CX_BANCO.CBco = Bco.CBco  " & centro & centro2)
                Else
                    ' CX_CAIXA rows are matched to bank rows by equal Valor, Doc, Origem/Origem1,
                    ' Natu and DMov, and CLIFOR, aliased FUN, supplies FANT for the CX_CAIXA CCx
                    ' code. This branch always sorts by CX_BANCO id and dvenc.
                    _sql = ("Select  DISTINCT CX_BANCO.*, CX_CAIXA.CCx,FUN.FANT, CX_CAIXA.tipo as TIPO,CX_BANCO.ID, Bco.Correntista,Bco.NBco, Bco.Agencia, Bco.CCor, Bco.digAg, Bco.digCC FROM (((CX_BANCO LEFT JOIN CX_CONTA ON CX_BANCO.CConta = CX_CONTA.CConta) LEFT JOIN Bco ON CX_BANCO.CBco = Bco.CBco) LEFT JOIN CX_CAIXA ON (CX_BANCO.Valor = CX_CAIXA.Valor) AND (CX_BANCO.DOC = CX_CAIXA.Doc) AND (CX_BANCO.Origem = CX_CAIXA.Origem1)AND (CX_BANCO.Natu = CX_CAIXA.Natu)  AND (CX_BANCO.Dmov = CX_CAIXA.Dmov)) LEFT JOIN CLIFOR as FUN ON CX_CAIXA.CCx=FUN.CCLIFOR  " & centro & " order by CX_BANCO.id,CX_BANCO.dvenc")

                End If

                .CommandText = _sql
            End With

            ' The adapter uses the prepared command as its select command, so Fill runs the built
            ' SQL with the collected parameters.
            da = New OleDbDataAdapter(Command)

            Dt = New DataTable
            da.Fill(Dt)

            Return Dt

        Catch ex As Exception
            ' Callers receive a plain Exception carrying only the original message text.
            Throw New Exception(ex.Message)

        Finally
            ' Finally runs after both success and failure, so the adapter and command are released
            ' and the connection is closed either way.
            If da IsNot Nothing Then
                da.Dispose() : da = Nothing
            End If
            If Command IsNot Nothing Then
                Command.Cancel() : Command.Dispose() : Command = Nothing
            End If
            ' The DataTable already returned holds its own copy of the rows, so it remains usable
            ' after the connection is closed here.
            GC.Collect()
            Conexao.Desconectar()

        End Try
    End Function

End Class
