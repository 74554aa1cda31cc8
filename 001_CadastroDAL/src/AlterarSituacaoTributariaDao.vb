' Rewrites the tax-situation name and two observation columns of the ST row whose CST matches _ST,
' which must be set before the call. The code in _ST._UF is stripped of brackets and picks which
' pair of observation columns is written.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao

Public Class AlterarSituacaoTributariaDao
    Private _transacao As OleDbTransaction = Nothing
    Private Command As New OleDbCommand
    Public _ST As ST

    Function AlterarSituacaoTributaria() As Boolean
        Dim retorno As Boolean = False
        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection
            Dim uf As String = If(_ST._UF, "").Replace("[", "").Replace("]", "")
            ' With _UF "SP" the text becomes "UPDATE ST set NST=?,[SP_OBS1]=?,[SP_OBS2]=? WHERE
            ' CST=?".
            Command.CommandText = "UPDATE  ST set   NST=?,[" & uf & "_OBS1]=?,[" & uf & "_OBS2]=? WHERE CST=?"

            ' Each value is cut to 255 or 100 characters and then trimmed. The values are added in
            ' the same order as the markers, since binding is positional.
            Command.Parameters.AddWithValue("?", Left(_ST.NST.ToString, 255).Trim)
            Command.Parameters.AddWithValue("?", Left(_ST._OBS1.ToString, 100).Trim)
            Command.Parameters.AddWithValue("?", Left(_ST._OBS2.ToString, 100).Trim)
            Command.Parameters.AddWithValue("?", _ST.CST)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()

            _transacao.Commit()
            retorno = True
            Return retorno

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
            Conexao.Desconectar()
        End Try
    End Function
End Class
