Imports Key.Entidades
Imports Financeiro.DAL

''' <summary>
''' Updates a payable through AlterarAPagarDao. A False from the data layer reaches the caller as
''' False; errors surface as AdicionarAPagarExceptions, carrying only the message.
''' </summary>
Public Class AlterarAPagarBo

    Public _Apagar As Apagar

    Dim _AlterarAPagar As AlterarAPagarDao

    Public Function AlterarAPagar() As Boolean
        Try
            _AlterarAPagar = New AlterarAPagarDao
            _AlterarAPagar._Apagar = _Apagar

            AlterarAPagar = _AlterarAPagar.AlterarAPagar()

        Catch ex As Exception
            Throw New AdicionarAPagarExceptions(ex.Message)
        Finally
            _AlterarAPagar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
