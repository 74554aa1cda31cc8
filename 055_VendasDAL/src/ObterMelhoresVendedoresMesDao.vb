' Sums the document value of sales per seller for the current month and returns the result in a
' DataSet. The date bounds are computed first and inlined into the SQL as #MM/dd/yyyy# literals.
' The query then runs on the shared Conexao connection, and Finally disposes the adapter and
' command, forces a collection and disconnects.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterMelhoresVendedoresMesDao
    Dim Ds As DataSet
    Dim Command As New OleDbCommand
    Dim _oledap As OleDbDataAdapter = Nothing
    Public Function ObterMelhorVendedorDoMes() As DataSet
        Try
            Ds = Nothing
            Dim strinicio As String = ""
            ' The bounds come from PrimeiroDiaMes and PegaUltimoDiaMes applied to the current
            ' time. DateValue keeps only their date part, and Between includes both ends.
            Dim auxInicio As Date = DateValue(PrimeiroDiaMes(Date.Now))
            Dim strfim As String = ""
            Dim auxfim As Date = DateValue(PegaUltimoDiaMes(Date.Now))
            strinicio = "#" & auxInicio.ToString("MM/dd/yyyy") & "#"
            strfim = "#" & auxfim.ToString("MM/dd/yyyy") & "#"


            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim strSql As String = ""

            ' Both OR branches require COI Tipo 'S', Devol, Diverso and Transf all false, Status
            ' NORMAL and a date in range; they differ only in requiring AVista or APrazo to be
            ' true. The inner joins drop sales whose seller or COI has no matching row. Results
            ' are grouped by the "MM/yyyy" label, the seller code and Fant, and they are ordered
            ' only by that label, not by the sum.
            strSql = "SELECT Format(Month(DEmis),'00') & '/' & Year(DEmis) AS Mes, VENDA.CVend, CLIFOR.Fant, Sum(VENDA.VDoc) AS SomaDeVDoc " &
                     " FROM (VENDA INNER JOIN CLIFOR ON VENDA.CVend = CLIFOR.CCliFor) INNER JOIN COI ON VENDA.CCoi = COI.CCoi  " &
                     " WHERE (((COI.AVista)=True) And ((COI.Devol)=False) And ((COI.Diverso)=False) And ((COI.Transf)=False)  And ((COI.Tipo)='S') AND ((VENDA.Status)='NORMAL') AND ((VENDA.DEmis) Between " & strinicio & " And " & strfim & "))  " &
                     " OR (((COI.Devol)=False) And ((COI.Diverso)=False) " &
                     " And ((COI.Transf)=False) " &
                     " And ((COI.Tipo)='S') AND  " & "((VENDA.Status)='NORMAL') AND ((VENDA.DEmis) Between " & strinicio & " And " & strfim & ") AND ((COI.APrazo)=True))  " &
                     " GROUP BY Format(Month(DEmis),'00') & '/' & Year(DEmis), VENDA.CVend, CLIFOR.Fant  " &
                     " ORDER BY Format(Month(DEmis),'00') & '/' & Year(DEmis); "

            Command.CommandText = strSql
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
