Imports System.Data.OleDb
Imports Loguin.DAL
''' <summary>
''' Supplies the number that follows the last ARECEBER ID, which the boleto screen uses for a new
''' document.
''' </summary>
Public Class ObterUltimoIDContasAReceberDao

    Dim Command As New System.Data.OleDb.OleDbCommand

    ''' <summary>
    ''' Returns the highest ID plus one. For example, a maximum of 41 gives 42. An empty table
    ''' yields NULL, CInt fails, and the result is 1.
    ''' </summary>
    Public Function ObterUltimoIDContasAReceber() As Integer
        Try
            Dim ID As Integer = 1
            ' Uses its own connection, which is closed in Finally.
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Command.CommandText = "SELECT Max(ARECEBER.ID) AS MaxDeID_AReceber FROM ARECEBER "
            Dim Leitor As OleDbDataReader = Command.ExecuteReader
            While Leitor.Read
                Try
                    ID = CInt(Leitor.Item("MaxDeID_AReceber")) + 1
                Catch ex As Exception
                    ID = 1
                End Try
            End While
            Leitor.Close()
            Return ID
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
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
