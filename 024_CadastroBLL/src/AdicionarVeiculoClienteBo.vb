Imports Cadastro.DAL
Imports Key.Entidades

''' <summary>
''' Responsável pela rotina de controle de cadastro de veiculos por clientes
''' </summary>
Public Class AdicionarVeiculoClienteBo
    ''' <summary>
    ''' Set both _CLI_VEIC and _Pessoa before the call; each goes to the DAO as it stands.
    ''' </summary>
    Dim _novoVeiculoCliente As AdicionarVeiculoClienteDao
    Public _CLI_VEIC As CLI_VEIC
    Public _Pessoa As Pessoa
    ''' <summary>
    ''' Inclui um novo veiculo por cliente
    ''' </summary>
    ''' <returns>Boolean</returns>
    Function AdicionarVeiculoCliente() As Boolean
        Try
            _novoVeiculoCliente = New AdicionarVeiculoClienteDao
            _novoVeiculoCliente._CLI_VEIC = _CLI_VEIC
            _novoVeiculoCliente._Pessoa = _Pessoa
            Dim _retorno As Boolean = _novoVeiculoCliente.AdicionarVeiculoCliente
            ' A False result raises AdicionarVeiculoClienteExceptions, so True is the only value
            ' returned.
            If _retorno = False Then Throw New AdicionarVeiculoClienteExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarVeiculoClienteExceptions(ex.Message)
        Finally
            _novoVeiculoCliente = Nothing
            GC.Collect()
        End Try
    End Function
End Class
