' Inserts one client record into the CLifor table, built from the fields of a Pessoa and a Cliente
' object. A caller fills _Pessoa and _Cliente, then calls AdicionarCliente. That method takes the
' key from ObterUltimoCliforDao, opens the shared Conexao connection, starts a transaction and
' binds every value, in column order, to a positional INSERT. It then executes the insert and
' commits. On error it rolls back and rethrows. In every case the Finally block disposes the
' transaction and the command and disconnects.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarClienteDao
    ''' <summary>
    ''' Holds the transaction for the current call only. AdicionarCliente assigns it, and the
    ''' Finally block disposes it and resets it to Nothing.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing

    ''' <summary>
    ''' Set to True only after a successful commit.
    ''' </summary>
    Dim _retvalor As Boolean = False
    Dim _obterUltimoCClifor As ObterUltimoCliforDao
    ''' <summary>
    ''' Starts at 1 but is overwritten by the value ObterUltimoClifor returns before it is used.
    ''' That returned value becomes the CCLifor key as is, with no arithmetic applied here.
    ''' </summary>
    Dim ultimoCClifor As Integer = 1

    ''' <summary>
    ''' Must be assigned by the caller before AdicionarCliente runs. Its fields supply the key, the
    ''' address, the phone and bank data and the registration columns.
    ''' </summary>
    Public _Pessoa As Pessoa
    ''' <summary>
    ''' Must also be assigned before the call. It supplies the documents, the personal, guarantor
    ''' and billing data and the commercial terms bound after the Pessoa fields.
    ''' </summary>
    Public _Cliente As Cliente
    ''' <summary>
    ''' Created once with the instance and reused by AdicionarCliente. The Finally block disposes it
    ''' and sets it to Nothing, so after one call this instance no longer holds a command.
    ''' </summary>
    Dim Command As New OleDb.OleDbCommand

    ''' <summary>
    ''' Returns True when the row is inserted and committed. On any failure it throws instead of
    ''' returning False, so callers must catch exceptions rather than test the result.
    ''' </summary>
    Public Function AdicionarCliente() As Boolean

        Dim vRet As Boolean = False

        Try
            _obterUltimoCClifor = New ObterUltimoCliforDao
            ' The key is fetched before the connection and transaction are opened, so the lookup
            ' runs outside the insert's transaction.
            ultimoCClifor = _obterUltimoCClifor.ObterUltimoClifor()
            ' Writing the key back into _Pessoa lets the caller read the assigned IdClifor after
            ' the call.
            _Pessoa.IdClifor = ultimoCClifor

            Conexao.Conectar()
            ' ReadCommitted means this transaction reads only data that other transactions have
            ' already committed.
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                ' OLE DB binds "?" placeholders by position and ignores parameter names. The
                ' AddWithValue calls below must therefore follow this column list exactly.
                ' Inserting, removing or reordering a column means changing both places at the
                ' same spot. End and Lock are bracketed so they are read as column names rather
                ' than SQL keywords.
                .CommandText = "INSERT INTO CLifor (CCLifor,Tipo,Pessoa,NCliFor,Fant,[End],Bair,Cid,UF ," & _
                                                   "Cep,Postal,Fone1,Fone2,Fone3,Celu,Fax,RC1,RC2,RC3,RC4,  " & _
                                                   "FoneRC1,FoneRC2,FoneRC3,FoneRC4,NConRC1,NConRC2,NConRC3,NConRC4,RB1,RB2,RB3,AgRB1,AgRB2,AgRB3,CCRB1,CCRB2, " & _
                                                   "CCRB3,FoneRB1,FoneRB2,FoneRB3,CidRB1,CidRB2,CidRB3,DCad,Resp,Email,Home,Obs,[Lock],NHabil,CCusto,Foto,Desab,  " & _
                                                   "NCID,CPais,NPais,Cpf,Cgc,IE,RG,DRG,Natu,DNasc,Civil,Dep,TRes,Casa,Aluguel,NConj,CpfConj,Pai,Mae,EndPais,  " & _
                                                   "FonePais,CidPais,Trab,EndTrab,CidTrab,FoneTrab,Cargo,TServ,SalNor,SalReg,TSalario,Limite,Dia,ADesc,NAval,  " & _
                                                   "EndAval,BairAval,CidAval,UFAval,CepAval,FoneAval,CeluAval,CPFAval,RGAval,DNascAval,NAut1,NAut2,NAut3,NAut4,  " & _
                                                   "NCom,DNascCom,CeluCom,NCon1,NCon2,DNascCon1,DNascCon2,Ramo,DUVen,VUVen,EndCob,BairCob,CidCob,UFCob,CepCob,  " & _
                                                   "PostalCob,FoneCob,FaxCob,TemLocal,DUBloq,Placa,CidPlaca,UFPlaca,CTrans,TDoc,CVend,Parc,TolDesc,TolJuro,AJuro,  " & _
                                                   "dia2,CCOIPadrao,Suframa,tTributo,AliqTributo,FatuAcimaDE,Conc) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?,  " & _
                                                    "         ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?,  " & _
                                                    "         ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?,  " & _
                                                    "         ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?,  " & _
                                                    "         ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?,  " & _
                                                    "         ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?,          " & _
                                                    "         ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?,  " & _
                                                    "         ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?,          " & _
                                                    "         ?, ?, ?, ?, ?, ?, ? )"

                .Parameters.AddWithValue("?", _Pessoa.IdClifor)
                ' Each text field follows the same pattern. ToString, then Left to the column's
                ' length, then Trim, so trimming happens after truncation and can shorten the
                ' value further. For example, a Tipo of "CLIENTE" becomes "CLI".
                .Parameters.AddWithValue("?", Left(_Pessoa.Tipo.ToString, 3).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.Pessoa.ToString, 1).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.NCliFor.ToString, 50).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.Fant.ToString, 100).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.End.ToString, 100).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.Bair.ToString, 25).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.Cid.ToString, 25).Trim)
                ' UF shows why the order matters. " SP" cut to 2 characters is " S", which Trim
                ' turns into "S", not "SP".
                .Parameters.AddWithValue("?", Left(_Pessoa.UF.ToString, 2).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.Cep.ToString, 9).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.Postal.ToString, 8).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.Fone1.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.Fone2.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.Fone3.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.Celu.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.Fax.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.RC1.ToString, 255).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.RC2.ToString, 255).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.RC3.ToString, 255).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.RC4.ToString, 255).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.FoneRC1.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.FoneRC2.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.FoneRC3.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.FoneRC4.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.NConRC1.ToString, 255).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.NConRC2.ToString, 255).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.NConRC3.ToString, 255).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.NConRC4.ToString, 255).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.RB1.ToString, 50).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.RB2.ToString, 50).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.RB3.ToString, 50).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.AgRB1.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.AgRB2.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.AgRB3.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.CCRB1.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.CCRB2.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.CCRB3.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.FoneRB1.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.FoneRB2.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.FoneRB3.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.CidRB1.ToString, 50).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.CidRB2.ToString, 50).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.CidRB3.ToString, 50).Trim)
                ' Non-text values such as DCad are bound unchanged. The parameter's OLE DB type is
                ' therefore inferred from the property's .NET type.
                .Parameters.AddWithValue("?", _Pessoa.DCad)
                .Parameters.AddWithValue("?", Left(_Pessoa.Resp.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.Email.ToString, 70).Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.Home.ToString, 50).Trim)
                ' Obs is only trimmed, not cut, so its length is limited only by the column
                ' itself.
                .Parameters.AddWithValue("?", _Pessoa.Obs.ToString.Trim)
                .Parameters.AddWithValue("?", _Pessoa.Lock)
                .Parameters.AddWithValue("?", _Pessoa.NHabil)
                .Parameters.AddWithValue("?", _Pessoa.CCusto)
                .Parameters.AddWithValue("?", Left(_Pessoa.Foto.ToString, 150).Trim)
                .Parameters.AddWithValue("?", _Pessoa.Desab)
                .Parameters.AddWithValue("?", Left(_Pessoa.NCID.ToString, 10).Trim)
                ' CPais is trimmed directly, without ToString or a length cap.
                .Parameters.AddWithValue("?", _Pessoa.CPais.Trim)
                .Parameters.AddWithValue("?", Left(_Pessoa.NPais.ToString, 50).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.Cpf.ToString, 14).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.Cgc.ToString, 18).Trim)
                ' IE is cut to 20 characters and trimmed, then passed through PreparaStringNFe
                ' with both flags True. The stored value is that helper's output, not the raw
                ' text.
                .Parameters.AddWithValue("?", PreparaStringNFe(Left(_Cliente.IE.ToString, 20).Trim, True, True))
                .Parameters.AddWithValue("?", Left(_Cliente.RG.ToString, 25).Trim)

                ' In VB, comparing with Nothing tests for the default value of DRG's type. That
                ' default, and any value IsDate rejects, both fall back to the fixed date
                ' 01/01/1980.
                If _Cliente.DRG = Nothing Then
                    ' FormatDateTime returns a short-date string in the current culture, so this
                    ' parameter is a string, not a Date. 01/01/1980 reads the same whether the
                    ' culture puts the day or the month first.
                    .Parameters.AddWithValue("?", FormatDateTime("01/01/1980", DateFormat.ShortDate))
                Else
                    If IsDate(_Cliente.DRG) Then
                        ' A valid DRG is also sent as a culture-formatted short-date string. The
                        ' provider then has to convert that string back into the column's date
                        ' type.
                        .Parameters.AddWithValue("?", FormatDateTime(_Cliente.DRG, DateFormat.ShortDate))
                    Else
                        .Parameters.AddWithValue("?", FormatDateTime("01/01/1980", DateFormat.ShortDate))
                    End If
                End If


                .Parameters.AddWithValue("?", Left(_Cliente.Natu.ToString, 40).Trim)
                ' Unlike DRG, DNasc and the other dates below (DNascAval, DNascCom, DNascCon1,
                ' DNascCon2, DUVen, DUBloq) get no fallback and are bound exactly as the entity
                ' holds them.
                .Parameters.AddWithValue("?", _Cliente.DNasc)
                .Parameters.AddWithValue("?", Left(_Cliente.Civil.ToString, 10).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.Dep.ToString, 5).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.TRes.ToString, 5).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.Casa.ToString, 10).Trim)
                ' Numeric fields such as Aluguel, the salaries, Limite and the tolerances are
                ' bound raw, with no range checks here.
                .Parameters.AddWithValue("?", _Cliente.Aluguel)
                .Parameters.AddWithValue("?", Left(_Cliente.NConj.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.CpfConj.ToString, 14).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.Pai.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.Mae.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.EndPais.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.FonePais.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.CidPais.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.Trab.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.EndTrab.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.CidTrab.ToString, 50).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.FoneTrab.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.Cargo.ToString, 100).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.TServ.ToString, 10).Trim)
                .Parameters.AddWithValue("?", _Cliente.SalNor)
                .Parameters.AddWithValue("?", _Cliente.SalReg)
                .Parameters.AddWithValue("?", Left(_Cliente.TSalario.ToString, 25).Trim)
                .Parameters.AddWithValue("?", _Cliente.Limite)
                .Parameters.AddWithValue("?", _Cliente.Dia)
                .Parameters.AddWithValue("?", _Cliente.ADesc)
                .Parameters.AddWithValue("?", Left(_Cliente.NAval.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.EndAval.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.BairAval.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.CidAval.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.UFAval.ToString, 2).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.CepAval.ToString, 9).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.FoneAval.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.CeluAval.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.CPFAval.ToString, 14).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.RGAval.ToString, 20).Trim)
                .Parameters.AddWithValue("?", _Cliente.DNascAval)
                .Parameters.AddWithValue("?", Left(_Cliente.NAut1.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.NAut2.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.NAut3.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.NAut4.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.NCom.ToString, 40).Trim)
                .Parameters.AddWithValue("?", _Cliente.DNascCom)
                .Parameters.AddWithValue("?", Left(_Cliente.CeluCom.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.NCon1.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.NCon2.ToString, 40).Trim)
                .Parameters.AddWithValue("?", _Cliente.DNascCon1)
                .Parameters.AddWithValue("?", _Cliente.DNascCon2)
                .Parameters.AddWithValue("?", Left(_Cliente.Ramo.ToString, 30).Trim)
                .Parameters.AddWithValue("?", _Cliente.DUVen)
                .Parameters.AddWithValue("?", _Cliente.VUVen)
                .Parameters.AddWithValue("?", Left(_Cliente.EndCob.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.BairCob.ToString, 25).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.CidCob.ToString, 40).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.UFCob.ToString, 2).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.CepCob.ToString, 9).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.PostalCob.ToString, 8).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.FoneCob.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.FaxCob.ToString, 20).Trim)
                .Parameters.AddWithValue("?", _Cliente.TemLocal)
                .Parameters.AddWithValue("?", _Cliente.DUBloq)
                .Parameters.AddWithValue("?", Left(_Cliente.Placa.ToString, 10).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.CidPlaca.ToString, 50).Trim)
                .Parameters.AddWithValue("?", Left(_Cliente.UFPlaca.ToString, 2).Trim)
                .Parameters.AddWithValue("?", _Cliente.CTrans)
                .Parameters.AddWithValue("?", Left(_Cliente.TDoc.ToString, 2).Trim)
                .Parameters.AddWithValue("?", _Cliente.CVend)
                .Parameters.AddWithValue("?", Left(_Cliente.Parc.ToString, 2).Trim)
                .Parameters.AddWithValue("?", _Cliente.TolDesc)
                .Parameters.AddWithValue("?", _Cliente.TolJuro)
                .Parameters.AddWithValue("?", _Cliente.AJuro)
                .Parameters.AddWithValue("?", _Cliente.dia2)
                .Parameters.AddWithValue("?", _Cliente.CCOIPadrao)
                .Parameters.AddWithValue("?", Left(_Cliente.Suframa.ToString, 10).Trim)

                ' These last four parameters fill tTributo, AliqTributo, FatuAcimaDE and Conc.
                ' Conc is the final placeholder in the VALUES list.
                .Parameters.AddWithValue("?", _Cliente.tTributo)
                .Parameters.AddWithValue("?", _Cliente.AliqTributo)
                .Parameters.AddWithValue("?", _Cliente.FatuAcimaDE)

                .Parameters.AddWithValue("?", _Cliente.Conc)

                ' OleDbCommand refuses to execute on a connection with a pending local transaction
                ' unless its Transaction property is set to that transaction. This line must
                ' therefore come before ExecuteNonQuery.
                .Transaction = _transacao
                .ExecuteNonQuery()
            End With
            ' Commit runs only if ExecuteNonQuery did not throw. Any earlier exception goes to the
            ' Catch block instead.
            _transacao.Commit()

            _retvalor = True
            vRet = True
            ' Returning from inside Try still runs the Finally block, so cleanup and disconnection
            ' happen before the caller gets True.
            Return vRet

        Catch ex As Exception
            ' Rollback undoes the uncommitted insert. The rethrown exception is a plain Exception
            ' carrying only the original message; the original exception type, inner exception and
            ' stack trace are not attached.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' The null check lets cleanup run even when the transaction was never started.
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Command IsNot Nothing Then
                ' Cancel before Dispose stops any command work still pending on the connection
                ' before the command is released.
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' GC.Collect forces a full garbage collection on every call, which costs time in
            ' proportion to the size of the managed heap.
            GC.Collect()
            ' The connection is closed last, after the transaction and command that depended on it
            ' have been disposed.
            Conexao.Desconectar()
        End Try
    End Function


End Class
