' Updates one OrdemDePagamento row, selected by ID, from the values passed in, inside a
' ReadCommitted transaction on the shared Loguin.DAL.Conexao connection. Each argument that
' carries a value gets a "?" placeholder and a positional OleDb parameter in the same order. The
' placeholders are joined into a SET list, and the ID is concatenated into the WHERE clause. The
' command is disposed after the call, so each instance handles one update.
Imports System.Data.OleDb

Public Class AlterarOrdemDePagamentoDao
    Dim _transacao As OleDbTransaction = Nothing
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Returns True after the commit and throws on any failure. A clientebancoID or Valor of zero
    ''' or less leaves that column unchanged, as does a blank Descricao or AutorizadoPor. A Nothing
    ''' string throws on Trim, and the change is rolled back.
    ''' </summary>
    Public Function AlterarOrdemDePagamento(DEmis As Date, clientebancoID As Integer, Descricao As String,
                                Valor As Double, AutorizadoPor As String, ID As Integer) As Boolean
        Dim bolRetorno As Boolean = False
        Try
            Loguin.DAL.Conexao.Conectar()
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection

            With Command
                .Connection = Loguin.DAL.Conexao.connection
                .CommandType = CommandType.Text
                Dim strSQL = ""

                Dim vetCampos(,) As Object = New Object(5, 1) {}
                Dim intContiCampos = 0
                Dim strCampos As Object = ""
                Dim strCampos2 As Object = ""

                vetCampos(0, 0) = "clientebancoID="
                If clientebancoID > 0 Then
                    vetCampos(0, 1) = "?"
                    .Parameters.AddWithValue("?", clientebancoID)
                Else
                    vetCampos(0, 1) = ""
                End If

                vetCampos(1, 0) = "Descricao="
                If Descricao.Trim <> "" Then
                    vetCampos(1, 1) = "?"
                    .Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Descricao, 255))
                Else
                    vetCampos(1, 1) = ""
                End If

                vetCampos(2, 0) = "AutorizadoPor="
                If AutorizadoPor.Trim <> "" Then
                    vetCampos(2, 1) = "?"
                    .Parameters.AddWithValue("?", AutorizadoPor)
                Else
                    vetCampos(2, 1) = ""
                End If
                vetCampos(3, 0) = "Valor="
                If Valor > 0 Then
                    vetCampos(3, 1) = "?"
                    .Parameters.AddWithValue("?", Valor)
                Else
                    vetCampos(3, 1) = ""
                End If

                vetCampos(4, 0) = "dEMIS="
                ' DEmis is a non-nullable Date, so IsDate is always True and dEMIS is always in
                ' the SET list, which is therefore never empty.
                If IsDate(DEmis) Then
                    vetCampos(4, 1) = "?"
                    .Parameters.AddWithValue("?", DEmis)
                Else
                    vetCampos(4, 1) = ""
                End If

                ' Row 5 is never filled. Reading the rows in index order gives, for example,
                ' "Valor=?,dEMIS=?," when only those two apply, and the next step removes the
                ' trailing comma.
                For intContar As Integer = 0 To 5
                    If vetCampos(intContar, 1) <> "" Then
                        strCampos = strCampos & vetCampos(intContar, 0) & vetCampos(intContar, 1) & ","
                    End If
                Next
                '-------------------------------------------------------
                Dim LenstrCampos As Integer = strCampos.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(strCampos, 1) = "," Then
                    strCampos = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(strCampos, LenstrCampos)
                End If

                strSQL = "UPDATE OrdemDePagamento SET " & strCampos & " Where ID=" & ID

                .CommandText = strSQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            '  Efetiva as transações e fecha a conexão com o banco de dados
            _transacao.Commit()
            ' Retorna verdadeiro
            Return True
        Catch ex As Exception
            ' Desfaz a transação caso ocorrer uma exceção
            _transacao.Rollback()
            ' Callers receive a plain Exception that carries only the message.
            Throw New Exception(ex.Message)
            ' Mensagem de erro
        Finally
            ' Libera a Memória
            ' Desfaz a transação
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' Libera a memória
            GC.Collect()
            ' Desconectar do banco de dados
            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function

End Class
