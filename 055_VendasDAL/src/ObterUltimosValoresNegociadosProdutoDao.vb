' Returns the latest ES_PRODUTO movements for a product, optionally for one customer or supplier,
' joined to COI and CLIFOR and limited to rows where COI.Tipo is 'S'. The WHERE clause is built
' from a table of column prefixes and placeholders, and parameters are added in the same order as
' their placeholders, because OLE DB binds them by position.
Imports GENERIC.Bll

Public Class ObterUltimosValoresNegociadosProdutoDao
    Private Dt As Global.System.Data.DataTable
    Private Command As New Global.System.Data.OleDb.OleDbCommand
    Private da As New Global.System.Data.OleDb.OleDbDataAdapter

    Public Function ObterUltimosValoresNegociadosProduto(Cprod As Integer, Optional Registros As Integer = 4, Optional oCCLifor As Integer = 0) As Global.System.Data.DataTable
        Try
            Dim strSQL As String = ""
            Dim oConsulta As System.Data.OleDb.OleDbCommand
            oConsulta = Command
            Loguin.DAL.Conexao.Conectar()
            Command.Connection = Loguin.DAL.Conexao.connection
            oConsulta.CommandType = CommandType.Text

            ' Each row holds a column prefix and its placeholder. Row 2 is never filled and stays
            ' Nothing, and VB treats Nothing as equal to "", so the loop skips it.
            Dim Parametros(2, 1)
            Dim cont As Integer = 0

            Dim SSQL As Object = ""
            Parametros(0, 0) = "ES_PRODUTO.Cprod="
            If Val(Cprod) > 0 Then
                Parametros(0, 1) = "@CProd"
                oConsulta.Parameters.Add("@CProd", Global.System.Data.OleDb.OleDbType.Char).Value = Cprod
            Else
                Parametros(0, 1) = ""
            End If
            Parametros(1, 0) = "ES_PRODUTO.CClifor="
            If Val(oCCLifor) > 0 Then
                Parametros(1, 1) = "@CClifor"
                oConsulta.Parameters.Add("@CClifor", Global.System.Data.OleDb.OleDbType.Integer).Value = oCCLifor
            Else
                Parametros(1, 1) = ""
            End If
            ' Each used row adds 'column=@name And ', and the Left call then strips the final five
            ' characters, ' And '. Example: Cprod 10 and oCCLifor 0 give WHERE
            ' ES_PRODUTO.Cprod=@CProd.
            For i As Integer = 0 To 2
                If Parametros(i, 1) <> "" Then
                    cont = cont + 1
                    SSQL = SSQL & Parametros(i, 0) & Parametros(i, 1) & " And "
                End If

            Next
            If SSQL.ToString <> "" Then
                SSQL = "WHERE " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(SSQL, Len(SSQL) - 5)
            End If
            ' Registros is concatenated into TOP, so by default four rows come back; ordering by
            ' ID DESC makes them the most recent.
            strSQL = "SELECT Top " & Registros & " ES_PRODUTO.Demis, ES_PRODUTO.CClifor,Clifor.NClifor,ES_PRODUTO.VUn1, ES_PRODUTO.CProd, ES_PRODUTO.Doc, COI.Tipo  FROM (ES_PRODUTO INNER JOIN COI ON ES_PRODUTO.CCOI = COI.CCoi)  INNER JOIN CLIFOR ON ES_PRODUTO.CCliFor = CLIFOR.CCliFor " & SSQL & " AND  COI.Tipo ='S' order By ES_PRODUTO.ID DESC"
            oConsulta.CommandText = strSQL
            oConsulta = Nothing
            da = New Global.System.Data.OleDb.OleDbDataAdapter(Command)
            Dt = New Global.System.Data.DataTable()
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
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
