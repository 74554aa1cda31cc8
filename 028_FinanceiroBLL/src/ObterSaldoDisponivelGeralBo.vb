' Returns the overall available balance up to a given date as a DataSet from a new
' ObterSaldoDisponivelGeralDao. A Nothing result, or any error, becomes
' ObterSaldoDisponivelGeralExceptions with the message only.
Imports Financeiro.DAL

Public Class ObterSaldoDisponivelGeralBo

    Private _ObterSaldoDisponivelGeral As ObterSaldoDisponivelGeralDao

    Dim dtValor As New DataSet


    ''' <summary>
    ''' AteAData is required, unlike most filters in these wrappers, and cbco defaults to 0.
    ''' </summary>
    Public Function ObterSaldoDisponivelGeral(AteAData As Date, Optional cbco As Integer = 0) As DataSet

        Try

            _ObterSaldoDisponivelGeral = New ObterSaldoDisponivelGeralDao()
            dtValor = _ObterSaldoDisponivelGeral.ObterSaldoDisponivelGeral(AteAData, cbco)

            If dtValor Is Nothing Then
                Throw New ObterSaldoDisponivelGeralExceptions()
            End If

            Return dtValor
        Catch ex As Exception
            Throw New ObterSaldoDisponivelGeralExceptions(ex.Message)
        Finally
            _ObterSaldoDisponivelGeral = Nothing
            GC.Collect()
        End Try

    End Function

End Class
