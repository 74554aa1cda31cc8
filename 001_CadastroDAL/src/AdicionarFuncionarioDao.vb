' Inserts one employee row into the CLIFOR table from three entity objects that the caller assigns
' beforehand to the public fields _Pessoa, _Funcionario and _Cliente. AdicionarFuncionario first
' asks ObterUltimoCliforDao for a number and stores it in _Pessoa.IdClifor. It then opens the
' shared Conexao connection, starts a ReadCommitted transaction, binds 95 positional parameters
' and runs the INSERT. On success it commits and returns True; on an exception it rolls back and
' rethrows. Its Finally block always releases the transaction and command and disconnects.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Solar = Extencoes_Solar.Solar.Extencao.ExtencaoSolar

''' <summary>
''' Each instance owns one OleDbCommand, which AdicionarFuncionario disposes and sets to Nothing in
''' its Finally block.
''' </summary>
Public Class AdicionarFuncionarioDao
    ' Instância de CLASSE

    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    Private _UltimoFuncionario As ObterUltimoCliforDao
    ''' <summary>
    ''' The starting value 1 is replaced by the result of ObterUltimoClifor before it is used.
    ''' </summary>
    Private ultimoFuncionario As Int32 = 1
    ''' <summary>
    ''' Supplies the identity, address, phone, contact and bank columns, plus the IdClifor value
    ''' written to CCLifor; it must be assigned before AdicionarFuncionario runs because its members
    ''' are read without checks.
    ''' </summary>
    Public _Pessoa As Key.Entidades.Pessoa
    ''' <summary>
    ''' Supplies the personal, salary, commission and date columns bound from Civil through CList.
    ''' </summary>
    Public _Funcionario As Key.Entidades.Funcionario
    ''' <summary>
    ''' Supplies CPF, Conc, CidPlaca, RG, DRG, DNasc, Natu and Suframa.
    ''' </summary>
    Public _Cliente As Key.Entidades.Cliente


    Private Command As New OleDbCommand()
    ''' <summary>
    ''' Método responsável por CADASTRAR UM NOVO Funcionario no BANCO DE DADOS.
    ''' </summary>
    Public Function AdicionarFuncionario() As Boolean



        Try
            '  Obtém o Úlimo Funcionario
            _UltimoFuncionario = New ObterUltimoCliforDao()
            ' The number is read before Conectar is called, so this lookup is not part of the
            ' transaction that wraps the INSERT.
            ultimoFuncionario = _UltimoFuncionario.ObterUltimoClifor
            '  Armazena o Último Funcionario
            _Pessoa.IdClifor = ultimoFuncionario

            ' Opens the shared Conexao.connection, which both the transaction and the command
            ' below use.
            Conexao.Conectar()

            ' Atribui uma nova transação no comando para ser usada no bloco da conexão
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Monta a STRING de inclusão SQL.

            With Command
                ' The command must use the same connection the transaction was begun on.
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                ' The statement has 95 columns and 95 placeholders. OleDb binds "?" parameters by
                ' position, not by name, so the AddWithValue calls below must follow this column
                ' list exactly. Adding or removing a column means adding or removing its parameter
                ' at the same position. [End] and [Lock] are bracketed so the provider reads them
                ' as column names rather than SQL keywords.
                .CommandText = "INSERT INTO CLIFOR    (Tipo,Pessoa,NCliFor,Fant,[End],Bair,Cid,UF,Cep,Postal,Fone1,Fone2,Fone3,Celu,Fax,RC1,RC2,RC3,RC4,FoneRC1,   FoneRC2,FoneRC3,FoneRC4,NConRC1,NConRC2,NConRC3,NConRC4,RB1,RB2,RB3,AgRB1,AgRB2,AgRB3,CCRB1,CCRB2,CCRB3,FoneRB1,FoneRB2,FoneRB3,CidRB1,   CidRB2,CidRB3,DCad,Resp,Email,Home,Obs,[Lock],NHabil,CCusto,Foto,Desab,NCID,CPais,NPais,Civil,Dep,TRes,Casa,Pai,   Mae,EndPais,FonePais,CidPais,Cargo,CTrab,SalNor,SalReg,Venda,DEnt,DSai,DFer,DUfer,SAfast,MFunc,TSal,PIS,TComis,AComisAP,AComisAV,  ADescAP,ADescAV,AComisG,CGru,CList,CCLifor,CPF,Conc,CidPlaca,TolJuro,RG,DRG,DNasc,Natu,Suframa)  VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,          ?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,          ?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

                ' Each text value is converted with ToString, passed through Solar.Left with a
                ' per-column length (3 for Tipo, 2 for UF, 9 for Cep) and then trimmed.
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Tipo.ToString(), 3).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Pessoa.ToString(), 1).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.NCliFor.ToString(), 50).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Fant.ToString(), 100).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.End.ToString(), 100).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Bair.ToString(), 25).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Cid.ToString(), 25).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.UF.ToString(), 2).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Cep.ToString(), 9).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Postal.ToString(), 8).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Fone1.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Fone2.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Fone3.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Celu.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Fax.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.RC1.ToString(), 255).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.RC2.ToString(), 255).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.RC3.ToString(), 255).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.RC4.ToString(), 255).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.FoneRC1.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.FoneRC2.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.FoneRC3.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.FoneRC4.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.NConRC1.ToString(), 255).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.NConRC2.ToString(), 255).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.NConRC3.ToString(), 255).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.NConRC4.ToString(), 255).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.RB1.ToString(), 50).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.RB2.ToString(), 50).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.RB3.ToString(), 50).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.AgRB1.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.AgRB2.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.AgRB3.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.CCRB1.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.CCRB2.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.CCRB3.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.FoneRB1.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.FoneRB2.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.FoneRB3.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.CidRB1.ToString(), 50).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.CidRB2.ToString(), 50).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.CidRB3.ToString(), 50).Trim)
                ' DCad is bound as-is, so AddWithValue takes the OleDb type from the value's own
                ' .NET type.
                .Parameters.AddWithValue("?", _Pessoa.DCad)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Resp.ToString(), 40).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Email.ToString(), 70).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Home.ToString(), 50).Trim)
                ' Obs is only trimmed; no length is passed for it.
                .Parameters.AddWithValue("?", _Pessoa.Obs.ToString.Trim)
                .Parameters.AddWithValue("?", _Pessoa.Lock)
                .Parameters.AddWithValue("?", _Pessoa.NHabil)
                .Parameters.AddWithValue("?", _Pessoa.CCusto)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.Foto.ToString(), 150).Trim)
                .Parameters.AddWithValue("?", _Pessoa.Desab)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.NCID.ToString(), 10).Trim)
                .Parameters.AddWithValue("?", _Pessoa.CPais)
                .Parameters.AddWithValue("?", Solar.Left(_Pessoa.NPais.ToString(), 50).Trim)
                ' Parameters from here through CList come from _Funcionario, in the same order as
                ' the Civil through CList columns.
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.Civil.ToString(), 10).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.Dep.ToString(), 5).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.TRes.ToString(), 5).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.Casa.ToString(), 10).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.Pai.ToString(), 40).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.Mae.ToString(), 40).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.EndPais.ToString(), 40).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.FonePais.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.CidPais.ToString(), 40).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.Cargo.ToString(), 100).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.CTrab.ToString(), 15).Trim)
                ' Salary, date and leave values are bound unconverted, so their .NET types decide
                ' the parameter types.
                .Parameters.AddWithValue("?", _Funcionario.SalNor)
                .Parameters.AddWithValue("?", _Funcionario.SalReg)
                .Parameters.AddWithValue("?", _Funcionario.Venda)
                .Parameters.AddWithValue("?", _Funcionario.DEnt)
                .Parameters.AddWithValue("?", _Funcionario.DSai)
                .Parameters.AddWithValue("?", _Funcionario.DFer)
                .Parameters.AddWithValue("?", _Funcionario.DUfer)
                .Parameters.AddWithValue("?", _Funcionario.SAfast)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.MFunc.ToString(), 50).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.TSal.ToString(), 50).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.PIS.ToString(), 20).Trim)
                .Parameters.AddWithValue("?", Solar.Left(_Funcionario.TComis.ToString(), 1).Trim)
                .Parameters.AddWithValue("?", _Funcionario.AComisAP)
                .Parameters.AddWithValue("?", _Funcionario.AComisAV)
                .Parameters.AddWithValue("?", _Funcionario.ADescAP)
                .Parameters.AddWithValue("?", _Funcionario.ADescAV)
                .Parameters.AddWithValue("?", _Funcionario.AComisG)
                .Parameters.AddWithValue("?", _Funcionario.CGru)
                .Parameters.AddWithValue("?", _Funcionario.CList)
                ' The number fetched at the start of the method is bound here as the 86th
                ' parameter, which fills the CCLifor column.
                .Parameters.AddWithValue("?", _Pessoa.IdClifor)
                ' From here on, values come from _Cliente, except TolJuro, which is read from
                ' _Pessoa.
                .Parameters.AddWithValue("?", _Cliente.Cpf)
                .Parameters.AddWithValue("?", _Cliente.Conc)
                .Parameters.AddWithValue("?", Solar.Left(_Cliente.CidPlaca.ToString(), 50).Trim)
                .Parameters.AddWithValue("?", _Pessoa.TolJuro)
                ' Here Trim runs before Solar.Left, the reverse of the order used for the other
                ' text columns.
                .Parameters.AddWithValue("?", Solar.Left(_Cliente.RG.Trim, 20))
                ' A DRG that IsDate accepts is sent as a short-date string in the current culture.
                ' Any other value falls back to a fixed date, so the column never receives an
                ' empty value.
                If IsDate(_Cliente.DRG) Then
                    .Parameters.AddWithValue("?", FormatDateTime(_Cliente.DRG, DateFormat.ShortDate))
                Else
                    ' "01/01/1980" reads as January 1, 1980 under both day-first and month-first
                    ' cultures, so the fallback date does not depend on locale. FormatDateTime
                    ' then writes it in the current short-date pattern.
                    .Parameters.AddWithValue("?", FormatDateTime(CDate("01/01/1980"), DateFormat.ShortDate))
                End If
                If IsDate(_Cliente.DNasc) Then
                    .Parameters.AddWithValue("?", FormatDateTime(_Cliente.DNasc, DateFormat.ShortDate))
                Else
                    .Parameters.AddWithValue("?", FormatDateTime(CDate("01/01/1980"), DateFormat.ShortDate))
                End If


                .Parameters.AddWithValue("?", Solar.Left(_Cliente.Natu.Trim, 40))
                .Parameters.AddWithValue("?", _Cliente.Suframa)
                ' OleDb refuses to run a command on a connection that has a pending local
                ' transaction unless the command is attached to that transaction.
                .Transaction = _transacao
                .ExecuteNonQuery()
            End With

            ' Commit runs only after ExecuteNonQuery has returned without throwing.
            _transacao.Commit()
            _retvalor = True
            Return True

        Catch ex As Exception
            ' Callers receive a plain Exception that carries only the original message, so the
            ' original exception type and stack trace are not passed on.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Encerra a transação
            If _transacao IsNot Nothing Then
                ' The Finally block runs after both the Return and the Throw, so the transaction
                ' is released on either path.
                _transacao.Dispose()
                _transacao = Nothing
            End If

            ' After this block runs, the Command field stays Nothing for the rest of the
            ' instance's lifetime.
            If Command IsNot Nothing Then
                ' Cancela o objeto Command
                Command.Cancel()
                'Libera os recursos alocados pelo Objeto Command
                Command.Dispose()
                ' Retorna valor NULL em Command
                Command = Nothing
            End If

            ' Libera memória alocada pela transação
            GC.Collect()

            ' The connection is closed last, after the transaction and command have been released.
            Conexao.Desconectar()

        End Try
    End Function

End Class
