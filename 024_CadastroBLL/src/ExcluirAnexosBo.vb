' Removes an attachment identified by caminho and Doc through ExcluirAnexosDao, with both values
' passed unchanged. Failures surface as ExcluirAnexosExceptions, so the method returns True or
' throws.
Imports Cadastro.DAL

Public Class ExcluirAnexosBo

    Private _ExcluirAnexo As ExcluirAnexosDao

    Public Function ExcluirAnexos(caminho As String, Doc As String) As Boolean

        Try

            _ExcluirAnexo = New ExcluirAnexosDao

            Dim Ok = _ExcluirAnexo.ExcluirAnexos(caminho, Doc)

            If Not Ok Then
                Throw New ExcluirAnexosExceptions
            End If

            Return Ok

        Catch ex As Exception
            Throw New ExcluirAnexosExceptions(ex.Message)
        Finally
            _ExcluirAnexo = Nothing
            GC.Collect()
        End Try

    End Function
End Class
