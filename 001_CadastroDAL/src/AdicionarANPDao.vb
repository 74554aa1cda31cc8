' Inserts one row into the ANP table, using only the arguments that are non-blank after trimming.
' Each accepted value adds a column name, a "?" placeholder and a positional OleDb parameter, all
' in the same order, so the SQL and the parameters line up. The insert runs in its own
' ReadCommitted transaction, which is committed on success and rolled back on error. The Finally
' block then releases the transaction and the command and calls Desconectar.
Imports Key.Entidades
Imports System.Data
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL
Imports GENERIC.BLL
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Utility

Public Class AdicionarANPDao

    Private _transacao As OleDb.OleDbTransaction = Nothing
    Private _retvalor As Boolean = False

    Private Command As New OleDbCommand

    Public Function AdicionarANP(ByVal CANP As String, ByVal NANP As String) As Boolean

        Dim IsSucesso As Boolean = False

        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                Dim Campos As String = ""
                ' Each row i holds a column name at (i,0) and, at (i,1), "?" when the value is
                ' sent or "" when it is skipped. Row 2 is never filled and stays Nothing, which
                ' compares equal to "", so both loops pass over it.
                Dim Atributos As Object(,) = New Object(2, 1) {}
                Dim Index As Integer = 0
                Dim atributos1 As Object = ""
                Dim Atributos2 As Object = ""

                Atributos(0, 0) = "CANP"
                ' An argument that is blank after trimming is left out of the INSERT entirely, so
                ' the column gets whatever the table supplies.
                If Not CANP.Trim = "" Then
                    Atributos(0, 1) = "?"
                    ' Placeholders bind by position, so CANP's parameter must be added before
                    ' NANP's, matching the column order built below.
                    .Parameters.AddWithValue("?", Left(CANP.ToString.Trim, 9))
                Else
                    Atributos(0, 1) = ""
                End If

                Atributos(1, 0) = "NANP"
                If Not NANP.Trim = "" Then
                    Atributos(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(NANP.ToString.Trim, 100))
                Else
                    Atributos(1, 1) = ""
                End If

                Dim tamanhochar As Integer
                For count As Integer = 0 To 2
                    If Atributos(count, 1) <> "" Then
                        atributos1 &= Atributos(count, 0) & ","
                    End If
                Next
                ' Drops the trailing comma. For example, "CANP,NANP," has length 10, tamanhochar
                ' is 9, and the first 9 characters give "CANP,NANP".
                tamanhochar = atributos1.ToString.Length - 1
                If ExtencaoSolar.Right(atributos1, 1) = "," Then
                    atributos1 = ExtencaoSolar.Left(atributos1, tamanhochar)
                End If
                For count As Integer = 0 To 2
                    If Atributos(count, 1) <> "" Then
                        Atributos2 &= Atributos(count, 1) & ","
                    End If
                Next
                tamanhochar = Atributos2.ToString.Length - 1
                If ExtencaoSolar.Right(Atributos2, 1) = "," Then
                    Atributos2 = ExtencaoSolar.Left(Atributos2, tamanhochar)
                End If

                ' With CANP " 12 " and NANP "", this yields INSERT INTO ANP (CANP) VALUES (?) with
                ' the single parameter "12".
                Campos = "INSERT  INTO  ANP  (" & atributos1 & ")" & " VALUES (" & Atributos2 & ")"


                .CommandText = Campos
                .Transaction = _transacao
                .ExecuteNonQuery()
                ' Parameters are cleared after execution, so none are left on the command.
                .Parameters.Clear()

            End With

            _transacao.Commit()
            _retvalor = True
            IsSucesso = True

            Return IsSucesso

        Catch exc As Exception
            ' Undoes the insert when anything inside the Try fails after the transaction has
            ' begun.
            _transacao.Rollback()
            ' Callers receive a new Exception that carries only the original message.
            Throw New Exception(exc.Message)

        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            ' The command belongs to the instance and is disposed and set to Nothing here, at the
            ' end of the call.
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try

    End Function

End Class
