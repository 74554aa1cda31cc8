' Returns the next client location code, which is one above the highest CLocal in CLI_LOCAL, or 1
' when the table holds no codes.
Imports System.Data.OleDb
Imports Loguin.DAL


Public Class ObterUltimoLocalClienteDao

    Private Command = New OleDbCommand

    Public Function ObterUltimoLocalCliente() As Int32

        Try

            Dim ultimo As Int32 = 1
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sql As String = ""
            sql = "SELECT Max(CLI_LOCAL.CLocal) AS MáxDeCLocal FROM CLI_LOCAL;"
            Command.CommandText = sql
            Dim dr = Command.ExecuteReader

            While dr.Read
                Try
                    ' This key must match the accented alias in the query exactly; otherwise the
                    ' inner catch swallows the lookup error and the result is 1.
                    ultimo = CInt(dr("MáxDeCLocal")) + 1
                Catch ex As Exception
                    ultimo = 1
                End Try
            End While
            dr.Close()
            Return ultimo

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not IsNothing(Command) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            ' Because it runs in finally, the shared connection is closed whether the query
            ' succeeds or fails.
            Conexao.Desconectar()
        End Try

    End Function

End Class
