' Saves the CLI_LOCAL entity held in the public _CLI_LOCAL field through a new
' AdicionarLocalCLienteDao. It returns True or throws AdicionarLocalClienteExceptions.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class AdicionarLocalClienteBo
    Dim _novoLocalCliente As AdicionarLocalCLienteDao
    Public _CLI_LOCAL As CLI_LOCAL
    Function AdicionarLocalCliente() As Boolean
        Try
            _novoLocalCliente = New AdicionarLocalCLienteDao
            ' The DAO takes its input from this field and not from an argument, so _CLI_LOCAL must
            ' be set before AdicionarLocalCliente runs.
            _novoLocalCliente._CLI_LOCAL = _CLI_LOCAL
            Dim _retorno As Boolean = _novoLocalCliente.AdicionarLocalCliente
            If _retorno = False Then Throw New AdicionarLocalClienteExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarLocalClienteExceptions(ex.Message)
        Finally
            _novoLocalCliente = Nothing
            GC.Collect()
        End Try
    End Function
End Class
