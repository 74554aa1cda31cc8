' Deletion data-access classes, one per table, each with a single function that removes rows by a
' key inside an OleDb transaction on the shared conexao connection. Every function follows the
' same sequence: connect, begin a ReadCommitted transaction, bind the key to a positional '?'
' parameter, execute the DELETE, clear parameters, commit and return True. On error it rolls back
' and rethrows a plain Exception carrying the original message. ExcluirCentroDeCustosDao first
' asks ConsultaGenericaBo whether the cost center is referenced and aborts if it is; the bank and
' cheque classes also query related tables before deleting. Each Finally block disposes the
' transaction and the class-level command and disconnects, so an instance serves one call.
Imports GENERIC.BLL
Imports Key.Entidades
Imports Loguin.DAL
Imports Extencoes_Solar
Imports System.Data.OleDb

#Region "Banco Dao"


''' <summary>
''' Deletes a bank by its CBco code; before the delete it runs three lookups, on CX_BANCO,
''' CX_RECEBIDAS and CX_PAGAS, each filtered by the same code.
''' </summary>
Public Class ExcluirBancoDao
    ''' <summary>
    ''' Holds a value only between BeginTransaction and the Finally block, which disposes it and
    ''' resets it to Nothing.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    ''' <summary>
    ''' Created once per instance and disposed and set to Nothing in Finally, so a new
    ''' ExcluirBancoDao is needed for every deletion.
    ''' </summary>
    Dim Command As OleDbCommand = New OleDbCommand

    Public Function ExcluirBanco(ByVal CBco As String) As Boolean
        Dim c As Boolean = False
        Try
            conexao.Conectar()
            With Command
                Try
                    .Connection = conexao.connection
                    .CommandType = CommandType.Text
                    ' The single '?' parameter is added once and reused by all three SELECTs; only
                    ' CommandText changes between them, and OleDb binds the value by position, not
                    ' by name.
                    .Parameters.AddWithValue("?", CBco)
                    Dim Sql As String = "Select * From CX_BANCO where CBCO=?"
                    .CommandText = Sql
                    ' The DataTable is filled only to test Rows.Count > 0; any matching row means
                    ' the code appears in that table.
                    Dim adapter As New OleDbDataAdapter(Command)
                    Dim tbNovotodas As New DataTable()
                    adapter.Fill(tbNovotodas)
                    If tbNovotodas.Rows.Count > 0 Then
                        c = False
                        Throw New Exception("Este Banco foi utilizado em outras tabelas do SISTEMA - CX_BANCO")
                    End If
                    Sql = "Select * From CX_RECEBIDAS where CBCO=?"
                    .CommandText = Sql
                    adapter = New OleDbDataAdapter(Command)
                    ' A fresh DataTable per lookup keeps each row count to one table; filling the
                    ' same table again would add the new rows to the earlier ones.
                    tbNovotodas = New DataTable()
                    adapter.Fill(tbNovotodas)
                    If tbNovotodas.Rows.Count > 0 Then
                        c = False
                        Throw New Exception("Este Banco foi utilizado em outras tabelas do SISTEMA - CX_RECEBIDAS")
                    End If
                    Sql = "Select * From CX_PAGAS where CBCO=?"
                    .CommandText = Sql
                    adapter = New OleDbDataAdapter(Command)
                    tbNovotodas = New DataTable()
                    adapter.Fill(tbNovotodas)
                    If tbNovotodas.Rows.Count > 0 Then
                        c = False
                        Throw New Exception("Este Banco foi utilizado em outras tabelas do SISTEMA - CX_PAGAS")
                    End If

                Catch ex As Exception

                Finally
                    ' Clearing here empties the parameter list, so the DELETE's own '?' gets the
                    ' only bound value.
                    .Parameters.Clear()
                End Try

            End With



            ' The DELETE targets table Bco. Commit happens only after ExecuteNonQuery succeeds,
            ' and True is returned whether or not a row matched, because the affected-row count is
            ' not read.
            conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = conexao.connection
            Command.CommandText = "Delete  from Bco WHERE CBco=?"
            Command.Parameters.AddWithValue("?", CBco)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            c = True
            Return c


        Catch ex As Exception
            ' Rolls back the open transaction. The rethrown Exception carries only ex.Message, so
            ' callers lose the original exception type and stack.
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
            ' Runs on every exit path, including the Return inside Try, so Desconectar is always
            ' reached.
            conexao.Desconectar()
        End Try
    End Function
End Class
#End Region

#Region "CX_CCUSTO Dao"

''' <summary>
''' Deletes the cost center held in _CX_CUSTO. The caller must set that public field before calling
''' ExcluirCentroDeCustos, because its CCusto is both the lookup value and the delete key.
''' </summary>
Public Class ExcluirCentroDeCustosDao
    Private _ConsultaGenericaBo As ConsultaGenericaBo
    Private _transacao As OleDbTransaction = Nothing
    Public _CX_CUSTO As CX_CUSTO
    Dim resultado As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand

    Public Function ExcluirCentroDeCustos() As Boolean
        Dim c As Boolean = False
        Try
            _ConsultaGenericaBo = New ConsultaGenericaBo
            ' ConsultaGenerica receives a SELECT over one column, the column name, the value and
            ' its OleDb type. A True result is read as "value found" and throws a
            ' ConsultaGenericaExceptions naming the table that uses the cost center.
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select Clifor.CCusto from Clifor", "CCusto", _CX_CUSTO.CCusto, OleDbType.Integer)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Clientes/Fornecedores e Funcionários")
            End If
            ' The checks run in order: Clifor, Venda, APAGAR, ARECEBER, CX_RECEBIDAS, ENTRADA. The
            ' first hit stops the method before this method opens any connection or transaction.
            _ConsultaGenericaBo = New ConsultaGenericaBo
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select Venda.CCusto from Venda", "CCusto", _CX_CUSTO.CCusto, OleDbType.Integer)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Vendas")
            End If
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select APAGAR.CCusto from APAGAR", "CCusto", _CX_CUSTO.CCusto, OleDbType.Integer)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas a Pagar")
            End If
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select ARECEBER.CCusto from ARECEBER", "CCusto", _CX_CUSTO.CCusto, OleDbType.Integer)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas a Receber")
            End If
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_RECEBIDAS.CCusto from CX_RECEBIDAS", "CCusto", _CX_CUSTO.CCusto, OleDbType.Integer)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas Recebidas")
            End If
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select ENTRADA.CCusto from ENTRADA", "CCusto", _CX_CUSTO.CCusto, OleDbType.Integer)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Entradas")
            End If

            ' The connection and transaction are opened only after every check passes, so a
            ' rejected delete leaves _transacao as Nothing.
            Loguin.DAL.Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = conexao.connection
            Command.CommandText = "Delete  from CX_CCUSTO  WHERE CCusto=?"
            Command.Parameters.AddWithValue("?", _CX_CUSTO.CCusto)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            c = True
            Return c


        Catch ex As Exception
            ' The Nothing check is needed because the checks can throw before BeginTransaction
            ' runs. Rollback is then skipped, and the ConsultaGenericaExceptions message is
            ' rethrown as a plain Exception.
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
            conexao.Desconectar()
        End Try
    End Function
End Class
#End Region

#Region "Cheque Terceiros dao"


''' <summary>
''' Deletes a third-party cheque either by its ID or by the CPort/Venda pair. All parameters are
''' optional, and cport decides which form is used.
''' </summary>
Public Class ExcluirChequeTerceirosDao
    Dim _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand
    Public Function ExcluirChequeTerceiros(Optional ByVal id As Integer = 0, Optional ByVal cheque As String = "", Optional ByVal cport As Integer = 0) As Boolean
        Dim c As Boolean = False
        Try
            With Command
                Try
                    .Connection = Conexao.connection
                    .CommandType = CommandType.Text

                    ' Looks for CX_BANCO rows whose VENDA equals the cheque text before deleting;
                    ' the bound value is the cheque argument even when deletion is by ID.
                    Dim Sql As String = "Select * From CX_BANCO where VENDA=?"
                    .CommandText = Sql
                    .Parameters.AddWithValue("?", cheque)

                    Dim adapter As New OleDbDataAdapter(Command)
                    Dim tbNovotodas As New DataTable
                    adapter.Fill(tbNovotodas)
                    If tbNovotodas.Rows.Count > 0 Then
                        c = False
                        Throw New Exception("Este CHEQUE foi utilizado em outras tabelas do SISTEMA - CX_BANCO")
                    End If
                Catch ex As Exception

                Finally
                    ' Empties the parameter list so the DELETE below binds only its own single
                    ' value.
                    .Parameters.Clear()
                End Try
            End With
            conexao.Conectar()
            _transacao = conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = conexao.connection
            ' cport = 0, the default, deletes the single row with ID = id; any other cport deletes
            ' by CPort and Venda. Example: cport 5 and cheque "123" give "Delete  from CX_CHEQUE
            ' WHERE CPort=5 and Venda like ?" with "123" bound to the '?'.
            If cport = 0 Then
                Command.CommandText = "Delete  from CX_CHEQUE WHERE ID=?"
                Command.Parameters.AddWithValue("?", id)
            Else
                ' CPort is concatenated as an integer literal while the cheque text is bound. LIKE
                ' with no wildcard matches equal text only, but a % or _ inside the cheque value
                ' widens the match to several rows.
                Command.CommandText = "Delete  from CX_CHEQUE WHERE CPort=" & cport & " and Venda like ?"
                Command.Parameters.AddWithValue("?", cheque)
            End If

            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            c = True
            Return c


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
            conexao.Desconectar()
        End Try
    End Function
End Class


#End Region

#Region "ANP"


''' <summary>
''' Deletes an ANP record by its CANP code, with no dependency checks.
''' </summary>
Public Class ExcluirANPDao
    Dim _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand

    Public Function ExcluirANP(ByVal CANP As String) As Boolean
        Dim c As Boolean = False
        Try
            conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = conexao.connection
            Command.CommandText = "Delete  from ANP WHERE CANP=?"
            ' The code is trimmed before binding, so " 123 " and "123" delete the same row. A
            ' Nothing CANP throws here, after the transaction has begun, and goes to the Catch.
            Command.Parameters.AddWithValue("?", CANP.Trim)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            c = True
            Return c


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
            conexao.Desconectar()
        End Try
    End Function
