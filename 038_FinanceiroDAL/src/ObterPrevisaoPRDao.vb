' Reads rows from the PREVISAO_PR table, filtered by Tipo, Doc and a CCLifor code, and creates the
' table the first time it is missing. The method first probes the table with an unfiltered select.
' If that probe fails, it creates the table inside a transaction and jumps back to retry. It then
' builds a WHERE clause from a slot array of condition and placeholder pairs, adding OleDb
' parameters in the same order. Finally it fills a DataTable and releases the adapter, command and
' connection.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Key.Entidades.Relacoes


Public Class ObterPrevisaoPRDao

    ''' <summary>
    ''' Dt keeps the last filled table, and Command is reused for the probe, the table creation and
    ''' the filtered query; _transacao is used only when the table has to be created.
    ''' </summary>
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Dim da As OleDbDataAdapter = Nothing
    Dim _transacao As OleDbTransaction = Nothing

    Function ObterPrevisaoPR(Optional ByVal Tipo As String = "AR", Optional ByVal Doc As String = "" _
                             , Optional ByVal CCLifor As Integer = 0) As DataTable

        Dim sSQL As String = ""

        Try
' Retry point: after the table is created, the probe runs again from the start, so the filtered
' query never runs against a missing table.
TENTE_NUVAMENTE:
            Conectar()
            Try
                'Inicializa o command
                Command.Connection = connection
                Command.CommandType = CommandType.Text

                'linha select 
                sSQL = "Select * from PREVISAO_PR"
                Command.CommandText = sSQL

                'Inicializa o dataAdapter
                da = New OleDbDataAdapter(Command)
                Dt = New DataTable
                ' This unfiltered fill only checks that the table exists; its result is replaced
                ' by the filtered fill below.
                da.Fill(Dt)
            Catch ex As Exception
                'a tabela nao existe, sera criada!
                _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                ' Any failure of the probe is treated as a missing table; the CREATE TABLE runs
                ' under a ReadCommitted transaction that is committed before the retry.
                sSQL = "CREATE TABLE PREVISAO_PR (ID Autoincrement, Doc Text(15) ,Usuaio Text(15)  ,Tipo Text(2),  DataHora DATETIME ,Previsao DATE ,CClifor INTEGER, NClifor Text(100), Informacoes Memo)"
                Command.CommandText = sSQL
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
                Command.Parameters.Clear()
                _transacao.Commit()
                GoTo TENTE_NUVAMENTE
            End Try


            With Command
                Conectar()
                Command.Connection = connection
                .CommandType = CommandType.Text

                ' Each row pairs a condition prefix in column 0 with its placeholder in column 1,
                ' and an empty placeholder drops that condition; row 3 is never set, and its
                ' Nothing compares equal to an empty string, so it is skipped.
                Dim sParam(3, 1)
                Dim contador As Integer = 0
                Dim Strr As Object = ""


                ' No wildcards are added around Tipo or Doc, so Like matches the trimmed value
                ' exactly unless the caller supplies them.
                sParam(0, 0) = "Tipo Like "
                If Tipo.Trim <> "" Then
                    sParam(0, 1) = "@Tipo"
                    .Parameters.Add("@Tipo", OleDbType.Char).Value = Tipo.Trim
                Else
                    sParam(0, 1) = ""
                End If


                sParam(1, 0) = "Doc Like "
                If Doc.Trim <> "" Then
                    sParam(1, 1) = "@Doc"
                    .Parameters.Add("@Doc", OleDbType.Char).Value = Doc.Trim
                Else
                    sParam(1, 1) = ""
                End If


                sParam(2, 0) = "CCLifor= "
                ' A code of zero or less leaves this filter off.
                If Val(CCLifor) > 0 Then
                    sParam(2, 1) = "@CCLifor"
                    .Parameters.Add("@CCLifor", OleDbType.Char).Value = CCLifor
                Else
                    sParam(2, 1) = ""
                End If


                ' Example: Tipo "AR", Doc empty and CCLifor 7 build "Tipo Like @Tipo And CCLifor=
                ' @CCLifor And "; removing the last five characters drops the trailing " And ".
                ' The parameters were added in slot order because OleDb binds them by position.
                For i = 0 To 3
                    If sParam(i, 1) <> "" Then
                        contador = contador + 1
                        Strr = Strr & sParam(i, 0) & sParam(i, 1) & " And "
                    End If
                Next

                If Strr.ToString <> "" Then
                    Strr = "WHERE " & Left(Strr, Len(Strr) - 5)
                End If


                sSQL = "Select  *  FROM  PREVISAO_PR  " & Strr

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
