' Returns the next remittance sequence number for a bank code from the Bco_Rm table, and creates
' that table first when it cannot be read. A probe query fills a DataTable; if it fails, a CREATE
' TABLE runs inside a committed transaction, and any error there is ignored. A second query then
' reads the highest SeqRemessa for the bank and adds one.
Imports System.Data.OleDb
Public Class ObterUltimaRemessaBcoDao
    Dim Command
    Dim da As New OleDbDataAdapter
    Dim Dt As DataTable
    Dim _transacao As OleDbTransaction = Nothing

    Public Function ObterUltimaRemessaBco(ByVal cbco As Integer) As Integer
        ' Stays 1 when the bank has no rows yet.
        Dim MaxRem As Integer = 1
        Try
            Dim Del As String
            Dim dr
            Try
                Command = New OleDbCommand
                Loguin.DAL.Conexao.Conectar()
                Command.Connection = Loguin.DAL.Conexao.connection
                Dim Sql As String = ""
                Sql = "SELECT * from Bco_Rm"
                Command.CommandText = Sql
                da = New OleDbDataAdapter(Command)
                Dt = New DataTable
                da.Fill(Dt)
            Catch ex As Exception
                Try
                    Command = New OleDbCommand
                    Loguin.DAL.Conexao.Conectar()
                    Command.Connection = Loguin.DAL.Conexao.connection
                    _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    Dim Sql As String = ""
                    Sql = "CREATE TABLE Bco_Rm (SeqRemessa integer,CBco Integer, LocalArquivo text(255))"
                    Command.CommandText = Sql
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()
                    Command.Parameters.Clear()
                    _transacao.Commit()
                Catch ex2 As Exception
                End Try
            End Try
            Command = New OleDbCommand
            Loguin.DAL.Conexao.Conectar()
            Command.Connection = Loguin.DAL.Conexao.connection
            Del = ""
            ' Max over no rows yields a single Null row, so the CInt below throws and the catch
            ' sets 1; with a stored maximum of 7, the result is 8.
            Del = "SELECT Max(Bco_Rm.SeqRemessa) AS MaxRemessa FROM Bco_Rm where cbco=" & Val(cbco)
            Command.CommandText = Del
            dr = Command.ExecuteReader()
            Do While dr.Read
                Try
                    MaxRem = CInt(dr("MaxRemessa")) + 1
                Catch ex As Exception
                    MaxRem = 1
                End Try
            Loop
            dr.Close()
            Command.Dispose()
            Return MaxRem
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            System.GC.Collect()
            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function
End Class
