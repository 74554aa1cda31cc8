' Hands out NFC-e document numbers from a pool table NFC_NR, where each row holds a number NR and
' a flag USO that is 0 while the number is free and 1 once it is taken. ObterUltimaNFCe drives the
' flow: it takes the smallest free number and discards it if VENDA already holds a matching
' NC-prefixed document. It then marks the chosen number taken and appends more free numbers after
' the largest free one, and it creates and seeds the table from VENDA when the table cannot be
' read. The database methods each build a fresh command on the shared connection, and those with
' Finally blocks dispose it and call Desconectar. Because of that, helpers called in the middle of
' ObterUltimaNFCe close the connection and later steps reconnect. The Command, transaction and
' table fields are shared by all methods, so calls must not overlap.
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Loguin.DAL.Conexao
Imports Solar.Core
Public Class ObterUltimaNFCeDao
    Dim Command = New OleDbCommand
    Dim da As New OleDbDataAdapter
    ''' <summary>
    ''' Holds the MetroImputBox prompt; after ShowDialog its Text is read back as the number the
    ''' user typed.
    ''' </summary>
    Dim frmModalGlobalImput As New Form
    Dim Dt As DataTable
    Dim _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Set by UltimoNumeradorDisponivel and offered as the default answer in
    ''' DefinirNumeroSequencia, which overwrites it with the user's choice.
    ''' </summary>
    Public ultimoDoc As Integer = 0
#Region "FUNÇÕES DA TABELA DE NUMERADORES HABILITADOS"
    ''' <summary>
    ''' Probes for NFC_NR by reading it whole: any failure, such as a missing table, returns False,
    ''' and success leaves the rows in Dt.
    ''' </summary>
    Public Function TabelaExiste() As Boolean
        Dim Status As Boolean = False
        Try
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim strCommand As String = ""
            strCommand = "SELECT * from NFC_NR"
            Command.CommandText = strCommand
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Status = True
        Catch ex As Exception
            Return Status
        End Try
        Return Status
    End Function
    ''' <summary>
    ''' Asks up to three times for a starting number; an answer whose Val is zero or less, including
    ''' blank or non-numeric text, counts as a failed try, and the third one returns False.
    ''' </summary>
    Public Function DefinirNumeroSequencia() As Boolean
        Dim Status As Boolean = False
        Dim tentivas As Integer = 0
