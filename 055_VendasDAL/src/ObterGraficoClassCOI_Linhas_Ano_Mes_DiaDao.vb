' Counts sales per COI Class and Tipo around a reference date, giving totals for all time, for
' that date's month, for the date itself and for its year. The method builds one Access-style SQL
' string with the date inlined as a #MM/dd/yyyy# literal and fills a DataTable through the shared
' Conexao connection. Finally then disposes the command and adapter and disconnects.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterGraficoClassCOI_Linhas_Ano_Mes_DiaDao
    Dim dt As DataTable
    Dim Command As New OleDbCommand
    Dim _oledap As OleDbDataAdapter = Nothing
    Public Function ObterGraficoClassCOI_Linhas_Ano_Mes_Dia(Optional ByVal dataParametro As Date? = Nothing) As DataTable
        Try
            dt = Nothing
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim strSql As String = ""
            ' With no date the reference is today. Both branches build the same query and differ
            ' only in where the date comes from.
            If dataParametro Is Nothing Then
                Dim comparacao As String = ""
                Dim DataAuximes As Date = FormatDateTime(Now, DateFormat.ShortDate)
                comparacao = "#" & DataAuximes.ToString("MM/dd/yyyy") & "#"
                strSql =
              "SELECT COI.Class, Count(*) AS TOTAL_LINHAS, " &
                " Sum(IIf(Month(VENDA.DEmis)=Month(" & comparacao & ") And Year(VENDA.DEmis)=Year(" & comparacao & "),1,0)) AS TOTAL_MES," &
                " Sum(IIf(VENDA.DEmis=" & comparacao & ",1,0)) AS TOTAL_DIA, " &
                " Sum(IIf(Year([VENDA].[DEmis])=Year(" & comparacao & "),1,0)) AS TOTAL_ANO, COI.Tipo" & vbCrLf &
                "                FROM VENDA LEFT JOIN COI ON VENDA.CCoi = COI.CCoi" & vbCrLf &
                "                GROUP BY COI.Class, COI.Tipo ORDER BY Sum(IIf(Year([VENDA].[DEmis])=Year(" & comparacao & "),1,0)) DESC"
            Else
                Dim comparacao As String = ""
                ' Passing the date through FormatDateTime's short-date text and back into a Date
                ' drops any time of day. The MM/dd/yyyy pattern puts the month first, which is the
                ' order Access date literals use.
                Dim DataAuximes As Date = FormatDateTime(dataParametro.Value, DateFormat.ShortDate)
                comparacao = "#" & DataAuximes.ToString("MM/dd/yyyy") & "#"
                ' TOTAL_DIA counts only rows whose DEmis equals the literal exactly, that is,
                ' values stored without a time of day. Because of the LEFT JOIN, sales with no
                ' matching COI row fall into one group with empty Class and Tipo. Rows are sorted
                ' by the year count, highest first.
                strSql =
               "SELECT COI.Class, Count(*) AS TOTAL_LINHAS, " &
                " Sum(IIf(Month(VENDA.DEmis)=Month(" & comparacao & ") And Year(VENDA.DEmis)=Year(" & comparacao & "),1,0)) AS TOTAL_MES," &
                " Sum(IIf(VENDA.DEmis=" & comparacao & ",1,0)) AS TOTAL_DIA, " &
                " Sum(IIf(Year([VENDA].[DEmis])=Year(" & comparacao & "),1,0)) AS TOTAL_ANO, COI.Tipo" & vbCrLf &
                "                FROM VENDA LEFT JOIN COI ON VENDA.CCoi = COI.CCoi" & vbCrLf &
                "                GROUP BY COI.Class, COI.Tipo ORDER BY Sum(IIf(Year([VENDA].[DEmis])=Year(" & comparacao & "),1,0)) DESC"
            End If

            Command.CommandText = strSql

            _oledap = New OleDbDataAdapter(Command)
            dt = New DataTable
            _oledap.Fill(dt)
            Command.Dispose()
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If _oledap IsNot Nothing Then
                _oledap.Dispose()
                _oledap = Nothing
            End If
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
End Class
