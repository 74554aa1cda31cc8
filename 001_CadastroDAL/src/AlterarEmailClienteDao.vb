' Updates one CLI_EMAILS row by id, writing CClifor, TipoEmail and Email only when they are
' supplied. The work runs in one read-committed transaction that is committed or rolled back
' before the connection is closed. The class-level Command is disposed at the end of the call, so
' an instance serves one call.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL.Conexao
Public Class AlterarEmailClienteDao
    Private _transacao As OleDbTransaction = Nothing
#Region "Metodos Salvar"
    Private Command As OleDbCommand = New OleDbCommand
    ''' <summary>
    ''' CClifor above zero, a non-blank Tipo (cut to 30 characters) and a non-blank Email (cut to
    ''' 100) each add "col=?" and one parameter, in the same order, since OleDb binds by position.
    ''' Tipo and Email must not be Nothing, because Trim is called on them. Returns True after the
    ''' commit. A failure is rolled back and rethrown with only its message.
    ''' </summary>
    Function AlterarEmail(ByVal id As Integer, ByVal CClifor As Integer, ByVal Tipo As String, ByVal Email As String) As Boolean
        Dim _Alterardo As Boolean = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection

            With Command
                .Connection = connection 'faz a associercao com a conexco criada
                .CommandType = CommandType.Text
                Dim _sql As String = ""
                Dim pNomes(3, 1) As Object
                Dim intCont As Integer = 0
                Dim strSQL As Object = ""
                Dim _setSQL As Object = ""
                pNomes(0, 0) = "CClifor="
                If Val(CClifor) > 0 Then
                    pNomes(0, 1) = "?"
                    .Parameters.AddWithValue("?", CClifor)
                Else
                    pNomes(0, 1) = ""
                End If
                pNomes(1, 0) = "TipoEmail="
                If Tipo.Trim <> "" Then
                    pNomes(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Tipo.Trim, 30))
                Else
                    pNomes(1, 1) = ""
                End If
                pNomes(2, 0) = "Email="
                If Email.Trim <> "" Then
                    pNomes(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Email.Trim, 100))
                Else
                    pNomes(2, 1) = ""
                End If
                Dim cont As Integer
                ' With only Email given, this yields "Email=?,", and dropping the comma gives
                ' "Email=?". With nothing given, the SET list is empty, the statement fails, and
                ' Catch runs.
                For cont = 0 To 3
                    If pNomes(cont, 1) <> "" Then
                        strSQL = strSQL & pNomes(cont, 0) & pNomes(cont, 1) & ","
                    End If
                Next
                Dim len As Integer = strSQL.ToString().Length - 1
                If Right(strSQL, 1) = "," Then
                    strSQL = Left(strSQL, len)
                End If
                ' id is concatenated into the text, so the only bound values are those of the SET
                ' list.
                _sql = ("UPDATE " & "CLI_EMAILS" & " SET " & strSQL & " Where id=" & id)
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
