' Inserts one row into LancamentoSenso inside a ReadCommitted transaction on the shared Conexao
' connection, naming only the columns whose arguments carry a value. Each qualifying argument adds
' a column name and a positional ? placeholder, and its OleDb parameter is appended at the same
' step, so the column list, the placeholders and the parameters stay in the same order. On success
' the transaction commits; on error it rolls back and a plain Exception carrying only the original
' message is thrown. The Finally block disposes the transaction and the command and disconnects,
' so each instance serves one insert.
Imports Loguin.DAL

Public Class AdicionarLancamentoDao

    Private _transacao As OleDb.OleDbTransaction = Nothing
    Private _retvalor As Boolean = False

    Dim Command As New OleDb.OleDbCommand

    Public Function AdicionarLancamento(id_aldeia As Integer, id_aldeao As Integer, emissao As Date, periodo As String, valor As Double, Optional OBS As String = "") As Boolean
        Dim _retAddLA As Boolean = False
        Try

            'vamos aqui abrir a connection

            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim sql As String = ""
                ' ARMA holds, per field, the column name in slot 0 and either "?" or "" in slot 1;
                ' a "" in slot 1 keeps the field out of the INSERT. Row 6 is never assigned, so
                ' both loops skip it.
                Dim ARMA(6, 1) As Object, campo As Integer = 0, _a, _B
                _a = "" : _B = ""

                ARMA(0, 0) = "id_aldeia"
                ' Ids of zero or below are not named in the INSERT at all.
                If id_aldeia > 0 Then
                    ARMA(0, 1) = "?"
                    Command.Parameters.AddWithValue("?", id_aldeia)
                Else
                    ARMA(0, 1) = ""
                End If

                ARMA(1, 0) = "OBS"
                ' A blank or all-space OBS is omitted; a non-blank one is stored trimmed.
                If OBS.Trim <> "" Then
                    ARMA(1, 1) = "?"
                    Command.Parameters.AddWithValue("?", OBS.Trim)
                Else
                    ARMA(1, 1) = ""
                End If

                ARMA(2, 0) = "id_aldeao"
                If id_aldeao > 0 Then
                    ARMA(2, 1) = "?"
                    Command.Parameters.AddWithValue("?", id_aldeao)
                Else
                    ARMA(2, 1) = ""
                End If

                ARMA(3, 0) = "emissao"
                ' emissao is declared as Date, so IsDate accepts it and this column is always
                ' included.
                If IsDate(emissao) Then
                    ARMA(3, 1) = "?"
                    Command.Parameters.AddWithValue("?", emissao)
                Else
                    ARMA(3, 1) = ""
                End If

                ARMA(4, 0) = "periodo"
                If periodo.Trim <> "" Then
                    ARMA(4, 1) = "?"
                    ' periodo is trimmed first and then passed through the Left helper with 20,
                    ' which bounds the stored text.
                    Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(periodo.Trim, 20))
                Else
                    ARMA(4, 1) = ""
                End If

                ARMA(5, 0) = "valor"
                ' A valor of zero or below is left out rather than stored.
                If valor > 0 Then
                    ARMA(5, 1) = "?"
                    Command.Parameters.AddWithValue("?", valor)
                Else
                    ARMA(5, 1) = ""
                End If

                For campo = 0 To 6 '6
                    If ARMA(campo, 1) <> "" Then
                        _a = _a & ARMA(campo, 0) & ","

                    End If
                Next
                ' Example: id_aldeia 5, id_aldeao 3, a date, periodo "P1", empty OBS and valor 0
                ' give _a = "id_aldeia,id_aldeao,emissao,periodo,"; fim is the length minus one,
                ' so Left keeps everything but the trailing comma.
                Dim fim As Integer = _a.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(_a, 1) = "," Then
                    _a = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_a, fim)
                End If

                For campo = 0 To 6 '6
                    If ARMA(campo, 1) <> "" Then
                        _B = _B & ARMA(campo, 1) & ","
                    End If
                Next

                fim = _B.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(_B, 1) = "," Then
                    _B = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_B, fim)
                End If

                ' Continuing the example: INSERT INTO LancamentoSenso
                ' (id_aldeia,id_aldeao,emissao,periodo) VALUES (?,?,?,?). OleDb binds ? by
                ' position, so the parameters must be added in this same field order.
                sql = "INSERT  INTO  LancamentoSenso  (" & _a & ")" & " VALUES (" & _B & ")"
                .CommandText = sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()
            _retvalor = True
            _retAddLA = True

            Return _retAddLA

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
