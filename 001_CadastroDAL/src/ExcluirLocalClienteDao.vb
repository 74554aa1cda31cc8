' Deletes a client location from CLI_LOCAL by its CLocal code, taken from the public _CLI_LOCAL
' field. Before connecting, it asks ConsultaGenericaBo whether CLI_VEIC, VENDA or TMP_DOS already
' use that code, and throws a ConsultaGenericaExceptions on the first match. The delete runs
' inside a ReadCommitted transaction on Conexao's connection. Finally disposes the transaction and
' command and disconnects whether the call succeeds, is refused or fails.
Imports System.Data.OleDb
Imports Key.Entidades
Imports GENERIC.BLL
Imports Loguin.DAL

Public Class ExcluirLocalClienteDao

    Private _ConsultaGenericaBo As ConsultaGenericaBo
    Private _transacao As OleDbTransaction = Nothing
    Public _CLI_LOCAL As CLI_LOCAL
    Private resultado As Boolean = False
    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so an instance is good for one call.
    ''' </summary>
    Private Command As New OleDbCommand


    Public Function ExcluirLocalCliente() As Boolean
        Dim retorno As Boolean = False
        Try

            _ConsultaGenericaBo = New ConsultaGenericaBo

            ' The checks run in order and stop at the first True, so the message names the first
            ' table that uses the code. For example, a code used in both VENDA and TMP_DOS reports
            ' Vendas.
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CLI_VEIC.CLOCAL from CLI_VEIC", "CLOCAL", _CLI_LOCAL.CLocal, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Veículos de CLientes.")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select VENDA.CLOCAL from VENDA", "CLOCAL", _CLI_LOCAL.CLocal, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Vendas.")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select TMP_DOS.CLOCAL from TMP_DOS", "CLOCAL", _CLI_LOCAL.CLocal, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Ordens de Serviços Abertas.")
            End If


            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection

            Command.CommandText = "Delete  from CLI_LOCAL  WHERE CLOcal=?"
            Command.Parameters.AddWithValue("?", _CLI_LOCAL.CLocal)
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
            ' Refusals and database errors both reach the caller as a plain Exception carrying
            ' only the message.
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
