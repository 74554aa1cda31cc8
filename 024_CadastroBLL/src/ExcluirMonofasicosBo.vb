' Deletes monofasicos data for an NCM code through a DAO created for each call. A False result or
' any error reaches the caller as ExcluirMonofasicosExceptions.
Imports Cadastro.DAL
Public Class ExcluirMonofasicosBo
    Dim _ExcluirMonofasicos As ExcluirMonofasicosDao

    Function ExcluirMonofasicos(ByVal oNCM As String) As Boolean

        Try
            _ExcluirMonofasicos = New ExcluirMonofasicosDao

            Dim retorno As Boolean = _ExcluirMonofasicos.ExcluirMonofasicos(oNCM)
            If retorno = False Then
                Throw New ExcluirMonofasicosExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirMonofasicosExceptions(ex.Message)
        Finally
            ' Runs on every exit: the DAO reference is cleared and a garbage collection is forced.
            _ExcluirMonofasicos = Nothing
            GC.Collect()
        End Try
    End Function
End Class
