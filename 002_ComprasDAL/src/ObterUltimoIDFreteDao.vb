Imports System.Data.OleDb
Imports Loguin.DAL

''' <summary>
''' Reads the highest id in Frete, the last number used (AdicionaFreteDao adds one to it for the
''' new row). An empty table gives 0.
''' </summary>
Public Class ObterUltimoIDFreteDao
    Dim Command As OleDbCommand = Nothing

    Public Function ObterUltimoIDFrete() As Integer
        Dim ultimoid As Integer = 0
        Try
            Command = New OleDbCommand

            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Command.CommandText = "SELECT Max(Frete.id) AS MaxID FROM Frete"

            Dim reader = Command.ExecuteReader()
            While reader.Read()
                If Not IsDBNull(reader("MaxID")) Then
                    ultimoid = CInt(reader("MaxID"))
                End If
            End While
            reader.Close()

            Return ultimoid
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
