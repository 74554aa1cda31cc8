' Writes one supplier row in the CLifor table from three entity objects the caller assigns first:
' _Pessoa, _Fornecedor and _Cliente. AlterarFornecedor opens the connection with Conectar and runs
' two UPDATE statements, both keyed by _Pessoa.IdClifor. Each statement runs in its own
' ReadCommitted transaction, which is committed before the next one starts. Text values are cut to
' fixed lengths and trimmed before binding. Whether the call succeeds or fails, the Finally block
' disposes the transaction and command and closes the connection with Desconectar.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Public Class AlterarFornecedorDao
    ''' <summary>
    ''' Holds the transaction that is open at the moment. The catch block uses it to decide whether
    ''' there is anything to roll back, and Finally resets it to Nothing.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Must be set before AlterarFornecedor is called. It supplies most columns of both statements
    ''' and the IdClifor key. If it is Nothing, the first property access throws, and the error is
    ''' caught and rethrown.
    ''' </summary>
    Public _Pessoa As Pessoa
    ''' <summary>
    ''' Supplies the supplier-specific columns of the second statement only, from Aluguel to
    ''' tTributo. It must be set before the call.
    ''' </summary>
    Public _Fornecedor As Fornecedor
    ''' <summary>
    ''' Supplies the tax and credit columns of the second statement, from CGC to CidPlaca. It must
    ''' be set before the call.
    ''' </summary>
    Public _Cliente As Cliente
    ''' <summary>
    ''' Runs the first statement. It is then replaced by a fresh command for the second statement
    ''' and disposed in Finally.
    ''' </summary>
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Returns True only after both statements have committed. Any failure is rethrown as a new
    ''' Exception that carries only the original message, so callers never actually receive False.
    ''' </summary>
    Function AlterarFornecedor() As Boolean
        Dim retorno As Boolean = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            ' OLE DB binds "?" placeholders by position, not by name. The 40 SET placeholders plus
            ' the WHERE key need exactly 41 AddWithValue calls in this same column order. [End] is
            ' bracketed because END is a reserved word in SQL.
            Command.CommandText = "UPDATE  CLifor set   Tipo=?," & _
                                                      "Pessoa=?," & _
                                                      "NCliFor=?," & _
                                                      "Fant=?," & _
                                                      "[End]=?," & _
                                                      "Bair=?," & _
                                                      "Cid=?," & _
                                                      "UF=?," & _
                                                      "Cep=?," & _
                                                      "Postal=?," & _
                                                      "Fone1=?," & _
                                                      "Fone2=?," & _
                                                      "Fone3=?," & _
                                                      "Celu=?," & _
                                                      "Fax=?," & _
                                                      "RC1=?," & _
                                                      "RC2=?," & _
                                                      "RC3=?," & _
                                                      "RC4=?," & _
                                                      "FoneRC1=?," & _
                                                      "  FoneRC2=?," & _
                                                      "FoneRC3=?," & _
                                                      "FoneRC4=?," & _
                                                      "NConRC1=?," & _
                                                      "NConRC2=?," & _
                                                      "NConRC3=?," & _
                                                      "NConRC4=?," & _
                                                      "RB1=?," & _
                                                      "RB2=?," & _
                                                      "RB3=?," & _
                                                      "AgRB1=?," & _
                                                      "AgRB2=?," & _
                                                      "AgRB3=?," & _
                                                      "CCRB1=?," & _
                                                      "CCRB2=?," & _
                                                      "CCRB3=?," & _
                                                      "FoneRB1=?," & _
                                                      "FoneRB2=?," & _
                                                      "FoneRB3=?," & _
                                                      "CidRB1=? " & _
                                                      "WHERE CCLifor=?"

            ' Left keeps at most n characters and Trim runs afterwards, so leading spaces count
            ' toward the limit. For example, "  ABCD" with a limit of 3 becomes "  A" and then
            ' "A". A property that is Nothing makes ToString throw, which is caught below.
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Tipo.ToString, 3).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Pessoa.ToString, 1).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.NCliFor.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Fant.ToString, 100).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.End.ToString, 100).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Bair.ToString, 25).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Cid.ToString, 25).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.UF.ToString, 2).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Cep.ToString, 9).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Postal.ToString, 8).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Fone1.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Fone2.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Fone3.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Celu.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Fax.ToString, 20).Trim)
            ' The four RC fields, and the NConRC fields further down, share a 255-character limit.
            ' Shorter limits elsewhere follow the same Left-then-Trim pattern.
            Command.Parameters.AddWithValue("?", Left(_Pessoa.RC1.ToString, 255).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.RC2.ToString, 255).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.RC3.ToString, 255).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.RC4.ToString, 255).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.FoneRC1.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.FoneRC2.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.FoneRC3.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.FoneRC4.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.NConRC1.ToString, 255).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.NConRC2.ToString, 255).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.NConRC3.ToString, 255).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.NConRC4.ToString, 255).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.RB1.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.RB2.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.RB3.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.AgRB1.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.AgRB2.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.AgRB3.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.CCRB1.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.CCRB2.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.CCRB3.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.FoneRB1.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.FoneRB2.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.FoneRB3.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.CidRB1.ToString, 50).Trim)

            ' The key is bound last because it matches the final placeholder, in the WHERE clause.
            Command.Parameters.AddWithValue("?", _Pessoa.IdClifor)
            ' With OleDb, a command run on a connection that has a pending transaction must be
            ' given that transaction, or ExecuteNonQuery throws InvalidOperationException.
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            ' The first half is committed on its own. If the second statement later fails, the
            ' rollback undoes only the second half, and the columns written here stay saved.
            _transacao.Commit()

            ' _transacao now refers to the second transaction, so the catch block rolls back this
            ' one rather than the transaction already committed.
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            ' A new command starts with an empty positional parameter list. Reusing the old one
            ' would keep the 41 earlier parameters ahead of the new ones.
            Command = New OleDbCommand
            Command.Connection = connection
            ' There are 35 SET placeholders plus the key, so 36 parameters follow. They come from
            ' _Pessoa, then _Fornecedor from Aluguel to tTributo, then _Cliente from CGC to
            ' CidPlaca, and finally _Pessoa again for TolJuro.
            Command.CommandText = "UPDATE  CLifor set  CidRB2=?," & _
                                                       "CidRB3=?," & _
                                                       "DCad=?," & _
                                                       "Resp=?," & _
                                                       "Email=?," & _
                                                       "Home=?," &
                                                       "Obs=?," & _
                                                       "Lock=?," & _
                                                       "NHabil=?," & _
                                                       "CCusto=?," & _
                                                       "Foto=?," & _
                                                       "Desab=?," & _
                                                       "NCID=?," & _
                                                       "CPais=?," & _
                                                       "NPais=?," & _
                                                       "Aluguel=?," & _
                                                       "Casa=?," & _
                                                       "TRes=?," & _
                                                       "DUCom=?," & _
                                                       "  Marca=?," & _
                                                       "NRepr=?," & _
                                                       "FoneRepr=?," & _
                                                       "Ramo=?," & _
                                                       "TDoc=?," & _
                                                       "Parc=?," & _
                                                       "CCOIPadrao=?," & _
                                                       "tTributo=?," & _
                                                       "CGC=?," & _
                                                       "IE=?," & _
                                                       "Suframa=?," & _
                                                       "CPF=?," & _
                                                       "CONC=?," & _
                                                       "LIMITE=?," & _
                                                       "CidPlaca=?," & _
                                                       "TolJuro=?  " & _
                                                       "WHERE CCLifor=?"

            Command.Parameters.AddWithValue("?", Left(_Pessoa.CidRB2.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.CidRB3.ToString, 50).Trim)
            ' Non-text values such as dates, flags and numbers are passed unchanged. AddWithValue
            ' infers the OLE DB type from each value's runtime type.
            Command.Parameters.AddWithValue("?", _Pessoa.DCad)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Resp.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Email.ToString, 70).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Home.ToString, 50).Trim)
            ' Obs is trimmed but not truncated, so its full length reaches the database.
            Command.Parameters.AddWithValue("?", _Pessoa.Obs.ToString.Trim)
            Command.Parameters.AddWithValue("?", _Pessoa.Lock)
            Command.Parameters.AddWithValue("?", _Pessoa.NHabil)
            Command.Parameters.AddWithValue("?", _Pessoa.CCusto)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Foto.ToString, 150).Trim)
            Command.Parameters.AddWithValue("?", _Pessoa.Desab)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.NCID.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", _Pessoa.CPais)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.NPais.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", _Fornecedor.Aluguel)
            Command.Parameters.AddWithValue("?", Left(_Fornecedor.Casa.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", Left(_Fornecedor.TRes.ToString, 5).Trim)
            Command.Parameters.AddWithValue("?", _Fornecedor.DUCom)
            ' Marca is neither trimmed nor truncated, unlike the other text columns.
            Command.Parameters.AddWithValue("?", _Fornecedor.Marca.ToString)
            Command.Parameters.AddWithValue("?", Left(_Fornecedor.NRepr.ToString, 25).Trim)
            Command.Parameters.AddWithValue("?", Left(_Fornecedor.FoneRepr.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Fornecedor.Ramo.ToString, 30).Trim)
            Command.Parameters.AddWithValue("?", Left(_Fornecedor.TDoc.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", Left(_Fornecedor.Parc.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", _Fornecedor.CCOIPadrao)
            Command.Parameters.AddWithValue("?", _Fornecedor.tTributo)
            Command.Parameters.AddWithValue("?", _Cliente.Cgc)
            ' IE is the only value run through PreparaStringNFe, from the imported extension
            ' module, instead of Left and Trim.
            Command.Parameters.AddWithValue("?", PreparaStringNFe(_Cliente.IE, True, True))
            Command.Parameters.AddWithValue("?", _Cliente.Suframa)
            Command.Parameters.AddWithValue("?", _Cliente.Cpf)
            Command.Parameters.AddWithValue("?", _Cliente.Conc)
            Command.Parameters.AddWithValue("?", _Cliente.Limite)
            Command.Parameters.AddWithValue("?", Left(_Cliente.CidPlaca.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", _Pessoa.TolJuro)

            ' The same IdClifor key as in the first statement, so both halves update the same row.
            Command.Parameters.AddWithValue("?", _Pessoa.IdClifor)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            ' The parameters are cleared after execution. The command is still disposed in
            ' Finally.
            Command.Parameters.Clear()
            _transacao.Commit()
            retorno = True
            Return retorno
        Catch ex As Exception
            ' _transacao is Nothing here only if the failure came before the first
            ' BeginTransaction, for example inside Conectar.
            If Not _transacao Is Nothing Then
                _transacao.Rollback()
            End If
            ' A new Exception is thrown from the message alone, so the original exception type and
            ' stack trace are not passed on.
            Throw New Exception(ex.Message)
        Finally
            ' Finally also runs after the successful Return. Setting _transacao to Nothing keeps a
            ' later call from seeing a disposed transaction.
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' Command is Cancelled and Disposed, then set to Nothing so the instance no longer
            ' holds it.
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' Forces a garbage collection before the connection is closed.
            GC.Collect()
            ' Closes the connection through the imported Desconectar, after the transaction and
            ' command have been released.
            Desconectar()
        End Try
    End Function


End Class
