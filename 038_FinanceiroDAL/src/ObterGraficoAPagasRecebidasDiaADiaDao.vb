' Produces a day-by-day count of receipts and payments for chart use, covering the month of a
' reference date, which defaults to today. The bounds come from PrimeiroDiaMes and UltimoDiaMes,
' are cut to the date and written as Access #MM/dd/yyyy# literals in the SQL text. The result has
' one row per movement date, with columns DATA, SOMA_REC and SOMA_PAG.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar
Public Class ObterGraficoAPagasRecebidasDiaADiaDao

    Dim dt As DataTable
    ''' <summary>
    ''' Recreated on every call and disposed in Finally; the fields hold only the current call's
    ''' objects.
    ''' </summary>
    Dim Command As New OleDbCommand
    Dim _oledap As OleDbDataAdapter = Nothing

    Public Function ObterGraficoAPagasRecebidasDiaADia(Optional dataParametro As Date? = Nothing) As DataTable

        Try

            dt = Nothing
            Command = New OleDb.OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection

            Dim SQLString As String = ""

            If dataParametro Is Nothing Then
                Dim DiaMes As String = ""
                ' The short-date round trip drops any time part, so BETWEEN compares whole days
                ' from the first bound through the last.
                Dim Diainic As Date = FormatDateTime(Extencao.ExtencaoSolar.PrimeiroDiaMes(Date.Now), vbShortDate)
                DiaMes = "#" & Diainic.ToString("MM/dd/yyyy") & "#"

                Dim DiaFim As String = ""
                Dim DiaFimDia As Date = FormatDateTime(Extencao.ExtencaoSolar.UltimoDiaMes(Date.Now), vbShortDate)
                DiaFim = "#" & DiaFimDia.ToString("MM/dd/yyyy") & "#"

                ' Each inner branch yields one row per DMov, with its count in its own column and
                ' 0 in the other; the outer query adds them per date. A day with 3 receipts and 2
                ' payments gives inner rows (3, 0) and (0, 2), merged to SOMA_REC 3 and SOMA_PAG
                ' 2. The columns hold row counts, not amounts. UNION drops no real row here, since
                ' every branch row has a count of at least 1. Days with no movement are absent.
                SQLString = "SELECT DMov AS DATA, " & _
                            "SUM(TOTAL_REC) AS SOMA_REC, " & _
                            "SUM(TOTAL_PAG) AS SOMA_PAG " & _
                            "FROM " & _
                            "(SELECT  DMov, COUNT(*) AS TOTAL_REC, 0 AS TOTAL_PAG " & _
                            "FROM CX_RECEBIDAS " & _
                            "GROUP BY DMov " & _
                            "UNION " & _
                            "SELECT  CX_PAGAS.DMov, 0 AS TOTAL_REC, COUNT(*) AS TOTAL_PAG " & _
                            "FROM CX_PAGAS " & _
                            "GROUP BY DMov) AS TUDO" & _
                            "  WHERE DMov BETWEEN  " & DiaMes & " AND " & DiaFim & "GROUP BY DMov"
            Else

                ' Same query, with the month taken from the supplied date instead of the current
                ' one.
                Dim DiaMes As String = ""
                Dim Diainic As Date = FormatDateTime(Extencao.ExtencaoSolar.PrimeiroDiaMes(dataParametro), vbShortDate)
                DiaMes = "#" & Diainic.ToString("MM/dd/yyyy") & "#"

                Dim DiaFim As String = ""
                Dim DiaFimDia As Date = FormatDateTime(Extencao.ExtencaoSolar.UltimoDiaMes(dataParametro), vbShortDate)
                DiaFim = "#" & DiaFimDia.ToString("MM/dd/yyyy") & "#"

                SQLString = "SELECT DMov AS DATA, " & _
                      "SUM(TOTAL_REC) AS SOMA_REC, " & _
                      "SUM(TOTAL_PAG) AS SOMA_PAG " & _
                      "FROM " & _
                      "(SELECT  DMov, COUNT(*) AS TOTAL_REC, 0 AS TOTAL_PAG " & _
                      "FROM CX_RECEBIDAS " & _
                      "GROUP BY DMov " & _
                      "UNION " & _
                      "SELECT  CX_PAGAS.DMov, 0 AS TOTAL_REC, COUNT(*) AS TOTAL_PAG " & _
                      "FROM CX_PAGAS " & _
                      "GROUP BY DMov) AS TUDO" & _
                      "  WHERE DMov BETWEEN  " & DiaMes & " AND " & DiaFim & "GROUP BY DMov"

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
