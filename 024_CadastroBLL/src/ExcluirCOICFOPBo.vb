' Deletes a COICFOP entry by id via ExcluirCOICFOPDao, turning a False result or any Dao error
' into ExcluirAPNExceptions that keeps only the message.
Imports Cadastro.DAL

Public Class ExcluirCOICFOPBo

    Private _Excluir As ExcluirCOICFOPDao

    Public Function ExcluirCOICFOP(id As Integer) As Boolean

        Try
            _Excluir = New ExcluirCOICFOPDao

            Dim Ok = _Excluir.ExcluirCOICFOP(id)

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
