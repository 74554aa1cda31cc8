' Builds a SELECT over CX_CCUSTO whose WHERE clause holds only the filters the caller supplied,
' then fills a DataTable with it and returns it ordered by CCUSTO. Each filter is a row of
' Colunas_Tabela that pairs a column fragment with a placeholder. The matching parameter is added
' to the command in the same order the loop later writes the fragments. The connection is opened
' before the command receives it, and the Finally block disposes the adapter and command and
' disconnects whether the query succeeds or fails.
Imports System.Data
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterRelacaoCentroDeCustosDao

    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter
    Private Dt As DataTable

 
    Public Function ObterRelacaoCentroDeCustos(Optional ByVal ccusto As Integer = 0, _
                                        Optional ByVal ncusto As String = "") As DataTable
        Try

            Dim query As String = ""
            With Command
                Conectar()
                .Connection = connection
                .CommandType = CommandType.Text
                Dim Colunas_Tabela(2, 1) As Object
                Dim cont As Integer = 0
                Dim where As Object = ""
                Colunas_Tabela(0, 0) = "CCusto="
                ' A code of zero or less means no code filter, and the empty placeholder makes the
                ' loop skip this row.
                If ccusto > 0 Then
                    Colunas_Tabela(0, 1) = "@CCusto"
                    .Parameters.Add("@CCusto", OleDbType.Integer).Value = ccusto
                Else
                    Colunas_Tabela(0, 1) = ""
                End If

                Colunas_Tabela(1, 0) = "NCusto Like"
                If ncusto.Trim <> "" Then
                    Colunas_Tabela(1, 1) = "@NVeic"
                    .Parameters.Add("@NVeic", OleDbType.Char).Value = "%" & ncusto.Trim & "%"
                Else
                    Colunas_Tabela(1, 1) = ""
                End If


                For i As Integer = 0 To 2
                    If Colunas_Tabela(i, 1) <> "" Then
                        cont = cont + 1
                        where = where & Colunas_Tabela(i, 0) & Colunas_Tabela(i, 1) & " AND "
                    End If
                Next
                ' Each kept row ends in " AND ", and those five characters are cut here; with only
                ' ccusto 7, the clause becomes "WHERE CCusto=@CCusto".
                If where.ToString <> "" Then where = "WHERE " & Left(where, Len(where) - 5)

                query = "Select * From CX_CCUSTO " & where & " order By CX_CCUSTO.CCUSTO"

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
