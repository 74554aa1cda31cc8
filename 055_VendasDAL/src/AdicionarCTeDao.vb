' Inserts one row into the CTe table inside its own ReadCommitted transaction, and builds the
' column list and the VALUES list only from arguments that carry a value. Each argument is checked
' in turn. When it passes, its column name is recorded in a two-column array with a "?" marker,
' and its value is added as a positional OleDb parameter, so the array order and the parameter
' order stay in step. Conectar opens the shared connection before the transaction starts, and
' Desconectar closes it in the Finally block, where the command field is also disposed.
Imports Loguin.DAL.Conexao
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' The transaction and command are held as fields, and Finally disposes Command and sets it to
''' Nothing, so an instance supports only one call to AdicionarCTe.
''' </summary>
Public Class AdicionarCTeDao

    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    Dim Command As New OleDbCommand

    ''' <summary>
    ''' Returns True after a commit. The string arguments must not be Nothing, because .Trim is
    ''' called on each of them before the value is used.
    ''' </summary>
    Function AdicionarCTe(ByVal DOC As String,
                          ByVal SituacaoCte As String,
                          ByVal DEMIS As Date,
                          ByVal DataAutorizacao As Date,
                          ByVal ProtocoloAutorizacao As String,
                          ByVal ChaveCTe As String,
                          ByVal CaminhoCTe As String,
                          ByVal XMLString As String,
                          ByVal tpEmit As String,
                          ByVal CEmit As Integer,
                          ByVal CDest As Integer,
                          ByVal CReme As Integer,
                          ByVal vTPrest As Double,
                          Optional ByVal cMDF As String = "") As Boolean
        Try
            Conectar()

            ' The transaction runs on the connection that Conectar opened, and the command is
            ' bound to it just before execution.
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim SQL As String = ""

                Dim array(,) As Object
                ' Rows 0 to 14 hold the column name in column 0, and in column 1 either "?" when
                ' the value is sent or "" when it is left out. Row 14 is never filled and stays
                ' Nothing, which compares equal to "" and is skipped.
                ReDim array(14, 1)
                Dim cont As Integer = 0

                Dim cmp As Object = ""
                Dim valores As Object = ""

                array(0, 0) = "DOC"
                ' Val turns DOC into a number, so a blank or non-numeric DOC such as "abc" gives 0
                ' and the column is omitted, while "00123" gives 123 and the original string is
                ' sent.
                If Val(DOC) <> 0 Then
                    array(0, 1) = "?"
                    .Parameters.AddWithValue("?", DOC)
                Else
                    array(0, 1) = ""
                End If
                array(1, 0) = "SituacaoCte"
                If SituacaoCte.Trim <> "" Then
                    array(1, 1) = "?"
                    .Parameters.AddWithValue("?", SituacaoCte.ToString.Trim)
                Else
                    array(1, 1) = ""
                End If
                array(2, 0) = "DEMIS"
                ' A Date argument always passes IsDate, so DEMIS and DataAutorizacao are always
                ' part of the insert.
                If IsDate(DEMIS) Then
                    array(2, 1) = "?"
                    .Parameters.AddWithValue("?", DEMIS)
                Else
                    array(2, 1) = ""
                End If
                array(3, 0) = "DataAutorizacao"
                If IsDate(DataAutorizacao) Then
                    array(3, 1) = "?"
                    .Parameters.AddWithValue("?", DataAutorizacao)
                Else
                    array(3, 1) = ""
                End If
                array(4, 0) = "ProtocoloAutorizacao"
                If ProtocoloAutorizacao.Trim <> "" Then
                    array(4, 1) = "?"
                    .Parameters.AddWithValue("?", ProtocoloAutorizacao.ToString.Trim)
                Else
                    array(4, 1) = ""
                End If
                array(5, 0) = "ChaveCTe"
                If ChaveCTe.Trim <> "" Then
                    array(5, 1) = "?"
                    .Parameters.AddWithValue("?", ChaveCTe.ToString.Trim)
                Else
                    array(5, 1) = ""
                End If
                array(6, 0) = "CaminhoCTe"
                If CaminhoCTe.Trim <> "" Then
                    array(6, 1) = "?"
                    .Parameters.AddWithValue("?", CaminhoCTe.ToString.Trim)
                Else
                    array(6, 1) = ""
                End If
                XMLString = ""
                array(7, 0) = "XMLString"
                If XMLString.Trim <> "" Then
                    array(7, 1) = "?"
                    .Parameters.AddWithValue("?", XMLString.ToString.Trim)
                Else
                    array(7, 1) = ""
                End If
                array(8, 0) = "tpEmit"
                If tpEmit.Trim <> "" Then
                    array(8, 1) = "?"
                    .Parameters.AddWithValue("?", tpEmit.ToString.Trim)
                Else
                    array(8, 1) = ""
                End If
                array(9, 0) = "CEmit"
                ' CEmit, CDest, CReme and vTPrest are sent only when greater than zero, and a zero
                ' or negative value leaves the column out.
                If CEmit > 0 Then
                    array(9, 1) = "?"
                    .Parameters.AddWithValue("?", CEmit)
                Else
                    array(9, 1) = ""
                End If
                array(10, 0) = "CDest"
                If CDest > 0 Then
                    array(10, 1) = "?"
                    .Parameters.AddWithValue("?", CDest)
                Else
                    array(10, 1) = ""
                End If
                array(11, 0) = "CReme"
                If CReme > 0 Then
                    array(11, 1) = "?"
                    .Parameters.AddWithValue("?", CReme)
                Else
                    array(11, 1) = ""
                End If
                array(12, 0) = "vTPrest"
                If vTPrest > 0 Then
                    array(12, 1) = "?"
                    .Parameters.AddWithValue("?", vTPrest)
                Else
                    array(12, 1) = ""
                End If
                array(13, 0) = "cMDF"
                If cMDF.Trim <> "" Then
                    array(13, 1) = "?"
                    .Parameters.AddWithValue("?", cMDF.ToString.Trim)
                Else
                    array(13, 1) = ""
                End If


                ' Rows are walked in ascending order, the same order in which the parameters were
                ' added, because OleDb binds "?" markers by position and not by name.
                For i = 0 To 14
                    If array(i, 1) <> "" Then
                        cmp = cmp & array(i, 0) & ","
                    End If
                Next

                ' Drops the trailing comma: for "DOC,ChaveCTe," the length is 13, ind is 12, and
                ' Left keeps "DOC,ChaveCTe".
                Dim ind As Integer = cmp.ToString.Length - 1
                If Right(cmp, 1) = "," Then
                    cmp = Left(cmp, ind)
                End If


                ' Builds the VALUES list from the same rows, giving one "?" per included column,
                ' for example "?,?,?" for three columns.
                For i = 0 To 14
                    If array(i, 1) <> "" Then
                        valores = valores & array(i, 1) & ","
                    End If
                Next

                ind = valores.ToString.Length - 1
                If Right(valores, 1) = "," Then
                    valores = Left(valores, ind)
                End If

                SQL = "INSERT  INTO  CTe  (" & cmp & ")" _
                      & " VALUES (" & valores & ")"


                .CommandText = SQL

                .Transaction = _transacao

                .ExecuteNonQuery()
                ' Clears the parameters after execution so the positional list does not carry over
                ' on the command.
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _retvalor = True
            Return True
        Catch ex As Exception
            ' Rollback undoes the insert before the error is rethrown, and the caller receives
            ' only ex.Message in a new Exception.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Runs on success and on failure. It disposes the transaction, then cancels, disposes
            ' and clears Command before Desconectar closes the connection.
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
