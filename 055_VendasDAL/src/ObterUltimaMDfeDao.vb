' Hands out the next MDfe number from a pool table, ULT_MDfe, whose rows hold a candidate number
' (MDfe) and a flag (uso) that is 0 while the number is free and 1 once it is taken. Each
' candidate is checked against the DOC column of the MDfe table. ObterUltimaMDfe drives the
' process: it creates both tables on first run, seeds the pool from the highest saved DOC or from
' a number the user types, and drops candidates MDfe already holds. It then marks the chosen
' number as taken and tops up the pool. The helpers each run one statement on the shared Command
' and _transacao fields and call Desconectar in Finally, so the caller calls Conectar again before
' its next command.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports System.Data

Imports Extencoes_Solar.Solar.Extencao

Public Class ObterUltimaMDfeDao
    ''' <summary>
    ''' Declared without a type, so it is an Object and its members are bound at run time. Every
    ''' method replaces it with a new OleDbCommand and disposes it and sets it to Nothing in
    ''' Finally.
    ''' </summary>
    Private Command = New OleDbCommand
    Private da As New OleDbDataAdapter
    Dim frmModalGlobalImput As New Form
    Dim Dt As DataTable
    ''' <summary>
    ''' Shared by all methods, so a helper called from ObterUltimaMDfe overwrites it and no method
    ''' can rely on it surviving a nested call.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Returns the number to use and flags it as taken, by one of three routes. If the pool has
    ''' rows, the smallest free number is taken at MetodoLoop. If the pool is empty, the user may
    ''' type a number and control jumps to pulo. If reading the pool fails, the pool table is
    ''' created and seeded from the highest DOC in MDfe.
    ''' </summary>
    Public Function ObterUltimaMDfe() As Integer
        Dim c As Integer = 1
        Dim contador As Integer? = Nothing
        Try
            Try
                Try
                    ' Creating MDfe fails once the table exists. The inner Catch swallows that
                    ' error, so later runs go straight on to reading the pool.
                    Command = New OleDbCommand
                    Conectar()
                    Command.Connection = connection
                    _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    Dim dml As String = ""
                    dml = "CREATE TABLE MDfe (Código AUTOINCREMENT,DOC integer,UFI text(3),UFT text(3),UFP text(3),SITUACAO text(200),DEMIS Datetime,dhRecbto datetime,protocolo text(50),CTE text(12), CHAVEMDFE text(50),CaminhoMDFE Memo)"
                    Command.CommandText = dml
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()
                    Command.Parameters.Clear()
                    _transacao.Commit()
                    Command.Cancel()
                    Command.Dispose()
                    Command = Nothing
                    _transacao.Dispose()
                    GC.Collect()
                Catch ex As Exception
                    GC.Collect()
                    _transacao.Dispose()
                    Command.Cancel()
                    Command.Dispose()
                    Command = Nothing
                End Try
                Command = New OleDbCommand
                Conectar()
                Command.Connection = connection
                Dim sql As String = ""
                ' If ULT_MDfe does not exist yet, this read throws and control moves to the outer
                ' Catch with contador still Nothing.
                sql = "SELECT * from ULT_MDfe"
                Command.CommandText = sql
                da = New OleDbDataAdapter(Command)
                Dt = New DataTable
                da.Fill(Dt)
                If Dt Is Nothing Then
                    Throw New Exception("")
                End If
                contador = Dt.Rows.Count
                ' An existing but empty pool lets the user choose a number, offering c (1) as the
                ' default. An empty answer falls through to MetodoLoop.
                If contador = 0 Then
                    frmModalGlobalImput = New Solar.Core.MetroImputBox("Deseja usar qual  ", " Numeração ?", "", c)
                    frmModalGlobalImput.ShowDialog()
                    If Not (frmModalGlobalImput.Text.Trim = "") Then
                        ' The typed text is converted to Integer here. Text that is not a number
                        ' throws into the Catch below, where contador is 0, so the prompt is shown
                        ' again.
                        c = frmModalGlobalImput.Text.Trim
                        GoTo pulo
                    End If
                End If
            Catch exa As Exception
                ' contador is Nothing when the read itself failed. A comparison with Nothing is
                ' not True, so the prompt is skipped and the pool table is created instead.
                If contador = 0 Then
                    frmModalGlobalImput = New Solar.Core.MetroImputBox("Deseja usar qual  ", " Numeração ?", "", c)
                    frmModalGlobalImput.ShowDialog()
                    If Not (frmModalGlobalImput.Text.Trim = "") Then
                        c = frmModalGlobalImput.Text.Trim
                        GoTo pulo
                    End If
                End If
                Command = New OleDbCommand
                Conectar()
                Command.Connection = connection
                _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                Dim dml As String = ""
                dml = "CREATE TABLE ULT_MDfe (uso byte,MDfe integer)"
                Command.CommandText = dml
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
                Command.Parameters.Clear()
                _transacao.Commit()
                ' Seeds the pool with 1001 free numbers following the highest saved DOC. With a
                ' highest DOC of 57, b is 57 and rows 58 to 1058 are inserted.
                Dim b As Integer = VerificoUltimaMDfeSalvaNoBancoDeDados()
                AdicionarNumeradoresMDfee(1000, b)
                ' Takes b + 1 as the number unless MDfe already holds it, in which case that
                ' number is removed from the pool.
                Do
                    c = b + 1
                    c = c.ToString
                    If Not (VerificoSeEsteNumeroEstaUSado(c)) Then
                        Exit Do
                    End If
                    ExcluirUltimoNumeroMDfe(c)
                Loop
                ModificoStatusUltimoNUmeroMDfe(c, 1)
                ' After c is marked as taken, 11 more numbers are appended after the largest free
                ' one, so the pool stays ahead of use.
                Dim u As Integer = ObterUltimoNUmeradordaMDfeeNR()
                AdicionarNumeradoresMDfee(10, u)
                Return c
            End Try
