' Keeps a pool of sequence numbers for each document type in OleDb tables such as OS_NR and PD_NR,
' which have the columns NR and uso. Rows with uso 0 are read as available, and a number that is
' handed out gets uso 1. ObterUltimoDoc is the main path: it takes the smallest free NR, checks it
' against saved documents in VENDA or TMP_DOS, deletes NR rows that are already used, marks the
' chosen number and adds more numbers to the pool. Setup methods for a Pluvi table sit alongside.
' The methods share the instance fields Command, _transacao and qTabela. Most of them open with
' Conectar and end with Desconectar in Finally, so a helper called partway through a method sets
' Command to Nothing and closes the connection.
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL.Conexao
Imports Solar.Core

Public Class ObterUltimoDocDao

    ''' <summary>
    ''' Declared without a type, so it is an Object and every member call on it is late-bound. It is
    ''' recreated at the start of each method and usually set to Nothing in Finally.
    ''' </summary>
    Private Command = New OleDb.OleDbCommand
    Private da As New OleDb.OleDbDataAdapter
    Private frmModalGlobalImput As New Form
    Private Dt As DataTable
    ''' <summary>
    ''' Holds the one transaction currently open. Methods that roll back in Catch rely on this field
    ''' having been set before the failing statement.
    ''' </summary>
    Private _transacao As OleDb.OleDbTransaction = Nothing
    ''' <summary>
    ''' Written by DefinirNumeroSequencia and UltimoNumeradorDisponivel. ObterUltimoDoc declares a
    ''' local of the same name that hides this field, so that method never changes it.
    ''' </summary>
    Public ultimoDoc As Integer = 0
    ''' <summary>
    ''' Set by each method's Select Case from its tipo argument. If a tipo matches no case, the
    ''' field keeps the table chosen by the previous call on this instance.
    ''' </summary>
    Private qTabela As String = ""
    ''' <summary>
    ''' Uses a query that names the Obs column as a probe: if the query fails, the column is taken
    ''' to be missing and is added to Pluvi.
    ''' </summary>
    Public Sub CriarCamposNovos()
        Try
            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim qCampos As String = ""
            ' Any failure here, not only a missing column, sends control to the ALTER TABLE in
            ' Catch.
            qCampos = "SELECT * from Pluvi where Obs='nao'"
            Command.CommandText = qCampos
            da = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)

        Catch ex As Exception
            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Dim qCAmposADD As String = ""
            qCAmposADD = "ALTER TABLE Pluvi ADD COLUMN Obs TEXT(255)"
            Command.CommandText = qCAmposADD
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try

    End Sub
    ''' <summary>
    ''' Makes sure Pluvi exists with all its columns. If it can be read, CriarCamposNovos adds Obs
    ''' when needed. If the read fails, the table is created with Obs already included.
    ''' </summary>
    Public Sub TabelaChuvaExiste()
        Try
            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim qCampos As String = ""
            qCampos = "SELECT * from Pluvi"
            Command.CommandText = qCampos
            da = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            If Dt.Rows.Count = 0 Then
            End If
            ' Runs only after a successful read. CriarCamposNovos disconnects and sets Command to
            ' Nothing in its own Finally, so this Finally finds Command already cleared.
            CriarCamposNovos()
        Catch ex As Exception
            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Dim qCAmposCriarTabelaPLuvi As String = ""
            qCAmposCriarTabelaPLuvi = "CREATE TABLE Pluvi (id AUTOINCREMENT PRIMARY KEY, QUANT_CHUVA DOUBLE NOT NULL, 
            Data_Chuva DATE NOT NULL,ID_TALHAO INTEGER NOT NULL, TALHAO Text(50) NOT NULL,ID_FAZENDA INTEGER NOT NULL, 
            FAZENDA Text(150) NOT NULL, RESPONSAVEL Text(150) NOT NULL,Obs TEXT(255) )"
            Command.CommandText = qCAmposCriarTabelaPLuvi
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only if a SELECT on the mapped NR table succeeds. Any exception, including one
    ''' for a missing table, gives False.
    ''' </summary>
    Public Function TabelaExiste(ByVal tipo As String) As Boolean
        Dim teste As Boolean = False
        Try
            Select Case tipo.Trim
                Case "OS"
                    qTabela = "OS_NR"
                Case "PD", "PEDIDO"
                    qTabela = "PD_NR"
                    ' Normalises PEDIDO to PD. Here the change only affects the local parameter.
                    tipo = "PD"
                Case "RQ", "REQUISIÇÃO"
                    qTabela = "RQ_NR"
                Case "PROPOSTA"
                    qTabela = "OR_NR"
                Case "OA"
                    qTabela = "OA_NR"
                Case "P.COMPRA"
                    qTabela = "PC_NR"
            End Select

            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim qCampos As String = ""
            qCampos = "SELECT * from " & qTabela
            Command.CommandText = qCampos
            da = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            teste = True
        Catch ex As Exception
            Return teste
        End Try
        Return teste

    End Function

    ''' <summary>
    ''' Shows the input box up to three times, pre-filled with the current ultimoDoc. The first
    ''' entry whose Val is positive is stored in ultimoDoc and the method returns True. After three
    ''' non-positive entries it returns False.
    ''' </summary>
    Public Function DefinirNumeroSequencia() As Boolean
        Dim conttt As Boolean = False
        Dim contaLoops As Integer = 0
Tentar:
        Try

            frmModalGlobalImput = New MetroImputBox("Deseja usar qual  ", " Numeração ?", "", ultimoDoc)
            frmModalGlobalImput.ShowDialog()

            ' Val reads the leading numeric part, so text such as "abc" or an empty entry gives 0
            ' and counts as a failed try.
            If Val(frmModalGlobalImput.Text.Trim) <= 0 Then
                contaLoops += 1
                If contaLoops = 3 Then
                    conttt = False
                    Return conttt
                End If
                ' Jumps back into the Try. contaLoops is declared outside it, so the count
                ' survives each retry: entries 0, 0, 0 return False on the third.
                GoTo Tentar
            Else
                ' A string is assigned to an Integer field, so late conversion applies. Text that
                ' Val accepts but that does not fully convert, such as "12a", throws and is caught
                ' as False.
                ultimoDoc = frmModalGlobalImput.Text.Trim
                conttt = True
            End If

        Catch ex As Exception
            conttt = False
        End Try
        Return conttt
    End Function
    ''' <summary>
    ''' Creates an empty NR table for the type, with columns uso and NR. It returns False on any
    ''' failure, including when the table already exists.
    ''' </summary>
    Public Function CriarTabelaDoc(ByVal tipo As String) As Boolean
        Dim condc As Boolean = False
        Dim qNome As String = ""
        Try

            Select Case tipo.Trim
                Case "OS"
                    qTabela = "OS_NR"
                Case "PD", "PEDIDO"
                    qTabela = "PD_NR"
                    tipo = "PD"
                Case "RQ", "REQUISIÇÃO"
                    qTabela = "RQ_NR"
                Case "PROPOSTA"
                    qTabela = "OR_NR"
                Case "OA"
                    qTabela = "OA_NR"
                Case "P.COMPRA"
                    qTabela = "PC_NR"
            End Select
            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            qNome = ""
            qNome = "CREATE TABLE " & qTabela & " (uso byte,NR integer)"
            Command.CommandText = qNome
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()

            condc = True
        Catch ex As Exception
            condc = False
            Return condc
        End Try
        Return condc
    End Function

    ''' <summary>
    ''' Inserts Loops + 1 consecutive numbers, because the For loop includes both 0 and Loops, each
    ''' with USO 0. Example: Loops 10 and apartirdDO 5 give NR 6 through 16, which is eleven rows.
    ''' The Nothing default for apartirdDO is 0 for an Integer.
    ''' </summary>
    Public Function AdicionaNumeradoresAtabela(Optional ByVal Loops As Integer = 10, Optional ByVal apartirdDO As Integer = Nothing,
                                               Optional ByVal tipo As String = "") As Boolean
        Dim condc As Boolean = False

        Try
            Select Case tipo.Trim
                Case "OS"
                    qTabela = "OS_NR"
                Case "PD", "PEDIDO"
                    qTabela = "PD_NR"
                    tipo = "PD"
                Case "RQ", "REQUISIÇÃO"
                    qTabela = "RQ_NR"
                Case "PROPOSTA"
                    qTabela = "OR_NR"
                Case "OA"
                    qTabela = "OA_NR"
                Case "P.COMPRA"
                    qTabela = "PC_NR"
            End Select
            Command = New OleDb.OleDbCommand
            Conectar()
            With Command
                ' Each row is committed in its own transaction, so a failure partway keeps the
                ' rows already committed and rolls back only the current insert.
                For i As Integer = 0 To Loops
                    ' Lets the Windows Forms message loop run between inserts, so the UI keeps
                    ' responding during long batches.
                    System.Windows.Forms.Application.DoEvents()
                    _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    apartirdDO += 1
                    .Connection = connection
                    .CommandType = CommandType.Text
                    .CommandText = "INSERT INTO " & qTabela & "(NR,USO) VALUES (?,?)"
                    ' OleDb binds ? placeholders by position, not by name, so the values must be
                    ' added in the same order as (NR,USO).
                    .Parameters.AddWithValue("?", apartirdDO)
                    .Parameters.AddWithValue("?", 0)
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    ' Clearing the parameters is required because the same command object is
                    ' reused on every pass of the loop.
                    .Parameters.Clear()
                    _transacao.Commit()
                    System.Windows.Forms.Application.DoEvents()
                Next
            End With
            condc = True
            Return condc
        Catch ex As Exception
            _transacao.Rollback()
            Throw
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
    ''' Reads the smallest NR with USO 0 into the ultimoDoc field and returns True when the query
    ''' runs. It does not mark the number as used.
    ''' </summary>
    Public Function UltimoNumeradorDisponivel(ByVal tipo As String) As Boolean
        Dim condc As Boolean = False
        Try

            Dim sql As String
            Dim dr
            Select Case tipo.Trim
                Case "OS"
                    qTabela = "OS_NR"
                Case "PD", "PEDIDO"
                    qTabela = "PD_NR"
                    tipo = "PD"
                Case "RQ", "REQUISIÇÃO"
                    qTabela = "RQ_NR"
                Case "PROPOSTA"
                    qTabela = "OR_NR"
                Case "OA"
                    qTabela = "OA_NR"
                Case "P.COMPRA"
                    qTabela = "PC_NR"
            End Select
            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            sql = ""
            sql = "SELECT Min(" & qTabela & ".NR) AS MaxNFNR FROM " & qTabela & " where USO=0;"
            Command.CommandText = sql
            dr = Command.ExecuteReader

            While dr.Read

                Try
                    ' When there are no free rows, Min returns DBNull, the conversion to Integer
                    ' throws, and the inner Catch stores 1 instead.
                    ultimoDoc = dr("MaxNFNR")
                Catch ex As Exception
                    ultimoDoc = 1


                End Try
            End While
            dr.Close()
            Command.Dispose()
            condc = True
        Catch ex As Exception
            Throw
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
        Return condc
    End Function

    ''' <summary>
    ''' Deletes the NR row for the given number from the mapped table and rethrows the original
    ''' exception on failure. It behaves the same as ExcluirUltimoNumeroNF, apart from how the
    ''' exception is passed on.
    ''' </summary>
    Public Function ExcluirUltimoNumeroNR(ByVal numero As String, ByVal tipo As String) As Boolean
        Dim condc As Boolean = False
        Try
            Select Case tipo.Trim
                Case "OS"
                    qTabela = "OS_NR"
                Case "PD", "PEDIDO"
                    qTabela = "PD_NR"
                    tipo = "PD"
                Case "RQ", "REQUISIÇÃO"
                    qTabela = "RQ_NR"
                Case "PROPOSTA"
                    qTabela = "OR_NR"
                Case "OA"
                    qTabela = "OA_NR"
                Case "P.COMPRA"
                    qTabela = "PC_NR"
            End Select

            Command = New OleDb.OleDbCommand
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            Command.CommandText = "Delete  from " & qTabela & "  WHERE NR=?"
            Command.Parameters.AddWithValue("?", numero)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            condc = True
            Return condc
        Catch ex As Exception
            _transacao.Rollback()
            Throw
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
    ''' Returns the next document number for the type and keeps the NR pool filled. There are three
    ''' routes. When the table exists but is empty, the user types a number. When the table is
    ''' missing, it is created and seeded from the highest saved document. Otherwise the smallest
    ''' free NR is used. Each route ends by checking the number against saved documents and adding
    ''' new numbers to the pool.
    ''' </summary>
    Public Function ObterUltimoDoc(ByVal tipo As String) As Integer
        Select Case tipo.Trim
            Case "OS"
                qTabela = "OS_NR"
            Case "PD", "PEDIDO"
                qTabela = "PD_NR"
                tipo = "PD"
            Case "RQ", "REQUISIÇÃO"
                qTabela = "RQ_NR"
            Case "PROPOSTA"
                qTabela = "OR_NR"
            Case "OA"
                qTabela = "OA_NR"
            Case "P.COMPRA"
                qTabela = "PC_NR"
        End Select
        ' This local holds the result and is the default shown in the input box. It hides the
        ' class field of the same name.
        Dim ultimoDoc As Integer = 1
        ' Left as Nothing until Fill succeeds. In Catch it shows whether the table was readable:
        ' comparing Nothing = 0 gives Nothing, which If treats as False.
        Dim numRegistro As Integer? = Nothing
        Try
            Try
                Command = New OleDb.OleDbCommand
                Conectar()
                Command.Connection = connection
                Dim sql As String = ""
                sql = "SELECT * from  " & qTabela
                Command.CommandText = sql
                da = New OleDb.OleDbDataAdapter(Command)
                Dt = New DataTable
                da.Fill(Dt)
                If Dt Is Nothing Then
                    Throw New Exception("")
                End If
                numRegistro = Dt.Rows.Count
                ' An empty but existing table asks the user for a starting number. An empty entry
                ' falls through to the Min query below, which returns 1.
                If numRegistro = 0 Then
                    frmModalGlobalImput = New MetroImputBox("Deseja usar qual  ", " Numeração ?", "", ultimoDoc)
                    frmModalGlobalImput.ShowDialog()
                    If frmModalGlobalImput.Text.Trim <> "" Then
                        ultimoDoc = frmModalGlobalImput.Text.Trim
                        ' Skips the Min query. Example: the user enters 50 into an empty table, so
                        ' at Fim the update to USO 1 matches no row, Max returns nothing (0), the
                        ' base becomes 50, and rows 51 through 61 are added.
                        GoTo Fim
                    End If
                End If
            Catch exx As Exception

                ' Normally false here, because numRegistro is still Nothing when Fill throws. The
                ' prompt then appears only if the failure came after the row count was read.
                If numRegistro = 0 Then
                    frmModalGlobalImput = New MetroImputBox("Deseja usar qual  ", " Numeração ?", "", ultimoDoc)
                    frmModalGlobalImput.ShowDialog()
                    If frmModalGlobalImput.Text.Trim <> "" Then
                        ultimoDoc = frmModalGlobalImput.Text.Trim
                        GoTo Fim
                    End If
                End If
                'Se a tabela estiver inexistente ele da continuidade a criação
                Command = New OleDb.OleDbCommand
                Conectar()
                Command.Connection = connection
                _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                Dim qNome As String = ""
                qNome = "CREATE TABLE " & qTabela & " (uso byte,NR integer)"
                Command.CommandText = qNome
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
                Command.Parameters.Clear()
                _transacao.Commit()
                ' Seeds the new table from the saved documents. Example: if the highest saved
                ' document number is 120, NR rows 121 through 1121 are inserted, which is 1001
                ' rows.
                Dim ultimaDocSalva As Integer = VerificoUltimaDocSalvaNoBancoDeDados(tipo)
                AdicionarNumeradoresDoc(1000, ultimaDocSalva, tipo)
