' Deletes an ANP record by its CANP code. A False result from ExcluirANPDao counts as failure, and
' every error raised in the Try is rethrown as ExcluirAPNExceptions.
Imports Cadastro.DAL
Public Class ExcluirANPBo
    Dim _ExcluirANP As ExcluirANPDao

    Function ExcluirANP(ByVal CANP As String) As Boolean

        Try
            _ExcluirANP = New ExcluirANPDao

            Dim retorno As Boolean = _ExcluirANP.ExcluirANP(CANP)
            If retorno = False Then
                Throw New ExcluirAPNExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirAPNExceptions(ex.Message)
        Finally
            _ExcluirANP = Nothing
            GC.Collect()
        End Try
    End Function
End Class