MetodoLoop:
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim consulta As String = ""
            ' Despite the alias, Min picks the smallest free number.
            consulta = "SELECT Min(ULT_MDfe.MDfe) AS MaxMDfeNR FROM ULT_MDfe where USO=0;"
            Command.CommandText = consulta
            Dim r As Object = Command.ExecuteReader
            Do While r.Read
                Try
                    ' Min over no free rows returns DBNull, whose conversion to Integer throws, so
                    ' c falls back to 1.
                    c = r("MaxMDfeNR")
                Catch ex As Exception
                    c = 1
                End Try
            Loop
            r.Close()
            Command.Dispose()
pulo:
            ' A number already saved in MDfe is dropped from the pool and the next smallest free
            ' one is read again, repeating until an unused number is found.
            If VerificoSeEsteNumeroEstaUSado(c) Then
                ExcluirUltimoNumeroMDfe(c)
                GoTo MetodoLoop
            Else

                ' For 1, the pool is filled with 1001 numbers, from 2 to 1002, and no use flag is
                ' changed in this branch.
                If Val(c) = 1 Then
                    AdicionarNumeradoresMDfee(1000, c)
                Else
                    ModificoStatusUltimoNUmeroMDfe(c, 1)
                    Dim d As Integer = ObterUltimoNUmeradordaMDfeeNR()
                    ' When no free number is left, the top-up starts after c. For example, with c
                    ' at 40 and no free rows, numbers 41 to 51 are added.
                    If d = 0 Then
                        If c > 0 Then
                            d = c
                        End If
                    End If
                    AdicionarNumeradoresMDfee(10, d)
                End If
            End If
            Return c
        Catch ex As Exception
            ' Rethrows as a new exception that carries only the original message.
            Throw New Exception(ex.Message)
        Finally
            If (Not Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
    End Function
    ''' <summary>
    ''' Returns the largest number still flagged free in ULT_MDfe. When there is none, Max yields
    ''' DBNull, whose ToString is empty, so 0 is returned.
    ''' </summary>
    Public Function ObterUltimoNUmeradordaMDfeeNR() As Integer
        Try
            Dim q As Integer = 0
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim dml As String = ""
            dml = "SELECT Max(ULT_MDfe.MDfe) AS MaxNFC_NR FROM ULT_MDfe where USO=0;"
            Command.CommandText = dml
            Dim r As Object = Command.ExecuteReader
            Do While r.Read
                If Not String.IsNullOrEmpty(r("MaxNFC_NR").ToString) Then
                    q = r("MaxNFC_NR")
                End If
            Loop
            r.Close()
            Command.Dispose()
            Return q
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If (Not Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
    End Function
    ''' <summary>
    ''' Inserts Loops + 1 free numbers, because the For runs from 0 to Loops inclusive, and each
    ''' insert is committed in its own transaction. The counter is incremented before each insert,
    ''' so with Loops 10 and apartirdDO 50 the rows are 51 to 61.
    ''' </summary>
    Function AdicionarNumeradoresMDfee(Optional ByVal Loops As Integer = 10, Optional ByVal apartirdDO As Integer = 0) As Boolean
        Dim flag As Boolean = False
        Try
            Command = New OleDbCommand
            Conectar()
            With Command
                For i As Integer = 0 To Loops
                    _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    apartirdDO = apartirdDO + 1
                    .Connection = connection
                    .CommandType = CommandType.Text
                    .CommandText = "INSERT INTO ULT_MDfe (MDfe,USO) VALUES (?,?)"
                    .Parameters.AddWithValue("?", apartirdDO)
                    .Parameters.AddWithValue("?", 0)
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                    _transacao.Commit()
                Next
            End With
            flag = True
            Return flag
        Catch ex As Exception
            ' Only the current insert is rolled back; rows committed in earlier iterations remain
            ' in the pool.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If (Not _transacao Is Nothing) Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If (Not Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
    End Function
    ''' <summary>
    ''' Returns the highest DOC saved in MDfe, read through PegaNUmerodeumaString, or 1 when the
    ''' table has no rows and Max yields DBNull.
    ''' </summary>
    Function VerificoUltimaMDfeSalvaNoBancoDeDados() As Integer
        Try
            Dim q As Integer = 1
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim sql As String = ""
            sql = "SELECT MAX(MDfe.DOC) AS MaxVendaDoc FROM MDfe"
            Command.CommandText = sql
            Dim r As Object = Command.ExecuteReader
            Do While r.Read
                If Not String.IsNullOrEmpty(r("MaxVendaDoc").ToString) Then
                    q = PegaNUmerodeumaString(r("MaxVendaDoc").ToString)
                End If
            Loop
            r.Close()
            Command.Dispose()
            Return q
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If (Not Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
    End Function
    ''' <summary>
    ''' Removes a number from the pool whatever its use flag. ObterUltimaMDfe calls it for numbers
    ''' that MDfe already holds.
    ''' </summary>
    Function ExcluirUltimoNumeroMDfe(ByVal numero As String) As Boolean
        Dim flag As Boolean = False
        Try
            Command = New OleDbCommand
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            Command.CommandText = "Delete  from ULT_MDfe  WHERE MDfe=?"
            Command.Parameters.AddWithValue("?", numero)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            flag = True
            Return flag
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If (Not _transacao Is Nothing) Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If (Not Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try

    End Function
    ''' <summary>
    ''' Sets the use flag of one pool number; ObterUltimaMDfe passes 1 to mark the chosen number as
    ''' taken.
    ''' </summary>
    Function ModificoStatusUltimoNUmeroMDfe(ByVal numero As String, ByVal status As Integer) As Boolean
        Dim flag As Boolean = False
        Try
            Command = New OleDbCommand
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            Command.CommandText = "UPDATE  ULT_MDfe set   USO=? WHERE MDfe=?"
            Dim statusconvert As Integer = status
            ' OleDb parameters are positional, so they must be added in the order the placeholders
            ' appear: USO first, then MDfe.
            Command.Parameters.AddWithValue("?", statusconvert)
            Command.Parameters.AddWithValue("?", numero.Trim)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            flag = True
            Return flag
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If (Not _transacao Is Nothing) Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If (Not Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try

    End Function
    ''' <summary>
    ''' Returns True when at least one MDfe row already has this DOC. TOP 50 only caps the rows
    ''' read, since a single row is enough.
    ''' </summary>
    Function VerificoSeEsteNumeroEstaUSado(ByVal Doc As String) As Boolean
        Try
            Doc = Doc.ToString
            Dim q As Boolean = False
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim sql As String = ""
            sql = "SELECT top 50 MDfe.Doc  FROM MDfe where MDfe.Doc=?"
            Command.CommandText = sql
            Command.Parameters.AddWithValue("?", Doc)
            Dim r As Object = Command.ExecuteReader
            Do While r.Read
                q = True
            Loop
            r.Close()
            Command.Dispose()
            Return q
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If (Not Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
    End Function
End Class
