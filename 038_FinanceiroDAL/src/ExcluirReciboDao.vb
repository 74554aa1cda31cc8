Imports Loguin.DAL.Conexao
Imports Key.Entidades
Imports System.Data.OleDb
''' <summary>
''' Deletes CX_RECIBO rows by document number in a ReadCommitted transaction. Each instance serves
''' one call, because Finally disposes comando and sets it to Nothing.
''' </summary>
Public Class ExcluirReciboDao
    Public _Areceber As AReceber
    Private _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False

    Private comando As OleDbCommand = New OleDbCommand


    Public Function ExcluirRecibo(Doc As String) As Boolean
        ExcluirRecibo = False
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
                ArrayPlaceholders(0, 0) = "Doc = "
                ' Doc must not be Nothing, since Trim is called on it. A blank Doc leaves the
                ' WHERE clause empty, and the delete is refused below.
                If Doc.Trim() <> "" Then
                    ArrayPlaceholders(0, 1) = "@Doc"
                    .Parameters.Add("@Doc", OleDbType.Char).Value = Doc
                Else
                    'adiciona para o vetor como sendo vazio
                    ArrayPlaceholders(0, 1) = ""
                End If

                ' Row 1 is never filled. VB compares its Nothing as "", so it is skipped.
                For i = 0 To 1
                    If ArrayPlaceholders(i, 1) <> "" Then
                        parameters += 1
                        _where = _where & ArrayPlaceholders(i, 0) & ArrayPlaceholders(i, 1) & " And "
                    End If
                Next

                ' The five characters removed are the trailing " And ", e.g. "Doc = @Doc And "
                ' becomes "WHERE Doc = @Doc".
                If _where.ToString <> "" Then _where = "WHERE " & Left(_where, Len(_where) - 5)
                ' This guard stops a delete with no filter from reaching the whole table.
                If _where.ToString = "" And parameters <= 0 Then
                    ExcluirRecibo = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbNewLine &
                                        "Não Iremos Prosseguir com a Exclusão.")
                End If

                _SQL = "Delete  from CX_RECIBO " & _where


                .CommandText = _SQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
                _transacao.Commit()

                ExcluirRecibo = True

            End With
        Catch ex As Exception
            Me._transacao.Rollback()
            ' The caller receives only the message text, as a plain Exception.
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
