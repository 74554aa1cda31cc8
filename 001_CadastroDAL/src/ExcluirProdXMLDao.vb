' Deletes rows from the CPRodForn table that match any combination of up to three filters, joined
' with AND. Each supplied filter adds a condition row and a parameter in the same order, and the
' WHERE clause is built from those rows. A call with no filter is refused before any statement
' runs. The delete is wrapped in a ReadCommitted transaction that commits on success.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Key.Entidades
Imports GENERIC.BLL

Public Class ExcluirProdXMLDao

    Private _transacao As OleDbTransaction = Nothing
    Dim resultado As Boolean = False
    Dim Command As New OleDbCommand

    ''' <summary>
    ''' CClifor and CPRod default to 0 and CPRodForn to "", and all three are treated as "no
    ''' filter". The method returns True after commit.
    ''' </summary>
    Public Function ExcluirProdXML(Optional CClifor As Integer = Nothing, Optional CPRod As Integer = Nothing, Optional CPRodForn As String = "") As Boolean
        ExcluirProdXML = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                Dim Insert As String = ""
                ' Rows 0 to 2 hold the condition text and its parameter name; row 3 stays Nothing
                ' and is skipped by the loop.
                Dim Campos(3, 1)
                Dim i As Integer
                Dim CamposSelecionados As Integer = 0
                Dim WheresFinais As Object = ""

                Campos(0, 0) = "ID="
                If Val(CClifor) > 0 Then
                    Campos(0, 1) = "@ID"
                    ' OleDb binds by position, not by the @ names. These parameters must therefore
                    ' be added in the same order as their conditions appear in the WHERE clause.
                    .Parameters.Add("@ID", OleDbType.Integer).Value = CClifor
                Else
                    Campos(0, 1) = ""
                End If

                Campos(1, 0) = "CPRod="
                If Val(CPRod) > 0 Then
                    Campos(1, 1) = "@CPRod"
                    .Parameters.Add("@CPRod", OleDbType.Char).Value = CPRod
                Else
                    Campos(1, 1) = ""
                End If

                Campos(2, 0) = "CPRodForn Like"
                If CPRodForn.Trim <> "" Then
                    Campos(2, 1) = "@CPRodForn"
                    ' The fragment is wrapped in % so the LIKE matches it anywhere in the column.
                    .Parameters.Add("@CPRodForn", OleDbType.Char).Value = "%" & CPRodForn.Trim & "%"
                Else
                    Campos(2, 1) = ""
                End If

                For i = 0 To 3
                    If Campos(i, 1) <> "" Then
                        CamposSelecionados = CamposSelecionados + 1
                        WheresFinais = WheresFinais & Campos(i, 0) & Campos(i, 1) & " AND "
                    End If
                Next

                ' Cuts the trailing " AND " (5 characters). For example, CClifor 7 and CPRod 12
                ' give "WHERE ID=@ID AND CPRod=@CPRod".
                If WheresFinais.ToString <> "" Then WheresFinais = "WHERE " & Left(WheresFinais, Len(WheresFinais) - 5)

                ' With no filter the statement would have no WHERE clause, so the method throws
                ' instead. The general Catch then rolls back and rethrows the message.
                If WheresFinais.ToString = "" AndAlso CamposSelecionados <= 0 Then
                    ExcluirProdXML = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & Chr(13) & Chr(10) & "Não Iremos Prosseguir com a Exclusão.")
                End If

                Insert = "Delete From CPRodForn " & WheresFinais
                .CommandText = Insert
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            _transacao.Commit()
            ExcluirProdXML = True
        Catch ex1 As ConsultaGenericaExceptions
            _transacao.Rollback()
        Catch ex As Exception
            _transacao.Rollback()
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
