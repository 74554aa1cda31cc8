' Deletes rows from the CX_CHEQUE table selected by any of three filters from the public
' _CX_CHEQUE entity: the text contained in Doc, the ID and CEmit. Unlike the other delete classes,
' it does no existence lookup and does not let the ID override the document, so every filter that
' is set is ANDed together. The statement runs in a ReadCommitted transaction, and the method
' throws when no filter is given. Finally disposes the transaction and command, leaving the
' instance for a single use.
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Solar.Core.Base

''' <summary>
''' Classe de acesso a dados da tabela CX_CHEQUE
''' </summary>
Public Class ExcluirCaixa_ChequeDao

#Region "Campos"
    ''' <summary>
    ''' Entity providing Doc, ID and CEmit; it must be set before ExcluirCaixa_Cheque is called.
    ''' </summary>
    Public _CX_CHEQUE As CX_CHEQUE

    Private _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    Private Command As New OleDbCommand

#End Region

#Region "Métodos"

    Function ExcluirCaixa_Cheque() As Boolean

        Dim _retorno As Boolean = False

        Try

            With Command
                Conectar()
                _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                Command.Connection = connection
                .CommandType = CommandType.Text

                ' Only rows 0 to 2 of vSql are filled. Row 3 remains Nothing and is skipped by the
                ' loop.
                Dim vSql(3, 1) As Object, _count As Integer, m_where As Object, FiltroBase As String

                _count = 0
                m_where = ""

                vSql(0, 0) = "Doc Like "
                If _CX_CHEQUE.Doc.Trim <> "" Then
                    vSql(0, 1) = "@DOC"
                    ' The % on both sides makes a contains match: Doc "77" deletes "077", "770"
                    ' and "A77B".
                    .Parameters.Add("@DOC", OleDbType.Char).Value = "%" & _CX_CHEQUE.Doc.Trim & "%"
                Else
                    vSql(0, 1) = ""
                End If

                vSql(1, 0) = "ID="
                ' ID does not clear the Doc filter here. Doc "77" with ID 5 gives "WHERE Doc Like
                ' @DOC And ID=@Id".
                If _CX_CHEQUE.ID > 0 Then
                    vSql(1, 1) = "@Id"
                    .Parameters.Add("@Id", OleDbType.Integer).Value = _CX_CHEQUE.ID
                Else
                    vSql(1, 1) = ""
                End If

                vSql(2, 0) = "CEmit="
                If _CX_CHEQUE.CEmit > 0 Then
                    vSql(2, 1) = "@CEmit"
                    .Parameters.Add("@CEmit", OleDbType.Integer).Value = _CX_CHEQUE.CEmit
                Else
                    vSql(2, 1) = ""
                End If

                For i = 0 To 3

                    If vSql(i, 1) <> "" Then
                        _count += 1
                        m_where = m_where & vSql(i, 0) & vSql(i, 1) & " And "
                    End If

                Next
                If m_where.ToString <> "" Then
                    ' The last five characters, " And ", are cut before "WHERE " is prepended.
                    m_where = "WHERE " & Left(m_where, Len(m_where) - 5)

                End If

                ' With a blank Doc and non-positive ID and CEmit, this throws. The Catch rolls
                ' back and rethrows, so no delete without WHERE is executed.
                If m_where.ToString = "" AndAlso _count <= 0 Then
                    'Apenas uma proteção...se não for informado nenhum parâmetro o delete não será 
                    'realizado
                    _retorno = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbNewLine & _
                                        "Não Iremos Prosseguir com a Exclusão.")

                End If


                FiltroBase = "Delete  from CX_CHEQUE " & m_where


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
            ' Only the message survives the rethrow; the original exception type and stack trace
            ' are lost.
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