End Class
#End Region

#Region "Deletar  CLIEBAOP_DAO"

''' <summary>
''' Deletes ClienteBancoOP rows whose clientebancoID matches the given string; the key is bound as
''' text, so every row with that value is removed.
''' </summary>
Public Class ExcluirClienteBancoOrdemDePagamentoDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand

    Public Function ExcluirClienteBancoOrdemDePagamento(ByVal clientebancoID As String) As Boolean
        Dim c As Boolean = False
        Try
            conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = conexao.connection
            Command.CommandText = "Delete  from ClienteBancoOP WHERE clientebancoID=?"
            Command.Parameters.AddWithValue("?", clientebancoID)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            c = True
            Return c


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
            conexao.Desconectar()
        End Try
    End Function
End Class
#End Region

#Region "Agroup prod"

''' <summary>
''' Removes the ProdAgru row with the given numeric id; no other table is checked or changed.
''' </summary>
Public Class DeletarProdutosAgrupadosDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand

    Public Function DeletarProdutosAgrupados(ByVal id As Integer) As Boolean
        Dim c As Boolean = False
        Try
            conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = conexao.connection
            Command.CommandText = "Delete  from ProdAgru WHERE id=?"
            Command.Parameters.AddWithValue("?", id)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            c = True
            Return c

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
            conexao.Desconectar()
        End Try
    End Function
End Class
#End Region

#Region "ALDEIA "


''' <summary>
''' Deletes an ALDEIA row by ID.
''' </summary>
Public Class ExcluirAldeiaDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand

    Public Function ExcluirAldeia(ByVal id As Integer) As Boolean
        Dim c As Boolean = False
        Try
            ' Non-positive ids return False without connecting or opening a transaction. The
            ' Finally block still runs, disposing the command and calling Desconectar.
            If id <= 0 Then Return False
            conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = conexao.connection
            Command.CommandText = "Delete  from ALDEIA WHERE ID=?"
            Command.Parameters.AddWithValue("?", id)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            c = True
            Return c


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
            conexao.Desconectar()
        End Try
    End Function
