' Two chart-data wrappers, one day by day and one month by month, each build their DAO per call,
' pass the optional date through and return its DataTable. A Nothing result from the DAO is thrown
' inside the Try, so the Catch rewraps it like any other error. Both therefore surface
' ObterGraficoExceptions holding only the message, then drop the DAO and force a collection.
Imports Financeiro.DAL

Public Class ObterGraficoAPagasRecebidasDiaADiaBo

    Private _ObterPrevisao As ObterGraficoAPagasRecebidasDiaADiaDao

    Dim relacao As New DataTable()

    ''' <summary>
    ''' When datas is omitted, the DAO receives Nothing, not today's date; no default date is picked
    ''' here.
    ''' </summary>
    Public Function ObterGraficoAPagasRecebidasDiaADia(Optional datas As Date? = Nothing) As DataTable

        Try

            _ObterPrevisao = New ObterGraficoAPagasRecebidasDiaADiaDao()
            relacao = _ObterPrevisao.ObterGraficoAPagasRecebidasDiaADia(datas)

            If relacao Is Nothing Then
                Throw New ObterGraficoExceptions()
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterGraficoExceptions(ex.Message)
        Finally
            _ObterPrevisao = Nothing
            GC.Collect()
        End Try

    End Function


End Class

Public Class ObterGraficoPagasRecebidasMesAMesBo

    Private _ObterPrevisao As ObterGraficoAPagasRecebidasMesAMesDao

    Dim relacao As New DataTable()

    ''' <summary>
    ''' Mirrors the day-by-day method above, differing only in the DAO class and method it calls.
    ''' </summary>
    Public Function ObterGraficoAPagasRecebidasMesAMes(Optional datas As Date? = Nothing) As DataTable

        Try

            _ObterPrevisao = New ObterGraficoAPagasRecebidasMesAMesDao()
            relacao = _ObterPrevisao.ObterGraficoAPagasRecebidasMesAMes(datas)

            If relacao Is Nothing Then
                Throw New ObterGraficoExceptions()
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterGraficoExceptions(ex.Message)
        Finally
            _ObterPrevisao = Nothing
            GC.Collect()
        End Try

    End Function


End Class
