' Deletes a client location described by the public _CLI_LOCAL entity. The caller sets the field,
' and ExcluirLocalCliente assigns it to a new DAO before running the deletion.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ExcluirLocalClienteBo
    Public _CLI_LOCAL As CLI_LOCAL
    Dim _ExcluirLocalCliente As ExcluirLocalClienteDao

    Function ExcluirLocalCliente() As Boolean

        Try
            _ExcluirLocalCliente = New ExcluirLocalClienteDao
            _ExcluirLocalCliente._CLI_LOCAL = _CLI_LOCAL

            Dim retorno As Boolean = _ExcluirLocalCliente.ExcluirLocalCliente()

            ' False is treated as failure. The Catch below rewraps this exception with its
            ' message.
            If retorno = False Then
                Throw New ExcluirLocalClienteExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirLocalClienteExceptions(ex.Message)
        Finally
            _ExcluirLocalCliente = Nothing
            GC.Collect()
        End Try
    End Function
End Class
