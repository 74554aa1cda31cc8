' Updates one row of the Bco table inside a read-committed transaction, writing only the columns
' whose arguments were supplied. AlterarBanco fills a table that pairs each column text with a '?'
' placeholder. It adds an OleDb parameter for each supplied value in that same order, then joins
' the filled entries into the SET list. OleDb parameters are positional, so this shared order is
' the only thing that binds each value to its column. The row is picked by the CBco value written
' directly into the WHERE clause. Any failure is rolled back and rethrown, and Finally disposes
' the transaction and command and closes the connection.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL.Conexao

''' <summary>
''' Holds one transaction and one command per call. Finally in AlterarBanco disposes Command and
''' sets it to Nothing, so each update needs a fresh instance.
''' </summary>
Public Class AlterarBancoDao
    ' transação
    Private _transacao As OleDb.OleDbTransaction = Nothing

    'Propriedades 
    'ACESSO A DADOS
    Private Command As New OleDbCommand



    '******************************************************************************************************************
    '  ALTERAR BANCO
    '******************************************************************************************************************

    Public Function AlterarBanco(ByVal CBco As Integer, Optional ByVal NBco As String = "", Optional ByVal Agencia As String = "", Optional ByVal Cid As String = "", Optional ByVal UF As String = "", Optional ByVal Fone As String = "", Optional ByVal CCor As String = "", Optional ByVal Correntista As String = "", Optional ByVal Normal As Boolean? = Nothing, Optional ByVal Printer As String = "", Optional ByVal Desab As Boolean? = Nothing, Optional ByVal id As String = "", Optional ByVal CCorrentista As Integer = Nothing, Optional ByVal Carteira As String = "", Optional ByVal seqBanco As String = "", Optional ByVal PostoCop As String = "", Optional ByVal seqLocal As String = "", Optional ByVal TipoCobranca As String = "", Optional ByVal TipoCarteira As String = "", Optional ByVal Filler1 As String = "", Optional ByVal Filler2 As String = "", Optional ByVal digAg As String = "", Optional ByVal digCC As String = "", Optional ByVal Homol As Boolean? = Nothing) As Boolean
        ' The result is True only after the commit succeeds. Failures reach the caller as
        ' exceptions, never as False.
        Dim Retorno As Boolean = Nothing
        Try
            Conectar()
            ' Conectar must run first, because the transaction is begun on the connection it
            ' prepares.
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim Sql As String = ""
                ' Rows 0 to 23 each pair a "column=" text with "?" when the argument was supplied,
                ' or "" when it was not. The array has 25 rows, so row 24 stays Nothing.
                Dim strWhere(,) As Object = New Object(24, 1) {}
                Dim i As Integer = 0
                Dim Pr1 As New Object
                Pr1 = ""
                Dim Pr2 As New Object
                Pr2 = ""
                strWhere(0, 0) = "CBco="
                ' CBco is both the key and, when positive, a SET column, so with CBco > 0 the SET
                ' list is never empty. For example, CBco 5 yields "CBco=?" bound to 5.
                If Val(CBco) > 0 Then
                    strWhere(0, 1) = "?"
                    .Parameters.AddWithValue("?", CBco)
                Else
                    strWhere(0, 1) = ""
                End If
                strWhere(1, 0) = "NBco="
                ' A text argument counts as supplied only when it is non-blank after trimming, so
                ' this method cannot blank a column. The trimmed value is cut to the column width,
                ' here 30 characters.
                If NBco.Trim <> "" Then
                    strWhere(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(NBco.ToString.Trim, 30))
                Else
                    strWhere(1, 1) = ""
                End If
                strWhere(2, 0) = "Agencia="
                If Agencia.Trim <> "" Then
                    strWhere(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Agencia.ToString.Trim, 10))
                Else
                    strWhere(2, 1) = ""
                End If
                strWhere(3, 0) = "Cid="
                If Cid.Trim <> "" Then
                    strWhere(3, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Cid.ToString.Trim, 30))
                Else
                    strWhere(3, 1) = ""
                End If
                strWhere(4, 0) = "UF="
                If UF.Trim <> "" Then
                    strWhere(4, 1) = "?"
                    ' UF keeps at most two characters: " SPX " trims to "SPX" and is sent as "SP".
                    .Parameters.AddWithValue("?", Left(UF.ToString.Trim, 2))
                Else
                    strWhere(4, 1) = ""
                End If
                strWhere(5, 0) = "Fone="
                If Fone.Trim <> "" Then
                    strWhere(5, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Fone.ToString.Trim, 15))
                Else
                    strWhere(5, 1) = ""
                End If
                strWhere(6, 0) = "CCor="
                If CCor.Trim <> "" Then
                    strWhere(6, 1) = "?"
                    .Parameters.AddWithValue("?", Left(CCor.ToString.Trim, 10))
                Else
                    strWhere(6, 1) = ""
                End If
                strWhere(7, 0) = "Correntista="
                If Correntista.Trim <> "" Then
                    strWhere(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Correntista.ToString.Trim, 50))
                Else
                    strWhere(7, 1) = ""
                End If
                strWhere(8, 0) = "Normal="
                ' A nullable Boolean is included whenever it has a value, so an explicit False is
                ' written while Nothing leaves the column unchanged.
                If Normal.HasValue Then
                    strWhere(8, 1) = "?"
                    .Parameters.AddWithValue("?", Normal)
                Else
                    strWhere(8, 1) = ""
                End If
                strWhere(9, 0) = "Printer="
                If Printer.Trim <> "" Then
                    strWhere(9, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Printer.ToString.Trim, 10))
                Else
                    strWhere(9, 1) = ""
                End If
                strWhere(10, 0) = "[Desab]="
                If Desab.HasValue Then
                    strWhere(10, 1) = "?"
                    .Parameters.AddWithValue("?", Desab)
                Else
                    strWhere(10, 1) = ""
                End If
                strWhere(11, 0) = "id="
                If id.Trim <> "" Then
                    strWhere(11, 1) = "?"
                    .Parameters.AddWithValue("?", Left(id.ToString.Trim, 10))
                Else
                    strWhere(11, 1) = ""
                End If

                strWhere(12, 0) = "CCorrentista="
                ' CCorrentista defaults to 0, because Nothing becomes 0 for an Integer, and only a
                ' positive number is written.
                If Val(CCorrentista) > 0 Then
                    strWhere(12, 1) = "?"
                    .Parameters.AddWithValue("?", CCorrentista)
                Else
                    strWhere(12, 1) = ""
                End If

                strWhere(13, 0) = "Carteira="
                If Carteira.Trim <> "" Then
                    strWhere(13, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Carteira.ToString.Trim, 5))
                Else
                    strWhere(13, 1) = ""
                End If
                strWhere(14, 0) = "seqBanco="
                If seqBanco.Trim <> "" Then
                    strWhere(14, 1) = "?"
                    .Parameters.AddWithValue("?", Left(seqBanco.ToString.Trim, 15))
                Else
                    strWhere(14, 1) = ""
                End If
                strWhere(15, 0) = "PostoCop="
                If PostoCop.Trim <> "" Then
                    strWhere(15, 1) = "?"
                    .Parameters.AddWithValue("?", Left(PostoCop.ToString.Trim, 3))
                Else
                    strWhere(15, 1) = ""
                End If
                strWhere(16, 0) = "seqLocal="
                If seqLocal.Trim <> "" Then
                    strWhere(16, 1) = "?"
                    .Parameters.AddWithValue("?", Left(seqLocal.ToString.Trim, 15))
                Else
                    strWhere(16, 1) = ""
                End If
                strWhere(17, 0) = "TipoCobranca="
                If TipoCobranca.Trim <> "" Then
                    strWhere(17, 1) = "?"
                    .Parameters.AddWithValue("?", Left(TipoCobranca.ToString.Trim, 3))
                Else
                    strWhere(17, 1) = ""
                End If
                strWhere(18, 0) = "TipoCarteira="
                If TipoCarteira.Trim <> "" Then
                    strWhere(18, 1) = "?"
                    .Parameters.AddWithValue("?", Left(TipoCarteira.ToString.Trim, 3))
                Else
                    strWhere(18, 1) = ""
                End If
                strWhere(19, 0) = "Filler1="
                If Filler1.Trim <> "" Then
                    strWhere(19, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Filler1.ToString.Trim, 2))
                Else
                    strWhere(19, 1) = ""
                End If
                strWhere(20, 0) = "Filler2="
                If Filler2.Trim <> "" Then
                    strWhere(20, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Filler2.ToString.Trim, 2))
                Else
                    strWhere(20, 1) = ""
                End If
                strWhere(21, 0) = "digAg="
                If digAg.Trim <> "" Then
                    strWhere(21, 1) = "?"
                    .Parameters.AddWithValue("?", Left(digAg.ToString.Trim, 3))
                Else
                    strWhere(21, 1) = ""
                End If
                strWhere(22, 0) = "digCC="
                If digCC.Trim <> "" Then
                    strWhere(22, 1) = "?"
                    .Parameters.AddWithValue("?", Left(digCC.ToString.Trim, 3))
                Else
                    strWhere(22, 1) = ""
                End If
                strWhere(23, 0) = "Homol="
                If Homol.HasValue Then
                    strWhere(23, 1) = "?"
                    .Parameters.AddWithValue("?", Homol)
                Else
                    strWhere(23, 1) = ""
                End If
                ' The loop walks the rows in the order the parameters were added, so the Nth "?"
                ' matches the Nth parameter. Row 24 is Nothing, which VB compares as equal to ""
                ' and therefore skips.
                For i = 0 To 24 Step 1
                    If Not strWhere(i, 1) = "" Then
                        Pr1 = Pr1 & strWhere(i, 0) & strWhere(i, 1) & ","
                    End If
                Next
                ' Removes the trailing comma the loop leaves behind: "CBco=?,UF=?," becomes
                ' "CBco=?,UF=?".
                Dim y As Integer = Pr1.ToString.Length - 1
                If Right(Pr1, 1) = "," Then
                    Pr1 = Left(Pr1, y)
                End If
                ' With CBco 5, NBco "Banco X" and UF "SP", the text becomes "UPDATE Bco SET
                ' CBco=?,NBco=?,UF=? Where CBCo=5", with parameters 5, "Banco X" and "SP" in that
                ' order.
                Sql = "UPDATE Bco SET " & Pr1 & " Where CBCo=" & CBco
                .CommandText = Sql
                ' ADO.NET requires a command on a connection with a pending local transaction to
                ' carry that transaction, or ExecuteNonQuery throws.
                .Transaction = _transacao
                .ExecuteNonQuery()
                ' The parameters are cleared after execution so the command carries none forward.
                .Parameters.Clear()

            End With


            '-------------------------------------------------------------------------
            _transacao.Commit()

            ' result
            Retorno = True

            ' The Return runs after the commit, and the Finally cleanup still runs before control
            ' leaves the method.
            Return Retorno

            ' caso ocorra algum erro 
        Catch ex As Exception
            ' desfaz alterações
            _transacao.Rollback()

            ' repassa a exceção 
            Throw New Exception(ex.Message)

            ' rotina que é chamada independente se gerou ou não uma exceção
        Finally
            ' limpa a variável _transacao
            If Not _transacao Is Nothing Then
                ' libera recursos
                Call _transacao.Dispose()

                ' limpa variável
                _transacao = Nothing
            End If
            ' Command is cancelled, disposed and cleared here, which is why the instance cannot
            ' run a second update.
            If Not Command Is Nothing Then
                ' cancela operação caso esteja sendo executada
                Call Command.Cancel()

                ' libera recursos
                Call Command.Dispose()

                ' limpa variável
                Command = Nothing
            End If

            ' coleta e libera lixo de memória
            Call GC.Collect()

            ' desconecta objeto Conexao ccConn
            Desconectar()
        End Try
    End Function

End Class
