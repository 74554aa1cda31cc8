Imports Cadastro.DAL
Imports Key.Entidades

''' <summary>
''' Responsável pela rotina de controle de cadastro de clientes
''' </summary>
Public Class AdicionarClienteBo
    ''' <summary>
    ''' Set _Pessoa and _Cliente before calling AdicionarCliente; they are handed to the DAO as they
    ''' stand.
    ''' </summary>
    Dim _novoCliente As AdicionarClienteDao
    Public _Pessoa As Pessoa
    Public _Cliente As Cliente
    ''' <summary>
    ''' Inclui um novo cliente na base
    ''' </summary>
    Function AdicionarCliente() As Boolean
        Try
            _novoCliente = New AdicionarClienteDao
            _novoCliente._Pessoa = _Pessoa
            _novoCliente._Cliente = _Cliente
            Dim _retorno As Boolean = _novoCliente.AdicionarCliente
            ' A False result is raised here, so callers only ever see True.
            If _retorno = False Then Throw New AdicionarClienteExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarClienteExceptions(ex.Message)
        Finally
            _novoCliente = Nothing
            GC.Collect()
        End Try
    End Function
End Class
