' Inserts the sale held in the public _Venda field into the TMP_DOS table within its own
' ReadCommitted transaction. Each property of _Venda is tested in turn. When a property carries a
' value, its column name is stored with a "?" marker in a two-column array and the value is added
' as a positional OleDb parameter; columns whose value is blank or not positive are left out of
' the statement. Two loops then join the marked names and markers into the column list and the
' VALUES list. _Venda must be assigned before AdicionarDetalhesTMP_DOS is called, and Conectar and
' Desconectar open and close the shared connection around the work.
Imports Loguin.DAL.Conexao
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades

''' <summary>
''' Finally disposes Command and sets it to Nothing, so each instance supports a single call of
''' AdicionarDetalhesTMP_DOS.
''' </summary>
Public Class AdicionarDetalhesTMP_DOSDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False

    ''' <summary>
    ''' This field supplies every inserted value. Its string properties Doc, NCliFor, Obs, Placa,
    ''' STATUS, Cid and ObsOS must not be Nothing, because .Trim is called on each of them.
    ''' </summary>
    Public _Venda As TMP_DOS

    Dim Command As New OleDbCommand

    ''' <summary>
    ''' Returns True after a commit. On failure the transaction is rolled back and a new Exception
    ''' carrying only the original message is thrown.
    ''' </summary>
    Function AdicionarDetalhesTMP_DOS() As Boolean
        Try
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim SQL As String = ""

                Dim array(,) As Object
                ' The array has rows 0 to 25, and rows 0 to 21 and 23 are filled. Rows 22 and 24
                ' stay Nothing, which compares equal to "" and is skipped; row 25 is never read.
                ReDim array(25, 1)
                Dim cont As Integer = 0

                Dim cmp As Object = ""
                Dim val As Object = ""

                array(0, 0) = "DOC"
                If _Venda.Doc.Trim <> "" Then
                    array(0, 1) = "?"
                    ' Left caps Doc at 50 characters after trimming, so a 60-character value is
                    ' stored as its first 50.
                    .Parameters.AddWithValue("?", Left(_Venda.Doc.Trim, 50))
                Else
                    array(0, 1) = ""
                End If
                array(1, 0) = "DEmis"
                If IsDate(_Venda.DEmis) Then
                    array(1, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.DEmis)
                Else
                    array(1, 1) = ""
                End If
                array(2, 0) = "CCliFor"
                ' Numeric fields such as CCliFor, CLocal and the money amounts are sent only when
                ' greater than zero, and 0 or a negative value leaves the column out of the
                ' insert.
                If _Venda.CCliFor > 0 Then
                    array(2, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CCliFor)
                Else
                    array(2, 1) = ""
                End If
                array(3, 0) = "NCLIFOR"
                If _Venda.NCliFor.Trim <> "" Then
                    array(3, 1) = "?"
                    ' NCliFor is capped at 100 characters, Placa below at 10 and STATUS at 15,
                    ' while Obs, Cid and ObsOS are trimmed but not truncated.
                    .Parameters.AddWithValue("?", Left(_Venda.NCliFor.Trim, 100))
                Else
                    array(3, 1) = ""
                End If
                array(4, 0) = "CLocal"
                If _Venda.CLocal > 0 Then
                    array(4, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CLocal)
                Else
                    array(4, 1) = ""
                End If
                array(5, 0) = "CVEND"
                If _Venda.CVend > 0 Then
                    array(5, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CVend)
                Else
                    array(5, 1) = ""
                End If
                array(6, 0) = "CCOI"
                If _Venda.CCOI > 0 Then
                    array(6, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CCOI)
                Else
                    array(6, 1) = ""
                End If
                array(7, 0) = "BRUTO"
                If _Venda.Bruto > 0 Then
                    array(7, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.Bruto)
                Else
                    array(7, 1) = ""
                End If
                array(8, 0) = "SUBTOT"
                If _Venda.SubTot > 0 Then
                    array(8, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.SubTot)
                Else
                    array(8, 1) = ""
                End If
                array(9, 0) = "ACRESC"
                If _Venda.Acresc > 0 Then
                    array(9, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.Acresc)
                Else
                    array(9, 1) = ""
                End If
                array(10, 0) = "IDESC"
                If _Venda.iDesc > 0 Then
                    array(10, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.iDesc)
                Else
                    array(10, 1) = ""
                End If
                ' DESC is a reserved SQL word, so the column name is bracketed, and the brackets
                ' go into the column list exactly as written.
                array(11, 0) = "[DESC]"
                If _Venda.Desc > 0 Then
                    array(11, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.Desc)
                Else
                    array(11, 1) = ""
                End If
                array(12, 0) = "VDOC"
                If _Venda.VDoc > 0 Then
                    array(12, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VDoc)
                Else
                    array(12, 1) = ""
                End If
                array(13, 0) = "OBS"
                If _Venda.Obs.Trim <> "" Then
                    array(13, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.Obs.Trim)
                Else
                    array(13, 1) = ""
                End If
                array(14, 0) = "VProd"
                If _Venda.VProd > 0 Then
                    array(14, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VProd)
                Else
                    array(14, 1) = ""
                End If
                array(15, 0) = "VServ"
                If _Venda.VServ > 0 Then
                    array(15, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.VServ)
                Else
                    array(15, 1) = ""
                End If
                array(16, 0) = "Placa"
                If _Venda.Placa.Trim <> "" Then
                    array(16, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.Placa.Trim, 10))
                Else
                    array(16, 1) = ""
                End If
                array(17, 0) = "Status"
                If _Venda.STATUS.Trim <> "" Then
                    array(17, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_Venda.STATUS.Trim, 15))
                Else
                    array(17, 1) = ""
                End If
                array(18, 0) = "Desab"
                ' Desab has no test, so its value is always bound and the column is part of every
                ' insert, whatever the value.
                array(18, 1) = "?"
                .Parameters.AddWithValue("?", _Venda.Desab)

                array(19, 0) = "Cid"
                If _Venda.Cid.Trim <> "" Then
                    array(19, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.Cid.Trim)
                Else
                    array(19, 1) = ""
                End If

                array(20, 0) = "CVeic"
                If _Venda.CVeic > 0 Then
                    array(20, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CVeic)
                Else
                    array(20, 1) = ""
                End If

                array(21, 0) = "ObsOS"
                If _Venda.ObsOS.Trim <> "" Then
                    array(21, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.ObsOS.Trim)
                Else
                    array(21, 1) = ""
                End If


                ' CTEC takes row 23, after the gap at row 22, and the loops below still reach it
                ' because they run to 24.
                array(23, 0) = "CTEC"
                If _Venda.CTEC > 0 Then
                    array(23, 1) = "?"
                    .Parameters.AddWithValue("?", _Venda.CTEC)
                Else
                    array(23, 1) = ""
                End If

                ' Rows are read in ascending order, matching the order of the AddWithValue calls,
                ' because OleDb binds "?" markers by position. For example, with DOC, DEmis and
                ' Desab filled, cmp becomes "DOC,DEmis,Desab," and the parameter list holds those
                ' three values in that order.
                For i = 0 To 24
                    If array(i, 1) <> "" Then
                        cmp = cmp & array(i, 0) & ","
                    End If
                Next

                ' Removes the trailing comma: "DOC,DEmis,Desab," has length 16, ind is 15, and
                ' Left keeps "DOC,DEmis,Desab".
                Dim ind As Integer = cmp.ToString.Length - 1
                If Right(cmp, 1) = "," Then
                    cmp = Left(cmp, ind)
                End If


                ' Gives one "?" per included column, so the VALUES list has exactly as many
                ' markers as there are parameters.
                For i = 0 To 24
                    If array(i, 1) <> "" Then
                        val = val & array(i, 1) & ","
                    End If
                Next

                ind = val.ToString.Length - 1
                If Right(val, 1) = "," Then
                    val = Left(val, ind)
                End If

                ' Only column names from the array and "?" markers enter the SQL text, and every
                ' value travels as a parameter.
                SQL = "INSERT  INTO  TMP_DOS  (" & cmp & ")" _
                      & " VALUES (" & val & ")"


                .CommandText = SQL

                .Transaction = _transacao

                .ExecuteNonQuery()
                ' Parameters are cleared after the insert so no positional values remain on the
                ' command.
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _retvalor = True
            Return True
        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Runs whether or not the insert succeeded. It disposes the transaction, then cancels,
            ' disposes and clears Command, forces a collection with GC.Collect, and finally calls
            ' Desconectar.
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
