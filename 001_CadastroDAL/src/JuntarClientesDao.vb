' Merges two customer codes. Every reference to the code Saira in a fixed list of tables is
' rewritten to Ficara, usually with the name column set to NClifor, and finally the CLIFOR row for
' Saira is deleted. All statements run on the shared Conexao connection through one reused
' command. Each runs in its own transaction that is committed at once, so the statements execute
' strictly in sequence and the delete comes only after the references have moved. If a statement
' fails, tables already updated stay updated; only the current transaction is rolled back and the
' error is rethrown with its message.
Imports System.Data.OleDb
Imports Dao = Loguin.DAL

Public Class JuntarClientesDao

    ''' <summary>
    ''' Holds the transaction of the statement currently running; each block replaces it with a new
    ''' one after the previous commit.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Shared by all statements. Parameters are cleared after each execution so that the next
    ''' statement starts with an empty list.
    ''' </summary>
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Ficara is the code that remains, Saira the code that disappears, and NClifor the name
    ''' written next to the surviving code. Returns True only after the final delete commits;
    ''' failures surface as exceptions, never as False. If Ficara equals Saira, the updates change
    ''' nothing and the final delete removes that single record.
    ''' </summary>
    Public Function JuntarClientes(ByVal Ficara As Integer, ByVal Saira As Integer, ByVal NClifor As String) As Boolean
        Dim result As Boolean = False
        Try
            ' Opens the shared connection. Every transaction below is started on
            ' Conexao.connection, the same connection the command uses.
            Dao.Conexao.Conectar()

            ' Each transaction here covers exactly one statement, at ReadCommitted isolation.
            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                ' Parameters are bound by position, so they are added in the order of the "?"
                ' marks: new code, new name, old code. Example: Ficara = 10, Saira = 25 and
                ' NClifor = "X" turn every VENDA row with CCLIFOR = 25 into CCLIFOR = 10, NCLIFOR
                ' = "X".
                .CommandText = "UPDATE VENDA  SET CCLIFOR=?,NCLIFOR=? WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' Committing here makes the VENDA change permanent before ARECEBER is touched; a later
            ' failure does not undo it.
            _transacao.Commit()

            'ARECEBER
            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                .CommandText = "UPDATE ARECEBER  SET CCLIFOR=?,NCLIFOR=? WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()


            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                ' CX_RECEBIDAS, APAGAR, CX_PAGAS and CX_Cofre follow with the same statement shape
                ' and parameter order as VENDA and ARECEBER.
                .CommandText = "UPDATE CX_RECEBIDAS  SET CCLIFOR=?,NCLIFOR=? WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()


            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                .CommandText = "UPDATE APAGAR SET CCLIFOR=?,NCLIFOR=? WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()

            'PAGAR

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                .CommandText = "UPDATE CX_PAGAS SET CCLIFOR=?,NCLIFOR=? WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()


            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                .CommandText = "UPDATE CX_Cofre SET CCLIFOR=?,NCLIFOR=? WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                ' Only the code is rewritten here; no name column is set, so only two parameters
                ' are added.
                .CommandText = "UPDATE CX_OrigDPL SET CCLIFOR=? WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()

            '                        COrigem,    cDestino    EMITENTE    PORTADOR
            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                ' Rows whose emitter is Saira get both emitter and bearer set to Ficara and
                ' NClifor, whatever the bearer was. Rows where Saira appears only as bearer are
                ' not matched by this WHERE.
                .CommandText = "UPDATE CX_CHEQUE SET CEmit=? ,NEmit=? ,CPort=? ,NPort=? WHERE CEmit=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                ' Rows are selected by destination code, and both destination and origin become
                ' Ficara and NClifor. Rows where Saira is only the origin stay unchanged.
                .CommandText = "UPDATE CX_BANCO SET CDestino=? ,NDestino=? ,COrigem=? ,NOrigem=? WHERE CDestino=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                ' CX_VEICULO and CLI_Veic get the full code-and-name rewrite.
                .CommandText = "UPDATE CX_VEICULO SET CCLIFOR=?,NCLIFOR=? WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                .CommandText = "UPDATE CLI_Veic SET CCLIFOR=?,NCLIFOR=? WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()


            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                ' CO_DCot and CO_DPed also rewrite both code and name, with the same three
                ' parameters.
                .CommandText = "UPDATE CO_DCot SET CCLIFOR=?,NCLIFOR=? WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                .CommandText = "UPDATE CO_DPed SET CCLIFOR=?,NCLIFOR=? WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                ' From here CX_CC, ES_PRODUTO, ENTRADA, CX_FOLHA and CLI_LOCAL change only the
                ' code column, binding new code then old code.
                .CommandText = "UPDATE CX_CC SET CCLIFOR=?  WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                .CommandText = "UPDATE ES_PRODUTO SET CCLIFOR=?  WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                .CommandText = "UPDATE ENTRADA SET CCLIFOR=?  WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                .CommandText = "UPDATE CX_FOLHA SET CCLIFOR=?  WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                ' In CX_Recibo the code is held in CEmit, and in Frete in CTRANS; only the code
                ' changes in both.
                .CommandText = "UPDATE CX_Recibo SET CEmit=?  WHERE CEmit=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                .CommandText = "UPDATE Frete SET CTRANS=?  WHERE CTRANS=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                .CommandText = "UPDATE CLI_LOCAL SET CCLIFOR=?  WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                ' In CX_Fer the code and name columns are CFunc and NFunc, filled in the same
                ' positional order: code, name, old code.
                .CommandText = "UPDATE CX_Fer SET CFunc=?,NFunc=?  WHERE CFunc=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            _transacao.Commit()

            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                ' TMP_DOS gets the same code-and-name rewrite.
                .CommandText = "UPDATE TMP_DOS SET CClifor=?,NCLifor=?  WHERE CClifor=?"
                .Parameters.AddWithValue("?", Ficara)
                .Parameters.AddWithValue("?", NClifor)
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            _transacao.Commit()


            _transacao = Dao.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Dao.Conexao.connection
                .CommandType = CommandType.Text

                ' The CLIFOR row for Saira is removed last, after every listed table has been
                ' re-pointed. Tables outside this list that still hold Saira are not changed.
                .CommandText = "Delete  from CLIFOR WHERE CCLIFOR=?"
                .Parameters.AddWithValue("?", Saira)
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            _transacao.Commit()

            ' result is set only once every block has committed; an exception anywhere skips this
            ' line.
            result = True
            Return result
        Catch ex As Exception
            ' Rolls back only the transaction open when the failure happened; blocks committed
            ' before it stay in effect. Then it rethrows a new exception with just the message.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If Not (_transacao Is Nothing) Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' Disposes the shared command and sets it to Nothing at the end of every call, whether
            ' it succeeded or failed.
            If Not (Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' Collects garbage and then closes the shared connection through Conexao.
            GC.Collect()
            Dao.Conexao.Desconectar()
        End Try
    End Function
End Class
