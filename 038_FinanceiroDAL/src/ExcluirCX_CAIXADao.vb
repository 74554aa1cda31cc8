' Deletes rows from the CX_CAIXA table that match any combination of up to seven filters taken
' from the public _CX_CAIXA entity. The filters are document, ID, CCliFor, Origem1, Debito,
' Credito and Natu. The optional tudo argument switches the document filter between an exact match
' and a contains match. A request with a document and no positive ID first checks
' ObterRelacaoCX_CaixaDao and returns False when nothing is found. The delete runs in a
' ReadCommitted transaction and throws if no filter is set. Finally disposes the transaction and
' the command, so the instance serves one call.
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Solar.Core.Base

''' <summary>
''' Classe de acesso a dados da tabela CX_CAIXA
''' </summary>
Public Class ExcluirCX_CAIXADao


#Region "Campos"
    ''' <summary>
    ''' Entity supplying all filter values; Doc, Origem1 and Natu are trimmed directly, so they must
    ''' not be Nothing.
    ''' </summary>
    Public _CX_CAIXA As CX_CAIXA

    Private _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    Private Command As New OleDbCommand

#End Region

#Region "Métodos"


    ''' <summary>
    ''' tudo False deletes only an exact Doc match; tudo True deletes every row whose Doc contains
    ''' the given text.
    ''' </summary>
    Function ExcluirCaixa(Optional ByVal tudo As Boolean = False) As Boolean

        Dim _retorno As Boolean = False

        ' The existence check applies only when a document is supplied without a positive Id.
        ' Otherwise the method goes straight to building filters.
        If _CX_CAIXA.Doc.Trim <> "" AndAlso (_CX_CAIXA.Id <= 0 OrElse _CX_CAIXA.Id = 0) Then

            Dim achou As Boolean = False
            Dim _obj As ObterRelacaoCX_CaixaDao = Nothing
            Dim _Dt_ As DataTable

            _obj = New ObterRelacaoCX_CaixaDao

            With _obj

                ' The document is passed to the lookup as is, regardless of tudo. An empty result
                ' returns False, and no delete is attempted.
                _Dt_ = .ObterRelacaoCX_Caixa("", _CX_CAIXA.Doc.Trim, Nothing, Nothing, 0, "", "", 0, 0, "", "", 0, "", 0, 0, "", 0, False, False, "", Nothing, False, Nothing, Nothing, "DEmis", "", "", Nothing, True)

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


                ' vSql has eight rows, but only rows 0 to 6 are filled. Row 7 stays Nothing, which
                ' the loop treats as empty.
                Dim vSql(7, 1) As Object, _count As Integer, m_where As Object, FiltroBase As String

                _count = 0
                m_where = ""

                If Not tudo Then
                    vSql(0, 0) = "Doc = "
                    If _CX_CAIXA.Doc.Trim <> "" Then
                        vSql(0, 1) = "@Doc"
                        .Parameters.Add("@Doc", OleDbType.Char).Value = If(_CX_CAIXA.Doc.Trim, "")
                    Else
                        vSql(0, 1) = ""
                    End If
                Else
                    vSql(0, 0) = "Doc Like "
                    If _CX_CAIXA.Doc.Trim <> "" Then
                        vSql(0, 1) = "@Doc"
                        ' With tudo True, Doc "123" becomes "%123%", so "A123", "123B" and "X123Y"
                        ' are all deleted.
                        .Parameters.Add("@Doc", OleDbType.Char).Value = "%" & _CX_CAIXA.Doc.Trim & "%"
                    Else
                        vSql(0, 1) = ""
                    End If
                End If

                ' A positive Id clears the Doc placeholder for both modes; the other filters below
                ' still apply.
                If _CX_CAIXA.Id > 0 Then vSql(0, 1) = ""

                vSql(1, 0) = "ID="
                If _CX_CAIXA.Id > 0 Then
                    vSql(1, 1) = "@Id"
                    .Parameters.Add("@Id", OleDbType.Integer).Value = _CX_CAIXA.Id
                Else
                    vSql(1, 1) = ""
                End If

                vSql(2, 0) = "CCLifor="
                If _CX_CAIXA.CCliFor > 0 Then
                    vSql(2, 1) = "@CCLifor"
                    .Parameters.Add("@CCLifor", OleDbType.Integer).Value = _CX_CAIXA.CCliFor
                Else
                    vSql(2, 1) = ""
                End If

                vSql(3, 0) = "Origem1 = "
                If _CX_CAIXA.Origem1.Trim <> "" Then
                    vSql(3, 1) = "@Origem1"
                    .Parameters.Add("@Origem1", OleDbType.Char).Value = If(_CX_CAIXA.Origem1.Trim, "")
                Else
                    vSql(3, 1) = ""
                End If

                vSql(4, 0) = "Debito = "
                ' Debito and Credito are filtered only when positive, so a zero amount can never
                ' be used as a filter.
                If _CX_CAIXA.Debito > 0 Then
                    vSql(4, 1) = "@Debito"
                    .Parameters.Add("@Debito", OleDbType.Double).Value = _CX_CAIXA.Debito
                Else
                    vSql(4, 1) = ""
                End If

                vSql(5, 0) = "Credito = "
                If _CX_CAIXA.Credito > 0 Then
                    vSql(5, 1) = "@Credito"
                    .Parameters.Add("@Credito", OleDbType.Double).Value = _CX_CAIXA.Credito
                Else
                    vSql(5, 1) = ""
                End If

                vSql(6, 0) = "Natu = "
                If _CX_CAIXA.Natu.Trim <> "" Then
                    vSql(6, 1) = "@Natu"
                    .Parameters.Add("@Natu", OleDbType.Char).Value = If(_CX_CAIXA.Natu.Trim, "")
                Else
                    vSql(6, 1) = ""
                End If

                ' Filters are joined in row order. Doc "55" with Natu "D" and tudo False yields
                ' "Doc = @Doc And Natu = @Natu".
                For i = 0 To 7

                    If vSql(i, 1) <> "" Then
                        _count += 1
                        m_where = m_where & vSql(i, 0) & vSql(i, 1) & " And "
                    End If

                Next
                If m_where.ToString <> "" Then
                    ' Left drops the trailing " And " (five characters) before "WHERE " is
                    ' prefixed.
                    m_where = "WHERE " & Left(m_where, Len(m_where) - 5)

                End If

                ' The throw happens when no filter is set. The Catch below rolls back and rethrows
                ' the message, so an unfiltered delete is never executed.
                If m_where.ToString = "" AndAlso _count <= 0 Then
                    'Apenas uma proteção...se não for informado nenhum parâmetro o delete não será 
                    'realizado
                    _retorno = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbNewLine & _
                                        "Não Iremos Prosseguir com a Exclusão.")
                End If

                FiltroBase = "Delete  from CX_CAIXA " & m_where


                .CommandText = FiltroBase


                .Transaction = _transacao
                .ExecuteNonQuery()

                .Parameters.Clear()
                ' The transaction commits after the delete runs, and True is returned whatever the
                ' affected row count.
                _transacao.Commit()

            End With

            _retorno = True

            Return _retorno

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
            Desconectar()
        End Try

    End Function


#End Region

End Class
