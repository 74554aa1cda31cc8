' Updates rows of the CX_FOLHA table inside a read-committed OleDb transaction. AlterarCX_Folha
' builds a partial UPDATE for one row chosen by id and writes only the arguments that carry a
' value. FechouMes sets the Fecha column of every row dated in one month to a "SAL" label,
' narrowed to one CClifor when one is given. Both methods share the class-level Command and
' _transacao. Each call opens the connection, begins the transaction, runs one statement and
' commits, then in Finally disposes both objects and disconnects, so an instance serves one call.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL.Conexao
Public Class AlterarCX_FolhaDao
    Private _transacao As OleDbTransaction = Nothing
#Region "Metodos Salvar"
    ''' <summary>
    ''' Created once per instance. The Finally of either method disposes it and sets it to Nothing,
    ''' so only the first call on an instance finds it.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand
    ''' <summary>
    ''' An optional argument is written only when it carries a value: non-blank text, a number above
    ''' zero, a date with HasValue, or desab = True. Zero, negative, blank or False arguments leave
    ''' their column untouched, so this method cannot clear a column or set desab back to False.
    ''' Returns True after the commit.
    ''' </summary>
    Function AlterarCX_Folha(ByVal id As Integer, Optional ByVal CClifor As Integer = 0, Optional ByVal CHp As Integer = 0, Optional ByVal Natu As String = "", Optional ByVal Obs As String = "", Optional ByVal DMov As Nullable(Of Date) = Nothing, Optional ByVal DIni As Nullable(Of Date) = Nothing, Optional ByVal dFim As Nullable(Of Date) = Nothing, Optional ByVal fecha As String = "", Optional ByVal desab As Boolean = False, Optional ByVal origem As String = "", Optional ByVal Debito As Double = 0, Optional ByVal Credito As Double = 0, Optional ByVal Valor As Double = 0) As Boolean
        Dim _Alterardo As Boolean = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection

            With Command
                .Connection = connection 'faz a associercao com a conexco criada
                .CommandType = CommandType.Text
                Dim _sql As String = ""
                ' Column 0 of each pNomes row holds the "column=" text, and column 1 holds "?" or
                ' "". Rows are filled in the same order the parameters are added, which matters
                ' because OleDb binds "?" markers by position, not by name.
                Dim pNomes(13, 1) As Object
                Dim intCont As Integer = 0
                Dim strSQL As Object = ""
                Dim _setSQL As Object = ""
                pNomes(0, 0) = "Natu="
                If Natu.Trim <> "" Then
                    pNomes(0, 1) = "?"
                    ' Text values are trimmed and cut with Left to fixed lengths: Natu 1, Obs 100,
                    ' origem 12 and fecha 15 characters.
                    .Parameters.AddWithValue("?", Left(Natu.ToString.Trim, 1))
                Else
                    pNomes(0, 1) = ""
                End If
                pNomes(1, 0) = "Obs="
                If Obs.Trim <> "" Then
                    pNomes(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Obs.ToString.Trim, 100))
                Else
                    pNomes(1, 1) = ""
                End If
                pNomes(2, 0) = "origem="
                If origem.Trim <> "" Then
                    pNomes(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(origem.ToString.Trim, 12))
                Else
                    pNomes(2, 1) = ""
                End If
                pNomes(3, 0) = "CCLifor="
                If Val(CClifor) > 0 Then
                    pNomes(3, 1) = "?"
                    .Parameters.AddWithValue("?", CClifor)
                Else
                    pNomes(3, 1) = ""
                End If
                pNomes(4, 0) = "CHp="
                If Val(CHp) > 0 Then
                    pNomes(4, 1) = "?"
                    .Parameters.AddWithValue("?", CHp)
                Else
                    pNomes(4, 1) = ""
                End If
                pNomes(5, 0) = "Debito="
                If Debito > 0 Then
                    pNomes(5, 1) = "?"
                    .Parameters.AddWithValue("?", Debito)
                Else
                    pNomes(5, 1) = ""
                End If
                pNomes(6, 0) = "Credito="
                If Credito > 0 Then
                    pNomes(6, 1) = "?"
                    .Parameters.AddWithValue("?", Credito)
                Else
                    pNomes(6, 1) = ""
                End If
                pNomes(7, 0) = "Valor="
                If Valor > 0 Then
                    pNomes(7, 1) = "?"
                    .Parameters.AddWithValue("?", Valor)
                Else
                    pNomes(7, 1) = ""
                End If
                pNomes(8, 0) = "DMov="
                If (DMov.HasValue) Then
                    pNomes(8, 1) = "?"
                    .Parameters.AddWithValue("?", DMov)
                Else
                    pNomes(8, 1) = ""
                End If
                pNomes(9, 0) = "DIni="
                If (DIni.HasValue) Then
                    pNomes(9, 1) = "?"
                    .Parameters.AddWithValue("?", DIni)
                Else
                    pNomes(9, 1) = ""
                End If
                pNomes(10, 0) = "dFim="
                If (dFim.HasValue) Then
                    pNomes(10, 1) = "?"
                    .Parameters.AddWithValue("?", dFim)
                Else
                    pNomes(10, 1) = ""
                End If
                pNomes(11, 0) = "fecha="
                If fecha.Trim <> "" Then
                    pNomes(11, 1) = "?"
                    .Parameters.AddWithValue("?", Left(fecha.ToString.Trim, 15))
                Else
                    pNomes(11, 1) = ""
                End If
                pNomes(12, 0) = "desab="
                ' Only True is written. False is the default and leaves desab as it is.
                If desab Then
                    pNomes(12, 1) = "?"
                    .Parameters.AddWithValue("?", desab)
                Else
                    pNomes(12, 1) = ""
                End If
                Dim cont As Integer
                ' Joins the filled rows into the SET list. With Natu and Valor given this yields
                ' "Natu=?,Valor=?,", and the check below drops the last comma to give
                ' "Natu=?,Valor=?". With no argument supplied, the SET list is empty, the
                ' statement fails on execution, and control goes to Catch.
                For cont = 0 To 13
                    If pNomes(cont, 1) <> "" Then
                        strSQL = strSQL & pNomes(cont, 0) & pNomes(cont, 1) & ","
                    End If
                Next
                Dim len As Integer = strSQL.ToString().Length - 1
                If Right(strSQL, 1) = "," Then
                    strSQL = Left(strSQL, len)
                End If
                ' id is concatenated into the WHERE text as a number, so it adds no "?" and the
                ' parameter order stays that of the SET list.
                _sql = ("UPDATE " & "CX_FOLHA" & " SET " & strSQL & " Where id=" & id)
                .CommandText = _sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            'Concluir transação.
            _transacao.Commit()
            _Alterardo = True
            Return _Alterardo
        Catch ex As Exception
            ' Rolls back before rethrowing. The new Exception keeps only the message, not the
            ' original type or stack trace.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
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
    ''' <summary>
    ''' Stamps Fecha on the rows whose DMov falls in DMov's month, and only for one CClifor when
    ''' CClifor is above zero. The month bounds go into the SQL as literals, so only CClifor is a
    ''' bound "?" parameter.
    ''' </summary>
    Function FechouMes(ByVal CClifor As Integer, ByVal DMov As Date) As Boolean
        Dim _Alterardo As Boolean = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection

            With Command
                .Connection = connection 'faz a associercao com a conexco criada
                .CommandType = CommandType.Text
                Dim _sql As String = ""
                Dim pNomes(2, 1) As Object
                Dim intCont As Integer = 0
                Dim strSQL As Object = ""
                Dim _setSQL As Object = ""
                pNomes(0, 0) = "CCLifor="
                If Val(CClifor) > 0 Then
                    pNomes(0, 1) = "?"
                    .Parameters.AddWithValue("?", CClifor)
                Else
                    pNomes(0, 1) = ""
                End If

                If IsDate(DMov) Then
                    pNomes(1, 0) = "DMov Between "
                    Dim data1 As String = ""
                    Dim datIni As Date = FormatDateTime(PrimeiroDiaMes(DMov), DateFormat.ShortDate)
                    Dim data2 As String = ""
                    Dim datFim As Date = FormatDateTime(UltimoDiaMes(DMov), DateFormat.ShortDate)

                    ' The bounds are written as #-delimited literals in month/day/year order,
                    ' giving a clause of the form "DMov Between #first# and #last#".
                    data1 = "#" + datIni.ToString("MM/dd/yyyy") + "#"
                    data2 = "#" + datFim.ToString("MM/dd/yyyy") + "#"

                    pNomes(1, 1) = data1 + " and " + data2


                Else
                    pNomes(1, 1) = ""
                End If
                Dim cont As Integer
                For cont = 0 To 2
                    If pNomes(cont, 1) <> "" Then
                        intCont += 1
                        strSQL = strSQL & pNomes(cont, 0) & pNomes(cont, 1) & " AND "
                    End If
                Next

                ' DMov is a Date, so IsDate accepts it and the range clause is always present,
                ' which means strSQL is never empty here. Cutting 5 characters removes the
                ' trailing " AND " before WHERE is prefixed.
                If strSQL.ToString <> "" Then
                    strSQL = "WHERE " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(strSQL, (Len(strSQL) - 5))
                End If

                ' Mid takes 7 characters from position 4 of DMov's string form. With a dd/MM/yyyy
                ' short date that is the MM/yyyy part, so Fecha becomes "SAL MM/yyyy". The result
                ' therefore depends on the current culture's date format.
                Dim dtnew As String = "SAL " & Mid(DMov, 4, 7)

                _sql = ("UPDATE " & "CX_FOLHA" & " SET Fecha = '" & dtnew & "'" & strSQL)
                .CommandText = _sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            'Concluir transação.
            _transacao.Commit()
            _Alterardo = True
            Return _Alterardo
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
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
#End Region


End Class
