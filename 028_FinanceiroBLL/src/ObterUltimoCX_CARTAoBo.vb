' Reads the last cartao number from ObterUltimoCX_CARTAoDao and returns it only when positive.
' Every failure surfaces as ObterUltimoIDContasAReceberExceptions.
Imports Financeiro.DAL

Public Class ObterUltimoCX_CARTAoBo
    Dim _ultimo As ObterUltimoCX_CARTAoDao
    Dim ultimo As Integer = 1
    Public Function ObterUltimoCX_CArtao() As Integer
        Try
            _ultimo = New ObterUltimoCX_CARTAoDao()
            ultimo = _ultimo.ObterUltimoCX_CArtao
            ' The throw is inside the Try, so it is caught below and rewrapped; for example, a DAO
            ' result of 0 reaches the caller as the exception type's default message.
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
