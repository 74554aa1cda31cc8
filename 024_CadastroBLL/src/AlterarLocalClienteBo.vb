' Hands the customer location in _CLI_LOCAL to a new AlterarLocalClienteDao and turns its answer
' into True or an exception.
Imports Cadastro.DAL
Imports Key.Entidades

Public Class AlterarLocalClienteBo
    Dim _AlterarLocalCliente As AlterarLocalClienteDao
    Public _CLI_LOCAL As CLI_LOCAL
    ''' <summary>
    ''' Set _CLI_LOCAL before calling. Every failure surfaces as AlterarLocalClienteExceptions.
    ''' </summary>
    Function AlterarLocalCliente() As Boolean
        Try
            _AlterarLocalCliente = New AlterarLocalClienteDao
            ' Assigned before the call because the DAO reads the location from its field.
            _AlterarLocalCliente._CLI_LOCAL = _CLI_LOCAL
            Dim _retorno As Boolean = _AlterarLocalCliente.AlterarLocalCliente()
            If _retorno = False Then Throw New AlterarLocalClienteExceptions
            ' Only True reaches this return.
            Return _retorno
        Catch ex As Exception
            Throw New AlterarLocalClienteExceptions(ex.Message)
        Finally
            _AlterarLocalCliente = Nothing
            GC.Collect()
        End Try
    End Function
End Class
