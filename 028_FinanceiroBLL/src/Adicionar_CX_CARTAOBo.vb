' Saves the CX_CARTAO entity from the public field through the data layer. Errors reuse
' AdicionarCX_CAIXAExceptions, so catch that type for card failures.
Imports Key.Entidades
Imports Financeiro.DAL

Public Class Adicionar_CX_CARTAOBo
    Dim _novoCaixa_Cartao As Adicionar_CX_CARTAODao
    'Propriedades  
    Public _CX_CArtao As CX_CARTAO
    'Métodos  
    Public Function AdicionarCX_CARTAO() As Boolean
        Try
            _novoCaixa_Cartao = New Adicionar_CX_CARTAODao
            _novoCaixa_Cartao._CX_CArtao = _CX_CArtao
            Dim result = _novoCaixa_Cartao.AdicionarCX_CARTAO()
            If result = False Then
                Throw New AdicionarCX_CAIXAExceptions
            End If
            Return result
        Catch ex As Exception
            Throw New AdicionarCX_CAIXAExceptions(ex.Message)

        Finally
            ' The entity is cleared after each call and must be reassigned before the next.
            _CX_CArtao = Nothing
            _novoCaixa_Cartao = Nothing
            GC.Collect()
        End Try
    End Function
End Class
