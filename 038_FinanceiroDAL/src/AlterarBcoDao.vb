' Updates the BCO row whose CBCo equals _Bco.CBco, writing only the columns of the Bco object that
' carry a value. AlterarBco follows the same flow as the ARECEBER update: connect, begin a
' read-committed transaction, and record each column either as "Column=?" with a positional
' parameter or as skipped. It then joins the recorded columns into a SET list, appends the CBCo
' key parameter last, executes and commits. The caller must assign _Bco first. Failures are rolled
' back and rethrown, and Finally disposes the transaction and command and disconnects.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class AlterarBcoDao
    ''' <summary>
    ''' Exists only for the duration of one AlterarBco call and is reset to Nothing in Finally.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Must be assigned before AlterarBco. Its text properties are trimmed without a Nothing check,
    ''' so none of them may be Nothing.
    ''' </summary>
    Public _Bco As Bco
    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so each instance handles a single AlterarBco call.
    ''' </summary>
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Returns True once the update commits. On any error it rolls back and throws instead of
    ''' returning False.
    ''' </summary>
    Public Function AlterarBco() As Boolean

        Dim _ok As Boolean = False

        Try
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim StrSQL As String = ""
                ' Rows 0 to 23 are filled. The bound of 24 adds a 25th row that stays unset, and
                ' the join loop walks all 25 rows.
                Dim arrayCampoValor(24, 1) As Object

                Dim i As Integer = 0
                Dim strCampos As Object = ""
                Dim StrValor As Object = ""

                '//////////////CBco
                arrayCampoValor(0, 0) = "CBco="
                ' Val turns CBco into a number, and only positive codes are written. Because CBco
                ' is also the WHERE key, the SET then assigns the key the same value it is
                ' filtered on.
                If Val(_Bco.CBco) <= 0 Then
                    arrayCampoValor(0, 1) = ""
                Else
                    arrayCampoValor(0, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.CBco)
                End If

                '//////////////NBco
                arrayCampoValor(1, 0) = "NBco="
                ' Text columns are skipped when blank after Trim and are otherwise written
                ' trimmed, with no length cut.
                If _Bco.NBco.Trim = "" Then
                    arrayCampoValor(1, 1) = ""
                Else
                    arrayCampoValor(1, 1) = "?"

                    .Parameters.AddWithValue("?", _Bco.NBco.ToString.Trim)
                End If

                '//////////////Agencia
                arrayCampoValor(2, 0) = "Agencia="
                If _Bco.Agencia.Trim = "" Then
                    arrayCampoValor(2, 1) = ""
                Else
                    arrayCampoValor(2, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.Agencia.ToString.Trim)
                End If

                '//////////////UF
                arrayCampoValor(3, 0) = "UF="
                If _Bco.UF.Trim = "" Then
                    arrayCampoValor(3, 1) = ""
                Else
                    arrayCampoValor(3, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.UF.ToString.Trim)
                End If

                '//////////////Cid
                arrayCampoValor(4, 0) = "Cid="
                If _Bco.Cid.Trim = "" Then
                    arrayCampoValor(4, 1) = ""
                Else
                    arrayCampoValor(4, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.Cid.ToString.Trim)
                End If

                '//////////////Fone
                arrayCampoValor(5, 0) = "Fone="
                If _Bco.Fone.Trim = "" Then
                    arrayCampoValor(5, 1) = ""
                Else
                    arrayCampoValor(5, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.Fone.ToString.Trim)
                End If

                '//////////////CCor
                arrayCampoValor(6, 0) = "CCor="
                If _Bco.CCor.Trim = "" Then
                    arrayCampoValor(6, 1) = ""
                Else
                    arrayCampoValor(6, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.CCor.ToString.Trim)
                End If

                '//////////////Correntista
                arrayCampoValor(7, 0) = "Correntista="
                If _Bco.Correntista.Trim = "" Then
                    arrayCampoValor(7, 1) = ""
                Else
                    arrayCampoValor(7, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.Correntista.ToString.Trim)
                End If

                '//////////////Normal
                arrayCampoValor(8, 0) = "Normal="
                ' Normal, Desab and Homol are tested only for Nothing, so any non-Nothing value is
                ' written.
                If _Bco.Normal Is Nothing Then
                    arrayCampoValor(8, 1) = ""
                Else
                    arrayCampoValor(8, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.Normal)
                End If


                '//////////////Printer
                arrayCampoValor(9, 0) = "Printer="
                If _Bco.Printer.Trim = "" Then
                    arrayCampoValor(9, 1) = ""
                Else
                    arrayCampoValor(9, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.Printer.ToString.Trim)
                End If

                '//////////////Desab
                arrayCampoValor(10, 0) = "Desab="
                If _Bco.Desab Is Nothing Then
                    arrayCampoValor(10, 1) = ""
                Else
                    arrayCampoValor(10, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.Desab)

                End If

                '//////////////CCorrentista
                arrayCampoValor(11, 0) = "CCorrentista="
                ' CCorrentista uses the same positive-only rule as CBco, so zero cannot be written
                ' through this method.
                If Val(_Bco.CCorrentista) <= 0 Then
                    arrayCampoValor(11, 1) = ""
                Else
                    arrayCampoValor(11, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.CCorrentista)
                End If

                '//////////////Carteira
                arrayCampoValor(12, 0) = "Carteira="
                If _Bco.Carteira.Trim = "" Then
                    arrayCampoValor(12, 1) = ""
                Else
                    arrayCampoValor(12, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.Carteira.ToString.Trim)
                End If

                '//////////////seqBanco
                arrayCampoValor(13, 0) = "seqBanco="
                If _Bco.seqBanco.Trim = "" Then
                    arrayCampoValor(13, 1) = ""
                Else
                    arrayCampoValor(13, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.seqBanco.ToString.Trim)
                End If

                '//////////////PostoCop
                arrayCampoValor(14, 0) = "PostoCop="
                If _Bco.PostoCop.Trim = "" Then
                    arrayCampoValor(14, 1) = ""
                Else
                    arrayCampoValor(14, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.PostoCop.ToString.Trim)
                End If

                '//////////////TipoCobranca
                arrayCampoValor(15, 0) = "TipoCobranca="
                If _Bco.TipoCobranca.Trim = "" Then
                    arrayCampoValor(15, 1) = ""
                Else
                    arrayCampoValor(15, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.TipoCobranca.ToString.Trim)
                End If
                '//////////////TipoCarteira
                arrayCampoValor(16, 0) = "TipoCarteira="
                If _Bco.TipoCarteira.Trim = "" Then
                    arrayCampoValor(16, 1) = ""
                Else
                    arrayCampoValor(16, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.TipoCarteira.ToString.Trim)
                End If

                '//////////////Filler1
                arrayCampoValor(17, 0) = "Filler1="
                If _Bco.Filler1.Trim = "" Then
                    arrayCampoValor(17, 1) = ""
                Else
                    arrayCampoValor(17, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.Filler1.ToString.Trim)
                End If

                '//////////////Filler2
                arrayCampoValor(18, 0) = "Filler2="
                If _Bco.Filler2.Trim = "" Then
                    arrayCampoValor(18, 1) = ""
                Else
                    arrayCampoValor(18, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.Filler2.ToString.Trim)
                End If

                '//////////////Homol
                arrayCampoValor(19, 0) = "Homol="
                If _Bco.Homol Is Nothing Then
                    arrayCampoValor(19, 1) = ""
                Else
                    arrayCampoValor(19, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.Homol)
                End If

                '//////////////digAg
                arrayCampoValor(20, 0) = "digAg="
                If _Bco.digAg.Trim = "" Then
                    arrayCampoValor(20, 1) = ""
                Else
                    arrayCampoValor(20, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.digAg.ToString.Trim)
                End If

                '//////////////digCC
                arrayCampoValor(21, 0) = "digCC="
                If _Bco.digCC.Trim = "" Then
                    arrayCampoValor(21, 1) = ""
                Else
                    arrayCampoValor(21, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.digCC.ToString.Trim)
                End If

                '//////////////Id
                arrayCampoValor(22, 0) = "Id="
                ' Id is treated as text and is only another SET column here; the row is still
                ' chosen by CBCo.
                If _Bco.Id.Trim = "" Then
                    arrayCampoValor(22, 1) = ""
                Else
                    arrayCampoValor(22, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.Id.ToString.Trim)
                End If

                '//////////////seqLocal
                arrayCampoValor(23, 0) = "seqLocal="
                If _Bco.seqLocal.Trim = "" Then
                    arrayCampoValor(23, 1) = ""
                Else
                    arrayCampoValor(23, 1) = "?"
                    .Parameters.AddWithValue("?", _Bco.seqLocal.ToString.Trim)
                End If

                ' Concatenates the recorded rows in index order, so the "?" markers line up with
                ' the parameters added above. For example, CBco 3 with only NBco and UF filled
                ' gives "CBco=?,NBco=?,UF=?,".
                For i = 0 To 24
                    If arrayCampoValor(i, 1) <> "" Then
                        strCampos = strCampos & arrayCampoValor(i, 0) & arrayCampoValor(i, 1) & ","
                    End If
                Next
                ' Drops the single trailing comma, so the 19-character list in that example
                ' becomes 18 characters.
                Dim tamanho As Integer = strCampos.ToString.Length - 1
                If Right(strCampos, 1) = "," Then
                    strCampos = Left(strCampos, tamanho)
                End If

                ' The key parameter is added after every SET parameter because its marker is the
                ' last "?" in the statement. It is added whatever the value of CBco.
                StrSQL = "UPDATE BCO SET " & strCampos & " Where CBCo=?"
                .Parameters.AddWithValue("?", _Bco.CBco)

                .CommandText = StrSQL
                .Transaction = _transacao
                ' The affected row count is not read, so an unmatched CBCo still commits and
                ' returns True.
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            _transacao.Commit()

            _ok = True
            Return _ok

        Catch ex As Exception
            ' Null check covers errors raised before BeginTransaction has produced a transaction.
            If _transacao IsNot Nothing Then
                _transacao.Rollback()
            End If
            ' Rethrows with the message only, dropping the original exception type and stack
            ' trace.
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' Releasing the command here means this instance cannot be used for another update.
            If Command IsNot Nothing Then
                'Método responsável por liberar da memória os objetos apartir das suas referências.
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            ' Disconnects only after the transaction and command have been disposed.
            Desconectar()
        End Try

    End Function

End Class
