' Updates one CX_BANCO row, chosen by the ID of the entity held in _CX_BANCO, inside a
' ReadCommitted transaction. AlterarCX_Banco pairs each column name with a "?" placeholder only
' when the matching entity field carries a usable value, and adds the OleDb parameter at that same
' moment. It then joins the filled pairs into the SET clause and runs the statement. The caller
' must assign _CX_BANCO before calling. Conectar opens the work and Desconectar is called in the
' Finally block, which also releases the transaction and command.
Imports Loguin.DAL
Imports System.Data.OleDb
Imports Solar.Core
Imports System.Windows.Forms
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao

Public Class AlterarCX_BancoDao
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Source of the new column values; it must be assigned before AlterarCX_Banco runs, since
    ''' every field is read directly with no check on the entity itself.
    ''' </summary>
    Public _CX_BANCO As CX_BANCO
    ''' <summary>
    ''' Created with the instance and disposed at the end of AlterarCX_Banco, so each update needs a
    ''' new instance.
    ''' </summary>
    Private Command As New OleDb.OleDbCommand

    ''' <summary>
    ''' Returns True only after the UPDATE commits; on any failure it rolls back and throws, so it
    ''' never returns False.
    ''' </summary>
    Public Function AlterarCX_Banco() As Boolean
        Dim _result As Boolean = False

        Try
            'Abrindo Conexo
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = Loguin.DAL.Conexao.connection

            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                Dim _strComando As String = ""
                ' Each row holds a column prefix such as "CBco=" in slot 0 and either "?" or "" in
                ' slot 1; rows 0 to 18 are filled, while rows 19 and 20 stay unset and add nothing
                ' to the SET clause.
                Dim _arrParam(20, 1)
                Dim _Totro As Integer = 0
                Dim _strNomeColuna = ""
                Dim _valor = ""


                ' OleDb binds "?" parameters by position, so the AddWithValue calls must happen in
                ' the same row order in which the loop below reads the array; a new column needs
                ' the next free row and its parameter added in that same place.
                _arrParam(0, 0) = "CBco="
                ' Fields that are zero, blank, not a date or Nothing leave their column unchanged
                ' instead of clearing it, so this method cannot set those columns to 0 or to blank
                ' text.
                If Val(_CX_BANCO.CBco) > 0 Then
                    _arrParam(0, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.CBco)
                Else
                    _arrParam(0, 1) = ""
                End If

                _arrParam(1, 0) = "Natu="
                If _CX_BANCO.Natu.Trim <> "" Then
                    _arrParam(1, 1) = "?"
                    ' The value is trimmed and cut to the column width, so a Natu of " Credito "
                    ' is sent as "C".
                    .Parameters.AddWithValue("?", Left(_CX_BANCO.Natu.ToString.Trim, 1))
                Else
                    _arrParam(1, 1) = ""
                End If

                _arrParam(2, 0) = "Venda="
                If _CX_BANCO.Venda.Trim <> "" Then
                    _arrParam(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_BANCO.Venda.ToString.Trim, 15))
                Else
                    _arrParam(2, 1) = ""
                End If

                _arrParam(3, 0) = "Origem="
                If _CX_BANCO.Origem.Trim <> "" Then
                    _arrParam(3, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_BANCO.Origem.ToString.Trim, 15))
                Else
                    _arrParam(3, 1) = ""
                End If

                _arrParam(4, 0) = "DOC="
                If _CX_BANCO.Doc.Trim <> "" Then
                    _arrParam(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_BANCO.Doc.ToString.Trim, 50))
                Else
                    _arrParam(4, 1) = ""
                End If

                _arrParam(5, 0) = "DMov="
                If IsDate(_CX_BANCO.DMov) Then
                    _arrParam(5, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.DMov)
                Else
                    _arrParam(5, 1) = ""
                End If

                _arrParam(6, 0) = "DEmis="
                If IsDate(_CX_BANCO.DEmis) Then
                    _arrParam(6, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.DEmis)
                Else
                    _arrParam(6, 1) = ""
                End If

                _arrParam(7, 0) = "DVenc="
                If IsDate(_CX_BANCO.DVenc) Then
                    _arrParam(7, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.DVenc)
                Else
                    _arrParam(7, 1) = ""
                End If

                _arrParam(8, 0) = "DComp="
                ' Unlike the other dates, DComp is always written: a value IsDate rejects stores
                ' NULL, and this also guarantees that the SET clause is never empty.
                If IsDate(_CX_BANCO.DComp) Then
                    _arrParam(8, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.DComp)
                Else
                    _arrParam(8, 1) = "?"
                    .Parameters.AddWithValue("?", DBNull.Value)
                End If


                _arrParam(9, 0) = "Debito="
                If _CX_BANCO.Debito > 0 Then
                    _arrParam(9, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.Debito)
                Else
                    _arrParam(9, 1) = ""
                End If

                _arrParam(10, 0) = "Valor="
                If _CX_BANCO.Valor > 0 Then
                    _arrParam(10, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.Valor)
                Else
                    _arrParam(10, 1) = ""
                End If

                _arrParam(11, 0) = "Credito="
                If _CX_BANCO.Credito > 0 Then
                    _arrParam(11, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.Credito)
                Else
                    _arrParam(11, 1) = ""
                End If

                _arrParam(12, 0) = "COrigem="
                If _CX_BANCO.COrigem > 0 Then
                    _arrParam(12, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.COrigem)
                Else
                    _arrParam(12, 1) = ""
                End If

                _arrParam(13, 0) = "NOrigem="
                If _CX_BANCO.NOrigem.Trim <> "" Then
                    _arrParam(13, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_BANCO.NOrigem.ToString.Trim, 100))
                Else
                    _arrParam(13, 1) = ""
                End If

                _arrParam(14, 0) = "CDestino="
                If _CX_BANCO.CDestino > 0 Then
                    _arrParam(14, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.CDestino)
                Else
                    _arrParam(14, 1) = ""
                End If

                _arrParam(15, 0) = "NDestino="
                If _CX_BANCO.NDestino.Trim <> "" Then
                    _arrParam(15, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_BANCO.NDestino.ToString.Trim, 100))
                Else
                    _arrParam(15, 1) = ""
                End If

                _arrParam(16, 0) = "OBS="
                If _CX_BANCO.OBS.Trim <> "" Then
                    _arrParam(16, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.OBS.ToString.Trim)
                Else
                    _arrParam(16, 1) = ""
                End If

                _arrParam(17, 0) = "CConta="
                If _CX_BANCO.CConta > 0 Then
                    _arrParam(17, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.CConta)
                Else
                    _arrParam(17, 1) = ""
                End If

                _arrParam(18, 0) = "Desab="
                If _CX_BANCO.Desab IsNot Nothing Then
                    _arrParam(18, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.Desab)
                Else
                    _arrParam(18, 1) = ""
                End If

                ' Builds "col=?," for every row holding a placeholder; for example, rows 0 and 1
                ' give "CBco=?,Natu=?,".
                For i As Integer = 0 To 20
                    If _arrParam(i, 1) <> "" Then
                        _valor = _valor & _arrParam(i, 0) & _arrParam(i, 1) & ","
                    End If
                Next

                Dim Tam As Integer
                ' With "CBco=?,Natu=?," the length is 14, Tam is 13, and Left drops the trailing
                ' comma, leaving "CBco=?,Natu=?".
                Tam = _valor.ToString.Length() - 1
                If Right(_valor, 1) = "," Then
                    _valor = Left(_valor, Tam)
                End If
                ' ID is joined into the text rather than passed as a parameter, so the parameter
                ' list holds only the SET values, in order.
                _strComando = "UPDATE CX_BANCO SET " & _valor & " Where id=" & _CX_BANCO.ID
                .CommandText = _strComando

                ' The command must carry the pending transaction, because OleDb will not execute a
                ' command on a connection with an open transaction unless that transaction is
                ' assigned to it.
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' The row count from ExecuteNonQuery is ignored, so an ID that matches no row still
            ' commits and returns True.
            _transacao.Commit()

            _result = True

            ' Returning from inside Try still runs the Finally block before the caller receives
            ' True.
            Return _result

            'return true se transação executada com sucesso

        Catch ex As Exception

            ' Undoes the update. The exception is then rethrown as a plain Exception carrying only
            ' the original message, so callers lose the original type and stack trace.
            _transacao.Rollback()

            Throw New Exception(ex.Message)

        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing 'anular
            End If

            ' Command is disposed and set to Nothing here, which is why an instance serves a
            ' single call.
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            'Coletor de lixo
            GC.Collect()
            'Fechando Conexo
            Desconectar()

        End Try

    End Function

End Class
