' Returns purchase totals grouped by month. It sums ENTRADA.VDoc over NORMAL-status entries
' between the date from PrimeiroDiaAno and the date from PegaUltimoDiaMes, both applied to today.
' The connection is opened per call and closed in Finally, which also disposes the command and
' adapter.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Public Class ObterComprasAnoDao

    Private Ds As DataSet
    Private Command As New OleDbCommand
    Private _oledap As OleDbDataAdapter = Nothing

    Public Function ObterComprasMesaMesAno() As DataSet
        Try
            Ds = Nothing
            Dim DT1 As String = ""
            Dim Data1 As Date = DateValue(PrimeiroDiaAno(Date.Now))
            Dim DT2 As String = ""
            Dim Data2 As Date = DateValue(PegaUltimoDiaMes(Date.Now))
            ' Jet date literals are read month-first, and Between includes both end dates.
            DT1 = "#" & Data1.ToString("MM/dd/yyyy") & "#"
            DT2 = "#" & Data2.ToString("MM/dd/yyyy") & "#"
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim SQL As String = ""
            ' Formatting Month(DEmis) with '00' yields text keys such as '03', so Mes is a string
            ' column. Months with no matching entries produce no row.
            SQL = "SELECT Sum(ENTRADA.VDoc) AS VDoc, Format(Month(ENTRADA.DEmis),'00') AS Mes " & _
                  "FROM ENTRADA " & _
                  "WHERE ENTRADA.Status ='NORMAL' and ENTRADA.DEmis Between " & _
                  DT1 & " And " & DT2 & " GROUP BY Format(Month(ENTRADA.DEmis),'00')  "
            Command.CommandText = SQL
            _oledap = New OleDbDataAdapter(Command)
            Ds = New DataSet
            _oledap.Fill(Ds)
            Return Ds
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