NumeroUsado:
                ultimoDoc = ultimaDocSalva + 1
                ultimoDoc = ultimoDoc.ToString
                ' A candidate already present in the saved documents has its NR row deleted before
                ' the check is repeated.
                If VerificoSeEsteNumeroEstaUSado(ultimoDoc, tipo) = True Then
                    ExcluirUltimoNumeroNF(ultimoDoc, tipo)
                    GoTo NumeroUsado
                End If
                ' Marks the candidate as used. AdicionarNumeradoresDoc then adds 11 numbers after
                ' the highest free NR, so free numbers remain available.
                ModificoStatusUltimoNUmeroNF(ultimoDoc, 1, tipo)
                Dim UltimaNumeradorNR As Integer = ObterUltimoNUmeradordaDocNR(tipo)
                AdicionarNumeradoresDoc(10, UltimaNumeradorNR, tipo)
                Return ultimoDoc
            End Try
' The route for a table that exists and has rows. The code also comes back here whenever the
' chosen number has already been saved as a document.
Loops:
            Dim dr
            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim cmdNF As String = ""
            cmdNF = "SELECT Min(" & qTabela & ".NR) AS MaxNFNR FROM " & qTabela & " where USO=0;"
            Command.CommandText = cmdNF
            ' The reader must be closed before any helper is called, because each helper replaces
            ' Command and calls Desconectar.
            dr = Command.ExecuteReader

            While dr.Read
                Try
                    ' DBNull from an empty pool fails the conversion and leaves 1, which the
                    ' branch at Fim treats as a request to seed the pool.
                    ultimoDoc = dr("MaxNFNR")
                Catch ex As Exception
                    ultimoDoc = 1
                End Try
            End While
            dr.Close()
            Command.Dispose()
