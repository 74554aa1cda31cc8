' Updates rows of the CX_RECEBIDAS table through OleDb, each update inside its own read-committed
' transaction. Both methods build the SET list at run time from a two-column array of "column="
' prefixes and "?" markers, leaving out values that are empty, not above zero or not dates. Each
' OleDb parameter is added at the same moment as the marker it fills, because OleDb binds "?" by
' position. One method stamps dates and an optional bank code on every row that matches a document
' in Origem2 and one of four TDoc codes; the other copies the entity held in _CX_Recebidas onto
' the row with its ID. Each call connects, commits or rolls back, then disposes the transaction
' and the shared command and disconnects.
Imports Key.Entidades
Imports Loguin.DAL.Conexao
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Public Class AlterarCX_RECEBIDASDao
    ''' <summary>
    ''' Holds the transaction of the update in progress; each method begins it after connecting, and
    ''' the Finally block disposes it and resets it to Nothing.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Entity whose values the parameterless AlterarCX_Recebidas writes; it must be assigned before
    ''' that call, and its ID selects the row to update.
    ''' </summary>
    Public _CX_Recebidas As Key.Entidades.CX_RECEBIDAS

    ''' <summary>
    ''' Created once with the instance and reused by both methods; the Finally blocks dispose it and
    ''' set it to Nothing, so a fresh instance is needed for each update.
    ''' </summary>
    Dim Command As New OleDbCommand()


    ''' <summary>
    ''' Sets DMov and DEmis both to DMov, and Bco to CBco, on every row whose Origem2 equals Doc and
    ''' whose TDoc is BOL, BCO, CCD or OUT; returns True after the commit, and any failure is rolled
    ''' back and rethrown.
    ''' </summary>
    Public Function AlterarCX_Recebidas(ByVal id As Integer, ByVal DMov As Nullable(Of Date), Optional ByVal Doc As String = "", Optional ByVal CBco As Integer = 0) As Boolean
        Dim retorno As Boolean = False
        Try
            Conectar()

            ' The update runs inside a read-committed transaction on the connection opened by
            ' Conectar, so every matching row is committed or rolled back together.
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)



            Command.Connection = connection


            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim sql As String = ""

                ' Column 0 holds the assignment prefix and column 1 holds "?" when the value is
                ' sent or "" when it is left out; row 3 is never filled, and its Nothing compares
                ' equal to "" in the join loop, so it adds nothing.
                Dim campos(3, 1) As Object
                Dim cont As Integer = 0
                Dim cam As Object = ""
                Dim valor As Object = ""


                ' Adding the parameter inside the same branch that chooses the marker keeps the
                ' parameter order identical to the order of the "?" markers in the SET list.
                campos(0, 0) = "DMov="
                If IsDate(DMov) Then
                    campos(0, 1) = "?"
                    .Parameters.AddWithValue("?", DMov)
                Else
                    campos(0, 1) = ""
                End If
                campos(1, 0) = "DEmis="
                ' DEmis takes the same DMov value, so when DMov is a date the command carries it
                ' twice, once for each marker.
                If IsDate(DMov) Then
                    campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", DMov)
                Else
                    campos(1, 1) = ""
                End If
                campos(2, 0) = "Bco="
                ' A bank code of zero or less, including the default 0, leaves Bco out of the SET
                ' list and adds no parameter.
                If Val(CBco) > 0 Then
                    campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", CBco)
                Else
                    campos(2, 1) = ""
                End If
                Dim i As Integer
                Dim x As Integer

                ' Joins each selected prefix and marker with a trailing comma; with a valid date
                ' and CBco 5 this gives "DMov=?,DEmis=?,Bco=?," and three parameters.
                For x = 0 To 3
                    If campos(x, 1) <> "" Then
                        cam = cam & campos(x, 0) & campos(x, 1) & ","
                    End If
                Next
                ' i is one less than the list's length, so when the last character is a comma,
                ' keeping the first i characters drops it: the 21-character example above becomes
                ' the 20-character "DMov=?,DEmis=?,Bco=?".
                i = cam.ToString.Length - 1

                If ExtencaoSolar.Right(cam, 1) = "," Then cam = ExtencaoSolar.Left(cam, i)
                ' The WHERE marker comes after all SET markers, so its Origem2 parameter has to be
                ' added last, after every SET parameter.
                sql = "UPDATE CX_RECEBIDAS SET " & cam & " Where (TDoc='BOL' or TDoc='BCO' or TDoc='CCD' or TDoc='OUT') and Origem2=?"
                ' A Doc of Nothing is sent as an empty string.
                .Parameters.AddWithValue("?", If(Doc, ""))


                .CommandText = sql

                .Transaction = _transacao


                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            ' Commit is reached only after ExecuteNonQuery succeeded; any exception before it goes
            ' to the rollback below.
            _transacao.Commit()

            Retorno = True

            Return Retorno

        Catch ex As Exception

            ' The exception is rethrown as a plain Exception carrying only the original message,
            ' so callers see neither the original exception type nor its stack trace.
            _transacao.Rollback()

            Throw New Exception(ex.Message)

        Finally

            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            ' Because the command is cancelled, disposed and cleared here, the same instance
            ' cannot run a second update; a later call would find no command object.
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If


            ' Forces a garbage collection before Desconectar closes the connection.
            GC.Collect()
            Desconectar()

        End Try
    End Function

    ''' <summary>
    ''' Writes the qualifying values of _CX_Recebidas onto the row whose ID matches
    ''' _CX_Recebidas.ID; columns that fail their test keep their stored values. Returns True after
    ''' the commit.
    ''' </summary>
    Public Function AlterarCX_Recebidas() As Boolean
        Dim retorno As Boolean = False
        Try
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = connection


            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim sql As String = ""

                ' 32 rows are allocated but only rows 0 to 30 are filled; row 31 stays Nothing and
                ' is skipped by the join loop, the same as a left-out value.
                Dim campos(31, 1) As Object
                Dim cont As Integer = 0
                Dim cam As Object = ""
                Dim valor As Object = ""

                campos(0, 0) = "Origem1="
                ' Text fields are trimmed and sent only when non-empty, cut to a fixed number of
                ' characters (100 here); a value of only spaces leaves the column unchanged.
                If _CX_Recebidas.Origem1.Trim <> "" Then
                    campos(0, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.Origem1.Trim, 100))
                Else
                    campos(0, 1) = ""
                End If
                campos(1, 0) = "Origem2="
                If _CX_Recebidas.Origem2.Trim <> "" Then
                    campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.Origem2.Trim, 100))
                Else
                    campos(1, 1) = ""
                End If
                campos(2, 0) = "CCliFor="
                ' Numeric fields are sent only when greater than zero, so this method cannot set a
                ' numeric column to zero or to a negative value.
                If _CX_Recebidas.CCliFor > 0 Then
                    campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.CCliFor)
                Else
                    campos(2, 1) = ""
                End If
                campos(3, 0) = "NCliFor="
                If _CX_Recebidas.NCliFor.Trim <> "" Then
                    campos(3, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.NCliFor.Trim, 100))
                Else
                    campos(3, 1) = ""
                End If
                campos(4, 0) = "CLocal="
                If _CX_Recebidas.CLocal > 0 Then
                    campos(4, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.CLocal)
                Else
                    campos(4, 1) = ""
                End If
                campos(5, 0) = "CConta="
                If _CX_Recebidas.CConta > 0 Then
                    campos(5, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.CConta)
                Else
                    campos(5, 1) = ""
                End If
                campos(6, 0) = "CMoeda="
                If _CX_Recebidas.CMoeda > 0 Then
                    campos(6, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.CMoeda)
                Else
                    campos(6, 1) = ""
                End If
                campos(7, 0) = "TDoc="
                If _CX_Recebidas.TDoc.Trim <> "" Then
                    campos(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.TDoc.Trim, 10))
                Else
                    campos(7, 1) = ""
                End If
                campos(8, 0) = "Bco="
                If _CX_Recebidas.Bco.Trim <> "" Then
                    campos(8, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.Bco.Trim, 10))
                Else
                    campos(8, 1) = ""
                End If
                campos(9, 0) = "DMov="
                ' Date fields are included only when IsDate accepts the value.
                If IsDate(_CX_Recebidas.DMov) Then
                    campos(9, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.DMov)
                Else
                    campos(9, 1) = ""
                End If
                campos(10, 0) = "DEmis="
                If IsDate(_CX_Recebidas.DEmis) Then
                    campos(10, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.DEmis)
                Else
                    campos(10, 1) = ""
                End If
                campos(11, 0) = "DVenc="
                If IsDate(_CX_Recebidas.DVenc) Then
                    campos(11, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.DVenc)
                Else
                    campos(11, 1) = ""
                End If
                campos(12, 0) = "DDesc="
                If IsDate(_CX_Recebidas.DDesc) Then
                    campos(12, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.DDesc)
                Else
                    campos(12, 1) = ""
                End If
                campos(13, 0) = "Doc="
                If _CX_Recebidas.Doc.Trim <> "" Then
                    campos(13, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.Doc.Trim, 100))
                Else
                    campos(13, 1) = ""
                End If
                campos(14, 0) = "Valor="
                If _CX_Recebidas.Valor > 0 Then
                    campos(14, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.Valor)
                Else
                    campos(14, 1) = ""
                End If
                campos(15, 0) = "Recebido="
                If _CX_Recebidas.Recebido > 0 Then
                    campos(15, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.Recebido)
                Else
                    campos(15, 1) = ""
                End If
                campos(16, 0) = "Juro="
                If _CX_Recebidas.Juro > 0 Then
                    campos(16, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.Juro)
                Else
                    campos(16, 1) = ""
                End If
                campos(17, 0) = "iDesc="
                If _CX_Recebidas.iDesc > 0 Then
                    campos(17, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.iDesc)
                Else
                    campos(17, 1) = ""
                End If
                campos(18, 0) = "[Desc]="
                If _CX_Recebidas.Desc > 0 Then
                    campos(18, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.Desc)
                Else
                    campos(18, 1) = ""
                End If
                campos(19, 0) = "Obs2="
                ' Obs2 and Obs1 are trimmed but not truncated, and Obs2 comes before Obs1 in both
                ' the SET list and the parameter order.
                If _CX_Recebidas.Obs2.Trim <> "" Then
                    campos(19, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.Obs2.Trim)
                Else
                    campos(19, 1) = ""
                End If
                campos(20, 0) = "Obs1="
                If _CX_Recebidas.Obs1.Trim <> "" Then
                    campos(20, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.Obs1.Trim)
                Else
                    campos(20, 1) = ""
                End If
                campos(21, 0) = "CVend="
                If _CX_Recebidas.CVend > 0 Then
                    campos(21, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.CVend)
                Else
                    campos(21, 1) = ""
                End If
                campos(22, 0) = "CCusto="
                If _CX_Recebidas.CCusto > 0 Then
                    campos(22, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.CCusto)
                Else
                    campos(22, 1) = ""
                End If
                campos(23, 0) = "COutro="
                If _CX_Recebidas.COutro > 0 Then
                    campos(23, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.COutro)
                Else
                    campos(23, 1) = ""
                End If
                campos(24, 0) = "TRcbto="
                If _CX_Recebidas.TRcbto.Trim <> "" Then
                    campos(24, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.TRcbto.Trim, 2))
                Else
                    campos(24, 1) = ""
                End If
                campos(25, 0) = "Forma="
                If _CX_Recebidas.Forma.Trim <> "" Then
                    campos(25, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.Forma.Trim, 10))
                Else
                    campos(25, 1) = ""
                End If
                campos(26, 0) = "NF="
                If _CX_Recebidas.NF.Trim <> "" Then
                    campos(26, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.NF.Trim, 50))
                Else
                    campos(26, 1) = ""
                End If
                campos(27, 0) = "CF="
                If _CX_Recebidas.CF.Trim <> "" Then
                    campos(27, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.CF.Trim, 50))
                Else
                    campos(27, 1) = ""
                End If
                campos(28, 0) = "CPR="
                If _CX_Recebidas.CPR.Trim <> "" Then
                    campos(28, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.CPR.Trim, 10))
                Else
                    campos(28, 1) = ""
                End If
                campos(29, 0) = "CCob="
                If _CX_Recebidas.CCob.Trim <> "" Then
                    campos(29, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.CCob.Trim, 50))
                Else
                    campos(29, 1) = ""
                End If
                ' Desab has no emptiness test, so it is always written, and the SET list in this
                ' method always holds at least this entry.
                campos(30, 0) = "Desab="
                campos(30, 1) = "?"
                .Parameters.AddWithValue("?", _CX_Recebidas.Desab)

                Dim i As Integer, c As Integer
                Dim x As Integer

                ' Example: with only Doc set to " 123 " and Desab False, the list becomes
                ' "Doc=?,Desab=?" and the parameters are "123" then False.
                For x = 0 To 31
                    If campos(x, 1) <> "" Then
                        cam = cam & campos(x, 0) & campos(x, 1) & ","
                    End If
                Next
                i = cam.ToString.Length - 1

                If ExtencaoSolar.Right(cam, 1) = "," Then cam = ExtencaoSolar.Left(cam, i)
                ' The ID is joined into the SQL text, not bound as a parameter, so it adds no
                ' marker and leaves the positional binding of the SET values unchanged.
                sql = "UPDATE CX_RECEBIDAS SET " & cam & " Where ID=" & _CX_Recebidas.ID
                .CommandText = sql

                .Transaction = _transacao


                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()

            Retorno = True

            Return Retorno

        Catch ex As Exception

            ' A failure anywhere after the transaction began undoes the single-row update before
            ' the message is rethrown.
            _transacao.Rollback()

            Throw New Exception(ex.Message)

        Finally

            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            ' As in the other method, clearing the shared command here means each instance can
            ' perform only one update.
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