liberarGridNovamente:
        Try

            frmModalGlobalImput = New MetroImputBox("Deseja usar qual  ", " Numeração ?", "", CStr(ultimoDoc))
            frmModalGlobalImput.ShowDialog()
            If Val(frmModalGlobalImput.Text.Trim) <= 0 Then
                tentivas += 1
                If tentivas = 3 Then
                    Status = False
                    Return Status
                End If
                GoTo liberarGridNovamente
            Else
                ' The raw text is converted to Integer here, so input such as 12a passes the Val
                ' check but fails the conversion and lands in the Catch, returning False.
                ultimoDoc = frmModalGlobalImput.Text.Trim
            End If
            Status = True
        Catch ex As Exception
            Status = False
        End Try
        Return Status
    End Function
    ''' <summary>
    ''' Creates the pool table inside a transaction; if the table already exists the statement fails
    ''' and the method returns False.
    ''' </summary>
    Public Function CriarTabelaNFe() As Boolean
        Dim Status As Boolean = False
        Try
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Dim strCommand As String = ""
            strCommand = "CREATE TABLE NFC_NR (uso byte,NR integer)"
            Command.CommandText = strCommand
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            Status = True
        Catch ex As Exception
            Status = False
        End Try
        Return Status
    End Function
    ''' <summary>
    ''' Inserts Loops + 1 free numbers, because the For runs from 0 to Loops, each one above the
    ''' last: Loops 10 starting from 50 gives NR 51 through 61, each committed in its own
    ''' transaction.
    ''' </summary>
    Public Function AdicionaNumeradoresAtabela(Optional Loops As Integer = 10, Optional apartirdDO As Integer = 0) As Boolean
        Dim Status As Boolean = False
        ' The outer loop repeats only when the error text matches the provider's closed-connection
        ' message; the Finally still runs and disconnects, and the retry restarts the For with
        ' apartirdDO already advanced, while rows committed before the failure remain.
        Do While True
            Try
                Command = New OleDbCommand
                Conectar()
                With Command
                    For n = 0 To Loops
                        ' Lets the form process pending messages between inserts so a long batch
                        ' does not freeze the interface.
                        Application.DoEvents()
                        _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                        apartirdDO += 1
                        .Connection = connection
                        .CommandType = CommandType.Text
                        .CommandText = "INSERT INTO NFC_NR (NR,USO) VALUES (?,?)"
                        .Parameters.AddWithValue("?", apartirdDO)
                        .Parameters.AddWithValue("?", 0)
                        .Transaction = _transacao
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                        _transacao.Commit()
                        Application.DoEvents()
                    Next
                End With
                Status = True
                Return Status
            Catch ex As Exception
                If ex.Message = "Operação inválida. A conexão está fechada." Then
                    Continue Do
                End If
                ' Any other error rolls back the open insert and rethrows a plain Exception
                ' carrying only the message.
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
        Loop
    End Function
    ''' <summary>
    ''' Lists at most 100 NC-prefixed sale documents, newest first by descending text order of Doc.
    ''' </summary>
    Public Function RelacionaTodasNotasFiscais() As DataTable
        Dim tabela As New DataTable
        Try
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim strCommand As String = "SELECT  top 100 VENDA.Doc  FROM VENDA where Left(venda.doc,2) ='NC' order by DOC DESC"
            Command.CommandText = strCommand
            da = New OleDbDataAdapter(Command)
            tabela = New DataTable
            da.Fill(tabela)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
        Return tabela
    End Function
    ''' <summary>
    ''' Loads the smallest free number into ultimoDoc despite the MaxNFNR alias; with no free rows
    ''' Min yields NULL, CInt fails, and ultimoDoc falls back to 1.
    ''' </summary>
    Public Function UltimoNumeradorDisponivel() As Boolean
        Dim Status As Boolean = False
        Try
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim strCommand As String = ""
            strCommand = "SELECT Min(NFC_NR.NR) AS MaxNFNR FROM NFC_NR where USO=0;"
            Command.CommandText = strCommand
            With Command.ExecuteReader
                Do While .Read
                    Try
                        ultimoDoc = CInt(.Item("MaxNFNR"))
                    Catch ex As Exception
                        ultimoDoc = 1
                    End Try
                Loop
                .Close()
                Command.Dispose()
            End With
            Status = True
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
        Return Status
    End Function
    ''' <summary>
    ''' Deletes every pool row with this NR, whether free or taken, using the same commit and
    ''' rollback pattern as ExcluirUltimoNumeroNFC.
    ''' </summary>
    Public Function ExcluirUltimoNumeroNR(numero As String) As Boolean
        Dim Status As Boolean = False
        Try
            Command = New OleDbCommand
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            Command.CommandText = "Delete  from NFC_NR  WHERE NR=?"
            Command.Parameters.AddWithValue("?", numero)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            Status = True
            Return Status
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

    ''' <summary>
    ''' Returns the next NFC-e number and reserves it. There are three paths: an empty pool asks the
    ''' user for a start, an unreadable table is created and seeded, and otherwise the smallest free
    ''' number is taken.
    ''' </summary>
    Public Function ObterUltimaNFCe() As Integer
        Dim Doc As Integer = 1
        ' Stays Nothing when the SELECT fails, so the Cont = 0 test in the Catch is not true and
        ' the prompt there reappears only when the table was read but empty.
        Dim Cont As Integer? = Nothing
        Try
            Try
                Command = New OleDbCommand
                Conectar()
                Command.Connection = connection
                Dim strCommand As String = ""
                strCommand = "SELECT * from NFC_NR"
                Command.CommandText = strCommand
                da = New OleDbDataAdapter(Command)
                Dt = New DataTable
                da.Fill(Dt)
                If Dt Is Nothing Then Throw New Exception("")
                Cont = Dt.Rows.Count
                If Cont = 0 Then
                    'PRECISO DEFINIR UMA SEQUENCIA PRA N TER DE COMEÇAR NA 1
                    frmModalGlobalImput = New MetroImputBox("Deseja usar qual  ", " Numeração ?", "", CStr(Doc))
                    frmModalGlobalImput.ShowDialog()
                    ' A blank answer skips the GoTo and falls through to novaTentativa, where the
                    ' empty table yields Doc 1.
                    If Not frmModalGlobalImput.Text.Trim = "" Then
                        ' Text is converted implicitly; non-numeric text throws and is handled by
                        ' the Catch below, which prompts once more because Cont is 0.
                        Doc = frmModalGlobalImput.Text.Trim
                        GoTo verificarNumero
                    End If
                End If
            Catch ex As Exception
                If Cont = 0 Then
                    frmModalGlobalImput = New MetroImputBox("Deseja usar qual  ", " Numeração ?", "", CStr(Doc))
                    frmModalGlobalImput.ShowDialog()
                    If Not frmModalGlobalImput.Text.Trim = "" Then
                        Doc = frmModalGlobalImput.Text.Trim
                        GoTo verificarNumero
                    End If
                End If
                ' Reached when the pool could not be read: the table is created and seeded with
                ' 1001 free numbers following the highest NC number found in VENDA.
                Command = New OleDbCommand
                Conectar()
                Command.Connection = connection
                _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                Dim strCommand As String = ""
                strCommand = "CREATE TABLE NFC_NR (uso byte,NR integer)"
                Command.CommandText = strCommand
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
                Command.Parameters.Clear()
                _transacao.Commit()
                Dim ultimoNumero As Integer = VerificoUltimaNFCSalvaNoBancoDeDados()
                ' Example: if the highest sale number is 120, rows 121 through 1121 are inserted
                ' and 121 becomes the candidate.
                AdicionarNumeradoresNFCe(1000, ultimoNumero)
rrrr:
                Doc = ultimoNumero + 1
                Doc = CStr(Doc)
                If VerificoSeEsteNumeroEstaUSado(Doc) Then
                    ExcluirUltimoNumeroNFC(Doc)
                    GoTo rrrr
                Else
                    ' Marks the candidate taken, then appends 11 free numbers after the largest
                    ' still free, keeping the pool ahead of use.
                    ModificoStatusUltimoNUmeroNFC(Doc, 1)
                    Dim NovoidNR = ObterUltimoNUmeradordaNFCeNR()
                    AdicionarNumeradoresNFCe(10, NovoidNR)
                End If
                Return Doc
            End Try
' Takes the smallest free NR as the candidate; a NULL result from an empty free set becomes 1.
novaTentativa:
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim strCommand1 As String = ""
            strCommand1 = "SELECT Min(NFC_NR.NR) AS MaxNFCNR FROM NFC_NR where USO=0;"
            Command.CommandText = strCommand1
            With Command.ExecuteReader
                Do While .Read
                    Try
                        Doc = CInt(.Item("MaxNFCNR"))
                    Catch ex As Exception
                        Doc = 1
                    End Try
                Loop
                .Close()
                Command.Dispose()
            End With
verificarNumero:
            ' A candidate already present in VENDA is removed from the pool and the search
            ' restarts, so the next smallest free number is tried.
            If VerificoSeEsteNumeroEstaUSado(Doc) Then
                ExcluirUltimoNumeroNFC(Doc)
                GoTo novaTentativa
            Else
                ' Candidate 1 triggers an initial seed of 1001 numbers, 2 through 1002, and is
                ' returned without its own row being marked taken.
                If Val(Doc) = 1 Then
                    AdicionarNumeradoresNFCe(1000, Doc)
                Else
                    ' Example: with free rows 51 to 61 and Doc 51, row 51 is marked taken, the
                    ' largest free number is 61, and new rows 62 to 72 are added.
                    ModificoStatusUltimoNUmeroNFC(Doc, 1)
                    Dim NovoidNR = ObterUltimoNUmeradordaNFCeNR()
                    ' With no free rows left, Max returns 0, so new numbers continue from Doc
                    ' instead of restarting at 1.
                    If NovoidNR = 0 Then
                        If Doc > 0 Then
                            NovoidNR = Doc
                        End If
                    End If
                    AdicionarNumeradoresNFCe(10, NovoidNR)
                End If
            End If
            Return Doc
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ' Helper calls have already disposed and cleared the shared Command, hence the Nothing
            ' check.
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
    ''' Returns the largest free NR, or 0 when no free rows exist, because a NULL Max turns into an
    ''' empty string and is skipped.
    ''' </summary>
    Public Function ObterUltimoNUmeradordaNFCeNR() As Integer
        Dim Doc As Integer = 0
        Try
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim strCommand As String = ""
            strCommand = "SELECT Max(NFC_NR.NR) AS MaxNFC_NR FROM NFC_NR where USO=0;"
            Command.CommandText = strCommand
            With Command.ExecuteReader
                Do While .Read
                    If Not String.IsNullOrEmpty(.Item("MaxNFC_NR").ToString) Then
                        Doc = CInt(.Item("MaxNFC_NR"))
                    End If
                Loop
                .Close()
                Command.Dispose()
            End With
            Return Doc
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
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
    ''' Same insert scheme as AdicionaNumeradoresAtabela without the retry loop or DoEvents: Loops +
    ''' 1 rows numbered from apartirdDO + 1, each in its own committed transaction, so a failure
    ''' rolls back only the current row.
    ''' </summary>
    Public Function AdicionarNumeradoresNFCe(Optional Loops As Integer = 10, Optional apartirdDO As Integer = 0) As Boolean
        Dim Status As Boolean = False
        Try
            Command = New OleDbCommand
            Conectar()
            With Command
                For n = 0 To Loops
                    _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    apartirdDO += 1
                    .Connection = connection
                    .CommandType = CommandType.Text
                    .CommandText = "INSERT INTO NFC_NR (NR,USO) VALUES (?,?)"
                    .Parameters.AddWithValue("?", apartirdDO)
                    .Parameters.AddWithValue("?", 0)
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                    _transacao.Commit()
                Next
            End With
            Status = True
            Return Status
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
    ''' <summary>
    ''' Finds the highest NC document in VENDA and extracts its number with PegaNUmerodeumaString,
    ''' returning 1 when none exist. MAX compares text, so it picks the numerically highest only
    ''' while NC codes share one width, such as the width 7 passed to ZeroFill in
    ''' VerificoSeEsteNumeroEstaUSado.
    ''' </summary>
    Public Function VerificoUltimaNFCSalvaNoBancoDeDados() As Integer
        Dim Doc As Integer = 1
        Try
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim strCommand As String = ""
            strCommand = "SELECT MAX(VENDA.DOC) AS MaxVendaDoc FROM VENDA where Left(venda.doc,2) ='NC'"
            Command.CommandText = strCommand
            With Command.ExecuteReader
                Do While .Read
                    If Not String.IsNullOrEmpty(.Item("MaxVendaDoc").ToString) Then
                        Doc = CInt(PegaNUmerodeumaString(.Item("MaxVendaDoc").ToString))
                    End If
                Loop
                .Close()
                Command.Dispose()
            End With
            Return Doc
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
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
    ''' Removes a number from the pool; ObterUltimaNFCe calls it when that number already appears in
    ''' VENDA, so the Min query stops offering it.
    ''' </summary>
    Public Function ExcluirUltimoNumeroNFC(numero As String) As Boolean
        Dim Status As Boolean = False
        Try
            Command = New OleDbCommand
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            Command.CommandText = "Delete  from NFC_NR  WHERE NR=?"
            Command.Parameters.AddWithValue("?", numero)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            Status = True
            Return Status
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
    ''' <summary>
    ''' OleDb binds ? placeholders by position, so status must be added before the NR value to match
    ''' USO=? followed by NR=?.
    ''' </summary>
    Public Function ModificoStatusUltimoNUmeroNFC(numero As String, status As Integer) As Boolean
        Dim Cadastrado As Boolean = False
        Try
            Command = New OleDbCommand
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            Command.CommandText = "UPDATE  NFC_NR set   USO=? WHERE NR=?"
            Command.Parameters.AddWithValue("?", status)
            Command.Parameters.AddWithValue("?", numero.Trim)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            Cadastrado = True
            Return Cadastrado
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
    ''' <summary>
    ''' Builds the document code as NC plus Doc passed through ZeroFill with width 7 and reports
    ''' whether any VENDA row carries it; a single row read is enough to set True.
    ''' </summary>
    Public Function VerificoSeEsteNumeroEstaUSado(Doc As String) As Boolean
        Try
            Doc = "NC" + ZeroFill(Doc.ToString, 7)
            Dim Status As Boolean = False
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim strCommand As String = ""
            strCommand = "SELECT top 50 VENDA.Doc  FROM VENDA where VENDA.Doc=?"
            Command.CommandText = strCommand
            Command.Parameters.AddWithValue("?", Doc)
            With Command.ExecuteReader
                Do While .Read
                    Status = True
                Loop
                .Close()
                Command.Dispose()
            End With
            Return Status
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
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
