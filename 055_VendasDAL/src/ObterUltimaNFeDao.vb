' Keeps a pool of electronic invoice numbers in the OLE DB table NFE_NR, where each row holds a
' number NR and a flag USO: 0 while the number is available and 1 once it is handed out.
' ObterUltimaNFe drives the flow. It creates or seeds the table when needed, asks for a starting
' number through a modal input box, skips numbers already saved as "NF" documents in VENDA, marks
' the chosen number and appends more free rows. Each helper ObterUltimaNFe calls opens the
' connection with Conexao.Conectar and rebuilds the shared Command field; its Finally disposes
' Command, sets it to Nothing and calls Conexao.Desconectar, so each helper call ends the caller's
' command and connection.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports System.Data
Imports System.Data.SqlClient
Imports Key.Entidades
Imports GENERIC.BLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao ' Importa extenção Solar para poder ultilizar com todas funcionalidades

Public Class ObterUltimaNFeDao
    ''' <summary>
    ''' Declared without a type, so it is an Object whose members are bound at run time. Each method
    ''' assigns a new OleDbCommand here, and the helpers' Finally blocks set it back to Nothing,
    ''' which is why ObterUltimaNFe builds a fresh command after helper calls.
    ''' </summary>
    Private Command = New OleDbCommand
    Dim da As OleDbDataAdapter = New OleDbDataAdapter
    Dim frmModalGlobalImput As Form = New Form
    ''' <summary>
    ''' Filled by TabelaExiste and ObterUltimaNFe; RelacionaTodasNotasFiscais fills a local table of
    ''' the same name instead.
    ''' </summary>
    Dim Dt As DataTable

    ''' <summary>
    ''' Shared by every write method; each begins a new transaction here, and those with a Finally
    ''' dispose it and reset it to Nothing.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Set by DefinirNumeroSequencia and UltimoNumeradorDisponivel and offered as the default in
    ''' the input box; ObterUltimaNFe and ObterUltimaNFe_ use a local of the same name, so they
    ''' neither read nor change this field.
    ''' </summary>
    Public ultimoDoc As Integer = 0

    ''' <summary>
    ''' Probes for NFE_NR by selecting all its rows: any exception, such as a missing table, yields
    ''' False. With no Finally here, the connection opened by Conexao.Conectar stays open.
    ''' </summary>
    Public Function TabelaExiste() As Boolean
        Dim fc As Boolean = False
        Try
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection

            Dim condiction As String = ""
            Dim cSql As String = ""


            cSql = "SELECT * from NFE_NR"

            With Command
                .CommandText = cSql

                da = New OleDbDataAdapter(Command)
                Dt = New DataTable
                da.Fill(Dt)

                fc = True
            End With
        Catch ex As Exception
            Return fc
        End Try
        Return fc
    End Function

    ''' <summary>
    ''' Asks for a starting number and stores it in ultimoDoc. Text that Val reads as zero or less
    ''' (empty, letters, "0", "-5") counts as a failed try and prompts again; the third failure ends
    ''' the loop with False. A positive value returns True, while an exception from the dialog or
    ''' the conversion returns False.
    ''' </summary>
    Public Function DefinirNumeroSequencia() As Boolean
        Dim fc As Boolean = False
        Dim tentativaDeDefinirNumeracao As Integer = 0
        Do
            ' Pergunta qual é a numeração de partida
            Try
                frmModalGlobalImput = New MetroImputBox("Deseja usar qual  ", " Numeração ?", "", ultimoDoc)
                frmModalGlobalImput.ShowDialog()

                If Val(frmModalGlobalImput.Text.Trim) <= 0 Then
                    tentativaDeDefinirNumeracao += 1
                    If tentativaDeDefinirNumeracao = 3 Then
                        fc = False
                        Exit Do
                    End If

                    Continue Do
                End If
                ' Assigning the trimmed text to the Integer field converts it at run time, so text
                ' such as "12abc", which Val reads as 12, throws here and lands in Catch.
                ultimoDoc = frmModalGlobalImput.Text.Trim()
                fc = True
            Catch ex As Exception
                fc = False
            End Try
            ' Reached after success or an exception, so only the Val check above makes the loop
            ' repeat.
            Exit Do

        Loop
        Return fc
    End Function


    ''' <summary>
    ''' Creates NFE_NR with a byte flag and an integer number inside a transaction; returns True on
    ''' success and False on any exception, leaving the connection open.
    ''' </summary>
    Public Function CriarTabelaNFe() As Boolean ' cria a tabela de NFE_NR
        Dim fc As Boolean = False
        Try
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Dim condiction As String = ""
            Dim cSql As String = ""
            cSql = "CREATE TABLE NFE_NR (uso byte,NR integer)"
            With Command
                .CommandText = cSql
                .Transaction = _transacao
                .ExecuteNonQuery() ' Executa o comando sql
                .Parameters.Clear() ' Limpa os paramentros                
            End With
            _transacao.Commit()
            Return True
        Catch ex As Exception
            Return False
        End Try


        Return fc
    End Function


    ''' <summary>
    ''' Inserts Loops + 1 free rows, because the For runs from 0 to Loops inclusive, numbered upward
    ''' from apartirdDO + 1. Example: Loops = 10 and apartirdDO = 500 insert 501 through 511 with
    ''' USO = 0. Each row commits in its own transaction, so rows committed before a failure remain.
    ''' Application.DoEvents lets the UI process messages between rows.
    ''' </summary>
    Function AdicionaNumeradoresAtabela(Optional Loops As Integer = 10, Optional apartirdDO As Integer = 0) As Boolean
        Dim fc As Boolean = False
        Try
            Command = New OleDbCommand
            Conexao.Conectar()
            ' inicia trasação
            With Command
                For i As Integer = 0 To Loops
                    Application.DoEvents()
                    _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    apartirdDO = apartirdDO + 1
                    .Connection = Conexao.connection
                    .CommandType = CommandType.Text
                    ' OLE DB binds ? by position, so the first value added becomes NR and the
                    ' second USO, matching the column list.
                    .CommandText = "INSERT INTO NFE_NR (NR,USO) VALUES (?,?)"
                    .Parameters.AddWithValue("?", apartirdDO)
                    .Parameters.AddWithValue("?", 0)
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    ' The same command is reused on every pass, so without clearing, the next
                    ' insert would carry four parameters.
                    .Parameters.Clear()
                    _transacao.Commit()
                    Application.DoEvents()
                Next

            End With
            fc = True
            Return fc
        Catch ex As Exception
            _transacao.Rollback()
            ' Rethrows the original exception after rolling back the row in progress.
            Throw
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
    ''' Returns up to 100 VENDA.Doc values beginning with "NF", sorted descending as text, so the
    ''' top rows are the highest numbers only when all documents have the same length.
    ''' </summary>
    Public Function RelacionaTodasNotasFiscais() As DataTable
        Dim Dt As DataTable = New DataTable
        Try
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection

            Dim condiction As String = ""
            Dim cSql = "SELECT  top 100 VENDA.Doc  FROM VENDA where Left(venda.doc,2) ='NF' order by DOC DESC"

            With Command
                .CommandText = cSql
                da = New OleDbDataAdapter(Command)
                Dt = New DataTable
                da.Fill(Dt)
            End With

        Catch ex As Exception
            Throw
        Finally

            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()
            Conexao.Desconectar()
        End Try
        Return Dt
    End Function

    ''' <summary>
    ''' Stores the smallest free NR in ultimoDoc despite the alias MaxNFNR. When no row has USO = 0,
    ''' Min yields NULL, converting DBNull to Integer throws, and the inner Catch sets 1. Returns
    ''' True once the query has run.
    ''' </summary>
    Function UltimoNumeradorDisponivel() As Boolean
        Dim fc As Boolean = False
        Try
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection

            Dim condiction As String = ""
            Dim cSql As String = ""
            cSql = "SELECT Min(NFE_NR.NR) AS MaxNFNR FROM NFE_NR where USO=0;"
            With Command
                .CommandText = cSql
                Dim rdr = .ExecuteReader()
                While rdr.Read()
                    Try
                        ultimoDoc = rdr("MaxNFNR")
                    Catch
                        ultimoDoc = 1
                    End Try

                End While
                rdr.Close()
                .Dispose()
                fc = True
            End With
            Return fc
        Catch ex As Exception
            Throw
        Finally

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
    ''' Deletes the pool row whose NR equals numero in its own transaction and returns True; on
    ''' failure it rolls back and rethrows the original exception.
    ''' </summary>
    Public Function ExcluirUltimoNumeroNR(numero As String) As Boolean
        Dim fc As Boolean = False

        Try
            Command = New OleDbCommand
            Conexao.Conectar()
            '  inicia trasação
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Conexao.connection
                .CommandText = "Delete  from NFE_NR  WHERE NR=?"
                .Parameters.AddWithValue("?", numero)

                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            Return True
        Catch ex As Exception
            _transacao.Rollback()
            Throw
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
        Return fc
    End Function

    ''' <summary>
    ''' Follows the same steps as ObterUltimaNFe below; the comments there apply here too.
    ''' </summary>
    Public Function ObterUltimaNFe_() As Integer
        Dim fc As New Boolean
        fc = False
        Dim ultimoDoc As Integer = 1
        Dim qdeRegistros As Integer? = Nothing
        Try
            Try
                Command = New OleDbCommand
                Conexao.Conectar()
                Command.Connection = Conexao.connection

                Dim condiction As String = ""
                Dim cSql As String = ""


                cSql = "SELECT * from NFE_NR"

                With Command
                    .CommandText = cSql

                    da = New OleDbDataAdapter(Command)
                    Dt = New DataTable
                    da.Fill(Dt)
                    If Dt Is Nothing Then Throw New Exception("") ' lança uma exeção 
                    qdeRegistros = Dt.Rows.Count
                    If qdeRegistros = 0 Then
                        frmModalGlobalImput = New MetroImputBox("Deseja usar qual  ", " Numeração ?", "", ultimoDoc)
                        frmModalGlobalImput.ShowDialog()
                        If frmModalGlobalImput.Text.Trim() <> "" Then
                            ultimoDoc = frmModalGlobalImput.Text.Trim() + ""
                            GoTo ProcessoController
                        End If


                    End If

                End With

            Catch ex As Exception
                If qdeRegistros = 0 Then
                    frmModalGlobalImput = New MetroImputBox("Deseja usar qual  ", " Numeração ?", "", ultimoDoc)
                    frmModalGlobalImput.ShowDialog()
                    If frmModalGlobalImput.Text.Trim() <> "" Then
                        ultimoDoc = frmModalGlobalImput.Text.Trim() + ""
                        GoTo ProcessoController

                    End If
                End If

                Command = New OleDbCommand
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

                Dim condiction As String = ""
                Dim cSql As String = ""
                cSql = "CREATE TABLE NFE_NR (uso byte,NR integer)"
                With Command
                    .CommandText = cSql
                    .Transaction = _transacao
                    .ExecuteNonQuery() ' Executa o comando sql
                    .Parameters.Clear() ' Limpa os paramentros                
                End With
                _transacao.Commit()


                '**************Pegar ultima nota salva no DB*********************
                Dim itemVetido As Integer = VerificoUltimaNFSalvaNoBancoDeDados()
                AdicionarNumeradoresNFe(1000, itemVetido) ' Adicione mais 1000 numeros antes de começar as adicionas
                Do
                    ultimoDoc = itemVetido + 1


                    ultimoDoc = ultimoDoc.ToString
                    Dim jaEstaSendoUsado As Boolean = VerificoSeEsteNumeroEstaUSado(ultimoDoc)
                    If jaEstaSendoUsado = False Then
                        Exit Do
                    End If
                    ExcluirUltimoNumeroNF(ultimoDoc)
                Loop
                ModificoStatusUltimoNUmeroNF(ultimoDoc, 1)
                Dim itemVetido1 As Integer = ObterUltimoNUmeradordaNFeNR()
                AdicionarNumeradoresNFe(10, itemVetido1)
                Return ultimoDoc
            End Try
processo:
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection


            Dim cSql_UltimaNFSalvaCliente As String = ""
            cSql_UltimaNFSalvaCliente = "SELECT Min(NFE_NR.NR) AS MaxNFNR FROM NFE_NR where USO=0;"
            With Command
                .CommandText = cSql_UltimaNFSalvaCliente
                Dim rdr = .ExecuteReader()
                While rdr.Read()
                    Try
                        ultimoDoc = rdr("MaxNFNR")
                    Catch
                        ultimoDoc = 1
                    End Try
                End While
                rdr.Close()
                .Dispose()
            End With
ProcessoController:
            If VerificoSeEsteNumeroEstaUSado(ultimoDoc) Then
                ExcluirUltimoNumeroNF(ultimoDoc)
                GoTo processo
            End If
            If Val(ultimoDoc) = 1 Then
                AdicionarNumeradoresNFe(1000, ultimoDoc)
            Else
                ModificoStatusUltimoNUmeroNF(ultimoDoc, 1)
                Dim itemVetido1 As Integer = ObterUltimoNUmeradordaNFeNR()
                If itemVetido1 = 0 Then

                    If ultimoDoc > 0 Then itemVetido1 = ultimoDoc

                End If

                AdicionarNumeradoresNFe(10, itemVetido1)
            End If

            Return ultimoDoc
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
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
    ''' Returns the next invoice number. An empty NFE_NR prompts for a starting number, a failed
    ''' read creates the table and seeds it from the highest NF sale, and otherwise the smallest
    ''' free number is taken. A candidate already in VENDA is dropped from the pool and the next one
    ''' is read. Unless the candidate is 1, it is marked USO = 1 and 11 rows are added past the
    ''' highest free number; a candidate of 1 instead adds 1001 rows numbered from 2.
    ''' </summary>
    Public Function ObterUltimaNFe() As Integer
        Dim fc As New Boolean
        fc = False
        Dim ultimoDoc As Integer = 1
        ' Stays Nothing when the Fill below throws, which lets the Catch tell a failed read apart
        ' from an empty table.
        Dim qdeRegistros As Integer? = Nothing
        Try
            Try
                Command = New OleDbCommand
                Conexao.Conectar()
                Command.Connection = Conexao.connection

                Dim condiction As String = ""
                Dim cSql As String = ""


                cSql = "SELECT * from NFE_NR"

                With Command
                    .CommandText = cSql

                    da = New OleDbDataAdapter(Command)
                    Dt = New DataTable
                    da.Fill(Dt)
                    If Dt Is Nothing Then Throw New Exception("") ' lança uma exeção 
                    qdeRegistros = Dt.Rows.Count
                    ' With no rows, the user picks the first number; a non-blank answer skips the
                    ' pool reads and goes straight to the VENDA check. A blank answer falls
                    ' through to processo, where the smallest free number is NULL and so becomes
                    ' 1.
                    If qdeRegistros = 0 Then
                        frmModalGlobalImput = New MetroImputBox("Deseja usar qual  ", " Numeração ?", "", ultimoDoc)
                        frmModalGlobalImput.ShowDialog()
                        If frmModalGlobalImput.Text.Trim() <> "" Then
                            ' Converting the text to Integer throws on non-numeric input; the
                            ' Catch then sees qdeRegistros = 0 and prompts again.
                            ultimoDoc = frmModalGlobalImput.Text.Trim() + ""
                            GoTo ProcessoController
                        End If


                    End If

                End With

            Catch ex As Exception
                ' Comparing a Nothing Integer? with 0 gives Nothing, which If treats as False, so
                ' when the read itself failed the prompt is skipped and the table is created
                ' instead.
                If qdeRegistros = 0 Then
                    frmModalGlobalImput = New MetroImputBox("Deseja usar qual  ", " Numeração ?", "", ultimoDoc)
                    frmModalGlobalImput.ShowDialog()
                    If frmModalGlobalImput.Text.Trim() <> "" Then
                        ultimoDoc = frmModalGlobalImput.Text.Trim() + ""
                        GoTo ProcessoController

                    End If
                End If

                Command = New OleDbCommand
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                ' After a failed read, the code creates NFE_NR here in its own transaction.
                _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

                Dim condiction As String = ""
                Dim cSql As String = ""
                cSql = "CREATE TABLE NFE_NR (uso byte,NR integer)"
                With Command
                    .CommandText = cSql
                    .Transaction = _transacao
                    .ExecuteNonQuery() ' Executa o comando sql
                    .Parameters.Clear() ' Limpa os paramentros                
                End With
                _transacao.Commit()


                '**************Pegar ultima nota salva no DB*********************
                Dim itemVetido As Integer = VerificoUltimaNFSalvaNoBancoDeDados()
                ' Seeds the new table with 1001 free numbers after the highest NF sale: if that
                ' sale is number 120, rows 121 to 1121 are inserted and 121 becomes the candidate.
                AdicionarNumeradoresNFe(1000, itemVetido) ' Adicione mais 1000 numeros antes de começar as adicionas
                Do
                    ' Each pass takes itemVetido + 1 and checks it against VENDA; a number already
                    ' sold has its pool row deleted.
                    ultimoDoc = itemVetido + 1


                    ultimoDoc = ultimoDoc.ToString
                    Dim jaEstaSendoUsado As Boolean = VerificoSeEsteNumeroEstaUSado(ultimoDoc)
                    If jaEstaSendoUsado = False Then
                        Exit Do
                    End If
                    ExcluirUltimoNumeroNF(ultimoDoc)
                Loop
                ' Marks the candidate as taken, then appends 11 rows past the highest free number:
                ' with 121 taken and 1121 highest, rows 1122 to 1132 are added.
                ModificoStatusUltimoNUmeroNF(ultimoDoc, 1)
                Dim itemVetido1 As Integer = ObterUltimoNUmeradordaNFeNR()
                AdicionarNumeradoresNFe(10, itemVetido1)
                Return ultimoDoc
            End Try
' Reached after a normal read of a non-empty table, after a blank answer, or from the VENDA check
' below; a fresh command and connection are needed because helpers leave Command as Nothing and
' the connection closed.
processo:
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection


            Dim cSql_UltimaNFSalvaCliente As String = ""
            ' Takes the smallest free number; when there is none, Min returns NULL, the DBNull
            ' conversion throws and the candidate falls back to 1.
            cSql_UltimaNFSalvaCliente = "SELECT Min(NFE_NR.NR) AS MaxNFNR FROM NFE_NR where USO=0;"
            With Command
                .CommandText = cSql_UltimaNFSalvaCliente
                Dim rdr = .ExecuteReader()
                While rdr.Read()
                    Try
                        ultimoDoc = rdr("MaxNFNR")
                    Catch
                        ultimoDoc = 1
                    End Try
                End While
                rdr.Close()
                .Dispose()
            End With
ProcessoController:
            ' A candidate already saved as a sale document is removed from the pool and the
            ' smallest free number is read again, repeating until the candidate is not in VENDA.
            If VerificoSeEsteNumeroEstaUSado(ultimoDoc) Then
                ExcluirUltimoNumeroNF(ultimoDoc)
                GoTo processo
            End If
            ' A candidate of 1 can come from the NULL fallback, a typed 1 or a real free row 1. In
            ' each case 1001 rows numbered 2 to 1002 are added and 1 is returned without being
            ' marked.
            If Val(ultimoDoc) = 1 Then
                AdicionarNumeradoresNFe(1000, ultimoDoc)
            Else
                ModificoStatusUltimoNUmeroNF(ultimoDoc, 1)
                Dim itemVetido1 As Integer = ObterUltimoNUmeradordaNFeNR()
                ' Zero means no free row exists, as when a number was typed on an empty table, so
                ' the candidate becomes the base. Typing 500 there updates no row, finds no
                ' maximum, adds rows 501 to 511 and returns 500.
                If itemVetido1 = 0 Then

                    If ultimoDoc > 0 Then itemVetido1 = ultimoDoc

                End If

                AdicionarNumeradoresNFe(10, itemVetido1)
            End If

            Return ultimoDoc
        Catch ex As Exception
            ' Callers receive a plain Exception that carries only the original message.
            Throw New Exception(ex.Message)
        Finally
            ' Helper calls may already have set Command to Nothing, hence the check.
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
    ''' Returns the highest free NR, or 0 when no row has USO = 0: the NULL maximum becomes an empty
    ''' string and the value is skipped. ObterUltimaNFe depends on that 0 to detect an empty pool.
    ''' </summary>
    Public Function ObterUltimoNUmeradordaNFeNR() As Integer
        Try
            Dim fc As New Boolean
            fc = False
            Dim ultimoPedido As Integer = 0
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection

            Dim condiction As String = ""
            Dim cSql As String = ""
            cSql = "SELECT Max(NFE_NR.NR) AS MaxNF_NR FROM NFE_NR where USO=0;"

            With Command
                .CommandText = cSql
                Dim rdr = .ExecuteReader()
                While rdr.Read()
                    'verifica se o resultado da consulta é nulo
                    If Not String.IsNullOrEmpty(rdr("MaxNF_NR").ToString()) Then
                        Try
                            ultimoPedido = rdr("MaxNF_NR")
                        Catch
                            ultimoPedido = 1
                        End Try
                    End If
                End While
                rdr.Close()
                .Dispose()
            End With

            Return ultimoPedido

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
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
    ''' Uses the same insert loop as AdicionaNumeradoresAtabela without yielding to the UI: Loops +
    ''' 1 rows numbered from apartirdDO + 1. Errors are rethrown as a plain Exception carrying only
    ''' the message.
    ''' </summary>
    Function AdicionarNumeradoresNFe(Optional Loops As Integer = 10, Optional apartirdDO As Integer = 0) As Boolean
        Dim fc As Boolean = False
        Try
            Command = New OleDbCommand
            Conexao.Conectar()
            ' inicia trasação
            With Command
                For i As Integer = 0 To Loops
                    _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    apartirdDO = apartirdDO + 1
                    .Connection = Conexao.connection
                    .CommandType = CommandType.Text
                    .CommandText = "INSERT INTO NFE_NR (NR,USO) VALUES (?,?)"
                    .Parameters.AddWithValue("?", apartirdDO)
                    .Parameters.AddWithValue("?", 0)
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                    _transacao.Commit()


                Next
            End With

            fc = True
            Return fc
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
    ''' Reads the highest VENDA.DOC beginning with "NF", compared as text, and passes it to
    ''' ExtencaoSolar.PegaNUmerodeumaString. MAX returns one row even with no matches, holding NULL,
    ''' so an empty string reaches that call; if the call throws, the result is 1. ObterUltimaNFe
    ''' uses the result as the base when seeding.
    ''' </summary>
    Function VerificoUltimaNFSalvaNoBancoDeDados() As Integer
        Try
            Dim Em_ultimoDoc As Integer = 1
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection


            Dim cSql_ObterUltimaNFe As String = ""
            cSql_ObterUltimaNFe = "SELECT MAX(VENDA.DOC) AS MaxVendaDoc FROM VENDA where Left(venda.doc,2) ='NF'"
            With Command
                .CommandText = cSql_ObterUltimaNFe
                Dim rdr = .ExecuteReader()
                While rdr.Read()
                    Try
                        Em_ultimoDoc = ExtencaoSolar.PegaNUmerodeumaString(rdr("MaxVendaDoc").ToString())
                    Catch
                        Em_ultimoDoc = 1
                    End Try
                End While
                rdr.Close()
                .Dispose()
            End With


            Return Em_ultimoDoc
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally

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
    ''' Deletes the pool row for numero in its own transaction; unlike ExcluirUltimoNumeroNR, it
    ''' rethrows failures as a plain Exception carrying only the message.
    ''' </summary>
    Public Function ExcluirUltimoNumeroNF(numero As String) As Boolean
        Dim fc As Boolean = False

        Try
            Command = New OleDbCommand
            Conexao.Conectar()
            '  inicia trasação
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Conexao.connection
                .CommandText = "Delete  from NFE_NR  WHERE NR=?"
                .Parameters.AddWithValue("?", numero)

                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            Return True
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
        Return fc
    End Function

    ''' <summary>
    ''' Sets USO to status on the row whose NR equals the trimmed numero; ObterUltimaNFe passes 1 to
    ''' take a number. Status is added first because OLE DB binds ? by position. A number with no
    ''' row changes nothing and still returns True.
    ''' </summary>
    Public Function ModificoStatusUltimoNUmeroNF(numero As String, status As Integer) As Boolean
        Dim fc As Boolean = False
        Try
            Command = New OleDbCommand
            Conexao.Conectar()
            '  inicia trasação
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Conexao.connection
                .CommandText = "UPDATE  NFE_NR set   USO=? WHERE NR=?"
                .Parameters.AddWithValue("?", status)
                .Parameters.AddWithValue("?", numero.Trim)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            Return True
        Catch ex As Exception
            _transacao.Rollback()
            Throw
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
        Return fc
    End Function

    ''' <summary>
    ''' Reports whether VENDA already holds a document formed as "NF" followed by
    ''' ExtencaoSolar.ZeroFill of the number with width 7; a single matching row sets True. Callers
    ''' pass an Integer candidate, which converts implicitly to this String parameter.
    ''' </summary>
    Function VerificoSeEsteNumeroEstaUSado(Doc As String) As Boolean
        Try
            Doc = "NF" & ExtencaoSolar.ZeroFill(Doc.ToString, 7)
            Dim fc As Boolean = False
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection

            Dim condiction As String = ""
            Dim cSql As String = ""

            cSql = "SELECT top 50 VENDA.Doc  FROM VENDA where VENDA.Doc=?"
            With Command
                .CommandText = cSql
                .Parameters.AddWithValue("?", Doc)
                Dim rdr = .ExecuteReader()
                While rdr.Read()
                    fc = True

                End While
                rdr.Close()
                .Dispose()
            End With
            Return fc
        Catch ex As Exception
            Throw
        Finally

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
