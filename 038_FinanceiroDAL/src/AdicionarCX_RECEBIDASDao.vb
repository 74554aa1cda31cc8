' Inserts one row into CX_RECEBIDAS from _CX_Recebidas, leaving out any column whose value is
' blank, zero or below, or not a date. AdicionarCX_RECEBIDAS records the column name and a "?" or
' "" marker for rows 0 to 30 of the Dados table. It adds an OleDb parameter at the point where it
' writes each "?". Joining names and markers in index order makes the column list, the VALUES list
' and the positional parameters line up. All of it runs inside a ReadCommitted transaction that is
' committed on success and rolled back on failure, with Conectar before it and Desconectar after
' it.
Imports Loguin.DAL
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarCX_RECEBIDASDao

    ''' <summary>
    ''' Holds the transaction only for the length of one call; Finally disposes it and clears it.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    ''' <summary>
    ''' The caller must set this first. Every string property is trimmed, so none may be Nothing,
    ''' and a Nothing entity throws inside the Try and is rolled back.
    ''' </summary>
    Public _CX_Recebidas As CX_RECEBIDAS
    ''' <summary>
    ''' Built once with the instance, then disposed and set to Nothing in Finally.
    ''' </summary>
    Dim Command As New OleDbCommand


    ''' <summary>
    ''' Gives True once the transaction commits; failures surface as an exception, never as False.
    ''' </summary>
    Public Function AdicionarCX_RECEBIDAS() As Boolean
        AdicionarCX_RECEBIDAS = False
        Try
            Conectar()
            ' Conectar must come first, since BeginTransaction works only on an open connection.
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command

                .Connection = connection
                .CommandType = CommandType.Text

                Dim SQL As String = ""
                ' Rows 0 to 31. Row 31 is never filled and stays Nothing, which VB treats as equal
                ' to "" in the loops, so it never reaches the SQL.
                Dim Dados(31, 1) As Object
                Dim Vez As Integer = 0
                Dim c1, c2 As Object
                c1 = ""
                c2 = ""


                ' Each block writes the column name, then either "?" plus a parameter when the
                ' value is present, or "" when it is not. The parameter order must match the row
                ' order because OleDb binds "?" by position.
                Dados(0, 0) = "Origem1"
                If Not _CX_Recebidas.Origem1.Trim = "" Then
                    Dados(0, 1) = "?"
                    ' Trimmed and cut to 100 characters; Left leaves shorter text as it is.
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.Origem1.Trim, 100))
                Else
                    Dados(0, 1) = ""
                End If

                Dados(1, 0) = "Origem2"
                If Not _CX_Recebidas.Origem2.Trim = "" Then
                    Dados(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.Origem2.Trim, 100))
                Else
                    Dados(1, 1) = ""
                End If

                Dados(2, 0) = "CCliFor"
                If _CX_Recebidas.CCliFor > 0 Then
                    Dados(2, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.CCliFor)
                Else
                    Dados(2, 1) = ""
                End If

                Dados(3, 0) = "NCliFor"
                If Not _CX_Recebidas.NCliFor.Trim = "" Then
                    Dados(3, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.NCliFor.Trim, 100))
                Else
                    Dados(3, 1) = ""
                End If

                Dados(4, 0) = "CLocal"
                ' A zero or negative code leaves CLocal out of the INSERT instead of writing 0.
                If _CX_Recebidas.CLocal > 0 Then
                    Dados(4, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.CLocal)
                Else
                    Dados(4, 1) = ""
                End If

                Dados(5, 0) = "CConta"
                If _CX_Recebidas.CConta > 0 Then
                    Dados(5, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.CConta)
                Else
                    Dados(5, 1) = ""
                End If

                Dados(6, 0) = "CMoeda"
                If _CX_Recebidas.CMoeda > 0 Then
                    Dados(6, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.CMoeda)
                Else
                    Dados(6, 1) = ""
                End If

                Dados(7, 0) = "TDoc"
                If Not _CX_Recebidas.TDoc.Trim = "" Then
                    Dados(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.TDoc.Trim, 10))
                Else
                    Dados(7, 1) = ""
                End If

                Dados(8, 0) = "Bco"
                If Not _CX_Recebidas.Bco.Trim = "" Then
                    Dados(8, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.Bco.Trim, 10))
                Else
                    Dados(8, 1) = ""
                End If

                Dados(9, 0) = "DMov"
                ' IsDate decides whether the movement date is sent.
                If IsDate(_CX_Recebidas.DMov) Then
                    Dados(9, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.DMov)
                Else
                    Dados(9, 1) = ""
                End If

                Dados(10, 0) = "DEmis"
                If IsDate(_CX_Recebidas.DEmis) Then
                    Dados(10, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.DEmis)
                Else
                    Dados(10, 1) = ""
                End If

                Dados(11, 0) = "DVenc"
                If IsDate(_CX_Recebidas.DVenc) Then
                    Dados(11, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.DVenc)
                Else
                    Dados(11, 1) = ""
                End If

                Dados(12, 0) = "DDesc"
                If IsDate(_CX_Recebidas.DDesc) Then
                    Dados(12, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.DDesc)
                Else
                    Dados(12, 1) = ""
                End If

                Dados(13, 0) = "Doc"
                If Not _CX_Recebidas.Doc.Trim = "" Then
                    Dados(13, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.Doc.Trim, 100))
                Else
                    Dados(13, 1) = ""
                End If

                Dados(14, 0) = "Valor"
                If _CX_Recebidas.Valor > 0 Then
                    Dados(14, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.Valor)
                Else
                    Dados(14, 1) = ""
                End If

                ' Only a positive Recebido is written; a zero amount omits the column.
                Dados(15, 0) = "Recebido"
                If _CX_Recebidas.Recebido > 0 Then
                    Dados(15, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.Recebido)
                Else
                    Dados(15, 1) = ""
                End If

                Dados(16, 0) = "Juro"
                If _CX_Recebidas.Juro > 0 Then
                    Dados(16, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.Juro)
                Else
                    Dados(16, 1) = ""
                End If

                Dados(17, 0) = "iDesc"
                If _CX_Recebidas.iDesc > 0 Then
                    Dados(17, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.iDesc)
                Else
                    Dados(17, 1) = ""
                End If

                ' DESC is an SQL keyword, hence the brackets around the column name.
                Dados(18, 0) = "[Desc]"
                If _CX_Recebidas.Desc > 0 Then
                    Dados(18, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.Desc)
                Else
                    Dados(18, 1) = ""
                End If

                Dados(19, 0) = "Obs2"
                ' The two observation fields are trimmed but have no length cap.
                If Not _CX_Recebidas.Obs2.Trim = "" Then
                    Dados(19, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.Obs2.Trim)
                Else
                    Dados(19, 1) = ""
                End If

                Dados(20, 0) = "Obs1"
                If Not _CX_Recebidas.Obs1.Trim = "" Then
                    Dados(20, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.Obs1.Trim)
                Else
                    Dados(20, 1) = ""
                End If

                Dados(21, 0) = "CVend"
                If _CX_Recebidas.CVend > 0 Then
                    Dados(21, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.CVend)
                Else
                    Dados(21, 1) = ""
                End If

                Dados(22, 0) = "CCusto"
                If _CX_Recebidas.CCusto > 0 Then
                    Dados(22, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.CCusto)
                Else
                    Dados(22, 1) = ""
                End If

                Dados(23, 0) = "COutro"
                If _CX_Recebidas.COutro > 0 Then
                    Dados(23, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Recebidas.COutro)
                Else
                    Dados(23, 1) = ""
                End If

                Dados(24, 0) = "TRcbto"
                If Not _CX_Recebidas.TRcbto.Trim = "" Then
                    Dados(24, 1) = "?"
                    ' TRcbto keeps at most 2 characters after trimming, so " ABC" becomes "AB".
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.TRcbto.Trim, 2))
                Else
                    Dados(24, 1) = ""
                End If

                Dados(25, 0) = "Forma"
                If Not _CX_Recebidas.Forma.Trim = "" Then
                    Dados(25, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.Forma.Trim, 10))
                Else
                    Dados(25, 1) = ""
                End If

                Dados(26, 0) = "NF"
                If Not _CX_Recebidas.NF.Trim = "" Then
                    Dados(26, 1) = "?"
                    ' NF is cut to 9 characters; CF and CCob below allow 50, and CPR allows 10.
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.NF.Trim, 9))
                Else
                    Dados(26, 1) = ""
                End If

                Dados(27, 0) = "CF"
                If Not _CX_Recebidas.CF.Trim = "" Then
                    Dados(27, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.CF.Trim, 50))
                Else
                    Dados(27, 1) = ""
                End If

                Dados(28, 0) = "CPR"
                If Not _CX_Recebidas.CPR.Trim = "" Then
                    Dados(28, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.CPR.Trim, 10))
                Else
                    Dados(28, 1) = ""
                End If

                Dados(29, 0) = "CCob"
                If Not _CX_Recebidas.CCob.Trim = "" Then
                    Dados(29, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Recebidas.CCob.Trim, 50))
                Else
                    Dados(29, 1) = ""
                End If


                ' Desab is sent on every call, so at least one column and one "?" always exist,
                ' and the trailing-comma trim always has a comma to remove.
                Dados(30, 0) = "Desab"
                Dados(30, 1) = "?"
                .Parameters.AddWithValue("?", _CX_Recebidas.Desab)


                ' Example: Origem1 "A", Valor 10.5 and the remaining optional fields blank, zero
                ' or not dates give c1 = "Origem1,Valor,Desab," before the trim below.
                For n = 0 To 31
                    If Dados(n, 1) <> "" Then
                        c1 = c1 & Dados(n, 0) & ","
                    End If
                Next

                ' l1 is the length without the last character; Right confirms that character is a
                ' comma before Left drops it.
                Dim l1 As Integer = c1.ToString.Length - 1
                If Right(c1, 1) = "," Then
                    c1 = Left(c1, l1)
                End If

                ' Uses the same test as the name loop, so c2 gets exactly one "?" per listed
                ' column, "?,?,?" in the example.
                For n = 0 To 31
                    If Dados(n, 1) <> "" Then
                        c2 = c2 & Dados(n, 1) & ","
                    End If
                Next

                Dim l2 As Integer = c2.ToString.Length - 1
                If Right(c2, 1) = "," Then
                    c2 = Left(c2, l2)
                End If

                ' The example yields the column list (Origem1,Valor,Desab) and VALUES (?,?,?),
                ' with the parameters bound in that same order.
                SQL = "INSERT  INTO  CX_RECEBIDAS  (" & c1 & ")" & " VALUES (" & c2 & ")"

                .CommandText = SQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()
            _retvalor = True
            Return True

        Catch ex As Exception
            ' Rolling back discards the insert; the rethrown Exception keeps only the original
            ' message text.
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
            ' Desconectar is the last step, after the transaction and the command have been
            ' released.
            Desconectar()
        End Try


    End Function


End Class
