' Records a correction text for a document in the CCORRECAO table. Sequence 1 inserts a new row; a
' higher sequence updates the rows with the same DOC. Each field is described once in a
' name/placeholder table whose names get an "=" suffix when Seq is above 1, so the same table
' feeds either the INSERT column list or the UPDATE SET list. Parameters are added as fields are
' examined, with the WHERE value last, to match positional "?" binding. The statement runs in its
' own transaction on the shared Conexao connection.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Loguin.DAL
Imports GENERIC.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Public Class AdicionarCartaDeCorrecaoDao
    Dim _transacao As OleDb.OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    Public _Parcela As PARCELA
    Dim Command As New OleDb.OleDbCommand

    Public Function AdicionarCartaDeCorrecaoBo(ByVal Doc As String, ByVal Correcao As String, ByVal CClifor As Integer, ByVal Seq As Integer) As Boolean
        Dim retvalor As Boolean = False
        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = Conexao.connection
                .CommandType = System.Data.CommandType.Text
                Dim comando As String = ""
                Dim Campos(6, 1)
                Dim i As Integer = 0
                Dim x As Integer = 0
                Dim aCampos As Object = ""
                Dim aValores As Object = ""
                ' Today's date is formatted as a short date and converted back to Date, which
                ' drops the time; it is always a date, so DATA is always written.
                Dim DATA_AUX As Date = FormatDateTime(Date.Now, DateFormat.ShortDate)
                '----------------------------------------
                Campos(0, 0) = "CCORR" & IIf(Val(Seq) > 1, "=", "") : If Val(Seq) > 0 Then : Campos(0, 1) = "?" : .Parameters.AddWithValue("?", Seq) : Else : Campos(0, 1) = "" : End If
                Campos(1, 0) = "DOC" & IIf(Val(Seq) > 1, "=", "") : If Doc.Trim <> "" Then : Campos(1, 1) = "?" : .Parameters.AddWithValue("?", Left(Doc.Trim, 255)) : Else : Campos(1, 1) = "" : End If
                Campos(2, 0) = "CClifor" & IIf(Val(Seq) > 1, "=", "") : If CClifor > 0 Then : Campos(2, 1) = "?" : .Parameters.AddWithValue("?", CClifor) : Else : Campos(2, 1) = "" : End If
                Campos(3, 0) = "DATA" & IIf(Val(Seq) > 1, "=", "") : If IsDate(DATA_AUX) Then : Campos(3, 1) = "?" : .Parameters.AddWithValue("?", DATA_AUX) : Else : Campos(3, 1) = "" : End If
                ' The correction goes to a column named by the sequence number itself: Seq 1
                ' writes column "1", and Seq 3 yields "3=?" in the update.
                Campos(4, 0) = Seq & IIf(Val(Seq) > 1, "=", "") : If Correcao.Trim <> "" Then : Campos(4, 1) = "?" : .Parameters.AddWithValue("?", Left(Correcao.Trim, 255)) : Else : Campos(4, 1) = "" : End If
                ' Seq always gets a placeholder and a parameter, so the Seq column is set in both
                ' branches.
                Campos(5, 0) = "Seq" & IIf(Val(Seq) > 1, "=", "") : Campos(5, 1) = "?" : .Parameters.AddWithValue("?", Seq)
                '-------------------------------------------------------------------------
                If Val(Seq) = 1 Then
                    '----------------------------------------
                    For x = 0 To 6
                        If Campos(x, 1) <> "" Then
                            aCampos = aCampos & Campos(x, 0) & ","
                        End If
                    Next
                    i = aCampos.ToString.Length - 1 : If Right(aCampos, 1) = "," Then : aCampos = (Left(aCampos, i)) : End If
                    '-------------------------------------------------------------------------
                    For x = 0 To 5
                        If Campos(x, 1) <> "" Then
                            aValores = aValores & Campos(x, 1) & ","
                        End If
                    Next
                    i = aValores.ToString.Length - 1 : If Right(aValores, 1) = "," Then : aValores = (Left(aValores, i)) : End If
                    '-------------------------------------------------------------------------
                    comando = "INSERT" & " " & " INTO " & " " _
                                        & "CCORRECAO" & " " & " (" & aCampos & ")" _
                                        & " VALUES (" & aValores & ")"
                    '-------------------------------------------------------------------------
                Else
                    '----------------------------------------
                    For x = 0 To 6
                        If Campos(x, 1) <> "" Then
                            ' Name and placeholder are joined per field. For Seq 2 with Doc "10",
                            ' CClifor 3 and a correction, this yields
                            ' "CCORR=?,DOC=?,CClifor=?,DATA=?,2=?,Seq=?".
                            aCampos = aCampos & Campos(x, 0) & Campos(x, 1) & ","
                        End If
                    Next
                    i = aCampos.ToString.Length - 1 : If Right(aCampos, 1) = "," Then : aCampos = (Left(aCampos, i)) : End If
                    '-------------------------------------------------------------------------
                    comando = "UPDATE" & " " & "CCORRECAO" & " " & "SET" & " " & aCampos & " Where DOC=?"
                    ' Added after all SET parameters because it binds to the final "?" in WHERE
                    ' DOC=?. It is the trimmed Doc, without the 255-character cut used in the SET
                    ' list.
                    .Parameters.AddWithValue("?", Doc.ToString.Trim)
                End If
                '--------------------------------------------
                .CommandText = comando
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _retvalor = True
            retvalor = True
            Return retvalor
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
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
            Conexao.Desconectar()
        End Try
    End Function
End Class
