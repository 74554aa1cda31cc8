' Inserts one cash and bank movement into the CX_BANCO table from the CX_BANCO entity the caller
' assigns to _CX_BANCO. A column is sent only when its value is present: non-blank text, a number
' above zero or a nullable date with a value. Sent columns get positional "?" parameters, and
' their names and placeholders form one INSERT. The INSERT runs in a ReadCommitted transaction on
' Conexao.connection, then is committed, or rolled back and rethrown. Finally releases the
' transaction and command and calls Conexao.Desconectar.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Data.Odbc
Imports Loguin.DAL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core


Public Class AdicionarCX_BancoDao
    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    ''' <summary>
    ''' Must be set before AdicionarCX_BANCO is called. Its string properties are trimmed, so a
    ''' Nothing in one of them raises NullReferenceException, which is rolled back in Catch.
    ''' </summary>
    Public _CX_BANCO As CX_BANCO
    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so each instance performs one insert.
    ''' </summary>
    Dim Command As OleDbCommand = New OleDbCommand
    Function AdicionarCX_BANCO() As Boolean

        Try

            Call Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim Comand As String = ""

                ' The bounds (19, 1) give 20 rows. The fields below fill rows 0 to 18; row 19
                ' stays Nothing and is skipped by the "<> """ tests in the loops.
                Dim ArrayValidaNulo(, ) As Object = New Object(19, 1) {}
                Dim Cont As Integer = 0
                Dim strNomeCampos As Object = ""
                Dim strValores As Object = ""

                ' The parameter must be added right after its row is marked "?", because OleDb
                ' matches "?" placeholders to parameters purely by position.
                ArrayValidaNulo(Cont, 0) = "Origem"
                If _CX_BANCO.Origem.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_BANCO.Origem.Trim, 100))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "CDestino"
                If _CX_BANCO.CDestino > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.CDestino)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Doc"
                If _CX_BANCO.Doc.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_BANCO.Doc.Trim, 100))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "DEmis"
                ' The dates here are tested with HasValue rather than IsDate, so any value that is
                ' present is sent.
                If _CX_BANCO.DEmis.HasValue Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.DEmis)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Natu"
                If _CX_BANCO.Natu.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    ' Only the first character of Natu is kept, e.g. a trimmed "Credito" is sent
                    ' as "C".
                    .Parameters.AddWithValue("?", Left(_CX_BANCO.Natu.Trim, 1))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Debito"
                ' Debito, Valor and Credito are each sent only when greater than zero; a zero
                ' amount leaves its column out of the INSERT.
                If _CX_BANCO.Debito > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.Debito)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Valor"
                If _CX_BANCO.Valor > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.Valor)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Credito"
                If _CX_BANCO.Credito > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.Credito)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "OBS"
                If _CX_BANCO.OBS.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    ' OBS is trimmed but not truncated.
                    .Parameters.AddWithValue("?", _CX_BANCO.OBS.Trim)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Desab"
                ' Desab is always sent, which keeps the column list from ever being empty.
                ArrayValidaNulo(Cont, 1) = "?"
                .Parameters.AddWithValue("?", _CX_BANCO.Desab)
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "NDestino"
                If _CX_BANCO.NDestino.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_BANCO.NDestino.Trim, 100))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "COrigem"
                If _CX_BANCO.COrigem > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.COrigem)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "NOrigem"
                If _CX_BANCO.NOrigem.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_BANCO.NOrigem.Trim, 100))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "Venda"
                If _CX_BANCO.Venda.Trim <> "" Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_BANCO.Venda.Trim, 50))
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "CConta"
                If _CX_BANCO.CConta > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.CConta)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "DComp"
                If _CX_BANCO.DComp.HasValue Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.DComp)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "DVenc"
                If _CX_BANCO.DVenc.HasValue Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.DVenc)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "CBco"
                If _CX_BANCO.CBco > 0 Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.CBco)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If
                Cont = Cont + 1
                ArrayValidaNulo(Cont, 0) = "DMov"
                If _CX_BANCO.DMov.HasValue Then
                    ArrayValidaNulo(Cont, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_BANCO.DMov)
                Else
                    ArrayValidaNulo(Cont, 1) = ""
                End If

                Dim i As Integer
                ' Collects the names of the rows marked "?", in the same order the parameters were
                ' added.
                For i = 0 To 19
                    If ArrayValidaNulo(i, 1) <> "" Then strNomeCampos = strNomeCampos & ArrayValidaNulo(i, 0) & ","
                Next
                ' Removes the trailing comma, e.g. "Origem,Valor,Desab," has length 19, so Left
                ' keeps 18 characters.
                i = strNomeCampos.ToString.Length - 1
                If Right(strNomeCampos, 1) = "," Then strNomeCampos = Left(strNomeCampos, i)

                Dim t As Integer
                For t = 0 To 19
                    If ArrayValidaNulo(t, 1) <> "" Then strValores = strValores & ArrayValidaNulo(t, 1) & ","
                Next
                i = strValores.ToString.Length - 1
                If Right(strValores, 1) = "," Then strValores = Left(strValores, i)
                ' With Origem, Valor and Desab present this gives INSERT INTO CX_BANCO
                ' (Origem,Valor,Desab) VALUES (?,?,?).
                Comand = "INSERT  INTO  CX_BANCO  (" & strNomeCampos & ")" & " VALUES (" & strValores & ")"


                .CommandText = Comand
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' Reached only if ExecuteNonQuery did not throw.
            _transacao.Commit()
            Me._retvalor = True

            Return True

        Catch ex As Exception
            ' Only the message survives the rethrow; the original exception type and stack trace
            ' are lost.
            Call _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally

            ' Runs on both paths and frees the transaction and command before disconnecting.
            If _transacao IsNot Nothing Then _transacao.Dispose() : _transacao = Nothing
            If Me.Command IsNot Nothing Then
                Me.Command.Cancel()
                Me.Command.Dispose()
                Me.Command = Nothing
            End If
            GC.Collect()
            Call Conexao.Desconectar()
        End Try

    End Function

End Class
