' Rewrites PIS and COFINS tax codes on PRODUTO rows, either for one NCM prefix or in bulk.
' AlterarMonofasicos reads the target values from the public _Produto field, which the caller must
' fill first. It builds a partial SET list the same way as the other update DAOs and matches
' products whose NCM starts with the given text. AlterarMonofasicosGeral either walks every
' ISENTOS row and applies one code to the products matching each listed NCM prefix, or applies the
' code to all products. Both methods share the Command and _transacao fields and release them in
' Finally, before the Conexao connection is closed.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports System

Public Class AlterarMonofasicosDao

    Private _transacao As OleDbTransaction = Nothing
    Private Command As OleDbCommand = New OleDbCommand()
    ''' <summary>
    ''' This field is the source of the new CSTPIS, CSTCOFINS and NCM values; any field left blank
    ''' is not changed in the database.
    ''' </summary>
    Public _Produto As PRODUTO

    Private da As OleDbDataAdapter = New OleDbDataAdapter
    Private Dt As DataTable

    Private da2 As OleDbDataAdapter = New OleDbDataAdapter
    Private Dt2 As DataTable
    '--------------------------------------------------------------------
    Public Function AlterarMonofasicos(ByVal oNCM As String) As Boolean

        Dim OKEx As Boolean = False

        Try

            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = Conexao.connection
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim strSql As String = ""


                ' Rows 0 to 2 are filled. Row 3 stays Nothing, and the loop skips it because VB
                ' compares Nothing as equal to an empty string.
                Dim cSql(3, 1) As Object


                Dim foloup As Integer = 0
                Dim sqlVerifica As Object = ""
                Dim sqlinsert As Object = ""
                cSql(0, 0) = "Produto.CSTPIS="
                If _Produto.CSTPIS.Trim <> "" Then
                    cSql(0, 1) = "?"
                    .Parameters.AddWithValue("?", _Produto.CSTPIS.Trim)
                Else
                    cSql(0, 1) = ""
                End If
                cSql(1, 0) = "Produto.CSTCOFINS="
                If _Produto.CSTCOFINS.Trim <> "" Then
                    cSql(1, 1) = "?"
                    .Parameters.AddWithValue("?", _Produto.CSTCOFINS.Trim)
                Else
                    cSql(1, 1) = ""
                End If

                cSql(2, 0) = "Produto.NCM="
                If _Produto.NCM.Trim <> "" Then
                    cSql(2, 1) = "?"
                    .Parameters.AddWithValue("?", _Produto.NCM.Trim)
                Else
                    cSql(2, 1) = ""
                End If
                For foloup = 0 To 3

                    If cSql(foloup, 1) <> "" Then

                        sqlVerifica = sqlVerifica & cSql(foloup, 0) & cSql(foloup, 1) & ","

                    End If

                Next
                Dim sqlAte As Integer = sqlVerifica.ToString.Length - 1
                If Right(sqlVerifica, 1) = "," Then
                    sqlVerifica = Left(sqlVerifica, sqlAte)
                End If
                ' The prefix parameter is added after the SET parameters so that it binds to the
                ' last "?". For example, an oNCM of " 2203 " becomes "2203%", which matches every
                ' NCM starting with 2203.
                strSql = "UPDATE PRODUTO SET " & sqlVerifica & " Where NCM LIKE ?"
                .Parameters.AddWithValue("?", oNCM.Trim & "%")
                .CommandText = strSql
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()
            OKEx = True

            Return OKEx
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
    ''' <summary>
    ''' When Monofasico is True, each ISENTOS NCM is used as a prefix; when it is False, every
    ''' PRODUTO row gets CSTpisCofinsAlterar. Returns True after all commits. On failure, the
    ''' message is rethrown with the index of the ISENTOS row reached appended to it.
    ''' </summary>
    Public Function AlterarMonofasicosGeral(Optional ByVal CSTpisCofinsAlterar As String = "04", Optional ByVal Monofasico As Boolean = True) As Boolean
        Dim OKEX As Boolean = False
        Dim i As Integer = 0
        Try
            Dim strSql As String = ""
            If Monofasico = True Then
                With Command
                    Conexao.Conectar()
                    Command.Connection = Conexao.connection
                    .CommandType = CommandType.Text
                    strSql = "Select * from ISENTOS"
                    .CommandText = strSql
                End With

                ' The whole ISENTOS list is loaded into Dt2 before any update runs, so the same
                ' Command can then be reused for the UPDATE statements.
                da2 = New OleDbDataAdapter(Command)
                Dt2 = New DataTable
                da2.Fill(Dt2)
                For i = 0 To Dt2.Rows.Count - 1
                    Dim oNCM As String = Dt2.Rows(i).Item("NCM").ToString.Trim
                    ' The prefix length is written into the SQL so that LEFT compares exactly that
                    ' many characters. For example, the 4-character NCM "2202" produces
                    ' left(NCM,4)=?, which is matched against "2202".
                    Dim Tamanho As Integer = oNCM.Trim.Length


                    Conexao.Conectar()

                    ' Each prefix gets its own transaction and commit. Prefixes processed before a
                    ' failure stay updated, and only the failing one is rolled back.
                    _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

                    Command.Connection = Conexao.connection


                    ' Both codes take the same value. The parameter order follows the three
                    ' markers: CSTPIS, then CSTCOFINS, then the prefix.
                    Command.CommandText = "UPDATE  PRODUTO set   CSTPIS=?,CSTCOFINS=? WHERE left(NCM," & Tamanho & ")=?"
                    Command.Parameters.AddWithValue("?", CSTpisCofinsAlterar.ToString.Trim)
                    Command.Parameters.AddWithValue("?", CSTpisCofinsAlterar.ToString.Trim)
                    Command.Parameters.AddWithValue("?", oNCM)
                    Command.Transaction = _transacao

                    Command.ExecuteNonQuery()
                    ' Clearing the parameters before the next row keeps the three markers bound to
                    ' this iteration's values.
                    Command.Parameters.Clear()

                    _transacao.Commit()

                Next


            Else

                Conexao.Conectar()

                _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

                Command.Connection = Conexao.connection


                ' There is no WHERE clause here, so every PRODUTO row gets the same CSTPIS and
                ' CSTCOFINS.
                Command.CommandText = "UPDATE  PRODUTO set   CSTPIS=?,CSTCOFINS=?"
                Command.Parameters.AddWithValue("?", CSTpisCofinsAlterar.ToString.Trim)
                Command.Parameters.AddWithValue("?", CSTpisCofinsAlterar.ToString.Trim)
                Command.Transaction = _transacao

                Command.ExecuteNonQuery()
                Command.Parameters.Clear()

                _transacao.Commit()
            End If
            OKEX = True
            Return OKEX
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message & i.ToString)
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
