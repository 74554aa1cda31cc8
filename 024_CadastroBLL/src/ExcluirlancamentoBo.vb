' Deletes the lançamento with the given ID via Excluirlancamentodao, rethrowing a False result or
' any error as ExcluirAPNExceptions. The Dao field is then cleared and a collection forced.
Imports Cadastro.DAL

Public Class ExcluirlancamentoBo

    Private _Excluir As Excluirlancamentodao

    Public Function Excluirlancamento(ID As Integer) As Boolean

        Try
            _Excluir = New Excluirlancamentodao

            Dim Ok = _Excluir.Excluirlancamento(ID)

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
