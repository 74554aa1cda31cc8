' Reads a balance from the CX_Cofre row with the highest ID, treating that row as the latest.
Imports System.Data.OleDb
Imports Loguin.DAL
Public Class ObtemSaldoAtualCofreDao
    Public VALORRESOULDADO As Double = Nothing
    Dim Command As New OleDbCommand
    ''' <summary>
    ''' ATUAL True returns Saldo_Atu and False returns Saldo_ant. On an empty table the loop never
    ''' runs and the previous VALORRESOULDADO is returned, which is 0 on the first call because
    ''' Nothing for a Double is 0.
    ''' </summary>
    Public Function ObtemSaldoAtualCofre(Optional ByVal ATUAL As Boolean = True) As Double
        Try
            ' A new command is created on every call because Finally sets the field to Nothing.
            Command = New OleDbCommand

            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sql As String = ""
            If ATUAL = True Then
                sql = " SELECT TOP 1  CX_Cofre.Saldo_Atu  AS SomaDeSaldo FROM CX_Cofre ORDER BY CX_Cofre.ID DESC"
            Else
                sql = " SELECT TOP 1  CX_Cofre.Saldo_ant AS SomaDeSaldo FROM CX_Cofre ORDER BY CX_Cofre.ID DESC"
            End If

            Command.CommandText = sql
            Dim dr As OleDbDataReader
            dr = Command.ExecuteReader

            While dr.Read() = True
                VALORRESOULDADO = dr("SomaDeSaldo")
            End While
            dr.Close()
            Command.Dispose()
            Return VALORRESOULDADO
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            System.GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
End Class
