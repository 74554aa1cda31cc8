Imports Financeiro.DAL

''' <summary>
''' Changes DMov, Doc and CBco of a payment through AlterarCX_PAGASDao. Errors surface as
''' AlterarCX_RecebidasExceptions, as the payment deletes use the receivable types.
''' </summary>
Public Class AlterarCX_PAGASBo

    Dim _AlterarCX_PAGAS As AlterarCX_PAGASDao

    Public Function AlterarCX_PAGAS(ByVal id As Integer, ByVal DMov As Date?, Optional ByVal Doc As String = "", Optional ByVal CBco As Integer = 0) As Boolean
        Try
            _AlterarCX_PAGAS = New AlterarCX_PAGASDao

            AlterarCX_PAGAS = _AlterarCX_PAGAS.AlterarCX_PAGAS(id, DMov, Doc, CBco)

        Catch ex As Exception
            Throw New AlterarCX_RecebidasExceptions(ex.Message)
        Finally
            _AlterarCX_PAGAS = Nothing
            GC.Collect()
        End Try
    End Function
End Class
