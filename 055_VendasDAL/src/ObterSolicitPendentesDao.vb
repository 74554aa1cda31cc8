' Runs a query against the Solicit table filtered by status and returns the rows as a DataTable.
' The method opens the shared connection, builds a command on it and fills a new table through an
' adapter. On every path, including after Return or a thrown error, the Finally block disposes the
' adapter and command and disconnects.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL
Public Class ObterSolicitPendentesDao

    Dim dt As DataTable
    Dim Command As New OleDbCommand
    Dim _oledap As OleDbDataAdapter = Nothing

    Public Function ObterSolicitPendentes(Optional ByVal pendente As Boolean = False, Optional ByVal doc As String = "", Optional ByVal NUsuario As String = "", Optional ByVal Recado As String = "", Optional ByVal Obs As String = "", Optional ByVal dini? As Date = Nothing, Optional ByVal dfim? As Date = Nothing) As DataTable

        Try
            dt = Nothing
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sql As String = ""
            If dini Is Nothing Then
                ' The Boolean is concatenated as text, so with the default False the clause reads
                ' Status= False.
                sql = "SELECT  * from Solicit where Status= " & pendente
            Else
            End If
            Command.CommandText = sql
            _oledap = New OleDbDataAdapter(Command)
            dt = New DataTable
            _oledap.Fill(dt)
            Command.Dispose()
            Return dt
        Catch ex As Exception
            ' Callers get a plain Exception that carries only the original message.
            Throw New Exception(ex.Message)
        Finally
            If _oledap IsNot Nothing Then
                _oledap.Dispose()
                _oledap = Nothing
            End If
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