Fim:
            ' After deleting a used number's NR row, jumping to Loops reads the next smallest free
            ' NR. The check repeats until an unused number is found.
            If VerificoSeEsteNumeroEstaUSado(ultimoDoc, tipo) = True Then
                ExcluirUltimoNumeroNF(ultimoDoc, tipo)
                GoTo Loops
            End If
            ' A result of 1 adds NR 2 through 1002 and does not mark 1 as used. Any other value is
            ' marked with USO 1 and then topped up.
            If Val(ultimoDoc) = 1 Then
                AdicionarNumeradoresDoc(1000, ultimoDoc, tipo)
            Else
                ModificoStatusUltimoNUmeroNF(ultimoDoc, 1, tipo)
                Dim UltimaNumeradorNR As Integer = ObterUltimoNUmeradordaDocNR(tipo)
                ' Max returns 0 when there are no free rows. The chosen number then becomes the
                ' base, so the new rows continue just after it.
                If UltimaNumeradorNR = 0 And ultimoDoc > 0 Then UltimaNumeradorNR = ultimoDoc
                AdicionarNumeradoresDoc(10, UltimaNumeradorNR, tipo)
            End If
            Return ultimoDoc
        Catch ex As Exception
            ' Re-raised with only the message, so callers receive a plain Exception without the
            ' original type or stack trace.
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
    ''' Returns the highest NR that still has USO 0, or 0 when there is none. 0 is the default of
    ''' the local Integer, and the null check below skips assigning it.
    ''' </summary>
    Public Function ObterUltimoNUmeradordaDocNR(ByVal tipo As String) As Integer
        Dim numeraoLivre As Integer
        Try
            Select Case tipo.Trim
                Case "OS"
                    qTabela = "OS_NR"
                Case "PD", "PEDIDO"
                    qTabela = "PD_NR"
                    tipo = "PD"
                Case "RQ", "REQUISIÇÃO"
                    qTabela = "RQ_NR"
                Case "PROPOSTA"
                    qTabela = "OR_NR"
                Case "OA"
                    qTabela = "OA_NR"
                Case "P.COMPRA"
                    qTabela = "PC_NR"
            End Select

            Dim dr
            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim sql As String = ""
            sql = "SELECT Max(" & qTabela & ".NR) AS MaxNF_NR FROM " & qTabela & " where USO=0;"
            Command.CommandText = sql
            dr = Command.ExecuteReader


            While dr.Read
                ' Max over no rows gives DBNull, whose ToString is empty. The check leaves
                ' numeraoLivre at 0, and callers read that 0 as an empty pool.
                If String.IsNullOrEmpty(dr("MaxNF_NR").ToString) = False Then


                    Try
                        numeraoLivre = dr("MaxNF_NR")

                    Catch ex As Exception
                        numeraoLivre = 1

                    End Try

                End If
            End While
            dr.Close()
            Command.Dispose()

            Return numeraoLivre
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
    ''' Inserts Loops + 1 free numbers after apartirdDO, each committed separately, and returns True
    ''' when all the inserts succeed. Unlike AdicionaNumeradoresAtabela, it does not pump UI
    ''' messages and it wraps errors as plain Exceptions.
    ''' </summary>
    Public Function AdicionarNumeradoresDoc(Optional ByVal Loops As Integer = 10, Optional ByVal apartirdDO As Integer = Nothing,
                                               Optional ByVal tipo As String = "") As Boolean
        Dim teste As Boolean = False
        Select Case tipo.Trim
            Case "OS"
                qTabela = "OS_NR"
            Case "PD", "PEDIDO"
                qTabela = "PD_NR"
                tipo = "PD"
            Case "RQ", "REQUISIÇÃO"
                qTabela = "RQ_NR"
            Case "PROPOSTA"
                qTabela = "OR_NR"
            Case "OA"
                qTabela = "OA_NR"
            Case "P.COMPRA"
                qTabela = "PC_NR"
        End Select
        Try

            Command = New OleDb.OleDbCommand
            Conectar()
            With Command
                ' The loop runs from 0 through Loops inclusive. A call with 1000 therefore adds
                ' 1001 rows, and a call with 10 adds 11.
                For i As Integer = 0 To Loops
                    _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                    apartirdDO += 1
                    .Connection = connection
                    .CommandType = CommandType.Text
                    .CommandText = "INSERT INTO " & qTabela & " (NR,USO) VALUES (?,?)"

                    .Parameters.AddWithValue("?", apartirdDO)
                    .Parameters.AddWithValue("?", 0)
                    .Transaction = _transacao
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                    _transacao.Commit()
                Next
            End With

            teste = True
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
        Return teste
    End Function
    ''' <summary>
    ''' Finds the highest saved document whose first two characters match the type prefix and
    ''' returns its numeric part through PegaNUmerodeumaString. It returns 1 when that conversion
    ''' throws.
    ''' </summary>
    Public Function VerificoUltimaDocSalvaNoBancoDeDados(ByVal tipo As String) As Integer
        Dim tabela As String = ""
        Dim aux As Integer = 1
        Dim dr
        Try
            ' The case is chosen from the original trimmed value, so PROPOSTA still selects VENDA
            ' after its prefix is changed to OR.
            Dim tipoNextpopulation As String = tipo.Trim
            If tipoNextpopulation = "PROPOSTA" Then
                tipo = "OR"
            End If
            tabela = ""
            Select Case tipoNextpopulation
                Case "OS", "PD", "P.COMPRA", "PROPOSTA", "RQ"
                    tabela = "VENDA"
                Case Else
                    ' Any other type, including PEDIDO, REQUISIÇÃO and OA, is looked up in
                    ' TMP_DOS.
                    tabela = "TMP_DOS"
            End Select
            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim cmdNF As String = ""
            ' Left(doc,2) compares only a two-character prefix against the parameter, so the bound
            ' tipo must be exactly the stored prefix, as with OR for PROPOSTA.
            cmdNF = "SELECT MAX(" & tabela & ".DOC) AS MaxVendaDoc FROM " & tabela & " where Left(" & tabela & ".doc,2) =?"
            Command.CommandText = cmdNF
            Command.Parameters.AddWithValue("?", tipo)
            dr = Command.ExecuteReader
            While dr.Read
                Try
                    ' MAX returns one row even when nothing matches, so this line always runs
                    ' once. A DBNull result arrives here as an empty string.
                    aux = PegaNUmerodeumaString(dr("MaxVendaDoc").ToString)
                Catch ex As Exception
                    aux = 1

                End Try


            End While
            dr.Close()
            Command.Dispose()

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
        Return aux
    End Function
    ''' <summary>
    ''' Returns up to 100 Doc values from the given table whose two-character prefix matches the
    ''' type, newest first by string order. PROPOSTA is looked up as OR.
    ''' </summary>
    Public Function RelacionaTodosDocumentos(ByVal tipo As String, ByVal tabela As String) As DataTable
        Dim dtCarregatodosDocumentos As New DataTable
        Try
            Select Case tipo.Trim
                Case "PROPOSTA"
                    tipo = "OR"
            End Select
            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            ' The table name is concatenated into the SQL, while the prefix is bound as a
            ' parameter.
            Dim qCampos As String = "SELECT  top 100 " & tabela & ".Doc  FROM " & tabela & " where Left(" & tabela & ".doc,2) =? order by DOC DESC"
            Command.CommandText = qCampos
            Command.Parameters.AddWithValue("?", tipo)

            da = New OleDb.OleDbDataAdapter(Command)

            dtCarregatodosDocumentos = New DataTable
            da.Fill(dtCarregatodosDocumentos)

        Catch ex As Exception
            Throw
        Finally
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
        Return dtCarregatodosDocumentos
    End Function
    ''' <summary>
    ''' Deletes the NR row for the given number from the mapped table. On failure it rolls back and
    ''' re-raises only the message as a plain Exception.
    ''' </summary>
    Public Function ExcluirUltimoNumeroNF(ByVal numero As String, ByVal tipo As String) As Boolean
        Dim teste As Boolean = False
        Select Case tipo.Trim
            Case "OS"
                qTabela = "OS_NR"
            Case "PD", "PEDIDO"
                qTabela = "PD_NR"
                tipo = "PD"
            Case "RQ", "REQUISIÇÃO"
                qTabela = "RQ_NR"
            Case "PROPOSTA"
                qTabela = "OR_NR"
            Case "OA"
                qTabela = "OA_NR"
            Case "P.COMPRA"
                qTabela = "PC_NR"
        End Select
        Try

            Command = New OleDb.OleDbCommand
            Conectar()
            ' The transaction starts before Command.Connection is set. It must be opened on the
            ' same connection that the command later uses.
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            Command.CommandText = "Delete  from " & qTabela & "  WHERE NR=?"
            Command.Parameters.AddWithValue("?", numero)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            teste = True
            Return teste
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
    ''' Sets USO to the given status for the matching NR in the mapped table. ObterUltimoDoc passes
    ''' 1 to mark a number as taken. A number with no row updates nothing and still returns True.
    ''' </summary>
    Public Function ModificoStatusUltimoNUmeroNF(ByVal numero As String, ByVal status As Integer, ByVal tipo As String) As Boolean
        Dim teste As Boolean = False

        Select Case tipo.Trim
            Case "OS"
                qTabela = "OS_NR"
            Case "PD", "PEDIDO"
                qTabela = "PD_NR"
                tipo = "PD"
            Case "RQ", "REQUISIÇÃO"
                qTabela = "RQ_NR"
            Case "PROPOSTA"
                qTabela = "OR_NR"
            Case "OA"
                qTabela = "OA_NR"
            Case "P.COMPRA"
                qTabela = "PC_NR"
        End Select

        Try
            Command = New OleDb.OleDbCommand
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            Command.CommandText = "UPDATE  " & qTabela & " set   USO=? WHERE NR=?"
            Dim statusEnviar As Integer = status
            ' The values are added in placeholder order, USO first and then NR, because OleDb
            ' binds by position.
            Command.Parameters.AddWithValue("?", statusEnviar)
            Command.Parameters.AddWithValue("?", numero.Trim)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            teste = True
            Return teste
        Catch ex As Exception
            _transacao.Rollback()
            Throw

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
    ''' Returns True when the number, once turned into a full document key, already exists in VENDA
    ''' or TMP_DOS.
    ''' </summary>
    Public Function VerificoSeEsteNumeroEstaUSado(ByVal Doc As String, ByVal tipo As String) As Boolean
        Select Case tipo.Trim
            Case "OS"
                qTabela = "OS_NR"
            Case "PD", "PEDIDO"
                qTabela = "PD_NR"
                ' Normalising PEDIDO to PD here decides both the table chosen below and the prefix
                ' used to build the key.
                tipo = "PD"
            Case "RQ", "REQUISIÇÃO"
                qTabela = "RQ_NR"
            Case "PROPOSTA"
                qTabela = "OR_NR"
            Case "OA"
                qTabela = "OA_NR"
            Case "P.COMPRA"
                qTabela = "PC_NR"
        End Select
        Dim tabela1 As String = ""
        Select Case tipo.Trim
            Case "OS", "PD", "P.COMPRA", "RQ", "PROPOSTA", "REQUISIÇÃO"
                tabela1 = "VENDA"
            ' For OA and any other unlisted type, the lookup goes to TMP_DOS.
            Case Else
                tabela1 = "TMP_DOS"
        End Select
        ' The lookup key is the type prefix (PROPOSTA is saved under "OR") followed by the number
        ' passed through ZeroFill with width 7. It is compared with VENDA or TMP_DOS Doc as a whole
        ' string.
        Doc = If(tipo.Trim = "PROPOSTA", "OR", tipo) & ZeroFill(Doc.ToString, 7)
        Dim condc As Boolean = False
        Try


            Command = New OleDb.OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim cmdNF As String = ""
            cmdNF = "SELECT top 50 " & tabela1 & ".Doc  FROM " & tabela1 & " where " & tabela1 & ".Doc=?"
            Command.CommandText = cmdNF
            Command.Parameters.AddWithValue("?", Doc)
            Dim dr = Command.ExecuteReader
            ' Any row at all sets the result to True. The number of rows matched does not matter.
            While dr.Read
                condc = True

            End While
            dr.Close()
            Command.Dispose()

            Return condc

        Catch ex As Exception
            Throw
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
