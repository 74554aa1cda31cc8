Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterMotivoDesligamentoDao
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter
    Private _transacao As OleDbTransaction = Nothing



    ''' <summary>
    ''' Lists the reasons ordered by text. A non-blank motivo returns only the reason of that
    ''' exact text, so an empty table tells that it is not registered yet.
    ''' </summary>
    Public Function ObterMotivoDesligamento(Optional ByVal motivo As String = "") As DataTable
        Try
            Conectar()
            Command.Connection = connection
            Command.CommandType = CommandType.Text
            Dim strWhere As String = ""
            If motivo.Trim <> "" Then
                strWhere = " WHERE motivo=?"
                Command.Parameters.AddWithValue("?", motivo.Trim)
            End If
            Command.CommandText = "SELECT * FROM MotivoDesligamento" & strWhere & " ORDER BY motivo"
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
