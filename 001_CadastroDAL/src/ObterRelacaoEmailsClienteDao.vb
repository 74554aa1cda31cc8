' Returns rows of CLI_EMAILS filtered by client code, client name, e-mail type and address, and
' creates the table first if a probe query against it fails. A first command reads the whole
' table. Any exception from that read leads to a CREATE TABLE, which runs and is committed in its
' own transaction on the shared connection. A second, fresh command then builds the filtered query
' from the optional arguments. Finally releases the adapter and command and closes the connection.
Imports System.Data.OleDb

Public Class ObterRelacaoEmailsClienteDao
    Dim _transacao As OleDbTransaction = Nothing
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter

    Public Function ObterRelacaoEmailsCliente(Optional ByVal CClifor As Integer = 0 _
                                         , Optional ByVal NClifor As String = "" _
                                         , Optional ByVal TipoEmails As String = "" _
                                         , Optional ByVal Email As String = "") As DataTable
        Dim VCriar As Boolean = False
        Try

            Dim StrSql As String = ""
            Call Loguin.DAL.Conexao.Conectar()
            With Command
                ' This probe loads every row only to see whether the query succeeds; its DataTable
                ' is replaced by the filtered result below.
                Try
                    .Connection = Loguin.DAL.Conexao.connection
                    .CommandType = CommandType.Text
                    StrSql = "Select * From CLI_EMAILS "
                    .CommandText = StrSql
                    da = New OleDbDataAdapter(Command)
                    Dt = New DataTable()
                    da.Fill(Dt)
                    If Dt Is Nothing Then
                        Throw New Exception()
                    End If

                Catch ex As Exception
                    ' Any exception from the probe leads here. If the table already exists, the
                    ' CREATE itself throws and control passes to the outer Catch.
                    _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    ' ID is generated by the database as the primary key; the three other columns
                    ' receive the client code, the e-mail type and the address.
                    StrSql = "CREATE TABLE CLI_EMAILS (ID AUTOINCREMENT PRIMARY KEY," & _
                             "CClifor INTEGER , " & _
                             " TipoEmail Text(30) , " & _
                             " Email Text(100))"
                    .CommandText = StrSql
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                    _transacao.Commit()

                End Try
            End With
            ' A new adapter and command keep the probe's text and transaction from carrying over
            ' into the filtered query.
            da = New OleDbDataAdapter
            Command = New OleDbCommand
            With Command
                Call Loguin.DAL.Conexao.Conectar()
                Command.Connection = Loguin.DAL.Conexao.connection
                .CommandType = CommandType.Text
                ' Row layout as elsewhere: column 0 holds the label, column 1 the placeholder.
                ' Parameters are added in row order because OleDb binds them by position.
                Dim Param(4, 1) As Object
                Dim Cont As Integer = 0
                Dim Where As Object = ""
                Param(0, 0) = "CLI_EMAILS.CClifor ="
                ' A CClifor of 0 or below leaves the client filter out.
                If Val(CClifor) > 0 Then
                    Param(0, 1) = "@CClifor"
                    .Parameters.Add("@CClifor", OleDbType.Integer).Value = CClifor
                Else
                    Param(0, 1) = ""
                End If
                Param(1, 0) = "CLI_EMAILS.NClifor ="
                If Not NClifor.Trim = "" Then
                    Param(1, 1) = "@NClifor"
                    .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & NClifor.Trim & "%"
                Else
                    Param(1, 1) = ""
                End If
                ' TipoEmail and Email match by substring, so an Email argument of "abc" becomes
                ' "%abc%".
                Param(2, 0) = "CLI_EMAILS.TipoEmail Like "
                If Not TipoEmails.Trim = "" Then
                    Param(2, 1) = "@TipoEmail"
                    .Parameters.Add("@TipoEmail", OleDbType.Char).Value = "%" & TipoEmails.Trim & "%"
                Else
                    Param(2, 1) = ""
                End If
                Param(3, 0) = "CLI_EMAILS.Email Like "
                If Not Email.Trim = "" Then
                    Param(3, 1) = "@Email"
                    .Parameters.Add("@Email", OleDbType.Char).Value = "%" & Email.Trim & "%"
                Else
                    Param(3, 1) = ""
                End If
                For i As Integer = 0 To 4
                    If Not Param(i, 1) = "" Then
                        Cont = Cont + 1
                        Where = Where & Param(i, 0) + Param(i, 1) + " AND "
                    End If
                Next
                If Not Where.ToString = "" Then
                    ' Dropping the last five characters removes the trailing " AND " before WHERE
                    ' is prefixed.
                    Where = "WHERE " & Left(CStr(Where), Len(Where) - 5)
                End If
                StrSql = "Select * From CLI_EMAILS " & Where & " order By CLI_EMAILS.ID"
                .CommandText = StrSql
            End With
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)

            Return Dt
        Catch ex As Exception
            ' The original exception type is not passed on; only its message is.
            Throw New Exception(ex.Message)
        Finally
            ' Adapter and command are released and the shared connection closed on every path.
            If Not da Is Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Not Command Is Nothing Then
                Call Command.Cancel()
                Call Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Call Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function
End Class
