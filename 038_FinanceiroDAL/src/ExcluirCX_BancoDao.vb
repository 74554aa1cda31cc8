' Deletes rows from the CX_BANCO table using up to three filters taken from the public _CX_BANCO
' entity: a document prefix, an ID and COrigem. Unlike the payable and receivable deletes, there
' is no early return when document and ID are both empty, so COrigem alone can drive the delete. A
' document-only request is first checked against ObterRelacaoCX_BancoDao. The filters are joined
' with And inside a ReadCommitted transaction, and the call throws if none is set. Finally
' releases the transaction and command and sets Command to Nothing, so a new instance is needed
' for each deletion.
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Solar.Core.Base

''' <summary>
''' Classe de acesso a dados da tabela CX_BANCO
''' </summary>
Public Class ExcluirCX_BancoDao

#Region "Campos"
    ''' <summary>
    ''' Entity holding Doc, ID and COrigem; it must be assigned before ExcluirCX_Banco is called.
    ''' </summary>
    Public _CX_BANCO As CX_BANCO

    Private _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    Private Command As New OleDbCommand

#End Region

#Region "Métodos"

    Function ExcluirCX_Banco() As Boolean

        Dim _retorno As Boolean = False

        ' This runs only when a document is given without a positive ID. A positive ID skips the
        ' lookup, and an empty document with no ID goes straight to the filter building.
        If _CX_BANCO.Doc.Trim <> "" AndAlso (_CX_BANCO.ID <= 0 OrElse _CX_BANCO.ID = 0) Then

            Dim achou As Boolean = False
            Dim _obj As ObterRelacaoCX_BancoDao = Nothing
            Dim _Dt_ As DataTable

            _obj = New ObterRelacaoCX_BancoDao

            With _obj

                ' A lookup that returns no rows ends the call with False, before any connection is
                ' opened for the delete.
                _Dt_ = .ObterRelacaoCX_Banco("", 0, _CX_BANCO.Doc.Trim, Nothing, Nothing, "DVenc", 0, "", "", 0, 0, "", 0, "", "", 0, False, "", 0, 0, "", "", "", False, "", "")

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

                ' Row 3 of vSql is never filled; being Nothing, it compares equal to "" and is
                ' skipped by the loop.
                Dim vSql(3, 1) As Object, _count As Integer, m_where As Object, FiltroBase As String

                _count = 0
                m_where = ""

                vSql(0, 0) = "Doc Like "
                If _CX_BANCO.Doc.Trim <> "" Then
                    vSql(0, 1) = "@DOC"
                    ' A prefix match: "CB10" deletes rows whose Doc begins with "CB10".
                    .Parameters.Add("@DOC", OleDbType.Char).Value = _CX_BANCO.Doc.Trim & "%"
                Else
                    vSql(0, 1) = ""
                End If

                ' A positive ID suppresses the Doc filter, but COrigem is still ANDed in if it is
                ' positive.
                If _CX_BANCO.ID > 0 Then vSql(0, 1) = ""

                vSql(1, 0) = "ID="


                If _CX_BANCO.ID > 0 Then
                    vSql(1, 1) = "@Id"
                    .Parameters.Add("@Id", OleDbType.Integer).Value = _CX_BANCO.ID
                Else
                    vSql(1, 1) = ""
                End If
                vSql(2, 0) = "COrigem="
                If _CX_BANCO.COrigem > 0 Then
                    vSql(2, 1) = "@COrigem"
                    ' COrigem is an independent filter. For example, ID 0, empty Doc and COrigem 7
                    ' produces "WHERE COrigem=@COrigem".
                    .Parameters.Add("@COrigem", OleDbType.Integer).Value = _CX_BANCO.COrigem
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
                    ' The trailing " And " is five characters. "ID=@Id And COrigem=@COrigem And "
                    ' trims to "ID=@Id And COrigem=@COrigem".
                    m_where = "WHERE " & Left(m_where, Len(m_where) - 5)

                End If

                ' This is reached when Doc is blank and ID and COrigem are both non-positive. The
                ' exception goes to the Catch, which rolls back and rethrows the same message.
                If m_where.ToString = "" AndAlso _count <= 0 Then
                    'Apenas uma proteção...se não for informado nenhum parâmetro o delete não será 
                    'realizado
                    _retorno = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbNewLine & _
                                        "Não Iremos Prosseguir com a Exclusão.")

                End If


                FiltroBase = "Delete  from CX_BANCO " & m_where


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
            ' The rethrow keeps only the message text, not the original exception type or stack.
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
