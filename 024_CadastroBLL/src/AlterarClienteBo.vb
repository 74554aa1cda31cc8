Imports Cadastro.DAL
Imports Key.Entidades

''' <summary>
''' Responsável pela rotina de alteração do cadastro de clientes
''' </summary>
Public Class AlterarClienteBo
    Dim _AlterarCliente As AlterarClienteDao
    Public _Pessoa As Pessoa
    Public _Cliente As Cliente
    ''' <summary>
    ''' Set _Pessoa and _Cliente before calling; they are handed to the DAO as they stand.
    ''' </summary>
    Function AlterarCliente() As Boolean
        Try
            _AlterarCliente = New AlterarClienteDao
            _AlterarCliente._Pessoa = _Pessoa
            _AlterarCliente._Cliente = _Cliente
            Dim _retorno As Boolean = _AlterarCliente.AlterarCliente
            If _retorno = False Then Throw New AlterarClienteExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AlterarClienteExceptions(ex.Message)
        Finally
            _AlterarCliente = Nothing
            GC.Collect()
        End Try
    End Function
End Class
