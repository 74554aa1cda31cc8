' Computes the next vehicle code as the largest CVeic in CLI_Veic plus one. It reads through the
' Conexao connection and disposes the command and disconnects in Finally.
Imports System.Data.OleDb
Imports Loguin.DAL
Public Class ObterUltimoVeiculoClienteDao

    Private Command = New OleDbCommand

    Public Function ObterUltimoVeiculoCliente() As Integer
        Try
            Dim UltimoCVeiculo As Integer = 1
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim SQL As String = ""
            SQL = "SELECT Max(CLI_Veic.CVeic) AS MáxDeCVeic FROM CLI_Veic;"
            Command.CommandText = SQL
            Dim reader = Command.ExecuteReader
            While reader.Read
                Try
                    ' MAX always yields one row. With an empty table the value is DBNull, adding 1
                    ' throws, and the inner catch keeps the result at 1. Example: a highest CVeic
                    ' of 15 returns 16.
                    UltimoCVeiculo = reader("MáxDeCVeic") + 1
                Catch ex As Exception
                    UltimoCVeiculo = 1
                End Try
            End While
            reader.Close()
            Command.Dispose()
            Return UltimoCVeiculo
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
End Class
