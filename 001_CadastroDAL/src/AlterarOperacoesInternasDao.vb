' Writes every column of one COI row, identified by CCoi, from the public _COI object, which the
' caller must set before calling. Unlike the partial-update DAOs, no field is skipped. Each value
' is bound, some after being trimmed and cut to a column length, inside a ReadCommitted
' transaction on the shared Conexao connection. The command and transaction fields are released in
' Finally.
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class AlterarOperacoesInternasDao

    Private _transacao As OleDbTransaction = Nothing
    Public _COI As COI

    Private Command As OleDbCommand = New OleDbCommand()
    '------------------------------------------
    Public Function AlterarOperacoesInternas() As Boolean

        Dim OKEx As Boolean = False

        Try

            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = Conexao.connection
            ' There are thirty-four "?" markers: thirty-three in the SET list and CCoi in the
            ' WHERE clause. OleDb binds them by position, so whenever a column is added or
            ' removed, the AddWithValue calls below must stay in exactly this column order.
            Command.CommandText = "UPDATE  COI set  ID =?,NCoi =?,Tipo =?,Class =?, Fisico =?,Fiscal =?, AReceber =?,APagar =?,Comis =?,AVista =?,APrazo =?,Conv =?,Transf =?,Devol =?,Diverso =?, CC =?,  VDI =?,CXV =?,Consig =?,CContaD1=?,CContaC1=?,CContaD2=?,CContaC2=?,CCusto=?, Base=?, Desab =?, NatOPP =?, CSTTP =?, NFE =?, IMOB=?,NCONTA =?,CCONTA=?,  OBSCOI =? where CCoi=?"

            Command.Parameters.AddWithValue("?", _COI.ID)
            Command.Parameters.AddWithValue("?", Left(_COI.NCoi.ToString.Trim, 50))
            ' Only the first character of Tipo is kept; for example, "Saida" is stored as "S".
            Command.Parameters.AddWithValue("?", Left(_COI.Tipo.ToString.Trim, 1))
            ' The _Class and _Base members feed the Class and Base columns.
            Command.Parameters.AddWithValue("?", Left(_COI._Class.ToString.Trim, 10))
            Command.Parameters.AddWithValue("?", _COI.Fisico)
            Command.Parameters.AddWithValue("?", _COI.Fiscal)
            Command.Parameters.AddWithValue("?", _COI.AReceber)
            Command.Parameters.AddWithValue("?", _COI.APagar)
            Command.Parameters.AddWithValue("?", _COI.Comis)
            Command.Parameters.AddWithValue("?", _COI.AVista)
            Command.Parameters.AddWithValue("?", _COI.APrazo)
            Command.Parameters.AddWithValue("?", _COI.Conv)
            Command.Parameters.AddWithValue("?", _COI.Transf)
            Command.Parameters.AddWithValue("?", _COI.Devol)
            Command.Parameters.AddWithValue("?", _COI.Diverso)
            Command.Parameters.AddWithValue("?", _COI.CC)
            Command.Parameters.AddWithValue("?", _COI.VDI)
            Command.Parameters.AddWithValue("?", _COI.CXV)
            Command.Parameters.AddWithValue("?", _COI.Consig)
            Command.Parameters.AddWithValue("?", _COI.CContaD1)
            Command.Parameters.AddWithValue("?", _COI.CContaC1)
            Command.Parameters.AddWithValue("?", _COI.CContaD2)
            Command.Parameters.AddWithValue("?", _COI.CContaC2)
            Command.Parameters.AddWithValue("?", _COI.CCusto)
            Command.Parameters.AddWithValue("?", _COI._Base)
            Command.Parameters.AddWithValue("?", _COI.Desab)
            Command.Parameters.AddWithValue("?", Left(_COI.NatOPP.ToString.Trim, 150))
            Command.Parameters.AddWithValue("?", Left(_COI.CSTTP.ToString.Trim, 3))

            Command.Parameters.AddWithValue("?", _COI.NFE)
            Command.Parameters.AddWithValue("?", _COI.IMOB)
            Command.Parameters.AddWithValue("?", Left(_COI.NCONTA.ToString.Trim, 150))
            Command.Parameters.AddWithValue("?", Left(_COI.CCONTA.ToString.Trim, 10))
            ' OBSCOI is bound as it is, without trimming or truncation.
            Command.Parameters.AddWithValue("?", _COI.OBSCOI)
            ' This is bound last to match the WHERE marker. It only selects the row, while ID
            ' above is written as a column value.
            Command.Parameters.AddWithValue("?", _COI.CCoi)
            Command.Transaction = _transacao

            Command.ExecuteNonQuery()
            Command.Parameters.Clear()


            _transacao.Commit()
            OKEx = True

            Return OKEx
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

End Class
