Imports Financeiro.DAL

''' <summary>
''' Reads the safe's balance through ObtemSaldoAtualCofreDao. The value is returned and also kept
''' in VALORRESOULDADO, as the DAO does. Errors surface as ObterSaldoDisponivelGeralExceptions.
''' </summary>
Public Class ObtemSaldoAtualCofreBo

    Public VALORRESOULDADO As Double = Nothing

    Dim _Saldo As ObtemSaldoAtualCofreDao

    Public Function ObtemSaldoAtualCofre(Optional ByVal ATUAL As Boolean = True) As Double
        Try
            _Saldo = New ObtemSaldoAtualCofreDao
            VALORRESOULDADO = _Saldo.ObtemSaldoAtualCofre(ATUAL)

            Return VALORRESOULDADO
        Catch ex As Exception
            Throw New ObterSaldoDisponivelGeralExceptions(ex.Message)
        Finally
            _Saldo = Nothing
            GC.Collect()
        End Try
    End Function
End Class
