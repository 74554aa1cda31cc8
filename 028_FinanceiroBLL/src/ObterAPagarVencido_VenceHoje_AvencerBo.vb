Imports Financeiro.DAL

''' <summary>
''' Overdue, due today and upcoming payables for the menu chart, through
''' ObterPagarVencido_VenceHoje_AvencerDao. A Nothing table or any failure surfaces as
''' ObterGraficoExceptions.
''' </summary>
Public Class ObterAPagarVencido_VenceHoje_AvencerBo

    Private _ObterPagar As ObterPagarVencido_VenceHoje_AvencerDao

    Dim relacao As New DataTable()

    Public Function ObterPagarVencido_VenceHoje_Avencer(Optional ByVal dataParametro As Date? = Nothing) As DataTable
        Try
            _ObterPagar = New ObterPagarVencido_VenceHoje_AvencerDao()
            relacao = _ObterPagar.ObterPagarVencido_VenceHoje_Avencer(dataParametro)

            If relacao Is Nothing Then
                Throw New ObterGraficoExceptions()
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterGraficoExceptions(ex.Message)
        Finally
            _ObterPagar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
