' Returns the PARTILHA_ICMS rows that match an origin state, a destination state and a person
' type, creating the table first when it cannot be read. The method probes the table with SELECT
' *. Any exception from that probe, not only a missing table, leads to a CREATE TABLE that runs
' and is committed inside a ReadCommitted transaction. A new command then runs the filtered query,
' and Finally disposes the adapter and command, forces a collection and disconnects.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Public Class ObterPartilhaICMSDao
    ''' <summary>
    ''' Command is declared without a type, so it is an Object and its members are resolved at run
    ''' time.
    ''' </summary>
    Dim Command
    Dim da As New OleDbDataAdapter
    Dim Dt As DataTable
    Dim _transacao As OleDbTransaction = Nothing

    Public Function ObterPartilhaICMS(ufOrigem As String, ufDestino As String, tipo_pessoa As String) As DataTable
        Try
            Try
                Command = New OleDbCommand
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                Dim SQLCriandoTabela As String = ""

                SQLCriandoTabela = "SELECT * from PARTILHA_ICMS"
                Command.CommandText = SQLCriandoTabela
                da = New OleDbDataAdapter(Command)
                Dt = New DataTable
                da.Fill(Dt)
                If Dt Is Nothing Then
                    Throw New Exception("")
                End If



            Catch ex As Exception
                Command = New OleDbCommand
                Conexao.Conectar()
                Command.Connection = Conexao.connection

                _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                Dim SQLCriandoTabela As String = ""
                ' ICMS_ORIGEM and ICMS_DESTINO hold two characters each, TIPO_PESSOA holds ten,
                ' and APLICAR is a bit flag. If the probe failed for some other reason while the
                ' table exists, this statement throws, and the outer Catch passes the message on.
                SQLCriandoTabela = "CREATE TABLE PARTILHA_ICMS (ICMS_ORIGEM text(2),ICMS_DESTINO text(2),TIPO_PESSOA text(10), APLICAR BIT) "
                Command.CommandText = SQLCriandoTabela
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
                Command.Parameters.Clear()
                _transacao.Commit()
            End Try
                Command = New OleDbCommand
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                Dim strSql As String = ""
                ' Like receives the arguments unchanged with no % added, so matching follows
                ' whatever wildcards the caller includes. Nothing arguments are sent as empty
                ' strings.
                strSql = "SELECT * FROM PARTILHA_ICMS where ICMS_ORIGEM Like @ufOrigem and ICMS_DESTINO Like @ufDestino and tipo_pessoa Like @tipo_pessoa"
                Command.CommandText = strSql
                Command.Parameters.AddWithValue("@ufOrigem", If(ufOrigem, ""))
                Command.Parameters.AddWithValue("@ufDestino", If(ufDestino, ""))
                Command.Parameters.AddWithValue("@tipo_pessoa", If(tipo_pessoa, ""))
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
            Conexao.Desconectar()
        End Try
    End Function
End Class
