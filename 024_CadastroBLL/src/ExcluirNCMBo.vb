' Deletes an NCM record by code. A False result from ExcluirNCMDao and any error in the Try both
' surface as ExcluirNCMExceptions.
Imports Cadastro.DAL
Public Class ExcluirNCMBo
    Dim _ExcluirNCM As ExcluirNCMDao

    Function ExcluirNCM(ByVal NCM As String) As Boolean

        Try
            _ExcluirNCM = New ExcluirNCMDao

            Dim retorno As Boolean = _ExcluirNCM.ExcluirNCM(NCM)
            If retorno = False Then
                Throw New ExcluirNCMExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirNCMExceptions(ex.Message)
        Finally
            _ExcluirNCM = Nothing
            GC.Collect()
        End Try
    End Function
End Class
