' Counts the receivables in ARECEBER and splits them by due date against one reference day into
' overdue, due that day and due later. The reference day is today unless a date is passed. Either
' way it becomes an Access #MM/dd/yyyy# literal spliced into the SQL text, so the command has no
' parameters. The single result row is filled into a new DataTable. Finally disposes the command
' and adapter and calls Conexao.Desconectar, whether the query succeeds or fails.
Imports System.Data.OleDb
Imports Loguin.DAL
Public Class ObterAreceberVencido_VenceHoje_AvencerDao

    ''' <summary>
    ''' Per-call state: each call resets these and Finally disposes them and sets them to Nothing,
    ''' so nothing carries over between calls.
    ''' </summary>
    Dim dt As DataTable
    Dim Command As New OleDbCommand
    Dim _oledap As OleDbDataAdapter = Nothing

    Public Function ObterAreceberVencido_VenceHoje_Avencer(Optional ByVal dataParametro As Date? = Nothing) As DataTable

        Try

            dt = Nothing
            Command = New OleDb.OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection

            Dim SQLString As String = ""

            If dataParametro Is Nothing Then

                Dim DiaVcto As String = ""
                ' Round-tripping through the short-date string drops the time of day, so the
                ' comparisons are against midnight of the reference day.
                Dim DiaHoje As Date = FormatDateTime(Date.Now, vbShortDate)
                ' Jet reads # literals month-first, so day 5 of month 3 must be written 03/05; a
                ' day-first string would name a different date.
                DiaVcto = "#" & DiaHoje.ToString("MM/dd/yyyy") & "#"

                ' IIf yields 1 or 0 per row and Sum counts the 1s. For example, 3 overdue rows, 1
                ' due today and 2 due later give 3, 1 and 2, with TOTAL GERAL 6. A row whose DVenc
                ' is Null makes each comparison Null, which IIf treats as false, so that row adds
                ' only to TOTAL GERAL.
                SQLString = "SELECT Count(*) AS [TOTAL GERAL], Sum(IIf([AReceber].[DVenc]<" & DiaVcto & ",1,0)) AS [TOTAL VENCIDO], " & _
                                " Sum(IIf([AReceber].[DVenc]=" & DiaVcto & ",1,0)) AS [VENCE HOJE], Sum(IIf([AReceber].[DVenc]>" & DiaVcto & ",1,0)) AS [A VENCER] " & _
                                " FROM ARECEBER;"

            Else

                Dim DiaVcto As String = ""
                Dim DiaHoje As Date = FormatDateTime(dataParametro, vbShortDate)
                DiaVcto = "#" & DiaHoje.ToString("MM/dd/yyyy") & "#"

                SQLString = "SELECT Count(*) AS [TOTAL GERAL], Sum(IIf([AReceber].[DVenc]< " & DiaVcto & ",1,0)) AS [TOTAL VENCIDO], " & _
                               " Sum(IIf([AReceber].[DVenc]= " & DiaVcto & " ,1,0)) AS [VENCE HOJE], Sum(IIf([AReceber].[DVenc]> " & DiaVcto & " ,1,0)) AS [A VENCER] " & _
                               " FROM ARECEBER;"


            End If

            Command.CommandText = SQLString
            _oledap = New OleDb.OleDbDataAdapter(Command)

            dt = New DataTable

            _oledap.Fill(dt)

            Command.Dispose()
            Return dt

        Catch ex As Exception
            ' Callers get a plain Exception carrying only the message text; the original exception
            ' type is not kept.
            Throw New Exception(ex.Message)
        Finally
            If Not IsNothing(_oledap) Then
                _oledap.Dispose()
                _oledap = Nothing
            End If
            If Not IsNothing(Command) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try

    End Function

End Class
