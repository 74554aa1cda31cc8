' Looks up rows of TABELACEST, narrowing them by exact code and by partial matches on legal_tbc,
' ncm_tbc and descricao_tbc, and returns them ordered by codigo_tbc. Each supplied filter fills a
' row of Colunas_Tabela with a column fragment and a placeholder while its value is added to the
' command. The WHERE text and the parameter list therefore follow the same row order. Unused rows
' keep an empty placeholder and drop out of the clause.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterRelacaoCestDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    Public Function ObterRelacaoCest(Optional ByVal codigo_tbc As Integer = 0, _
                                        Optional ByVal legal_tbc As String = "", _
                                        Optional ByVal ncm_tbc As String = "", _
                                        Optional ByVal descricao_tbc As String = "") As DataTable
        Dim success As Boolean = False
        Try

            Dim query As String = ""
            With Command
                Conectar()
                .Connection = connection
                .CommandType = CommandType.Text
                Dim Colunas_Tabela(4, 1) As Object
                Dim cont As Integer = 0
                Dim where As Object = ""
                Colunas_Tabela(0, 0) = "codigo_tbc="
                ' A code of zero or less adds no filter, so the default lists every code.
                If Val(codigo_tbc) > 0 Then
                    Colunas_Tabela(0, 1) = "@codigo_tbc"
                    .Parameters.Add("@codigo_tbc", OleDbType.Integer).Value = codigo_tbc
                Else
                    Colunas_Tabela(0, 1) = ""
                End If

                Colunas_Tabela(1, 0) = "legal_tbc Like"
                If legal_tbc.Trim <> "" Then
                    Colunas_Tabela(1, 1) = "@legal_tbc"
                    ' The trimmed text is wrapped in % so Like matches it anywhere in the column;
                    ' "12" also finds "3125".
                    .Parameters.Add("@legal_tbc", OleDbType.Char).Value = "%" & legal_tbc.Trim & "%"
                Else
                    Colunas_Tabela(1, 1) = ""
                End If

                Colunas_Tabela(2, 0) = "ncm_tbc Like"
                If ncm_tbc.Trim <> "" Then
                    Colunas_Tabela(2, 1) = "@ncm_tbc"
                    .Parameters.Add("@ncm_tbc", OleDbType.Char).Value = "%" & ncm_tbc.Trim & "%"
                Else
                    Colunas_Tabela(2, 1) = ""
                End If

                Colunas_Tabela(3, 0) = "descricao_tbc Like"
                If descricao_tbc.Trim <> "" Then
                    Colunas_Tabela(3, 1) = "@descricao_tbc"
                    .Parameters.Add("@descricao_tbc", OleDbType.Char).Value = "%" & descricao_tbc.Trim & "%"
                Else
                    Colunas_Tabela(3, 1) = ""
                End If


                ' OleDb binds parameters by position, not by name, so the loop must visit rows in
                ' the same order the parameters were added. Row 4 is never set and stays Nothing,
                ' which compares equal to "" and is skipped.
                For i As Integer = 0 To 4
                    If Colunas_Tabela(i, 1) <> "" Then
                        cont = cont + 1
                        where = where & Colunas_Tabela(i, 0) & Colunas_Tabela(i, 1) & " AND "
                    End If
                Next
                ' With codigo_tbc 5 and ncm_tbc "84", where is "codigo_tbc=@codigo_tbc AND ncm_tbc
                ' Like@ncm_tbc AND ", and cutting the last five characters removes the trailing
                ' AND.
                If where.ToString <> "" Then where = "WHERE " & Left(where, Len(where) - 5)

                query = "Select * From TABELACEST " & where & " order By codigo_tbc"

                .CommandText = query
            End With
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
