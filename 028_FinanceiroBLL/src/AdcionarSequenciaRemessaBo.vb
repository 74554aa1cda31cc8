' Records a remittance sequence number with its file location and bank code through the data
' layer. A False result or any error comes back to the caller as
' AdicionarSequenciaRemessaExceptions.
Imports Key.Entidades
Imports Financeiro.DAL
Public Class AdcionarSequenciaRemessaBo
    Dim _nova As AdcionarSequenciaRemessaDao

    Public Function AdcionarSequenciaRemessa(ByVal SeqRemessa As Integer, ByVal LocalArquivo As String, ByVal CBco As Integer) As Boolean
        Try
            _nova = New AdcionarSequenciaRemessaDao
            Dim result = _nova.AdcionarSequenciaRemessa(SeqRemessa, LocalArquivo, CBco)

            ' The exception thrown here is caught by the Catch below and rethrown with only its
            ' message.
            If result = False Then
                Throw New AdcionarSequenciaRemessaExceptions
            End If
            Return result

        Catch ex As Exception
            Throw New AdcionarSequenciaRemessaExceptions(ex.Message)
        Finally
            _nova = Nothing
            GC.Collect()
        End Try
    End Function
End Class
