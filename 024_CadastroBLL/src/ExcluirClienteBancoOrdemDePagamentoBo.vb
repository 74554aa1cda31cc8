' Deletes a client-bank payment-order entry via ExcluirClienteBancoOrdemDePagamentoDao. The
' clientebancoID arrives as a String and is passed through without parsing. A False result or any
' error becomes ExcluirAPNExceptions.
Imports Cadastro.DAL

Public Class ExcluirClienteBancoOrdemDePagamentoBo

    Private _Excluir As ExcluirClienteBancoOrdemDePagamentoDao

    Public Function ExcluirClienteBancoOrdemDePagamento(clientebancoID As String) As Boolean

        Try
            _Excluir = New ExcluirClienteBancoOrdemDePagamentoDao

            Dim Ok = _Excluir.ExcluirClienteBancoOrdemDePagamento(clientebancoID)

            If Not Ok Then
                Throw New ExcluirAPNExceptions()
            End If

            Return Ok

        Catch ex As Exception
            Throw New ExcluirAPNExceptions(ex.Message)
        Finally
            _Excluir = Nothing
            GC.Collect()
        End Try


    End Function
End Class
