' Deletes rows from the APagar table that match the document prefix or the ID in the public
' _APagar field, which the caller must set before calling ExcluirAPagar. A request with only a
' document is first checked through ObterRelacaoContasAPagarDao, and nothing is deleted if that
' returns no rows. The delete then runs inside a ReadCommitted transaction on the connection
' opened by Conectar. Its WHERE clause is built from whichever filters are set. The Finally block
' disposes the command and sets it to Nothing, so each instance handles one deletion.
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Solar.Core.Base

''' <summary>
''' Classe de acesso a dados da tabela APagar
''' </summary>
Public Class ExcluirAPagarDao
#Region "Campos"
    ''' <summary>
    ''' The entity that supplies Doc and ID; it must be assigned before ExcluirAPagar runs, because
    ''' the method reads it directly.
    ''' </summary>
    Public _APagar As APagar


    Private _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    Private Command As New OleDbCommand

#End Region

#Region "Métodos"

    Function ExcluirAPagar() As Boolean

        Dim _retorno As Boolean = False

        ' With neither a document nor a positive ID there is nothing to match, so the method
        ' returns False before any database work.
        If _APagar.Doc.Trim = "" AndAlso _APagar.ID <= 0 Then
            Return False
        End If

        ' The parenthesised test reduces to ID <= 0. A document-only request is checked for
        ' existence first, while a positive ID skips that check.
        If _APagar.Doc.Trim <> "" AndAlso (_APagar.ID <= 0 OrElse _APagar.ID = 0) Then

            Dim achou As Boolean = False
            Dim _obj As ObterRelacaoContasAPagarDao = Nothing
            Dim _Dt_ As DataTable

            _obj = New ObterRelacaoContasAPagarDao

            With _obj

                ' Only the document argument comes from _APagar. An empty result makes the method
                ' return False without opening the delete transaction.
                _Dt_ = .ObterRelacaoContasAPagar(0, "", _APagar.Doc.Trim, Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "S", "S", "", "", "", 0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, False)


                If _Dt_.Rows.Count > 0 Then
                    achou = True
                End If

                _obj = Nothing
            End With

            If achou = False Then
                Return False
            End If
        End If

        Try

            With Command
                Conectar()
                _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                Command.Connection = connection
                .CommandType = CommandType.Text


                ' Each vSql row pairs a column prefix (index 0) with its placeholder (index 1). A
                ' row whose placeholder is empty or never set adds nothing to the WHERE clause.
                Dim vSql(2, 1) As Object, _count As Integer, m_where As Object, FiltroBase As String

                _count = 0
                m_where = ""

                vSql(0, 0) = "Doc Like "
                If _APagar.Doc.Trim <> "" Then
                    vSql(0, 1) = "@Doc"
                    ' The trailing % makes this a prefix match, so Doc "NF12" also deletes "NF123"
                    ' and "NF12-A".
                    .Parameters.Add("@Doc", OleDbType.Char).Value = _APagar.Doc.Trim + "%"
                Else
                    vSql(0, 1) = ""
                End If
                ' A positive ID wins: the Doc placeholder is cleared, so the delete targets the ID
                ' alone.
                If _APagar.ID > 0 Then vSql(0, 1) = ""


                vSql(1, 0) = "ID="
                If _APagar.ID > 0 Then
                    vSql(1, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Char).Value = _APagar.ID
                Else
                    vSql(1, 1) = ""
                End If

                ' Row 2 is never filled, so it holds Nothing, which VB string comparison treats as
                ' empty and skips.
                For i = 0 To 2

                    If vSql(i, 1) <> "" Then
                        _count += 1
                        m_where = m_where & vSql(i, 0) & vSql(i, 1) & " And "
                    End If

                Next
                If m_where.ToString <> "" Then
                    ' Left removes the last five characters, the trailing " And ". For example,
                    ' "ID=@ID And " becomes "ID=@ID", giving "WHERE ID=@ID".
                    m_where = "WHERE " & Left(m_where, Len(m_where) - 5)

                End If

                ' Because of the early return above, at least one filter is present here. The
                ' throw lands in the Catch below, which rolls back and rethrows.
                If m_where.ToString = "" AndAlso _count <= 0 Then
                    'Apenas uma proteção...se não for informado nenhum parâmetro o delete não será 
                    'realizado
                    _retorno = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbNewLine & _
                                        "Não Iremos Prosseguir com a Exclusão.")
                End If


                FiltroBase = "Delete  from APagar " & m_where

                .CommandText = FiltroBase


                .Transaction = _transacao
                .ExecuteNonQuery()

                .Parameters.Clear()
                _transacao.Commit()

            End With

            _retorno = True

            Return _retorno

        Catch ex As Exception

            _transacao.Rollback()
            ' Only the message is passed on; the original exception type and stack trace are
            ' dropped.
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
            Desconectar()
        End Try

    End Function


#End Region

End Class
