' Inserts one CLI_LOCAL row built from the public _CLI_LOCAL object, which the caller must assign
' before calling AdicionarLocalCliente. First it asks ObterUltimoLocalClienteDao for the CLocal
' number, falling back to 1 if that lookup throws. It then writes that number into _CLI_LOCAL.
' Next it opens a ReadCommitted transaction on the shared Conexao connection and runs a fixed
' 24-column INSERT whose parameters are added in column order. Commit, rollback-and-rethrow,
' disposal and disconnect follow the same pattern as the other insert classes, leaving the
' instance without a command after one call.
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL


Public Class AdicionarLocalCLienteDao
    Dim _transacao As OleDb.OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    Dim _UltimoLocalCliente As ObterUltimoLocalClienteDao
    Dim ultimoLocalCliente As Integer = 1
    ''' <summary>
    ''' Record to insert; it must be set by the caller, and its CLocal is overwritten by
    ''' AdicionarLocalCliente.
    ''' </summary>
    Public _CLI_LOCAL As CLI_LOCAL

    Dim Command As New OleDb.OleDbCommand

    Public Function AdicionarLocalCliente() As Boolean
        Dim r As Boolean = False
        Try

            _UltimoLocalCliente = New ObterUltimoLocalClienteDao
            ' The inner Try isolates the lookup, so a failure there yields CLocal 1 instead of
            ' aborting the insert.
            Try
                ultimoLocalCliente = _UltimoLocalCliente.ObterUltimoLocalCliente
            Catch ex As Exception
                ultimoLocalCliente = 1
            End Try

            ' The lookup runs before Conectar, so it is not part of the insert transaction.
            _CLI_LOCAL.CLocal = ultimoLocalCliente

            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                ' End is wrapped in brackets because it is a reserved word in Access SQL. The 24
                ' columns match the 24 parameters below one for one, so inserting a column means
                ' adding its parameter at the same position.
                .CommandText = "INSERT INTO CLI_LOCAL (CCliFor,NLocal,Compl,[End],Bair,Cid,UF,CEP,IE,Fone1,Com,MatrCRI,APlant,ATotal,AArren,ASoja,AMilho,AAlgodao,APasto,NResp,Obs,CReg,Desab,CLocal) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

                ' DirectCast needs the object to be a CCLifor at run time; otherwise an
                ' InvalidCastException is thrown and the insert is rolled back.
                Command.Parameters.AddWithValue("?", DirectCast(_CLI_LOCAL, CCLifor).IdClifor)
                ' Text fields are cut with Left and only then trimmed, so leading spaces count
                ' toward the limit. For example, a 52-character NLocal keeps its first 50
                ' characters.
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_CLI_LOCAL.NLocal.ToString, 50).Trim)
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_CLI_LOCAL.Compl.ToString, 50).Trim)
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_CLI_LOCAL.End.ToString, 50).Trim)
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_CLI_LOCAL.Bair.ToString, 25).Trim)
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_CLI_LOCAL.Cid.ToString, 50).Trim)
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_CLI_LOCAL.UF.ToString, 2).Trim)
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_CLI_LOCAL.CEP.ToString, 9).Trim)
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_CLI_LOCAL.IE.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_CLI_LOCAL.Fone1.ToString, 20).Trim)
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_CLI_LOCAL.Com.ToString, 50).Trim)
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_CLI_LOCAL.MatrCRI.ToString, 25).Trim)
                Command.Parameters.AddWithValue("?", _CLI_LOCAL.APlant)
                Command.Parameters.AddWithValue("?", _CLI_LOCAL.ATotal)
                Command.Parameters.AddWithValue("?", _CLI_LOCAL.AArren)
                Command.Parameters.AddWithValue("?", _CLI_LOCAL.ASoja)
                Command.Parameters.AddWithValue("?", _CLI_LOCAL.AMilho)
                Command.Parameters.AddWithValue("?", _CLI_LOCAL.AAlgodao)
                Command.Parameters.AddWithValue("?", _CLI_LOCAL.APasto)
                Command.Parameters.AddWithValue("?", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_CLI_LOCAL.NResp.ToString, 40).Trim)
                ' Obs is the only text field stored without a length cut.
                Command.Parameters.AddWithValue("?", _CLI_LOCAL.Obs.ToString.Trim)
                Command.Parameters.AddWithValue("?", _CLI_LOCAL.CReg)
                Command.Parameters.AddWithValue("?", _CLI_LOCAL.Desab)

                ' Fills the last placeholder, CLocal, with the same number just written into
                ' _CLI_LOCAL.
                .Parameters.AddWithValue("?", ultimoLocalCliente)

                .Transaction = _transacao
                .ExecuteNonQuery()


            End With

            _transacao.Commit()
            _retvalor = True
            r = True

            Return r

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

            Conexao.Desconectar()
        End Try
    End Function
End Class
