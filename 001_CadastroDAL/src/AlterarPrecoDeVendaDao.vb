' Writes the pricing and tax columns named in its UPDATE from a PRODUTO object back to the PRODUTO
' row whose CProd matches, in one read-committed transaction. The caller fills the public _PRODUTO
' field before calling AlterarPrecoDeVenda. The method then binds that object's values into a
' fixed statement, commits and returns True, or rolls back and rethrows. The connection comes from
' Conectar and is released by Desconectar whatever the outcome.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Key.Entidades
Public Class AlterarPrecoDeVendaDao

    Dim _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Must be set before AlterarPrecoDeVenda runs: its CProd selects the row and its other
    ''' properties supply every updated column.
    ''' </summary>
    Public _PRODUTO As PRODUTO

    Dim Command As New OleDbCommand
 
    Public Function AlterarPrecoDeVenda() As Boolean
        Dim result As Boolean = False

        Try
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = connection
            ' The statement has 32 markers: 31 SET columns followed by CProd in the WHERE clause.
            Command.CommandText = "UPDATE PRODUTO set " & _
              "  Fabrica=?, ADescC=?, AICMSC=?, AFrete=?, AIPI=?, AOutro=?, CMC=?, AICMSD=?, CMV=?, ALucro=?, Venda=?, VVista=?, VMinimo=?, " & _
              " ADescV=?, AComis=?, ASTrib=?, APromo=?, VPromo=?, AVenda=?, AVVista=?, AVMinimo=?, AVPromo=?, ART=?, " & _
              " AICMSDST=?,AST=?, AFx=?, AIF=?, ALIQ_ICMS_EXT=?, ALIQ_ICMS_IPI=?, " & _
              " BCICMS_INT=?, BCICMS_EXT=? " & _
              " WHERE CProd=?"

            ' OleDb ignores parameter names and binds by position, so these calls must follow the
            ' column order of the statement exactly. Adding a column means adding its parameter at
            ' the matching point. AddWithValue takes each parameter's type from the property's
            ' value.
            Command.Parameters.AddWithValue("?", _PRODUTO.Fabrica)
            Command.Parameters.AddWithValue("?", _PRODUTO.ADescC)
            Command.Parameters.AddWithValue("?", _PRODUTO.AICMSC)
            Command.Parameters.AddWithValue("?", _PRODUTO.AFrete)
            Command.Parameters.AddWithValue("?", _PRODUTO.AIPI)
            Command.Parameters.AddWithValue("?", _PRODUTO.AOutro)
            Command.Parameters.AddWithValue("?", _PRODUTO.CMC)
            Command.Parameters.AddWithValue("?", _PRODUTO.AICMSD)
            Command.Parameters.AddWithValue("?", _PRODUTO.CMV)
            Command.Parameters.AddWithValue("?", _PRODUTO.ALucro)
            Command.Parameters.AddWithValue("?", _PRODUTO.Venda)
            Command.Parameters.AddWithValue("?", _PRODUTO.VVista)
            Command.Parameters.AddWithValue("?", _PRODUTO.VMinimo)
            Command.Parameters.AddWithValue("?", _PRODUTO.ADescV)
            Command.Parameters.AddWithValue("?", _PRODUTO.AComis)
            Command.Parameters.AddWithValue("?", _PRODUTO.ASTrib)
            Command.Parameters.AddWithValue("?", _PRODUTO.APromo)
            Command.Parameters.AddWithValue("?", _PRODUTO.VPromo)
            Command.Parameters.AddWithValue("?", _PRODUTO.AVenda)
            Command.Parameters.AddWithValue("?", _PRODUTO.AVVista)
            Command.Parameters.AddWithValue("?", _PRODUTO.AVMinimo)
            Command.Parameters.AddWithValue("?", _PRODUTO.AVPromo)
            Command.Parameters.AddWithValue("?", _PRODUTO.ART)
            Command.Parameters.AddWithValue("?", _PRODUTO.AICMSDST)
            Command.Parameters.AddWithValue("?", _PRODUTO.AST)
            'nfe
            Command.Parameters.AddWithValue("?", _PRODUTO.AFx)
            Command.Parameters.AddWithValue("?", _PRODUTO.AIF)
            Command.Parameters.AddWithValue("?", _PRODUTO.ALIQ_ICMS_EXT)
            Command.Parameters.AddWithValue("?", _PRODUTO.ALIQ_ICMS_IPI)
            Command.Parameters.AddWithValue("?", _PRODUTO.BCICMS_INT)
            Command.Parameters.AddWithValue("?", _PRODUTO.BCICMS_EXT)

            ' Bound last because the WHERE marker is the final one in the text.
            Command.Parameters.AddWithValue("?", _PRODUTO.CProd)

            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()

            '----------------------------------------------
            'FINALIZA
            '----------------------------------------------

            _transacao.Commit()
            result = True
            ' True is returned only after the commit; errors reach the caller as an exception
            ' carrying the original message, never as False.
            Return result
        Catch ex As Exception
            _transacao.Rollback()
            ' The rollback undoes the update before the message is rethrown as a plain Exception.
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            ' The command is created with the instance and is disposed and set to Nothing here, so
            ' one instance performs one update.
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
    End Function
End Class
