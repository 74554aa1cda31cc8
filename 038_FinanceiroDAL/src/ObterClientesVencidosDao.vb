' Returns, for one client code, the number of days between a due date in ARECEBER and the current
' moment, as a DataTable with column DiasVencido. The client code goes in as an OleDb parameter.
' The WHERE clause is assembled from a small condition/value array and joined with AND.
Imports System.Data.OleDb
Imports Loguin.DAL
Public Class ObterClientesVencidosDao

    Private Dt As DataTable
    Private _oledap As OleDbDataAdapter = Nothing
    Private Command As New OleDbCommand

    Public Function ObterClientesVencidos(ByVal CClifor As Integer) As DataTable

        Try

            Command = New OleDb.OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection

            'Montagem do where
            Dim Where(1, 1) As Object
            Dim TotalDeCampos As Integer = 0
            Dim Montarwhere As Object = ""
            Dim sqlstr As String = ""

            ' Row 0 holds the only filter. Row 1 stays Nothing, which compares equal to an empty
            ' string, so the loop skips it.
            Where(0, 0) = "ARECEBER.CCliFor ="
            Where(0, 1) = "@CClifor"
            ' OleDb binds parameters by position, not by name, so parameters must be added in the
            ' order their placeholders appear in the SQL text.
            Command.Parameters.Add("@CClifor", OleDb.OleDbType.Integer).Value = CClifor


            For i As Integer = 0 To 1

                If Where(i, 1) <> "" Then
                    TotalDeCampos = TotalDeCampos + 1
                    Montarwhere = Montarwhere & Where(i, 0) & Where(i, 1) & " AND "
                End If
            Next

            ' Cuts the trailing ' AND ' (5 characters), so 'ARECEBER.CCliFor =@CClifor AND '
            ' becomes 'ARECEBER.CCliFor =@CClifor'.
            If Montarwhere.ToString <> "" Then Montarwhere = "WHERE " & Left(Montarwhere, Len(Montarwhere) - 5)

            ' DateDiff('d', DVenc, Now()) is positive for past due dates and negative for future
            ' ones: due 10 days ago gives 10, and due in 3 days gives -3. A client with no rows
            ' yields an empty table.
            sqlstr = "Select Distinct TOP 1  DateDiff('d',[ARECEBER.DVenc], Now()) AS DiasVencido From ARECEBER " & Montarwhere

            Command.CommandText = sqlstr
            _oledap = New OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)
            Command.Dispose()

            Return Dt

        Catch ex As Exception
            Throw New Exception(ex.Message)

        Finally
            If Not IsNothing(_oledap) Then
                _oledap.Dispose()
                _oledap = Nothing
            End If
            If Not IsNothing(Command) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try

    End Function


End Class
