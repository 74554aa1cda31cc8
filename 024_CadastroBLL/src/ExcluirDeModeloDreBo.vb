' Removes entries from a DRE model through ExcluirDeModeloDreDao, raising
' ExcluirDeModeloDreExceptions on a False result or any error.
Imports Cadastro.DAL

Public Class ExcluirDeModeloDreBo


    Private _ExcluirDeModeloDre As ExcluirDeModeloDreDao

    Public Function ExcluirDeModeloDre(Optional CConta As String = "", Optional ID_Matriz As Integer = 0, Optional ID_Padrao As Integer = 0, Optional id As Integer = 0) As Boolean
        Try
            _ExcluirDeModeloDre = New ExcluirDeModeloDreDao

            ' All four keys are optional and forwarded as given, so the Dao decides how CConta,
            ' ID_Matriz, ID_Padrao and id narrow the delete.
            Dim Ok = _ExcluirDeModeloDre.ExcluirDeModeloDre(CConta, ID_Matriz, ID_Padrao, id)
            If Not Ok Then
                Throw New ExcluirDeModeloDreExceptions()
            End If

            Return Ok

        Catch ex As Exception
            Throw New ExcluirDeModeloDreExceptions(ex.Message)
        Finally
            _ExcluirDeModeloDre = Nothing
            GC.Collect()
        End Try
    End Function

End Class
