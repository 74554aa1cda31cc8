' Queries the CX_CHEQUE table and returns the matching rows as a DataTable, ordered by ID from
' highest to lowest. The single method turns each optional argument into one row of a two-column
' array. Each row holds a condition prefix plus a parameter placeholder, an inline date literal,
' or an empty string when that filter is off. A loop joins the non-empty rows with " And " into a
' WHERE clause, and the parameters added along the way line up with the placeholders in that same
' order. The shared connection is opened at the start and closed in the Finally block on success
' or failure.
Imports Solar.Core.Interfaces
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterRelacaoCX_ChequeDao

    ''' <summary>
    ''' Filled by the query and handed back to the caller as the result.
    ''' </summary>
    Private Dt As DataTable
    ''' <summary>
    ''' Created with the instance; the method configures it, and the Finally block disposes it and
    ''' sets it to Nothing.
    ''' </summary>
    Private Command As New OleDbCommand
    Private da As OleDbDataAdapter = Nothing


    ''' <summary>
    ''' Every argument is optional. Text filters use a contains match, numeric filters count as off
    ''' at zero or below, and the date range needs both ends. porOnde names the column the date
    ''' range is applied to.
    ''' </summary>
    Public Function ObterRelacaoCX_Cheque(Optional ByVal venda As String = "", Optional ByVal CCor As String = "", Optional ByVal Doc As String = "", Optional ByVal dtInicio As Date? = Nothing, Optional ByVal dtFim As Date? = Nothing, Optional ByVal porOnde As String = "DVenc", _
    Optional ByVal CEmit As Integer = Nothing, Optional ByVal NEmit As String = "", Optional ByVal Banco As String = "", Optional ByVal Valor As Double = Nothing, Optional ByVal CPort As Integer = Nothing, Optional ByVal NPOrt As String = "", _
    Optional ByVal CDest As Integer = Nothing, Optional ByVal NDest As String = "", Optional ByVal OBS As String = "", Optional ByVal ID As Integer = 0, Optional ByVal DEnv As Date? = Nothing) As DataTable


        Try

            Dim strsql As String = ""
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text


                ' Upper bounds of 15 and 1 give rows 0 to 15, with column 0 for the SQL prefix and
                ' column 1 for the value part. Row 15 is never filled, so it stays Nothing, which
                ' VB compares equal to "", and the loop skips it.
                Dim array(,) As Object = New Object(15, 1) {}
                Dim intEntrouWhere As Integer = 0
                Dim stringWhere As Object = ""

                array(0, 0) = "venda Like "
                If venda.Trim <> "" Then
                    array(0, 1) = "@venda"
                    ' OLE DB binds parameters by position, not by name, so each Add must happen in
                    ' the same row order the loop below uses to write placeholders. Wrapping the
                    ' value in % makes Like match it anywhere in the column, e.g. venda "12"
                    ' becomes "%12%".
                    .Parameters.Add("@venda", OleDbType.Char).Value = "%" & venda.Trim & "%"
                Else
                    array(0, 1) = ""
                End If
                array(1, 0) = "CCor Like "
                If CCor.Trim <> "" Then
                    array(1, 1) = "@CCor"
                    .Parameters.Add("@CCor", OleDbType.Char).Value = "%" & CCor.Trim & "%"
                Else
                    array(1, 1) = ""
                End If
                array(2, 0) = "Doc Like "
                If Doc.Trim <> "" Then
                    array(2, 1) = "@Doc"
                    .Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Doc.Trim & "%"
                Else
                    array(2, 1) = ""
                End If

                array(3, 0) = "NEmit Like "
                If NEmit.Trim <> "" Then
                    array(3, 1) = "@NEmit"
                    .Parameters.Add("@NEmit", OleDbType.Char).Value = "%" & NEmit.Trim & "%"
                Else
                    array(3, 1) = ""
                End If
                array(4, 0) = "CEmit= "
                ' CEmit defaults to Nothing, which for an Integer is 0, so an omitted code leaves
                ' this filter off; Valor, CPort, CDest and ID behave the same way.
                If Val(CEmit) > 0 Then
                    array(4, 1) = "@CEmit"
                    .Parameters.Add("@CEmit", OleDbType.Integer).Value = CEmit
                Else
                    array(4, 1) = ""
                End If
                array(5, 0) = "Banco  Like "
                If Banco.Trim <> "" Then
                    array(5, 1) = "@Banco"
                    .Parameters.Add("@Banco", OleDbType.Char).Value = "%" & Banco.Trim & "%"
                Else
                    array(5, 1) = ""
                End If
                array(6, 0) = "Valor= "
                If Val(Valor) > 0 Then
                    array(6, 1) = "@Valor"
                    .Parameters.Add("@Valor", OleDbType.Double).Value = Valor
                Else
                    array(6, 1) = ""
                End If

                If dtInicio IsNot Nothing AndAlso dtFim IsNot Nothing Then
                    ' The column name is concatenated straight into the SQL, so any value
                    ' containing a character other than letters, digits, underscore or dot falls
                    ' back to DVenc.
                    If porOnde Like "*[!A-Za-z0-9_.]*" Then porOnde = "DVenc"
                    array(7, 0) = porOnde & " Between "
                    Dim txt As String = ""
                    ' The round trip through a ShortDate string keeps only the date part, so the
                    ' range runs between two midnights.
                    Dim dtInicio1 As Date = FormatDateTime(dtInicio, DateFormat.ShortDate)

                    Dim txt1 As String = ""
                    Dim dtFim1 As Date = FormatDateTime(dtFim, DateFormat.ShortDate)

                    ' Dates go into the SQL as #MM/dd/yyyy# literals, month first as the Jet
                    ' engine reads them, rather than as parameters, so they add no entry to
                    ' Parameters.
                    txt = "#" & dtInicio1.ToString("MM/dd/yyyy") & "#"
                    txt1 = "#" & dtFim1.ToString("MM/dd/yyyy") & "#"
                    array(7, 1) = txt & " and " & txt1
                Else
                    array(7, 1) = ""
                End If
                array(8, 0) = "CPort ="
                If Val(CPort) > 0 Then
                    array(8, 1) = "@CPort"
                    .Parameters.Add("@CPort", OleDbType.Integer).Value = CPort
                Else
                    array(8, 1) = ""
                End If
                array(9, 0) = "NPOrt Like "
                If NPOrt.Trim <> "" Then
                    array(9, 1) = "@NPOrt"
                    .Parameters.Add("@NPOrt", OleDbType.Char).Value = "%" & NPOrt.Trim & "%"
                Else
                    array(9, 1) = ""
                End If

                array(10, 0) = "CDest ="
                If Val(CDest) > 0 Then
                    array(10, 1) = "@CDest"
                    .Parameters.Add("@CDest", OleDbType.Integer).Value = CDest
                Else
                    array(10, 1) = ""
                End If
                array(11, 0) = "NDest Like "
                If NDest.Trim <> "" Then
                    array(11, 1) = "@NDest"
                    .Parameters.Add("@NDest", OleDbType.Char).Value = "%" & NDest.Trim & "%"
                Else
                    array(11, 1) = ""
                End If
                array(12, 0) = "OBS lIKE "
                If OBS.Trim <> "" Then
                    array(12, 1) = "@OBS"
                    .Parameters.Add("@OBS", OleDbType.Char).Value = "%" & OBS.Trim & "%"
                Else
                    array(12, 1) = ""
                End If
                array(13, 0) = "ID = "
                If Val(ID) > 0 Then
                    array(13, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value = ID
                Else
                    array(13, 1) = ""
                End If
                ' DEnv matches by equality with a date-only literal built the same way as the
                ' range ends.
                If DEnv IsNot Nothing Then
                    array(14, 0) = "DEnv = "

                    Dim txt1 As String = ""
                    Dim dtFim1 As Date = FormatDateTime(DEnv, DateFormat.ShortDate)
                    txt1 = "#" & dtFim1.ToString("MM/dd/yyyy") & "#"
                    array(14, 1) = txt1

                Else
                    array(14, 1) = ""
                End If

                ' Worked example: with only venda "12" and CEmit 7 given, this loop yields "venda
                ' Like @venda And CEmit= @CEmit And ".
                For i As Integer = 0 To 15 Step 1
                    If array(i, 1) <> "" Then
                        intEntrouWhere += 1
                        stringWhere = stringWhere & array(i, 0) & array(i, 1) & " And "
                    End If
                Next

                If stringWhere.ToString <> "" Then
                    ' The length passed is five short, which drops the trailing " And ", so the
                    ' example becomes "WHERE venda Like @venda And CEmit= @CEmit". With no
                    ' filters, stringWhere stays empty and the query has no WHERE.
                    stringWhere = "WHERE " & ExtencaoSolar.Left(stringWhere, Len(stringWhere) - 5)
                End If

                strsql = "Select * FROM CX_CHEQUE" & _
                        " " & stringWhere & " order by id DESC"

                .CommandText = strsql
            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)

            Return Dt

        Catch ex As Exception
            ' Callers receive a new plain Exception carrying only the original message.
            Throw New Exception(ex.Message)
        Finally
            ' Runs on success and on failure alike, releasing the adapter and the command and
            ' closing the shared connection.
            If da IsNot Nothing Then da.Dispose() : da = Nothing
            If Command IsNot Nothing Then Command.Cancel() : Command.Dispose() : Command = Nothing
            GC.Collect()
            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function

End Class
