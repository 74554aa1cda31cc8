' Returns rows of ICMS_UF whose Origem contains the given code, and creates and seeds the table
' when a probe query against it fails. The table has an ID, a three-character Origem and 27 double
' columns named for the codes AC through TO. Seeding inserts 27 rows, one per code, in a second
' transaction that is committed after the last insert. After the probe or the seeding, a fresh
' command builds the filtered query on the shared connection. Finally releases the adapter and
' command and closes the connection.
Imports System.Data.OleDb
Public Class ObterRelacaoICMS_UFDao
    Dim _transacao As OleDbTransaction = Nothing
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter


    ''' <summary>
    ''' UFOrigem must not be Nothing, because Trim is called on it; an empty or blank value returns
    ''' every row.
    ''' </summary>
    Public Function ObterRelacaoICMS_UF(ByVal UFOrigem As String) As DataTable
        Dim Vcriar As Boolean = False
        Try

            Dim StrSql As String = ""
            Call Loguin.DAL.Conexao.Conectar()

            With Command
                ' The probe reads the whole table only to learn whether the query succeeds; its
                ' result is replaced by the filtered query below.
                Try
                    .Connection = Loguin.DAL.Conexao.connection
                    .CommandType = CommandType.Text
                    StrSql = "Select * From ICMS_UF "
                    .CommandText = StrSql
                    da = New OleDbDataAdapter(Command)
                    Dt = New DataTable()
                    da.Fill(Dt)
                    If Dt Is Nothing Then
                        Throw New Exception()
                    End If

                Catch ex As Exception
                    ' Any exception from the probe leads to creation. If the table already exists,
                    ' the CREATE throws and control passes to the outer Catch.
                    _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    ' The inserts below give no column list, so their values follow this column
                    ' order exactly: ID, Origem, then the 27 columns from AC to TO.
                    StrSql = "CREATE TABLE ICMS_UF (ID Integer," & _
                                            "Origem Text(3) , " &
                                            " AC_AICMS double , " &
                                            " AL_AICMS double , " &
                                            " AM_AICMS double , " &
                                            " AP_AICMS double , " &
                                            " BA_AICMS double , " &
                                            " CE_AICMS double , " &
                                            " DF_AICMS double , " &
                                            " ES_AICMS double , " &
                                            " GO_AICMS double , " &
                                            " MA_AICMS double , " &
                                            " MT_AICMS double , " &
                                            " MS_AICMS double , " &
                                            " MG_AICMS double , " &
                                            " PA_AICMS double , " &
                                            " PB_AICMS double , " &
                                            " PR_AICMS double , " &
                                            " PE_AICMS double , " &
                                            " PI_AICMS double , " &
                                            " RN_AICMS double , " &
                                            " RS_AICMS double , " &
                                            " RJ_AICMS double , " &
                                            " RO_AICMS double , " &
                                            " RR_AICMS double , " &
                                            " SC_AICMS double , " &
                                            " SP_AICMS double , " &
                                            " SE_AICMS double , " &
                                            " TO_AICMS double )"
                    .CommandText = StrSql
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                    ' The CREATE is committed on its own before seeding starts, so the table
                    ' exists even if a later insert fails.
                    _transacao.Commit()


                    Call Loguin.DAL.Conexao.Conectar()
                    ' The With block still targets the first command, so the statements below name
                    ' Command explicitly to reach this new one.
                    Command = New OleDbCommand
                    ' All 27 inserts share this transaction and become visible together when it is
                    ' committed after the TO row.
                    _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    Command.Connection = Loguin.DAL.Conexao.connection
                    Command.CommandType = CommandType.Text
                    ' Each row holds ID n, a code, and 27 values. Its distinct value sits in the
                    ' nth value column, the one named for its own code. For example, the AC row
                    ' has 17 under AC_AICMS and 12 in every other column.
                    StrSql = "INSERT INTO ICMS_UF VALUES (1,'AC',17,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()


                    StrSql = "INSERT INTO ICMS_UF VALUES(2,'AL',12,17,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()

                    StrSql = "INSERT INTO ICMS_UF VALUES(3,'AM',12,12,18,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()

                    ' The code is stored as 'AP ' with a trailing space, which fits Text(3). A
                    ' filter of "AP" still matches because of the surrounding % wildcards.
                    StrSql = "INSERT INTO ICMS_UF VALUES(4,'AP ',12,12,12,18,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()

                    StrSql = "INSERT INTO ICMS_UF VALUES(5,'BA',12,12,12,12,18,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()

                    StrSql = "INSERT INTO ICMS_UF VALUES(6,'CE',12,12,12,12,12,17,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(7,'DF',12,12,12,12,12,12,18,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(8,'ES',12,12,12,12,12,12,12,17,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(9,'GO',12,12,12,12,12,12,12,12,17,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(10,'MA',12,12,12,12,12,12,12,12,12,18,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(11,'MT',12,12,12,12,12,12,12,12,12,12,17,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(12,'MS',12,12,12,12,12,12,12,12,12,12,12,17,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    ' This row has 18 under MG_AICMS, 12 under PR, RS, RJ, SC and SP, and 7 in all
                    ' remaining columns.
                    StrSql = "INSERT INTO ICMS_UF VALUES(13,'MG',7,7,7,7,7,7,7,7,7,7,7,7,18,7,7,12,7,7,7,12,12,7,7,12,12,7,7)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(14,'PA',12,12,12,12,12,12,12,12,12,12,12,12,12,17,12,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(15,'PB',12,12,12,12,12,12,12,12,12,12,12,12,12,12,18,12,12,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    ' The PR row follows the MG row's shape: 18 under PR_AICMS, 12 under MG, RS,
                    ' RJ, SC and SP, and 7 elsewhere.
                    StrSql = "INSERT INTO ICMS_UF VALUES(16,'PR',7,7,7,7,7,7,7,7,7,7,7,7,12,7,7,18,7,7,7,12,12,7,7,12,12,7,7)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(17,'PE',12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,18,12,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(18,'PI',12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,17,12,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(19,'RN',12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,18,12,12,12,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    ' The RS row has the same shape, with 18 under RS_AICMS and 12 under MG, PR,
                    ' RJ, SC and SP.
                    StrSql = "INSERT INTO ICMS_UF VALUES(20,'RS',7,7,7,7,7,7,7,7,7,7,7,7,12,7,7,12,7,7,7,18,12,7,7,12,12,7,7)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    ' The RJ row has the same shape, with 18 under RJ_AICMS.
                    StrSql = "INSERT INTO ICMS_UF VALUES(21,'RJ',7,7,7,7,7,7,7,7,7,7,7,7,12,7,7,12,7,7,7,12,18,7,7,12,12,7,7)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    ' 'RO ' also carries a trailing space, as 'AP ' does.
                    StrSql = "INSERT INTO ICMS_UF VALUES(22,'RO ',12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,17,12,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(23,'RR',12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,17,12,12,12,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    ' The SC row has 17, not 18, under SC_AICMS, and 12 under MG, PR, RS, RJ and
                    ' SP.
                    StrSql = "INSERT INTO ICMS_UF VALUES(24,'SC',7,7,7,7,7,7,7,7,7,7,7,7,12,7,7,12,7,7,7,12,12,7,7,17,12,7,7)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    ' The SP row has 18 under SP_AICMS and 12 under MT, MG, PR, RS, RJ and SC,
                    ' with 7 elsewhere.
                    StrSql = "INSERT INTO ICMS_UF VALUES(25,'SP',7,7,7,7,7,7,7,7,7,7,12,7,12,7,7,12,7,7,7,12,12,7,7,12,18,7,7)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(26,'SE',12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,18,12)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    StrSql = "INSERT INTO ICMS_UF VALUES(27,'TO',12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,12,18)"
                    Command.CommandText = StrSql

                    Command.Transaction = _transacao


                    Command.ExecuteNonQuery()
                    ' The single commit makes all 27 rows visible together.
                    _transacao.Commit()
                End Try
            End With
            ' A new adapter and command keep the seeding text and transaction out of the filtered
            ' query.
            da = New OleDbDataAdapter
            Command = New OleDbCommand
            With Command
                Call Loguin.DAL.Conexao.Conectar()
                Command.Connection = Loguin.DAL.Conexao.connection
                .CommandType = CommandType.Text

                Dim Param(1, 1) As Object
                Dim Cont As Integer = 0
                Dim Where As Object = ""

                Param(0, 0) = "Origem Like"
                ' Origem matches by substring. For example, "S" becomes "%S%" and returns the six
                ' rows ES, MS, RS, SC, SP and SE.
                If Not UFOrigem.Trim = "" Then
                    Param(0, 1) = "@UFOrigem"
                    .Parameters.Add("@UFOrigem", OleDbType.Char).Value = "%" & UFOrigem.Trim & "%"
                Else
                    Param(0, 1) = ""
                End If
                For i As Integer = 0 To 1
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

                ' Rows come back ordered by ID, which is the order in which the seeding inserted
                ' them.
                StrSql = "Select * From ICMS_UF " & Where & " order By ICMS_UF.ID"
                .CommandText = StrSql
            End With
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)

            Return Dt
        Catch ex As Exception
            ' The original exception type is lost; only its message reaches the caller.
            Throw New Exception(ex.Message)
        Finally
            ' Adapter and command are released and the shared connection closed whether the query
            ' succeeded or threw.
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
