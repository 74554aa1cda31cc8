' Updates one ARECEBER row from the AReceber object held in _Areceber, writing only the columns
' whose values are filled in. AlterarAReceber connects, begins a read-committed transaction, and
' fills a two-column table of "Column=" prefixes and "?" markers. At the same time it adds each
' value to the command's positional parameter list, in the same order. The filled rows are joined
' into the SET list, and a WHERE clause keyed on ID, on Doc and CCliFor, or on Doc alone is
' appended with its own parameters. The statement then runs inside the transaction. The caller
' must assign _Areceber first, and the Finally block tears down the transaction, the command and
' the connection.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class AlterarAReceberDao
    ''' <summary>
    ''' Lives for one call only: it is begun after Conectar, committed or rolled back, then disposed
    ''' and reset to Nothing in Finally.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Must be assigned before AlterarAReceber runs. Its string properties are trimmed without a
    ''' Nothing check, so none of them may be Nothing.
    ''' </summary>
    Public _Areceber As AReceber
    ''' <summary>
    ''' Created once per instance, then disposed and set to Nothing in Finally, so an instance
    ''' serves a single AlterarAReceber call.
    ''' </summary>
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Returns True when the update commits. Any failure is rolled back and rethrown, so the
    ''' function never returns False.
    ''' </summary>
    Public Function AlterarAReceber() As Boolean

        Dim _ok As Boolean = False

        Try
            Conectar()

            ' The transaction is begun on the connection that Conectar prepares, and is attached
            ' to the command just before ExecuteNonQuery.
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim StrSQL As String = ""
                ' Rows 0 to 31 each hold a column prefix in column 0 and either "?" or an empty
                ' marker in column 1. The bound of 32 gives 33 rows, and row 32 is never filled.
                Dim arrayCampoValor(32, 1) As Object

                Dim i As Integer = 0
                Dim strCampos As Object = ""
                Dim StrValor As Object = ""

                '//////////////origem1
                arrayCampoValor(0, 0) = "Origem1="
                ' Every field follows one pattern. A blank, non-positive, non-date or Nothing
                ' value leaves column 1 empty, so the column is left out of the SET list and keeps
                ' its stored value. Otherwise "?" is recorded and the value is added as a
                ' parameter. OleDb binds "?" markers by position, so parameters must be added in
                ' the same row order the join loop reads them.
                If _Areceber.Origem1.Trim = "" Then
                    arrayCampoValor(0, 1) = ""
                Else
                    arrayCampoValor(0, 1) = "?"
                    ' Left cuts the trimmed text to at most 100 characters; for example, a
                    ' 120-character origin keeps only its first 100.
                    .Parameters.AddWithValue("?", Left(_Areceber.Origem1.Trim, 100))
                End If

                '//////////////origem2
                arrayCampoValor(1, 0) = "Origem2="
                If _Areceber.Origem2.Trim = "" Then
                    arrayCampoValor(1, 1) = ""
                Else
                    arrayCampoValor(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.Origem2.Trim, 100))
                End If

                '//////////////NNumero
                arrayCampoValor(2, 0) = "NNumero="
                If _Areceber.NNumero.Trim = "" Then
                    arrayCampoValor(2, 1) = ""
                Else
                    arrayCampoValor(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.NNumero.Trim, 50))
                End If

                '//////////////CCliFor
                arrayCampoValor(3, 0) = "CCliFor="
                ' Numeric codes are written only when above zero, so this method cannot set
                ' CCliFor or the other numeric columns to zero or a negative number.
                If _Areceber.CCliFor <= 0 Then
                    arrayCampoValor(3, 1) = ""
                Else
                    arrayCampoValor(3, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.CCliFor)
                End If

                '//////////////NCliFor
                arrayCampoValor(4, 0) = "NCliFor="
                If _Areceber.NCliFor.Trim = "" Then
                    arrayCampoValor(4, 1) = ""
                Else
                    arrayCampoValor(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.NCliFor.Trim, 100))
                End If

                '//////////////Forma
                arrayCampoValor(5, 0) = "Forma="
                If _Areceber.Forma <= 0 Then
                    arrayCampoValor(5, 1) = ""
                Else
                    arrayCampoValor(5, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.Forma)
                End If

                '//////////////CLocal
                arrayCampoValor(6, 0) = "CLocal="
                If _Areceber.CLocal <= 0 Then
                    arrayCampoValor(6, 1) = ""
                Else
                    arrayCampoValor(6, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.CLocal)
                End If

                '//////////////CConta
                arrayCampoValor(7, 0) = "CConta="
                If _Areceber.CConta <= 0 Then
                    arrayCampoValor(7, 1) = ""
                Else
                    arrayCampoValor(7, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.CConta)
                End If

                '//////////////CMoeda
                arrayCampoValor(8, 0) = "CMoeda="
                If _Areceber.CMoeda <= 0 Then
                    arrayCampoValor(8, 1) = ""
                Else
                    arrayCampoValor(8, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.CMoeda)
                End If

                '//////////////Bco
                arrayCampoValor(9, 0) = "Bco="
                If _Areceber.Bco.Trim = "" Then
                    arrayCampoValor(9, 1) = ""
                Else
                    arrayCampoValor(9, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.Bco.Trim, 10))
                End If

                '//////////////TDoc
                arrayCampoValor(10, 0) = "TDoc="
                If _Areceber.TDoc.Trim = "" Then
                    arrayCampoValor(10, 1) = ""
                Else
                    arrayCampoValor(10, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.TDoc.Trim, 10))
                End If

                '//////////////Doc
                arrayCampoValor(11, 0) = "Doc="
                If _Areceber.Doc.Trim = "" Then
                    arrayCampoValor(11, 1) = ""
                Else
                    arrayCampoValor(11, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.Doc.Trim, 100))
                End If

                '//////////////DMov
                arrayCampoValor(12, 0) = "DMov="
                ' A date is written only when IsDate accepts the value, and the value is then
                ' handed to AddWithValue as it is.
                If IsDate(_Areceber.DMov) = False Then
                    arrayCampoValor(12, 1) = ""
                Else
                    arrayCampoValor(12, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.DMov)
                End If

                '//////////////DEmis
                arrayCampoValor(13, 0) = "DEmis="
                If IsDate(_Areceber.DEmis) = False Then
                    arrayCampoValor(13, 1) = ""
                Else
                    arrayCampoValor(13, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.DEmis)
                End If

                '//////////////DVenc
                arrayCampoValor(14, 0) = "DVenc="
                If IsDate(_Areceber.DVenc) = False Then
                    arrayCampoValor(14, 1) = ""
                Else
                    arrayCampoValor(14, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.DVenc)
                End If

                '//////////////DDesc
                arrayCampoValor(15, 0) = "DDesc="
                If IsDate(_Areceber.DDesc) = False Then
                    arrayCampoValor(15, 1) = ""
                Else
                    arrayCampoValor(15, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.DDesc)
                End If

                '//////////////Valor
                arrayCampoValor(16, 0) = "Valor="
                ' Valor and Saldo follow the same above-zero rule, so a zero amount is never
                ' written here and the column keeps its previous value.
                If _Areceber.Valor <= 0 Then
                    arrayCampoValor(16, 1) = ""
                Else
                    arrayCampoValor(16, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.Valor)
                End If

                '//////////////Saldo
                arrayCampoValor(17, 0) = "Saldo="
                If _Areceber.Saldo <= 0 Then
                    arrayCampoValor(17, 1) = ""
                Else
                    arrayCampoValor(17, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.Saldo)
                End If

                '//////////////Obs1
                arrayCampoValor(18, 0) = "Obs1="
                If _Areceber.Obs1.Trim = "" Then
                    arrayCampoValor(18, 1) = ""
                Else
                    arrayCampoValor(18, 1) = "?"
                    ' Obs1 is trimmed but, unlike the other text fields, not cut to a maximum
                    ' length.
                    .Parameters.AddWithValue("?", _Areceber.Obs1.Trim)
                End If

                '//////////////CVend
                arrayCampoValor(19, 0) = "CVend="
                If _Areceber.CVend <= 0 Then
                    arrayCampoValor(19, 1) = ""
                Else
                    arrayCampoValor(19, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.CVend)
                End If

                '//////////////CCusto
                arrayCampoValor(20, 0) = "CCusto="
                If _Areceber.CCusto <= 0 Then
                    arrayCampoValor(20, 1) = ""
                Else
                    arrayCampoValor(20, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.CCusto)
                End If

                '//////////////COutro
                arrayCampoValor(21, 0) = "COutro="
                If _Areceber.COutro <= 0 Then
                    arrayCampoValor(21, 1) = ""
                Else
                    arrayCampoValor(21, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.COutro)
                End If

                '//////////////CF
                arrayCampoValor(22, 0) = "CF="
                If _Areceber.CF.Trim = "" Then
                    arrayCampoValor(22, 1) = ""
                Else
                    arrayCampoValor(22, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.CF.Trim, 50))
                End If

                '//////////////NF
                arrayCampoValor(23, 0) = "NF="
                If _Areceber.NF.Trim = "" Then
                    arrayCampoValor(23, 1) = ""
                Else
                    arrayCampoValor(23, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.NF.Trim, 50))
                End If

                '//////////////CPR
                arrayCampoValor(24, 0) = "CPR="
                If _Areceber.CPR.Trim = "" Then
                    arrayCampoValor(24, 1) = ""
                Else
                    arrayCampoValor(24, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.CPR.Trim, 10))
                End If

                '//////////////CCob
                arrayCampoValor(25, 0) = "CCob="
                If _Areceber.CCob.Trim = "" Then
                    arrayCampoValor(25, 1) = ""
                Else
                    arrayCampoValor(25, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.CCob.Trim, 50))
                End If

                '//////////////Desab
                arrayCampoValor(26, 0) = "Desab="
                ' Desab is the one column written unconditionally, so the SET list always has at
                ' least one entry.
                arrayCampoValor(26, 1) = "?"
                .Parameters.AddWithValue("?", _Areceber.Desab)

                '//////////////Juro
                arrayCampoValor(27, 0) = "Juro="
                If _Areceber.Juro <= 0 Then
                    arrayCampoValor(27, 1) = ""
                Else
                    arrayCampoValor(27, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.Juro)
                End If

                '//////////////multa
                arrayCampoValor(28, 0) = "multa="
                If _Areceber.multa <= 0 Then
                    arrayCampoValor(28, 1) = ""
                Else
                    arrayCampoValor(28, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.multa)
                End If

                '//////////////iDesc
                arrayCampoValor(29, 0) = "iDesc="
                If _Areceber.iDesc <= 0 Then
                    arrayCampoValor(29, 1) = ""
                Else
                    arrayCampoValor(29, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.iDesc)
                End If

                '//////////////AIGPM
                arrayCampoValor(30, 0) = "AIGPM="
                ' AIGPM and IGPM are tested only for Nothing, so any non-Nothing value is written,
                ' including zero.
                If _Areceber.AIGPM Is Nothing Then
                    arrayCampoValor(30, 1) = ""
                Else
                    arrayCampoValor(30, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.AIGPM)
                End If

                '//////////////IGPM
                arrayCampoValor(31, 0) = "IGPM="
                If _Areceber.IGPM Is Nothing Then
                    arrayCampoValor(31, 1) = ""
                Else
                    arrayCampoValor(31, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.IGPM)
                End If

                ' Joins the filled rows in index order. For example, Origem1 "ABC", CCliFor 5 and
                ' the always-present Desab give "Origem1=?,CCliFor=?,Desab=?,", matching the
                ' parameter order Origem1, CCliFor, Desab.
                For i = 0 To 32
                    If arrayCampoValor(i, 1) <> "" Then
                        strCampos = strCampos & arrayCampoValor(i, 0) & arrayCampoValor(i, 1) & ","
                    End If
                Next
                ' tamanho is the length minus one, so Left drops only the trailing comma: the
                ' 28-character example above becomes 27 characters.
                Dim tamanho As Integer = strCampos.ToString.Length - 1
                If Right(strCampos, 1) = "," Then
                    strCampos = Left(strCampos, tamanho)
                End If

                ' The WHERE parameters are added after all SET parameters because their markers
                ' come last in the statement. A positive ID picks the row by ID.
                If Val(_Areceber.ID) > 0 Then
                    StrSQL = "UPDATE ARECEBER SET " & strCampos & " Where ID=?"
                    .Parameters.AddWithValue("?", _Areceber.ID)
                Else
                    ' Without an ID, rows are matched by Doc, narrowed to the client code when
                    ' CCliFor is positive. Either form updates every row that shares the Doc.
                    If Val(_Areceber.CCliFor) > 0 Then
                        StrSQL = "UPDATE ARECEBER SET " & strCampos & " Where DOC=? and ARECEBER.CCLifor = ?"
                        ' The Doc filter value is passed as stored, without the Trim and
                        ' 100-character Left applied to Doc in the SET list.
                        .Parameters.AddWithValue("?", _Areceber.Doc)
                        .Parameters.AddWithValue("?", _Areceber.CCliFor)
                    Else
                        StrSQL = "UPDATE ARECEBER SET " & strCampos & " Where DOC=?"
                        .Parameters.AddWithValue("?", _Areceber.Doc)
                    End If
                End If
                .CommandText = StrSQL
                .Transaction = _transacao
                ' The affected row count is not read, so a statement that matches no row still
                ' commits and returns True.
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' Commit is reached only after ExecuteNonQuery succeeds. Any exception before it goes
            ' to the Catch block.
            _transacao.Commit()

            _ok = True
            Return _ok

        Catch ex As Exception
            ' The check covers failures in Conectar or BeginTransaction, where no transaction
            ' exists yet to roll back.
            If _transacao IsNot Nothing Then
                _transacao.Rollback()
            End If
            ' Only the message is carried into the new exception, so callers lose the original
            ' exception type, inner exception and stack trace.
            Throw New Exception(ex.Message)
        Finally
            ' Runs on both success and failure, after the return value has been set.
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' The command is released here, which is why one instance cannot run a second update.
            If Command IsNot Nothing Then
                'Método responsável por liberar da memória os objetos apartir das suas referências.
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            ' Desconectar comes last, after the transaction and command that used the connection
            ' have been disposed.
            Desconectar()
        End Try

    End Function

End Class
