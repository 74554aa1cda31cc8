' Saves the CX_CHEQUE entity from the public field through the data layer. Errors reuse
' AdicionarCX_CAIXAExceptions, so callers must catch that type for cheque failures.
Imports Key.Entidades
Imports Financeiro.DAL
Public Class AdicionarCX_CHEQUEBo
    Dim _novoCaixa_Cheque As AdicionarCX_CHEQUEDao
    'Propriedades  
    Public _CX_CHEQUE As CX_CHEQUE
    'Métodos  
    Public Function AdicionarCX_CHEQUE() As Boolean
        Try
            _novoCaixa_Cheque = New AdicionarCX_CHEQUEDao
            _novoCaixa_Cheque._CX_CHEQUE = _CX_CHEQUE
            Dim result = _novoCaixa_Cheque.AdicionarCX_CHEQUE()
            If result = False Then
                Throw New AdicionarCX_CAIXAExceptions
            End If
            Return result
        Catch ex As Exception
            Throw New AdicionarCX_CAIXAExceptions(ex.Message)

        Finally
            ' The entity is cleared after each call and must be reassigned before the next.
            _CX_CHEQUE = Nothing
            _novoCaixa_Cheque = Nothing
            GC.Collect()
        End Try
    End Function
End Class
