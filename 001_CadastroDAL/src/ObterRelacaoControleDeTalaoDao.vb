' Lists cheque-book sheets from the Talao table, or returns only the highest block number. The
' table is joined to Bco for bank and account data and to Clifor for the destination name. Before
' querying, the method probes Talao with a plain select; if that fails, it creates the table
' inside a committed transaction, so the search can run on a database that lacks it. It then
' builds the WHERE clause from a slot table of column/placeholder pairs, adding each OleDb
' parameter in slot order because OleDb binds by position. The shared connection is released in
' Finally, together with the adapter and the command.
Imports System.Data.OleDb
Imports Key.Entidades.Enumeradores
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports GENERIC.BLL
Public Class ObterRelacaoControleDeTalaoDao
    Private _transacao As OleDbTransaction = Nothing
    Private Dt As DataTable
    Private Command As OleDbCommand = New OleDbCommand
    Private da As New OleDbDataAdapter


    ''' <summary>
    ''' Numeric filters of zero or less and empty strings are ignored. The nullable Booleans and
    ''' DTUso filter only when they are given a value. Passing True for UltimoTalao replaces the
    ''' whole search with the maximum NBloco.
    ''' </summary>
    Public Function ObterRelacaoControleDeTalao(Optional NBloco As Integer = 0 _
                                                , Optional CBanco As Integer = 0, Optional Folha As Integer = 0 _
                                                , Optional usada? As Boolean = Nothing, Optional Agencia As String = "" _
                                                , Optional Conta As String = "" _
                                                , Optional NCOrrentista As String = "" _
                                                , Optional ObsUso As String = "" _
                                                , Optional DTUso? As Date = Nothing _
                                                , Optional DocOrigem As String = "" _
                                                , Optional NDestino As String = "" _
                                                , Optional desab? As Boolean = Nothing _
                                                , Optional nBCO As String = "" _
                                                , Optional UltimoTalao? As Boolean = Nothing _
                                                ) As DataTable
        Dim Already = False
        Dim sql As String = ""
        Try
            Conexao.Conectar()
            With Command
                ' The probe query doubles as an existence check. Any failure here, not only a
                ' missing table, leads to the CREATE TABLE below.
                Try
                    .Connection = Conexao.connection
                    .CommandType = CommandType.Text
                    sql = "Select * From Talao"
                    .CommandText = sql
                    da = New OleDbDataAdapter(Command)
                    Dt = New DataTable()
                    da.Fill(Dt)
                    If Dt Is Nothing Then Throw New Exception("")

                Catch ex As Exception
                    ' The table is created in its own ReadCommitted transaction, which is
                    ' committed before the search continues.
                    _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    ' id is an Access AUTOINCREMENT key. usada and desab are Yes/No columns, which
                    ' is why their filters later compare against 0 and -1.
                    sql = "CREATE TABLE Talao (id AUTOINCREMENT,NBloco INTEGER, CBanco INTEGER,Folha INTEGER "
                    sql = sql & ",CDestino INTEGER, ObsUso Text(255), DTUso DATETIME, usada YesNo, DocOrigem Text(20), desab YesNo"
                    sql = sql & ",CopiadaFolha  MEMO" & ")"
                    .CommandText = sql
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    ' Clearing the parameters leaves the command empty, ready for the search
                    ' parameters added next.
                    .Parameters.Clear()
                    _transacao.Commit()
                End Try
            End With

            sql = ""
            Dim c = Command
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            c.CommandType = CommandType.Text


            ' A nullable Boolean that is Nothing counts as False here, so the filtered search also
            ' runs when UltimoTalao is not given.
            If UltimoTalao Then
            Else

                ' Slots 0 to 12 are filled. Slot 13 stays Nothing, and the late-bound comparison
                ' in the loop skips it.
                Dim WHERECOMANDO(13, 1) As Object
                Dim CONTAWHERE = 0
                Dim WHERECOMANDOLIGADO As Object = ""
                WHERECOMANDO(0, 0) = "CBanco ="
                If CBanco > 0 Then
                    WHERECOMANDO(0, 1) = "@CBanco"
                    c.Parameters.Add("@CBanco", OleDbType.Integer).Value = (CBanco)
                Else
                    WHERECOMANDO(0, 1) = ""
                End If

                WHERECOMANDO(1, 0) = "Folha ="
                If Val(Folha) > 0 Then
                    WHERECOMANDO(1, 1) = "@Folha"
                    c.Parameters.Add("@Folha", OleDbType.Integer).Value = Folha
                Else
                    WHERECOMANDO(1, 1) = ""
                End If

                WHERECOMANDO(2, 0) = "NCOrrentista like "
                If NCOrrentista.Trim <> "" Then
                    WHERECOMANDO(2, 1) = "@NCOrrentista"
                    c.Parameters.Add("@NCOrrentista", OleDbType.Char).Value = "%" & NCOrrentista.Trim & "%"
                Else
                    WHERECOMANDO(2, 1) = ""
                End If

                ' Filters on Bco and Clifor columns depend on the joins in the final query. A
                ' Talao row with no matching bank or destination has NULL in those columns, so
                ' such a filter drops the row even though the join is a LEFT JOIN.
                WHERECOMANDO(3, 0) = "Bco.CCor like "
                If Conta.Trim <> "" AndAlso Conta.Trim <> "0" Then
                    WHERECOMANDO(3, 1) = "@CCor"
                    c.Parameters.Add("@Conta", OleDbType.Char).Value = "%" & Conta.Trim & "%"
                Else
                    WHERECOMANDO(3, 1) = ""
                End If

                WHERECOMANDO(4, 0) = "Bco.Agencia like "
                ' For agency and account, "0" is treated the same as an empty value.
                If Agencia.Trim <> "" AndAlso Agencia.Trim <> "0" Then
                    WHERECOMANDO(4, 1) = "@Agencia"
                    c.Parameters.Add("@Agencia", OleDbType.Char).Value = "%" & Agencia.Trim & "%"
                Else
                    WHERECOMANDO(4, 1) = ""
                End If

                If usada IsNot Nothing Then
                    WHERECOMANDO(5, 0) = "usada = "
                    WHERECOMANDO(5, 1) = "@usada"
                    ' Access stores Yes as -1 and No as 0, so True is sent as -1.
                    c.Parameters.Add("@usada", OleDbType.Integer).Value = If(Not usada, 0, -1)
                Else
                    WHERECOMANDO(5, 1) = ""
                End If

                WHERECOMANDO(6, 0) = "ObsUso like "
                If ObsUso.Trim <> "" Then
                    WHERECOMANDO(6, 1) = "@ObsUso"
                    c.Parameters.Add("@ObsUso", OleDbType.Char).Value = "%" & ObsUso.Trim & "%"
                Else
                    WHERECOMANDO(6, 1) = ""
                End If
                Dim DINI As String
                Dim DINIDATE As Date
                ' The date goes into the SQL as an Access #month/day/year# literal rather than as
                ' a parameter, so it takes no place in the parameter order. The comparison is an
                ' exact equality.
                If DTUso IsNot Nothing Then
                    DINI = ""
                    DINIDATE = FormatDateTime(DTUso, DateFormat.ShortDate)
                    WHERECOMANDO(7, 0) = "DEmis = "
                    If IsDate(DTUso) Then
                        WHERECOMANDO(7, 1) = ""
                        DINI = "#"c & DINIDATE.ToString("MM/dd/yyyy") & "#"c
                        WHERECOMANDO(7, 1) = DINI
                    Else
                        WHERECOMANDO(7, 1) = ""
                    End If
                Else
                    WHERECOMANDO(7, 1) = ""
                End If

                WHERECOMANDO(8, 0) = "DocOrigem like "
                If DocOrigem.Trim <> "" Then
                    WHERECOMANDO(8, 1) = "@DocOrigem"
                    c.Parameters.Add("@DocOrigem", OleDbType.Char).Value = "%" & DocOrigem.Trim & "%"
                Else
                    WHERECOMANDO(8, 1) = ""
                End If

                WHERECOMANDO(9, 0) = "NBloco ="
                If NBloco > 0 Then
                    WHERECOMANDO(9, 1) = "@NBloco"
                    c.Parameters.Add("@NBloco", OleDbType.Integer).Value = (NBloco)
                Else
                    WHERECOMANDO(9, 1) = ""
                End If


                WHERECOMANDO(10, 0) = "Clifor.NClifor like "
                If NDestino.Trim <> "" Then
                    WHERECOMANDO(10, 1) = "@NDestino"
                    c.Parameters.Add("@NDestino", OleDbType.Char).Value = "%" & NDestino.Trim & "%"
                Else
                    WHERECOMANDO(10, 1) = ""
                End If

                If desab IsNot Nothing Then
                    WHERECOMANDO(11, 0) = "desab = "
                    WHERECOMANDO(11, 1) = "@desab"


                    ' This uses the same Yes/No encoding as usada: True is sent as -1 and False as
                    ' 0.
                    c.Parameters.Add("@desab", OleDbType.Integer).Value = If(Not desab, 0, -1)
                Else
                    WHERECOMANDO(11, 1) = ""
                End If

                WHERECOMANDO(12, 0) = "Bco.NBco like "
                If nBCO.Trim <> "" Then
                    WHERECOMANDO(12, 1) = "@NBco"
                    c.Parameters.Add("@NBco", OleDbType.Char).Value = "%" & nBCO.Trim & "%"
                Else
                    WHERECOMANDO(12, 1) = ""
                End If

                'AND RESTO DO WHERE
                For i = 0 To 13
                    If WHERECOMANDO(i, 1) <> "" Then
                        CONTAWHERE = CONTAWHERE + 1
                        WHERECOMANDOLIGADO = WHERECOMANDOLIGADO & WHERECOMANDO(i, 0) & WHERECOMANDO(i, 1) & " AND "
                    End If
                Next

                ' Removing the last five characters drops the trailing " AND ". For example,
                ' "CBanco =@CBanco AND Folha =@Folha AND " becomes "CBanco =@CBanco AND Folha
                ' =@Folha". With no filters, every sheet is listed in ID order.
                If WHERECOMANDOLIGADO.ToString <> "" Then WHERECOMANDOLIGADO = "WHERE " & Left(WHERECOMANDOLIGADO, Len(WHERECOMANDOLIGADO) - 5)
                ' Access requires the first join to be in parentheses when two LEFT JOINs are
                ' chained.
                sql = "SELECT Talao.*, Clifor.NClifor, BCO.CCorrentista, BCO.NBCo, BCO.Agencia, BCO.CCor, BCO.Agencia, BCO.digAg, BCO.digCC" _
                    & " FROM (Talao LEFT JOIN Bco on Talao.CBanco=Bco.CBCo)  LEFT JOIN CLIFOR on Talao.CDestino=CLIFOR.CCLifor " & WHERECOMANDOLIGADO & "  ORDER BY Talao.ID  "

            End If
            If UltimoTalao Then
                ' This query ignores every filter and returns one row with MaxDeNBloco, which is
                ' null when Talao has no rows.
                sql = "SELECT Max(Talao.NBloco) AS MaxDeNBloco FROM Talao;"
            End If
            c.CommandText = sql
            c = Nothing

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' Failures reach the caller as a plain Exception that holds only the original message.
            Throw New Exception(ex.Message)
        Finally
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
            ' Desconectar runs last, after the adapter and the command are disposed, whether the
            ' search succeeded or failed.
            Conexao.Desconectar()

        End Try
    End Function

End Class
