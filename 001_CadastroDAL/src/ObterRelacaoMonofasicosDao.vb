' Returns the rows of ISENTOS joined to the NCM table's description and its PIS and COFINS code
' columns, optionally filtered by NCM code and description. Before filtering, it runs the
' unfiltered join once as a probe. If that query fails, it drops the NCM table, recreates it with
' five text columns and copies its rows from a model database file in the same folder, each step
' in its own committed transaction. The filtered query then runs on a fresh command, and the
' finally block disposes and disconnects.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL

Public Class ObterRelacaoMonofasicosDao

    Dim Dt As DataTable
    Private _transacao As OleDb.OleDbTransaction = Nothing
    Private Command As New OleDb.OleDbCommand
    Private da As New OleDb.OleDbDataAdapter

    Public Function ObterRelacaoMonofasicos(Optional ByVal NCM As String = "", Optional NNCM As String = "") As DataTable
        Dim Ok As Boolean = False
        Try

            Conectar()
            Dim sql As String = ""


            ' The probe uses the same join as the final query, so a missing NCM table or missing
            ' NNCM, CPis or CCofins columns makes it fail and sends control to the rebuild below.
            sql = "Select ISENTOS.*, NCM.NNCM,NCM.CPis,NCM.CCofins From ISENTOS LEFT JOIN NCM ON ISENTOS.NCM = NCM.NCM "

            Try
                Command.Connection = Conexao.connection
                Command.CommandType = CommandType.Text
                Command.CommandText = sql
                da = New OleDb.OleDbDataAdapter(Command)
                Dt = New DataTable()
                da.Fill(Dt)
                ' A successful probe, with or without rows, skips the rebuild. Its DataTable is
                ' discarded, and the filtered query below runs regardless.
                If Dt.Rows.Count > 0 Then
                    Dt = Nothing
                    Exit Try
                End If
            Catch ex As Exception

                ' Each rebuild step takes a new command, calls Conectar again and starts its own
                ' ReadCommitted transaction, committing it before the next step begins.
                Command = New OleDb.OleDbCommand
                Conectar()
                _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                Command.Connection = connection
                Command.CommandType = CommandType.Text

                Try
                    sql = "DROP TABLE NCM"
                    Command.CommandText = sql
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()
                    _transacao.Commit()


                    Command = New OleDb.OleDbCommand
                    Conectar()
                    _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    Command.Connection = connection
                    Command.CommandType = CommandType.Text
                    Try
                        sql = "CREATE TABLE NCM (NCM Text(255) , NNCM Text(255), UN Text(255), CCofins Text(2), CPis Text(2))"
                        Command.CommandText = sql
                        Command.Transaction = _transacao
                        Command.ExecuteNonQuery()
                        _transacao.Commit()


                        Command = New OleDb.OleDbCommand
                        Conectar()
                        _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                        Command.Connection = connection
                        Command.CommandType = CommandType.Text

                        Try
                            Dim oCaminhoCompleto As String
                            Dim o1 As String = Command.Connection.ConnectionString
                            ' The database file path is found by removing the Jet provider prefix
                            ' from the connection string. Replace is case-sensitive, so the prefix
                            ' must appear in exactly this upper-case form for the remainder to be
                            ' a path.
                            Dim o2 = Command.Connection.ConnectionString.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "")
                            oCaminhoCompleto = o2
                            Dim oPastaBanco As String = PegarPastadeumArquivo_PATH(o2)
                            Dim Caminho_Banco_Modelo As String = oPastaBanco & "BANCO.MDB"
                            ' The rebuild stops with an exception when the model file BANCO.MDB is
                            ' absent, leaving the NCM table recreated but empty.
                            If IO.File.Exists(Caminho_Banco_Modelo) = False Then
                                Throw New Exception("Não encontramos o Banco de Dados Modelos no caminho. : " & Caminho_Banco_Modelo & " , Contacte o Suporte.")
                            End If
                            ' Jet's bracketed external-database syntax reads the NCM table of the
                            ' model file directly, so the copied rows must fit the five columns
                            ' created above.
                            sql = "INSERT INTO [NCM] SELECT * FROM [MS Access;DATABASE=" & Caminho_Banco_Modelo & "].[NCM]"
                            Command.CommandText = sql
                            Command.Transaction = _transacao
                            Command.ExecuteNonQuery()
                            _transacao.Commit()
                        Catch exj As Exception
                            Throw New Exception("Não conseguimos incluir os novos NCM's na tabela NCM que foi recriada em seu Banco de Dados., Contacte o Suporte.")
                        End Try


                    Catch ext As Exception
                        Throw New Exception("Não conseguimos Recriar a tabela NCM em seu banco de dados, Contacte o Suporte.")
                    End Try


                Catch exf As Exception
                    Throw New Exception("Você precisa FECHAR todas as janelas do sistema para que o processo seja concluído.")
                End Try


            End Try

            Dt = New DataTable()
            Command = New OleDb.OleDbCommand
            With Me.Command
                Conectar()
                .Connection = connection
                .CommandType = CommandType.Text

                ' Rows 0 and 1 hold the description and code filters; row 2 is never set and is
                ' skipped. The description parameter is added first, matching its position in the
                ' WHERE clause, which OleDb needs because it binds by position.
                Dim Filtro As Object(,) = New Object(2, 1) {}

                Dim iX As Integer = 0
                Dim sWhere As Object = ""


                Filtro(0, 0) = "NCM.NNCM Like"
                If NNCM.Trim <> "" Then
                    Filtro(0, 1) = "@NNCM"
                    .Parameters.Add("@NNCM", OleDb.OleDbType.Char).Value = "%" & NNCM.Trim & "%"
                Else
                    Filtro(0, 1) = ""
                End If


                Filtro(1, 0) = "ISENTOS.NCM Like"
                If NCM.Trim <> "" Then
                    Filtro(1, 1) = "@NCM"
                    .Parameters.Add("@NCM", OleDb.OleDbType.Char).Value = "%" & NCM.Trim & "%"
                Else
                    Filtro(1, 1) = ""
                End If

                For w = 0 To 2
                    If Filtro(w, 1) <> "" Then
                        iX = iX + 1
                        sWhere = sWhere & Filtro(w, 0) & Filtro(w, 1) & " AND "
                    End If
                Next

                If sWhere.ToString <> "" Then
                    sWhere = "WHERE " & Left(sWhere, Len(sWhere) - 5)
                End If


                ' No ORDER BY is applied, so row order follows the database engine.
                sql = "Select ISENTOS.*, NCM.NNCM,NCM.CPis,NCM.CCofins From ISENTOS LEFT JOIN NCM ON ISENTOS.NCM = NCM.NCM " & sWhere


                .CommandText = sql


            End With


            da = New OleDb.OleDbDataAdapter(Command)

            Dt = New DataTable()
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
