' Deletes a rain record by id through deletarchuvaDao, calling its Deletarchuva method, and
' rethrows a False result or any error as ExcluirAPNExceptions.
Imports Cadastro.DAL

Public Class deletarchuvaBo

    Private _Excluir As deletarchuvaDao

    Public Function deletarchuva(id As Integer) As Boolean

        Try
            _Excluir = New deletarchuvaDao

            Dim Ok = _Excluir.Deletarchuva(id)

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
