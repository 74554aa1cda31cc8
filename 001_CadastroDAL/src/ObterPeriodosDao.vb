Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterPeriodosDao
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter
    Private _transacao As OleDbTransaction = Nothing

    ''' <summary>
    ''' Lists the periods ordered by name. A non-blank periodo returns only the period of that
    ''' exact name, so an empty table tells that it is not registered yet.
    ''' </summary>
    Public Function ObterPeriodos(Optional ByVal periodo As String = "") As DataTable
        Try
            Conectar()
            Command.Connection = connection
            Command.CommandType = CommandType.Text
            Dim strWhere As String = ""
            If periodo.Trim <> "" Then
                strWhere = " WHERE periodo=?"
                Command.Parameters.AddWithValue("?", periodo.Trim)
            End If
            Command.CommandText = "SELECT * FROM PERIODO" & strWhere & " ORDER BY periodo"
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
