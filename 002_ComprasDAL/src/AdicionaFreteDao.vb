' Inserts one row into the Frete table through OleDb, writing only the columns whose arguments
' were supplied. AdicionaFrete asks ObterUltimoIDFreteDao for the current highest id and adds one.
' It then opens the shared Conexao connection and runs a parameterized INSERT inside a
' transaction. The column list and the positional parameters are built from the same table in the
' same order. The transaction is then committed, or rolled back with the error rethrown, and the
' finally block closes the connection through Conexao.Desconectar.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL

Public Class AdicionaFreteDao
    Dim _transacao As OleDb.OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False

    Dim Command As New OleDb.OleDbCommand

    ''' <summary>
    ''' Returns True only after the commit, and failures surface as an exception rather than False.
    ''' An empty string, a VALOR of zero or less, or a Nothing date or FIM leaves that column out of
    ''' the INSERT.
    ''' </summary>
    Public Function AdicionaFrete(
                            Optional ByVal CONH As String = "",
                            Optional ByVal CTRANS As String = "",
                            Optional ByVal ORIGEM2 As String = "",
                            Optional ByVal NTRANS As String = "",
                            Optional ByVal VALOR As Double = 0,
                            Optional ByVal ENTRADA As String = "",
                            Optional ByVal ORIGEM As String = "",
                            Optional ByVal DEMIS As Date? = Nothing,
                            Optional ByVal DCONV As Date? = Nothing,
                            Optional ByVal FIM As Integer? = Nothing) As Boolean


        Dim sql As String
        AdicionaFrete = False

        Try

            Dim idvalor As Integer = Nothing

            Dim id As New ObterUltimoIDFreteDao
            ' If the lookup throws, the error is swallowed and idvalor stays 0, so the new id
            ' becomes 1.
            Try
                idvalor = id.ObterUltimoIDFrete()
            Catch ex As Exception

            Finally
                id = Nothing
                GC.Collect()
            End Try
            ' The next id is the last id plus one: a last id of 41 gives 42. It is read before the
            ' transaction below begins.
            idvalor = idvalor + 1

            Call Conexao.Conectar()

            ' The command is attached to this transaction, so the insert is undone by the Rollback
            ' in the Catch block.
            Me._transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text

                sql = ""
                ' Each row holds a column name in slot 0 and either "?" (include) or "" (skip) in
                ' slot 1. Row 11 is never filled, and its Nothing compares equal to "" so it is
                ' skipped.
                Dim Parameters(11, 1) As Object
                Dim cont As Integer = 0
                Dim ParmCampos As Object = ""
                Dim ParmParay As Object = ""


                ' OleDb binds ? markers by position. Parameters must therefore be added in the
                ' same row order that the column list is built below, or values land in the wrong
                ' columns.
                Parameters(0, 0) = "CONH"
                If CONH.Trim <> "" Then
                    Parameters(0, 1) = "?"
                    ' Text values are trimmed and cut to a maximum length, 15 characters here.
                    .Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(CONH.ToString.Trim, 15))
                Else
                    Parameters(0, 1) = ""
                End If
                Parameters(1, 0) = "CTRANS"
                If CTRANS.Trim <> "" Then
                    Parameters(1, 1) = "?"
                    ' Val turns the first 6 characters into a number, and text that does not start
                    ' with digits yields 0.
                    .Parameters.AddWithValue("?", Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(CTRANS.ToString.Trim, 6)))
                Else
                    Parameters(1, 1) = ""
                End If
                Parameters(2, 0) = "ORIGEM2"
                If ORIGEM2.Trim <> "" Then
                    Parameters(2, 1) = "?"
                    .Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(ORIGEM2.ToString.Trim, 15))
                Else
                    Parameters(2, 1) = ""
                End If
                Parameters(3, 0) = "DEMIS"
                ' IsDate is False for a Nothing value, so an unset DEMIS is skipped, like DCONV
                ' below.
                If IsDate(DEMIS) Then
                    Parameters(3, 1) = "?"
                    .Parameters.AddWithValue("?", DEMIS)
                Else
                    Parameters(3, 1) = ""
                End If
                Parameters(4, 0) = "NTRANS"
                If NTRANS.Trim <> "" Then
                    Parameters(4, 1) = "?"
                    .Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(NTRANS.ToString.Trim, 60))
                Else
                    Parameters(4, 1) = ""
                End If
                Parameters(5, 0) = "DCONV"
                If DCONV.HasValue Then
                    Parameters(5, 1) = "?"
                    .Parameters.AddWithValue("?", DCONV)
                Else
                    Parameters(5, 1) = ""
                End If
                Parameters(6, 0) = "ENTRADA"
                If ENTRADA.Trim <> "" Then
                    Parameters(6, 1) = "?"
                    .Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(ENTRADA.ToString.Trim, 9))
                Else
                    Parameters(6, 1) = ""
                End If
                Parameters(7, 0) = "ORIGEM"
                If ORIGEM.Trim <> "" Then
                    Parameters(7, 1) = "?"
                    .Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(ORIGEM.ToString.Trim, 15))
                Else
                    Parameters(7, 1) = ""
                End If
                Parameters(8, 0) = "FIM"
                If FIM.HasValue Then
                    Parameters(8, 1) = "?"
                    .Parameters.AddWithValue("?", FIM)
                Else
                    Parameters(8, 1) = ""
                End If
                Parameters(9, 0) = "VALOR"
                If VALOR > 0 Then
                    Parameters(9, 1) = "?"
                    .Parameters.AddWithValue("?", VALOR)
                Else
                    Parameters(9, 1) = ""
                End If
                ' The id column is written only when CONH is non-empty.
                Parameters(10, 0) = "id"
                If CONH.Trim <> "" Then
                    Parameters(10, 1) = "?"
                    .Parameters.AddWithValue("?", idvalor)
                Else
                    Parameters(10, 1) = ""
                End If

                For cont = 0 To 11
                    If Parameters(cont, 1) <> "" Then
                        ParmCampos = ParmCampos & Parameters(cont, 0) & ","
                    End If
                Next

                ' Drops the trailing comma: "CONH,VALOR," has length 11, so Left keeps 10
                ' characters, giving "CONH,VALOR".
                Dim ParmLength As Integer = ParmCampos.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(CStr(ParmCampos), 1) = "," Then
                    ParmCampos = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(CStr(ParmCampos), ParmLength)
                End If

                For cont = 0 To 11
                    If Parameters(cont, 1) <> "" Then
                        ParmParay = ParmParay & Parameters(cont, 1) & ","
                    End If
                Next

                ParmLength = ParmParay.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(CStr(ParmParay), 1) = "," Then
                    ParmParay = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(CStr(ParmParay), ParmLength)
                End If

                ' With CONH="123", VALOR=50 and the other defaults, this gives INSERT INTO Frete
                ' (CONH,VALOR,id) VALUES (?,?,?), with parameters "123", 50 and idvalor bound in
                ' that order.
                sql = "INSERT  INTO  Frete  (" & ParmCampos & ")" & " VALUES (" & ParmParay & ")"

                .CommandText = sql
                .Transaction = Me._transacao
                .ExecuteNonQuery()

                .Parameters.Clear()

            End With

            Me._transacao.Commit()
            _retvalor = True
            AdicionaFrete = True

        Catch ex As Exception

            ' The rethrown exception keeps only the message, not the original exception type or
            ' stack trace.
            _transacao.Rollback()
            Throw New Exception(ex.Message)

        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' Command is disposed and cleared here, so each AdicionaFreteDao instance serves a
            ' single AdicionaFrete call, and a new instance is needed per insert.
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Call Conexao.Desconectar()
        End Try

    End Function

End Class