End Class


#End Region

#Region "ANEXOS "


''' <summary>
''' Deletes ANEXOS rows matching a path, a document, or both, building the WHERE clause from
''' whichever of the two arguments is not blank.
''' </summary>
Public Class ExcluirAnexosDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand

    Public Function ExcluirAnexos(ByVal caminho As String, ByVal Doc As String) As Boolean
        Dim c As Boolean = False
        Try
            With Command
                conexao.Conectar()
                _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                .Connection = conexao.connection
                .CommandType = CommandType.Text
                ' campos holds three rows of (column prefix, placeholder). Only rows 0 and 1 are
                ' filled; row 2 stays Nothing, which VB compares as equal to "", so the loop skips
                ' it. qcampos counts the filters used and xcodigo collects the clause.
                Dim campos(2, 1) As Object, qcampos As Integer = 0, xcodigo As Object = ""
                campos(0, 0) = "caminho = "
                If caminho.Trim <> "" Then
                    campos(0, 1) = "?"
                    ' Parameters are added in the same order as their placeholders appear in the
                    ' clause, which OleDb's positional binding requires.
                    .Parameters.AddWithValue("?", caminho.Trim)
                Else
                    campos(0, 1) = ""
                End If
                campos(1, 0) = "Doc = "
                If Doc.Trim <> "" Then
                    campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", Doc.Trim)
                Else
                    campos(1, 1) = ""
                End If

                ' Example: caminho "x" with Doc blank gives xcodigo "caminho = ? And "; both
                ' filled give "caminho = ? And Doc = ? And ".
                For i As Integer = 0 To 2
                    If campos(i, 1) <> "" Then
                        qcampos += 1
                        xcodigo &= campos(i, 0) & campos(i, 1) & " And "
                    End If
                Next

                If xcodigo.ToString <> "" Then
                    ' Drops the trailing " And " (5 characters), so "caminho = ? And " becomes
                    ' "WHERE caminho = ?".
                    xcodigo = "WHERE " & Left(xcodigo, Len(xcodigo) - 5)
                End If
                ' With both arguments blank there is no filter, and throwing here stops a DELETE
                ' with no WHERE clause. The Catch then rolls back the transaction already opened
                ' above.
                If xcodigo.ToString = "" AndAlso qcampos <= 0 Then
                    c = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbNewLine & "Não Iremos Prosseguir com a Exclusão.")
                End If
                Dim sql As String = "Delete  from ANEXOS " & xcodigo
                .CommandText = sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
                _transacao.Commit()
            End With
            c = True
            Return c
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
            conexao.Desconectar()
        End Try
    End Function
