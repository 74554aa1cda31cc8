' Rewrites one installment entry in KEY_LISTA, selected by ID, inside a ReadCommitted transaction
' on the shared connection opened by Conectar. On failure it rolls back and rethrows the message
' as a plain Exception. Desconectar runs in every case.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Key.Entidades
Imports Extencoes_Solar

Imports Extencoes_Solar.Solar.Extencao

Public Class AlterarFormaDeParcelamentoDao

    Private _transacao As System.Data.OleDb.OleDbTransaction = Nothing
    ''' <summary>
    ''' The Finally disposes this command and sets it to Nothing, so an instance serves one call
    ''' only.
    ''' </summary>
    Private Command As New System.Data.OleDb.OleDbCommand


    Public Function AlterarFormaParcelamento(ByVal _Valor As String, _
                                                ByVal _Alias As String, _
                                                ByVal _Dados As String, _
                                                ByVal _Desab As Boolean, _
                                                ByVal _ID As Integer) As Boolean
        Dim _Flag As Boolean = False
        Try
            Conectar()
            '.........................:.impedir de entrar em conflito com outro usuário
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection

            ' The placeholders are positional, so the six AddWithValue calls below must keep
            ' exactly this order.
            Command.CommandText = "UPDATE  KEY_LISTA set   Valor=?,Alias=?,Dados=?,Chave=?,Desab=? WHERE ID=?"

            ' Each text is cut to its column length before trimming, so leading spaces count
            ' toward the 100 or 50 characters.
            Command.Parameters.AddWithValue("?", Left(_Valor.ToString, 100).Trim)
            Command.Parameters.AddWithValue("?", Left(_Alias.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Dados.ToString, 100).Trim)
            ' Chave is always written as the constant "PARC" and Desab as False.
            Command.Parameters.AddWithValue("?", "PARC")
            Command.Parameters.AddWithValue("?", False)
            Command.Parameters.AddWithValue("?", _ID)

            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()

            _transacao.Commit()
            _Flag = True
            Return _Flag

        Catch ex As System.Exception
            If Not _transacao Is Nothing Then
                _transacao.Rollback()
            End If
            Throw New System.Exception(ex.Message)
        Finally
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()

        End Try
    End Function


End Class
