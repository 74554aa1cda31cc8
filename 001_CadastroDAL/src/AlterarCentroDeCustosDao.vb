Imports Key.Entidades
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL.Conexao

''' <summary>
''' The same single-use rule applies here. Command is disposed in Finally after the first call.
''' </summary>
Public Class AlterarCentroDeCustosDao
    ' transação
    Private _transacao As OleDb.OleDbTransaction = Nothing

    'Propriedades 
    'ACESSO A DADOS
    Private Command As New OleDbCommand
    ''' <summary>
    ''' This must be assigned before AlterarCentroDeCustos is called. Every field is written on each
    ''' call, including empty ones; nothing is skipped the way blank arguments are in AlterarBanco.
    ''' </summary>
    Public _CX_CUSTO As CX_CUSTO

    '******************************************************************************************************************
    '  ALTERAR CENTRO DE CUSTOS
    '******************************************************************************************************************

    Public Function AlterarCentroDeCustos() As Boolean
        Dim Retorno As Boolean = Nothing
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection

            ' The parameters below must stay in this order: NCusto, CC, Status and Desab, then
            ' CCusto for the WHERE.
            Command.CommandText = "UPDATE  CX_CCUSTO set   NCusto=?,CC=?,Status=?,Desab=? WHERE CCusto=?"
            ' Left runs before Trim, so NCusto is cut to 40 characters first and may end up
            ' shorter. Status keeps only its first character.
            Command.Parameters.AddWithValue("?", Left(_CX_CUSTO.NCusto.ToString, 40).Trim())
            Command.Parameters.AddWithValue("?", _CX_CUSTO.CC)
            Command.Parameters.AddWithValue("?", Left(_CX_CUSTO.Status.ToString, 1).Trim())
            Command.Parameters.AddWithValue("?", _CX_CUSTO.Desab)
            Command.Parameters.AddWithValue("?", _CX_CUSTO.CCusto)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()

            '-------------------------------------------------------------------------
            _transacao.Commit()

            ' result
            Retorno = True

            Return Retorno

            ' caso ocorra algum erro 
        Catch ex As Exception
            ' desfaz alterações
            _transacao.Rollback()

            ' repassa a exceção 
            Throw New Exception(ex.Message)

            ' rotina que é chamada independente se gerou ou não uma exceção
        Finally
            ' limpa a variável _transacao
            If Not _transacao Is Nothing Then
                ' libera recursos
                Call _transacao.Dispose()

                ' limpa variável
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                ' cancela operação caso esteja sendo executada
                Call Command.Cancel()

                ' libera recursos
                Call Command.Dispose()

                ' limpa variável
                Command = Nothing
            End If

            ' coleta e libera lixo de memória
            Call GC.Collect()

            ' desconecta objeto Conexao ccConn
            Desconectar()
        End Try
    End Function

End Class
