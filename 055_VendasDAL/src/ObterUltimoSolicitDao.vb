''' <summary>
''' Reads the largest Solicit.Controle on the shared connection and returns it as an Integer after
''' passing its text to the Right helper of Extencoes_Solar with a length of 6. If that step or the
''' conversion throws, the value becomes 1. The command is rebuilt on each call, and Finally cancels
''' and disposes it and disconnects.
''' </summary>
Public Class ObterUltimoSolicitDao
    Private Command = New Global.System.Data.OleDb.OleDbCommand

    Private Dt As DataTable

    Public Function ObterUltimoSolicit() As Integer
        Try
            Dim valor As Integer = 0
            Command = New Global.System.Data.OleDb.OleDbCommand
            Loguin.DAL.Conexao.Conectar()
            Command.Connection = Loguin.DAL.Conexao.connection
            Dim strSql As String = ""
            strSql = "SELECT Max(Solicit.Controle) AS MaxSolicit FROM Solicit"
            Command.CommandText = strSql
            Dim leitor = Command.ExecuteReader
            While leitor.Read
                Try
                    valor = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(leitor("MaxSolicit").ToString, 6)
                Catch caa As Exception
                    valor = 1
                End Try

            End While
            leitor.Close()
            Command.Dispose()
            Return valor
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function
End Class
