' Hands out the next CT-e number from a pool table ULT_CTE, where each row holds a candidate
' number (CTE) and a flag (USO) that is 0 while free and 1 once issued. ObterUltimaCTe is the
' entry point. On first use it creates the table and seeds it from the highest DOC in the CTe
' table. Otherwise it takes the smallest free number, discards pool numbers already present in
' CTe, marks the chosen one used and tops the pool up past its largest free number. Every helper
' opens Conexao, replaces the shared Command field and disconnects in its Finally, so calls must
' run one at a time.
Imports System.Windows.Forms
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterUltimaCTeDao

#Region " CROPREFCLASS VARIABLES "
    ''' <summary>
    ''' Late-bound and shared by every method. Each method assigns a fresh OleDbCommand before use
    ''' and sets it to Nothing in its Finally, so a caller must not reuse it after a helper returns.
    ''' </summary>
    Private Command As Object = New OleDbCommand
    Private da As New OleDbDataAdapter
    ''' <summary>
    ''' Input dialog shown when the pool is empty; the chosen starting number is read back from its
    ''' Text after ShowDialog.
    ''' </summary>
    Private frmModalGlobalImput As New Form
    Dim Dt As DataTable
    ''' <summary>
    ''' Holds the transaction of whichever method is running; the Finally blocks dispose and clear
    ''' it.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
#End Region



#Region " SqlDataReader "


    ''' <summary>
    ''' The first SELECT also tests whether the table exists. If ULT_CTE is missing, Fill throws and
    ''' the Catch creates and seeds it. If it is empty, the user is asked for a start number.
    ''' Otherwise the smallest free number is chosen at ObterMinimo.
    ''' </summary>
    Public Function ObterUltimaCTe() As Integer
        Dim Inicio As Integer = 1
        ' Stays Nothing if Fill throws, so the Total = 0 test in the Catch is not True and the
        ' prompt is skipped. It is 0 there only when the table exists but is empty and a later
        ' step failed, such as CInt on non-numeric input.
        Dim Total As Integer? = Nothing
        Try
            Try
                Dim SQL, Columns As String
                Command = New OleDbCommand
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                Columns = ""
                SQL = "SELECT * from ULT_CTE"
                Command.CommandText = SQL
                da = New OleDbDataAdapter(Command)
                Dt = New DataTable
                da.Fill(Dt)
                If Dt Is Nothing Then Throw New Exception("")
                Total = Dt.Rows.Count
                If Total = 0 Then
                    frmModalGlobalImput = New Solar.Core.MetroImputBox("Deseja usar qual  ", " Numeração ?", "", Inicio)
                    frmModalGlobalImput.ShowDialog()
                    If frmModalGlobalImput.Text.Trim <> "" Then
                        Inicio = CInt(frmModalGlobalImput.Text.Trim)
                        ' Jumps past ObterMinimo straight to the used-number check with the typed
                        ' value. A blank answer falls through to ObterMinimo, which on an empty
                        ' table yields 1.
                        GoTo Inicio
                    End If
                End If
            Catch ex As Exception
                If Total = 0 Then
                    frmModalGlobalImput = New Solar.Core.MetroImputBox("Deseja usar qual  ", " Numeração ?", "", Inicio)
                    frmModalGlobalImput.ShowDialog()
                    If frmModalGlobalImput.Text.Trim <> "" Then
                        Inicio = CInt(frmModalGlobalImput.Text.Trim)
                        GoTo Inicio
                    End If
                End If

                Command = New OleDbCommand
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                ' The CREATE TABLE is committed in its own transaction, so the table exists before
                ' the seeding helpers reconnect and insert into it.
                _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

                Dim SQl, column As String
                column = ""
                SQl = "CREATE TABLE ULT_CTE (uso byte,CTE integer)"
                Command.CommandText = SQl
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
                Command.Parameters.Clear()
                '***** COMMIT *****
                _transacao.Commit()
                ' Seeding starts right after the highest DOC already stored in CTe; with 250
                ' stored, AdicionarNumeradoresCTEe(1000, 250) inserts 251 to 1251 as free.
                Dim LastNumero As Integer = VerificoUltimaCTESalvaNoBancoDeDados() 'obtenho o ultimo numero do cccadastrado
                AdicionarNumeradoresCTEe(1000, LastNumero)
