' Lists this month's normal sales as one row per VENDA, with its emission date as Dia and its
' VDoc, ordered by date. The month bounds come from the first-day and last-day helpers and are
' written into the SQL as #-delimited month/day/year literals.
Imports Vendas.Entidades
Public Class ObterVendasDiaaDiaDao
    Private Ds As Global.System.Data.DataSet
    Private Command As New Global.System.Data.OleDb.OleDbCommand
    Private _oledap As Global.System.Data.OleDb.OleDbDataAdapter = Nothing

    Public Function ObterVendasDiaaDiaMes() As Global.System.Data.DataSet
        Try
            Ds = Nothing
            Dim dtini As New DateTime
            Dim dtfim As New DateTime
            Dim DtC As String = ""
            Dim dtMov1 As DateTime = DateValue(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PrimeiroDiaMes(Date.Now))
            Dim DtC1 As String = ""
            Dim dtMov2 As DateTime = DateValue(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaUltimoDiaMes(Date.Now))
            ' The / in the custom format is the current culture's date separator. Between includes
            ' both the first and the last day.
            DtC = "#" + CType(dtMov1, DateTime).ToString("MM/dd/yyyy") + "#"
            DtC1 = "#" + CType(dtMov2, DateTime).ToString("MM/dd/yyyy") + "#"

            Command = New Global.System.Data.OleDb.OleDbCommand
            Loguin.DAL.Conexao.Conectar()
            Command.Connection = Loguin.DAL.Conexao.connection
            Dim strSql As String = ""
            ' The two OR branches accept cash (AVista) and credit (APrazo) operations. Both also
            ' require Tipo 'S', status NORMAL and no return, miscellaneous or transfer flag, so a
            ' sale that meets both branches still appears once.
            strSql = "SELECT Venda.DEmis as Dia, VENDA.VDoc   FROM VENDA INNER JOIN COI ON VENDA.CCoi = COI.CCoi  " & _
                    "WHERE (((COI.AVista)=True) " & _
                    "And ((COI.Devol)=False) And ((COI.Diverso)=False) And ((COI.Transf)=False)  And ((COI.Tipo)='S') " & _
                    "AND ((VENDA.Status)='NORMAL') AND ((VENDA.DEmis) Between " & DtC & " And " & DtC1 & ")) " & _
                    " OR (((COI.Devol)=False) And ((COI.Diverso)=False) And ((COI.Transf)=False) And ((COI.Tipo)='S') AND  ((VENDA.Status)='NORMAL') AND ((VENDA.DEmis) Between " & DtC & " And " & DtC1 & ") And ((COI.APrazo)=True))  " & _
                    " ORDER BY Venda.DEmis ; "

            Command.CommandText = strSql
            ' The adapter fills a new DataSet whose first table holds the result; Finally disposes
            ' the adapter and command and disconnects.
            _oledap = New Global.System.Data.OleDb.OleDbDataAdapter(Command)

            Ds = New Global.System.Data.DataSet()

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

            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function


End Class
