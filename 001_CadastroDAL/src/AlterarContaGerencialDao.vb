' Writes every column of one CX_CONTA row from the public _CX_CONTA entity, matched by its id, in
' a single read-committed transaction. The caller must assign _CX_CONTA before calling
' AlterarContaGerencial. The method opens the connection, binds 36 positional parameters and
' commits. In Finally it disposes the transaction and the class-level Command and then
' disconnects, so an instance serves one call.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL.Conexao

Public Class AlterarContaGerencialDao
    ''' <summary>
    ''' Set by the caller before AlterarContaGerencial. All 35 SET values and the ID come from it.
    ''' </summary>
    Public _CX_CONTA As Key.Entidades.CX_CONTA
    Private _transacao As OleDbTransaction = Nothing
#Region "Metodos Salvar"
    Private Command As OleDbCommand = New OleDbCommand
    ''' <summary>
    ''' Every column is overwritten, so blank text and zero values in the entity are written too.
    ''' Returns True after the commit. A failure is rolled back and rethrown as a new Exception that
    ''' holds only the message.
    ''' </summary>
    Function AlterarContaGerencial() As Boolean
        Dim _ContaGerencialtido As Boolean = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection 'faz a associercao com a conexco criada

            ' The 35 SET markers and the final ID marker are bound by position, so the
            ' AddWithValue calls below must stay in exactly this order. Empres sits between Valor3
            ' and Valor4 in both lists.
            Command.CommandText = "UPDATE  CX_CONTA set  Class1 =?,Class2 =?,Class3 =?,Class4 =?,CConta =?,NConta =?,Natu =?,Tipo =?, " & _
                                 " CX =?,PAP =?,PAV =?,RAP =?,RAV =?,Bco =?,Folha =?,Veic =?,DPDesc =?,CC =?, " & _
                                     " CXV =?,Rel =?,Rd =?,CFolha =?,Obs =?,Dica =?,Titulo1 =?,Titulo2 =?,Titulo3 =?, " & _
                                     " Titulo4 =?,Valor1 =?,Valor2 =?,Valor3 =?,Empres =?,Valor4 =?,Desab =?,CContaX =? where ID=?"

            ' Text properties are trimmed and cut with Left to fixed widths: Class1 1, Class2 and
            ' Class3 2, Class4 3, NConta 40, Natu 1 and Tipo 5 characters. ToString is called on
            ' each, so none of them may be Nothing.
            Command.Parameters.AddWithValue("?", Left(_CX_CONTA.Class1.ToString.Trim, 1))
            Command.Parameters.AddWithValue("?", Left(_CX_CONTA.Class2.ToString.Trim, 2))
            Command.Parameters.AddWithValue("?", Left(_CX_CONTA.Class3.ToString.Trim, 2))
            Command.Parameters.AddWithValue("?", Left(_CX_CONTA.Class4.ToString.Trim, 3))
            Command.Parameters.AddWithValue("?", _CX_CONTA.CConta)
            Command.Parameters.AddWithValue("?", Left(_CX_CONTA.NConta.ToString.Trim, 40))

            Command.Parameters.AddWithValue("?", Left(_CX_CONTA.Natu.ToString.Trim, 1))
            Command.Parameters.AddWithValue("?", Left(_CX_CONTA.Tipo.ToString.Trim, 5))
            Command.Parameters.AddWithValue("?", _CX_CONTA.CX)
            Command.Parameters.AddWithValue("?", _CX_CONTA.PAP)
            Command.Parameters.AddWithValue("?", _CX_CONTA.PAV)
            Command.Parameters.AddWithValue("?", _CX_CONTA.RAP)
            Command.Parameters.AddWithValue("?", _CX_CONTA.RAV)
            Command.Parameters.AddWithValue("?", _CX_CONTA.Bco)
            Command.Parameters.AddWithValue("?", _CX_CONTA.Folha)
            Command.Parameters.AddWithValue("?", _CX_CONTA.Veic)
            Command.Parameters.AddWithValue("?", _CX_CONTA.DPDesc)
            Command.Parameters.AddWithValue("?", _CX_CONTA.CC)
            Command.Parameters.AddWithValue("?", _CX_CONTA.CXV)
            Command.Parameters.AddWithValue("?", _CX_CONTA.Rel)
            Command.Parameters.AddWithValue("?", _CX_CONTA.Rd)
            Command.Parameters.AddWithValue("?", _CX_CONTA.CFolha)
            ' Obs is cut to 50 characters, Dica to 100, and each Titulo to 50.
            Command.Parameters.AddWithValue("?", Left(_CX_CONTA.Obs.ToString.Trim, 50))
            Command.Parameters.AddWithValue("?", Left(_CX_CONTA.Dica.ToString.Trim, 100))
            Command.Parameters.AddWithValue("?", Left(_CX_CONTA.Titulo1.ToString.Trim, 50))
            Command.Parameters.AddWithValue("?", Left(_CX_CONTA.Titulo2.ToString.Trim, 50))
            Command.Parameters.AddWithValue("?", Left(_CX_CONTA.Titulo3.ToString.Trim, 50))
            Command.Parameters.AddWithValue("?", Left(_CX_CONTA.Titulo4.ToString.Trim, 50))
            Command.Parameters.AddWithValue("?", _CX_CONTA.Valor1)
            Command.Parameters.AddWithValue("?", _CX_CONTA.Valor2)
            Command.Parameters.AddWithValue("?", _CX_CONTA.Valor3)
            Command.Parameters.AddWithValue("?", _CX_CONTA.Empres)
            Command.Parameters.AddWithValue("?", _CX_CONTA.Valor4)
            Command.Parameters.AddWithValue("?", _CX_CONTA.Desab)
            Command.Parameters.AddWithValue("?", _CX_CONTA.CContaX)
            ' The 36th parameter fills the WHERE ID=? marker.
            Command.Parameters.AddWithValue("?", _CX_CONTA.id)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            'Concluir transação.
            _transacao.Commit()
            _ContaGerencialtido = True
            Return _ContaGerencialtido
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            'Abortar transação caso ela continue ativa(não commitada)
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            'Abortar comando caso esteja em execução.
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            'Executar coleta de lixo.
            GC.Collect()

            'Encerrar conexão.
            Desconectar()
        End Try
    End Function

#End Region
End Class
