' Inserts one PARCELA row from the public _Parcela entity inside a transaction. For each field
' that holds a value, it adds a positional "?" parameter and a matching entry in a name/marker
' table. Two loops turn the marked rows into the column list and the VALUES list. Any failure
' rolls back and rethrows the message.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports GENERIC.BLL
Imports Loguin.DAL

Public Class AdicionarParcelasDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False


    Public _Parcela As PARCELA

    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so each instance performs one insert.
    ''' </summary>
    Dim Command As OleDbCommand = New OleDbCommand

    ''' <summary>
    ''' Returns True after commit. Failures throw, so False is never returned.
    ''' </summary>
    Public Function AdicionarParcelas() As Boolean
        Dim erro As Boolean = False
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
            End With


            'pacela


            Dim sql As String = ""
            ' Rows 0 to 5. Row 5 is never assigned, and the loops skip it like an empty marker.
            Dim intCampos(5, 1)

            Dim icamposquery As Integer = 0
            Dim campos = ""
            Dim valores = ""

            intCampos(0, 0) = "DOC"
            If _Parcela.Doc.Trim <> "" Then
                intCampos(0, 1) = "?"
                ' Trimmed, then cut to 12 characters; Doc and Origem must not be Nothing, since
                ' Trim is called directly.
                Command.Parameters.AddWithValue("?", Left(_Parcela.Doc.Trim, 12))
            Else
                intCampos(0, 1) = ""
            End If
            intCampos(1, 0) = "DVenc"
            If IsDate(_Parcela.DVenc) Then
                intCampos(1, 1) = "?"
                Command.Parameters.AddWithValue("?", _Parcela.DVenc)
            Else
                intCampos(1, 1) = ""
            End If
            intCampos(2, 0) = "Valor"
            ' A zero or negative Valor leaves the column out.
            If _Parcela.Valor > 0 Then
                intCampos(2, 1) = "?"
                Command.Parameters.AddWithValue("?", _Parcela.Valor)
            Else
                intCampos(2, 1) = ""
            End If

            intCampos(3, 0) = "Origem"
            If _Parcela.Origem.Trim <> "" Then
                intCampos(3, 1) = "?"
                ' Trimmed, then cut to 10 characters.
                Command.Parameters.AddWithValue("?", Left(_Parcela.Origem.Trim, 10))
            Else
                intCampos(3, 1) = ""
            End If

            intCampos(4, 0) = "Desab"
            ' Desab is always bound, so the lists are never empty. Example: with only Doc and
            ' Desab set, the lists are "DOC,Desab" and "?,?".
            intCampos(4, 1) = "?"
            Command.Parameters.AddWithValue("?", _Parcela.Desab)

            For i As Integer = 0 To 5
                If intCampos(i, 1) <> "" Then
                    campos = campos & intCampos(i, 0) & ","
                End If
            Next
            icamposquery = campos.ToString.Length - 1
            If Right(campos, 1) = "," Then
                campos = Left(campos, icamposquery)
            End If


            For i As Integer = 0 To 5
                If intCampos(i, 1) <> "" Then
                    valores = valores & intCampos(i, 1) & ","
                End If
            Next
            icamposquery = valores.ToString.Length - 1
            If Right(valores, 1) = "," Then
                valores = Left(valores, icamposquery)
            End If
            'FIM

            sql = "INSERT  INTO  PARCELA " & " (" & campos & ")" & " VALUES (" & valores & ")"

            Command.CommandText = sql
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()

            _transacao.Commit()
            _retvalor = True
            erro = True
            Return erro
        Catch ex As Exception
            _transacao.Rollback()
            ' Only the message survives; the exception type, inner exception and stack trace are
            ' dropped.
            Throw New System.Exception(ex.Message)
        Finally
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            ' Closes the connection from Conectar after the transaction and command are released.
            Desconectar()
        End Try

    End Function


End Class
