' Inserts a new supplier into CLIFOR, filling 76 columns from the Pessoa, Fornecedor and Cliente
' objects that the caller assigns to the public fields. AdicionaNovoFornecedor first gets an id
' from ObterUltimoCliforDao and stores it on the Pessoa object. It then opens the shared
' connection and a ReadCommitted transaction and binds every column as a positional OleDb
' parameter. Finally it executes and commits. On error the transaction is rolled back and the
' message is rethrown. The Finally block disposes the transaction and command and disconnects.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data.Common
Imports Key.Entidades

Public Class AdicionarFornecedorDao
    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    ''' <summary>
    ''' _Pessoa, _Fornecedor and _Cliente must all be set before AdicionaNovoFornecedor runs. Their
    ''' properties are read without checks, so a field or text property left as Nothing throws
    ''' inside the Try.
    ''' </summary>
    Public _Pessoa As Pessoa
    Public _Fornecedor As Fornecedor
    Public _Cliente As Cliente

    Dim _UltimoFornecedor As ObterUltimoCliforDao
    ''' <summary>
    ''' This holds the id returned by ObterUltimoClifor for the row being inserted; it starts at 1
    ''' but is overwritten on every call.
    ''' </summary>
    Dim ultimoFornecedor As Integer = 1


    ''' <summary>
    ''' The Finally block disposes this command and sets it to Nothing, so each instance inserts one
    ''' supplier.
    ''' </summary>
    Dim Command As OleDbCommand = New OleDbCommand()

    Public Function AdicionaNovoFornecedor() As Boolean
        Dim Retorno As Boolean = False

        Try

            _UltimoFornecedor = New ObterUltimoCliforDao
            ' The id is read before this method opens its own connection and transaction, so the
            ' id lookup is outside the transaction used for the INSERT.
            ultimoFornecedor = _UltimoFornecedor.ObterUltimoClifor()

            ' _Pessoa's runtime type must be CCLifor or derived from it, or DirectCast throws.
            ' That throw happens before any transaction exists, so the Catch has nothing to roll
            ' back.
            DirectCast(_Pessoa, CCLifor).IdClifor = ultimoFornecedor

            Loguin.DAL.Conexao.Conectar()

            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Loguin.DAL.Conexao.connection

                .CommandType = CommandType.Text

                ' Columns and "?" marks number 76 each, and the parameters below are added in
                ' exactly this column order. OleDb ignores parameter names, so inserting or moving
                ' a column means moving its parameter to the same position. End is bracketed so it
                ' is read as a column name.
                Command.CommandText = "INSERT INTO CLIFOR    (Tipo,Pessoa,NCliFor,Fant,[End],Bair,Cid,UF,Cep,Postal,Fone1,Fone2,Fone3,Celu,Fax," _
                    & "RC1,RC2,RC3,RC4,FoneRC1,   FoneRC2,FoneRC3,FoneRC4,NConRC1,NConRC2,NConRC3,NConRC4,RB1,RB2,RB3,AgRB1,AgRB2,AgRB3,CCRB1,CCRB2,CCRB3,FoneRB1,FoneRB2,FoneRB3,CidRB1,   " _
                    & "CidRB2,CidRB3,DCad,Resp,Email,Home,Obs,Lock,NHabil,CCusto,Foto,Desab,NCID,CPais,NPais,Aluguel,Casa,TRes,DUCom,Marca,   NRepr,FoneRepr,Ramo,TDoc,Parc,CCOIPadrao,tTributo,CClifor,CGC,IE,Suframa,CPF,Conc,Limite,CidPlaca,TolJuro)  " _
                    & "VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?, ?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?, ?,?,?,?,?,?,?,?,?,?, ?,?,?,?,?,?)"

                ' Most text values are cut to their column width first and trimmed afterwards, so
                ' leading spaces count against the limit.
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Tipo.ToString, 3).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Pessoa.ToString, 1).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.NCliFor.ToString, 50).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Fant.ToString, 100).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.End.ToString, 100).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Bair.ToString, 25).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Cid.ToString, 25).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.UF.ToString, 2).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Cep.ToString, 9).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Postal.ToString, 8).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Fone1.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Fone2.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Fone3.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Celu.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Fax.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.RC1.ToString, 255).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.RC2.ToString, 255).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.RC3.ToString, 255).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.RC4.ToString, 255).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.FoneRC1.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.FoneRC2.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.FoneRC3.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.FoneRC4.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.NConRC1.ToString, 255).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.NConRC2.ToString, 255).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.NConRC3.ToString, 255).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.NConRC4.ToString, 255).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.RB1.ToString, 50).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.RB2.ToString, 50).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.RB3.ToString, 50).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.AgRB1.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.AgRB2.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.AgRB3.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.CCRB1.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.CCRB2.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.CCRB3.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.FoneRB1.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.FoneRB2.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.FoneRB3.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.CidRB1.ToString, 50).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.CidRB2.ToString, 50).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.CidRB3.ToString, 50).Trim)
                ' DCad and the numeric and flag values are passed as they are, with no conversion.
                Command.Parameters.AddWithValue("?", _Pessoa.DCad)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Resp.ToString, 40).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Email.ToString, 70).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Home.ToString, 50).Trim)
                ' Obs is trimmed but not cut to any length, unlike the other text columns.
                Command.Parameters.AddWithValue("?", _Pessoa.Obs.ToString.Trim)
                Command.Parameters.AddWithValue("?", _Pessoa.Lock)
                Command.Parameters.AddWithValue("?", _Pessoa.NHabil)
                Command.Parameters.AddWithValue("?", _Pessoa.CCusto)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.Foto.ToString, 150).Trim)
                Command.Parameters.AddWithValue("?", _Pessoa.Desab)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.NCID.ToString, 10).Trim)
                Command.Parameters.AddWithValue("?", _Pessoa.CPais)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Pessoa.NPais.ToString, 50).Trim)

                ' The Fornecedor fields fill Aluguel through tTributo, the 56th to 67th columns.
                Command.Parameters.AddWithValue("?", _Fornecedor.Aluguel)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Fornecedor.Casa.ToString, 10).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Fornecedor.TRes.ToString, 5).Trim)
                Command.Parameters.AddWithValue("?", _Fornecedor.DUCom)

                ' Marca is sent with neither trimming nor a length limit.
                Command.Parameters.AddWithValue("?", _Fornecedor.Marca.ToString)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Fornecedor.NRepr.ToString, 25).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Fornecedor.FoneRepr.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Fornecedor.Ramo.ToString, 30).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Fornecedor.TDoc.ToString, 10).Trim)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Fornecedor.Parc.ToString, 50).Trim)
                Command.Parameters.AddWithValue("?", _Fornecedor.CCOIPadrao)
                Command.Parameters.AddWithValue("?", _Fornecedor.tTributo)
                ' This is the id assigned from ObterUltimoClifor earlier in the method, read back
                ' through the same cast.
                Command.Parameters.AddWithValue("?", DirectCast(_Pessoa, CCLifor).IdClifor)

                ' The Cliente object supplies CGC through CidPlaca. Cgc, Suframa and Cpf go
                ' through unchanged.
                Command.Parameters.AddWithValue("?", _Cliente.Cgc)
                ' IE alone is passed through ExtencaoSolar.PreparaStringNFe, not through Left.
                Command.Parameters.AddWithValue("?", ExtencaoSolar.PreparaStringNFe(_Cliente.IE, True, True))
                Command.Parameters.AddWithValue("?", _Cliente.Suframa)
                Command.Parameters.AddWithValue("?", _Cliente.Cpf)

                Command.Parameters.AddWithValue("?", _Cliente.Conc)
                Command.Parameters.AddWithValue("?", _Cliente.Limite)
                Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(_Cliente.CidPlaca.ToString, 50).Trim)
                ' TolJuro comes from _Pessoa but is bound last, because it is the last column in
                ' the list.
                Command.Parameters.AddWithValue("?", _Pessoa.TolJuro)

                .Transaction = _transacao
                ' The command is enlisted in the pending transaction before it executes, as OleDb
                ' requires on a connection with an open local transaction.
                .ExecuteNonQuery()

            End With
            ' The method reaches True only after a successful commit; every failure surfaces as an
            ' exception.
            _transacao.Commit()
            _retvalor = True

            Retorno = True
            Return Retorno
        Catch ex As Exception

            'Se houve algum problema na transação... cancela tudo!!
            If _transacao IsNot Nothing Then
                _transacao.Rollback()
            End If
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
            ' This disconnect runs on both success and failure, after the transaction and command
            ' are released.
            Loguin.DAL.Conexao.Desconectar()

        End Try


    End Function

End Class
