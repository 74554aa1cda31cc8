' Inserts one receivable record into the ARECEBER table, built from the AReceber entity the caller
' assigns to _Areceber. Each column counts as present or absent by its own test: non-blank text, a
' value above zero, a valid date or a nullable with a value. A present column gets a "?"
' placeholder and a positional OleDb parameter. Column names and placeholders are assembled into a
' single INSERT. The INSERT runs inside a ReadCommitted transaction on the shared
' Conexao.connection, which is committed, or rolled back and rethrown. Finally always disposes the
' transaction and command and calls Conexao.Desconectar.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Data.Odbc
Imports Loguin.DAL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core


Public Class AdicionarAReceberDao
    ''' <summary>
    ''' Holds the transaction for one call only; Finally disposes it and resets it to Nothing
    ''' whether the insert succeeded or failed.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    ''' <summary>
    ''' Must be assigned before AdicionarAReceber is called. The string properties read below are
    ''' each trimmed, so a Nothing in any of them raises NullReferenceException, which lands in
    ''' Catch and rolls back.
    ''' </summary>
    Public _Areceber As AReceber
    ''' <summary>
    ''' Created once with the instance and set to Nothing in Finally, so one instance serves a
    ''' single insert; create a new AdicionarAReceberDao for each record.
    ''' </summary>
    Dim Command As OleDbCommand = New OleDbCommand
    ''' <summary>
    ''' Returns True after a commit; on any failure it rethrows instead of returning False, so
    ''' callers must catch exceptions rather than test the result.
    ''' </summary>
    Function AdicionarAReceber() As Boolean

        Try

            Call Conexao.Conectar()

            ' The single INSERT below runs under this transaction, so it is either committed after
            ' ExecuteNonQuery or undone in Catch.
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim Comand As String = ""

                ' The bounds (32, 1) give 33 rows. Column 0 holds the column name and column 1
                ' holds "?" when the value is sent or "" when it is omitted. The fields fill rows
                ' 0 to 31; row 32 stays Nothing, which compares equal to "" in the loops below and
                ' is skipped.
                Dim ArrayValidaNulo(, ) As Object = New Object(32, 1) {}
                Dim Cont As Integer = 0
                Dim strNomeCampos As Object = ""
                Dim strValores As Object = ""

                ' Each field follows the same pattern: write the name at row Cont, and add a
                ' parameter only when the value counts as present. OleDb binds "?" by position, so
                ' parameters must be added in row order. When adding or moving a column, keep the
                ' row, the parameter and the array size in step.
                ArrayValidaNulo(Cont, 0) = "Origem1"
                If _Areceber.Origem1.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    ' Left caps the text at the column width, e.g. a 120-character Origem1 is sent
                    ' as its first 100 characters.
                    .Parameters.AddWithValue("?", Left(_Areceber.Origem1.Trim, 100))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Origem2"
                If _Areceber.Origem2.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.Origem2.Trim, 100))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "NNumero"
                If _Areceber.NNumero.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.NNumero.Trim, 50))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "CCliFor"
                ' Numeric fields are sent only when greater than zero; zero or a negative value
                ' leaves the column out of the INSERT, so the table's default or NULL applies.
                If _Areceber.CCliFor > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.CCliFor)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "NCliFor"
                If _Areceber.NCliFor.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.NCliFor.Trim, 100))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Forma"
                If _Areceber.Forma > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.Forma)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "CLocal"
                If _Areceber.CLocal > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.CLocal)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "CConta"
                If _Areceber.CConta > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.CConta)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "CMoeda"
                If _Areceber.CMoeda > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.CMoeda)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Bco"
                If _Areceber.Bco.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.Bco.Trim, 10))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "TDoc"
                If _Areceber.TDoc.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.TDoc.Trim, 10))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Doc"
                If _Areceber.Doc.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.Doc.Trim, 100))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "DMov"
                ' Date fields are sent only when IsDate accepts the value; otherwise the column is
                ' left out.
                If IsDate(_Areceber.DMov) Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.DMov)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "DEmis"
                If IsDate(_Areceber.DEmis) Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.DEmis)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "DVenc"
                If IsDate(_Areceber.DVenc) Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.DVenc)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "DDesc"
                If IsDate(_Areceber.DDesc) Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.DDesc)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Valor"
                ' A Valor of 0 is omitted, e.g. Valor 0 with Saldo 150 sends Saldo but not Valor.
                If _Areceber.Valor > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.Valor)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Saldo"
                If _Areceber.Saldo > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.Saldo)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Obs1"
                If _Areceber.Obs1.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    ' Obs1 is trimmed but, unlike the other text fields, not truncated.
                    .Parameters.AddWithValue("?", _Areceber.Obs1.Trim)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "CVend"
                If _Areceber.CVend > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.CVend)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "CCusto"
                If _Areceber.CCusto > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.CCusto)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "COutro"
                If _Areceber.COutro > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.COutro)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "CF"
                If _Areceber.CF.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.CF.Trim, 50))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "NF"
                If _Areceber.NF.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.NF.Trim, 50))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "CPR"
                If _Areceber.CPR.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.CPR.Trim, 10))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "CCob"
                If _Areceber.CCob.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Areceber.CCob.Trim, 50))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Desab"
                ' Desab is sent unconditionally, so the column list is never empty and the INSERT
                ' always has at least one column.
                ArrayValidaNulo(Cont, 1) = "?"
                .Parameters.AddWithValue("?", _Areceber.Desab)
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Juro"
                If _Areceber.Juro > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.Juro)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "multa"
                If _Areceber.multa > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.multa)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "iDesc"
                If _Areceber.iDesc > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.iDesc)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "AIGPM"
                ' AIGPM and IGPM are tested with HasValue, so a value of 0 is still sent, unlike
                ' the "> 0" numeric fields.
                If _Areceber.AIGPM.HasValue Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.AIGPM)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "IGPM"
                If _Areceber.IGPM.HasValue Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _Areceber.IGPM)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If

                Dim i As Integer
                ' Builds a comma-separated list of the columns marked "?", in row order, which
                ' matches the order the parameters were added.
                For i = 0 To 32
                    If ArrayValidaNulo(i, 1) <> "" Then strNomeCampos = strNomeCampos & ArrayValidaNulo(i, 0) & ","
                Next
                ' Trims the trailing comma, e.g. "Origem1,Valor,Desab," has length 20, so Left
                ' keeps the first 19 characters.
                i = strNomeCampos.ToString.Length - 1
                If Right(strNomeCampos, 1) = "," Then strNomeCampos = Left(strNomeCampos, i)

                Dim t As Integer
                For t = 0 To 32
                    ' Walks the same rows in the same order, giving one "?" per listed column.
                    If ArrayValidaNulo(t, 1) <> "" Then strValores = strValores & ArrayValidaNulo(t, 1) & ","
                Next
                i = strValores.ToString.Length - 1
                If Right(strValores, 1) = "," Then strValores = Left(strValores, i)
                ' With only Origem1, Valor and Desab present this yields INSERT INTO ARECEBER
                ' (Origem1,Valor,Desab) VALUES (?,?,?).
                Comand = "INSERT  INTO  ARECEBER  (" & strNomeCampos & ")" & " VALUES (" & strValores & ")"


                .CommandText = Comand
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' Reached only after ExecuteNonQuery succeeds.
            _transacao.Commit()
            Me._retvalor = True

            Return True

        Catch ex As Exception
            ' The rethrow wraps only the message in a new Exception, so callers lose the original
            ' exception type and stack trace.
            Call _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally

            If _transacao IsNot Nothing Then _transacao.Dispose() : _transacao = Nothing
            If Me.Command IsNot Nothing Then
                Me.Command.Cancel()
                Me.Command.Dispose()
                Me.Command = Nothing
            End If
            GC.Collect()
            ' Runs last, after the transaction and command have been released.
            Call Conexao.Desconectar()
        End Try

    End Function

End Class
