' Deletes a talão sheet by id through ExcluirFolhaTalaoDao, reporting a False result or any Dao
' error as ExcluirAPNExceptions, so the method returns only True.
Imports Cadastro.DAL

Public Class ExcluirFolhaTalaoBo

    Private _Excluir As ExcluirFolhaTalaoDao

    Public Function ExcluirFolhaTalao(id As Integer) As Boolean

        Try
            _Excluir = New ExcluirFolhaTalaoDao

            Dim Ok = _Excluir.ExcluirFolhaTalao(id)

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
