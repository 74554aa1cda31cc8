' Records one rainfall reading in the Pluvi table, tied to a TALHAO and a FAZENDA by both id and
' name, together with a RESPONSAVEL and an optional note. Arguments that are positive or non-blank
' each become a column, a "?" placeholder and a parameter, in fixed row order; the rest are
' omitted. The generated INSERT runs in a ReadCommitted transaction on the shared Conexao
' connection. It is committed on success and rolled back on error, and the connection is closed in
' the finally block either way.
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL

Public Class AdicionarChuvaDao
    Dim _transacao As OleDb.OleDbTransaction = Nothing
    Private _retValor As Boolean = False
    Dim Command As OleDb.OleDbCommand = New OleDb.OleDbCommand


    Public Function AdicionarChuva(ByVal QUANT_CHUVA As Double, _
                                         ByVal Data_Chuva As Date, ByVal ID_TALHAO As Integer, ByVal TALHAO As String, _
                                         ByVal ID_FAZENDA As Integer, ByVal FAZENDA As String, ByVal RESPONSAVEL As String, Optional ByVal Obs As String = "") As Boolean

        Dim retorno As Boolean = False
        Try

            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command

                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim cmd As String = ""

                ' Nine rows are declared and eight are filled. Row 8 stays Nothing and is skipped
                ' by both loops, because the late-bound <> treats it as equal to "".
                Dim array(8, 1) As Object
                Dim idx As Integer = 0

                Dim campos As Object = ""
                Dim values As Object = ""

                array(0, 0) = "QUANT_CHUVA"
                ' A quantity of 0 or less omits the column, so a zero-rain entry is stored without
                ' QUANT_CHUVA.
                If (QUANT_CHUVA > 0) Then
                    array(0, 1) = "?"
                    .Parameters.AddWithValue("?", QUANT_CHUVA)
                Else
                    array(0, 1) = ""
                End If
                array(1, 0) = "Data_Chuva"
                ' Data_Chuva is typed as Date, so IsDate always passes and the column is always
                ' written, even when the caller passes the default Date value.
                If (IsDate(Data_Chuva)) Then
                    array(1, 1) = "?"
                    .Parameters.AddWithValue("?", Data_Chuva)
                Else
                    array(1, 1) = ""
                End If
                array(2, 0) = "ID_TALHAO"
                ' Ids of 0 or below are treated as missing and left out of the insert.
                If (ID_TALHAO > 0) Then
                    array(2, 1) = "?"
                    .Parameters.AddWithValue("?", ID_TALHAO)
                Else
                    array(2, 1) = ""
                End If
                array(3, 0) = "TALHAO"
                If (TALHAO.Trim <> "") Then
                    array(3, 1) = "?"
                    ' Names are trimmed here but have no length limit applied.
                    .Parameters.AddWithValue("?", TALHAO.Trim)
                Else
                    array(3, 1) = ""
                End If
                array(4, 0) = "ID_FAZENDA"
                If (ID_FAZENDA > 0) Then
                    array(4, 1) = "?"
                    .Parameters.AddWithValue("?", ID_FAZENDA)
                Else
                    array(4, 1) = ""
                End If
                array(5, 0) = "FAZENDA"
                If (FAZENDA.Trim <> "") Then
                    array(5, 1) = "?"
                    .Parameters.AddWithValue("?", FAZENDA.Trim)
                Else
                    array(5, 1) = ""
                End If
                array(6, 0) = "RESPONSAVEL"
                If (RESPONSAVEL.Trim <> "") Then
                    array(6, 1) = "?"
                    .Parameters.AddWithValue("?", RESPONSAVEL.Trim)
                Else
                    array(6, 1) = ""
                End If
                ' The Obs argument goes to the OBS column. With its default "" it is left out.
                array(7, 0) = "OBS"
                If (Obs.Trim <> "") Then
                    array(7, 1) = "?"
                    .Parameters.AddWithValue("?", Obs.Trim)
                Else
                    array(7, 1) = ""
                End If


                '//// TRABALHANDO OS CAMPOS E VALORES ////

                For I As Integer = 0 To (array.Length / 2) - 1
                    ' Length is 18, so rows 0 to 8 are visited.
                    If (array(I, 1) <> "") Then
                        campos &= array(I, 0) & ","
                    End If
                Next I
                'retira ultima virgula	
                Dim tamanho As Integer = campos.ToString.Length - 1
                ' If every argument except Obs is set, campos ends in "RESPONSAVEL," and the comma
                ' is cut. That leaves seven columns, matched by seven "?" values from the next
                ' loop.
                If (ExtencaoSolar.Right(campos, 1) = ",") Then
                    campos = campos.ToString.Left(tamanho)
                End If

                For I As Integer = 0 To (array.Length / 2) - 1
                    If (array(I, 1) <> "") Then
                        values &= array(I, 1) & ","
                    End If
                Next I
                'retira ultima virgula	
                tamanho = values.ToString.Length - 1
                If (ExtencaoSolar.Right(values, 1) = ",") Then
                    values = values.ToString.Left(tamanho)
                End If

                ' Only the column list and the number of placeholders change from call to call.
                ' The table name and the layout of the statement are fixed.
                cmd = "INSERT  INTO  Pluvi" & _
                        "  (" & campos & ")" & _
                        " VALUES " & _
                        "(" & values & ")"

                .CommandText = cmd

                .Transaction = _transacao

                .ExecuteNonQuery()

                .Parameters.Clear()

            End With


            '//confirma transacao
            _transacao.Commit()
            _retValor = True
            retorno = True
            Return retorno

        Catch ex As Exception
            ' A failure at any point after BeginTransaction lands here. The reading is not stored,
            ' and only the message is passed on.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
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

            ' The connection is closed after every call, so each insert opens its own connection
            ' through Conectar.
            Conexao.Desconectar()

        End Try

    End Function


End Class
