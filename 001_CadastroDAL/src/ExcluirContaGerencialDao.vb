' Deletes a management account from CX_CONTA by its CConta code, refusing when that code appears
' in ARECEBER, APAGAR, CX_PAGAS, CX_RECEBIDAS, CX_BANCO or CX_OrigDPL. ConsultaGenericaBo runs
' each reference check in sequence. The first check that reports True throws a message naming that
' table. When all checks pass, the row is removed in a ReadCommitted transaction on the shared
' Conexao connection.
Imports Loguin.DAL
Imports Key.Entidades
Imports GENERIC.BLL
Imports System.Data.OleDb

Public Class ExcluirContaGerencialDao

    Dim _transacao As OleDbTransaction = Nothing
    Private _ConsultaGenericaBo As ConsultaGenericaBo
    ''' <summary>
    ''' The caller must set this before calling ExcluirContaGerencial; its CConta is used for every
    ''' check and for the DELETE.
    ''' </summary>
    Public _CX_CONTA As CX_CONTA
    Private resultado As Boolean = False

    Private Command As OleDbCommand = New OleDbCommand

    Public Function ExcluirContaGerencial() As Boolean
        Dim resulto As Boolean = False
        Try
            _ConsultaGenericaBo = New ConsultaGenericaBo
            ' CConta is a text code, so the checks pass it as OleDbType.Char, unlike the integer
            ' client checks.
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select ARECEBER.CCONTA from ARECEBER", "CCONTA", _CX_CONTA.CConta, OleDbType.Char)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas a Receber.")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select APAGAR.CCONTA from APAGAR", "CCONTA", _CX_CONTA.CConta, OleDbType.Char)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas a Pagar.")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_PAGAS.CCONTA from CX_PAGAS", "CCONTA", _CX_CONTA.CConta, OleDbType.Char)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas Pagas.")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_RECEBIDAS.CCONTA from CX_RECEBIDAS", "CCONTA", _CX_CONTA.CConta, OleDbType.Char)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas Recebidas.")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_BANCO.CCONTA from CX_BANCO", "CCONTA", _CX_CONTA.CConta, OleDbType.Char)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Movimento Bancário.")
            End If

            ' CX_OrigDPL is the last reference checked. Adding a table means adding a block before
            ' Conectar.
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_OrigDPL.CCONTA from CX_OrigDPL", "CCONTA", _CX_CONTA.CConta, OleDbType.Char)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Conversão de Boletos.")
            End If
            ' Nothing is opened until every check has passed, so a blocked deletion never starts a
            ' transaction.
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted) 'abre uma transação no BD
            Command.Connection = Conexao.connection
            Command.CommandText = "Delete  from CX_CONTA  WHERE CCONTA=?"
            Command.Parameters.AddWithValue("?", _CX_CONTA.CConta)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            resulto = True
            Return resulto
        Catch ex As Exception
            ' The Nothing test matters because a failed reference check throws before any
            ' transaction exists.
            If _transacao IsNot Nothing Then _transacao.Rollback()
            ' The message of the blocking check, or of the database error, is all that reaches the
            ' caller.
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
            ' Disconnecting happens on every path, including the blocked ones.
            Conexao.Desconectar()
        End Try
    End Function
End Class
