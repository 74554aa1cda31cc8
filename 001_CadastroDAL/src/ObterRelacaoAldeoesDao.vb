Imports Key.Entidades
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Lists villagers.
''' </summary>
Public Class ObterRelacaoAldeoesDao

    Dim Dt As DataTable
    Dim Command As New OleDb.OleDbCommand
    Dim da As New OleDbDataAdapter
    Dim _transacao As OleDb.OleDbTransaction = Nothing

    ''' <summary>
    ''' Lists the villagers with their village's name (Nome) and notes (obsaldeia), ordered by
    ''' name. id_aldeao above zero picks one villager; nomealdeao and nomealdeia match any part of
    ''' the villager's or the village's name. Blank or zero filters are left out.
    ''' </summary>
    Public Function ObterRelacaoAldeoes(Optional ByVal id_aldeao As Integer = 0, Optional ByVal nomealdeao As String = "", Optional ByVal nomealdeia As String = "") As DataTable
        Try
            Conectar()
            Command.Connection = connection
            Command.CommandType = CommandType.Text
            Dim strWhere As String = ""
            ' OleDb binds "?" by position, so each condition adds its parameter in the same order.
            If id_aldeao > 0 Then
                strWhere = strWhere & "ALDEOES.id_aldeao=? AND "
                Command.Parameters.AddWithValue("?", id_aldeao)
            End If
            If nomealdeao.Trim <> "" Then
                strWhere = strWhere & "ALDEOES.Nomealdeao Like ? AND "
                Command.Parameters.AddWithValue("?", "%" & nomealdeao.Trim & "%")
            End If
            If nomealdeia.Trim <> "" Then
                strWhere = strWhere & "ALDEIA.Nome Like ? AND "
                Command.Parameters.AddWithValue("?", "%" & nomealdeia.Trim & "%")
            End If
            If strWhere <> "" Then strWhere = " WHERE " & Left(strWhere, Len(strWhere) - 5)
            Command.CommandText = "SELECT ALDEOES.*, ALDEIA.Nome, ALDEIA.Obs AS obsaldeia FROM ALDEOES " &
                                  "LEFT JOIN ALDEIA ON ALDEOES.id_aldeia = ALDEIA.ID" & strWhere & " ORDER BY ALDEOES.Nomealdeao"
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
