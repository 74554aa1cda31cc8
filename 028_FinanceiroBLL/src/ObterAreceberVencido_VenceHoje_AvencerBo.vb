Imports Financeiro.DAL

''' <summary>
''' Overdue, due today and upcoming receivables for the menu chart, through
''' ObterAreceberVencido_VenceHoje_AvencerDao. A Nothing table or any failure surfaces as
''' ObterGraficoExceptions.
''' </summary>
Public Class ObterAreceberVencido_VenceHoje_AvencerBo

    Private _ObterAreceber As ObterAreceberVencido_VenceHoje_AvencerDao

    Dim relacao As New DataTable()

    Public Function ObterAreceberVencido_VenceHoje_Avencer(Optional ByVal dataParametro As Date? = Nothing) As DataTable
        Try
            _ObterAreceber = New ObterAreceberVencido_VenceHoje_AvencerDao()
            relacao = _ObterAreceber.ObterAreceberVencido_VenceHoje_Avencer(dataParametro)

            If relacao Is Nothing Then
                Throw New ObterGraficoExceptions()
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterGraficoExceptions(ex.Message)
        Finally
            _ObterAreceber = Nothing
            GC.Collect()
        End Try
    End Function
End Class
