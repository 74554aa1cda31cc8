' Deletes a supplier row from CLifor after checking each table in turn: Venda, CLI_Veic,
' CLI_LOCAL, APAGAR, ARECEBER, CX_RECEBIDAS, ENTRADA, CX_FOLHA, CX_CAIXA and CX_Cofre. The caller
' must set the public _Pessoa field before calling ExcluirFornecedor. The first check that matches
' throws a ConsultaGenericaExceptions, which this method catches itself and turns into a False
' result rather than an error. Any other failure is rethrown as a plain Exception. The delete runs
' in a ReadCommitted transaction on Conexao's connection, and Finally releases everything and
' disconnects.
Imports System.Data.OleDb
Imports Key.Entidades
Imports GENERIC.BLL
Imports Loguin.DAL
Public Class ExcluirFornecedorDao

    Private _ConsultaGenericaBo As ConsultaGenericaBo
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Must hold a CCLifor instance because every use goes through DirectCast. Another Pessoa type
    ''' raises InvalidCastException, and Nothing fails when IdClifor is read.
    ''' </summary>
    Public _Pessoa As Pessoa
    Private resultado As Boolean = False
    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so an instance supports one call only.
    ''' </summary>
    Private Command As New OleDbCommand


    Public Function ExcluirFornecedor() As Boolean
        Dim retorno As Boolean = False
        Try

            _ConsultaGenericaBo = New ConsultaGenericaBo

            ' Each check passes the same IdClifor as an Integer. A True result counts as already
            ' used and ends the chain, so the later tables are not queried.
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select Venda.CClifor from Venda", "CClifor", DirectCast(_Pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Vendas")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CLI_Veic.CClifor from CLI_Veic", "CClifor", DirectCast(_Pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Veículos de Clientes")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CLI_LOCAL.CClifor from CLI_LOCAL", "CClifor", DirectCast(_Pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Locais de Clientes")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select APAGAR.CClifor from APAGAR", "CClifor", DirectCast(_Pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas a Pagar")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select ARECEBER.CClifor from ARECEBER", "CClifor", DirectCast(_Pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas a Receber")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_RECEBIDAS.CClifor from CX_RECEBIDAS", "CClifor", DirectCast(_Pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas Recebidas")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select ENTRADA.CClifor from ENTRADA", "CClifor", DirectCast(_Pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Entradas")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_FOLHA.CClifor from CX_FOLHA", "CClifor", DirectCast(_Pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Folha de Pagamentos")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_CAIXA.CClifor from CX_CAIXA", "CClifor", DirectCast(_Pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Controle de Caixa")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_Cofre.CClifor from CX_Cofre", "CClifor", DirectCast(_Pessoa, CCLifor).IdClifor, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Controle de Cofre")
            End If

            ' The connection and transaction open only after all ten checks pass, so a refused
            ' delete never starts a transaction.
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection

            Command.CommandText = "Delete  from CLifor  WHERE CCLifor=?"
            ' IdClifor fills the single positional "?", and OleDb ignores the parameter name.
            Command.Parameters.AddWithValue("?", DirectCast(_Pessoa, CCLifor).IdClifor)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()

            Command.Parameters.Clear()

            _transacao.Commit()
            retorno = True

            ' Returning inside Try still runs Finally first, so True is returned after the command
            ' is released and the connection is closed.
            Return retorno

        Catch ex As ConsultaGenericaExceptions
            If _transacao IsNot Nothing Then
                _transacao.Rollback()
            End If
        Catch ex As Exception
            If _transacao IsNot Nothing Then
                _transacao.Rollback()
            End If
            ' Only the message is kept; the original exception type and stack trace are lost.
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

        ' Reached only after a refusal was caught, with retorno still False.
        Return retorno
    End Function

End Class
