' Deletes a period by id through ExcluirPeriodosDao. Any failure, a False result included, reaches
' the caller as ExcluirAnexosExceptions carrying only the caught message.
Imports Cadastro.DAL

Public Class ExcluirPeriodosBo

    Private _Excluir As ExcluirPeriodosDao

    Public Function ExcluirPeriodos(id As Integer) As Boolean

        Try
            _Excluir = New ExcluirPeriodosDao

            Dim Ok = _Excluir.ExcluirPeriodos(id)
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
