' Returns rows of the CLI_ALT table, optionally narrowed by CClifor and by part of NR_CAMPO,
' ordered by ID. Before that it probes the table with an unfiltered select; if the probe throws,
' it creates CLI_ALT inside a committed transaction and carries on. The Command, adapter and table
' fields are rebuilt within the call, and Finally disposes them and disconnects whether the query
' succeeds or fails.
Imports Key.Entidades
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterRelacaoAlteracoesDao

    Private _transacao As OleDb.OleDbTransaction = Nothing
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    Public Function ObterRelacaoAlteracoes(Optional ByVal CClifor As Integer = 0, Optional ByVal NR_CAMPO As String = "") As DataTable
        Dim Validacao As Boolean = False
        Try
            Dim sSql As String = ""
            Conexao.Conectar()
            With Command
                ' Any exception from the probe select, not only a missing table, leads to the
                ' CREATE TABLE below; if that also fails, the outer Catch receives it.
                Try
                    ''''''''' Definindo que a Conexão será em um Banco de Dados
                    .Connection = Conexao.connection
                    ''''''''''Definindo que os Comandos SQL serão do Tipo Text
                    .CommandType = CommandType.Text
                    sSql = "Select * From CLI_ALT "
                    .CommandText = sSql
                    da = New OleDbDataAdapter(Command)
                    Dt = New DataTable
                    da.Fill(Dt)
                    If Dt Is Nothing Then
                        Throw New Exception("")
                    End If

                Catch ex As Exception
                    _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    sSql = "CREATE TABLE CLI_ALT (ID AUTOINCREMENT PRIMARY KEY,CClifor INTEGER ,CUsuario INTEGER , DT_ALT DATE, NR_CAMPO text(2), CONT_ANT Text(100) ,  NUsuario Text(100), InformouSped YESNO )"
                    .CommandText = sSql
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                    _transacao.Commit()
                End Try
            End With


            da = New OleDbDataAdapter()
            ' A fresh command is built for the filtered query so the probe's CommandText and
            ' Transaction do not carry over to it.
            Command = New OleDbCommand
            ' Definindo que a Conexão será em um Banco de Dados
            With Command
                '''' Definindo que a Conexão será em um Banco de Dados
                '' Definindo que os Comandos SQL serão do Tipo Text
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text
                '---------------------------------------------------------------
                'Preenchendo Toda a estrutura de SQL para suprir a UI
                '---------------------------------------------------------------
                Dim WHERES(2, 1)
                Dim Quant_Campos As Integer = 0
                Dim MARCA_WHERE As Object = ""
                WHERES(0, 0) = "CLI_ALT.CClifor = "
                If Val(CClifor) > 0 Then
                    ' Each condition appends its "?" and adds its parameter in the same order,
                    ' because OleDb binds "?" by position, not by name.
                    WHERES(0, 1) = "?"
                    .Parameters.AddWithValue("?", CClifor)
                Else
                    WHERES(0, 1) = ""
                End If
                WHERES(1, 0) = "CLI_ALT.NR_CAMPO Like "
                If NR_CAMPO.Trim <> "" Then
                    WHERES(1, 1) = "?"
                    .Parameters.AddWithValue("?", "%" & NR_CAMPO.Trim & "%")
                Else
                    WHERES(1, 1) = ""
                End If

                Dim i As Integer
                ' Row 2 of WHERES is never assigned, so it stays Nothing, which VB string
                ' comparison treats as equal to "" and skips.
                For i = 0 To 2
                    If WHERES(i, 1) <> "" Then
                        Quant_Campos = Quant_Campos + 1
                        MARCA_WHERE = MARCA_WHERE & WHERES(i, 0) & WHERES(i, 1) & " AND "
                    End If
                Next

                If MARCA_WHERE.ToString <> "" Then
                    ' Cutting 5 characters removes the trailing " AND ". For example, CClifor 7
                    ' and NR_CAMPO "1" give "WHERE CLI_ALT.CClifor = ? AND CLI_ALT.NR_CAMPO Like
                    ' ?" with the values 7 and "%1%".
                    MARCA_WHERE = "WHERE " & Left(MARCA_WHERE, Len(MARCA_WHERE) - 5)
                End If
                sSql = "Select * From CLI_ALT " & MARCA_WHERE & " order By CLI_ALT.ID"
                ''Criando uma String contendo um comando SQL
                .CommandText = sSql
                '' Populando o Command de Conexao com o Comando SQL acima
            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' Callers receive a plain Exception carrying only the original message; the original
            ' exception type and stack trace are not kept.
            Throw New Exception(ex.Message)
        Finally
            'fecha a conexao com o banco
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Not (Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()

        End Try
    End Function

End Class
