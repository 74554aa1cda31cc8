' Deletes a client from CLifor by IdClifor, but first asks ConsultaGenericaBo whether the id
' appears in the CClifor column of ten dependent tables. The checks run in order: Venda, CLI_Veic,
' CLI_LOCAL, APAGAR, ARECEBER, CX_RECEBIDAS, ENTRADA, CX_FOLHA, CX_CAIXA and CX_Cofre. The first
' one that reports True stops the deletion with a message naming that table. Only when every check
' returns False does the code connect, open a ReadCommitted transaction and run the DELETE. The
' caller must assign _Pessoa before calling ExcluirCliente.
Imports Loguin.DAL
Imports Key.Entidades
Imports GENERIC.BLL
Imports System.Data.OleDb

Public Class ExcluirClienteDao

    Dim _transacao As OleDbTransaction = Nothing
    Private _ConsultaGenericaBo As ConsultaGenericaBo
    ''' <summary>
    ''' This must hold an object that can be cast to Key.Entidades.CCLifor, because every check and
    ''' the DELETE read IdClifor through that cast.
    ''' </summary>
    Public _Pessoa As Pessoa
    ''' <summary>
    ''' Holds the Boolean from the latest reference check; each check overwrites it.
    ''' </summary>
    Private resultado As Boolean = False
    Private Command As OleDbCommand = New OleDbCommand

    Public Function ExcluirCliente() As Boolean
        Dim resulto As Boolean = False
        ' Set to the same text as the thrown ConsultaGenericaExceptions, so the Finally block can
        ' raise it again.
        Dim resposta As String = ""
        Try
            'validando se existe movimentação nas tabelas abaixo
            _ConsultaGenericaBo = New ConsultaGenericaBo
            ' A True result from ConsultaGenerica is treated as proof that the client is
            ' referenced in that table.
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select Venda.CClifor from Venda", "CClifor", CType(_Pessoa, Key.Entidades.CCLifor).IdClifor, OleDbType.Integer)
            If resultado = True Then
                resposta = "Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Vendas"
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Vendas")
            End If
            ' Each check has the same shape as the Venda one: it passes the table's select, the
            ' CClifor column, the client id and OleDbType.Integer. A new dependent table needs one
            ' more block like this, placed before the connection is opened.
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CLI_Veic.CClifor from CLI_Veic", "CClifor", CType(_Pessoa, Key.Entidades.CCLifor).IdClifor, OleDbType.Integer)
            If resultado = True Then
                resposta = "Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Veículos de Clientes"
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Veículos de Clientes")
            End If
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CLI_LOCAL.CClifor from CLI_LOCAL", "CClifor", CType(_Pessoa, Key.Entidades.CCLifor).IdClifor, OleDbType.Integer)
            If resultado = True Then
                resposta = "Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Locais de Clientes"
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Locais de Clientes")
            End If
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select APAGAR.CClifor from APAGAR", "CClifor", CType(_Pessoa, Key.Entidades.CCLifor).IdClifor, OleDbType.Integer)
            If resultado = True Then
                resposta = "Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas a Pagar"
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas a Pagar")
            End If
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select ARECEBER.CClifor from ARECEBER", "CClifor", CType(_Pessoa, Key.Entidades.CCLifor).IdClifor, OleDbType.Integer)
            If resultado = True Then
                resposta = "Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas a Receber"
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas a Receber")
            End If
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_RECEBIDAS.CClifor from CX_RECEBIDAS", "CClifor", CType(_Pessoa, Key.Entidades.CCLifor).IdClifor, OleDbType.Integer)
            If resultado = True Then
                resposta = "Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas Recebidas"
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Contas Recebidas")
            End If
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select ENTRADA.CClifor from ENTRADA", "CClifor", CType(_Pessoa, Key.Entidades.CCLifor).IdClifor, OleDbType.Integer)
            If resultado = True Then
                resposta = "Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Entradas"
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Entradas")
            End If

            ' Payroll and cash tables are checked too, so a client used only as a payee still
            ' cannot be deleted.
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_FOLHA.CClifor from CX_FOLHA", "CClifor", CType(_Pessoa, Key.Entidades.CCLifor).IdClifor, OleDbType.Integer)
            If resultado = True Then
                resposta = "Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Folha de Pagamentos"
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Folha de Pagamentos")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_CAIXA.CClifor from CX_CAIXA", "CClifor", CType(_Pessoa, Key.Entidades.CCLifor).IdClifor, OleDbType.Integer)
            If resultado = True Then
                resposta = "Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Controle de Caixa"
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Controle de Caixa")
            End If

            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select CX_Cofre.CClifor from CX_Cofre", "CClifor", CType(_Pessoa, Key.Entidades.CCLifor).IdClifor, OleDbType.Integer)
            If resultado = True Then
                resposta = "Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Controle de Cofre"
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Controle de Cofre")
            End If

            ' The reference checks ran before this point and outside the transaction, through
            ' ConsultaGenericaBo's own calls; the connection is opened only once all of them have
            ' passed.
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted) 'abre uma transação no BD
            Command.Connection = Conexao.connection
            Command.CommandText = "Delete  from CLifor  WHERE CCLifor=?"
            ' The same IdClifor that was checked is the key removed from CLifor.
            Command.Parameters.AddWithValue("?", CType(_Pessoa, Key.Entidades.CCLifor).IdClifor)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            resulto = True
            Return resulto
        Catch ex1 As ConsultaGenericaExceptions
            ' The blocking-reference exception is rethrown as a plain Exception that keeps only
            ' its message.
            _transacao.Rollback()
            Throw New Exception(ex1.Message)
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
                ' Command is disposed and cleared, so this instance can perform only one deletion.
                Command = Nothing
            End If

            ' When a reference check blocked the deletion, this raises an exception with that
            ' message from the Finally block, and it replaces whatever exception was already
            ' propagating. The text the caller sees is therefore the table-specific message.
            If resposta.Trim() <> "" Then
                Throw New Exception(resposta.Trim())
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function

   
End Class
