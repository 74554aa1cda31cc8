' Overwrites 22 columns of one CLI_VEIC vehicle row, matched by CVeic, with values from the public
' _CLI_VEIC and _Pessoa fields, which must both be set before the call. Unlike the partial updates
' in the other files, the SET list is fixed, so empty values are written rather than skipped. The
' owner code and name come from _Pessoa, and every other value comes from _CLI_VEIC. The update
' runs in a ReadCommitted transaction on the Conexao connection, which is opened at the start and
' closed in Finally.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class AlterarVeiculoClienteDao
    Private _transacao As OleDbTransaction = Nothing
    Public _CLI_VEIC As CLI_VEIC
    Public _Pessoa As Pessoa
    Private Command As New OleDbCommand

    Public Function AlterarVeiculoCliente() As Boolean
        Dim retorno As Boolean = False
        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection

            ' The statement has 23 "?" markers: 22 in SET and one for CVeic. The AddWithValue
            ' calls below must stay in exactly this order, since OleDb binds by position.
            Command.CommandText = "UPDATE  CLI_VEIC set   CClifor =?,NCliFor =?,CLocal=?,NVeic=?,Placa=?,Modelo=?,Marca=?,Chassis=?,Serie=?," & _
                           "Ano=?,HM=?,Numero=?,KM=?,Tipo=?,Obs=?,Ativo=?,Energia=?,[End]=?,Bair=?,UF=?,Cid=?,Desab=?" & _
                           " WHERE CVeic=?"
            Command.Parameters.AddWithValue("?", _Pessoa.IdClifor)
            ' Text values are cut with Left to the column's length and then trimmed, so a value
            ' with trailing spaces can end up shorter than the limit.
            Command.Parameters.AddWithValue("?", Left(_Pessoa.NCliFor.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", _CLI_VEIC.CLocal)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.NVeic.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.Placa.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.Modelo.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.Marca.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.Chassis.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.Serie.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.Ano.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.HM.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.Numero.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.KM.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.Tipo.ToString, 10).Trim)
            ' Obs is the only text value written without a length cut.
            Command.Parameters.AddWithValue("?", _CLI_VEIC.Obs.ToString.Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.Ativo.ToString, 1).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.Energia.ToString, 10).Trim)
            ' End is a Visual Basic keyword, so the member access is bracketed. The SQL text also
            ' brackets the column name.
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.[End].ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.Bair.ToString, 30).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.UF.ToString, 3).Trim)
            Command.Parameters.AddWithValue("?", Left(_CLI_VEIC.Cid.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", _CLI_VEIC.Desab)
            Command.Parameters.AddWithValue("?", _CLI_VEIC.CVeic)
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
