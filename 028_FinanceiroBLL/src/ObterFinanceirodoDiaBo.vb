' Fetches the daily financial chart data as a DataSet from a fresh ObterFinanceirodoDiaDao. A
' Nothing result, or any exception, reaches the caller as ObterFinanceirodoDiaExceptions carrying
' the message only. The Finally block clears the DAO and forces GC.Collect on both paths.
Imports Financeiro.DAL

Public Class ObterFinanceirodoDiaBo

    Private _FinanceiroDia As ObterFinanceirodoDiaDao

    Dim financeiro As New DataSet()

    Public Function ObterFinanceiroDiaGraficos() As DataSet


        Try

            _FinanceiroDia = New ObterFinanceirodoDiaDao()
            financeiro = _FinanceiroDia.ObterFinanceiroDiaGraficos

            If financeiro Is Nothing Then
                Throw New ObterFinanceirodoDiaExceptions()
            End If

            Return financeiro
        Catch ex As Exception
            Throw New ObterFinanceirodoDiaExceptions(ex.Message)
        Finally
            _FinanceiroDia = Nothing
            GC.Collect()
        End Try

    End Function

End Class
