' Deletes a product number through ObterUltimoProdutoDao, the same DAO class used by
' ObterUltimoProdutoBo and AlterarSituacaoUltimoNumeroUsadoProdutoBo. Each of these classes
' creates its own DAO instance.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ExcluirUltimoNumeroUsadoProdutoBo
    Dim _ExcluirUltimoNumeroUsadoProduto As ObterUltimoProdutoDao


    ''' <summary>
    ''' The number is taken as an Integer here, while the status change takes it as a String.
    ''' </summary>
    Function ExcluirUltimoNumeroUsadoProduto(ByVal numero As Integer) As Boolean
        Try
            _ExcluirUltimoNumeroUsadoProduto = New ObterUltimoProdutoDao

            Dim retorno As Boolean = _ExcluirUltimoNumeroUsadoProduto.ExcluirUltimoNumeroProduto(numero)

            ' A False result and any other error both reach the caller as
            ' ExcluirUltimoNumeroUsadoProdutoExceptions.
            If retorno = False Then
                Throw New ExcluirUltimoNumeroUsadoProdutoExceptions()
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirUltimoNumeroUsadoProdutoExceptions(ex.Message)
        Finally
            _ExcluirUltimoNumeroUsadoProduto = Nothing
            GC.Collect()
        End Try
    End Function
End Class
