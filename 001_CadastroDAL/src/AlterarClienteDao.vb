' Writes the edited data of one existing customer row in the CLifor table from the public _Pessoa
' and _Cliente objects, matched on CCLifor = _Pessoa.IdClifor. AlterarCliente uses the shared
' connection after Conectar and runs three UPDATE statements in turn, each on its own command
' inside its own ReadCommitted transaction, and commits each before starting the next. So when a
' later statement fails, only that statement's transaction is rolled back and the earlier parts
' stay saved. Most text values are cut to a column length with Left and trimmed. Dates, numbers
' and flags are bound as they are. The Finally block disposes the transaction and command and
' calls Desconectar on success and on failure.
Imports Key.Entidades

Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data
Imports System.Data.OleDb
Public Class AlterarClienteDao
    ''' <summary>
    ''' Holds the transaction of the part now running. It is replaced after each commit, so the
    ''' Catch block rolls back only the current part.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Supplies the identity, address, contact and bank columns and the key IdClifor. The caller
    ''' must fill it before calling AlterarCliente.
    ''' </summary>
    Public _Pessoa As Pessoa
    ''' <summary>
    ''' Supplies the document, family, work, guarantor, billing and credit columns. Like _Pessoa, it
    ''' must be set before the call.
    ''' </summary>
    Public _Cliente As Cliente
    ''' <summary>
    ''' One command field is used for the first statement and replaced for the later ones. Finally
    ''' sets it to Nothing, so a second call on the same instance fails at Command.Connection; use a
    ''' new instance for each update.
    ''' </summary>
    Dim Command As New OleDbCommand
    ''' <summary>
    ''' Returns True once all three updates have committed. On any failure it throws instead, so
    ''' callers never see False.
    ''' </summary>
    Public Function AlterarCliente() As Boolean
        Dim retorno As Boolean = False
        Try
            'PRIMEIRA PARTE DA TABELA PESSOA
            Conectar()
            ' The transaction must be started on the same connection the command uses, and it must
            ' be attached to the command before it runs.
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            ' OleDb placeholders are positional, so the AddWithValue calls below must follow this
            ' column order exactly. This statement has 40 SET columns plus the key, giving 41
            ' parameters.
            Command.CommandText = "UPDATE  CLifor set   Tipo=?,Pessoa=?,NCliFor=?,Fant=?,[End]=?,Bair=?,Cid=?,UF=?,Cep=?,Postal=?,Fone1=?,Fone2=?,Fone3=?,Celu=?,Fax=?,RC1=?,RC2=?,RC3=?,RC4=?,FoneRC1=?, " & _
                            " FoneRC2=?,FoneRC3=?,FoneRC4=?,NConRC1=?,NConRC2=?,NConRC3=?,NConRC4=?,RB1=?,RB2=?,RB3=?,AgRB1=?,AgRB2=?,AgRB3=?,CCRB1=?,CCRB2=?,CCRB3=?,FoneRB1=?,FoneRB2=?,FoneRB3=?,CidRB1=?" & _
                            " WHERE CCLifor=?"
            '1
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Tipo.ToString, 3).Trim)
            ' Left runs before Trim, so leading spaces count toward the limit. For example, "
            ' AB" cut to 1 gives " ", which trims to an empty string. Each value is at most the
            ' given number of characters.
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Pessoa.ToString, 1).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.NCliFor.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Fant.ToString, 100).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.End.ToString, 100).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Bair.ToString, 25).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Cid.ToString, 25).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.UF.ToString, 2).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Cep.ToString, 9).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Postal.ToString, 8).Trim)
            '11
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Fone1.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Fone2.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Fone3.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Celu.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Fax.ToString, 20).Trim)

            ' Several text columns use 255 as their cut-off. Any property here that is Nothing
            ' makes ToString throw, which rolls back this part.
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
            ' The key goes last because the WHERE placeholder comes after all SET columns.
            Command.Parameters.AddWithValue("?", _Pessoa.IdClifor)
            ' OleDb throws InvalidOperationException if a command runs on a connection with a
            ' pending transaction without being enlisted in it.
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            ' Committing here makes the first 40 columns permanent before the second statement
            ' starts.
            _transacao.Commit()
            'SEGUNDA PARTE DA TABELA PESSOA
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            ' A fresh command starts with an empty parameter list. Reusing the old one would put
            ' its 41 parameters ahead of the new ones and shift every position.
            Command = New OleDbCommand
            Command.Connection = connection
            ' The second statement also has 40 SET columns plus the key, so it takes 41 parameters
            ' in this order.
            Command.CommandText = "UPDATE  CLifor set  CidRB2=?,CidRB3=?,DCad=?,Resp=?,Email=?,Home=?,Obs=?,Lock=?,NHabil=?,CCusto=?,Foto=?,Desab=?,NCID=?,CPais=?,NPais=?,Cpf=?,Cgc=?,IE=?,RG=?,DRG=?," & _
                            " Natu=?,DNasc=?,Civil=?,Dep=?,TRes=?,Casa=?,Aluguel=?,NConj=?,CpfConj=?,Pai=?,Mae=?,EndPais=?,FonePais=?,CidPais=?,Trab=?,EndTrab=?,CidTrab=?,FoneTrab=?,Cargo=?,TServ=? " & _
                            " WHERE CCLifor=?"
            Command.Parameters.AddWithValue("?", Left(_Pessoa.CidRB2.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.CidRB3.ToString, 50).Trim)
            ' DCad is bound with its own type, so AddWithValue picks the OleDb type from the
            ' value's runtime type.
            Command.Parameters.AddWithValue("?", _Pessoa.DCad)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Resp.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Email.ToString, 70).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Home.ToString, 50).Trim)
            ' Obs is only trimmed, with no length cut, unlike the other text columns.
            Command.Parameters.AddWithValue("?", _Pessoa.Obs.ToString.Trim)
            ' Lock, NHabil and CCusto are bound without conversion, like the other non-text values
            ' below.
            Command.Parameters.AddWithValue("?", _Pessoa.Lock)
            Command.Parameters.AddWithValue("?", _Pessoa.NHabil)
            Command.Parameters.AddWithValue("?", _Pessoa.CCusto)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Foto.ToString, 150).Trim)
            Command.Parameters.AddWithValue("?", _Pessoa.Desab)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.NCID.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", _Pessoa.CPais)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.NPais.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.Cpf.ToString, 14).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.Cgc.ToString, 18).Trim)

            ' The inscription value is cut to 20 and trimmed first. It then goes through
            ' PreparaStringNFe with both flags True, and the returned string is what gets bound.
            Command.Parameters.AddWithValue("?", PreparaStringNFe(Left(_Cliente.IE.ToString, 20).Trim, True, True))

            Command.Parameters.AddWithValue("?", Left(_Cliente.RG.ToString, 25).Trim)
            ' A DRG equal to the default Date value means no date was entered.
            If _Cliente.DRG = CType(Nothing, Date) Then
                ' FormatDateTime returns text, so DRG is bound as a short-date string in the
                ' current culture, not as a Date. With day and month both 1, CDate reads
                ' "01/01/1980" the same way in day-first and month-first cultures.
                Command.Parameters.AddWithValue("?", FormatDateTime(CDate("01/01/1980"), DateFormat.ShortDate))
            Else
                If IsDate(_Cliente.DRG) Then
                    ' A filled DRG, for example 15 March 2001, is sent as the culture's short
                    ' form, such as "15/03/2001" in a day-first culture.
                    Command.Parameters.AddWithValue("?", FormatDateTime(_Cliente.DRG, DateFormat.ShortDate))
                Else
                    Command.Parameters.AddWithValue("?", FormatDateTime(CDate("01/01/1980"), DateFormat.ShortDate))
                End If
            End If

            Command.Parameters.AddWithValue("?", Left(_Cliente.Natu.ToString, 40).Trim)
            ' DNasc gets no substitution as DRG does. Its value is bound as it is.
            Command.Parameters.AddWithValue("?", _Cliente.DNasc)
            Command.Parameters.AddWithValue("?", Left(_Cliente.Civil.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.Dep.ToString, 5).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.TRes.ToString, 5).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.Casa.ToString, 10).Trim)
            ' Aluguel is bound unconverted and keeps its numeric type.
            Command.Parameters.AddWithValue("?", _Cliente.Aluguel)
            Command.Parameters.AddWithValue("?", Left(_Cliente.NConj.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.CpfConj.ToString, 14).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.Pai.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.Mae.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.EndPais.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.FonePais.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.CidPais.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.Trab.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.EndTrab.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.CidTrab.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.FoneTrab.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.Cargo.ToString, 100).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.TServ.ToString, 10).Trim)
            ' The same key ends the second statement's list, matching its WHERE placeholder.
            Command.Parameters.AddWithValue("?", _Pessoa.IdClifor)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            ' After this commit, the first two parts are saved even if the third part fails.
            _transacao.Commit()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command = New OleDbCommand
            Command.Connection = connection
            ' The third statement has 58 SET columns plus the key, so 59 parameters follow in this
            ' exact order.
            Command.CommandText = "UPDATE  CLifor set  SalNor=?,SalReg=?,TSalario=?,Limite=?,Dia=?,ADesc=?,NAval=?,EndAval=?,BairAval=?,CidAval=?,UFAval=?,CepAval=?,FoneAval=?,CeluAval=?,CPFAval=?,RGAval=?,DNascAval=?,NAut1=?,NAut2=?,NAut3=?," & _
                                "  NAut4=?,NCom=?,DNascCom=?,CeluCom=?,NCon1=?,NCon2=?,DNascCon1=?,DNascCon2=?,Ramo=?,DUVen=?,VUVen=?,EndCob=?,BairCob=?,CidCob=?,UFCob=?,CepCob=?,PostalCob=?,FoneCob=?,FaxCob=?,TemLocal=?," & _
                                "  DUBloq=?,Placa=?,CidPlaca=?,UFPlaca=?,CTrans=?,TDoc=?,CVend=?,Parc=?,TolDesc=?,TolJuro=?,AJuro=?,dia2=?,CCOIPadrao=?,Suframa=?,tTributo=?,AliqTributo=?,FatuAcimaDE=?,Conc=?" & _
                                "  WHERE CCLifor=?"

            ' SalNor and SalReg are bound without conversion, so their runtime types decide the
            ' OleDb types.
            Command.Parameters.AddWithValue("?", _Cliente.SalNor)
            Command.Parameters.AddWithValue("?", _Cliente.SalReg)
            ' TSalario is text, so it gets the Left-then-Trim treatment with a 25-character limit.
            Command.Parameters.AddWithValue("?", Left(_Cliente.TSalario.ToString, 25).Trim)

            ' Limite, Dia and ADesc are bound unconverted.
            Command.Parameters.AddWithValue("?", _Cliente.Limite)
            Command.Parameters.AddWithValue("?", _Cliente.Dia)
            Command.Parameters.AddWithValue("?", _Cliente.ADesc)
            Command.Parameters.AddWithValue("?", Left(_Cliente.NAval.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.EndAval.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.BairAval.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.CidAval.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.UFAval.ToString, 2).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.CepAval.ToString, 9).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.FoneAval.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.CeluAval.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.CPFAval.ToString, 14).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.RGAval.ToString, 20).Trim)

            ' The guarantor's birth date is bound as it is, with no default substitution.
            Command.Parameters.AddWithValue("?", _Cliente.DNascAval)

            Command.Parameters.AddWithValue("?", Left(_Cliente.NAut1.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.NAut2.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.NAut3.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.NAut4.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.NCom.ToString, 40).Trim)
            ' DNascCom, DNascCon1 and DNascCon2 are likewise bound directly as dates.
            Command.Parameters.AddWithValue("?", _Cliente.DNascCom)
            Command.Parameters.AddWithValue("?", Left(_Cliente.CeluCom.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.NCon1.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.NCon2.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", _Cliente.DNascCon1)
            Command.Parameters.AddWithValue("?", _Cliente.DNascCon2)
            Command.Parameters.AddWithValue("?", Left(_Cliente.Ramo.ToString, 30).Trim)
            ' DUVen and VUVen are bound without conversion.
            Command.Parameters.AddWithValue("?", _Cliente.DUVen)
            Command.Parameters.AddWithValue("?", _Cliente.VUVen)
            Command.Parameters.AddWithValue("?", Left(_Cliente.EndCob.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.BairCob.ToString, 25).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.CidCob.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.UFCob.ToString, 2).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.CepCob.ToString, 9).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.PostalCob.ToString, 8).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.FoneCob.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.FaxCob.ToString, 20).Trim)
            ' TemLocal and DUBloq are passed with their own types.
            Command.Parameters.AddWithValue("?", _Cliente.TemLocal)
            Command.Parameters.AddWithValue("?", _Cliente.DUBloq)

            Command.Parameters.AddWithValue("?", Left(_Cliente.Placa.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.CidPlaca.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Cliente.UFPlaca.ToString, 2).Trim)

            ' CTrans and CVend are bound raw, while TDoc and Parc are cut to two characters.
            Command.Parameters.AddWithValue("?", _Cliente.CTrans)
            Command.Parameters.AddWithValue("?", Left(_Cliente.TDoc.ToString, 2).Trim)
            Command.Parameters.AddWithValue("?", _Cliente.CVend)
            Command.Parameters.AddWithValue("?", Left(_Cliente.Parc.ToString, 2).Trim)
            ' The tolerance, interest and tax values from here on are bound unconverted, except
            ' Suframa, which is cut to 10 characters.
            Command.Parameters.AddWithValue("?", _Cliente.TolDesc)
            Command.Parameters.AddWithValue("?", _Cliente.TolJuro)
            Command.Parameters.AddWithValue("?", _Cliente.AJuro)
            Command.Parameters.AddWithValue("?", _Cliente.dia2)
            Command.Parameters.AddWithValue("?", _Cliente.CCOIPadrao)
            Command.Parameters.AddWithValue("?", Left(_Cliente.Suframa.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", _Cliente.tTributo)
            Command.Parameters.AddWithValue("?", _Cliente.AliqTributo)
            Command.Parameters.AddWithValue("?", _Cliente.FatuAcimaDE)
            Command.Parameters.AddWithValue("?", _Cliente.Conc)
            ' This key matches the third statement's WHERE placeholder.
            Command.Parameters.AddWithValue("?", _Pessoa.IdClifor)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            ' Clearing after execution leaves the command with no parameters before Finally
            ' disposes it.
            Command.Parameters.Clear()
            _transacao.Commit()
            ' This point is reached only when all three statements have run and been committed.
            retorno = True
            Return retorno
        Catch ex As System.Exception
            ' This rolls back only the transaction in progress; parts already committed are not
            ' undone.
            _transacao.Rollback()
            ' Only the message is kept. The original exception type and stack trace are lost, so
            ' callers must catch System.Exception.
            Throw New Exception(ex.Message)
        Finally
            ' Disposing a committed transaction has no effect on the saved data. Setting the field
            ' to Nothing drops it from this instance.
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' Command holds whichever command ran last; the earlier ones were replaced at each new
            ' part.
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' Every call forces a full garbage collection.
            GC.Collect()
            ' Desconectar runs after both success and failure, because it sits in Finally.
            Desconectar()
        End Try
    End Function

End Class
