' Wraps a single data-layer call. A fresh DAO is made on each call, its Boolean comes back as is,
' and any exception is rethrown with only its message text.
Imports Financeiro.DAL

''' <summary>
''' Stores the file path of a remittance through AlterarCaminhoRemessaDao. Errors surface as
''' AlterarCaminhoRemessaExceptions.
''' </summary>
Public Class AlterarCaminhoRemessaBo

    Dim _AlterarCaminhoRemessa As AlterarCaminhoRemessaDao

    Public Function AlterarCaminhoRemessa(ByVal SeqRemessa As Integer, ByVal LocalArquivo As String, ByVal CBco As Integer) As Boolean
        Try
            _AlterarCaminhoRemessa = New AlterarCaminhoRemessaDao

            AlterarCaminhoRemessa = _AlterarCaminhoRemessa.AlterarCaminhoRemessa(SeqRemessa, LocalArquivo, CBco)

        Catch ex As Exception
            Throw New AlterarCaminhoRemessaExceptions(ex.Message)
        Finally
            ' The DAO reference is cleared whether or not the call threw, so no instance outlives
            ' the call.
            _AlterarCaminhoRemessa = Nothing
            GC.Collect()
        End Try
    End Function
End Class
