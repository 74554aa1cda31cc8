' Deletes rows from CLI_EMAILS that match any mix of client id, email fragment and row id, and
' refuses to run when none of these is given. Each supplied filter adds a condition and an OleDb
' parameter in the same order. The conditions are joined with And into a WHERE clause. The DELETE
' then runs and commits inside a ReadCommitted transaction on the shared Conexao connection.
Imports Loguin.DAL
Imports Key.Entidades
Imports GENERIC.BLL
Imports System.Data.OleDb

Public Class ExcluirDadosEmailClienteDao

    Dim _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    Private Command As OleDbCommand = New OleDbCommand

    Public Function ExcluirDadosEmailCliente(Optional ByVal CCLifor As Integer = 0, Optional ByVal Email As String = "", Optional ByVal id As Integer = 0) As Boolean
        Dim resulto As Boolean = False
        Try
            With Command
                Conexao.Conectar()
                _transacao = Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted) 'abre uma transação no BD
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text
                ' Each row pairs a condition prefix in column 0 with a parameter placeholder in
                ' column 1, where "" means the filter was not supplied.
                Dim combos As Object(,) = New Object(3, 1) {}
                Dim qtdCombos As Integer = 0
                Dim whereClause As Object = ""

                combos(0, 0) = "Email Like "
                If Not Email.Trim() = "" Then
                    combos(0, 1) = "@Email"
                    ' The email is wrapped in % wildcards, so "ana" matches any address containing
                    ' it, and several rows can be deleted at once.
                    Command.Parameters.Add("@Email", OleDbType.Char).Value = "%" & Email.Trim() & "%"
                Else
                    combos(0, 1) = ""
                End If

                combos(1, 0) = "CCLifor="
                If CCLifor > 0 Then
                    combos(1, 1) = "@CCLifor"
                    ' OleDb binds parameters by position. The order of the Add calls (Email,
                    ' CCLifor, id) matches the order in which the loop below writes the
                    ' conditions.
                    Command.Parameters.Add("@CCLifor", OleDbType.Integer).Value = CCLifor
                Else
                    combos(1, 1) = ""
                End If

                combos(2, 0) = "id="
                If id > 0 Then
                    combos(2, 1) = "@id"
                    Command.Parameters.Add("@id", OleDbType.Integer).Value = id
                Else
                    combos(2, 1) = ""
                End If

                ' Row 3 is never filled; its Nothing compares equal to "" and is skipped.
                For i As Integer = 0 To 3 '\\verificando se existe algum valor nos combos
                    If combos(i, 1) <> "" Then
                        qtdCombos += 1
                        whereClause &= combos(i, 0) & combos(i, 1) & " And "
                    End If
                Next

                ' Drops the trailing " And " (5 characters). For CCLifor=12 and id=3 this gives
                ' "WHERE CCLifor=@CCLifor And id=@id".
                If whereClause.ToString <> "" Then whereClause = "WHERE " & Left(whereClause, Len(whereClause) - 5)

                ' An empty clause means no filter was given. Throwing here keeps a bare "Delete
                ' from CLI_EMAILS" from emptying the table, and the catch rolls back the open
                ' transaction.
                If whereClause.ToString = "" Then
                    If qtdCombos <= 0 Then
                        resulto = False
                        Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbNewLine & _
                                            "Não Iremos Prosseguir com a Exclusão.")
                    End If
                End If

                Dim cmdDELETAR As String = "Delete  from CLI_EMAILS " & whereClause

                .CommandText = cmdDELETAR
                .Transaction = _transacao
                ' Every row matching all the supplied filters is removed; the count is not
                ' returned.
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            resulto = True
            Return resulto
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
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
