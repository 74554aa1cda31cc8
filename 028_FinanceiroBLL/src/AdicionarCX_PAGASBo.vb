' Saves the CX_PAGAS entity from the public field through the data layer. A False result or any
' error becomes AdicionarCX_PAGASExceptions.
Imports Key.Entidades
Imports Financeiro.DAL
Public Class AdicionarCX_PAGASBo
    Dim _novoPagas As AdicionarCX_PAGASDao
    'Propriedades  
    Public _CX_PAGAS As CX_PAGAS
    'Métodos  
    Public Function AdicionarCX_PAGAS() As Boolean
        Try
            _novoPagas = New AdicionarCX_PAGASDao
            _novoPagas._CX_Pagas = _CX_PAGAS
            Dim result = _novoPagas.AdicionarCX_PAGAS()
            If result = False Then
                Throw New AdicionarCX_PAGASExceptions
            End If
            Return result
        Catch ex As Exception
            Throw New AdicionarCX_PAGASExceptions(ex.Message)
        Finally
            ' Only the DAO reference is cleared, so _CX_PAGAS keeps its value after the call.
            _novoPagas = Nothing
            GC.Collect()
        End Try
    End Function
End Class
