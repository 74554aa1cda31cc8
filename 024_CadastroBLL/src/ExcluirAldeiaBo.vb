' Deletes the aldeia with the given id via ExcluirAldeiaDao and reports any failure, a False
' result included, as ExcluirAnexosExceptions. The Dao field is cleared in Finally.
Imports Cadastro.DAL

Public Class ExcluirAldeiaBo

    Private _Excluir As ExcluirAldeiaDao

    Public Function ExcluirAldeia(id As Integer) As Boolean

        Try
            _Excluir = New ExcluirAldeiaDao

            Dim Ok = _Excluir.ExcluirAldeia(id)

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
