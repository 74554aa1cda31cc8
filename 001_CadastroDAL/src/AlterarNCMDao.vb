' Updates the NCM table row whose NCM key equals the given code, changing only those of NNCM, UN,
' CPis and CCofins that are not blank. It follows the same pattern as the other update DAOs. It
' builds a fragment table, adds a positional parameter for each filled fragment, joins the
' fragments, and appends the key parameter last. The statement runs inside a ReadCommitted
' transaction on the shared Conexao connection.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao
Imports System


Public Class AlterarNCMDao
    Private _transacao As OleDbTransaction = Nothing

    Private Command As OleDbCommand = New OleDbCommand()


    ''' <summary>
    ''' All text values are trimmed but not shortened. Returns True after the commit; failures come
    ''' back as a plain Exception that carries only the message.
    ''' </summary>
    Public Function AlterarNCM(ByVal NCM As String, ByVal NNCM As String, ByVal UN As String, ByVal CPis As String, ByVal CCofins As String) As Boolean
        Dim OKEX As Boolean = False

        Try

            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = Conexao.connection
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim strSql As String = ""


                ' Rows 0 to 3 are used. Row 4 remains Nothing, and the loop skips it because it
                ' compares as equal to an empty string.
                Dim cSql(4, 1) As Object
                Dim foloup As Integer = 0
                Dim sqlVerifica As Object = ""
                Dim sqlinsert As Object = ""
                cSql(0, 0) = "NNCM="
                If NNCM.Trim <> "" Then
                    cSql(0, 1) = "?"
                    .Parameters.AddWithValue("?", NNCM.ToString.Trim)
                Else
                    cSql(0, 1) = ""
                End If
                cSql(1, 0) = "UN="
                If UN.Trim <> "" Then
                    cSql(1, 1) = "?"
                    .Parameters.AddWithValue("?", UN.ToString.Trim)
                Else
                    cSql(1, 1) = ""
                End If
                cSql(2, 0) = "CPis="
                If CPis.Trim <> "" Then
                    cSql(2, 1) = "?"
                    .Parameters.AddWithValue("?", CPis.ToString.Trim)
                Else
                    cSql(2, 1) = ""
                End If
                cSql(3, 0) = "CCofins="
                If CCofins.Trim <> "" Then
                    cSql(3, 1) = "?"
                    .Parameters.AddWithValue("?", CCofins.ToString.Trim)
                Else
                    cSql(3, 1) = ""
                End If
                For foloup = 0 To 4
                    If cSql(foloup, 1) <> "" Then
                        sqlVerifica = sqlVerifica & cSql(foloup, 0) & cSql(foloup, 1) & ","
                    End If
                Next
                Dim sqlAte As Integer = sqlVerifica.ToString.Length - 1
                If Right(sqlVerifica, 1) = "," Then
                    sqlVerifica = Left(sqlVerifica, sqlAte)
                End If
                strSql = "UPDATE NCM SET " & sqlVerifica & " Where NCM=?"
                ' The key is added after the SET parameters so that it binds to the final "?" in
                ' the WHERE clause. For example, setting NNCM and UN gives "NNCM=?,UN=? Where
                ' NCM=?", with three parameters bound in that order.
                .Parameters.AddWithValue("?", NCM.Trim)
                .CommandText = strSql
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()
            OKEX = True

            Return OKEX
        Catch ex As Exception
            _transacao.Rollback()

            Throw New Exception(ex.Message)

        Finally
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()

            Conexao.Desconectar()

        End Try
    End Function

End Class
