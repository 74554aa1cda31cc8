' Changes the Quant value of the ProdAgru row with the given id inside a read-committed
' transaction, using the same placeholder-table pattern as AlterarPadrao_PadraoDreDao. A positive
' quantity contributes 'Quant=?' and its parameter, and the id is bound last for the WHERE clause.
' The method commits and returns True, or rolls back and rethrows the message.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports GENERIC.BLL
Public Class AlterarProdutoAgrupadoDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim Command As New OleDbCommand

    Public Function AlterarProdutoAgrupado(ByVal id As Integer, ByVal Quant As Double) As Boolean
        Dim result As Boolean = False

        Try
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = connection

            With Command

                .Connection = connection
                .CommandType = CommandType.Text

                Dim elements, values As String
                elements = ""

                Dim fields(1, 1) As Object
                Dim cont As Integer = 0
                Dim elements1 As Object = ""
                Dim values1 As Object = ""
                fields(0, 0) = "Quant="
                ' Example: id=7, Quant=2.5 produces 'UPDATE ProdAgru SET Quant=? Where id=?' with
                ' values 2.5 then 7. A zero or negative quantity adds no column and no parameter.
                If Val(Quant) > 0 Then
                    fields(0, 1) = "?"
                    .Parameters.AddWithValue("?", Quant)
                Else
                    fields(0, 1) = ""
                End If


                ' Rows with a placeholder are joined with commas; the second row of the table is
                ' never assigned here.
                For i As Integer = 0 To 1
                    If fields(i, 1) <> "" Then
                        elements1 = elements1 & fields(i, 0) & fields(i, 1) & ","
                    End If
                Next
                ' TAM is the length without the final character, used to strip the trailing comma.
                Dim TAM = elements1.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(elements1, 1) = "," Then
                    elements1 = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(elements1, TAM)
                End If


                elements = "UPDATE ProdAgru SET " & elements1 & " Where id=?"
                .Parameters.AddWithValue("?", id)

                .CommandText = elements
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            '----------------------------------------------
            'FINALIZA
            '----------------------------------------------

            _transacao.Commit()
            result = True
            Return result
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            ' Disposing and clearing the instance's command means each instance carries out one
            ' update.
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
