' Builds and runs a filtered query over the ST table and returns the matching rows as a DataTable
' ordered by CST. Optional text filters become LIKE conditions with parameters, and a fixed
' condition excluding empty NST is always added. The finally block disposes the adapter and
' command and then disconnects, so each instance handles a single call.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL

Public Class ObterRelacaoCSTDao

    Dim Dt As DataTable
    Private Command As New OleDb.OleDbCommand
    Private da As New OleDb.OleDbDataAdapter

    Public Function ObterRelacaoCST(Optional ByVal CST As String = "", Optional ByVal NCST As String = "") As DataTable
        Try
            Dim sql As String = ""

            With Me.Command
                Conectar()
                .Connection = connection
                .CommandType = CommandType.Text


                ' Each row pairs a condition prefix with its placeholder. Rows left blank or never
                ' set (row 3) are skipped when the WHERE clause is assembled, since Nothing
                ' compares equal to an empty string.
                Dim Filtro As Object(,) = New Object(3, 1) {}

                Dim iX As Integer = 0
                Dim sWhere As Object = ""


                Filtro(0, 0) = "CST Like"
                If CST.Trim <> "" Then
                    Filtro(0, 1) = "@CST"
                    .Parameters.Add("@CST", OleDb.OleDbType.Char).Value = "%" & CST.Trim & "%"
                Else
                    Filtro(0, 1) = ""
                End If


                Filtro(1, 0) = "NST Like"
                If NCST.Trim <> "" Then
                    Filtro(1, 1) = "@NST"
                    .Parameters.Add("@NCST", OleDb.OleDbType.Char).Value = "%" & NCST.Trim & "%"
                Else
                    Filtro(1, 1) = ""
                End If

                ' This row holds a literal value, so the WHERE clause is never empty here. For
                ' example, CST "10" gives WHERE CST Like@CST AND NST <>''.
                Filtro(2, 0) = "NST <>"
                Filtro(2, 1) = "''"

                For w = 0 To 3
                    If Filtro(w, 1) <> "" Then
                        iX = iX + 1
                        sWhere = sWhere & Filtro(w, 0) & Filtro(w, 1) & " AND "
                    End If
                Next

                If sWhere.ToString <> "" Then
                    sWhere = "WHERE " & Left(sWhere, Len(sWhere) - 5)
                End If

                sql = "SELECT * FROM ST " & sWhere &
                "  ORDER BY ST.CST  "


                .CommandText = sql


            End With


            da = New OleDb.OleDbDataAdapter(Command)

            Dt = New DataTable()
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
