' Updates one CLifor row, chosen by _Pessoa.IdClifor, from three entity objects the caller assigns
' beforehand: _Pessoa supplies most columns, _Funcionario a block in the second statement, and
' _Cliente a few columns in each statement. The columns are split across two UPDATE statements,
' and each runs and commits in its own ReadCommitted transaction on the shared connection. Text
' values are cut to a fixed length per field and trimmed, and missing or unparseable dates become
' a fixed default. A failure rolls back the open transaction and rethrows, and Finally disposes
' the transaction and command and then disconnects.
Imports System.Data.OleDb
Imports Key.Entidades
Imports GENERIC.BLL
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao
Public Class AlterarFuncionarioDao
#Region "ATIBUTOS"
    ''' <summary>
    ''' Holds the transaction that is open at the moment. It is reassigned between the two UPDATEs,
    ''' so once the first one commits, Catch and Finally act only on the second transaction.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
#End Region
#Region "PROPRIEDADES"
    ''' <summary>
    ''' _Pessoa, _Funcionario and _Cliente must all be set before AlterarFuncionario runs. In both
    ''' statements the row is selected by _Pessoa.IdClifor.
    ''' </summary>
    Public _Pessoa As Pessoa
    Public _Funcionario As Funcionario
    Public _Cliente As Cliente
#End Region
    ''' <summary>
    ''' Created once with the instance. Finally disposes it and sets it to Nothing, so a second call
    ''' on the same instance fails at the Command.Connection assignment; use one instance per
    ''' update.
    ''' </summary>
    Private Command As New OleDbCommand
