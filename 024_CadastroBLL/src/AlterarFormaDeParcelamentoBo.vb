' Forwards an update of a form of payment to a new AlterarFormaDeParcelamentoDao and returns True
' or throws AlterarFormaDeParcelamentoExceptions.
Imports Cadastro.DAL

Public Class AlterarFormaDeParcelamentoBo
    Dim _AlterarFormaDeParcelamento As AlterarFormaDeParcelamentoDao
    ''' <summary>
    ''' Updates the form of payment _ID; the values go to the DAO unchanged.
    ''' </summary>
    Function AlterarFormaDeParcelamento(ByVal _Valor As String, ByVal _Alias As String, ByVal _Dados As String, ByVal _Desab As Boolean, ByVal _ID As Integer) As Boolean
        Try
            _AlterarFormaDeParcelamento = New AlterarFormaDeParcelamentoDao
            ' The id goes last, after the four values, matching the order of the DAO method
            ' AlterarFormaParcelamento.
            Dim _retorno As Boolean = _AlterarFormaDeParcelamento.AlterarFormaParcelamento(_Valor, _Alias, _Dados, _Desab, _ID)
            ' Caught by the Catch below and rethrown as a new exception of the same type with its
            ' message.
            If _retorno = False Then Throw New AlterarFormaDeParcelamentoExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AlterarFormaDeParcelamentoExceptions(ex.Message)
        Finally
            _AlterarFormaDeParcelamento = Nothing
            GC.Collect()
        End Try
    End Function
End Class
