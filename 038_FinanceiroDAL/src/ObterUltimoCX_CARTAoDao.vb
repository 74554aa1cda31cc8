Imports System.Data.OleDb
Imports Loguin.DAL
''' <summary>
''' Supplies the ID for the next CX_CARTAO row, which Adicionar_CX_CARTAODao writes as the ID column.
''' </summary>
Public Class ObterUltimoCX_CARTAoDao

    Dim Command As New System.Data.OleDb.OleDbCommand

    ''' <summary>
    ''' Returns the highest ID plus one. For example, a maximum of 41 gives 42. An empty table
    ''' yields NULL, CInt fails, and the result is 1.
    ''' </summary>
    Public Function ObterUltimoCX_CArtao() As Integer
        Try
            Dim ID As Integer = 1
            ' Uses its own connection, which is closed in Finally before the caller opens the one
            ' for the insert.
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Command.CommandText = "SELECT Max(CX_CARTAO.ID) AS MaxDeID_CX_Cartao FROM CX_CARTAO "
            Dim Leitor As OleDbDataReader = Command.ExecuteReader
            While Leitor.Read
                Try
                    ID = CInt(Leitor.Item("MaxDeID_CX_Cartao")) + 1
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
