' Fetches vehicles from MEU_VEIC with the NCLIFOR name from CLIFOR, ordered by CVeic. The method
' builds an optional WHERE clause from the filters it is given, binds their values on the class's
' command and fills a new DataTable. In Finally it disposes the adapter and command and
' disconnects.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Cadastro.Entidades
Public Class ObterRelacaoMeu_VeicDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    Public Function ObterRelacaoMeu_Veic(Optional ByVal cveic As Integer = 0, Optional ByVal nveic As String = "", _
                                         Optional ByVal placa As String = "") As DataTable
        Dim ok As Boolean
        Try
            Dim Sql As String = ""
            Dim Parametros As OleDbParameterCollection = Command.Parameters
            Conectar()
            Command.Connection = connection
            Command.CommandType = CommandType.Text
            ' Each row pairs a condition prefix (column 0) with its parameter placeholder (column
            ' 1). An empty placeholder makes the loop below skip that filter.
            Dim strFields(3, 1)
            Dim intNumParam As Integer = 0
            Dim strWhere = ""
            strFields(0, 0) = "CVeic="
            If cveic > 0 Then
                strFields(0, 1) = "@CVeic"
                ' OleDb binds parameters by position, not by name. They are therefore added in the
                ' same order the loop emits their conditions: CVeic, then nveic, then placa.
                Parametros.Add("@CVeic", OleDbType.Integer).Value = CInt(cveic)
            Else
                strFields(0, 1) = ""
            End If
            strFields(1, 0) = "nveic like "
            If nveic.Trim <> "" Then
                strFields(1, 1) = "@nveic"
                Parametros.Add("@nveic", OleDbType.Char).Value = "%" & nveic.Trim & "%"
            Else
                strFields(1, 1) = ""
            End If
            strFields(2, 0) = "MEU_VEIC.placa Like"
            If placa.Trim <> "" Then
                strFields(2, 1) = "@placa"
                Parametros.Add("@placa", OleDbType.Char).Value = "%" & placa & "%"
            Else
                strFields(2, 1) = ""
            End If

            Dim i As Integer = 0
            For i = 0 To 3
                If strFields(i, 1) <> "" Then
                    intNumParam += 1
                    strWhere = strWhere & strFields(i, 0) & strFields(i, 1) & " AND "
                End If
            Next
            ' With only cveic = 5, strWhere is "CVeic=@CVeic AND ", and cutting the last five
            ' characters removes the trailing " AND " to give "WHERE CVeic=@CVeic". With no
            ' filters, strWhere stays empty and every vehicle is returned.
            If strWhere.ToString <> "" Then strWhere = "WHERE " & Left(strWhere, Len(strWhere) - 5)

            ' The LEFT JOIN keeps vehicles whose CClifor has no CLIFOR row, and their NCLIFOR
            ' comes back null.
            Sql = "Select MEU_VEIC.*, CLIFOR.NCLIFOR From MEU_VEIC " & _
                  "LEFT JOIN CLIFOR ON MEU_VEIC.CClifor = CLIFOR.CCLIFOR " & _
                  strWhere & " order By MEU_VEIC.CVeic"
            Command.CommandText() = Sql

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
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
            Desconectar()
        End Try
    End Function

End Class
