' Updates one CX_COFRE row, chosen by the ID of the entity in _CX_COFRE, inside a ReadCommitted
' transaction. AlterarCX_Cofre follows the same scheme as AlterarCX_BancoDao. Each column gets a
' "?" placeholder and a positional OleDb parameter only when its field carries a value. The
' placeholders are joined into a SET clause, and the statement runs and commits. The transaction,
' command and connection are then released in Finally. _CX_COFRE must be assigned beforehand.
Imports Loguin.DAL
Imports System.Data.OleDb
Imports Solar.Core
Imports System.Windows.Forms
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao


Public Class AlterarCX_CofreDao
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Supplies the new values; it must be set before the call, because its fields are read
    ''' directly.
    ''' </summary>
    Public _CX_COFRE As CX_COFRE
    ''' <summary>
    ''' Disposed and set to Nothing when AlterarCX_Cofre finishes, so each update needs a new
    ''' instance.
    ''' </summary>
    Private Command As New OleDb.OleDbCommand

    Public Function AlterarCX_Cofre(Optional TIPO As String = "") As Boolean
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
                ' Rows 0 to 10 are filled; row 11 stays unset and is skipped by the loop, so the
                ' number of placeholders matches the number of parameters added.
                Dim _arrParam(11, 1)
                Dim _Totro As Integer = 0
                Dim _strNomeColuna = ""
                Dim _valor = ""


                ' Parameters must be added in row order, because OleDb binds "?" by position and
                ' the loop emits placeholders in that same order.
                _arrParam(0, 0) = "Origem1="
                If _CX_COFRE.Origem1.Trim <> "" Then
                    _arrParam(0, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_COFRE.Origem1.Trim, 50))
                Else
                    _arrParam(0, 1) = ""
                End If

                _arrParam(1, 0) = "CCliFor="
                ' A CCliFor that is zero or negative leaves the column as it was, as do a zero
                ' Valor and blank texts.
                If _CX_COFRE.CCLifor > 0 Then
                    _arrParam(1, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_COFRE.CCLifor)
                Else
                    _arrParam(1, 1) = ""
                End If

                _arrParam(2, 0) = "Origem2="
                If _CX_COFRE.Origem2.Trim <> "" Then
                    _arrParam(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_COFRE.Origem2.Trim, 50))
                Else
                    _arrParam(2, 1) = ""
                End If


                _arrParam(3, 0) = "Dmov="
                If IsDate(_CX_COFRE.DMov) Then
                    _arrParam(3, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_COFRE.DMov)
                Else
                    _arrParam(3, 1) = ""
                End If


                _arrParam(4, 0) = "DC="
                If _CX_COFRE.DC.Trim <> "" Then
                    _arrParam(4, 1) = "?"
                    ' DC is trimmed and cut to a single character, so " Debito" is sent as "D".
                    .Parameters.AddWithValue("?", Left(_CX_COFRE.DC.Trim, 1))
                Else
                    _arrParam(4, 1) = ""
                End If


                _arrParam(5, 0) = "Valor="
                If _CX_COFRE.Valor > 0 Then
                    _arrParam(5, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_COFRE.Valor)
                Else
                    _arrParam(5, 1) = ""
                End If

                _arrParam(6, 0) = "Saldo_ant="
                ' The balances and fechado are sent whenever they are not Nothing, so a value of 0
                ' is still written here, unlike Valor.
                If _CX_COFRE.Saldo_ant IsNot Nothing Then
                    _arrParam(6, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_COFRE.Saldo_ant)
                Else
                    _arrParam(6, 1) = ""
                End If

                _arrParam(7, 0) = "Saldo_Atu="
                If _CX_COFRE.Saldo_Atu IsNot Nothing Then
                    _arrParam(7, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_COFRE.Saldo_Atu)
                Else
                    _arrParam(7, 1) = ""
                End If

                _arrParam(8, 0) = "OBS="
                If _CX_COFRE.OBS.Trim <> "" Then
                    _arrParam(8, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_COFRE.OBS.Trim)
                Else
                    _arrParam(8, 1) = ""
                End If

                _arrParam(9, 0) = "fechado="
                If _CX_COFRE.fechado IsNot Nothing Then
                    _arrParam(9, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_COFRE.fechado)
                Else
                    _arrParam(9, 1) = ""
                End If

                _arrParam(10, 0) = "NClifor="
                If _CX_COFRE.NClifor.Trim <> "" Then
                    _arrParam(10, 1) = "?"
                    ' The value is trimmed and cut to 200 characters before binding.
                    .Parameters.AddWithValue("?", Left(_CX_COFRE.NClifor.Trim, 200))

                Else
                    _arrParam(10, 1) = ""
                End If

                For i As Integer = 0 To 11
                    If _arrParam(i, 1) <> "" Then
                        _valor = _valor & _arrParam(i, 0) & _arrParam(i, 1) & ","
                    End If
                Next

                Dim Tam As Integer
                ' For example, "DC=?,Valor=?," has a length of 13, so Tam is 12 and Left leaves
                ' "DC=?,Valor=?".
                Tam = _valor.ToString.Length() - 1
                If Right(_valor, 1) = "," Then
                    _valor = Left(_valor, Tam)
                End If
                ' ID is placed into the text directly, so only the SET values are parameters.
                _strComando = "UPDATE CX_COFRE SET " & _valor & " Where ID=" & _CX_COFRE.ID
                .CommandText = _strComando

                ' The command must carry the open transaction, or OleDb refuses to execute it.
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' The row count is ignored, so an ID that matches nothing still commits and returns
            ' True.
            _transacao.Commit()

            _result = True

            Return _result


        Catch ex As Exception

            ' Rolls back, then rethrows as a plain Exception that carries only the message.
            _transacao.Rollback()

            Throw New Exception(ex.Message)

        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing 'anular
            End If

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
