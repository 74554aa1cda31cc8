' Saves the CX_CAIXA entity from the public field through the data layer. The method returns only
' True, because a False result or any error becomes AdicionarCX_CAIXAExceptions.
Imports Key.Entidades
Imports Financeiro.DAL
Public Class AdicionarCX_CAIXABo
    Dim _novoCaixa As AdicionarCX_CAIXADao
    'Propriedades  
    Public _CX_CAIXA As CX_CAIXA
    'Métodos  
    Public Function AdicionarCX_CAIXA() As Boolean
        Try
            _novoCaixa = New AdicionarCX_CAIXADao
            _novoCaixa._CX_CAIXA = _CX_CAIXA
            Dim result = _novoCaixa.AdicionarCX_CAIXA()
            If result = False Then
                Throw New AdicionarCX_CAIXAExceptions
            End If
            Return result
        Catch ex As Exception
            Throw New AdicionarCX_CAIXAExceptions(ex.Message)

        Finally
            ' Clears the entity and DAO, then runs a full blocking garbage collection on every
            ' call.
            _CX_CAIXA = Nothing
            _novoCaixa = Nothing
            GC.Collect()
        End Try
    End Function
End Class
