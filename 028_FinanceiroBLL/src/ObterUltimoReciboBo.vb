' Gets the last receipt number through Adicionar_ReciboDao.ObterUltimoRecibo and returns it only
' when positive. Failures surface as ObterUltimoIDContasAReceberExceptions.
Imports Financeiro.DAL

Public Class ObterUltimoReciboBo
    Dim _ultimo As Adicionar_ReciboDao
    Dim ultimo As Integer = 1
    Public Function ObterUltimoRecibo() As Integer
        Try
            _ultimo = New Adicionar_ReciboDao()
            ultimo = _ultimo.ObterUltimoRecibo
            ' A result of 0 or less throws here, is caught below and rethrown with the default
            ' exception message.
            If ultimo <= 0 Then
                Throw New ObterUltimoIDContasAReceberExceptions
            End If
            Return ultimo
        Catch ex As Exception
            Throw New ObterUltimoIDContasAReceberExceptions(ex.Message)
        Finally
            _ultimo = Nothing
            GC.Collect()
        End Try
    End Function
End Class
