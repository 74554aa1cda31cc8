' Deletes rows from Modelos_DRE that match any combination of ID, ID_Padrao, a CConta fragment and
' ID_Matriz, and refuses when no filter is supplied. Each supplied filter adds a condition and a
' positional OleDb parameter in the same order. The conditions are joined with AND into a WHERE
' clause. The DELETE runs in a ReadCommitted transaction on the shared Conexao connection. On
' success it returns True, and after a swallowed ConsultaGenericaExceptions it returns False.
Imports Loguin.DAL
Imports Key.Entidades
Imports GENERIC.BLL
Imports System.Data.OleDb

Public Class ExcluirDeModeloDreDao

    Dim _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    Private Command As OleDbCommand = New OleDbCommand

    Public Function ExcluirDeModeloDre(Optional ByVal CConta As String = "", Optional ByVal ID_Matriz As Integer = 0, Optional ByVal ID_Padrao As Integer = 0, Optional ByVal id As Integer = 0) As Boolean
        Dim resulto As Boolean = False

        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted) 'abre uma transação no BD
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim cmd As String = ""
                ' There are five rows with two columns each: the condition text and its
                ' placeholder, or "" when the filter is absent. Row 4 stays unset.
                Dim combos As Object(,) = New Object(4, 1) {}
                Dim qtdCombos As Integer = 0
                Dim whereClause As Object = ""

                combos(0, 0) = "ID="
                If Val(id) > 0 Then
                    combos(0, 1) = "@ID"
                    ' The parameters are added in the same order the loop writes their conditions
                    ' (ID, ID_Padrao, CConta, ID_Matriz), which positional OleDb binding relies
                    ' on.
                    Command.Parameters.Add("@ID", OleDbType.Integer).Value = id
                Else
                    combos(0, 1) = ""
                End If

                combos(1, 0) = "ID_Padrao="
                If Val(ID_Padrao) > 0 Then
                    combos(1, 1) = "@ID_Padrao"
                    Command.Parameters.Add("@ID_Padrao", OleDbType.Char).Value = ID_Padrao
                Else
                    combos(1, 1) = ""
                End If

                combos(2, 0) = "CConta Like"
                If Not CConta.Trim() = "" Then
                    combos(2, 1) = "@CConta"
                    ' CConta is wrapped in % wildcards, so any account code containing the given
                    ' text matches.
                    Command.Parameters.Add("@CConta", OleDbType.Char).Value = "%" & CConta.Trim() & "%"
                Else
                    combos(2, 1) = ""
                End If

                combos(3, 0) = "ID_Matriz="
                If Val(ID_Matriz) > 0 Then
                    combos(3, 1) = "@ID_Matriz"
                    Command.Parameters.Add("@ID_Matriz", OleDbType.Char).Value = ID_Matriz
                Else
                    combos(3, 1) = ""
                End If

                ' The loop also reaches the unset row 4, whose Nothing compares equal to "" and
                ' adds nothing.
                For i As Integer = 0 To 4 '\\verificando se existe algum valor nos combos
                    If combos(i, 1) <> "" Then
                        qtdCombos += 1
                        whereClause &= combos(i, 0) & combos(i, 1) & " AND "
                    End If
                Next

                ' Cuts the final " AND " (5 characters). For id=5 and ID_Padrao=2 this yields
                ' "WHERE ID=@ID AND ID_Padrao=@ID_Padrao".
                If whereClause.ToString <> "" Then whereClause = "WHERE " & Left(whereClause, Len(whereClause) - 5)

                ' With no filter the code throws instead of running an unconditional DELETE on
                ' Modelos_DRE, and the general catch rolls back.
                If whereClause.ToString = "" Then
                    If qtdCombos <= 0 Then
                        resulto = False
                        Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbNewLine & _
                                            "Não Iremos Prosseguir com a Exclusão.")
                    End If
                End If

                cmd = "Delete From Modelos_DRE " & whereClause

                .CommandText = cmd
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            Return True
        Catch ex1 As ConsultaGenericaExceptions
            ' This exception is not rethrown, so execution continues past the Finally block and
            ' the function returns resulto, which is False.
            _transacao.Rollback()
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
        ' This line is reached only through the swallowed ConsultaGenericaExceptions path.
        Return resulto
    End Function

End Class
