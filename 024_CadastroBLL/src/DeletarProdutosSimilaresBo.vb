' Deletes a similar-products entry by id through DeletarProdutosSimilaresdao. Failures, a False
' return included, are reported as ExcluirAnexosExceptions, so callers must catch that type;
' otherwise the method returns True.
Imports Cadastro.DAL

Public Class DeletarProdutosSimilaresBo

    Private _Excluir As DeletarProdutosSimilaresdao

    Public Function DeletarProdutosSimilares(id As Integer) As Boolean

        Try
            _Excluir = New DeletarProdutosSimilaresdao

            Dim Ok = _Excluir.DeletarProdutosSimilares(id)

            If Not Ok Then
                Throw New ExcluirAnexosExceptions()
            End If

            Return Ok

        Catch ex As Exception
            Throw New ExcluirAnexosExceptions(ex.Message)
        Finally
            _Excluir = Nothing
            GC.Collect()
        End Try


    End Function
End Class
