' Deletes rows from the AReceber table selected by the document or the ID of the public _Areceber
' entity, which must be assigned before ExcluirAReceber is called. A call with only a document
' first asks ObterRelacaoContasAReceberDao whether that document exists, and returns False if it
' does not. The delete itself runs in a ReadCommitted transaction that is committed on success and
' rolled back on any exception. The command is disposed and set to Nothing in Finally, which
' leaves the instance usable for only one call.
Imports System.Data
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL

Imports Solar.Core.Base

''' <summary>
''' Classe de acesso a dados da tabela AReceber
''' </summary>
Public Class ExcluirAReceberDao


#Region "Campos"

    Private _transacao As OleDbTransaction = Nothing
    Private resultado As Boolean = False
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Source of Doc and ID for the delete; it is read without a null check, so it must be set
    ''' first.
    ''' </summary>
    Public _Areceber As AReceber

#End Region

#Region "Métodos"

    Function ExcluirAReceber() As Boolean

        Dim _retorno As Boolean = False

        ' An empty document together with a non-positive ID returns False immediately, so no
        ' unfiltered delete can be attempted.
        If _Areceber.Doc.Trim = "" AndAlso _Areceber.ID <= 0 Then
            Return False
        End If

        If _Areceber.Doc.Trim <> "" AndAlso (_Areceber.ID <= 0 OrElse _Areceber.ID = 0) Then

            Dim achou As Boolean = False
            Dim _obj As ObterRelacaoContasAReceberDao = Nothing
            Dim _Dt_ As DataTable

            _obj = New ObterRelacaoContasAReceberDao

            With _obj

                ' This existence check runs only for document-only requests. Its remaining
                ' arguments are fixed defaults, and any returned row lets the delete proceed.
                _Dt_ = .ObterRelacaoContasAReceber(0, "", _Areceber.Doc.Trim, Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "S", "S", "", "", "", 0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)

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


                ' vSql has three rows, but only rows 0 and 1 are filled. Row 2 stays Nothing and
                ' compares equal to "" in the loop below, so it is skipped.
                Dim vSql(2, 1) As Object, _count As Integer, m_where As Object, FiltroBase As String

                _count = 0
                m_where = ""

                vSql(0, 0) = "Doc Like "
                If _Areceber.Doc.Trim <> "" Then
                    vSql(0, 1) = "@Doc"
                    ' Appending % gives a prefix match. Doc "123" removes every AReceber row whose
                    ' Doc starts with "123".
                    .Parameters.Add("@Doc", OleDbType.Char).Value = _Areceber.Doc.Trim + "%"
                Else
                    vSql(0, 1) = ""
                End If

                ' When an ID is given, the Doc placeholder is blanked so the WHERE clause uses the
                ' ID only.
                If _Areceber.ID > 0 Then vSql(0, 1) = ""


                vSql(1, 0) = "ID="
                If _Areceber.ID > 0 Then
                    vSql(1, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Char).Value = _Areceber.ID
                Else
                    vSql(1, 1) = ""
                End If

                For i = 0 To 2

                    If vSql(i, 1) <> "" Then
                        _count += 1
                        m_where = m_where & vSql(i, 0) & vSql(i, 1) & " And "
                    End If

                Next
                If m_where.ToString <> "" Then
                    ' Cutting five characters strips the final " And ". "Doc Like @Doc And "
                    ' becomes "WHERE Doc Like @Doc".
                    m_where = "WHERE " & Left(m_where, Len(m_where) - 5)

                End If

                ' This is a backstop against a delete without WHERE. The exception is caught
                ' below, the transaction is rolled back, and the message is rethrown.
                If m_where.ToString = "" AndAlso _count <= 0 Then
                    'Apenas uma proteção...se não for informado nenhum parâmetro o delete não será 
                    'realizado
                    _retorno = False
                    Throw New Exception("Nenhum Valor foi fornecido para que o documento seja DELETADO." & vbNewLine & _
                                        "Não Iremos Prosseguir com a Exclusão.")

                End If

                FiltroBase = "Delete  from AReceber " & m_where


                .CommandText = FiltroBase

                .Transaction = _transacao
                .ExecuteNonQuery()

                .Parameters.Clear()
                ' Commit happens only after ExecuteNonQuery succeeds; the method returns True even
                ' if zero rows matched.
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
