Imports Cadastro.DAL
Imports Key.Entidades

''' <summary>
''' Responsável pela rotina de cadastro de novos funcionários
''' </summary>
Public Class AdicionarFuncionarioBo
    ''' <summary>
    ''' _Pessoa, _Funcionario and _Cliente must be set before AdicionarFuncionario; they pass to the
    ''' DAO as they stand.
    ''' </summary>
    Dim _novoFuncionario As AdicionarFuncionarioDao
    Public _Pessoa As Pessoa
    Public _Funcionario As Funcionario
    Public _Cliente As Cliente

    ''' <summary>
    ''' Adiciona um novo funcionário a base de dados
    ''' </summary>
    Function AdicionarFuncionario() As Boolean
        Try
            _novoFuncionario = New AdicionarFuncionarioDao
            _novoFuncionario._Pessoa = _Pessoa
            _novoFuncionario._Funcionario = _Funcionario
            _novoFuncionario._Cliente = _Cliente
            Dim _retorno As Boolean = _novoFuncionario.AdicionarFuncionario
            ' Failures, including a False result, surface as AdicionarNovoFuncionarioExceptions;
            ' otherwise the method returns True.
            If _retorno = False Then Throw New AdicionarNovoFuncionarioExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarNovoFuncionarioExceptions(ex.Message)
        Finally
            _novoFuncionario = Nothing
            GC.Collect()
        End Try
    End Function
End Class
