' Cancels or deletes one document and the rows that hang off it, all inside a single ReadCommitted
' transaction on the shared Loguin.DAL.Conexao connection. Flags choose the path: OSA only marks
' TMP_DOS and TMP_POS rows and ends there, otherwise entrada chooses between a sale (VENDA,
' receivables, cash receipts) and an incoming entry (ENTRADA, payables, payments, freight). The
' one Command object is reused for every statement, so its CommandText, Transaction and parameter
' list are rewritten step by step. Commit happens only after the last statement, any failure rolls
' them all back, and Finally releases the transaction, command and connection.
Imports GENERIC.Bll
Public Class ExcluirDocumentoDao

    ''' <summary>
    ''' Holds the open transaction for one call; Finally disposes it and resets it to Nothing.
    ''' </summary>
    Private _transacao As Global.System.Data.OleDb.OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    ''' <summary>
    ''' Shared by every statement in ExcluirDocumento; OLE DB binds its '?' placeholders by
    ''' position, so values must be added in the order they appear in CommandText.
    ''' </summary>
    Private Command As New Global.System.Data.OleDb.OleDbCommand

    ''' <summary>
    ''' Returns True only after a commit; a failure surfaces as an exception, never as False.
    ''' cclifor, ccoi, serie and nentrada are used only on the entrada path, and caixaERecebidas
    ''' decides whether cash-book and paid or received rows are deleted too.
    ''' </summary>
    Public Function ExcluirDocumento(Doc As String, Optional ByVal caixaERecebidas As Boolean = True, Optional ByVal StatusCancel As Boolean = True, Optional StatusCancelProtNFe As String = "", Optional nNProt As String = "", Optional entrada As Boolean = False, Optional nentrada As String = "", Optional cclifor As Integer = 0, Optional ccoi As Integer = 0, Optional ByVal serie As Integer = 0, Optional ByVal OSA As Boolean = False, Optional obsexcluiu As String = "") As Boolean
        Dim resultado As Boolean = False
        Try
            Loguin.DAL.Conexao.Conectar()
            ' Conectar must run first because the transaction is begun on the connection it opens,
            ' and every later statement joins it so all can be rolled back together.
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            ' The OSA path is self-contained: it commits and returns, or rolls back and throws,
            ' and its own Finally closes the connection, so none of the code below runs for it.
            If OSA = True Then
                Try
                    Command.CommandText = "UPDATE TMP_DOS Set Obs = ? ,Status='CANCEL',Desab=true Where Doc=?"
                    ' The Obs text is the fixed prefix plus obsexcluiu; the first value fills the
                    ' Obs placeholder and the second fills Doc.
                    Command.Parameters.AddWithValue("?", "DOCUMENTO EXCLUIDO : " & obsexcluiu & " ")
                    Command.Parameters.AddWithValue("?", Doc.Trim)
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()
                    Command.Parameters.Clear()
                    Command.CommandText = "UPDATE TMP_POS Set Desab=true Where Doc=?"
                    Command.Parameters.AddWithValue("?", Doc)
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()
                    Command.Parameters.Clear()
                    ' Return inside Try still runs the inner Finally before the method exits.
                    _transacao.Commit()
                    resultado = True
                    Return resultado
                Catch ex As Exception
                    _transacao.Rollback()
                    ' Only the message is carried over; the original exception type and stack
                    ' trace are not.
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

                    Loguin.DAL.Conexao.Desconectar()
                End Try


            End If

            If entrada = False Then
                ' For a sale, StatusCancel True keeps the VENDA row and marks it CANCEL with the
                ' upper-cased NFe status and the protocol number; False removes the row outright.
                If StatusCancel = True Then
                    Command.CommandText = "UPDATE VENDA Set Status='CANCEL', StatusNFe=?, NProt=? Where Doc=?"
                    Command.Parameters.AddWithValue("?", StatusCancelProtNFe.ToUpper)
                    Command.Parameters.AddWithValue("?", nNProt)
                    Command.Parameters.AddWithValue("?", Doc.Trim)
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()
                    Command.Parameters.Clear()

                Else
                    Command.CommandText = "DELETE FROM VENDA  Where Doc=?"
                    Command.Parameters.AddWithValue("?", Doc.Trim)
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()
                    Command.Parameters.Clear()

                End If
            Else
                ' cclifor and ccoi are Integers concatenated into the text, so they add only
                ' digits and a sign; Doc, nentrada and serie fill the three '?' in that order.
                Command.CommandText = "DELETE FROM ENTRADA Where Doc=? and Origem=? and cclifor = " & cclifor & " and ccoi =" & ccoi & " and serie=?"
                Command.Parameters.AddWithValue("?", Doc.Trim)
                Command.Parameters.AddWithValue("?", nentrada.Trim)
                Command.Parameters.AddWithValue("?", serie)
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
                Command.Parameters.Clear()


            End If

            If entrada = True Then
                ' Entry items are narrowed to Tipo 'E' for this supplier; for a sale every
                ' ES_PRODUTO row with the document number goes.
                Command.CommandText = "Delete  from ES_PRODUTO WHERE Doc=? and Tipo=? and CClifor = " & cclifor
                Command.Parameters.AddWithValue("?", Doc.Trim)
                Command.Parameters.AddWithValue("?", "E")
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
                Command.Parameters.Clear()
            Else
                Command.CommandText = "Delete  from ES_PRODUTO WHERE Doc=?"
                Command.Parameters.AddWithValue("?", Doc.Trim)
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
                Command.Parameters.Clear()

            End If

            If entrada = False Then
                ' left(Doc,9) compares the first nine characters of each stored Doc with the
                ' trimmed argument, so a nine-character Doc such as 000012345 also catches a row
                ' stored as 000012345/01; an argument longer than nine characters matches nothing.
                Command.CommandText = "Delete  from PARCELA WHERE left(Doc,9)=?"
                Command.Parameters.AddWithValue("?", Doc.Trim)
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
            Else
                ' Replace doubles each single quote so the document text stays inside the literal.
                ' This pass matches any Doc containing the text and the next one an exact Doc,
                ' both limited to the entry's origem.
                Command.CommandText = "Delete  from PARCELA WHERE  Doc like '%" & Doc.Trim.Replace("'", "''") & "%' and origem=?"
                Command.Parameters.AddWithValue("?", nentrada.Trim)
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()

                Command.CommandText = "Delete  from PARCELA WHERE  Doc like '" & Doc.Trim.Replace("'", "''") & "' and origem=?"
                Command.Parameters.AddWithValue("?", nentrada.Trim)
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
            End If
            If entrada = False Then
                ' Receivables use the same nine-character prefix rule as PARCELA above.
                Command.CommandText = "Delete  from ARECEBER WHERE left(Doc,9)=?"
                Command.Parameters.AddWithValue("?", Doc.Trim)
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
                ' With caixaERecebidas False the received-payment and cash-book rows stay in
                ' place.
                If caixaERecebidas Then
                    Command.CommandText = "Delete  from CX_RECEBIDAS WHERE left(Doc,9)=?"
                    Command.Parameters.AddWithValue("?", Doc.Trim)
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()

                    ' CX_CAIXA is matched exactly here and again by containment a few statements
                    ' below.
                    Command.CommandText = "Delete  from CX_CAIXA WHERE  Doc=?"
                    Command.Parameters.AddWithValue("?", Doc.Trim)
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()

                    Command.CommandText = "Delete  from CX_RECEBIDAS WHERE  DOC like '%" & Doc.Trim.Replace("'", "''") & "%'"
                    Command.Parameters.AddWithValue("?", Doc.Trim)
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()

                    Command.CommandText = "Delete  from CX_RECEBIDAS WHERE  DOC like '" & Doc.Trim.Replace("'", "''") & "'"
                    Command.Parameters.AddWithValue("?", Doc.Trim)
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()

                    Command.CommandText = "Delete  from CX_CAIXA WHERE  DOC like '%" & Doc.Trim.Replace("'", "''") & "%'"
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()

                    Command.CommandText = "Delete  from CX_CAIXA WHERE  DOC like '" & Doc.Trim.Replace("'", "''") & "'"
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()


                End If

            Else
                ' Payables for the entry are matched by containment and then exactly, each pass
                ' limited to the supplier in cclifor.
                Command.CommandText = "Delete  from APAGAR WHERE Doc like '%" & Doc.Trim.Replace("'", "''") & "%' and CClifor= " & cclifor
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()

                Command.CommandText = "Delete  from APAGAR WHERE Doc like '" & Doc.Trim.Replace("'", "''") & "' and CClifor = " & cclifor
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()

                Command.CommandText = "Delete  from APAGAR WHERE Doc like '%" & Doc.Trim.Replace("'", "''") & "%' and CClifor=" & cclifor
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()

                Command.CommandText = "Delete  from APAGAR WHERE Doc like '" & Doc.Trim.Replace("'", "''") & "' and CClifor=" & cclifor
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()

                ' Installments linked to the entry number through Origem1 are removed as well.
                Command.CommandText = "Delete  from PARCELA WHERE Origem1=?"
                Command.Parameters.AddWithValue("?", nentrada.Trim)
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()

                Command.CommandText = "Delete  from PARCELA WHERE Origem1='%" & nentrada.Trim.Replace("'", "''") & "%'"
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()

                Command.CommandText = "Delete  from PARCELA WHERE Origem1='" & nentrada.Trim.Replace("'", "''") & "'"
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()

                ' Paid-bill and cash-book rows for the supplier are deleted only when
                ' caixaERecebidas is True.
                If caixaERecebidas Then

                    Command.CommandText = "Delete  from CX_PAGAS WHERE DOC like '%" & Doc.Trim.Replace("'", "''") & "%' and CClifor = " & cclifor
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()

                    Command.CommandText = "Delete  from CX_PAGAS WHERE DOC like '" & Doc.Trim.Replace("'", "''") & "' and CClifor = " & cclifor
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()

                    Command.CommandText = "Delete  from CX_PAGAS WHERE DOC like '%" & Doc.Trim.Replace("'", "''") & "%' and CClifor=" & cclifor
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()

                    Command.CommandText = "Delete  from CX_PAGAS WHERE DOC like '" & Doc.Trim.Replace("'", "''") & "' and CClifor=" & cclifor
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()

                    Command.CommandText = "Delete  from CX_CAIXA WHERE  DOC = '" & Doc.Trim.Replace("'", "''") & "' and CClifor= " & cclifor
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()

                    Command.CommandText = "Delete  from CX_CAIXA WHERE  DOC='%" & Doc.Trim.Replace("'", "''") & "%' and CClifor=" & cclifor
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()

                    Command.CommandText = "Delete  from CX_CAIXA WHERE  DOC='" & Doc.Trim.Replace("'", "''") & "' and CClifor=" & cclifor
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()


                End If

                ' Freight rows are keyed by the document number in ORIGEM and the entry number in
                ' ENTRADA, bound in that order.
                Command.CommandText = "Delete  from Frete WHERE  ORIGEM=? and ENTRADA=?"
                Command.Parameters.AddWithValue("?", Doc.Trim)
                Command.Parameters.AddWithValue("?", nentrada.Trim)
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()

                Command.CommandText = "Delete  from Frete WHERE  ORIGEM='%" & Doc.Trim.Replace("'", "''") & "%' and ENTRADA='%" & nentrada.Trim.Replace("'", "''") & "%'"
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()

                Command.CommandText = "Delete  from Frete WHERE  ORIGEM='" & Doc.Trim.Replace("'", "''") & "' and ENTRADA='" & nentrada.Trim.Replace("'", "''") & "'"
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()

            End If
            Command.Parameters.Clear()

            ' Reached only when every statement above ran without an exception.
            _transacao.Commit()
            resultado = True
            Return resultado
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Runs on success and on failure, so Desconectar is called even while an exception is
            ' propagating.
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

            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function

End Class