#Region "MÉTODOS"
    ''' <summary>
    ''' Returns True only after both commits. It never returns False: every failure path throws
    ''' instead.
    ''' </summary>
    Public Function AlterarFuncionario() As Boolean
        Dim Response As Boolean = False
        Try
            ' Conectar and connection come from the imported connection module, and the connection
            ' must be open by the time BeginTransaction runs.
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            'Transacao 1
            Command.CommandText = "UPDATE  CLifor set   Tipo=?,Pessoa=?,NCliFor=?,Fant=?,[End]=?,Bair=?,Cid=?,UF=?,Cep=?,Postal=?,Fone1=?,Fone2=?,Fone3=?,Celu=?,Fax=?,RC1=?,RC2=?,RC3=?,RC4=?,FoneRC1=?,  FoneRC2=?,FoneRC3=?,FoneRC4=?,NConRC1=?,NConRC2=?,NConRC3=?,NConRC4=?,RB1=?,RB2=?,RB3=?,AgRB1=?,AgRB2=?,AgRB3=?,CCRB1=?,CCRB2=?,CCRB3=?,FoneRB1=?,FoneRB2=?,FoneRB3=?,CidRB1=?,Conc=?,RG=?,DRG=?,Suframa=? WHERE CCLifor=?"
            ' OleDb ignores the "?" names and binds by position, so the AddWithValue calls must
            ' follow the placeholder order: 44 SET values, then the CCLifor key, 45 in all. Left
            ' cuts first and Trim runs afterwards, so a 30-character Bair becomes its first 25
            ' characters minus any surrounding spaces.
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
            ' Conc and Suframa are bound exactly as the Cliente entity holds them, with no
            ' truncation.
            Command.Parameters.AddWithValue("?", _Cliente.Conc) 'NEW
            ' Here Trim runs before Left, the reverse of the Pessoa fields, so surrounding spaces
            ' do not count against the 20-character limit.
            Command.Parameters.AddWithValue("?", Left(_Cliente.RG.Trim(), 20)) 'NEW
            ' A DRG equal to Nothing, or one that IsDate rejects, falls back to 1 January 1980.
            ' That literal reads as the same date whether the culture parses the day or the month
            ' first. FormatDateTime returns text in the current short date format, so a String is
            ' bound, not a Date.
            If _Cliente.DRG = Nothing Then
                Command.Parameters.AddWithValue("?", FormatDateTime("01/01/1980", DateFormat.ShortDate))
            Else
                If IsDate(_Cliente.DRG) = True Then

                    Command.Parameters.AddWithValue("?", FormatDateTime(_Cliente.DRG, DateFormat.ShortDate)) 'NEW
                Else
                    Command.Parameters.AddWithValue("?", FormatDateTime("01/01/1980", DateFormat.ShortDate))
                End If
            End If
            Command.Parameters.AddWithValue("?", _Cliente.Suframa) 'NEW
            Command.Parameters.AddWithValue("?", _Pessoa.IdClifor)
            ' The command must be enlisted in the pending transaction before it executes, or OleDb
            ' refuses to run it on that connection.
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            ' This commit is final. If the second statement later fails, Catch rolls back only the
            ' second transaction, and the columns set above keep their new values.
            _transacao.Commit()
            'Transacao 2
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            ' A fresh command starts with an empty parameter list. Reusing the old one would leave
            ' its 45 parameters ahead of the 51 added below and shift every binding.
            Command = New OleDbCommand
            Command.Connection = connection
            ' The statement has 51 placeholders: 50 SET values, then CCLifor. TolJuro is read from
            ' _Pessoa but added inside the Cliente block, because that is where it sits in the
            ' SQL.
            Command.CommandText = "UPDATE  CLifor set  CidRB2=?,CidRB3=?,DCad=?,Resp=?,Email=?,Home=?,Obs=?,Lock=?,NHabil=?,CCusto=?,Foto=?,Desab=?,NCID=?,CPais=?,NPais=?,Civil=?,Dep=?,TRes=?,Casa=?,  Pai=?,Mae=?,EndPais=?,FonePais=?,CidPais=?,Cargo=?,CTrab=?,SalNor=?,SalReg=?,Venda=?,DEnt=?,DSai=?,DFer=?,DUfer=?,SAfast=?,MFunc=?,TSal=?,  PIS=?,TComis=?,AComisAP=?,AComisAV=?,ADescAP=?,ADescAV=?,AComisG=?,CGru=?,CLIst=?,CPF=?,CidPlaca=?,TolJuro=?,DNasc=?,Natu=? WHERE CCLifor=?"

            Command.Parameters.AddWithValue("?", Left(_Pessoa.CidRB2.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.CidRB3.ToString, 50).Trim)
            ' Non-text values such as DCad, Lock, NHabil, the salary and commission fields and
            ' DEnt to DUfer are bound unchanged, and AddWithValue picks the OleDb type from each
            ' value's runtime type. Obs is trimmed but not shortened.
            Command.Parameters.AddWithValue("?", _Pessoa.DCad)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Resp.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Email.ToString, 70).Trim)
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Home.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", _Pessoa.Obs.ToString.Trim)
            Command.Parameters.AddWithValue("?", _Pessoa.Lock)
            Command.Parameters.AddWithValue("?", _Pessoa.NHabil)
            Command.Parameters.AddWithValue("?", _Pessoa.CCusto) 'NEW
            Command.Parameters.AddWithValue("?", Left(_Pessoa.Foto.ToString, 150).Trim)
            Command.Parameters.AddWithValue("?", _Pessoa.Desab) 'NEW
            Command.Parameters.AddWithValue("?", Left(_Pessoa.NCID.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", _Pessoa.CPais) 'NEW
            Command.Parameters.AddWithValue("?", Left(_Pessoa.NPais.ToString, 50).Trim)
            'AQUI COMEÇA A QUERY PARA OS FUNCIONARIOS
            Command.Parameters.AddWithValue("?", Left(_Funcionario.Civil.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.Dep.ToString, 5).Trim)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.TRes.ToString, 5).Trim)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.Casa.ToString, 10).Trim)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.Pai.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.Mae.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.EndPais.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.FonePais.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.CidPais.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.Cargo.ToString, 100).Trim)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.CTrab.ToString, 15).Trim)
            Command.Parameters.AddWithValue("?", _Funcionario.SalNor)
            Command.Parameters.AddWithValue("?", _Funcionario.SalReg)
            Command.Parameters.AddWithValue("?", _Funcionario.Venda)
            Command.Parameters.AddWithValue("?", _Funcionario.DEnt)
            Command.Parameters.AddWithValue("?", _Funcionario.DSai)
            Command.Parameters.AddWithValue("?", _Funcionario.DFer)
            Command.Parameters.AddWithValue("?", _Funcionario.DUfer)
            Command.Parameters.AddWithValue("?", _Funcionario.SAfast)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.MFunc.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.TSal.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.PIS.ToString, 20).Trim)
            Command.Parameters.AddWithValue("?", Left(_Funcionario.TComis.ToString, 1).Trim)
            Command.Parameters.AddWithValue("?", _Funcionario.AComisAP)
            Command.Parameters.AddWithValue("?", _Funcionario.AComisAV)
            Command.Parameters.AddWithValue("?", _Funcionario.ADescAP)
            Command.Parameters.AddWithValue("?", _Funcionario.ADescAV)
            Command.Parameters.AddWithValue("?", _Funcionario.AComisG)
            Command.Parameters.AddWithValue("?", _Funcionario.CGru)
            Command.Parameters.AddWithValue("?", _Funcionario.CList)
            'AQUI COMEÇA OS PARAMETROS DO CLIENTE
            Command.Parameters.AddWithValue("?", _Cliente.Cpf)
            Command.Parameters.AddWithValue("?", Left(_Cliente.CidPlaca.ToString, 50).Trim)
            Command.Parameters.AddWithValue("?", _Pessoa.TolJuro)
            ' DNasc has no Nothing check of its own. IsDate returns False for Nothing and for
            ' unparseable text alike, so both fall back to 1 January 1980, as DRG does.
            If IsDate(_Cliente.DNasc) = True Then
                Command.Parameters.AddWithValue("?", FormatDateTime(_Cliente.DNasc, DateFormat.ShortDate)) 'NEW
            Else
                Command.Parameters.AddWithValue("?", FormatDateTime("01/01/1980", DateFormat.ShortDate))
            End If
            Command.Parameters.AddWithValue("?", _Cliente.Natu)
            'FIM DA QUERY DOS CLIENTES
            Command.Parameters.AddWithValue("?", _Pessoa.IdClifor)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            Response = True
            Return Response
        Catch ex As Exception
            ' Rolls back whichever transaction is open when the failure happens. The new Exception
            ' carries only the message, so callers lose the original type and stack trace.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Runs on success and on failure. It releases the transaction and the command, forces
            ' a garbage collection, and calls Desconectar last.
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
