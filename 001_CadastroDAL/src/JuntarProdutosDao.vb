' Merges two products: the stock of product Saira is added to product Ficara, the listed tables
' that refer to Saira by CProd are repointed to Ficara, and Saira's PRODUTO row is deleted. Both
' products are read first through ObterRelacaoProdutosDao. One shared OleDbCommand then runs the
' writes in a fixed sequence on the shared Loguin.DAL connection, each in its own ReadCommitted
' transaction. The connection, transaction and command are released in Finally whatever the
' outcome.
Imports Key.Entidades
Imports System.Data.OleDb

Public Class JuntarProdutosDao
    ''' <summary>
    ''' Holds the transaction of the step now running. Each step replaces it with a new one after
    ''' the previous commit, and Finally disposes whichever is left.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' One command object serves every statement, so each step resets the connection, text and
    ''' transaction and clears the parameters after running.
    ''' </summary>
    Private Command As New OleDbCommand
    ''' <summary>
    ''' After a call this holds the PRODUTO built for Saira, which is the last one assigned.
    ''' </summary>
    Public _Produto As PRODUTO
    ''' <summary>
    ''' Ficara and Saira are CProd values. The result is True once all steps have run, and failures
    ''' come out as exceptions rather than as False.
    ''' </summary>
    Public Function JuntarProdutos(ByVal Ficara As Integer, ByVal Saira As Integer) As Boolean
        Dim _Consulta As Boolean = False
        Try
            Dim Fisico_Ficara As Double = 0
            Dim Fiscal_Ficara As Double = 0
            Dim Ref_Ficara As String = ""
            Dim NProd_Ficara As String = ""
            _Produto = New PRODUTO
            Dim platoraDao As New ObterRelacaoProdutosDao
            _Produto.CProd = Ficara
            ' The reader is given the product only through this PRODUTO object, so CProd is set on
            ' a fresh instance before each lookup.
            platoraDao._PRODUTO = _Produto
            Dim dt As DataTable = platoraDao.ObterRelacaoProdutos("Select ref,nEstoque,QEmb,Fisico,Fiscal,VVista,Venda,Cprod,Nprod From ")
            ' With no row for Ficara, its stock stays 0 and Ref and NProd stay empty, and those
            ' values are still written below.
            If dt.Rows.Count > 0 Then
                ' FormatNumber rounds to two decimals and returns text that is converted back to
                ' Double; for example, 10.456 becomes 10.46.
                Fisico_Ficara = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dt.Rows(0).Item("Fisico").ToString()), 2)
                Fiscal_Ficara = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dt.Rows(0).Item("Fiscal").ToString()), 2)
                Ref_Ficara = dt.Rows(0).Item("Ref").ToString()
                NProd_Ficara = dt.Rows(0).Item("NProd").ToString()
            End If
            Dim Fisico_Saira As Double = 0
            Dim Fiscal_Saira As Double = 0
            _Produto = New PRODUTO
            platoraDao = New ObterRelacaoProdutosDao
            _Produto.CProd = Saira
            platoraDao._PRODUTO = _Produto
            ' Only the stock is needed from Saira, because Ref and NProd on the merged rows come
            ' from Ficara.
            dt = platoraDao.ObterRelacaoProdutos("Select nEstoque,QEmb,Fisico,Fiscal,VVista,Venda,Cprod,Nprod From ")
            If dt.Rows.Count > 0 Then
                Fisico_Saira = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dt.Rows(0).Item("Fisico").ToString()), 2)
                Fiscal_Saira = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dt.Rows(0).Item("Fiscal").ToString()), 2)
            End If

            ' Both balances were read before any write, so the sum uses the values from before the
            ' merge. For example, Ficara Fisico 10.5 plus Saira Fisico 4.25 gives 14.75 on Ficara,
            ' and Fiscal is summed the same way.
            Dim Novo_Fisico As Double = Fisico_Ficara + Fisico_Saira
            Dim Novo_Fiscal As Double = Fiscal_Ficara + Fiscal_Saira
            ' The reads above went through their own DAO; the connection opened here carries every
            ' write below until Finally disconnects it.
            Loguin.DAL.Conexao.Conectar()
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandType = CommandType.Text
            ' OleDb binds ? by position, so the parameters are added in placeholder order: Fisico,
            ' Fiscal, then the CProd to update.
            Command.CommandText = "UPDATE PRODUTO  SET Fisico=?,Fiscal=? WHERE CPROD=?"
            Command.Parameters.AddWithValue("?", Novo_Fisico)
            Command.Parameters.AddWithValue("?", Novo_Fiscal)
            Command.Parameters.AddWithValue("?", Ficara)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            ' Clearing is needed because the command is reused; leftover parameters would shift
            ' the positional binding of the next statement.
            Command.Parameters.Clear()
            ' Each step commits on its own, so if a later step throws, the steps before it stay
            ' committed.
            _transacao.Commit()
            '------------------------------------------------------------------------------------Comando:ES_PRODUTO
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandType = CommandType.Text
            ' Saira's rows move to Ficara and take Ficara's REF and NProd. The same three-column
            ' update follows for CO_PPed, CO_PCot, CO_LPC, VenPerd and CX_VEICPEC. Saira is
            ' written into the SQL text while the SET values are parameters, so only the three ?
            ' placeholders are bound.
            Command.CommandText = "UPDATE ES_PRODUTO  SET REF=?,NProd=?,CProd=? WHERE CPROD=" & Saira
            Command.Parameters.AddWithValue("?", Ref_Ficara)
            Command.Parameters.AddWithValue("?", NProd_Ficara)
            Command.Parameters.AddWithValue("?", Ficara)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            '------------------------------------------------------------------------------------Comando:CO_PPed
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandType = CommandType.Text
            Command.CommandText = "UPDATE CO_PPed SET REF=?,NProd=?,CProd=? WHERE CPROD=" & Saira
            Command.Parameters.AddWithValue("?", Ref_Ficara)
            Command.Parameters.AddWithValue("?", NProd_Ficara)
            Command.Parameters.AddWithValue("?", Ficara)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            '------------------------------------------------------------------------------------Comando:CO_PCot
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandType = CommandType.Text
            Command.CommandText = "UPDATE CO_PCot SET REF=?,NProd=?,CProd=? WHERE CPROD=" & Saira
            Command.Parameters.AddWithValue("?", Ref_Ficara)
            Command.Parameters.AddWithValue("?", NProd_Ficara)
            Command.Parameters.AddWithValue("?", Ficara)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            '------------------------------------------------------------------------------------Comando:CO_LPC
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandType = CommandType.Text
            Command.CommandText = "UPDATE CO_LPC SET REF=?,NProd=?,CProd=? WHERE CPROD=" & Saira
            Command.Parameters.AddWithValue("?", Ref_Ficara)
            Command.Parameters.AddWithValue("?", NProd_Ficara)
            Command.Parameters.AddWithValue("?", Ficara)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            '------------------------------------------------------------------------------------Comando:VenPerd
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandType = CommandType.Text
            Command.CommandText = "UPDATE VenPerd SET REF=?,NProd=?,CProd=? WHERE CPROD=" & Saira
            Command.Parameters.AddWithValue("?", Ref_Ficara)
            Command.Parameters.AddWithValue("?", NProd_Ficara)
            Command.Parameters.AddWithValue("?", Ficara)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            '------------------------------------------------------------------------------------Comando::CX_VEICPEC
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandType = CommandType.Text
            Command.CommandText = "UPDATE CX_VEICPEC SET REF=?,NProd=?,CProd=? WHERE CPROD=" & Saira
            Command.Parameters.AddWithValue("?", Ref_Ficara)
            Command.Parameters.AddWithValue("?", NProd_Ficara)
            Command.Parameters.AddWithValue("?", Ficara)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            '------------------------------------------------------------------------------------Comando:UPDATE PRODSIMIL
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandType = CommandType.Text
            ' PRODSIMIL, INVENT, ProdAgru and CProdForn only have CProd repointed; no descriptive
            ' columns are copied there.
            Command.CommandText = "UPDATE PRODSIMIL SET CProd=? WHERE CPROD=" & Saira
            Command.Parameters.AddWithValue("?", Ficara)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            '------------------------------------------------------------------------------------Comando:Update Invent
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandType = CommandType.Text
            Command.CommandText = "UPDATE INVENT SET CProd=? WHERE CPROD=" & Saira
            Command.Parameters.AddWithValue("?", Ficara)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            '------------------------------------------------------------------------------------Comando:Update ProdAgru
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandType = CommandType.Text
            Command.CommandText = "UPDATE ProdAgru SET CProd=? WHERE CPROD=" & Saira
            Command.Parameters.AddWithValue("?", Ficara)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            '------------------------------------------------------------------------------------Comando:Delete PRODUTO
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandType = CommandType.Text
            ' Saira's own PRODUTO row is removed after its stock went to Ficara and after most
            ' references were moved; CProdForn is repointed after this delete.
            Command.CommandText = "Delete  from PRODUTO WHERE CPROD=?"
            Command.Parameters.AddWithValue("?", Saira)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            '------------------------------------------------------------------------------------Comando:UPDATE CProdForn
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandType = CommandType.Text
            Command.CommandText = "UPDATE CProdForn SET CProd=? WHERE CPROD=" & Saira
            Command.Parameters.AddWithValue("?", Ficara)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            ' This is the only Return, reached when every step has committed.
            _Consulta = True
            Return _Consulta
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' This runs on both success and failure: the transaction and the command are disposed
            ' and set to Nothing, then the shared connection is closed.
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
