' Deletes the DRE standard with the given id via ExcluirPadraoDREDao and maps failure to
' ExcluirPadraoDREExceptions. A False result is thrown, caught again and rethrown with its default
' message.
Imports Cadastro.DAL

Public Class ExcluirPadraoDREBo

    Private _ExcluirDRE As ExcluirPadraoDREDao

    Public Function ExcluirPadraoDRE(id As Integer) As Boolean
        Try
            _ExcluirDRE = New ExcluirPadraoDREDao

            Dim Ok = _ExcluirDRE.ExcluirPadraoDRE(id)
            If Not Ok Then
                Throw New ExcluirPadraoDREExceptions()
            End If

            Return Ok

        Catch ex As Exception
            Throw New ExcluirPadraoDREExceptions(ex.Message)
        Finally
            _ExcluirDRE = Nothing
            GC.Collect()
        End Try
    End Function

End Class
