' Deletes a grouped-products entry by id through DeletarProdutosAgrupadosDao. The Dao is created
' for each call, then released with a forced garbage collection in Finally, and failures surface
' as ExcluirAPNExceptions.
Imports Cadastro.DAL

Public Class DeletarProdutosAgrupadosBo

    Private _Excluir As DeletarProdutosAgrupadosDao

    Public Function DeletarProdutosAgrupados(id As Integer) As Boolean

        Try
            _Excluir = New DeletarProdutosAgrupadosDao

            Dim Ok = _Excluir.DeletarProdutosAgrupados(id)

            If Not Ok Then
                Throw New ExcluirAPNExceptions()
            End If

            Return Ok

        Catch ex As Exception
            Throw New ExcluirAPNExceptions(ex.Message)
        Finally
            _Excluir = Nothing
            GC.Collect()
        End Try


    End Function
End Class
