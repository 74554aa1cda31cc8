' Deletes a client vehicle described by the public _CLI_VEIC entity. The caller sets the field,
' then ExcluirVeiculoCliente assigns it to a new ExcluirVeiculoDao and calls ExcluirVeiculCliente.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ExcluirVeiculoClienteBo
    Public _CLI_VEIC As CLI_VEIC
    Dim _ExcluirVeiculoCliente As ExcluirVeiculoDao
    Function ExcluirVeiculoCliente() As Boolean

        Try
            _ExcluirVeiculoCliente = New ExcluirVeiculoDao
            _ExcluirVeiculoCliente._CLI_VEIC = _CLI_VEIC

            Dim retorno As Boolean = _ExcluirVeiculoCliente.ExcluirVeiculCliente()

            ' False counts as failure. The Catch below rewraps this exception with its message.
            If retorno = False Then
                Throw New ExcluirVeiculoClienteExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirVeiculoClienteExceptions(ex.Message)
        Finally
            _ExcluirVeiculoCliente = Nothing
            GC.Collect()
        End Try
    End Function
End Class
