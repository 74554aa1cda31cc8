' Updates one LancamentoSenso row, matched on ID = oid, setting id_aldeia, id_aldeao, emissao,
' periodo and valor from the method's arguments inside a single ReadCommitted transaction. It
' returns True after the commit or rolls back and throws, and Finally disposes the command and
' transaction and calls Desconectar.
Imports System.Data.OleDb
Imports Key.Entidades
Imports GENERIC.BLL
Imports Loguin.DAL
Public Class AlterarLancamentoDao

#Region "ATIBUTOS"
    Private _transacao As OleDbTransaction = Nothing
#End Region 'Fim dos Atributos
#Region "PROPRIEDADES"
#End Region 'Fim das Propriedades
#Region "CONSTRUTOR"
#End Region 'Fim do construtor
    Private Command As New OleDbCommand
#Region "MÉTODOS"
    Public Function AlterarLancamento(ByVal oid As Integer, ByVal id_aldeia As Integer, ByVal id_aldeao As Integer, ByVal emissao As Date, ByVal periodo As String, ByVal valor As Double, Optional OBS As String = "") As Boolean
        Dim Response As Boolean = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            'Transacao 1
            Command.CommandText = "UPDATE  LancamentoSenso set   id_aldeia=?,id_aldeao=?,emissao=?,periodo=?,valor=? WHERE ID=?"
            Command.Parameters.AddWithValue("?", id_aldeia)
            Command.Parameters.AddWithValue("?", id_aldeao)
            Command.Parameters.AddWithValue("?", emissao)
            Command.Parameters.AddWithValue("?", periodo)
            Command.Parameters.AddWithValue("?", valor)
            Command.Parameters.AddWithValue("?", oid)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            Response = True
            Return Response
        Catch ex As Exception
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
            Desconectar()
        End Try
    End Function
#End Region 'fim dos métodos
End Class
