' Updates one CUSTOS_DE_PRODUCAO row, selected by ID, from optional arguments, inside a
' ReadCommitted transaction on the shared Loguin.DAL.Conexao connection. Every optional argument
' left at its default of "" or 0 is left out, so a caller names just the columns to change and all
' others keep their stored values. Included columns get a "?" placeholder and a positional OleDb
' parameter in matching order. The placeholders become the SET list, and the ID is concatenated
' into the WHERE clause. The command is disposed after the call, so each instance handles one
' update.
Imports System.Data.OleDb
Imports Key.Entidades

Public Class Alterar_Custo_de_ProducaoDao
    Dim _transacao As OleDbTransaction = Nothing
    Public _Bco As Bco
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Returns True after the commit and throws on any failure. Because a value is written only
    ''' when it is non-blank or positive, this method cannot set a text column to blank or a number
    ''' to zero or below. With every optional argument at its default the SET list is empty, the
    ''' statement cannot run, and the Catch rolls back and rethrows.
    ''' </summary>
    Public Function Alterar_Custo_de_Producao(ID As Integer, Optional CContaBase As String = "", Optional NCOntaBase As String = "",
                                              Optional CConta As String = "", Optional NCOnta As String = "",
                            Optional Data As Date? = Nothing, Optional DESCRICAO As String = "", Optional Preco As Double = 0,
                            Optional Total As Double = 0, Optional UNID_SC As Double = 0, Optional HA As Double = 0, Optional LITROS As Double = 0,
                            Optional QTD_HA As Double = 0, Optional AREA_TOTAL As Double = 0, Optional VALOR_HA As Double = 0,
                            Optional VALOR_SACA As Double = 0, Optional VALOR_CONTRATADO As Double = 0) As Boolean
        Dim bolRetorno As Boolean = False
        Try
            Loguin.DAL.Conexao.Conectar()
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection

            With Command
                .Connection = Loguin.DAL.Conexao.connection
                .CommandType = CommandType.Text
                Dim strSQL = ""

                ' Each row holds the column text and either "?" or "". Row 17 is never assigned.
                ' The row order is also the order in which parameters are added, which matters
                ' because OleDb binds "?" by position.
                Dim vetCampos(,) As Object = New Object(17, 1) {}
                Dim intContiCampos = 0
                Dim strCampos As Object = ""
                Dim strCampos2 As Object = ""

                ' The ID row is kept empty, so the ID column itself never appears in the SET list
                ' and only selects the row.
                vetCampos(0, 0) = "ID="
                vetCampos(0, 1) = ""

                '######################################################################################
                vetCampos(1, 0) = "CContaBase="
                If CContaBase.Trim <> "" Then
                    vetCampos(1, 1) = "?"
                    ' Text values are trimmed before being sent. A Nothing argument throws on
                    ' Trim, and the change is rolled back.
                    .Parameters.AddWithValue("?", CContaBase.ToString.Trim)
                Else
                    vetCampos(1, 1) = ""
                End If
                '######################################################################################
                vetCampos(2, 0) = "NCOntaBase="
                If NCOntaBase.Trim <> "" Then
                    vetCampos(2, 1) = "?"
                    .Parameters.AddWithValue("?", NCOntaBase.ToString.Trim)
                Else
                    vetCampos(2, 1) = ""
                End If
                '######################################################################################
                vetCampos(3, 0) = "CConta="
                If CConta.Trim <> "" Then
                    vetCampos(3, 1) = "?"
                    .Parameters.AddWithValue("?", CConta.ToString.Trim)
                Else
                    vetCampos(3, 1) = ""
                End If
                '######################################################################################
                vetCampos(4, 0) = "NCOnta="
                If NCOnta.Trim <> "" Then
                    vetCampos(4, 1) = "?"
                    .Parameters.AddWithValue("?", NCOnta.ToString.Trim)
                Else
                    vetCampos(4, 1) = ""
                End If
                '######################################################################################
                vetCampos(5, 0) = "Data="
                ' Data is nullable, and IsDate is False when it is Nothing, so the column is
                ' skipped when no date is passed.
                If IsDate(Data) Then
                    vetCampos(5, 1) = "?"
                    .Parameters.AddWithValue("?", Data)
                Else
                    vetCampos(5, 1) = ""
                End If
                '######################################################################################
                vetCampos(6, 0) = "DESCRICAO="
                If DESCRICAO.Trim <> "" Then
                    vetCampos(6, 1) = "?"
                    .Parameters.AddWithValue("?", DESCRICAO.ToString.Trim)
                Else
                    vetCampos(6, 1) = ""
                End If

                '######################################################################################
                vetCampos(7, 0) = "Preco="
                ' Numeric columns are written only when positive, so the default 0 means "leave
                ' unchanged", and a negative amount is never stored through this method.
                If Val(Preco) > 0 Then
                    vetCampos(7, 1) = "?"
                    .Parameters.AddWithValue("?", Preco)
                Else
                    vetCampos(7, 1) = ""
                End If

                '######################################################################################
                vetCampos(8, 0) = "Total="
                If Val(Total) > 0 Then
                    vetCampos(8, 1) = "?"
                    .Parameters.AddWithValue("?", Total)
                Else
                    vetCampos(8, 1) = ""
                End If
                '######################################################################################
                vetCampos(9, 0) = "UNID_SC="
                If Val(UNID_SC) > 0 Then
                    vetCampos(9, 1) = "?"
                    .Parameters.AddWithValue("?", UNID_SC)
                Else
                    vetCampos(9, 1) = ""
                End If
                '######################################################################################
                vetCampos(10, 0) = "HA="
                If Val(HA) > 0 Then
                    vetCampos(10, 1) = "?"
                    .Parameters.AddWithValue("?", HA)
                Else
                    vetCampos(10, 1) = ""
                End If
                '######################################################################################
                vetCampos(11, 0) = "LITROS="
                If Val(LITROS) > 0 Then
                    vetCampos(11, 1) = "?"
                    .Parameters.AddWithValue("?", LITROS)
                Else
                    vetCampos(11, 1) = ""
                End If
                '######################################################################################
                vetCampos(12, 0) = "QTD_HA="
                If Val(QTD_HA) > 0 Then
                    vetCampos(12, 1) = "?"
                    .Parameters.AddWithValue("?", QTD_HA)
                Else
                    vetCampos(12, 1) = ""
                End If
                '######################################################################################
                vetCampos(13, 0) = "AREA_TOTAL="
                If Val(AREA_TOTAL) > 0 Then
                    vetCampos(13, 1) = "?"
                    .Parameters.AddWithValue("?", AREA_TOTAL)
                Else
                    vetCampos(13, 1) = ""
                End If
                '######################################################################################
                vetCampos(14, 0) = "VALOR_HA="
                If Val(VALOR_HA) > 0 Then
                    vetCampos(14, 1) = "?"
                    .Parameters.AddWithValue("?", VALOR_HA)
                Else
                    vetCampos(14, 1) = ""
                End If
                '######################################################################################
                vetCampos(15, 0) = "VALOR_SACA="
                If Val(VALOR_SACA) > 0 Then
                    vetCampos(15, 1) = "?"
                    .Parameters.AddWithValue("?", VALOR_SACA)
                Else
                    vetCampos(15, 1) = ""
                End If
                '######################################################################################
                vetCampos(16, 0) = "VALOR_CONTRATADO="
                If Val(VALOR_CONTRATADO) > 0 Then
                    vetCampos(16, 1) = "?"
                    .Parameters.AddWithValue("?", VALOR_CONTRATADO)
                Else
                    vetCampos(16, 1) = ""
                End If
                '######################################################################################

                '#####################################################################################################
                For intContar As Integer = 0 To 17
                    If vetCampos(intContar, 1) <> "" Then
                        strCampos = strCampos & vetCampos(intContar, 0) & vetCampos(intContar, 1) & ","
                    End If
                Next
                '################################################################
                Dim LenstrCampos As Integer = strCampos.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(strCampos, 1) = "," Then
                    strCampos = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(strCampos, LenstrCampos)
                End If

                ' The example gives UPDATE CUSTOS_DE_PRODUCAO SET DESCRICAO=?,Total=? Where ID=7,
                ' and the two parameters fill the placeholders in the order they were added.
                strSQL = "UPDATE CUSTOS_DE_PRODUCAO SET " & strCampos & " Where ID=" & ID

                .CommandText = strSQL
                ' The command must be enlisted in the open transaction before it runs, or OleDb
                ' refuses to execute it.
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            '  Efetiva as transações e fecha a conexão com o banco de dados
            _transacao.Commit()
            ' Retorna verdadeiro
            Return True
        Catch ex As Exception
            ' Desfaz a transação caso ocorrer uma exceção
            _transacao.Rollback()
            ' The rethrown Exception keeps only the message, so callers cannot catch
            ' OleDbException by type.
            Throw New Exception(ex.Message)
            ' Mensagem de erro
        Finally
            ' Libera a Memória
            ' Desfaz a transação
            If Not _transacao Is Nothing Then
                ' Runs after both success and failure: the transaction is disposed, the command is
                ' disposed and cleared, and Desconectar is called on the shared connection.
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' Libera a memória
            GC.Collect()
            ' Desconectar do banco de dados
            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function

End Class
