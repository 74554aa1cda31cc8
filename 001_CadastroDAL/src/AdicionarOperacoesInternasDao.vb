' Inserts one internal operation record, taken from the public _COI field, into the COI table.
' Before the insert, the value from ObterUltimaOperacaoInternaDao is written into _COI.CCoi, so
' callers must assign _COI first. The insert runs in a read-committed transaction on the shared
' connection from Loguin.DAL.Conexao. Conectar opens that connection and Desconectar in the
' Finally block closes it.
Imports System.Data
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao
Public  Class AdicionarOperacoesInternasDao

    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    Private _UltimoCOI As ObterUltimaOperacaoInternaDao
    Private UltimoCOI As Integer = 0
    ''' <summary>
    ''' Must be assigned by the caller before AdicionarOperacaoInterna runs, because every bound
    ''' value is read from it and its CCoi is overwritten.
    ''' </summary>
    Public _COI As COI
    Private Command As New OleDbCommand


    ''' <summary>
    ''' Returns True only after the commit. Any failure is rolled back and rethrown as a new
    ''' Exception that carries only the original message.
    ''' </summary>
    Public Function AdicionarOperacaoInterna() As Boolean
        Try
            _UltimoCOI = New ObterUltimaOperacaoInternaDao
            UltimoCOI = _UltimoCOI.ObterUltimaOperacaoInterna
            ' The integer from ObterUltimaOperacaoInterna is converted with CStr and becomes the
            ' first value inserted, in the CCoi column.
            _COI.CCoi = CStr(UltimoCOI)

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                ' OleDb binds ? placeholders by position, not by name. The 34 AddWithValue calls
                ' below must therefore follow the order of the 34 columns listed here, and adding
                ' a column means adding its name, a ? and a parameter at the same place.
                .CommandText = "INSERT INTO COI (CCoi,NCoi,Tipo,Class,Fisico,Fiscal,AReceber,APagar,Comis,AVista,APrazo,Conv,Transf,Devol,Diverso,CC, VDI,CXV,Consig,CContaD1,CContaC1,CContaD2,CContaC2,CCusto,Base,Desab,NatOPP,CSTTP,NFE,IMOB,NCONTA,CCONTA,OBSCOI,ID) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                .Parameters.AddWithValue("?", _COI.CCoi)
                ' Text fields are trimmed and passed to ExtencaoSolar.Left with a length: 50 here,
                ' 1 for Tipo and 10 for Class. A Nothing value makes ToString throw, which rolls
                ' the insert back.
                .Parameters.AddWithValue("?", ExtencaoSolar.Left(_COI.NCoi.ToString.Trim, 50))
                .Parameters.AddWithValue("?", ExtencaoSolar.Left(_COI.Tipo.ToString.Trim, 1))
                .Parameters.AddWithValue("?", ExtencaoSolar.Left(_COI._Class.ToString.Trim, 10))
                .Parameters.AddWithValue("?", _COI.Fisico)
                .Parameters.AddWithValue("?", _COI.Fiscal)
                .Parameters.AddWithValue("?", _COI.AReceber)
                .Parameters.AddWithValue("?", _COI.APagar)
                .Parameters.AddWithValue("?", _COI.Comis)
                .Parameters.AddWithValue("?", _COI.AVista)
                .Parameters.AddWithValue("?", _COI.APrazo)
                .Parameters.AddWithValue("?", _COI.Conv)
                .Parameters.AddWithValue("?", _COI.Transf)
                .Parameters.AddWithValue("?", _COI.Devol)
                .Parameters.AddWithValue("?", _COI.Diverso)
                .Parameters.AddWithValue("?", _COI.CC)
                .Parameters.AddWithValue("?", _COI.VDI)
                .Parameters.AddWithValue("?", _COI.CXV)
                .Parameters.AddWithValue("?", _COI.Consig)
                .Parameters.AddWithValue("?", _COI.CContaD1)
                .Parameters.AddWithValue("?", _COI.CContaC1)
                .Parameters.AddWithValue("?", _COI.CContaD2)
                .Parameters.AddWithValue("?", _COI.CContaC2)
                .Parameters.AddWithValue("?", _COI.CCusto)
                .Parameters.AddWithValue("?", _COI._Base)
                .Parameters.AddWithValue("?", _COI.Desab)
                .Parameters.AddWithValue("?", ExtencaoSolar.Left(_COI.NatOPP.ToString.Trim, 150))
                .Parameters.AddWithValue("?", ExtencaoSolar.Left(_COI.CSTTP.ToString.Trim, 3))
                .Parameters.AddWithValue("?", _COI.NFE)
                .Parameters.AddWithValue("?", _COI.IMOB)
                .Parameters.AddWithValue("?", ExtencaoSolar.Left(_COI.NCONTA.ToString.Trim, 150))
                .Parameters.AddWithValue("?", ExtencaoSolar.Left(_COI.CCONTA.ToString.Trim, 10))
                .Parameters.AddWithValue("?", _COI.OBSCOI)
                .Parameters.AddWithValue("?", _COI.ID)
                ' The command is enlisted in the open transaction so that the insert is covered by
                ' the commit or rollback below.
                .Transaction = _transacao
                .ExecuteNonQuery()
            End With
            _transacao.Commit()
            _retvalor = True
            Return True
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Runs whether the insert succeeded or failed. It disposes the transaction and the
            ' command, sets the Command field to Nothing, and closes the connection.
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
End Class
