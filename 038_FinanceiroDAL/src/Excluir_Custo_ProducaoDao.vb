' Deletes the CUSTOS_DE_PRODUCAO rows whose ID matches the argument, inside a ReadCommitted
' transaction. A WHERE clause is assembled from a placeholder array, and if it ends up empty the
' method throws instead of running a DELETE with no condition. On success it commits and returns
' True. Any error rolls back and is rethrown as a plain Exception with the message only.
Imports Loguin.DAL.Conexao
Imports Key.Entidades
Imports System.Data.OleDb
Public Class Excluir_Custo_ProducaoDao

    Private _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False

    ''' <summary>
    ''' Disposed and cleared in Finally, so each instance performs one deletion.
    ''' </summary>
    Private comando As OleDbCommand = New OleDbCommand


    Public Function Excluir_Custo_Producao(id As Integer) As Boolean
        Excluir_Custo_Producao = False
        Try
            With comando
                Conectar()
                _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

                comando.Connection = connection
                .CommandType = CommandType.Text
                Dim _SQL As String
                '-------------------------
                Dim ArrayPlaceholders(1, 1) As Object
                Dim i As Integer
                Dim parameters As Integer = 0
                Dim _where As Object = ""
                ArrayPlaceholders(0, 0) = "ID = "
                ' An id of zero or below adds no condition and leads to the guard below.
                If Val(id) > 0 Then
                    ArrayPlaceholders(0, 1) = "@ID"
                    ' OleDb binds this value by position, as the only parameter of the statement.
                    .Parameters.Add("@Doc", OleDbType.Integer).Value = id
                Else
                    'adiciona para o vetor como sendo vazio
                    ArrayPlaceholders(0, 1) = ""
                End If

                For i = 0 To 1
                    If ArrayPlaceholders(i, 1) <> "" Then
                        parameters += 1
                        _where = _where & ArrayPlaceholders(i, 0) & ArrayPlaceholders(i, 1) & " And "
                    End If
                Next

                ' Strips the trailing " And " (five characters), so "ID = @ID And " becomes "WHERE
                ' ID = @ID".
                If _where.ToString <> "" Then _where = "WHERE " & Left(_where, Len(_where) - 5)
                ' This guard stops a DELETE that would remove every row. The thrown message
                ' reaches the Catch, which rolls back and rethrows it.
                If _where.ToString = "" And parameters <= 0 Then
                    Excluir_Custo_Producao = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbNewLine &
                                        "Não Iremos Prosseguir com a Exclusão.")
                End If

                _SQL = "Delete  from CUSTOS_DE_PRODUCAO " & _where

                '----------------------------------------------------------
                .CommandText = _SQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
                ' Commit follows only a successful ExecuteNonQuery, so a True result means the
                ' delete was committed.
                _transacao.Commit()

                Excluir_Custo_Producao = True

            End With
        Catch ex As Exception
            Me._transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            '-------------------------------------------------
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If comando IsNot Nothing Then
                comando.Cancel()
                comando.Dispose()
                comando = Nothing
            End If
            System.GC.Collect()
            Desconectar()
        End Try
    End Function
End Class
