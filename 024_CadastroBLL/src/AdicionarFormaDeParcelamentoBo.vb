' Forwards the three string values to AdicionarFormaDeParcelamentoDao and reports success as True,
' or failure as AdicionarFormaDeParcelamentoExceptions.
Imports Cadastro.DAL

Public Class AdicionarFormaDeParcelamentoBo
    Dim _novaFormaDeParcelamento As AdicionarFormaDeParcelamentoDao
    Function AdicionarFormaDeParcelamento(ByVal _Valor As String, ByVal _Alias As String, ByVal _Dados As String) As Boolean
        Try
            _novaFormaDeParcelamento = New AdicionarFormaDeParcelamentoDao
            Dim _retorno As Boolean = _novaFormaDeParcelamento.AdicionarFormaDeParcelamento(_Valor, _Alias, _Dados)
            ' This throw is inside the Try, so the Catch below catches it and the caller gets a
            ' new instance built from this one's message.
            If _retorno = False Then Throw New AdicionarFormaDeParcelamentoExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarFormaDeParcelamentoExceptions(ex.Message)
        Finally
            _novaFormaDeParcelamento = Nothing
            GC.Collect()
        End Try
    End Function
End Class
