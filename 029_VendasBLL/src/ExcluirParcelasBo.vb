' Deletes through ExcluirParcelasDao using only Doc as the key. A False result or any error
' becomes ExcluirParcelasExceptions.
Imports Vendas.DAL

Public Class ExcluirParcelasBo


    Dim _ExcluirParcelas As ExcluirParcelasDao


    Function ExcluirParcelas(ByVal Doc As String) As Boolean

        Try

            _ExcluirParcelas = New ExcluirParcelasDao

            Dim excluido As System.Boolean

            excluido = _ExcluirParcelas.ExcluirParcelas(Doc)

            If excluido = False Then
                Throw New ExcluirParcelasExceptions

            Else
                Return excluido

            End If

        Catch ex As Exception
            Throw New ExcluirParcelasExceptions(ex.Message)
        Finally
            ' The field is cleared on every exit path, and GC.Collect then forces a full
            ' collection on each call.
            _ExcluirParcelas = Nothing
            GC.Collect()
        End Try

    End Function
End Class
