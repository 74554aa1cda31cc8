' Returns purchase totals per day, summing ENTRADA.VDoc over NORMAL-status entries between the
' date from PrimeiroDiaMes and the date from PegaUltimoDiaMes, both applied to today. The
' connection is opened per call and closed in Finally, which also disposes the adapter and
' command.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Public Class ObterComprasDiaDao

    Private Ds As DataSet
    Private Command As New OleDbCommand
    Private _oledap As OleDbDataAdapter = Nothing

    Public Function ObterComprasDiaaDiaMes() As DataSet
        Try
            Ds = Nothing
            Dim DT1 As String = ""
            Dim Data1 As Date = DateValue(PrimeiroDiaMes(Date.Now))
            Dim DT2 As String = ""
            Dim Data2 As Date = DateValue(PegaUltimoDiaMes(Date.Now))
            ' The month-first #MM/dd/yyyy# literal is the form Jet expects, and Between includes
            ' both end dates.
            DT1 = "#" & Data1.ToString("MM/dd/yyyy") & "#"
            DT2 = "#" & Data2.ToString("MM/dd/yyyy") & "#"
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim SQL As String = ""
            ' Grouping on DEmis itself gives one row per distinct stored DEmis value, so only days
            ' with entries appear. Dia keeps the date type rather than text.
            SQL = "SELECT Sum(ENTRADA.VDoc) AS VDoc, ENTRADA.DEmis AS Dia " & _
                  "FROM ENTRADA " & _
                  "WHERE  ENTRADA.Status ='NORMAL' AND  ENTRADA.DEmis  Between " & DT1 & " And " & DT2 & _
                  "GROUP BY ENTRADA.DEmis;"
            Command.CommandText = SQL
            _oledap = New OleDbDataAdapter(Command)
            Ds = New DataSet
            _oledap.Fill(Ds)
            Command.Dispose()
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
