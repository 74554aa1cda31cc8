' Looks up the rows of the CCORRECAo table whose DOC equals the given document text and returns
' them as a DataTable. The single method opens the shared Conexao connection, binds the trimmed
' value as a parameter and fills a new table. Its Finally block disposes the adapter and command,
' forces a collection and disconnects, whether or not the query succeeded.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL

''' <remarks>Class Dao Que Retorno o DataTable Com Informações Sobre os Eventos na NFE</remarks>
Public Class ObterEventosNFeDao
    Dim dt As DataTable
    Dim Command As New OleDbCommand
    Dim _oledap As OleDbDataAdapter = Nothing
    ''' <remarks>Metodo Que Retorna Os Dados </remarks>
    Public Function ObterRecacaoEventos(ByVal Doc As String) As DataTable
        Try
            dt = Nothing
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim strSql As String = ""

            strSql =
                "SELECT  * from CCORRECAo where DOC=@Doc"
            Command.CommandText = strSql
            ' A Nothing Doc fails on Trim before any query runs, and the caller then receives a
            ' plain Exception carrying only the original message.
            Command.Parameters.Add("@Doc", OleDbType.VarWChar).Value = Doc.Trim

            _oledap = New OleDbDataAdapter(Command)
            dt = New DataTable
            _oledap.Fill(dt)
            Command.Dispose()
            Return dt
        Catch ex As Exception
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
