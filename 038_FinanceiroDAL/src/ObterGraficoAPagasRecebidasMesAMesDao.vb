' Produces month-by-month counts of receipts and payments for chart use, covering the year of a
' reference date, which defaults to today. The bounds come from PrimeiroDiaAno and UltimoDiaAno
' and become Access #MM/dd/yyyy# literals in the SQL text. Rows are grouped by year and month and
' return ANO, MES, SOMA_REC and SOMA_PAG. Months with no movement are absent.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar
Public Class ObterGraficoAPagasRecebidasMesAMesDao

    Dim dt As DataTable
    Dim Command As New OleDbCommand
    Dim _oledap As OleDbDataAdapter = Nothing

    Public Function ObterGraficoAPagasRecebidasMesAMes(Optional dataParametro As Date? = Nothing) As DataTable

        Try

            dt = Nothing
            Command = New OleDb.OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection

            Dim SQLString As String = ""

            If dataParametro Is Nothing Then
                Dim DiaMes As String = ""
                ' Converting through the short-date string drops the time part, and Jet reads the
                ' # literal month-first.
                Dim Diainic As Date = FormatDateTime(Extencao.ExtencaoSolar.PrimeiroDiaAno(Date.Now), vbShortDate)
                DiaMes = "#" & Diainic.ToString("MM/dd/yyyy") & "#"

                Dim DiaFim As String = ""
                Dim DiaFimDia As Date = FormatDateTime(Extencao.ExtencaoSolar.UltimoDiaAno(Date.Now), vbShortDate)
                DiaFim = "#" & DiaFimDia.ToString("MM/dd/yyyy") & "#"

                ' The inner UNION yields one row per date per table, with that date's entry count
                ' in one column and 0 in the other; the outer query adds them per month. For
                ' example, receipts counted 2 and 4 on two days of a month, with 1 payment on one
                ' of them, give SOMA_REC 6 and SOMA_PAG 1. The values are counts of entries, not
                ' sums of amounts. Grouping by YEAR as well keeps months of different years apart.
                SQLString = "SELECT YEAR(DMov) AS ANO, MONTH(DMov) AS MES, SUM(TOTAL_REC) AS SOMA_REC, SUM(TOTAL_PAG) AS SOMA_PAG " & _
                            "FROM " & _
                            "(SELECT  DMov, COUNT(*) AS TOTAL_REC, 0 AS TOTAL_PAG " & _
                            "FROM CX_RECEBIDAS " & _
                            "GROUP BY DMov " & _
                            "UNION " & _
                            "SELECT  CX_PAGAS.DMov, 0 AS TOTAL_REC, COUNT(*) AS TOTAL_PAG " & _
                            "FROM CX_PAGAS " & _
                            "GROUP BY DMov) AS TUDO" & _
                            " WHERE DMov BETWEEN " & DiaMes & " AND " & DiaFim & " GROUP BY YEAR(DMov), MONTH(DMov)"
            Else

                ' Identical query, with the year taken from the supplied date.
                Dim DiaMes As String = ""
                Dim Diainic As Date = FormatDateTime(Extencao.ExtencaoSolar.PrimeiroDiaAno(dataParametro), vbShortDate)
                DiaMes = "#" & Diainic.ToString("MM/dd/yyyy") & "#"

                Dim DiaFim As String = ""
                Dim DiaFimDia As Date = FormatDateTime(Extencao.ExtencaoSolar.UltimoDiaAno(dataParametro), vbShortDate)
                DiaFim = "#" & DiaFimDia.ToString("MM/dd/yyyy") & "#"

                SQLString = "SELECT YEAR(DMov) AS ANO, MONTH(DMov) AS MES, SUM(TOTAL_REC) AS SOMA_REC, SUM(TOTAL_PAG) AS SOMA_PAG " & _
                            "FROM " & _
                            "(SELECT  DMov, COUNT(*) AS TOTAL_REC, 0 AS TOTAL_PAG " & _
                            "FROM CX_RECEBIDAS " & _
                            "GROUP BY DMov " & _
                            "UNION " & _
                            "SELECT  CX_PAGAS.DMov, 0 AS TOTAL_REC, COUNT(*) AS TOTAL_PAG " & _
                            "FROM CX_PAGAS " & _
                            "GROUP BY DMov) AS TUDO" & _
                            " WHERE DMov BETWEEN " & DiaMes & " AND " & DiaFim & " GROUP BY YEAR(DMov), MONTH(DMov)"

            End If

            Command.CommandText = SQLString
            _oledap = New OleDb.OleDbDataAdapter(Command)

            dt = New DataTable

            _oledap.Fill(dt)

            Command.Dispose()
            Return dt

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not IsNothing(_oledap) Then
                _oledap.Dispose()
                _oledap = Nothing
            End If
            If Not IsNothing(Command) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try

    End Function

End Class