SelecionarNOVO:
                Inicio = LastNumero + 1
                Inicio = Inicio.ToString
                ' A candidate already present in CTe is removed from the pool before selecting
                ' again.
                If VerificoSeEsteNumeroEstaUSado(Inicio) = True Then
                    ExcluirUltimoNumeroCTE(Inicio)
                    GoTo SelecionarNOVO
                End If
                ' Marks the issued number with USO=1, then appends 11 more free numbers after the
                ' largest free one so the pool stays ahead of use.
                ModificoStatusUltimoNUmeroCTE(Inicio, 1)
                Dim LastNumeroNovo As Integer = ObterUltimoNUmeradordaCTEeNR()
                AdicionarNumeradoresCTEe(10, LastNumeroNovo)
                Return Inicio
            End Try


ObterMinimo:
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim SQL1, Columns1 As String
            Columns1 = ""
            ' The smallest free number is the next candidate. On an empty or fully used pool Min
            ' yields Null, the Integer assignment throws and Inicio falls back to 1.
            SQL1 = "SELECT Min(ULT_CTE.CTE) AS MaxCTENR FROM ULT_CTE where USO=0;"
            Command.CommandText = SQL1
            Dim dtr As Object = Command.ExecuteReader()
            While dtr.Read()
                Try
                    Inicio = dtr.Item("MaxCTENR")
                Catch ex As Exception
                    Inicio = 1
                End Try
            End While
            dtr.Close()
            Command.Dispose()
