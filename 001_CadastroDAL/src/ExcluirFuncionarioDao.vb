' Deletes an employee's row from CLIFOR by the IdClifor read from the public _pessoa field, after
' four ConsultaGenericaBo lookups find no use of that id. Any True lookup throws a
' ConsultaGenericaExceptions before a connection is opened. The delete then runs in a
' ReadCommitted transaction on Conexao's connection. Every failure, refusals included, reaches the
' caller as a plain Exception holding only the message.
Imports Key.Entidades
Imports GENERIC.BLL
Imports System.Data.OleDb
Imports Loguin.DAL
Public Class ExcluirFuncionarioDao


    Private _ConsultaGenericaBo As ConsultaGenericaBo
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Must be a CCLifor before the call, since each use casts it with DirectCast.
    ''' </summary>
    Public _pessoa As Pessoa
    Private resultado As Boolean = False
    ''' <summary>
    ''' Disposed and cleared in Finally, so each instance handles one call.
    ''' </summary>
    Private Command As New OleDbCommand


    Public Function ExcluirFuncionario() As Boolean
        Dim retorno As Boolean = False
        Try
            _ConsultaGenericaBo = New ConsultaGenericaBo

            ' Arguments are the query, a column name, the id and its OleDbType. A True result
            ' means the id was found, and the deletion is refused.
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_FOLHA.CCLifor from CX_FOLHA", "CCLifor", DirectCast(_pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela Folha de Pagamentos.")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select VENDA.CCLifor from VENDA", "CCLifor", DirectCast(_pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Vendas.")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select VENDA.CCLifor from VENDA", "CVend", DirectCast(_pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Vendas.")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select ES_PRODUTO.CFunc from TMP_DOS", "CFunc", DirectCast(_pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Movimentação de Produtos.")
            End If

            ' Connecting only after the lookups means a refusal leaves no transaction open, so the
            ' Catch skips Rollback.
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection
            Command.CommandText = "Delete  from CLIFOR  WHERE CCLifor=?"
            Command.Parameters.AddWithValue("?", DirectCast(_pessoa, CCLifor).IdClifor)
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

            ' Runs on every path, including refusals thrown before Conectar was called.
            Conexao.Desconectar()

        End Try
    End Function

End Class
