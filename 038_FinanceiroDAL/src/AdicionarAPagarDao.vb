' Inserts the payable held in the public _Apagar entity into APAGAR inside a ReadCommitted
' transaction, writing only fields that carry a value. The caller must set _Apagar before calling
' AdicionarAPagar. Each field fills one row of a placeholder array with its column name and either
' a "?" marker or an empty string, and its parameter is added at that same moment, so parameter
' order matches marker order for OleDb positional binding. Text fields are trimmed and usually cut
' to a maximum length, numeric fields are kept only when above zero, and missing movement and
' issue dates default to today. Errors roll back and are rethrown with the message only.
Imports Loguin.DAL.Conexao
Imports Key.Entidades
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Public Class AdicionarAPagarDao
    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' Must be assigned before AdicionarAPagar runs. Its text properties are trimmed directly, so a
    ''' Nothing entity or Nothing string throws inside the Try and triggers the rollback.
    ''' </summary>
    Public _Apagar As Key.Entidades.Apagar
    ''' <summary>
    ''' Disposed and cleared in Finally, so each instance handles one insert.
    ''' </summary>
    Private comando As OleDbCommand = New OleDbCommand

    Public Function AdicionarAPagar() As Boolean
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            '-------------------------------------------------
            With comando
                .Connection = connection
                .CommandType = CommandType.Text
                Dim _SQL As String = ""
                ' Rows 0 to 26 are filled below. Row 27 stays Nothing, which compares equal to "",
                ' so both joining loops skip it.
                Dim ArrayPlaceholders(27, 1) As Object
                Dim parameters As Integer = 0

                Dim field As Object = ""
                Dim valor As Object = ""
                '-------------------------------------------------------------------------------------
                ArrayPlaceholders(0, 0) = "Origem1"

                ' Trim runs before Left: "  ABC  " is stored as "ABC", and any trimmed text longer
                ' than 100 characters keeps its first 100.
                If _Apagar.Origem1.Trim() <> "" Then
                    ArrayPlaceholders(0, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Apagar.Origem1.Trim(), 100))
                Else
                    ArrayPlaceholders(0, 1) = ""
                End If
                ArrayPlaceholders(1, 0) = "Origem2"
                If _Apagar.Origem2.Trim() <> "" Then
                    ArrayPlaceholders(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Apagar.Origem2.Trim(), 100))
                Else
                    ArrayPlaceholders(1, 1) = ""
                End If
                '----------------------------------------------------------------------------------
                ArrayPlaceholders(2, 0) = "JuroM"
                ' Numeric fields follow one rule: a value of zero or below leaves the column out
                ' of the INSERT.
                If _Apagar.JuroM > 0 Then
                    ArrayPlaceholders(2, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.JuroM)
                Else
                    ArrayPlaceholders(2, 1) = ""
                End If
                '----------------------------------------------------------------------------------
                ArrayPlaceholders(3, 0) = "CCliFor"
                If _Apagar.CCliFor > 0 Then
                    ArrayPlaceholders(3, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.CCliFor)
                Else
                    ArrayPlaceholders(3, 1) = ""
                End If
                '---------------------------------------------------------------------------------
                ArrayPlaceholders(4, 0) = "NCliFor"
                ' NCliFor keeps at most 50 characters after trimming.
                If _Apagar.NCliFor.Trim() <> "" Then
                    ArrayPlaceholders(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Apagar.NCliFor.Trim(), 50))
                Else
                    ArrayPlaceholders(4, 1) = ""
                End If
                '---------------------------------------------------------------------------------
                ArrayPlaceholders(5, 0) = "Forma"
                If _Apagar IsNot Nothing Then
                    ' Unlike the other fields, Forma is written whenever the entity exists. If Val
                    ' of the entity's value is above zero, that value is sent; otherwise the fixed
                    ' text "160" is sent in its place.
                    If Val(_Apagar.Forma) > 0 Then
                        ArrayPlaceholders(5, 1) = "?"
                        .Parameters.AddWithValue("?", _Apagar.Forma)
                    Else
                        ArrayPlaceholders(5, 1) = "?"
                        .Parameters.AddWithValue("?", "160")
                    End If
                Else
                    ArrayPlaceholders(5, 1) = ""
                End If
                ArrayPlaceholders(6, 0) = "COutro"
                If _Apagar.COutro > 0 Then
                    ArrayPlaceholders(6, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.COutro)
                Else
                    ArrayPlaceholders(6, 1) = ""
                End If
                ArrayPlaceholders(7, 0) = "CConta"
                If _Apagar.CConta > 0 Then
                    ArrayPlaceholders(7, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.CConta)
                Else
                    ArrayPlaceholders(7, 1) = ""
                End If
                ArrayPlaceholders(8, 0) = "CMoeda"
                If _Apagar.CMoeda > 0 Then
                    ArrayPlaceholders(8, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.CMoeda)
                Else
                    ArrayPlaceholders(8, 1) = ""
                End If
                ArrayPlaceholders(9, 0) = "Bco"
                ' Bco and TDoc keep at most 10 characters after trimming.
                If _Apagar.Bco.Trim() <> "" Then
                    ArrayPlaceholders(9, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Apagar.Bco.Trim(), 10))
                Else
                    ArrayPlaceholders(9, 1) = ""
                End If
                ArrayPlaceholders(10, 0) = "TDoc"
                If _Apagar.TDoc.Trim() <> "" Then
                    ArrayPlaceholders(10, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Apagar.TDoc.Trim(), 10))
                Else
                    ArrayPlaceholders(10, 1) = ""
                End If
                ArrayPlaceholders(11, 0) = "Doc"
                If _Apagar.Doc.Trim() <> "" Then
                    ArrayPlaceholders(11, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Apagar.Doc.Trim(), 100))
                Else
                    ArrayPlaceholders(11, 1) = ""
                End If
                '-----------------------------------------------------
                ArrayPlaceholders(12, 0) = "DMov"
                ' A missing DMov is replaced on the entity itself with today's short date, so the
                ' caller's object changes too.
                If Not _Apagar.DMov.HasValue Then
                    _Apagar.DMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
                End If

                ' After that default, DMov always holds a Date, so IsDate is true and the column
                ' is always written.
                If IsDate(_Apagar.DMov) Then
                    ArrayPlaceholders(12, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.DMov)
                Else
                    ArrayPlaceholders(12, 1) = ""
                End If
                '----------------------------------------------------------------------------------
                If Not _Apagar.DEmis.HasValue Then
                    _Apagar.DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
                End If
                ArrayPlaceholders(13, 0) = "DEmis"
                If IsDate(_Apagar.DEmis) Then
                    ArrayPlaceholders(13, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.DEmis)
                Else
                    ArrayPlaceholders(13, 1) = ""
                End If
                '------------------------------------------------------
                ArrayPlaceholders(14, 0) = "DVenc"
                ' DVenc and DDesc get no default. An empty value fails IsDate and leaves its
                ' column out.
                If IsDate(_Apagar.DVenc) Then
                    ArrayPlaceholders(14, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.DVenc)
                Else
                    ArrayPlaceholders(14, 1) = ""
                End If
                '---------------------------------------------------------------
                ArrayPlaceholders(15, 0) = "DDesc"
                If IsDate(_Apagar.DDesc) Then
                    ArrayPlaceholders(15, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.DDesc)
                Else
                    ArrayPlaceholders(15, 1) = ""
                End If
                '------------------------------------------------------------------
                ArrayPlaceholders(16, 0) = "Valor"
                If _Apagar.Valor > 0 Then
                    ArrayPlaceholders(16, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.Valor)
                Else
                    ArrayPlaceholders(16, 1) = ""
                End If
                '-------------------------------------------------------------

                ArrayPlaceholders(17, 0) = "Saldo"
                ' Saldo is checked on its own, and nothing here derives it from Valor.
                If _Apagar.Saldo > 0 Then
                    ArrayPlaceholders(17, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.Saldo)
                Else
                    ArrayPlaceholders(17, 1) = ""
                End If
                ArrayPlaceholders(18, 0) = "Obs1"
                If _Apagar.Obs1.Trim() <> "" Then
                    ArrayPlaceholders(18, 1) = "?"
                    ' Obs1 is trimmed but not truncated, unlike the other text fields.
                    .Parameters.AddWithValue("?", _Apagar.Obs1.Trim())
                Else
                    ArrayPlaceholders(18, 1) = ""
                End If
                '----------------------------------------------------------------------------------
                ArrayPlaceholders(19, 0) = "CVend"
                If _Apagar.CVend > 0 Then
                    ArrayPlaceholders(19, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.CVend)
                Else
                    ArrayPlaceholders(19, 1) = ""
                End If
                '----------------------------------------------------------------------------------
                ArrayPlaceholders(20, 0) = "CCusto"
                If _Apagar.CCusto > 0 Then
                    ArrayPlaceholders(20, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.CCusto)
                Else
                    ArrayPlaceholders(20, 1) = ""
                End If
                '----------------------------------------------------------------------------------
                ArrayPlaceholders(21, 0) = "COutro"
                If _Apagar.COutro > 0 Then
                    ArrayPlaceholders(21, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.COutro)
                Else
                    ArrayPlaceholders(21, 1) = ""
                End If
                ' The brackets quote the column name, since DESC is an SQL keyword. The value
                ' comes from the Desc property.
                ArrayPlaceholders(22, 0) = "[DEsc]"
                If _Apagar.Desc > 0 Then
                    ArrayPlaceholders(22, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.Desc)
                Else
                    ArrayPlaceholders(22, 1) = ""
                End If
                '----------------------------------------------------------------------------------
                ArrayPlaceholders(23, 0) = "iDesc"
                If _Apagar.iDesc > 0 Then
                    ArrayPlaceholders(23, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.iDesc)
                Else
                    ArrayPlaceholders(23, 1) = ""
                End If
                '-----------------------------------
                ArrayPlaceholders(24, 0) = "Juro"
                If _Apagar.Juro > 0 Then
                    ArrayPlaceholders(24, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.Juro)
                Else
                    ArrayPlaceholders(24, 1) = ""
                End If
                '---------------------------------------------
                ArrayPlaceholders(25, 0) = "Multa"

                If _Apagar.Multa > 0 Then
                    ArrayPlaceholders(25, 1) = "?"
                    .Parameters.AddWithValue("?", _Apagar.Multa)
                Else
                    ArrayPlaceholders(25, 1) = ""
                End If
                '--------------------------------------------------------
                ArrayPlaceholders(26, 0) = "Desab"

                ' Desab is sent unconditionally, even when it holds a false or empty value.
                ArrayPlaceholders(26, 1) = "?"
                .Parameters.AddWithValue("?", _Apagar.Desab)

                '------------------------------------------
                Dim i As Integer

                ' Builds the column list in array order. The marker loop below walks the same
                ' order, which keeps columns, markers and parameters aligned.
                For i = 0 To 27
                    If ArrayPlaceholders(i, 1) <> "" Then field = field & ArrayPlaceholders(i, 0) & ","
                Next

                i = field.ToString.Length - 1
                ' Removes the trailing comma left by the loop, for example "Origem1,Valor,"
                ' becomes "Origem1,Valor".
                If Right(field, 1) = "," Then field = Left(field, i)


                For i = 0 To 27
                    If ArrayPlaceholders(i, 1) <> "" Then valor = valor & ArrayPlaceholders(i, 1) & ","
                Next

                i = valor.ToString.Length - 1
                If Right(valor, 1) = "," Then valor = Left(valor, i)


                ' Example: with only Origem1, Valor 150 and a non-positive Forma, the statement is
                ' INSERT INTO APAGAR (Origem1,Forma,DMov,DEmis,Valor,Desab) VALUES (?,?,?,?,?,?).
                ' Its parameters are the origin text, "160", today, today, 150 and Desab.
                _SQL = "INSERT  INTO  APAGAR  (" & field & ")" & " VALUES (" & valor & ")"


                .CommandText = _SQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            ' Commit is reached only after ExecuteNonQuery succeeds, so a failed insert never
            ' commits.
            _transacao.Commit()
            '-------------------------------------------------------------------------------------------
            _retvalor = True

            Return True

        Catch ex As Exception
            ' Callers receive a new plain Exception with the original message. The original type
            ' and stack trace are not kept.
            Me._transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            '-------------------------------------------------
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If comando IsNot Nothing Then
                comando.Cancel()
                comando.Dispose()
                comando = Nothing
            End If
            System.GC.Collect()
            Desconectar()
        End Try
    End Function
End Class
