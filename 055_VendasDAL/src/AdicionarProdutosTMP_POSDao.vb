' Inserts one row into TMP_POS from the object held in the public _ES_PRODUTO field, which must be
' set before the call. Each column is included only when its value passes a test: non-blank text,
' a positive number or a value that is not Nothing. Text values are cut to fixed lengths before
' binding. The column list, the "?" list and the positional parameters are built in lockstep, and
' one INSERT then runs in its own transaction. That transaction is committed, or rolled back with
' the error rethrown, and Finally disposes the transaction and command and disconnects.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarProdutosTMP_POSDao

    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' Doc, NProd, Ref, Un and Cid are read with .Trim, so they must not be Nothing when
    ''' AdicionarProdutosTMP_POS runs.
    ''' </summary>
    Public _ES_PRODUTO As TMP_POS
    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so each instance serves one insert.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand
    Public Function AdicionarProdutosTMP_POS() As Boolean
        AdicionarProdutosTMP_POS = False
        Try
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim sql As String = ""
                ' Seventeen rows, of which 0 to 15 are filled. Row 16 stays Nothing and the join
                ' loops skip it, because VB compares Nothing as equal to "".
                Dim fields(16, 1) As Object
                Dim i As Integer = 0
                Dim campos As Object = ""
                Dim valores As Object = ""

                fields(0, 0) = "Doc"

                If _ES_PRODUTO.Doc.Trim <> "" Then
                    fields(0, 1) = "?"
                    ' Doc is trimmed and then cut to 50 characters, so " PED01 " binds as "PED01".
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.Doc.Trim, 50))
                Else
                    fields(0, 1) = ""
                End If

                fields(1, 0) = "NProd"

                If _ES_PRODUTO.NProd.Trim <> "" Then
                    fields(1, 1) = "?"
                    ' The blank test uses the trimmed value, but the bound value is only cut to 50
                    ' characters, so surrounding spaces are kept.
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.NProd, 50))
                Else
                    fields(1, 1) = ""
                End If

                fields(2, 0) = "CTec"

                ' Columns tested with IsNot Nothing are written for any value that exists, with no
                ' range check.
                If _ES_PRODUTO.CTEC IsNot Nothing Then
                    fields(2, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.CTEC)
                Else
                    fields(2, 1) = ""
                End If

                fields(3, 0) = "CProd"

                ' A code of zero or below leaves CProd out of the INSERT.
                If _ES_PRODUTO.CProd > 0 Then
                    fields(3, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.CProd)
                Else
                    fields(3, 1) = ""
                End If

                fields(4, 0) = "Ref"

                If _ES_PRODUTO.Ref.Trim <> "" Then
                    fields(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.Ref.ToString.Trim, 20))
                Else
                    fields(4, 1) = ""
                End If

                fields(5, 0) = "Un"

                If _ES_PRODUTO.Un.Trim <> "" Then
                    fields(5, 1) = "?"
                    ' Units are cut to two characters, so "UND" binds as "UN".
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.Un, 2))
                Else
                    fields(5, 1) = ""
                End If

                fields(6, 0) = "Quant"

                If _ES_PRODUTO.Quant > 0 Then
                    fields(6, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.Quant)
                Else
                    fields(6, 1) = ""
                End If

                fields(7, 0) = "CUn"

                ' CUn passes through ToString before the blank test. The bound value is the first
                ' two characters of that text.
                If _ES_PRODUTO.CUn.ToString.Trim <> "" Then
                    fields(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.CUn.ToString, 2))
                Else
                    fields(7, 1) = ""
                End If

                fields(8, 0) = "VUn1"

                ' VUn2 and VTot are written whenever they are not Nothing, but VUn1 must be
                ' positive; zero leaves the column out.
                If _ES_PRODUTO.VUn1 > 0 Then
                    fields(8, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VUn1)
                Else
                    fields(8, 1) = ""
                End If

                fields(9, 0) = "VUn2"

                If _ES_PRODUTO.VUn2 IsNot Nothing Then
                    fields(9, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VUn2)
                Else
                    fields(9, 1) = ""
                End If

                fields(10, 0) = "VTot"

                If _ES_PRODUTO.VTot IsNot Nothing Then
                    fields(10, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.VTot)
                Else
                    fields(10, 1) = ""
                End If

                fields(11, 0) = "ADesc"

                If _ES_PRODUTO.ADesc IsNot Nothing Then
                    fields(11, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.ADesc)
                Else
                    fields(11, 1) = ""
                End If

                fields(12, 0) = "chkEdit"

                If _ES_PRODUTO.chkEdit IsNot Nothing Then
                    fields(12, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.chkEdit)
                Else
                    fields(12, 1) = ""
                End If

                fields(13, 0) = "Cid"

                If _ES_PRODUTO.Cid.Trim <> "" Then
                    fields(13, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_ES_PRODUTO.Cid.Trim, 50))
                Else
                    fields(13, 1) = ""
                End If

                fields(14, 0) = "Desab"

                If _ES_PRODUTO.Desab IsNot Nothing Then
                    fields(14, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.Desab)
                Else
                    fields(14, 1) = ""
                End If

                fields(15, 0) = "Atend"

                If _ES_PRODUTO.Atend IsNot Nothing Then
                    fields(15, 1) = "?"
                    .Parameters.AddWithValue("?", _ES_PRODUTO.Atend)
                Else
                    fields(15, 1) = ""
                End If

                ' Example: with only Doc, NProd and Quant set, campos becomes "Doc,NProd,Quant"
                ' and valores "?,?,?", matching the three parameters bound in that order.
                For i = 0 To 16
                    If fields(i, 1) <> "" Then campos &= fields(i, 0) & ","
                Next
                Dim pos As Integer = campos.ToString.Length - 1
                If Right(campos, 1) = "," Then campos = Left(campos, pos)

                For i = 0 To 16
                    If fields(i, 1) <> "" Then valores &= fields(i, 1) & ","
                Next
                pos = valores.ToString.Length - 1
                If Right(valores, 1) = "," Then valores = Left(valores, pos)

                sql = "INSERT  INTO  TMP_POS  (" & campos & ")" & " VALUES (" & valores & ")"

                .CommandText = sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            _transacao.Commit()
            _retvalor = True
            Return True
        Catch ex As Exception
            ' Undoes the uncommitted INSERT before the error is passed on.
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
End Class
