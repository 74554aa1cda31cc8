' Hands a receipt's fields to the data layer in one call and returns its Boolean. A new DAO is
' made on each call and released in Finally, and failures are rewrapped by their message.
Imports Financeiro.DAL

''' <summary>
''' Updates receipt Doc through Alterar_ReciboDao, with the same arguments as Adicionar_ReciboBo.
''' Errors surface as Alterar_ReciboExceptions.
''' </summary>
Public Class Alterar_ReciboBo

    Dim _Alterar As Alterar_ReciboDao

    ''' <summary>
    ''' Data, Valor and the bank fields come in as text, so any formatting or parsing belongs to the
    ''' caller or the DAO. Only juros, descontos, despesas and valor1 are numeric, and each is 0
    ''' when left out.
    ''' </summary>
    Public Function Alterar_Recibo(ByVal Doc As String, _
                                   ByVal Tipo As String, _
                                   ByVal Data As String, _
                                   ByVal CEmit As String, _
                                   ByVal NClifor As String, _
                                   ByVal CPF As String, _
                                   ByVal Ende As String, _
                                   ByVal Valor As String, _
                                   ByVal Cheque As String, _
                                   ByVal Banco As String, _
                                   ByVal Agencia As String, _
                                   ByVal Extenso As String, _
                                   ByVal Ref As String, _
                                   Optional ByVal juros As Double = 0, _
                                   Optional ByVal descontos As Double = 0, _
                                   Optional ByVal despesas As Double = 0, _
                                   Optional ByVal valor1 As Double = 0) As Boolean
        Try
            _Alterar = New Alterar_ReciboDao

            ' Doc leads the list, and all seventeen values keep their declared order.
            Alterar_Recibo = _Alterar.Alterar_Recibo(Doc, Tipo, Data, CEmit, NClifor, CPF, Ende, Valor, Cheque, Banco, Agencia, Extenso, Ref, juros, descontos, despesas, valor1)

        Catch ex As Exception
            Throw New Alterar_ReciboExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
