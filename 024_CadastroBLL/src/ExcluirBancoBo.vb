' Deletes a bank by CBco through ExcluirBancoDao; CBco is taken as a String here. Any failure,
' including a False result, is rethrown as ExcluirAPNExceptions.
Imports Cadastro.DAL

Public Class ExcluirBancoBo

    Private _ExcluirANP As ExcluirBancoDao

    Public Function ExcluirBanco(CBco As String) As Boolean

        Try
            _ExcluirANP = New ExcluirBancoDao

            Dim Ok = _ExcluirANP.ExcluirBanco(CBco)

            If Not Ok Then
                Throw New ExcluirAPNExceptions()
            End If

            Return Ok

        Catch ex As Exception
            Throw New ExcluirAPNExceptions(ex.Message)
        Finally
            _ExcluirANP = Nothing
            GC.Collect()
        End Try

    End Function

End Class
