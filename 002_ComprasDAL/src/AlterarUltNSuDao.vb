' Keeps the ultNSU value in the distNSU table through two transactional commands: AlterarUltNSu
' overwrites the ultNSU column, and AdicionoNSu inserts a new row with the given value. Both open
' the connection with Conectar and run in a ReadCommitted transaction, then commit or roll back.
' Both then dispose the transaction and the shared Command and call Desconectar.
Imports System.Data.OleDb
Imports Key.Entidades
Imports System.Runtime.InteropServices.Marshal
Imports Loguin.DAL
Public Class AlterarUltNSuDao
    Private _transacao As OleDbTransaction = Nothing

    ''' <summary>
    ''' Shared by both methods and set to Nothing when either finishes, so one instance can run only
    ''' one call.
    ''' </summary>
    Private Command As New OleDbCommand


    Function AlterarUltNSu(ultNSu As String) As Boolean
        Dim Alterar As Boolean = False

        Try
            Conectar()

            _transacao = connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

            Command.Connection = connection

            ' There is no WHERE clause, so every row of distNSU receives the new value.
            Command.CommandText = "UPDATE distNSU set   ultNSU=?"

            Command.Parameters.AddWithValue("?", ultNSu)

            Command.Transaction = _transacao

            Command.ExecuteNonQuery()

            Command.Parameters.Clear()


            _transacao.Commit()


            Alterar = True

            Return Alterar


        Catch ex As Exception

            _transacao.Rollback()

            Throw New System.Exception(ex.Message)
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

            'Fecha a conexao com o banco de dados

            Desconectar()

        End Try


    End Function

    Function AdicionoNSu(ultNSu As String) As Boolean
        Dim Alterar As Boolean = False

        Try
            Conectar()

            _transacao = connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

            Command.Connection = connection

            Command.CommandText = "INSERT INTO distNSU (ultNSU) VALUES(?)"

            Command.Parameters.AddWithValue("?", ultNSu)

            Command.Transaction = _transacao

            Command.ExecuteNonQuery()

            Command.Parameters.Clear()


            _transacao.Commit()


            Alterar = True

            Return Alterar


        Catch ex As Exception

            _transacao.Rollback()
            ' Unlike AlterarUltNSu, Throw rethrows the original exception with its type and stack
            ' trace intact.
            Throw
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

            'Fecha a conexao com o banco de dados

            Desconectar()

        End Try


    End Function


End Class
