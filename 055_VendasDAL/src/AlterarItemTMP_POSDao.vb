' Updates one TMP_POS row, matched by ID and Doc, and sets only the columns whose values on the
' _TMP_POS entity are present. It uses the same array of fragments and positional markers as the
' ES_PRODUTO update. The caller assigns _TMP_POS and then calls AlterarItemTMP_POS once. The
' statement runs in a ReadCommitted transaction on the connection held by Conexao. The Finally
' block releases the command, the transaction and the connection, so each instance handles one
' update.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class AlterarItemTMP_POSDao

    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Must be assigned before the call. Doc is read with Trim, so it must not be Nothing.
    ''' </summary>
    Public _TMP_POS As Key.Entidades.TMP_POS
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Returns True on commit. Any failure is rethrown as a new Exception, so False is never
    ''' returned.
    ''' </summary>
    Public Function AlterarItemTMP_POS(ByVal ID As Integer) As Boolean

        Dim _flag As Boolean = False
        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text

                Dim _Select As String = ""
                ' Rows 0 to 17. Rows 14 and 17 are never assigned and stay Nothing, so the join
                ' loop skips them.
                Dim _values(,) As Object = New Object(17, 1) {}
                Dim i As Integer = 0
                Dim _text As Object = ""
                Dim _teste As Object = ""

                _values(0, 0) = "Doc="
                If _TMP_POS.Doc.Trim <> "" Then
                    _values(0, 1) = "?"
                    ' The parameter order must follow the row order, because OleDb fills the "?"
                    ' markers by position.
                    .Parameters.AddWithValue("?", Left(_TMP_POS.Doc.Trim, 50))
                Else
                    _values(0, 1) = ""
                End If

                _values(1, 0) = "CProd="
                If _TMP_POS.CProd <> Nothing Then
                    _values(1, 1) = "?"
                    .Parameters.AddWithValue("?", _TMP_POS.CProd)
                Else
                    _values(1, 1) = ""
                End If

                _values(2, 0) = "NProd="
                ' NProd, Ref, Un and Cid are tested without Trim, so a whitespace-only value
                ' passes the test. A Nothing string compares equal to "" in VB and is left out.
                If _TMP_POS.NProd <> "" Then
                    _values(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_TMP_POS.NProd.Trim, 50))
                Else
                    _values(2, 1) = ""
                End If

                _values(3, 0) = "Ref="
                If _TMP_POS.Ref <> "" Then
                    _values(3, 1) = "?"
                    ' Ref is trimmed and limited to 20 characters here, while the ES_PRODUTO
                    ' update sends Ref at full length.
                    .Parameters.AddWithValue("?", Left(_TMP_POS.Ref.Trim, 20))
                Else
                    _values(3, 1) = ""
                End If

                _values(4, 0) = "Un="
                If _TMP_POS.Un <> "" Then
                    _values(4, 1) = "?"
                    ' Un is cut to 2 characters without trimming, so leading spaces count toward
                    ' the limit.
                    .Parameters.AddWithValue("?", Left(_TMP_POS.Un, 2))
                Else
                    _values(4, 1) = ""
                End If

                _values(5, 0) = "Quant="
                ' Nullable fields are sent only when set. Unset ones leave their column as it is.
                If _TMP_POS.Quant.HasValue Then
                    _values(5, 1) = "?"
                    .Parameters.AddWithValue("?", _TMP_POS.Quant)
                Else
                    _values(5, 1) = ""
                End If

                _values(6, 0) = "CUn="
                If _TMP_POS.CUn.HasValue Then
                    _values(6, 1) = "?"
                    .Parameters.AddWithValue("?", _TMP_POS.CUn)
                Else
                    _values(6, 1) = ""
                End If

                _values(7, 0) = "VUn1="
                If _TMP_POS.VUn1.HasValue Then
                    _values(7, 1) = "?"
                    .Parameters.AddWithValue("?", _TMP_POS.VUn1)
                Else
                    _values(7, 1) = ""
                End If

                _values(8, 0) = "VUn2="
                If _TMP_POS.VUn2.HasValue Then
                    _values(8, 1) = "?"
                    .Parameters.AddWithValue("?", _TMP_POS.VUn2)
                Else
                    _values(8, 1) = ""
                End If

                _values(9, 0) = "VTot="
                If _TMP_POS.VTot.HasValue Then
                    _values(9, 1) = "?"
                    .Parameters.AddWithValue("?", _TMP_POS.VTot)
                Else
                    _values(9, 1) = ""
                End If

                _values(10, 0) = "ADesc="
                If _TMP_POS.ADesc.HasValue Then
                    _values(10, 1) = "?"
                    .Parameters.AddWithValue("?", _TMP_POS.ADesc)
                Else
                    _values(10, 1) = ""
                End If

                _values(11, 0) = "chkEdit="
                If _TMP_POS.chkEdit.HasValue Then
                    _values(11, 1) = "?"
                    .Parameters.AddWithValue("?", _TMP_POS.chkEdit)
                Else
                    _values(11, 1) = ""
                End If

                _values(12, 0) = "Cid="
                If _TMP_POS.Cid <> "" Then
                    _values(12, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_TMP_POS.Cid.Trim, 50))
                Else
                    _values(12, 1) = ""
                End If

                _values(13, 0) = "Desab="
                If _TMP_POS.Desab.HasValue Then
                    _values(13, 1) = "?"
                    .Parameters.AddWithValue("?", _TMP_POS.Desab)
                Else
                    _values(13, 1) = ""
                End If

                _values(15, 0) = "Atend="
                If _TMP_POS.Atend.HasValue Then
                    _values(15, 1) = "?"
                    .Parameters.AddWithValue("?", _TMP_POS.Atend)
                Else
                    _values(15, 1) = ""
                End If

                _values(16, 0) = "CTEC="
                If _TMP_POS.CTEC.HasValue Then
                    _values(16, 1) = "?"
                    .Parameters.AddWithValue("?", _TMP_POS.CTEC)
                Else
                    _values(16, 1) = ""
                End If

                ' Ascending row order matches the order of the AddWithValue calls above, which
                ' keeps each "?" bound to its value.
                For i = 0 To _values.GetUpperBound(0)
                    If _values(i, 1) <> "" Then
                        _text += _values(i, 0) & _values(i, 1) & ","
                    End If
                Next

                Dim _posicao As Integer = _text.ToString.Length - 1
                Dim _marcador As String = Right(_text, 1)
                ' Removes the trailing comma left by the join loop. An empty _text stays empty.
                If _marcador = "," Then

                    _text = Left(_text, _posicao)

                End If


                ' Example: with Doc and Quant set and ID 3, the text is "UPDATE TMP_POS Set
                ' Doc=?,Quant=? Where ID= 3 and DOC=?". The Doc parameter appended next fills the
                ' last marker.
                _Select = "UPDATE TMP_POS Set " & _text & " Where ID= " & ID & " and DOC=?"
                .Parameters.AddWithValue("?", _TMP_POS.Doc.ToString.Trim)
                .CommandText = _Select
                .Transaction = _transacao
                ' The number of affected rows is not checked. A missing row still leads to Commit
                ' and a True result.
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _flag = True
            Return _flag
        Catch ex As Exception
            ' Rollback undoes the update. The rethrown Exception keeps only the message.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' Disposing Command and setting it to Nothing means a new instance is needed for the
            ' next update.
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function
End Class
