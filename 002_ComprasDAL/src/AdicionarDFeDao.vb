' Inserts one DFe row into the DFe table through OleDb, using a transaction on the connection
' opened by Conectar and closed by Desconectar. AdicionarDFe sends only the columns that have a
' usable value. It fills a name/placeholder table, adds the OleDb parameters in the same order,
' and builds the column and VALUES lists from that table. The insert is committed on success. On
' failure it is rolled back and the error is rethrown. The Finally block always disposes the
' transaction and command and then disconnects.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarDFeDao
    ''' <summary>
    ''' Holds the transaction for the current call only. Finally resets it to Nothing, so the Catch
    ''' block rolls back only when BeginTransaction has actually run.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Set to True after a successful commit. Nothing in this class reads it.
    ''' </summary>
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' One command object for the instance. The Finally block of AdicionarDFe cancels it, disposes
    ''' it and sets it to Nothing.
    ''' </summary>
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Returns True when the insert commits. Any failure is rolled back and rethrown as a new
    ''' Exception that carries only the original message, so the function never returns False.
    ''' </summary>
    Public Function AdicionarDFe(ByVal nsu_usado As String,
                                 ByVal chave_acesso As String,
                                 ByVal XMlPath As String,
                                 ByVal DMov As Date,
                                 ByVal ModeloDocumento As String,
                                 ByVal TipoDocumento As String,
                                 ByVal xmlString As String,
                                 ByVal nuvem As Boolean,
                                 ByVal download As Boolean,
                                 ByVal ciencia As Boolean,
                                 ByVal confirma_operacao As Boolean,
                                 ByVal desconhecimento As Boolean,
                                 ByVal operacao_nao_realisada As Boolean,
                                 ByVal minhasnotas As Boolean,
                                 ByVal nNF As String,
                                 ByVal Serie As String,
                                 ByVal Modelo As String,
                                 ByVal IE As String,
                                 ByVal CNPJ As String,
                                 ByVal Valor As Double,
                                 ByVal EMITENTE As String,
                                 ByVal cSitNFe As Integer) As Boolean
        Dim retorno As Boolean = False
        Try
            Conectar()
            ' ReadCommitted transaction that wraps the single INSERT below, so the row is either
            ' fully committed or rolled back.
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim sql As String = ""
                '-------- acrescenta ----------------
                Dim campos(22, 1), sqlcampos, sqlvalor As Object
                Dim lPos As Integer = 0
                sqlcampos = ""
                sqlvalor = ""
                campos(0, 0) = "nsu_usado"
                ' Text fields are trimmed before binding, and a blank or whitespace-only value
                ' leaves the column out entirely. For example, nNF "  123 " is sent as "123",
                ' while Serie "   " drops Serie from both the column list and the values list.
                If nsu_usado.Trim <> "" Then
                    campos(0, 1) = "?"
                    .Parameters.AddWithValue("?", nsu_usado.ToString.Trim)
                Else
                    campos(0, 1) = ""
                End If
                campos(1, 0) = "chave_acesso"
                If chave_acesso.Trim <> "" Then
                    campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", chave_acesso.ToString.Trim)
                Else
                    campos(1, 1) = ""
                End If
                campos(2, 0) = "XMlPath"
                If XMlPath.Trim <> "" Then
                    campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", XMlPath.ToString.Trim)
                Else
                    campos(2, 1) = ""
                End If
                'DMov
                campos(3, 0) = "DMov"
                ' DMov is typed as Date, so IsDate is True here and the date column is always
                ' included.
                If IsDate(DMov) Then
                    campos(3, 1) = "?"
                    .Parameters.AddWithValue("?", DMov)
                Else
                    campos(3, 1) = ""
                End If
                campos(4, 0) = "ModeloDocumento"
                If ModeloDocumento.Trim <> "" Then
                    campos(4, 1) = "?"
                    .Parameters.AddWithValue("?", ModeloDocumento.ToString.Trim)
                Else
                    campos(4, 1) = ""
                End If
                campos(5, 0) = "TipoDocumento"
                If TipoDocumento.Trim <> "" Then
                    campos(5, 1) = "?"
                    .Parameters.AddWithValue("?", TipoDocumento.ToString.Trim)
                Else
                    campos(5, 1) = ""
                End If
                campos(6, 0) = "xmlString"
                If xmlString.Trim <> "" Then
                    campos(6, 1) = "?"
                    .Parameters.AddWithValue("?", xmlString.ToString.Trim)
                Else
                    campos(6, 1) = ""
                End If
                ' The seven Boolean flags are always included, so False is stored explicitly
                ' rather than left to a column default.
                campos(7, 0) = "nuvem"
                campos(7, 1) = "?"
                .Parameters.AddWithValue("?", nuvem)
                campos(8, 0) = "download"
                campos(8, 1) = "?"
                .Parameters.AddWithValue("?", download)
                campos(9, 0) = "ciencia"
                campos(9, 1) = "?"
                .Parameters.AddWithValue("?", ciencia)
                campos(10, 0) = "confirma_operacao"
                campos(10, 1) = "?"
                .Parameters.AddWithValue("?", confirma_operacao)
                campos(11, 0) = "desconhecimento"
                campos(11, 1) = "?"
                .Parameters.AddWithValue("?", desconhecimento)
                campos(12, 0) = "operacao_nao_realisada"
                campos(12, 1) = "?"
                .Parameters.AddWithValue("?", operacao_nao_realisada)
                campos(13, 0) = "minhasnotas"
                campos(13, 1) = "?"
                .Parameters.AddWithValue("?", minhasnotas)
                campos(14, 0) = "nNF"
                If nNF.Trim <> "" Then
                    campos(14, 1) = "?"
                    .Parameters.AddWithValue("?", nNF.ToString.Trim)
                Else
                    campos(14, 1) = ""
                End If
                campos(15, 0) = "Serie"
                If Serie.Trim <> "" Then
                    campos(15, 1) = "?"
                    .Parameters.AddWithValue("?", Serie.ToString.Trim)
                Else
                    campos(15, 1) = ""
                End If
                campos(16, 0) = "Modelo"
                If Modelo.Trim <> "" Then
                    campos(16, 1) = "?"
                    .Parameters.AddWithValue("?", Modelo.ToString.Trim)
                Else
                    campos(16, 1) = ""
                End If
                campos(17, 0) = "IE"
                If IE.Trim <> "" Then
                    campos(17, 1) = "?"
                    .Parameters.AddWithValue("?", IE.ToString.Trim)
                Else
                    campos(17, 1) = ""
                End If
                campos(18, 0) = "CNPJ"
                If CNPJ.Trim <> "" Then
                    campos(18, 1) = "?"
                    .Parameters.AddWithValue("?", CNPJ.ToString.Trim)
                Else
                    campos(18, 1) = ""
                End If
                campos(19, 0) = "EMITENTE"
                If EMITENTE.Trim <> "" Then
                    campos(19, 1) = "?"
                    .Parameters.AddWithValue("?", EMITENTE.ToString.Trim)
                Else
                    campos(19, 1) = ""
                End If
                campos(20, 0) = "Valor"
                ' Valor is sent only when it is greater than zero. A Valor of 150.5 is inserted,
                ' while 0 or a negative amount leaves the column out.
                If Val(Valor) > 0 Then
                    campos(20, 1) = "?"
                    .Parameters.AddWithValue("?", Valor)
                Else
                    campos(20, 1) = ""
                End If
                campos(21, 0) = "cSitNFe"
                ' cSitNFe follows the same rule as Valor: a value of 0 omits the column, and a
                ' value of 1 is inserted.
                If Val(cSitNFe) > 0 Then
                    campos(21, 1) = "?"
                    .Parameters.AddWithValue("?", cSitNFe)
                Else
                    campos(21, 1) = ""
                End If
                ' Collects the names of included columns in row order. Row 22's placeholder is
                ' Nothing, which VB string comparison treats as equal to "", so that row is
                ' skipped.
                For lPos = 0 To 22
                    If campos(lPos, 1) <> "" Then
                        sqlcampos = sqlcampos & campos(lPos, 0) & ","
                    End If
                Next lPos
                ' Strips the trailing comma. For example, "nsu_usado,chave_acesso," has length 23,
                ' so Left keeps the first 22 characters.
                lPos = sqlcampos.ToString.Length - 1
                If Right(sqlcampos, 1) = "," Then
                    sqlcampos = Left(sqlcampos, lPos)
                End If
                'valores
                For lPos = 0 To 22
                    If campos(lPos, 1) <> "" Then
                        sqlvalor = sqlvalor & campos(lPos, 1) & ","
                    End If
                Next lPos
                lPos = sqlvalor.ToString.Length - 1
                If Right(sqlvalor, 1) = "," Then
                    sqlvalor = Left(sqlvalor, lPos)
                End If
                '--------- until aqui -------------

                sql = "INSERT  INTO  DFe  (" & sqlcampos & ")" & " VALUES (" & sqlvalor & ")"
                .CommandText = sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                ' Clears the bound values after execution so they are not carried onto the
                ' command.
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _retvalor = True
            'sucesso
            retorno = True
            Return retorno
        Catch ex As Exception
            ' Rolls back only when a transaction was started. If Conectar or BeginTransaction
            ' failed, _transacao is still Nothing and the rollback is skipped.
            If _transacao IsNot Nothing Then
                _transacao.Rollback()
            End If
            Throw New Exception(ex.Message)
        Finally
            ' Runs on both success and failure. It releases the transaction, then cancels and
            ' disposes the command before disconnecting.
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
