' Returns the rows of Padrao_DRE ordered by DCad, and creates its storage on first use. The method
' first tries a plain select. If that throws, it creates Padrao_DRE and Modelos_DRE, inserts one
' default row, and then falls through to the same final select used when the table already
' existed. Any failure is rethrown with its message only, after the command is disposed and the
' connection closed.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Cadastro.Entidades
Public Class ObterRelacaoPadraoDreDao
    Private _transacao As OleDbTransaction = Nothing

    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    Public Function ObterRelacaoPadraoDre() As DataTable
        Dim ok As Boolean
        Try
            Dim Sql As String = ""
            Dim Parametros As OleDbParameterCollection = Command.Parameters

            Conectar()
            With Command
                ' A failed select, such as when Padrao_DRE does not exist, sends control to the
                ' catch below, which builds the tables instead of reporting an error.
                Try
                    .Connection = connection
                    .CommandType = CommandType.Text
                    Sql = "Select * From Padrao_DRE"
                    .CommandText() = Sql

                    da = New OleDbDataAdapter(Command)
                    Dt = New DataTable
                    da.Fill(Dt)
                    If Dt Is Nothing Then Throw New Exception("")
                Catch ex As Exception
                    ' Both CREATE TABLE statements run in this one transaction and are committed
                    ' together.
                    _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    Sql = "CREATE TABLE Padrao_DRE (id AUTOINCREMENT ,Descricao Text(50), DCad DATETIME, uso YesNo)"
                    .CommandText = Sql
                    .Transaction = _transacao
                    .ExecuteNonQuery()

                    Sql = "CREATE TABLE Modelos_DRE (ID_Padrao INTEGER, ID_Matriz INTEGER, Descricao_Matriz Text(255), CCOnta Text(5) , NConta TEXT(255),  xPorCento DOUBLE, Natu Text(1),Operador Text(1), ID INTEGER,DaContaMatriz Text(255))"
                    .CommandText = Sql
                    .Transaction = _transacao
                    .ExecuteNonQuery()

                    Parametros.Clear()
                    _transacao.Commit()

                    Conectar()
                    ' A new command is used so the insert is not tied to the transaction that was
                    ' just committed.
                    Command = New OleDbCommand
                    _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    With Command
                        .Connection = connection
                        .CommandType = CommandType.Text

                        ' Seeds the default 'PADRÃO' row, stamped with today's short date and
                        ' marked as in use, so a newly created table does not come back empty.
                        Sql = "INSERT INTO Padrao_DRE  (Descricao,DCad,uso) VALUES ('PADRÃO','" & FormatDateTime(Date.Now, DateFormat.ShortDate) & "', " & True & ")"
                        .CommandText() = Sql.ToString
                        .Transaction = _transacao
                        .ExecuteNonQuery()

                    End With

                    _transacao.Commit()

                End Try
            End With

            ' A fresh adapter and command are used so the final read runs the same way whether the
            ' tables already existed or were just created.
            da = New OleDbDataAdapter
            Command = New OleDbCommand

            Conectar()
            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                Sql = "Select * From Padrao_DRE  order By Padrao_DRE.DCad"
                Command.CommandText() = Sql
            End With
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
    End Function

End Class
