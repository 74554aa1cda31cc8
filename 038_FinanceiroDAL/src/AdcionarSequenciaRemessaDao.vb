' Inserts one row into Bco_Rm inside a ReadCommitted transaction, writing only the columns whose
' arguments carry a value. A two-column array pairs each column name with either a "?" marker or
' an empty string. Each parameter is added at the moment its marker is set, so parameter order
' matches marker order, as OleDb positional binding requires. The column and value lists are then
' joined from that array, the INSERT runs and the transaction commits. Any failure rolls back and
' is rethrown as a plain Exception that carries only the message.
Imports Loguin.DAL.Conexao
Imports Key.Entidades
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Public Class AdcionarSequenciaRemessaDao
    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so each instance serves a single call.
    ''' </summary>
    Private comando As OleDbCommand = New OleDbCommand

    Public Function AdcionarSequenciaRemessa(SeqRemessa As Integer, LocalArquivo As String, CBco As Integer) As Boolean
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            '-------------------------------------------------
            With comando
                .Connection = connection
                .CommandType = CommandType.Text
                Dim _SQL As String = ""
                ' Rows 0 to 2 hold a column name and its marker. Row 3 is never filled, and its
                ' Nothing marker compares equal to "", so both joining loops skip it.
                Dim ArrayPlaceholders(3, 1) As Object
                Dim parameters As Integer = 0

                Dim field As Object = ""
                Dim valor As Object = ""

                '0 = SeqRemessa
                ' 1= LocalArquivo
                '2= Cbco 
                '-------------------------------------------------------------------------------------
                ArrayPlaceholders(0, 0) = "SeqRemessa"
                ' Zero or a negative number leaves SeqRemessa out of the INSERT entirely.
                If Val(SeqRemessa) > 0 Then
                    ArrayPlaceholders(0, 1) = "?"
                    .Parameters.AddWithValue("?", SeqRemessa)
                Else
                    ArrayPlaceholders(0, 1) = ""
                End If
                '----------------------------------------------------------------------------------
                ArrayPlaceholders(1, 0) = "LocalArquivo"
                ' A Nothing path throws here and ends in the rollback. A path longer than 255
                ' characters keeps only its first 255.
                If LocalArquivo.Trim() <> "" Then
                    ArrayPlaceholders(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(LocalArquivo, 255))
                Else
                    ArrayPlaceholders(1, 1) = ""
                End If
                '----------------------------------------------------------------------------------
                ArrayPlaceholders(2, 0) = "CBco"
                ' The same rule as SeqRemessa applies: only a positive CBco is written.
                If Val(CBco) > 0 Then
                    ArrayPlaceholders(2, 1) = "?"
                    .Parameters.AddWithValue("?", CBco)
                Else
                    ArrayPlaceholders(2, 1) = ""
                End If
                '----------------------------------------------------------------------------------
                Dim i As Integer

                For i = 0 To 3
                    If ArrayPlaceholders(i, 1) <> "" Then field = field & ArrayPlaceholders(i, 0) & ","
                Next

                i = field.ToString.Length - 1
                ' Drops the trailing comma, so "SeqRemessa,CBco," becomes "SeqRemessa,CBco".
                If Right(field, 1) = "," Then field = Left(field, i)


                For i = 0 To 3
                    If ArrayPlaceholders(i, 1) <> "" Then valor = valor & ArrayPlaceholders(i, 1) & ","
                Next

                i = valor.ToString.Length - 1
                If Right(valor, 1) = "," Then valor = Left(valor, i)


                ' Example: SeqRemessa 5, a blank path and CBco 3 give INSERT INTO Bco_Rm
                ' (SeqRemessa,CBco) VALUES (?,?), with parameters 5 then 3.
                _SQL = "INSERT  INTO  Bco_Rm  (" & field & ")" & " VALUES (" & valor & ")"


                .CommandText = _SQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            ' Commit is reached only after ExecuteNonQuery succeeds.
            _transacao.Commit()
            '-------------------------------------------------------------------------------------------
            _retvalor = True

            Return True

        Catch ex As Exception
            ' Rollback has to happen here, because Finally disposes the transaction. The rethrow
            ' keeps the message but loses the original exception type and stack trace.
            Me._transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            '-------------------------------------------------
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If comando IsNot Nothing Then
                comando.Cancel()
                comando.Dispose()
                comando = Nothing
            End If
            System.GC.Collect()

            Desconectar()
        End Try
    End Function
End Class