End Class


#End Region

#Region "Produtos similares"


''' <summary>
''' Deletes a PRODSIMIL row by ID and, like ExcluirAldeiaDao, returns False for non-positive ids
''' before connecting.
''' </summary>
Public Class DeletarProdutosSimilaresdao

    Dim _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand

    Public Function DeletarProdutosSimilares(ByVal id As Integer) As Boolean
        Dim c As Boolean = False
        Try
            If id <= 0 Then Return False
            conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = conexao.connection
            Command.CommandText = "Delete  from PRODSIMIL WHERE ID=?"
            Command.Parameters.AddWithValue("?", id)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            c = True
            Return c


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
            conexao.Desconectar()
        End Try
    End Function
End Class


#End Region

#Region "Deletar MOVIMENTO - CONTROLE FROTA"

''' <summary>
''' Deletes one Manutencao_Meu_Veic movement row by ID.
''' </summary>
Public Class Deletar_Movimento_ControleFrotaDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand

    Public Function Deletar_Movimento_ControleFrota(ByVal ID As Integer) As Boolean
        Dim c As Boolean = False
        Try
            conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = conexao.connection
            Command.CommandText = "Delete  from Manutencao_Meu_Veic WHERE ID=?"
            Command.Parameters.AddWithValue("?", ID)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            c = True
            ' The Return inside Try still runs Finally, so the transaction and command are
            ' disposed and the connection released before the caller receives True.
            Return c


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
            conexao.Desconectar()
        End Try
    End Function
End Class

#End Region

#Region "   "

'"DeletarMeu_VeicDao'

Public Class DeletarMeu_VeicDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand

    ''' <summary>
    ''' Deletes a MEU_VEIC row by its CVeic code; rows in Manutencao_Meu_Veic for that vehicle are
    ''' not touched by this method.
    ''' </summary>
    Public Function DeletarMeu_Veic(ByVal CVeic As Integer) As Boolean
        Dim c As Boolean = False
        Try
            conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = conexao.connection
            Command.CommandText = "Delete  from MEU_VEIC WHERE CVeic=?"
            Command.Parameters.AddWithValue("?", CVeic)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            c = True
            Return c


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
            conexao.Desconectar()
        End Try
    End Function
End Class

#End Region

#Region "MotivoDesligamento"

''' <summary>
''' Deletes a MotivoDesligamento row by id. An id with no row still commits and returns True, since
''' the count from ExecuteNonQuery is not checked.
''' </summary>
Public Class DeletarMotivoDesligamentoDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand

    Public Function DeletarMotivoDesligamento(ByVal id As Integer) As Boolean
        Dim c As Boolean = False
        Try
            conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = conexao.connection
            Command.CommandText = "Delete  from MotivoDesligamento WHERE id=?"
            Command.Parameters.AddWithValue("?", id)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            c = True
            Return c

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
            conexao.Desconectar()
        End Try
    End Function
End Class

#End Region

#Region "Deletar Pluvimétrica"

''' <summary>
''' Deletes a Pluvi row by ID, with the same transaction and cleanup sequence as the other classes.
''' </summary>
Public Class deletarchuvaDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As OleDbCommand = New OleDbCommand

    Public Function Deletarchuva(ByVal ID As Integer) As Boolean
        Dim c As Boolean = False
        Try
            conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = conexao.connection
            Command.CommandText = "Delete  from Pluvi WHERE ID=?"
            Command.Parameters.AddWithValue("?", ID)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            c = True
            Return c


        Catch ex As Exception
            ' Same rollback-and-rethrow path as the other classes; callers see only the message
            ' text of the failure.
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
            conexao.Desconectar()
        End Try
    End Function
End Class

#End Region
