' Fetches every Solicit row whose Controle equals the given key and returns them as a DataTable,
' using the open, fill, dispose and disconnect sequence of the sibling lookups.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterStatusSolicitDao

    Dim dt As DataTable
    Dim Command As New OleDbCommand
    Dim _oledap As OleDbDataAdapter = Nothing

    Public Function ObterStatusSolicit(ByVal controle As String) As DataTable

        Try
            dt = Nothing
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sql As String = ""
            sql = "SELECT  * from Solicit where Controle=?"
            ' The key is trimmed before binding, so " 42 " matches 42; a Nothing key throws inside
            ' Try and reaches the caller as a plain Exception.
            Command.Parameters.AddWithValue("?", controle.Trim)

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
