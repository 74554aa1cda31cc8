' Records one change of a participant in the CLI_ALT table, building the INSERT from only the
' fields that carry a value. Each field fills a name/placeholder row and, when present, adds a
' positional parameter in row order. Two passes over the rows then produce the column list and the
' "?" list. The insert runs in a ReadCommitted transaction that is committed on success and rolled
' back on error, and the connection is closed through Desconectar in every case.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarAlteracaoParticipanteDao

    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    Dim Command As New OleDbCommand


    ''' <summary>
    ''' Returns True on commit. Errors are rethrown as a plain Exception holding only the original
    ''' message.
    ''' </summary>
    Public Function AdicionarAlteracaoParticipante(CClifor As Integer, CUsuario As Integer, DT_ALT As Date, NR_CAMPO As String, CONT_ANT As String, NUsuario As String, InformouSped As Boolean) As Boolean
        AdicionarAlteracaoParticipante = False
        Try

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim Insert As String = ""
                ' Eight rows, of which rows 0 to 6 are filled; row 7 stays Nothing and is skipped
                ' because Nothing compares equal to "".
                Dim Campos(7, 1)
                Dim i As Integer = 0
                Dim TamanhoDoCampos As Integer = 0
                Dim Validar_Campos As Integer = 0
                Dim CamposOK As Object = ""
                Dim ValoresOK As Object = ""
                campos(0, 0) = "CClifor"
                ' Val turns the Integer into a Double, and ids of 0 or less leave the column out.
                ' So CClifor 5 is written, while CUsuario 0 would be dropped.
                If Val(CClifor) > 0 Then
                    campos(0, 1) = "?"
                    .Parameters.AddWithValue("?", CClifor)
                Else
                    campos(0, 1) = ""
                End If

                campos(1, 0) = "CUsuario"
                If Val(CUsuario) > 0 Then
                    campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", CUsuario)
                Else
                    campos(1, 1) = ""
                End If

                campos(2, 0) = "DT_ALT"
                ' DT_ALT is a non-nullable Date, so IsDate is True for any value passed. The
                ' column is therefore always written, even when the date is the default one.
                If IsDate(DT_ALT) Then
                    campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", DT_ALT)
                Else
                    campos(2, 1) = ""
                End If

                campos(3, 0) = "NR_CAMPO"
                If NR_CAMPO.Trim <> "" Then
                    campos(3, 1) = "?"
                    ' NR_CAMPO is trimmed and cut to its first 2 characters; for example, " 123"
                    ' becomes "12".
                    .Parameters.AddWithValue("?", Left(NR_CAMPO.Trim, 2))
                Else
                    campos(3, 1) = ""
                End If

                campos(4, 0) = "CONT_ANT"
                If CONT_ANT.Trim <> "" Then
                    campos(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(CONT_ANT.Trim, 100))
                Else
                    campos(4, 1) = ""
                End If


                campos(5, 0) = "NUsuario"
                If NUsuario.Trim <> "" Then
                    campos(5, 1) = "?"
                    .Parameters.AddWithValue("?", Left(NUsuario.Trim, 100))
                Else
                    campos(5, 1) = ""
                End If

                ' The flag is written unconditionally, so a False value is stored rather than
                ' treated as absent.
                campos(6, 0) = "InformouSped"
                campos(6, 1) = "?"
                .Parameters.AddWithValue("?", InformouSped)

                ' Columns are emitted in row order, which matches the order in which parameters
                ' were added; positional "?" binding depends on this.
                For i = 0 To 7
                    If Not campos(i, 1) = "" Then
                        CamposOK = CamposOK & campos(i, 0) & ","
                    End If
                Next
                ' Drops the final comma, so "CClifor,DT_ALT,InformouSped," becomes
                ' "CClifor,DT_ALT,InformouSped".
                TamanhoDoCampos = CamposOK.ToString.Length - 1
                If Right(CamposOK, 1) = "," Then
                    CamposOK = Left(CamposOK, TamanhoDoCampos)
                End If

                For i = 0 To 7
                    If Not campos(i, 1) = "" Then
                        ValoresOK = ValoresOK & campos(i, 1) & ","
                    End If
                Next
                TamanhoDoCampos = ValoresOK.ToString.Length - 1
                If Right(ValoresOK, 1) = "," Then
                    ValoresOK = Left(ValoresOK, TamanhoDoCampos)
                End If


                ' With CClifor 5, CUsuario 0 and blank text fields, the statement is INSERT INTO
                ' CLI_ALT (CClifor,DT_ALT,InformouSped) VALUES (?,?,?).
                Insert = "INSERT  INTO  CLI_ALT  (" & CamposOK & ")" & " VALUES (" & ValoresOK & ")"
                .CommandText = Insert
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _retvalor = True
            AdicionarAlteracaoParticipante = True
        Catch ex As Exception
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
            Desconectar()
        End Try
    End Function
End Class
