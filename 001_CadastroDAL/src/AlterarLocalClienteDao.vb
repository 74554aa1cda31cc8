' Writes the fields of one client location back to CLI_LOCAL. The caller fills _CLI_LOCAL and
' calls AlterarLocalCliente, which binds 23 SET values and the CLocal key as positional OleDb
' parameters and runs one UPDATE inside a ReadCommitted transaction. It returns True after the
' commit, and any failure rolls back and rethrows the message in a new Exception. Finally disposes
' the command and sets it to Nothing, so each instance supports a single call.
Imports System.Data.OleDb
Imports Key.Entidades
Imports GENERIC.BLL
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao
Public Class AlterarLocalClienteDao

#Region "ATIBUTOS"
    Private _transacao As OleDbTransaction = Nothing

#End Region 'Fim dos Atributos
#Region "PROPRIEDADES"
    ''' <summary>
    ''' Must be set before AlterarLocalCliente runs. CLocal selects the row, and IdClifor is written
    ''' to CCliFor, so the location takes whatever client id the entity holds.
    ''' </summary>
    Public _CLI_LOCAL As CLI_LOCAL
#End Region 'Fim das Propriedades
#Region "CONSTRUTOR"
#End Region 'Fim do construtor

    Private Command As New OleDbCommand

#Region "MÉTODOS"
    Public Function AlterarLocalCliente() As Boolean
        Dim Response As Boolean = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            'Transacao 1
            Command.CommandText = "UPDATE  CLI_LOCAL set   CCliFor =?,NLocal=?,Compl=?,[End]=?,Bair=?,Cid=?,UF=?,CEP=?,IE=?,Fone1=?,Com=?,MatrCRI=?,APlant=?,ATotal=?,AArren=?,ASoja=?,AMilho=?,AAlgodao=?,APasto=?,NResp=?,Obs=?,CReg=?,Desab=?  WHERE CLocal=?"
            Command.Parameters.AddWithValue("?", _CLI_LOCAL.IdClifor)
            ' Text fields are cut with Left to a per-field length and then trimmed. For example, a
            ' three-letter UF value keeps only its first two characters.
            Command.Parameters.AddWithValue("?", Left(_CLI_LOCAL.NLocal.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_LOCAL.Compl.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_LOCAL.End.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_LOCAL.Bair.ToString, 25).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_LOCAL.Cid.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_LOCAL.UF.ToString, 2).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_LOCAL.CEP.ToString, 9).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_LOCAL.IE.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_LOCAL.Fone1.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_LOCAL.Com.ToString, 50).Trim) 'NEW
            Command.Parameters.AddWithValue("?", Left(_CLI_LOCAL.MatrCRI.ToString, 25).Trim)
            ' The area figures, CReg and Desab pass through unchanged, and Obs below is trimmed
            ' but never shortened.
            Command.Parameters.AddWithValue("?", _CLI_LOCAL.APlant)
            Command.Parameters.AddWithValue("?", _CLI_LOCAL.ATotal)
            Command.Parameters.AddWithValue("?", _CLI_LOCAL.AArren)
            Command.Parameters.AddWithValue("?", _CLI_LOCAL.ASoja)
            Command.Parameters.AddWithValue("?", _CLI_LOCAL.AMilho)
            Command.Parameters.AddWithValue("?", _CLI_LOCAL.AAlgodao)
            Command.Parameters.AddWithValue("?", _CLI_LOCAL.APasto)
            Command.Parameters.AddWithValue("?", Left(_CLI_LOCAL.NResp.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", _CLI_LOCAL.Obs.ToString.Trim)
            Command.Parameters.AddWithValue("?", _CLI_LOCAL.CReg)
            Command.Parameters.AddWithValue("?", _CLI_LOCAL.Desab)
            Command.Parameters.AddWithValue("?", _CLI_LOCAL.CLocal)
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
