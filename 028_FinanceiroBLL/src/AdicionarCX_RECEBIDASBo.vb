' Saves the CX_RECEBIDAS entity from the public field through the data layer. A False result or
' any error becomes AdicionarCX_RECEBIDASExceptions with only the message kept.
Imports Key.Entidades
Imports Financeiro.DAL
Public Class AdicionarCX_RECEBIDASBo
    Dim _novoRecebidas As AdicionarCX_RECEBIDASDao
    'Propriedades  
    Public _CX_RECEBIDAS As CX_RECEBIDAS
    'Métodos  
    Public Function AdicionarCX_RECEBIDAS() As Boolean
        Try
            _novoRecebidas = New AdicionarCX_RECEBIDASDao
            _novoRecebidas._CX_Recebidas = _CX_RECEBIDAS
            Dim result = _novoRecebidas.AdicionarCX_RECEBIDAS()
            If result = False Then
                Throw New AdicionarCX_RECEBIDASExceptions
            End If
            Return result
        Catch ex As Exception
            Throw New AdicionarCX_RECEBIDASExceptions(ex.Message)

        Finally
            ' Both lines clear the DAO reference, and _CX_RECEBIDAS still holds its entity after
            ' the call.
            _novoRecebidas = Nothing

            _novoRecebidas = Nothing
            GC.Collect()
        End Try
    End Function
End Class
