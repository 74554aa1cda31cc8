Imports Key.Entidades
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Lists villages.
''' </summary>
Public Class ObterRelacaoAldeiasDao

    Dim Dt As DataTable
    Dim Command As New OleDb.OleDbCommand
    Dim da As New OleDbDataAdapter
    Dim _transacao As OleDb.OleDbTransaction = Nothing

    ''' <summary>
    ''' Lists the villages ordered by name. ID above zero picks one village and a non-blank nome
    ''' matches any part of the name; with neither, every village is listed.
    ''' </summary>
    Public Function ObterRelacaoAldeias(Optional ByVal ID As Integer = 0, Optional ByVal nome As String = "") As DataTable
        Try
            Conectar()
            Command.Connection = connection
            Command.CommandType = CommandType.Text
            Dim strWhere As String = ""
            ' OleDb binds "?" by position, so each condition adds its parameter in the same order.
            If ID > 0 Then
                strWhere = strWhere & "ID=? AND "
                Command.Parameters.AddWithValue("?", ID)
            End If
            If nome.Trim <> "" Then
                strWhere = strWhere & "Nome Like ? AND "
                Command.Parameters.AddWithValue("?", "%" & nome.Trim & "%")
            End If
            If strWhere <> "" Then strWhere = " WHERE " & Left(strWhere, Len(strWhere) - 5)
            Command.CommandText = "SELECT * FROM ALDEIA" & strWhere & " ORDER BY Nome"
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
