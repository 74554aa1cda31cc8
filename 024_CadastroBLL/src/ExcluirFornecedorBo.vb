' Deletes a supplier described by the public _pessoa entity. The caller sets the field, then calls
' ExcluirFornecedor, which assigns it to a new DAO's _Pessoa.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ExcluirFornecedorBo
    Public _pessoa As Pessoa
    Dim _ExcluirFornecedor As ExcluirFornecedorDao
    Function ExcluirFornecedor() As Boolean

        Try
            _ExcluirFornecedor = New ExcluirFornecedorDao
            _ExcluirFornecedor._Pessoa = _pessoa

            Dim retorno As Boolean = _ExcluirFornecedor.ExcluirFornecedor()

            ' False counts as failure. Both that case and any other error reach the caller as
            ' ExcluirFornecedorExceptions.
            If retorno = False Then
                Throw New ExcluirFornecedorExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirFornecedorExceptions(ex.Message)
        Finally
            _ExcluirFornecedor = Nothing
            GC.Collect()
        End Try
    End Function
End Class
