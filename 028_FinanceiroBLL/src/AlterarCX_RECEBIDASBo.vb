Imports Financeiro.DAL

''' <summary>
''' Changes DMov, Doc and CBco of a receipt through AlterarCX_RECEBIDASDao. Errors surface as
''' AlterarCX_RecebidasExceptions.
''' </summary>
Public Class AlterarCX_RECEBIDASBo

    Dim _AlterarCX_RECEBIDAS As AlterarCX_RECEBIDASDao

    Public Function AlterarCX_RECEBIDAS(ByVal id As Integer, ByVal DMov As Date?, Optional ByVal Doc As String = "", Optional ByVal CBco As Integer = 0) As Boolean
        Try
            _AlterarCX_RECEBIDAS = New AlterarCX_RECEBIDASDao

            AlterarCX_RECEBIDAS = _AlterarCX_RECEBIDAS.AlterarCX_Recebidas(id, DMov, Doc, CBco)

        Catch ex As Exception
            Throw New AlterarCX_RecebidasExceptions(ex.Message)
        Finally
            _AlterarCX_RECEBIDAS = Nothing
            GC.Collect()
        End Try
    End Function
End Class
