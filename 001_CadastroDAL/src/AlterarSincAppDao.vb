' Marks one row of a caller-named table as synchronized by setting Sinc to true, inside a
' ReadCommitted transaction on the Conexao connection. In order-item mode the row must match both
' the order id and the item id.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Key.Entidades

Public Class AlterarSincAppDao
    Private _transacao As OleDbTransaction = Nothing
    Private Command As New OleDbCommand
    Public _CX_CUSTO As CX_CUSTO

    Public Function AlterarSincApp(ByVal Tabela As String, ByVal ID As Integer, Optional ByVal produtosPedido As Boolean = False, Optional ByVal idProduto As Integer = 0) As Boolean
        Dim retorno As Boolean = False
        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection
            ' Brackets are stripped before the name is wrapped, so the name stays a single
            ' bracketed identifier. A Nothing table name gives "[]".
            Dim tabelaSegura As String = "[" & If(Tabela, "").Replace("[", "").Replace("]", "") & "]"
            If produtosPedido = False Then
                Command.CommandText = "UPDATE  " & tabelaSegura & " set   Sinc=true WHERE ID=?"
                Command.Parameters.AddWithValue("?", ID)
            Else
                ' In this mode ID is bound to ID_PEDIDO and idProduto to ID, following the
                ' positional order of the "?" markers.
                Command.CommandText = "UPDATE  " & tabelaSegura & " set   Sinc=true WHERE ID_PEDIDO=? AND ID=?"
                Command.Parameters.AddWithValue("?", ID)
                Command.Parameters.AddWithValue("?", idProduto)
            End If
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()

            _transacao.Commit()
            retorno = True
            Return retorno

        Catch ex As Exception
            ' Only the message is carried into the new exception, so the original type and stack
            ' trace are lost.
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
