' Data-access classes that read product, client-phone, app-user and company-vehicle listings from
' an OleDb database into DataTables. Others return the next code for internal operations, cost
' centers and clients, computed as the current maximum plus one. Each method opens the shared
' connection through Conexao, builds its SQL, runs it, and in Finally disposes its adapter and
' command and disconnects. The listing methods build an optional WHERE clause from only the
' filters that were given, joining them with AND. They add one parameter per active filter in the
' same order its placeholder appears, because OleDb binds parameters by position.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Public Class ObterRelacaoProdutosDao
    Private Dt As DataTable
    ''' <summary>
    ''' Filter values for ObterRelacaoProdutos. It must be assigned before the call, and its text
    ''' properties must not be Nothing, since each one is trimmed.
    ''' </summary>
    Public _PRODUTO As PRODUTO
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter
    ''' <summary>
    ''' Lists products joined to their group, subgroup and section names, filtered by the fields of
    ''' _PRODUTO that are set and ordered by product code. A non-blank query replaces the default
    ''' select list.
    ''' </summary>
    Public Function ObterRelacaoProdutos(Optional query As String = "") As DataTable
        Dim ContemErro As Boolean = False
        Dim SQL As String = ""
        Try
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text

                ' Each row of Params pairs a column test (column 0) with its placeholder (column
                ' 1), and an empty placeholder means that filter is off. Row 13 is never filled,
                ' so its unset placeholder compares equal to "" in the loop and is skipped.
                Dim Params(13, 1), SQLWhere, NomeObjeto As Object
                Dim x, NumParam As Integer
                NumParam = 0
                SQLWhere = ""

                Params(0, 0) = "CProd="
                ' Numeric codes filter only when positive, so 0 means no filter on that code.
                If _PRODUTO.CProd > 0 Then
                    Params(0, 1) = "@CProd"
                    .Parameters.Add("@CProd", OleDbType.Integer).Value = _PRODUTO.CProd
                Else
                    Params(0, 1) = ""
                End If
                Params(1, 0) = "PRODUTO.CGru="
                If _PRODUTO.CGru > 0 Then
                    Params(1, 1) = "@CGru"
                    .Parameters.Add("@CGru", OleDbType.Integer).Value = _PRODUTO.CGru
                Else
                    Params(1, 1) = ""
                End If

                Params(2, 0) = "PRODUTO.CSub="
                If _PRODUTO.CSub > 0 Then
                    Params(2, 1) = "@CSub"
                    .Parameters.Add("@CSub", OleDbType.Char).Value = _PRODUTO.CSub
                Else
                    Params(2, 1) = ""
                End If

                Params(3, 0) = "PRODUTO.CSec="
                If _PRODUTO.CSec > 0 Then
                    Params(3, 1) = "@CSec"
                    .Parameters.Add("@CSec", OleDbType.Char).Value = _PRODUTO.CSec
                Else
                    Params(3, 1) = ""
                End If

                Params(4, 0) = "NProd Like"
                ' Text filters match anywhere in the column: the trimmed value is wrapped in %
                ' wildcards, so NProd " oleo " becomes "%oleo%". Blank or all-space text turns the
                ' filter off.
                If _PRODUTO.NProd.Trim <> "" Then
                    Params(4, 1) = "@NProd"
                    .Parameters.Add("@NProd", OleDbType.Char).Value = "%" & _PRODUTO.NProd.Trim & "%"
                Else
                    Params(4, 1) = ""
                End If

                Params(5, 0) = "Ref Like"
                If _PRODUTO.Ref.Trim <> "" Then
                    Params(5, 1) = "@Ref"
                    .Parameters.Add("@Ref", OleDbType.Char).Value = "%" & _PRODUTO.Ref.Trim & "%"
                Else
                    Params(5, 1) = ""
                End If

                Params(6, 0) = "Original Like"
                If _PRODUTO.Original.Trim <> "" Then
                    Params(6, 1) = "@Original"
                    .Parameters.Add("@Original", OleDbType.Char).Value = "%" & _PRODUTO.Original.Trim & "%"
                Else
                    Params(6, 1) = ""
                End If

                Params(7, 0) = "[Local] Like"
                If _PRODUTO.Local.Trim <> "" Then
                    Params(7, 1) = "@Local"
                    .Parameters.Add("@Local", OleDbType.Char).Value = "%" & _PRODUTO.Local.Trim & "%"
                Else
                    Params(7, 1) = ""
                End If

                Params(8, 0) = "CBarra Like"
                If _PRODUTO.CBarra.Trim <> "" Then
                    Params(8, 1) = "@CBarra"
                    .Parameters.Add("@CBarra", OleDbType.Char).Value = "%" & _PRODUTO.CBarra.Trim & "%"
                Else
                    Params(8, 1) = ""
                End If
                Params(9, 0) = "Marca Like"

                If _PRODUTO.Marca.Trim <> "" Then
                    Params(9, 1) = "@Marca"
                    .Parameters.Add("@Marca", OleDbType.Char).Value = "%" & _PRODUTO.Marca.Trim & "%"
                Else
                    Params(9, 1) = ""
                End If
                Params(10, 0) = "Obs Like"

                If _PRODUTO.Obs.Trim <> "" Then
                    Params(10, 1) = "@Obs"
                    .Parameters.Add("@Obs", OleDbType.Char).Value = "%" & _PRODUTO.Obs.Trim & "%"
                Else
                    Params(10, 1) = ""
                End If
                Params(11, 0) = "Produto.Desab="

                ' Desab is tested for Nothing rather than for a particular value, so any set
                ' value, including 0, adds the filter.
                If _PRODUTO.Desab IsNot Nothing Then
                    Params(11, 1) = "@Desab"
                    .Parameters.Add("@Desab", OleDbType.Integer).Value = _PRODUTO.Desab
                Else
                    Params(11, 1) = ""
                End If
                Params(12, 0) = "Tipo Like"

                If _PRODUTO.Tipo.Trim <> "" Then
                    Params(12, 1) = "@Tipo"
                    .Parameters.Add("@Tipo", OleDbType.Char).Value = "%" & _PRODUTO.Tipo.Trim & "%"
                Else
                    Params(12, 1) = ""
                End If


                ' Params rows and Parameters.Add calls follow the same index order, which keeps
                ' placeholders and values aligned because OleDb binds by position and not by name.
                For x = 0 To 13
                    If Params(x, 1) <> "" Then
                        NumParam = NumParam + 1
                        SQLWhere = SQLWhere & Params(x, 0) & Params(x, 1) & " AND "
                    End If
                Next
                If SQLWhere.ToString <> "" Then
                    ' Drops the trailing " AND " (five characters). With CProd 7 and CGru 3 set,
                    ' "CProd=@CProd AND PRODUTO.CGru=@CGru AND " becomes "WHERE CProd=@CProd AND
                    ' PRODUTO.CGru=@CGru".
                    SQLWhere = "WHERE " & Left(SQLWhere, Len(SQLWhere) - 5)
                End If
                If query.Trim = "" Then
                    ' The left joins keep products that have no group, subgroup or section, and
                    ' those come back with NGRU, NSUB or NSEC as null.
                    SQL = "Select DISTINCT PRODUTO.*,GRUPO.NGRU,SUBGRUPO.NSUB,SECAO.NSEC FROM ((PRODUTO LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU) " &
                      " LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC  " & SQLWhere & " order By PRODUTO.CProd"
                Else
                    ' A caller-supplied query replaces only the select list. It must end where a
                    ' table expression can follow, such as after FROM, since the parenthesized
                    ' joins, WHERE and ordering are appended directly after it.
                    SQL = query.Trim & " ((PRODUTO LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU) " &
                      " LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC  " & SQLWhere & " order By PRODUTO.CProd"
                End If
                .CommandText = SQL
            End With
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' Callers receive a plain Exception carrying only the original message, not the
            ' original exception type or stack.
            Throw New Exception(ex.Message)
        Finally
            ' Cleanup runs on success and failure alike, releasing the adapter and command and
            ' closing the connection opened at the start.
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


Public Class ObterRelacaoTelefonesClienteDao
    Dim _transacao As OleDbTransaction = Nothing
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter
    ''' <summary>
    ''' Lists client phones from CLI_FONES, ordered by ID, filtered by whichever arguments are
    ''' given. The table is created first if reading it fails.
    ''' </summary>
    Public Function ObterRelacaoTelefonesCliente(Optional CClifor As Integer = 0, Optional NClifor As String = "", Optional TipoFones As String = "", Optional Fone As String = "") As DataTable
        Dim ContemErro As Boolean = False
        Dim SQL As String = ""
        Try
            SQL = ""
            Conexao.Conectar()
            With Command
                ' This first query only probes for CLI_FONES; if reading it throws, the Catch
                ' below treats the table as absent and creates it.
                Try
                    .Connection = Conexao.connection
                    .CommandType = CommandType.Text
                    SQL = "Select * From CLI_FONES "
                    .CommandText = SQL
                    da = New OleDbDataAdapter(Command)
                    Dt = New DataTable()
                    da.Fill(Dt)
                    If Dt Is Nothing Then
                        Throw New Exception("")
                    End If
                Catch ex As Exception
                    ' The table is created through a ReadCommitted transaction on the shared
                    ' connection, committed right after the statement runs. It has an
                    ' autoincrement ID key and the columns CClifor, TipoFone and Fone.
                    _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    SQL = "CREATE TABLE CLI_FONES " &
                    "(ID AUTOINCREMENT PRIMARY KEY," &
                    "CClifor INTEGER ,  TipoFone Text(30) ,  Fone Text(50) )"
                    .CommandText = SQL
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                    _transacao.Commit()
                End Try
            End With
            ' A fresh adapter and command keep the filtered query from carrying over the probe's
            ' text, transaction or parameters.
            da = New OleDbDataAdapter
            Command = New OleDbCommand
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text

                Dim Params(4, 1), SQLWhere, NomeObjeto As Object
                Dim x, NumParam As Integer
                NumParam = 0
                SQLWhere = ""

                Params(0, 0) = "CLI_FONES.CClifor ="
                ' A client code filters only when positive, so the default 0 lists phones for
                ' every client.
                If Val(CClifor) > 0 Then
                    Params(0, 1) = "@CClifor"
                    .Parameters.Add("@CClifor", OleDbType.Integer).Value = CClifor
                Else
                    Params(0, 1) = ""
                End If

                Params(1, 0) = "CLI_FONES.NClifor Like "
                If NClifor.Trim <> "" Then
                    Params(1, 1) = "@NClifor"
                    .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & NClifor.Trim & "%"
                Else
                    Params(1, 1) = ""
                End If

                Params(2, 0) = "CLI_FONES.TipoFone Like "
                ' Phone type and number match anywhere in the column, wrapped in % like the other
                ' text filters; blank text turns the filter off.
                If TipoFones.Trim <> "" Then
                    Params(2, 1) = "@TipoFone"
                    .Parameters.Add("@TipoFone", OleDbType.Char).Value = "%" & TipoFones.Trim & "%"
                Else
                    Params(2, 1) = ""
                End If

                Params(3, 0) = "CLI_FONES.Fone Like "
                If Fone.Trim <> "" Then
                    Params(3, 1) = "@Fone"
                    .Parameters.Add("@Fone", OleDbType.Char).Value = "%" & Fone.Trim & "%"
                Else
                    Params(3, 1) = ""
                End If
                ' Row 4 of Params is never filled, so it is skipped like the unused row of the
                ' product builder.
                For x = 0 To 4
                    If Params(x, 1) <> "" Then
                        NumParam = NumParam + 1
                        SQLWhere = SQLWhere & Params(x, 0) & Params(x, 1) & " AND "
                    End If
                Next
                If SQLWhere.ToString <> "" Then
                    SQLWhere = "WHERE " & Left(SQLWhere, Len(SQLWhere) - 5)
                End If
                ' Ordering by the autoincrement ID lists phones in the order they were added.
                SQL = "Select * From CLI_FONES " &
                    SQLWhere & " order By CLI_FONES.ID"
                .CommandText = SQL
            End With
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
Public Class ObterRelacaoUsuarioAppSincDao

    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter
    ''' <summary>
    ''' Returns the TBUsuarioApp row whose ID equals Usuario when Usuario is positive, or every row
    ''' when it is 0 or negative.
    ''' </summary>
    Public Function ObterRelacaoUsuarioAppSinc(Optional Usuario As Integer = 0) As DataTable

        Try
            Dim SQL As String = ""
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text

                Dim Params(1, 1), SQLWhere, NomeObjeto As Object
                Dim x, NumParam As Integer
                NumParam = 0
                SQLWhere = ""

                Params(0, 0) = "ID="
                If Usuario > 0 Then
                    Params(0, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value = Usuario
                Else
                    Params(0, 1) = ""
                End If


                ' Only row 0 can be set, so the clause is either empty or "WHERE ID=@ID".
                For x = 0 To 1
                    If Params(x, 1) <> "" Then
                        NumParam = NumParam + 1
                        SQLWhere = SQLWhere & Params(x, 0) & Params(x, 1) & " AND "
                    End If
                Next
                If SQLWhere.ToString <> "" Then
                    SQLWhere = "WHERE " & Left(SQLWhere, Len(SQLWhere) - 5)
                End If

                ' There is no ORDER BY, so the row order is whatever the database returns.
                SQL = "Select * From TBUsuarioApp " & SQLWhere
                .CommandText = SQL
            End With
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
Public Class ObterRelacaoVeiculosEmpresaDao
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter
    Private Dt As DataTable

    ''' <summary>
    ''' Lists the company's vehicles (MEU_VEIC) with the name of whom each belongs to (NCliFor),
    ''' ordered by name. Each filter applies only when given: the texts match any part of the
    ''' vehicle's name, plate, model year and owner's name; ativo picks active or inactive ones.
    ''' </summary>
    Public Function ObterRelacaoVeiculosEmpresa(Optional ByVal nomeVeiculo As String = "",
                                                Optional ByVal Placa As String = "",
                                                Optional ByVal AnoModelo As String = "",
                                                Optional ByVal nomedeQuem As String = "",
                                                Optional ByVal ativo As Boolean? = Nothing) As DataTable
        Try
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Command.CommandType = CommandType.Text
            Dim strWhere As String = ""
            ' OleDb binds "?" by position, so each condition adds its parameter in the same order.
            If nomeVeiculo.Trim <> "" Then
                strWhere = strWhere & "MEU_VEIC.NVeic Like ? AND "
                Command.Parameters.AddWithValue("?", "%" & nomeVeiculo.Trim & "%")
            End If
            If Placa.Trim <> "" Then
                strWhere = strWhere & "MEU_VEIC.Placa Like ? AND "
                Command.Parameters.AddWithValue("?", "%" & Placa.Trim & "%")
            End If
            If AnoModelo.Trim <> "" Then
                strWhere = strWhere & "MEU_VEIC.AnoModelo Like ? AND "
                Command.Parameters.AddWithValue("?", "%" & AnoModelo.Trim & "%")
            End If
            If nomedeQuem.Trim <> "" Then
                strWhere = strWhere & "CLIFOR.NCliFor Like ? AND "
                Command.Parameters.AddWithValue("?", "%" & nomedeQuem.Trim & "%")
            End If
            ' A null ativo leaves the flag unfiltered, while True or False keeps only active or
            ' only inactive vehicles.
            If ativo.HasValue Then
                strWhere = strWhere & "MEU_VEIC.Ativo=? AND "
                Command.Parameters.AddWithValue("?", ativo.Value)
            End If
            ' The leading space is needed because the join text ends at CLIFOR.CCliFor without
            ' one. The Left call drops the last " AND ", so two filters give " WHERE
            ' MEU_VEIC.NVeic Like ? AND MEU_VEIC.Placa Like ?".
            If strWhere <> "" Then strWhere = " WHERE " & Left(strWhere, Len(strWhere) - 5)
            ' LEFT JOIN keeps vehicles with no matching CLIFOR row. Their NCliFor is null, so a
            ' nomedeQuem filter excludes them, since Like against null never matches.
            Command.CommandText = "SELECT MEU_VEIC.*, CLIFOR.NCliFor FROM MEU_VEIC " &
                                  "LEFT JOIN CLIFOR ON MEU_VEIC.cclifor = CLIFOR.CCliFor" & strWhere & " ORDER BY MEU_VEIC.NVeic"
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ' Same cleanup as the other listings: the adapter and command are released and the
            ' connection is closed whether the query worked or failed.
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

