' Deletes the aldeão with the given id through DeletarAldeaoDao. A False result or any Dao error
' reaches the caller as ExcluirAPNExceptions, with only the message kept.
Imports Cadastro.DAL

Public Class DeletarAldeaoBo

    Private _Excluir As DeletarAldeaoDao

    Public Function DeletarAldeao(id As Integer) As Boolean

        Try
            _Excluir = New DeletarAldeaoDao

            Dim Ok = _Excluir.DeletarAldeao(id)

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
