' Hands out NFS-e numbers from a pool kept in the NFSE_NR table, where each row holds a number NR
' and a flag USO, 0 for free and 1 for taken. ObterUltimaNFSe is the main path: it picks the
' lowest free number, drops any number that a VENDA row with an 'NS' document already holds, marks
' the pick as taken and tops the pool up above its highest free number. When NFSE_NR cannot be
' read or is empty, it creates the table and seeds it from the last 'NS' sale. Every method opens
' with Conectar, closes with Desconectar and shares the Command and _transacao fields, so a helper
' call leaves Command set to Nothing.
Imports Loguin.DAL.Conexao
Imports System.Data.OleDb
Imports Solar.Core
Imports GENERIC.BLL
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterUltimoNFSeDao
    ''' <summary>
    ''' Shared by every method: each one assigns a fresh command here, and its Finally block
    ''' disposes it and sets it to Nothing.
    ''' </summary>
    Dim Command = New OleDb.OleDbCommand
    Dim da As New Data.OleDb.OleDbDataAdapter
    Dim Dt As DataTable
    ''' <summary>
    ''' Holds the transaction of the current write; the writing methods dispose it and reset it to
    ''' Nothing in their Finally blocks.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Returns the lowest free NR without marking it. When no row has USO=0, Min yields a null, the
    ''' assignment to Integer fails inside the inner Try, and the result falls back to 1, the same
    ''' value as a pool whose lowest free number is 1.
    ''' </summary>
    Public Function ObterUltimoRPS() As Integer
        Dim iRetorno As Integer = 1
        Try
            Command = New Data.OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim Sql As String = ""
            Sql = "SELECT Min(NFSE_NR.NR) AS MaxNFNR FROM NFSE_NR where USO=0;"
            Command.CommandText = Sql

            Dim dtReader As Object = Command.ExecuteReader()

            Do While dtReader.Read()
                Try
                    iRetorno = dtReader.Item("MaxNFNR")
                Catch ex As Exception
                    iRetorno = 1
                End Try
            Loop
            dtReader.Close()
            Command.Dispose()
            Return iRetorno
        Catch ex As Exception
            ' Only the message is passed on; the original exception type and stack trace are
            ' dropped.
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
    ''' Reserves and returns the next NFS-e number. A failed read or an empty table sends control to
    ''' the Catch below, which builds the pool; otherwise the loop further down takes free numbers
    ''' in ascending order.
    ''' </summary>
    Public Function ObterUltimaNFSe() As Integer
        Dim iRetorno As Integer = 1
        Try
            Try
                Command = New Data.OleDb.OleDbCommand
                Conectar()
                Command.Connection = connection
                Dim Sql As String = ""
                Sql = "SELECT * from NFSE_NR"
                Command.CommandText = Sql

                da = New OleDbDataAdapter(Command)
                Dt = New DataTable
                da.Fill(Dt)

                If Dt.Rows.Count = 0 Then
                    ' An empty pool is handled like a missing table, so both cases reach the
                    ' seeding code in the Catch.
                    Throw New Exception("")
                End If

            Catch ex As Exception
                Command = New Data.OleDb.OleDbCommand
                Conectar()
                Command.Connection = connection
                _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                Dim sql As String = ""
                sql = "CREATE TABLE NFSE_NR (uso byte,NR integer)"
                Command.CommandText = sql
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
                Command.Parameters.Clear()
                _transacao.Commit()
                Dim UltimoDocFaturadoNestemomento As Integer = VerificoUltimaNFSSalvaNoBancoDeDados()
                ' Seeds 101 free numbers after the last 'NS' sale, because the For loop in
                ' AdicionarNumeradoresNFSe runs from 0 to Loops inclusive; with a last sale of 40,
                ' this inserts 41 through 141.
                AdicionarNumeradoresNFSe(100, UltimoDocFaturadoNestemomento)
                ' While a VENDA row already carries the candidate number, that number is removed
                ' from the pool before the check is repeated.
                Do
                    iRetorno = UltimoDocFaturadoNestemomento + 1
                    iRetorno = iRetorno.ToString
                    If Not VerificoSeEsteNumeroEstaUSado(iRetorno.ToString) Then Exit Do
                    ExcluirUltimoNumeroNFS(iRetorno.ToString)
                Loop
                ' Marks the chosen number as taken, then adds two more rows above the highest free
                ' number. If no free row is left, ObterUltimoNUmeradordaNFSeNR returns iRetorno
                ' itself, so the new rows start just after it.
                ModificoStatusUltimoNUmeroNFS(iRetorno.ToString, 1)
                Dim ultimonumerodbase As Integer = ObterUltimoNUmeradordaNFSeNR(iRetorno)
                AdicionarNumeradoresNFSe(1, ultimonumerodbase)
                Return iRetorno

            End Try

            ' Command is recreated on every pass because the helper calls at the bottom of the
            ' loop dispose it and set the shared field to Nothing.
            Do
                Command = New Data.OleDb.OleDbCommand
                Conectar()
                Command.Connection = connection
                Dim SQ As String = ""
                SQ = "SELECT Min(NFSE_NR.NR) AS MaxNFNR FROM NFSE_NR where USO=0;"
                Command.CommandText = SQ

                Dim dtReader As Object = Command.ExecuteReader()

                Do While dtReader.Read()
                    Try
                        iRetorno = dtReader.Item("MaxNFNR")
                    Catch ex As Exception
                        iRetorno = 1
                    End Try
                Loop
                dtReader.Close()
                Command.Dispose()

                ' A number already found on a sale is deleted, so the next pass reads the
                ' next-lowest free number; with 7 and 8 free and 7 already sold, 7 is deleted and
                ' 8 is returned.
                If Not VerificoSeEsteNumeroEstaUSado(iRetorno) Then Exit Do
                ExcluirUltimoNumeroNFS(iRetorno)
            Loop

            ' A result of 1 means either that the lowest free number is 1 or that there was no
            ' free row. In both cases, rows 2 through 102 are added and number 1 is not flagged as
            ' taken.
            If Val(iRetorno) = 1 Then
                AdicionarNumeradoresNFSe(100, iRetorno)
            Else
                ' Otherwise the pick is flagged as taken and 11 rows follow the highest free
                ' number; if the highest free number is 60, this inserts 61 through 71.
                ModificoStatusUltimoNUmeroNFS(iRetorno, 1)
                Dim ultimonumerodbase As Integer = ObterUltimoNUmeradordaNFSeNR(iRetorno)
                AdicionarNumeradoresNFSe(10, ultimonumerodbase)
            End If
            Return iRetorno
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
    ''' Returns the highest free NR, or pontoDePartida when no row has USO=0, because Max then
    ''' yields a null that the IsNullOrEmpty check skips.
    ''' </summary>
    Public Function ObterUltimoNUmeradordaNFSeNR(Optional pontoDePartida As Integer = 0) As Integer
        Try
            Dim iRetorno As Integer = pontoDePartida
            Command = New Data.OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim Sql As String = ""
            Sql = "SELECT Max(NFSE_NR.NR) AS MaxNF_NR FROM NFSE_NR where USO=0;"
            Command.CommandText = Sql

            Dim dtReader As Object = Command.ExecuteReader()

            Do While dtReader.Read()
                If String.IsNullOrEmpty(dtReader.Item("MaxNF_NR").ToString) = False Then
                    Try
                        iRetorno = dtReader.Item("MaxNF_NR")
                    Catch ex As Exception
                        iRetorno = 1
                    End Try
                End If
            Loop
            dtReader.Close()
            Command.Dispose()
            Return iRetorno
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
    ''' Inserts Loops + 1 free rows numbered consecutively after apartirdDO, each in its own
    ''' transaction, so an error midway keeps the rows already committed. For example, Loops 2 with
    ''' apartirdDO 9 inserts 10, 11 and 12.
    ''' </summary>
    Public Function AdicionarNumeradoresNFSe(Optional Loops As Integer = 1, Optional apartirdDO As Integer = 0) As Boolean
        Dim iRetorno As Boolean = False
        Try
            Command = New Data.OleDb.OleDbCommand
            Conectar()
            With Command
                For i As Integer = 0 To Loops
                    _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    ' Incremented before the insert, so the starting value itself is never added.
                    apartirdDO = apartirdDO + 1
                    .Connection = connection
                    .CommandType = CommandType.Text
                    .CommandText = "INSERT INTO NFSE_NR (NR,USO) VALUES (?,?)"
                    .Parameters.AddWithValue("?", apartirdDO)
                    .Parameters.AddWithValue("?", 0)
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    ' Cleared on each pass because the same Command is reused, and AddWithValue
                    ' would otherwise append a second pair of positional parameters.
                    .Parameters.Clear()
                    _transacao.Commit()
                Next
            End With
            iRetorno = True
            Return iRetorno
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
    ''' Returns the number that the PegaNUmerodeumaString extension takes from the highest VENDA.DOC
    ''' beginning with 'NS'; if reading or converting that value fails, it returns 1.
    ''' </summary>
    Public Function VerificoUltimaNFSSalvaNoBancoDeDados() As Integer
        Try
            Dim iRetorno As Integer = 1
            Command = New Data.OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim Sql As String = ""
            Sql = "SELECT MAX(VENDA.DOC) AS MaxVendaDoc FROM VENDA where Left(venda.doc,2) ='NS'"
            Command.CommandText = Sql

            Dim dtReader As Object = Command.ExecuteReader()

            Do While dtReader.Read()
                Try
                    iRetorno = dtReader.Item("MaxVendaDoc").ToString.PegaNUmerodeumaString
                Catch ex As Exception
                    iRetorno = 1
                End Try
            Loop
            dtReader.Close()
            Command.Dispose()
            Return iRetorno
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
    ''' Deletes the pool row with this NR in its own transaction, which ObterUltimaNFSe uses to drop
    ''' numbers that a sale already holds.
    ''' </summary>
    Public Function ExcluirUltimoNumeroNFS(numero As String) As Boolean
        Dim iRetorno As Boolean = False
        Try
            Command = New Data.OleDb.OleDbCommand
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = connection
                .CommandText = "Delete  from NFSE_NR  WHERE NR=?"
                .Parameters.AddWithValue("?", numero)

                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
                _transacao.Commit()
            End With
            iRetorno = True
            Return iRetorno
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
    ''' Writes status into USO for the row with this NR; ObterUltimaNFSe passes 1, which takes the
    ''' number out of the free set read by the Min and Max queries.
    ''' </summary>
    Public Function ModificoStatusUltimoNUmeroNFS(numero As String, status As Integer) As Boolean
        Dim iRetorno As Boolean = False
        Try
            Command = New Data.OleDb.OleDbCommand
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = connection
                .CommandText = "UPDATE  NFSE_NR set   USO=? WHERE NR=?"
                .Parameters.AddWithValue("?", status)
                .Parameters.AddWithValue("?", numero.Trim)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
                _transacao.Commit()
            End With
            iRetorno = True
            Return iRetorno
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
    ''' Returns True when at least one 'NS' sale has StatusRemNFe equal to the number. Doc first
    ''' goes through PegaNUmerodeumaString and CInt, so a value that CInt cannot convert ends in the
    ''' Catch and is rethrown.
    ''' </summary>
    Public Function VerificoSeEsteNumeroEstaUSado(Doc As String) As Boolean
        Try
            Doc = CInt(Doc.PegaNUmerodeumaString)
            Dim iRetorno As Boolean = False
            Command = New Data.OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim Sql As String = ""
            Sql = "SELECT VENDA.Doc  FROM VENDA where left(VENDA.DOC,2) = 'NS' and StatusRemNFe=?"
            Command.CommandText = Sql
            Command.Parameters.AddWithValue("?", Doc)

            Dim dtReader As Object = Command.ExecuteReader()

            ' Only whether any row exists matters; no column of the matched rows is read.
            Do While dtReader.Read()
                iRetorno = True
            Loop
            dtReader.Close()
            Command.Dispose()
            Return iRetorno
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
