Imports System.Data.OleDb
Imports Loguin.DAL

''' <summary>
''' Adds one configuration key to KEY_SYS in its own transaction: the key's number (CHAVE), its
''' description (Nome), its value (Dados, which the screens read back) and Desab. The screens
''' call it when a key they read is missing. An instance serves one call, because Finally
''' disposes Command and sets it to Nothing.
''' </summary>
Public Class IncluirKey_SysDao
    Dim _transacao As OleDbTransaction = Nothing
    Dim Command As OleDbCommand = New OleDbCommand()

    Public Function IncluirKey_Sys(Chave As Integer, Nome As String, Valor As String, Desab As Boolean) As Boolean

        Dim Retorno As Boolean = False

        Try
            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                .CommandText = "INSERT INTO KEY_SYS (CHAVE,Nome,Dados,Desab) VALUES (?,?,?,?)"

                ' OleDb binds the parameters by position, in the order of the column list.
                .Parameters.AddWithValue("?", Chave)
                .Parameters.AddWithValue("?", Nome)
                .Parameters.AddWithValue("?", Valor)
                .Parameters.AddWithValue("?", Desab)

                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            _transacao.Commit()

            Retorno = True
            Return Retorno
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
            Conexao.Desconectar()
        End Try

    End Function
End Class
