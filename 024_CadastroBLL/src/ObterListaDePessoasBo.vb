' Fetches a list of person strings through the data-access object, passing the type filter and
' all-records flag straight through, and turns a missing list or any error into
' ObterListaDePessoasExceptions.
Imports Cadastro.DAL

Public Class ObterListaDePessoasBo

    Private _ListaPessoas As ObterListaDePessoasDao

    Public Function ObterListaDePessoas(Optional ByVal Tipo As String = "",
                                        Optional ByVal Todos As Boolean = True) As List(Of String)
        Try
            _ListaPessoas = New ObterListaDePessoasDao
            Dim ListaPessoas As List(Of String) = _ListaPessoas.ObterListaDePessoas(Tipo, Todos)

            If ListaPessoas Is Nothing Then
                Throw New ObterListaDePessoasExceptions
            End If
            Return ListaPessoas
        Catch ex As Exception
            ' The exception thrown for a Nothing list is also caught here and rethrown with its
            ' message.
            Throw New ObterListaDePessoasExceptions(ex.Message)
        Finally
            ' Runs on success and failure alike, releasing the DAO before forcing a collection.
            _ListaPessoas = Nothing
            GC.Collect()
        End Try
    End Function
End Class