Public Class ObterUltimaOperacaoInternaDao

    ''' <summary>
    ''' Declared without a type, so Command is an Object and its members are called late-bound.
    ''' </summary>
    Private Command = New OleDbCommand
    ''' <summary>
    ''' Returns the next COI code as the highest CCOI plus one, so a maximum of 41 gives 42. On an
    ''' empty table Max yields null, CInt fails on it, and the Catch falls back to 1.
    ''' </summary>
    Public Function ObterUltimaOperacaoInterna() As Integer
        Try
            Dim zRetorno As Integer = 1
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sql As String = ""
            sql = "SELECT Max(COI.CCOI) AS MáxDeID FROM COI;"
            Command.CommandText = sql
            Dim reader = Command.ExecuteReader()
            ' An aggregate without GROUP BY returns a single row, so this loop body runs once.
            While reader.Read()
                Try
                    zRetorno = CInt(reader("MáxDeID")) + 1
                Catch ex As Exception
                    zRetorno = 1
                End Try

            End While
            reader.Close()
            Return zRetorno
        Catch ex As Exception
            ' A failure to connect or run the query is rethrown as a plain Exception with the
            ' original message, while the fallback to 1 covers only a null maximum.
            Throw New Exception(ex.Message)
        Finally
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
Public Class ObterUltimoCentroDecustosDao
    ''' <summary>
    ''' Declared without a type, so Command is an Object and its members are called late-bound.
    ''' </summary>
    Private Command = New OleDbCommand

    ''' <summary>
    ''' Returns the next cost-center code as the highest CX_CCUSTO.CCUsto plus one, or 1 when the
    ''' table is empty and Max yields null.
    ''' </summary>
    Public Function ObterUltimoUltimoCentroDeCustos() As Integer
        Try
            Dim zRetorno As Integer = 1
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sql As String = ""
            sql = "SELECT Max(CX_CCUSTO.CCUsto) AS MáxDeCCustor FROM CX_CCUSTO;"
            Command.CommandText = sql
            Dim reader = Command.ExecuteReader()
            While reader.Read()
                Try
                    ' A null maximum makes CInt throw, which the inner Catch turns into 1 instead
                    ' of failing the call.
                    zRetorno = CInt(reader("MáxDeCCustor")) + 1
                Catch ex As Exception
                    zRetorno = 1
                End Try

            End While
            reader.Close()
            Return zRetorno
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ' The command is cancelled and disposed and the connection closed even when the query
            ' throws.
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
Public Class ObterUltimoCliforDao
    ''' <summary>
    ''' Declared without a type, so Command is an Object and its members are called late-bound.
    ''' </summary>
    Private Command = New OleDbCommand

    ''' <summary>
    ''' Returns the next client/supplier code as the highest CLIFOR.CCliFor plus one, so a maximum
    ''' of 120 gives 121, and 1 when CLIFOR has no rows.
    ''' </summary>
    Public Function ObterUltimoClifor() As Integer
        Try
            Dim zRetorno As Integer = 1
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sql As String = ""
            sql = "SELECT Max(CLIFOR.CCliFor) AS MáxDeCCliFor FROM CLIFOR;"
            Command.CommandText = sql
            Dim reader = Command.ExecuteReader()
            While reader.Read()
                Try
                    ' A null maximum from an empty table makes CInt throw, and the inner Catch
                    ' turns that into 1.
                    zRetorno = CInt(reader("MáxDeCCliFor")) + 1
                Catch ex As Exception
                    zRetorno = 1
                End Try

            End While
            reader.Close()
            Return zRetorno
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ' Cleanup mirrors the other classes: the command is released and the connection closed
            ' whether or not the query succeeded.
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
