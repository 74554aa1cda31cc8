' Lists rows of CX_HP, optionally filtered by an exact CHP and by a substring of NHP, and returns
' them as a DataTable. The command is recreated on each call. The WHERE clause is built from the
' same label-and-placeholder table the other queries use. The shared connection is opened before
' the query and closed after it.
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterRelacaoHPDao

    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter


    Public Function ObterRelacaoHP(Optional ByVal CHP As Integer = 0 _
                                               , Optional ByVal NHP As String = "") As DataTable

        Dim Ret As New List(Of String)

        Try
            Command = New OleDbCommand
            Dim StrSql As String = ""
            With Command
                Call Loguin.DAL.Conexao.Conectar()
                Command.Connection = Loguin.DAL.Conexao.connection
                .CommandType = CommandType.Text

                Dim Param(2, 1) As Object
                Dim Cont As Integer = 0
                Dim Where As Object = ""

                Param(0, 0) = "CHP="
                ' Only a positive CHP adds the code filter.
                If Val(CHP) > 0 Then
                    Param(0, 1) = "@CHP"
                    .Parameters.Add("@CHP", OleDbType.Integer).Value = CHP
                Else
                    Param(0, 1) = ""
                End If

                Param(1, 0) = "NHP like "
                If Not NHP.Trim = "" Then
                    Param(1, 1) = "@NHP"
                    ' NHP "ab" is sent as "%ab%", so any description containing ab matches.
                    .Parameters.Add("@NHP", OleDbType.Char).Value = "%" & NHP.Trim & "%"
                Else
                    Param(1, 1) = ""
                End If


                For i As Integer = 0 To 2
                    If Not Param(i, 1) = "" Then
                        Cont = Cont + 1
                        Where = Where & Param(i, 0) + Param(i, 1) + " AND "
                    End If
                Next

                If Not Where.ToString = "" Then
                    ' The trailing " AND " is cut by dropping the last five characters.
                    Where = "WHERE " & Left(CStr(Where), Len(Where) - 5)
                End If

                ' Sort order depends on NHP: with a name filter, rows are sorted by CHP; with NHP
                ' empty, they are sorted by NHP.
                StrSql = "Select * FROM CX_HP  " & Where & " order By  " & If(Not NHP = "", " CHP", "NHP")
                .CommandText = StrSql
            End With
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)

            Return Dt
        Catch ex As Exception
            ' Callers receive only the original message in a new Exception.
            Throw New Exception(ex.Message)
        Finally
            ' Only the command is released here; the connection is closed next on every path.
            If Not Command Is Nothing Then
                Call Command.Cancel()
                Call Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Call Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function

 
End Class
