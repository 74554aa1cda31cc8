' Wraps one DAO query that can be filtered by a date and returns its DataTable. A Nothing result
' or any error becomes ObterEventosNFeExceptions with only the message kept.
Imports Vendas.DAL
Public Class ObterGraficoClassCOI_Linhas_Ano_Mes_DiaBo
    Private _ObterDados As ObterGraficoClassCOI_Linhas_Ano_Mes_DiaDao
    Private relacao As New DataTable
    Function ObterGraficoClassCOI_Linhas_Ano_Mes_Dia(Optional ByVal dataParametro As Nullable(Of DateTime) = Nothing) As DataTable
        Try
            _ObterDados = New ObterGraficoClassCOI_Linhas_Ano_Mes_DiaDao
            relacao = _ObterDados.ObterGraficoClassCOI_Linhas_Ano_Mes_Dia(dataParametro)
            If relacao Is Nothing Then
                Throw New ObterEventosNFeExceptions
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterEventosNFeExceptions(ex.Message)
        Finally
            ' Clearing the field here does not affect the caller, because Return has already
            ' evaluated relacao before Finally runs.
            relacao = Nothing
            GC.Collect()
        End Try
    End Function
End Class
