' Inserts one NCM row, naming only the columns whose argument is non-blank after trimming, inside
' a ReadCommitted transaction on the shared Conexao connection. ARMA pairs each column name with a
' ? placeholder or "", and each parameter is appended in the same order, because OleDb binds ? by
' position. Commit, rollback-and-rethrow, disposal and disconnect follow the same pattern as the
' other insert classes.
Imports Loguin.DAL

Public Class AdicionarNCMDao
    Dim _transacao As OleDb.OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False

    Dim Command As New OleDb.OleDbCommand

    Public Function AdicionarNCM(NCM As String, NNCM As String, UN As String, CPis As String, CCofins As String) As Boolean
        Dim _retAddLA As Boolean = False
        Try

            'vamos aqui abrir a connection

            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim sql As String = ""
                ' ARMA has six rows, but only rows 0 to 4 are filled; row 5 stays unset and is
                ' skipped by both loops.
                Dim ARMA(5, 1) As Object, campo As Integer = 0, _a, _B
                _a = "" : _B = ""

                ARMA(0, 0) = "NCM"
                ' Each text argument must be non-Nothing, since Trim is called on it directly; a
                ' blank value drops its column.
                If NCM.Trim <> "" Then
                    ARMA(0, 1) = "?"
                    Command.Parameters.AddWithValue("?", NCM.ToString.Trim)
                Else
                    ARMA(0, 1) = ""
                End If

                ARMA(1, 0) = "NNCM"
                If NNCM.Trim <> "" Then
                    ARMA(1, 1) = "?"
                    Command.Parameters.AddWithValue("?", NNCM.ToString.Trim)
                Else
                    ARMA(1, 1) = ""
                End If

                ARMA(2, 0) = "UN"
                If UN.Trim <> "" Then
                    ARMA(2, 1) = "?"
                    Command.Parameters.AddWithValue("?", UN.ToString.Trim)
                Else
                    ARMA(2, 1) = ""
                End If

                ARMA(3, 0) = "CPis"
                If CPis.Trim <> "" Then
                    ARMA(3, 1) = "?"
                    Command.Parameters.AddWithValue("?", CPis.ToString.Trim)
                Else
                    ARMA(3, 1) = ""
                End If

                ARMA(4, 0) = "CCofins"
                If CCofins.Trim <> "" Then
                    ARMA(4, 1) = "?"
                    Command.Parameters.AddWithValue("?", CCofins.ToString.Trim)
                Else
                    ARMA(4, 1) = ""
                End If


                For campo = 0 To 5
                    If ARMA(campo, 1) <> "" Then
                        _a = _a & ARMA(campo, 0) & ","

                    End If
                Next
                ' fim is the length minus one, so Left drops the trailing comma. For example,
                ' "NCM,UN," becomes "NCM,UN".
                Dim fim As Integer = _a.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(_a, 1) = "," Then
                    _a = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_a, fim)
                End If

                For campo = 0 To 5
                    If ARMA(campo, 1) <> "" Then
                        _B = _B & ARMA(campo, 1) & ","
                    End If
                Next

                fim = _B.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(_B, 1) = "," Then
                    _B = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_B, fim)
                End If

                ' Example: NCM "1234", UN "KG" and the rest blank give INSERT INTO NCM (NCM,UN)
                ' VALUES (?,?), with the two parameters in that order.
                sql = "INSERT  INTO  NCM  (" & _a & ")" & " VALUES (" & _B & ")"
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
