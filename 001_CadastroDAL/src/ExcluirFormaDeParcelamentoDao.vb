' Deletes a payment-plan record from KEY_LISTA by id, but only after ConsultaGenericaBo confirms
' the id is not used in CLIFOR.Parc, VENDA.FORMA or ENTRADA.Plano. The three checks run before any
' connection or transaction is opened, so a refusal throws with nothing to roll back. The delete
' then runs in a ReadCommitted transaction on the connection held by Conexao. On every path,
' Finally disposes the transaction and command and disconnects.
Imports System.Data.OleDb
Imports Key.Entidades
Imports GENERIC.BLL
Imports Loguin.DAL
Public Class ExcluirFormaDeParcelamentoDao

    Private _ConsultaGenericaBo As ConsultaGenericaBo
    Private _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    ''' <summary>
    ''' Created once per instance and then disposed and set to Nothing in Finally, so each instance
    ''' supports one call only.
    ''' </summary>
    Private Command As New OleDbCommand


    Public Function ExcluirFormaDeParcelamento(ByVal id As Integer) As Boolean
        Dim retorno As Boolean = False
        Try

            'Dao Key_Lista
            _ConsultaGenericaBo = New ConsultaGenericaBo

            ' A True result means the id is already in use. For example, id 3 found in CLIFOR.Parc
            ' stops here with the Pessoas message.
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CLIFOR.Parc from CLIFOR", "Parc", Convert.ToInt32(id), OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Pessoas.")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select VENDA.FORMA from VENDA", "FORMA", Convert.ToInt32(id), OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Vendas.")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select ENTRADA.Plano from ENTRADA", "Plano", Convert.ToInt32(id), OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Entradas.")
            End If

            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection

            'DAO KEY_LISTA
            Command.CommandText = "Delete  from KEY_LISTA  WHERE ID=?"
            ' OleDb binds parameters by position and ignores the "?" name, so this one value fills
            ' the single placeholder.
            Command.Parameters.AddWithValue("?", id)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()

            Command.Parameters.Clear()

            _transacao.Commit()
            retorno = True

            Return retorno

        Catch ex As Exception
            If _transacao IsNot Nothing Then
                _transacao.Rollback()
            End If
            ' Callers get a plain Exception holding only the message, and that includes the
            ' refusal texts above.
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
