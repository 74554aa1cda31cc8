' Deletes the CX_FOlha entry with the given id through ExcluirCX_FOlhaDao. A False result is
' thrown and caught again, reaching the caller as ExcluirAPNExceptions.
Imports Cadastro.DAL

Public Class ExcluirCX_FOlhaBo

    Private _Excluir As ExcluirCX_FOlhaDao

    Public Function ExcluirCX_FOlha(id As Integer) As Boolean

        Try
            _Excluir = New ExcluirCX_FOlhaDao

            Dim Ok = _Excluir.ExcluirCX_FOlha(id)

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
