' Records a receipt by forwarding its text fields and optional adjustment amounts to the data
' layer unchanged. A False result or any error surfaces as Adicionar_ReciboExceptions, carrying
' only the message.
Imports Key.Entidades
Imports Financeiro.DAL
Public Class Adicionar_ReciboBo
    Dim _nova As Adicionar_ReciboDao
#Region "Métodos"
    ''' <summary>
    ''' Valor, Data and Extenso are strings passed through as typed. juros, descontos, despesas and
    ''' valor1 are Doubles that default to 0, so omitting them records no interest, discount or
    ''' expense. No arithmetic ties Valor to these amounts here.
    ''' </summary>
    Public Function Adicionar_Recibo(ByVal Doc As String, _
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
                                     Optional ByVal valor1 As Double = 0 _
                                    ) _
                            As Boolean
        Try
            _nova = New Adicionar_ReciboDao
            ' Arguments are positional, so their order must match the DAO parameters.
            Dim result = _nova.Adicionar_Recibo(Doc, Tipo, Data, CEmit, NClifor, CPF, Ende, Valor, Cheque, Banco, Agencia, Extenso, Ref, juros, descontos, despesas, valor1)
            If result = False Then
                Throw New Adicionar_ReciboExceptions
            End If
            Return result
        Catch ex As Exception
            Throw New Adicionar_ReciboExceptions(ex.Message)
        Finally
            _nova = Nothing
            GC.Collect()
        End Try
    End Function
#End Region

End Class
