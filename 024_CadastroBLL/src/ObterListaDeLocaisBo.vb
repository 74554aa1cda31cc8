' Gets a list of strings for client code CClifor, which defaults to 0, from a new
' ObterListaDeLocaisDao. A Nothing list or any error is raised as ObterListaDeLocaisExceptions.
' Finally releases the DAO and forces a garbage collection.
Imports Cadastro.DAL

Public Class ObterListaDeLocaisBo

    Private _ListaLocaisAs As ObterListaDeLocaisDao

    Public Function ObterListaDeLocais(Optional ByVal CClifor As Integer = 0) As List(Of String)
        Try
            _ListaLocaisAs = New ObterListaDeLocaisDao
            Dim ListaLocaisAs As List(Of String) = _ListaLocaisAs.ObterListaDeLocais(CClifor)

            If ListaLocaisAs Is Nothing Then
                Throw New ObterListaDeLocaisExceptions
            End If
            Return ListaLocaisAs
        Catch ex As Exception
            Throw New ObterListaDeLocaisExceptions(ex.Message)
        Finally
            _ListaLocaisAs = Nothing
            GC.Collect()
        End Try
    End Function
End Class
