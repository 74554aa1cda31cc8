' Changes the status of a given product number through ObterUltimoProdutoDao. Each call creates a
' new DAO and releases it in Finally, where a garbage collection is also forced. A False result or
' any error reaches the caller as AlterarSituacaoUltimoNumeroUsadoProdutoExceptions.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class AlterarSituacaoUltimoNumeroUsadoProdutoBo
    Dim _AlterarSituacaoUltimoNumeroUsadoProduto As ObterUltimoProdutoDao


    Function AlterarSituacaoUltimoNumeroUsadoProduto(ByVal numero As String, ByVal status As Integer) As Boolean
        Try
            _AlterarSituacaoUltimoNumeroUsadoProduto = New ObterUltimoProdutoDao

            Dim retorno As Boolean = _AlterarSituacaoUltimoNumeroUsadoProduto.ModificoStatusUltimoNUmeroProduto(numero, status)

            ' The exception thrown here is caught by the Catch below and rethrown as a new
            ' instance carrying its message.
            If retorno = False Then
                Throw New AlterarSituacaoUltimoNumeroUsadoProdutoExceptions()
            End If

            Return retorno

        Catch ex As Exception
            Throw New AlterarSituacaoUltimoNumeroUsadoProdutoExceptions(ex.Message)
        Finally
            _AlterarSituacaoUltimoNumeroUsadoProduto = Nothing
            GC.Collect()
        End Try
    End Function
End Class
