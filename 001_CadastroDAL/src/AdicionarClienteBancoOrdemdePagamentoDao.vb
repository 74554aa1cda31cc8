' Adds one description entry to the ClienteBancoOP table with the same array-driven INSERT
' pattern: a non-blank description becomes the single column, with a "?" placeholder and a trimmed
' parameter. The insert runs in a ReadCommitted transaction on the shared Conexao connection. It
' is committed on success, or rolled back and rethrown as a plain Exception on failure. The
' transaction, command and connection are released in the finally block.
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL

Public Class AdicionarClienteBancoOrdemdePagamentoDao
    Dim _transacao As OleDb.OleDbTransaction = Nothing
    Private _retValor As Boolean = False
    Dim Command As OleDb.OleDbCommand = New OleDb.OleDbCommand

    Public Function AdicionarClienteBancoOrdemdePagamento(ByVal clientebancoDescricao As String) As Boolean

        Dim retorno As Boolean = False
        Try

            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command

                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim cmd As String = ""

                ' Two rows are declared but only row 0 is filled. Row 1 holds Nothing, and both
                ' loops skip it.
                Dim array(1, 1) As Object
                Dim idx As Integer = 0

                Dim campos As Object = ""
                Dim values As Object = ""

                array(0, 0) = "clientebancoDescricao"
                ' A blank or whitespace-only description leaves both lists empty, so the statement
                ' becomes INSERT  INTO  ClienteBancoOP  () VALUES ().
                If (clientebancoDescricao.Trim <> "") Then
                    array(0, 1) = "?"
                    ' The description is trimmed first and then passed through the Left extension
                    ' with 255.
                    .Parameters.AddWithValue("?", clientebancoDescricao.Trim.Left(255))
                Else
                    array(0, 1) = ""
                End If


                '//// TRABALHANDO OS CAMPOS E VALORES ////

                For I As Integer = 0 To (array.Length / 2) - 1
                    If (array(I, 1) <> "") Then
                        campos &= array(I, 0) & ","
                    End If
                Next I
                'retira ultima virgula	
                Dim tamanho As Integer = campos.ToString.Length - 1
                ' For a filled description, campos is "clientebancoDescricao," and removing the
                ' last character leaves the bare column name. In the same way, values goes from
                ' "?," to "?".
                If (ExtencaoSolar.Right(campos, 1) = ",") Then
                    campos = campos.ToString.Left(tamanho)
                End If

                For I As Integer = 0 To (array.Length / 2) - 1
                    If (array(I, 1) <> "") Then
                        values &= array(I, 1) & ","
                    End If
                Next I
                'retira ultima virgula	
                tamanho = values.ToString.Length - 1
                If (ExtencaoSolar.Right(values, 1) = ",") Then
                    values = values.ToString.Left(tamanho)
                End If


                cmd = "INSERT  INTO  ClienteBancoOP" & _
                        "  (" & campos & ")" & _
                        " VALUES " & _
                        "(" & values & ")"

                .CommandText = cmd

                .Transaction = _transacao

                .ExecuteNonQuery()

                .Parameters.Clear()

            End With


            '//confirma transacao
            _transacao.Commit()
            _retValor = True
            retorno = True
            Return retorno

        Catch ex As Exception
            ' The transaction holds only this one INSERT, so rolling back discards just that row.
            ' The rethrow keeps the message but not the original exception type.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally

            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()

            ' The disconnect runs last, after the transaction and command have been disposed, on
            ' both the success and the failure path.
            Conexao.Desconectar()

        End Try

    End Function


End Class
