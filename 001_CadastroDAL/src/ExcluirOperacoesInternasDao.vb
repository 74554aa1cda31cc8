' Deletes an internal-operation record from COI by its CCoi code, read from the public _COI field,
' which must be set before the call. ConsultaGenericaBo first checks VENDA.CCOI and then
' ENTRADA.CCOI. A True result throws a ConsultaGenericaExceptions naming that table, before any
' connection opens. The delete then runs in a ReadCommitted transaction on Conexao's connection,
' and Finally disposes the transaction and command and disconnects.
Imports System.Data.OleDb
Imports Key.Entidades
Imports GENERIC.BLL
Imports Loguin.DAL
Public Class ExcluirOperacoesInternasDao


    Private _ConsultaGenericaBo As ConsultaGenericaBo
    Private _transacao As OleDbTransaction = Nothing
    Public _COI As COI
    Private resultado As Boolean = False
    ''' <summary>
    ''' Disposed and cleared in Finally, so each instance handles one call.
    ''' </summary>
    Private Command As New OleDbCommand


    Public Function ExcluirOperacoesInternas() As Boolean
        Dim retorno As Boolean = False
        Try

            _ConsultaGenericaBo = New ConsultaGenericaBo

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select VENDA.CCOI from VENDA", "CCOI", _COI.CCoi, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Vendas.")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select ENTRADA.CCOI from ENTRADA", "CCOI", _COI.CCoi, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Entradas.")
            End If

            ' The transaction opens only after the checks, so a refusal has nothing to roll back,
            ' which is why the Catch tests for Nothing.
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection

            Command.CommandText = "Delete  from COI  WHERE CCOI=?"
            Command.Parameters.AddWithValue("?", _COI.CCoi)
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
            ' The refusal message is passed on, but its exception type is not.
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
