' Updates one row of CX_CHEQUE, chosen by id, writing only the columns whose arguments carry a
' value. Each supplied value is trimmed, cut to a maximum length and added as a positional "?"
' parameter, in the same order as its column goes into the SET list. The UPDATE runs inside a
' ReadCommitted transaction on Conexao's connection. That transaction is committed on success or
' rolled back on error, and the connection is closed in either case.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class AlterarChequeTerceirosDao
    ''' <summary>
    ''' Holds the transaction for one call only; it is started after connecting and reset to Nothing
    ''' in Finally.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Created once per instance but disposed and set to Nothing at the end of the first call, so
    ''' each instance serves a single update.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand

    ''' <summary>
    ''' Returns True after a commit; any failure is rethrown instead of returning False, so callers
    ''' must handle exceptions. An argument left at its default (empty string, Nothing, or a number
    ''' not above zero) keeps that column unchanged.
    ''' </summary>
    Public Function AlterAlterarChequeTerceiros(Optional ByVal Doc As String = "", Optional ByVal DMov As Date? = Nothing,
            Optional ByVal DEmis As Date? = Nothing, Optional ByVal DVenc As Date? = Nothing, Optional ByVal Banco As String = "",
        Optional ByVal CCor As String = "", Optional ByVal Agencia As String = "", Optional ByVal Valor As Double = 0,
        Optional ByVal obs As String = "", Optional ByVal CEmit As Integer = 0, Optional ByVal NEmit As String = "",
        Optional ByVal CPort As Integer = 0, Optional ByVal NPort As String = "", Optional ByVal CDest As Integer = 0,
        Optional ByVal NDest As String = "", Optional ByVal DEnv As Date? = Nothing, Optional ByVal Venda As String = "",
        Optional ByVal CVend As Integer = 0, Optional ByVal Desab As Boolean? = Nothing, Optional ByVal id As Integer = 0,
        Optional ByVal caminhoImagem As String = "") As Boolean

        Dim ret As Boolean = False
        Try
            Conexao.Conectar()

            ' iniciando transação
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            ' comando
            Command.Connection = Conexao.connection
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim _sql As String = ""
                ' parametros para Update
                Dim _update(20, 1) As Object
                Dim _contador As Integer = 0
                Dim _campos As Object = ""
                Dim _valores As Object = ""
                ' The parameter is added only when "?" is placed, and in the same order as the
                ' rows, because OleDb binds "?" markers by position, not by name.
                _update(0, 0) = "Doc="
                If Not Doc.Trim = "" Then
                    _update(0, 1) = "?"
                    ' Doc is cut to 12 characters, so a longer value is stored truncated without
                    ' an error.
                    .Parameters.AddWithValue("?", Left(Doc.ToString.Trim, 12))
                Else
                    _update(0, 1) = ""
                End If
                _update(1, 0) = "DMov="
                If DMov IsNot Nothing Then
                    _update(1, 1) = "?"
                    .Parameters.AddWithValue("?", DMov)
                Else
                    _update(1, 1) = ""
                End If
                _update(2, 0) = "DEmis="
                If DEmis IsNot Nothing Then
                    _update(2, 1) = "?"
                    .Parameters.AddWithValue("?", DEmis)
                Else
                    _update(2, 1) = ""
                End If
                _update(3, 0) = "DVenc="
                If DVenc IsNot Nothing Then
                    _update(3, 1) = "?"
                    .Parameters.AddWithValue("?", DVenc)
                Else
                    _update(3, 1) = ""
                End If
                _update(4, 0) = "Banco="
                If Not Banco.Trim = "" Then
                    _update(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Banco.ToString.Trim, 40))
                Else
                    _update(4, 1) = ""
                End If

                _update(5, 0) = "CCor="
                If Not CCor.Trim = "" Then
                    _update(5, 1) = "?"
                    .Parameters.AddWithValue("?", Left(CCor.ToString.Trim, 10))
                Else
                    _update(5, 1) = ""
                End If
                _update(6, 0) = "Agencia="
                If Not Agencia.Trim = "" Then
                    _update(6, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Agencia.ToString.Trim, 8))
                Else
                    _update(6, 1) = ""
                End If
                _update(7, 0) = "Valor="
                ' Only positive amounts are written, so Valor cannot be set to zero or a negative
                ' value through this method.
                If Valor > 0 Then
                    _update(7, 1) = "?"
                    .Parameters.AddWithValue("?", Valor)
                Else
                    _update(7, 1) = ""
                End If
                _update(8, 0) = "obs="
                If Not obs.Trim = "" Then
                    _update(8, 1) = "?"
                    ' obs is trimmed but not truncated, unlike the other text fields.
                    .Parameters.AddWithValue("?", obs.ToString.Trim)
                Else
                    _update(8, 1) = ""
                End If
                _update(9, 0) = "CEmit="
                If CEmit > 0 Then
                    _update(9, 1) = "?"
                    .Parameters.AddWithValue("?", CEmit)
                Else
                    _update(9, 1) = ""
                End If
                _update(10, 0) = "NEmit="
                If Not NEmit.Trim = "" Then
                    _update(10, 1) = "?"
                    .Parameters.AddWithValue("?", Left(NEmit.ToString.Trim, 60))
                Else
                    _update(10, 1) = ""
                End If
                _update(11, 0) = "CPort="
                If CPort > 0 Then
                    _update(11, 1) = "?"
                    .Parameters.AddWithValue("?", CPort)
                Else
                    _update(11, 1) = ""
                End If
                _update(12, 0) = "NPort="
                If Not NPort.Trim = "" Then
                    _update(12, 1) = "?"
                    .Parameters.AddWithValue("?", Left(NPort.ToString.Trim, 40))
                Else
                    _update(12, 1) = ""
                End If
                _update(13, 0) = "CDest="
                If CDest > 0 Then
                    _update(13, 1) = "?"
                    .Parameters.AddWithValue("?", CDest)
                Else
                    _update(13, 1) = ""
                End If
                _update(14, 0) = "NDest="
                If Not NDest.Trim = "" Then
                    _update(14, 1) = "?"
                    .Parameters.AddWithValue("?", Left(NDest.ToString.Trim, 40))
                Else
                    _update(14, 1) = ""
                End If
                _update(15, 0) = "DEnv="
                If DEnv IsNot Nothing Then
                    _update(15, 1) = "?"
                    .Parameters.AddWithValue("?", DEnv)
                Else
                    _update(15, 1) = ""
                End If
                _update(16, 0) = "Venda="
                If Not Venda.Trim = "" Then
                    _update(16, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Venda.ToString.Trim, 15))
                Else
                    _update(16, 1) = ""
                End If
                _update(17, 0) = "CVend="
                If CVend > 0 Then
                    _update(17, 1) = "?"
                    .Parameters.AddWithValue("?", CVend)
                Else
                    _update(17, 1) = ""
                End If
                _update(18, 0) = "[Desab]="
                ' Desab is nullable, so an explicit False is still written; only Nothing skips the
                ' column.
                If Desab IsNot Nothing Then
                    _update(18, 1) = "?"
                    .Parameters.AddWithValue("?", Desab)
                Else
                    _update(18, 1) = ""
                End If
                _update(19, 0) = "FOTO="
                ' The image path is stored in the FOTO column, up to 255 characters.
                If Not caminhoImagem.Trim = "" Then
                    _update(19, 1) = "?"
                    .Parameters.AddWithValue("?", Left(caminhoImagem.ToString.Trim, 255))
                Else
                    _update(19, 1) = ""
                End If
                Dim IJ As Integer
                ' Unused rows hold Nothing, which late-bound comparison treats as equal to "", so
                ' they add nothing.
                For I As Integer = 0 To 20
                    If _update(I, 1) <> "" Then
                        _campos = _campos & _update(I, 0) & _update(I, 1) & ","
                    End If
                Next
                IJ = _campos.ToString.Length - 1
                ' Drops the trailing comma; for example, Doc="A1" and Valor=50 give
                ' "Doc=?,Valor=?", and with id=7 the statement becomes "UPDATE CX_CHEQUE SET
                ' Doc=?,Valor=? Where id=7" with the parameters "A1", 50.
                If Right(_campos, 1) = "," Then
                    _campos = Left(_campos, IJ)
                End If
                ' At least one field must be supplied, otherwise the SET list is empty; id is an
                ' Integer, so only digits reach the text.
                _sql = "UPDATE CX_CHEQUE SET " & _campos & " Where id=" & id
                .CommandText = _sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            ret = True
            Return ret
        Catch ex As Exception
            ' Only the message of the original exception is carried in the new one.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Runs after both the commit and the rollback paths.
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
            Conexao.Desconectar()
        End Try
    End Function
End Class
