' Inserts one row into CX_PAGAS from the entity held in _CX_Pagas, writing only the columns that
' carry a value. AdicionarCX_PAGAS fills a two-column Dados table with each column name and either
' a "?" placeholder or an empty string. Whenever it writes "?", it adds an OleDb parameter in the
' same step. Two loops then join the names and the placeholders into the column and VALUES lists,
' so both lists and the parameter collection follow the same index order. The insert runs inside a
' ReadCommitted transaction on the connection opened by Conectar, and Desconectar runs in Finally
' whether the insert succeeds or fails.
Imports Loguin.DAL
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarCX_PAGASDao

    ''' <summary>
    ''' Transaction opened for each call; the Finally block disposes it and resets it to Nothing.
    ''' </summary>
    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    ''' <summary>
    ''' Row to insert; it must be assigned before AdicionarCX_PAGAS is called, and its string
    ''' properties must not be Nothing because each is trimmed before it is tested.
    ''' </summary>
    Public _CX_Pagas As CX_PAGAS
    ''' <summary>
    ''' Created along with the instance; the Finally block cancels it, disposes it and sets it to
    ''' Nothing.
    ''' </summary>
    Dim Command As New OleDbCommand


    ''' <summary>
    ''' Returns True after the commit; on any failure it rolls back and throws instead, so a caller
    ''' never receives the False set at the start.
    ''' </summary>
    Public Function AdicionarCX_PAGAS() As Boolean
        AdicionarCX_PAGAS = False
        Try
            Conectar()
            ' BeginTransaction needs an open connection, so Conectar must run before this line.
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command

                .Connection = connection
                .CommandType = CommandType.Text

                Dim SQL As String = ""
                ' Rows 0 to 29: column 0 holds the column name, and column 1 holds "?" when the
                ' value is sent or "" when the column is skipped.
                Dim Dados(29, 1) As Object
                Dim Vez As Integer = 0
                Dim c1, c2 As Object
                c1 = ""
                c2 = ""

                ' Parameters are added in the same order as the Dados rows, because OleDb binds
                ' "?" markers by position and ignores the name passed to AddWithValue. Text is
                ' trimmed, and empty text leaves the column out.
                Dados(0, 0) = "Origem1"
                If Not _CX_Pagas.Origem1.Trim = "" Then
                    Dados(0, 1) = "?"
                    ' Left caps the text at 100 characters and returns shorter strings unchanged.
                    .Parameters.AddWithValue("?", Left(_CX_Pagas.Origem1.Trim, 100))
                Else
                    Dados(0, 1) = ""
                End If

                Dados(1, 0) = "Origem2"
                If Not _CX_Pagas.Origem2.Trim = "" Then
                    Dados(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Pagas.Origem2.Trim, 100))
                Else
                    Dados(1, 1) = ""
                End If

                Dados(2, 0) = "CCliFor"
                ' Numeric values of zero or below are left out of the INSERT rather than stored as
                ' zero.
                If _CX_Pagas.CCliFor > 0 Then
                    Dados(2, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.CCliFor)
                Else
                    Dados(2, 1) = ""
                End If

                Dados(3, 0) = "NCliFor"
                If Not _CX_Pagas.NCliFor.Trim = "" Then
                    Dados(3, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Pagas.NCliFor.Trim, 100))
                Else
                    Dados(3, 1) = ""
                End If

                Dados(4, 0) = "Cheque"
                If Not _CX_Pagas.Cheque.Trim = "" Then
                    Dados(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Pagas.Cheque.Trim, 10))
                Else
                    Dados(4, 1) = ""
                End If

                Dados(5, 0) = "CConta"
                If _CX_Pagas.CConta > 0 Then
                    Dados(5, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.CConta)
                Else
                    Dados(5, 1) = ""
                End If

                Dados(6, 0) = "CMoeda"
                If _CX_Pagas.CMoeda > 0 Then
                    Dados(6, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.CMoeda)
                Else
                    Dados(6, 1) = ""
                End If

                Dados(7, 0) = "TDoc"
                If Not _CX_Pagas.TDoc.Trim = "" Then
                    Dados(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Pagas.TDoc.Trim, 10))
                Else
                    Dados(7, 1) = ""
                End If

                Dados(8, 0) = "Bco"
                If Not _CX_Pagas.Bco.Trim = "" Then
                    Dados(8, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Pagas.Bco.Trim, 10))
                Else
                    Dados(8, 1) = ""
                End If

                Dados(9, 0) = "DMov"
                ' Dates are sent only when IsDate accepts the value.
                If IsDate(_CX_Pagas.DMov) Then
                    Dados(9, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.DMov)
                Else
                    Dados(9, 1) = ""
                End If

                Dados(10, 0) = "DEmis"
                If IsDate(_CX_Pagas.DEmis) Then
                    Dados(10, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.DEmis)
                Else
                    Dados(10, 1) = ""
                End If

                Dados(11, 0) = "DVenc"
                If IsDate(_CX_Pagas.DVenc) Then
                    Dados(11, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.DVenc)
                Else
                    Dados(11, 1) = ""
                End If

                Dados(12, 0) = "DDesc"
                If IsDate(_CX_Pagas.DDesc) Then
                    Dados(12, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.DDesc)
                Else
                    Dados(12, 1) = ""
                End If

                Dados(13, 0) = "Doc"
                If Not _CX_Pagas.Doc.Trim = "" Then
                    Dados(13, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Pagas.Doc.Trim, 100))
                Else
                    Dados(13, 1) = ""
                End If

                Dados(14, 0) = "Valor"
                If _CX_Pagas.Valor > 0 Then
                    Dados(14, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.Valor)
                Else
                    Dados(14, 1) = ""
                End If

                Dados(15, 0) = "Pago"
                If _CX_Pagas.Pago > 0 Then
                    Dados(15, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.Pago)
                Else
                    Dados(15, 1) = ""
                End If

                Dados(16, 0) = "Juro"
                If _CX_Pagas.Juro > 0 Then
                    Dados(16, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.Juro)
                Else
                    Dados(16, 1) = ""
                End If

                Dados(17, 0) = "iDesc"
                If _CX_Pagas.iDesc > 0 Then
                    Dados(17, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.iDesc)
                Else
                    Dados(17, 1) = ""
                End If

                ' The brackets keep DESC, an SQL keyword, from being read as a sort direction.
                Dados(18, 0) = "[Desc]"
                If _CX_Pagas.Desc > 0 Then
                    Dados(18, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.Desc)
                Else
                    Dados(18, 1) = ""
                End If

                Dados(19, 0) = "Obs2"
                ' Obs2 and Obs1 are trimmed but not shortened, unlike the other text columns.
                If Not _CX_Pagas.Obs2.Trim = "" Then
                    Dados(19, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.Obs2.Trim)
                Else
                    Dados(19, 1) = ""
                End If

                Dados(20, 0) = "Obs1"
                If Not _CX_Pagas.Obs1.Trim = "" Then
                    Dados(20, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.Obs1.Trim)
                Else
                    Dados(20, 1) = ""
                End If

                Dados(21, 0) = "CVend"
                If _CX_Pagas.CVend > 0 Then
                    Dados(21, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.CVend)
                Else
                    Dados(21, 1) = ""
                End If

                Dados(22, 0) = "CCusto"
                If _CX_Pagas.CCusto > 0 Then
                    Dados(22, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.CCusto)
                Else
                    Dados(22, 1) = ""
                End If

                Dados(23, 0) = "COutro"
                If _CX_Pagas.COutro > 0 Then
                    Dados(23, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.COutro)
                Else
                    Dados(23, 1) = ""
                End If

                Dados(24, 0) = "TPgto"
                If Not _CX_Pagas.TPgto.Trim = "" Then
                    Dados(24, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Pagas.TPgto.Trim, 2))
                Else
                    Dados(24, 1) = ""
                End If

                Dados(25, 0) = "Forma"
                If Not _CX_Pagas.Forma.Trim = "" Then
                    Dados(25, 1) = "?"
                    .Parameters.AddWithValue("?", Left(_CX_Pagas.Forma.Trim, 10))
                Else
                    Dados(25, 1) = ""
                End If

                Dados(26, 0) = "CBco"
                If _CX_Pagas.CBco > 0 Then
                    Dados(26, 1) = "?"
                    .Parameters.AddWithValue("?", _CX_Pagas.CBco)
                Else
                    Dados(26, 1) = ""
                End If


                ' Row 27 gets only an empty placeholder and no name, so the loops skip it. Row 29
                ' is never set, and its Nothing compares equal to "" in VB, so it is skipped as
                ' well.
                Dados(27, 1) = ""

                ' Desab is always sent, so the column list is never empty and always ends with
                ' Desab.
                Dados(28, 0) = "Desab"
                Dados(28, 1) = "?"
                .Parameters.AddWithValue("?", _CX_Pagas.Desab)


                ' Example: with Origem1 "A", CConta 5 and every other optional field empty, zero
                ' or not a date, c1 becomes "Origem1,CConta,Desab" after the trailing comma is
                ' cut.
                For n = 0 To 29
                    If Dados(n, 1) <> "" Then
                        c1 = c1 & Dados(n, 0) & ","
                    End If
                Next

                Dim l1 As Integer = c1.ToString.Length - 1
                If Right(c1, 1) = "," Then
                    c1 = Left(c1, l1)
                End If

                ' Uses the same filter as the name loop, so c2 holds one "?" per name; in the
                ' example above it becomes "?,?,?".
                For n = 0 To 29
                    If Dados(n, 1) <> "" Then
                        c2 = c2 & Dados(n, 1) & ","
                    End If
                Next

                Dim l2 As Integer = c2.ToString.Length - 1
                If Right(c2, 1) = "," Then
                    c2 = Left(c2, l2)
                End If

                ' Only column names from the fixed Dados table enter the SQL text; every value
                ' travels as a parameter.
                SQL = "INSERT  INTO  CX_PAGAS  (" & c1 & ")" & " VALUES (" & c2 & ")"

                .CommandText = SQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()
            _retvalor = True
            Return True

        Catch ex As Exception
            ' Rollback undoes the insert, and the caller receives a new Exception carrying only
            ' the original message.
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
            ' Desconectar runs last, after the transaction and the command have been released.
            Desconectar()
        End Try


    End Function


End Class
