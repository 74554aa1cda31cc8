Imports Cadastro.DAL
Imports Key.Entidades

''' <summary>
''' Responsável pela rotina de alteração do cadastro de fornecedores
''' </summary>
Public Class AlterarFornecedorBo
    Dim _AlterarFornecedor As AlterarFornecedorDao
    Public _Pessoa As Pessoa
    Public _Fornecedor As Fornecedor
    Public _Cliente As Cliente
    ''' <summary>
    ''' Set _Pessoa, _Fornecedor and _Cliente before calling; they are handed to the DAO as they
    ''' stand.
    ''' </summary>
    Function AlterarFornecedor() As Boolean
        Try
            _AlterarFornecedor = New AlterarFornecedorDao
            _AlterarFornecedor._Pessoa = _Pessoa
            _AlterarFornecedor._Fornecedor = _Fornecedor
            _AlterarFornecedor._Cliente = _Cliente
            Dim _retorno As Boolean = _AlterarFornecedor.AlterarFornecedor
            If _retorno = False Then Throw New AlterarFornecedorExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AlterarFornecedorExceptions(ex.Message)
        Finally
            _AlterarFornecedor = Nothing
            GC.Collect()
        End Try
    End Function
End Class
