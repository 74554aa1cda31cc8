' Forwards the given id to ExcluirOrdemDePagamentoDao and returns its Boolean result; the public
' _APagar field plays no part in the call. Failures become ExcluirApagarExceptions with the
' original message.
Imports Financeiro.DAL
Imports Key.Entidades

Public Class ExcluirOrdemDePagamentoBo

    Public _APagar As Apagar

    Dim _Excluir As ExcluirOrdemDePagamentoDao

    Public Function ExcluirOrdemDePagamento(ByVal id As Integer) As Boolean

        Try
            _Excluir = New ExcluirOrdemDePagamentoDao
            ExcluirOrdemDePagamento = _Excluir.ExcluirOrdemDePagamento(id)

        Catch ex As Exception
            Throw New ExcluirApagarExceptions(ex.Message)
        Finally
            _Excluir = Nothing
            GC.Collect()
        End Try
    End Function
End Class
