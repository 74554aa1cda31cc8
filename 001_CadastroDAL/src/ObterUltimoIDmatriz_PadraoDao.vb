' Returns the next matrix ID for one standard in Modelos_DRE, which is one above the highest
' ID_Matriz stored for that ID_Padrao.
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterUltimoIDmatriz_PadraoDao

    Private Command As New OleDbCommand

    Public Function ObterUltimoIDmatriz_Padrao(ByVal ID_Padrao As Integer) As Int32


        Try
            Dim ultimo As Int32 = 1
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sql As String = ""
            ' Max only covers rows of the given ID_Padrao, so each standard numbers its own
            ' matrices: IDs 1, 2 and 5 under one standard give 6.
            sql = "SELECT Max(Modelos_DRE.ID_Matriz) AS MaxDeID_Matriz FROM Modelos_DRE where ID_Padrao=" & ID_Padrao
            Command.CommandText = sql
            Dim dr = Command.ExecuteReader

            While dr.Read
                Try
                    ultimo = CInt(dr("MaxDeID_Matriz")) + 1
                Catch ex As Exception
                    ultimo = 1
                End Try
            End While
            dr.Close()
            Return ultimo

        Catch ex As Exception
            ' Callers get a plain Exception that carries only the original message.
            Throw New Exception(ex.Message)
        Finally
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
