' Writes one row to the Solicit table from the caller's arguments and stamps it with the current
' date and time. Text arguments are trimmed and included only when non-blank, and the user code
' only when positive. DMov, Hora and status are always written. Columns, "?" markers and
' positional parameters are built together so their order matches. The single INSERT runs in its
' own transaction, which is committed, or rolled back before the error is rethrown, and Finally
' disposes the transaction and command and disconnects.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarSolicitDao

    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' Disposed and cleared at the end of the call, so each instance performs one insert.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand
    ''' <summary>
    ''' Every String argument has .Trim called on it before testing, so none may be Nothing.
    ''' </summary>
    Public Function AdicionarSolicit(Controle As String, Cusuario As Integer, NUsuario As String, Senha As String, TipoRecado As String, Recado As String, Obs As String, Doc As String, status As Boolean, NMaq As String) As Boolean
        AdicionarSolicit = False
        Try
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim sql As String = ""
                ' Thirteen rows, of which 0 to 11 are filled. Row 12 stays Nothing, and the join
                ' loops treat it as blank and skip it.
                Dim fields(12, 1) As Object
                Dim i As Integer = 0
                Dim campos As Object = ""
                Dim valores As Object = ""

                fields(0, 0) = "Controle"

                If Controle.Trim <> "" Then
                    fields(0, 1) = "?"
                    .Parameters.AddWithValue("?", Controle.ToString.Trim)
                Else
                    fields(0, 1) = ""
                End If

                fields(1, 0) = "Cusuario"

                ' Val turns the Integer into text and back into a number, so a Cusuario of 0 or
                ' below leaves the column out.
                If Val(Cusuario) > 0 Then
                    fields(1, 1) = "?"
                    .Parameters.AddWithValue("?", Cusuario)
                Else
                    fields(1, 1) = ""
                End If

                fields(2, 0) = "NUsuario"

                If NUsuario.Trim <> "" Then
                    fields(2, 1) = "?"
                    .Parameters.AddWithValue("?", NUsuario.ToString.Trim)
                Else
                    fields(2, 1) = ""
                End If

                fields(3, 0) = "Senha"

                If Senha.Trim <> "" Then
                    fields(3, 1) = "?"
                    .Parameters.AddWithValue("?", Senha.ToString.Trim)
                Else
                    fields(3, 1) = ""
                End If

                fields(4, 0) = "TipoRecado"

                If TipoRecado.Trim <> "" Then
                    fields(4, 1) = "?"
                    .Parameters.AddWithValue("?", TipoRecado.ToString.Trim)
                Else
                    fields(4, 1) = ""
                End If

                fields(5, 0) = "Recado"

                If Recado.Trim <> "" Then
                    fields(5, 1) = "?"
                    .Parameters.AddWithValue("?", Recado.ToString.Trim)
                Else
                    fields(5, 1) = ""
                End If

                fields(6, 0) = "Obs"

                If Obs.Trim <> "" Then
                    fields(6, 1) = "?"
                    .Parameters.AddWithValue("?", Obs.ToString.Trim)
                Else
                    fields(6, 1) = ""
                End If

                fields(7, 0) = "Doc"

                If Doc.Trim <> "" Then
                    fields(7, 1) = "?"
                    .Parameters.AddWithValue("?", Doc.ToString.Trim)
                Else
                    fields(7, 1) = ""
                End If

                ' DMov receives only the date part, today at midnight, while Hora receives the
                ' clock time as text.
                Dim sysDate As Date = Date.Now.Date
                Dim sysTime As Date = Date.Now
                ' Hora is bound as a 24-hour string such as "14:05:09", not as a date value.
                Dim time As String = Format(sysTime, "HH:mm:ss")

                fields(8, 0) = "DMov"

                fields(8, 1) = "?"
                .Parameters.AddWithValue("?", sysDate)

                fields(9, 0) = "Hora"

                fields(9, 1) = "?"
                .Parameters.AddWithValue("?", time)

                fields(10, 0) = "status"

                fields(10, 1) = "?"
                ' status is bound as a Boolean in every case, so False is written rather than left
                ' out.
                .Parameters.AddWithValue("?", status)

                fields(11, 0) = "NMaq"

                If NMaq.Trim <> "" Then
                    fields(11, 1) = "?"
                    .Parameters.AddWithValue("?", NMaq.ToString.Trim)
                Else
                    fields(11, 1) = ""
                End If

                ' Example: if only Controle and NMaq are non-blank and Cusuario is 0, campos
                ' becomes "Controle,DMov,Hora,status,NMaq" and valores holds five "?" markers.
                For i = 0 To 12
                    If fields(i, 1) <> "" Then campos &= fields(i, 0) & ","
                Next
                Dim pos As Integer = campos.ToString.Length - 1
                If Right(campos, 1) = "," Then campos = Left(campos, pos)

                For i = 0 To 12
                    If fields(i, 1) <> "" Then valores &= fields(i, 1) & ","
                Next
                pos = valores.ToString.Length - 1
                If Right(valores, 1) = "," Then valores = Left(valores, pos)

                sql = "INSERT  INTO  Solicit  (" & campos & ")" & " VALUES (" & valores & ")"

                .CommandText = sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            _transacao.Commit()
            _retvalor = True
            Return True
        Catch ex As Exception
            _transacao.Rollback()
            ' The rethrown Exception carries only the message of the original error.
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
            Desconectar()
        End Try
    End Function

End Class
