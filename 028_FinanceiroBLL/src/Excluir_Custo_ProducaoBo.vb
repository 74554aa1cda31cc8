' Forwards the given id to Excluir_Custo_ProducaoDao and returns its Boolean result. Failures are
' rethrown as ExcluirAreceberExceptions carrying only the original message, not a type of their
' own.
Imports Financeiro.DAL
Public Class Excluir_Custo_ProducaoBo

    Dim _Excluir As Excluir_Custo_ProducaoDao

    Public Function Excluir_Custo_Producao(ByVal id As Integer) As Boolean

        Try
            _Excluir = New Excluir_Custo_ProducaoDao
            Excluir_Custo_Producao = _Excluir.Excluir_Custo_Producao(id)

        Catch ex As Exception
            Throw New ExcluirAreceberExceptions(ex.Message)
        Finally
            _Excluir = Nothing
            GC.Collect()
        End Try
    End Function
End Class
