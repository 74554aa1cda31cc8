' Deletes a customer vehicle from CLI_VEIC after checking, through ConsultaGenericaBo, whether its
' CVeic appears in CX_VEICULO. The public _CLI_VEIC field must be set before calling. If the check
' returns True, a ConsultaGenericaExceptions is raised and no delete is issued.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Key.Entidades
Imports GENERIC.BLL

Public Class ExcluirVeiculoDao

    Private _ConsultaGenericaBo As ConsultaGenericaBo
    Private _transacao As OleDbTransaction = Nothing
    Public _CLI_VEIC As CLI_VEIC
    Dim resultado As Boolean = False
    Dim Command As New OleDbCommand


    Public Function ExcluirVeiculCliente() As Boolean
        ExcluirVeiculCliente = False
        Try

            _ConsultaGenericaBo = New ConsultaGenericaBo
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_VEICULO.CVeic from CX_VEICULO", "CVeic", _CLI_VEIC.CVeic, OleDbType.Integer)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Movimentação de Veículos de Clientes.")
            End If

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            ' Runs inside a ReadCommitted transaction and binds CVeic positionally; the method
            ' returns True once the transaction commits.
            Command.CommandText = "Delete  from CLI_VEIC  WHERE CVeic=?"
            Command.Parameters.AddWithValue("?", _CLI_VEIC.CVeic)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            ExcluirVeiculCliente = True
        Catch ex As Exception
            ' The reference check runs before the transaction exists, so rollback is attempted
            ' only when a transaction was started. The message is then rethrown as a plain
            ' Exception.
            If Not _transacao Is Nothing Then
                _transacao.Rollback()
            End If
            Throw New Exception(ex.Message)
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
