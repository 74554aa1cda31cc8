Imports Cadastro.DAL
Imports Key.Entidades

''' <summary>
''' Responsável pela rotina de cadastro de novos fornecedores
''' </summary>
Public Class AdicionarFornecedorBo
    ''' <summary>
    ''' _Pessoa, _Fornecedor and _Cliente must all be set before the call; each is handed to the DAO
    ''' as it stands.
    ''' </summary>
    Dim _novoFornecedor As AdicionarFornecedorDao
    Public _Pessoa As Pessoa
    Public _Fornecedor As Fornecedor
    Public _Cliente As Cliente
    ''' <summary>
    ''' Adiciona um novo fornecedor na base de dados
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks>Retorna um valor booleano indicando sucesso ou erro no cadastro</remarks>
    Function AdicionarFornecedor() As Boolean
        Try
            _novoFornecedor = New AdicionarFornecedorDao
            _novoFornecedor._Pessoa = _Pessoa
            _novoFornecedor._Fornecedor = _Fornecedor
            _novoFornecedor._Cliente = _Cliente
            Dim _retorno As Boolean = _novoFornecedor.AdicionaNovoFornecedor
            ' Errors arrive only as AdicionarFornecedorExceptions, so the value returned is always
            ' True.
            If _retorno = False Then Throw New AdicionarFornecedorExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarFornecedorExceptions(ex.Message)
        Finally
            _novoFornecedor = Nothing
            GC.Collect()
        End Try
    End Function
End Class
