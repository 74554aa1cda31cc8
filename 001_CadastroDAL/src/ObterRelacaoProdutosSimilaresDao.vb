' Reads rows from PRODSIMIL ordered by ID, optionally limited to one CProd. The method builds its
' WHERE clause from a small field table, binds the value on the class's command and fills a new
' DataTable. In Finally it disposes the adapter and command and disconnects.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Cadastro.Entidades
Public Class ObterRelacaoProdutosSimilaresDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    Public Function ObterRelacaoProdutosSimilares(Optional ByVal CProd As Integer = 0) As DataTable
        Dim ok As Boolean
        Try
            Dim Sql As String = ""
            Dim Parametros As OleDbParameterCollection = Command.Parameters
            Conectar()
            Command.Connection = connection
            Command.CommandType = CommandType.Text

            ' Row 0 holds the CProd condition and its placeholder. A row with an empty placeholder
            ' adds nothing to the WHERE clause.
            Dim strFields(1, 1)
            Dim intNumParam As Integer = 0
            Dim strWhere = ""

            strFields(0, 0) = "CProd ="
            If CProd > 0 Then
                strFields(0, 1) = "@CProd"
                Parametros.Add("@CProd", OleDbType.Integer).Value = CInt(CProd)
            Else
                strFields(0, 1) = ""
            End If

            Dim i As Integer = 0
            For i = 0 To 1
                If strFields(i, 1) <> "" Then
                    intNumParam += 1
                    strWhere = strWhere & strFields(i, 0) & strFields(i, 1) & " AND "
                End If
            Next
            ' For CProd = 12 this yields "WHERE CProd =@CProd", bound to 12. For zero or a
            ' negative value, strWhere stays empty and every row is returned.
            If strWhere.ToString <> "" Then strWhere = "WHERE " & Left(strWhere, Len(strWhere) - 5)

            Sql = "Select * from PRODSIMIL   " & strWhere & " order By ID"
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
