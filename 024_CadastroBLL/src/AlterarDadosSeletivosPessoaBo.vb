' Passes a person's record, with its customer, supplier and employee parts, to a new
' AlterarDadosSeletivosPessoaDao in one call, returning True or throwing.
Imports Cadastro.DAL
Imports Key.Entidades

Public Class AlterarDadosSeletivosPessoaBo
    Dim _AlterarDadosSeletivosPessoa As AlterarDadosSeletivosPessoaDao
    Public _Pessoa As Pessoa
    Public _Funcionario As Funcionario
    Public _Fornecedor As Fornecedor
    Public _Cliente As Cliente
    ''' <summary>
    ''' Set _Pessoa, _Cliente, _Fornecedor and _Funcionario before calling; all four go to the data
    ''' layer together. Every failure surfaces as AlterarDadosSeletivosPessoaExceptions.
    ''' </summary>
    Function AlterarDadosSeletivosPessoa() As Boolean
        Try
            _AlterarDadosSeletivosPessoa = New AlterarDadosSeletivosPessoaDao
            ' The four references are assigned before the call because the DAO reads them from its
            ' fields. A part left as Nothing reaches the DAO as Nothing.
            _AlterarDadosSeletivosPessoa._Pessoa = _Pessoa
            _AlterarDadosSeletivosPessoa._Funcionario = _Funcionario
            _AlterarDadosSeletivosPessoa._Fornecedor = _Fornecedor
            _AlterarDadosSeletivosPessoa._Cliente = _Cliente
            Dim bln As Boolean = _AlterarDadosSeletivosPessoa.AlterarDadosSeletivosPessoa()
            ' Caught below and rethrown with its message, as any DAO exception is.
            If bln = False Then Throw New AlterarDadosSeletivosPessoaExceptions
            Return bln
        Catch ex As Exception
            Throw New AlterarDadosSeletivosPessoaExceptions(ex.Message)
        Finally
            _AlterarDadosSeletivosPessoa = Nothing
            GC.Collect()
        End Try
    End Function
End Class
