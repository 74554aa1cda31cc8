' Deletes a product from the PRODUTO table only after two reference checks pass.
' ConsultaGenericaBo is queried for the product's CProd against ES_PRODUTO and then against
' TMP_POS. A True answer from either check stops the delete with a ConsultaGenericaExceptions
' before any connection or transaction is opened. The caller must set the public _PRODUTO field
' before calling.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Key.Entidades
Imports GENERIC.BLL

Public Class ExcluirProdutoDao

    Private _ConsultaGenericaBo As ConsultaGenericaBo
    Private _transacao As OleDbTransaction = Nothing
    Public _PRODUTO As PRODUTO
    Dim resultado As Boolean = False
    Dim Command As New OleDbCommand


    Public Function ExcluirProduto() As Boolean
        ExcluirProduto = False
        Try

            _ConsultaGenericaBo = New ConsultaGenericaBo
            ' The checks run before Conectar, so a product that is blocked here never opens a
            ' transaction.
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select ES_PRODUTO.CProd from ES_PRODUTO", "CProd", _PRODUTO.CProd.Value, OleDbType.Integer)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Movimentação de Entradas e Saídas de Produtos.")
            End If

            _ConsultaGenericaBo = New ConsultaGenericaBo
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select TMP_POS.CProd from TMP_POS", "CProd", _PRODUTO.CProd.Value, OleDbType.Integer)
            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Produtos de Ordens de Serviços Abertas.")
            End If

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            ' The delete binds _PRODUTO.CProd positionally to the single "?" and commits inside
            ' its own ReadCommitted transaction.
            Command.CommandText = "Delete  from PRODUTO  WHERE CPROD=?"
            Command.Parameters.AddWithValue("?", _PRODUTO.CProd)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            ExcluirProduto = True
        Catch ex As Exception
            ' Any error, including the reference-check exceptions, reaches the caller as a plain
            ' Exception carrying only the message text.
            Throw New Exception(ex.Message)
        Finally
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
    End Function

End Class
