' Saves the CX_BANCO entity set on the public field through its data-layer object. Failures are
' raised as AdicionarCX_CAIXAExceptions rather than a bank-specific type.
Imports Key.Entidades
Imports Financeiro.DAL
Public Class AdicionarCX_BancoBO
    Dim _novoCaixa_Banco As AdicionarCX_BancoDao
    'Propriedades  
    Public _CX_BANCO As CX_BANCO
    'Métodos  
    Public Function AdicionarCX_BANCO() As Boolean
        Try
            _novoCaixa_Banco = New AdicionarCX_BancoDao
            _novoCaixa_Banco._CX_BANCO = _CX_BANCO
            Dim result = _novoCaixa_Banco.AdicionarCX_BANCO()
            If result = False Then
                Throw New AdicionarCX_CAIXAExceptions
            End If
            Return result
        Catch ex As Exception
            Throw New AdicionarCX_CAIXAExceptions(ex.Message)

        Finally
            ' Clearing here means _CX_BANCO must be set again before each call.
            _CX_BANCO = Nothing
            _novoCaixa_Banco = Nothing
            GC.Collect()
        End Try
    End Function
End Class
