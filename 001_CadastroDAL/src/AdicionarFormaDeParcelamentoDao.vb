' Adds one installment-plan entry to KEY_LISTA inside a ReadCommitted transaction on the shared
' connection, then commits. Errors roll back and are rethrown, and Finally releases the
' transaction and command and disconnects.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data.Common

Public Class AdicionarFormaDeParcelamentoDao
    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand()

    Public Function AdicionarFormaDeParcelamento(_Valor As String, _Alias As String, _Dados As String) As Boolean

        Dim Retorno As Boolean = False

        Try
            Loguin.DAL.Conexao.Conectar()

            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Loguin.DAL.Conexao.connection

                .CommandType = CommandType.Text
                ' Chave is always "PARC" and Desab always False, so each row written here is an
                ' enabled entry of that key group.
                .CommandText = "INSERT INTO KEY_LISTA (Valor,Alias,Dados,Chave,Desab) VALUES (?,?,?,?,?)"

                ' The value is cut to its limit first and trimmed afterwards, so leading spaces
                ' count against the 100 characters.
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Valor.ToString, 100).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Alias.ToString, 50).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Dados.ToString, 100).Trim)
                Command.Parameters.AddWithValue("?", "PARC")
                Command.Parameters.AddWithValue("?", False)

                .Transaction = _transacao
                .ExecuteNonQuery()

            End With

            _transacao.Commit()
            _retvalor = True

            Retorno = True
            Return Retorno
        Catch ex As Exception

            'Se houve algum problema na transação... cancela tudo!!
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
            Loguin.DAL.Conexao.Desconectar()

        End Try

    End Function

End Class