Inicio:
            ' Numbers already in CTe are deleted from the pool and the minimum is read again,
            ' repeating until a free number absent from CTe is found.
            If VerificoSeEsteNumeroEstaUSado(Inicio) = True Then
                ExcluirUltimoNumeroCTE(Inicio)
                GoTo ObterMinimo
            Else
                ' A value of 1 means no free number was found, or the user typed 1. The pool is
                ' then seeded with 2 to 1002, and 1 is returned without being marked used.
                If Val(Inicio) = 1 Then
                    AdicionarNumeradoresCTEe(1000, Inicio)
                Else
                    ModificoStatusUltimoNUmeroCTE(Inicio, 1)
                    Dim LastNumeroNR As Integer = ObterUltimoNUmeradordaCTEeNR() 'obtenho o ultimo numero do cccadastrado
                    ' If nothing is free after marking, the top-up continues from the issued
                    ' number itself; issuing 40 with nothing free inserts 41 to 51.
                    If LastNumeroNR = 0 Then
                        If Inicio > 0 Then
                            LastNumeroNR = Inicio
                        End If
                    End If

                    AdicionarNumeradoresCTEe(10, LastNumeroNR)
                End If
            End If
            Return Inicio
        Catch ex As Exception
            ' Only the message is kept; the original exception type and stack trace are dropped.
            Throw New Exception(ex.Message)
        Finally
            ' Helpers called above have already set Command to Nothing in their own Finally, hence
            ' the Nothing check.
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
    ''' Returns the largest free (USO=0) number. When none is free, Max returns Null, whose ToString
    ''' is empty, so 0 is returned.
    ''' </summary>
    Function ObterUltimoNUmeradordaCTEeNR() As Integer
        Try
            Dim DocNR As Integer = 0
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim SQL, Columns As String
            Columns = ""
            SQL = "SELECT Max(ULT_CTE.CTE) AS MaxNFC_NR FROM ULT_CTE where USO=0;"
            Command.CommandText = SQL
            Dim dtr As Object = Command.ExecuteReader()
            While dtr.Read()

                If Not String.IsNullOrEmpty(dtr.Item("MaxNFC_NR").ToString) Then
                    DocNR = dtr.Item("MaxNFC_NR")
                End If
            End While
            dtr.Close()
            Command.Dispose()
            Return DocNR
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
    ''' Inserts Loops + 1 free numbers after apartirdDO, because the loop bound is inclusive and the
    ''' counter is incremented before each insert: (10, 50) inserts 51 to 61. Each row is committed
    ''' in its own transaction, so a failure keeps earlier rows and rolls back only the current one.
    ''' </summary>
    Function AdicionarNumeradoresCTEe(Optional ByVal Loops As Integer = 10, Optional apartirdDO As Integer = 0) As Boolean
        Dim retorno As Boolean = False
        Try
            Command = New OleDbCommand
            Conexao.Conectar()
            With Command
                Dim mm As Integer
                For mm = 0 To Loops
                    _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    apartirdDO = apartirdDO + 1
                    .Connection = Conexao.connection
                    .CommandType = CommandType.Text
                    .CommandText = "INSERT INTO ULT_CTE (CTE,USO) VALUES (?,?)"
                    .Parameters.AddWithValue("?", apartirdDO)
                    .Parameters.AddWithValue("?", 0)
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                    _transacao.Commit()
                Next
            End With
            retorno = True
            Return retorno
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
    ''' Returns the highest DOC in CTe after ExtencaoSolar.PegaNUmerodeumaString turns its text into
    ''' an Integer. It stays 1 when CTe has no rows or a Null maximum.
    ''' </summary>
    Function VerificoUltimaCTESalvaNoBancoDeDados() As Integer
        Try
            Dim DocNR As Integer = 1
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim SQL, Columns As String
            Columns = ""
            SQL = "SELECT MAX(CTe.DOC) AS MaxVendaDoc FROM CTe"
            Command.CommandText = SQL
            Dim dtr As Object = Command.ExecuteReader()
            While dtr.Read()

                If Not String.IsNullOrEmpty(dtr.Item("MaxVendaDoc").ToString) Then
                    DocNR = ExtencaoSolar.PegaNUmerodeumaString(dtr.Item("MaxVendaDoc").ToString)
                End If
            End While
            dtr.Close()
            Command.Dispose()
            Return DocNR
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
    ''' Removes one pool row by number, whatever its USO flag; numero is sent as a text parameter
    ''' against the integer CTE column.
    ''' </summary>
    Function ExcluirUltimoNumeroCTE(ByVal numero As String) As Boolean
        Dim retorno As Boolean = False
        Try
            Command = New OleDbCommand
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = Conexao.connection
                .CommandText = "Delete  from ULT_CTE  WHERE CTE=?"
                .Parameters.AddWithValue("?", numero)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            retorno = True
            Return retorno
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
    ''' Deletes every pool row whose number is below numero, whether free or used.
    ''' </summary>
    Function ExcluirUltimoNumeroCTEMenorQUE(ByVal numero As String) As Boolean
        Dim retorno As Boolean = False
        Try
            Command = New OleDbCommand
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = Conexao.connection
                .CommandText = "Delete  from ULT_CTE  WHERE CTE<?"
                .Parameters.AddWithValue("?", numero)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            retorno = True
            Return retorno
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
    ''' Sets USO on the row matching numero. If no such row exists, the UPDATE affects nothing and
    ''' the method still returns True.
    ''' </summary>
    Function ModificoStatusUltimoNUmeroCTE(ByVal numero As String, ByVal status As Integer) As Boolean
        Dim retorno As Boolean = False
        Try
            Command = New OleDbCommand
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = Conexao.connection
                ' OleDb parameters are positional, so status must be added before numero to match
                ' the placeholder order.
                .CommandText = "UPDATE  ULT_CTE set   USO=? WHERE CTE=?"
                .Parameters.AddWithValue("?", status)
                .Parameters.AddWithValue("?", numero.Trim)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            retorno = True
            Return retorno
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
    ''' Returns True when CTe already holds a row whose Doc equals the given text, meaning the
    ''' number has been issued. TOP 50 only limits how many matches are read.
    ''' </summary>
    Function VerificoSeEsteNumeroEstaUSado(ByVal Doc As String) As Boolean
        Try
            Doc = Doc.ToString()
            Dim existe As Boolean = False
            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim SQL, Columns As String
            Columns = ""
            SQL = "SELECT top 50 CTe.Doc  FROM CTe where CTe.Doc=?"
            Command.CommandText = SQL
            Command.Parameters.AddWithValue("?", Doc)
            Dim dtr As Object = Command.ExecuteReader()
            While dtr.Read()
                existe = True
            End While
            dtr.Close()
            Command.Dispose()
            Return existe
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




#End Region


End Class
