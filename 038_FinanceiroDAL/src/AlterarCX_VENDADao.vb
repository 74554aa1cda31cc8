' Runs one UPDATE on the CX_CAIXA table from the public _CX_CAIXA object, inside a ReadCommitted
' transaction on the shared Loguin.DAL.Conexao connection. Each property is tested in turn: one
' that carries a value gets a "?" placeholder and an OleDb parameter, and any other is left out,
' so only supplied columns change. The placeholders are joined into a SET list, and the WHERE
' clause is chosen from _CX_CAIXA.Id and the optional TIPO argument. The caller must assign
' _CX_CAIXA before calling. The command is disposed at the end, so each instance serves one
' update.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao

Public Class AlterarCX_VENDADao
    ''' <summary>
    ''' Lives from BeginTransaction until the Finally block disposes it and sets it back to Nothing.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Must be assigned by the caller before AlterarCX_CAIXA runs, because every SET value and
    ''' every WHERE key is read from it.
    ''' </summary>
    Public _CX_CAIXA As CX_CAIXA
    ''' <summary>
    ''' Created with the instance and disposed and set to Nothing in the Finally block, so each
    ''' instance of this class serves a single update.
    ''' </summary>
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Returns True once the update commits, and on any failure it rolls back and throws, so it
    ''' never returns False. TIPO only matters when _CX_CAIXA.Id is zero or less, where it adds a
    ''' TIPO filter to the date match.
    ''' </summary>
    Public Function AlterarCX_CAIXA(Optional TIPO As String = "") As Boolean
        Dim bolRetorno As Boolean = False

        Try
            Loguin.DAL.Conexao.Conectar()
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Loguin.DAL.Conexao.connection

            '  comando para Pessoas
            With Command
                .Connection = Loguin.DAL.Conexao.connection
                .CommandType = CommandType.Text
                Dim strSQL = ""

                ' Each row holds the column text in column 0 and either "?" or "" in column 1.
                ' Only rows 0 to 23 are filled, and a row whose column 1 is empty is skipped when
                ' the SET list is built.
                Dim vetCampos(,) As Object = New Object(24, 1) {}
                Dim intContiCampos = 0
                Dim strCampos As Object = ""
                Dim strCampos2 As Object = ""

                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(0, 0) = "Origem1="
                ' OleDb binds "?" placeholders by position, not by name, so parameters must be
                ' added in the same order their columns appear in the SET list; the rows are
                ' filled and later read in index order, which keeps the two aligned. A Nothing
                ' string property throws on Trim, and the Catch turns that into a rollback.
                If _CX_CAIXA.Origem1.Trim <> "" Then
                    vetCampos(0, 1) = "?"
                    ' The text is trimmed and cut to 100 characters, so a 120-character Origem1
                    ' sends only its first 100.
                    .Parameters.AddWithValue("?", Left(_CX_CAIXA.Origem1.Trim, 100))
                Else
                    vetCampos(0, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(1, 0) = "CCliFor="
                ' Numeric keys are written only when positive, so zero or a negative value leaves
                ' the column unchanged.
                If _CX_CAIXA.CCliFor > 0 Then
                    vetCampos(1, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.CCliFor)
                Else
                    vetCampos(1, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(2, 0) = "Doc="
                If _CX_CAIXA.Doc.Trim <> "" Then
                    vetCampos(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CAIXA.Doc.Trim, 100))
                Else
                    vetCampos(2, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(3, 0) = "DEmis="
                ' IsDate is False for an empty nullable date, so DEmis is set only when it holds a
                ' value.
                If IsDate(_CX_CAIXA.DEmis) Then
                    vetCampos(3, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.DEmis)
                Else
                    vetCampos(3, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(4, 0) = "Natu="
                If _CX_CAIXA.Natu.Trim <> "" Then
                    vetCampos(4, 1) = "?"
                    ' Natu is reduced to its first character.
                    .Parameters.AddWithValue("?", Left(_CX_CAIXA.Natu.Trim, 1))
                Else
                    vetCampos(4, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(5, 0) = "Debito="
                ' Nullable amounts are written whenever they have a value, zero included, unlike
                ' Valor below, which must be positive.
                If _CX_CAIXA.Debito.HasValue Then
                    vetCampos(5, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.Debito)
                Else
                    vetCampos(5, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(6, 0) = "Valor="
                If _CX_CAIXA.Valor > 0 Then
                    vetCampos(6, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.Valor)
                Else
                    vetCampos(6, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(7, 0) = "Credito="
                If _CX_CAIXA.Credito.HasValue Then
                    vetCampos(7, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.Credito)
                Else
                    vetCampos(7, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(8, 0) = "OBS="
                If _CX_CAIXA.OBS.Trim <> "" Then
                    vetCampos(8, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.OBS.Trim)
                Else
                    vetCampos(8, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(9, 0) = "Desab="
                ' Desab is always included, so the SET list is never empty, whatever the other
                ' properties hold.
                vetCampos(9, 1) = "?"
                .Parameters.AddWithValue("?", _CX_CAIXA.Desab)
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(10, 0) = "SaldoDisponivelEncerramento="
                If _CX_CAIXA.SaldoDisponivelEncerramento.HasValue Then
                    vetCampos(10, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.SaldoDisponivelEncerramento)
                Else
                    vetCampos(10, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(11, 0) = "SaldoTotalEncerramento="
                If _CX_CAIXA.SaldoTotalEncerramento.HasValue Then
                    vetCampos(11, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.SaldoTotalEncerramento)
                Else
                    vetCampos(11, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(12, 0) = "SaldoAbertura="
                If _CX_CAIXA.SaldoAbertura.HasValue Then
                    vetCampos(12, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.SaldoAbertura)
                Else
                    vetCampos(12, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(13, 0) = "Status="
                If _CX_CAIXA.Status.Trim <> "" Then
                    vetCampos(13, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CAIXA.Status.Trim, 50))
                Else
                    vetCampos(13, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(14, 0) = "CUsuario="
                If _CX_CAIXA.CUsuario > 0 Then
                    vetCampos(14, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.CUsuario)
                Else
                    vetCampos(14, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(15, 0) = "Forma="
                If _CX_CAIXA.Forma.Trim <> "" Then
                    vetCampos(15, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CAIXA.Forma.Trim, 20))
                Else
                    vetCampos(15, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(16, 0) = "Tipo="
                If _CX_CAIXA.Tipo.Trim <> "" Then
                    vetCampos(16, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_CAIXA.Tipo.Trim, 20))
                Else
                    vetCampos(16, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(17, 0) = "CDestino="
                If _CX_CAIXA.CDestino > 0 Then
                    vetCampos(17, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.CDestino)
                Else
                    vetCampos(17, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(18, 0) = "CCx="
                If _CX_CAIXA.CCx > 0 Then
                    vetCampos(18, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.CCx)
                Else
                    vetCampos(18, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(19, 0) = "HMOv="
                If _CX_CAIXA.HMOv.Trim <> "" Then
                    vetCampos(19, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.HMOv.Trim)
                Else
                    vetCampos(19, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(20, 0) = "DMOv="
                If IsDate(_CX_CAIXA.DMOv) Then
                    vetCampos(20, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.DMOv)
                Else
                    vetCampos(20, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(21, 0) = "DComp="
                If IsDate(_CX_CAIXA.DComp) Then
                    vetCampos(21, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.DComp)
                Else
                    vetCampos(21, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(22, 0) = "DVenc="
                If IsDate(_CX_CAIXA.DVenc) Then
                    vetCampos(22, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.DVenc)
                Else
                    vetCampos(22, 1) = ""
                End If
                '//////////////////////////////////////////////////////////////////////////////////
                vetCampos(23, 0) = "CCOnta="
                ' Val is used only for the test, and the unconverted CCOnta is what gets sent, so
                ' the column is written only when CCOnta reads as a positive number.
                If Val(_CX_CAIXA.CCOnta) > 0 Then
                    vetCampos(23, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_CAIXA.CCOnta)
                Else
                    vetCampos(23, 1) = ""
                End If

                '######################################################################################
                For intContar As Integer = 0 To 24
                    ' This builds "column=?," for each included row in index order; for example,
                    ' when only Doc and Desab apply, the result is "Doc=?,Desab=?,".
                    If vetCampos(intContar, 1) <> "" Then
                        strCampos = strCampos & vetCampos(intContar, 0) & vetCampos(intContar, 1) & ","
                    End If
                Next
                '######################################################################################
                Dim LenstrCampos As Integer = strCampos.ToString.Length - 1
                ' This drops the final comma: "Doc=?,Desab=?," has length 14, so LenstrCampos is
                ' 13 and Left keeps "Doc=?,Desab=?".
                If Right(strCampos, 1) = "," Then
                    strCampos = Left(strCampos, LenstrCampos)
                End If
                '######################################################################################
                If _CX_CAIXA.Id > 0 Then
                    If _CX_CAIXA.Id = 999999 Then
                        If _CX_CAIXA.CCliFor > 0 Then
                            ' CCliFor is concatenated into the text, while Origem1 goes through a
                            ' placeholder that comes after all SET placeholders, so its parameter
                            ' is added last. The untrimmed Origem1 is used here, unlike the
                            ' trimmed, 100-character SET value.
                            strSQL = "UPDATE CX_CAIXA SET " & strCampos & " Where Origem1=? and CClifor=" & _CX_CAIXA.CCliFor & ""
                            .Parameters.AddWithValue("?", _CX_CAIXA.Origem1)
                        Else
                            '#Local#
                            Dim xData As String = ""
                            ' FormatDateTime turns DMOv into a short-date string, and the
                            ' assignment converts it back to DateTime, which leaves only the date
                            ' part. The round trip relies on the current culture reading its own
                            ' short-date format. DMOv.Value throws when DMOv is empty, and the
                            ' Catch then rolls back.
                            Dim dat As DateTime = FormatDateTime(_CX_CAIXA.DMOv.Value, DateFormat.ShortDate)
                            ' Convert to the format to SQL Server accepets 
                            xData = "#" & dat.ToString("MM/dd/yyyy") & "#"
                            strSQL = "UPDATE CX_CAIXA SET " & strCampos & " Where Origem1=? and DMov=" & xData & ""
                            .Parameters.AddWithValue("?", _CX_CAIXA.Origem1)
                        End If
                    Else
                        strSQL = "UPDATE CX_CAIXA SET " & strCampos & " Where ID=" & _CX_CAIXA.Id & ""
                    End If
                Else
                    If TIPO.Trim = "" Then
                        '#Local#
                        If _CX_CAIXA.DMOv.HasValue Then
                            Dim xData As String = ""
                            Dim dat As DateTime = FormatDateTime(_CX_CAIXA.DMOv.Value, DateFormat.ShortDate)
                            ' Convert to the format to SQL Server accepets 
                            xData = "#" & dat.ToString("MM/dd/yyyy") & "#"
                            ' With no positive Id and no TIPO, every CX_CAIXA row on that date
                            ' receives the SET values.
                            strSQL = "UPDATE CX_CAIXA SET " & strCampos & " Where DMov=" & xData & ""
                        End If
                    Else
                        '#Local#
                        If _CX_CAIXA.DMOv.HasValue Then
                            Dim xData As String = ""
                            Dim dat As DateTime = FormatDateTime(_CX_CAIXA.DMOv.Value, DateFormat.ShortDate)
                            ' Convert to the format to SQL Server accepets 
                            xData = "#" & dat.ToString("MM/dd/yyyy") & "#"
                            strSQL = "UPDATE CX_CAIXA SET " & strCampos & " Where TIPO=? and DMov=" & xData & ""
                            ' TIPO fills the last placeholder, so its parameter is added after all
                            ' the SET parameters.
                            .Parameters.AddWithValue("?", TIPO.Trim)
                        End If
                    End If
                End If
                '######################################################################################

                .CommandText = strSQL
                ' A command run on a connection with an open local transaction must be enlisted in
                ' it, or OleDb refuses to execute it.
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            '  Efetiva as transações e fecha a conexão com o banco de dados
            _transacao.Commit()
            ' Retorna verdadeiro
            Return True
        Catch ex As Exception
            ' Desfaz a transação caso ocorrer uma exceção
            _transacao.Rollback()
            ' Only the message is kept, so callers receive a plain Exception without the original
            ' exception type or stack trace.
            Throw New Exception(ex.Message)
            ' Mensagem de erro
        Finally
            ' Libera a Memória
            ' Desfaz a transação
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' Libera a memória
            GC.Collect()
            ' Desconectar do banco de dados
            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function

End Class
