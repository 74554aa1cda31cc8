' Removes a desligamento reason by id through DeletarMotivoDesligamentoDao. Failure, whether a
' False return or a Dao exception, is rethrown as ExcluirAPNExceptions, so the method either
' returns True or throws.
Imports Cadastro.DAL

Public Class DeletarMotivoDesligamentoBo

    Private _Excluir As DeletarMotivoDesligamentoDao

    Public Function DeletarMotivoDesligamento(id As Integer) As Boolean

        Try
            _Excluir = New DeletarMotivoDesligamentoDao

            Dim Ok = _Excluir.DeletarMotivoDesligamento(id)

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
