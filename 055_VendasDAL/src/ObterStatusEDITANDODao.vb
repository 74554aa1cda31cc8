' Reads the STATUS column of rows whose DOC matches a value, from a caller-chosen table that
' defaults to VENDA. It uses the same open, fill, dispose and disconnect sequence as the other
' lookups, with Finally releasing the adapter and command and closing the shared connection.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterStatusEDITANDODao

    Dim dt As DataTable
    Dim Command As New OleDbCommand
    Dim _oledap As OleDbDataAdapter = Nothing

    Public Function ObterStatusEDITANDO(ByVal Doc As String, Optional ByVal TABELA As String = "VENDA") As DataTable

        Try
            dt = Nothing
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sql As String = ""
            ' The table name is spliced into the SQL text, while Doc goes through the positional ?
            ' parameter; If(Doc, "") sends an empty string when Doc is Nothing.
            sql = "SELECT  STATUS from " & TABELA & " Where DOC = ?"
            Command.Parameters.AddWithValue("?", If(Doc, ""))

            Command.CommandText = sql
            _oledap = New OleDbDataAdapter(Command)
            dt = New DataTable
            _oledap.Fill(dt)
            Command.Dispose()
            Return dt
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
