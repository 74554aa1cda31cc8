' Builds and runs a filtered query over the CX_RECIBO receipt table and returns every matching
' row, newest document first, as a DataTable. The method collects optional criteria into a small
' table of condition and value pairs. Text and value criteria become OleDb parameters, while the
' date range goes straight into the SQL as literals. The active conditions are then joined with
' And. Each call opens the shared Conexao connection and, in Finally, closes it along with the
' command and adapter held in fields.
Imports Loguin.DAL
Imports System.Data.OleDb
Public Class ObterRelacaoRecibosDao
    Dim Dt As DataTable
    Dim Command As New System.Data.OleDb.OleDbCommand
    Dim da As OleDbDataAdapter = Nothing

    ''' <summary>
    ''' A blank text argument, a missing date, or a valor of zero or less leaves that criterion out;
    ''' with nothing supplied, the query is Select * FROM CX_RECIBO order by DOC DESC.
    ''' </summary>
    Public Function ObterRelacaoRecibos(Optional ByVal Tipo As String = "", Optional ByVal Doc As String = "", Optional ByVal NClifor As String = "", Optional ByVal dtInicio As Date? = Nothing, Optional ByVal dtFinal As Date? = Nothing, Optional ByVal valor As Double = 0) As DataTable
        Dim Sql As String = ""
        Try
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim i As Integer = 0
                Dim strRowFilter As Object = ""
                ' Rows 0 to 5 each hold a condition prefix in column 0 and a placeholder or
                ' literal in column 1; row 5 is never filled and row 3 only when both dates are
                ' given, so the loop skips those rows.
                Dim str1Temp(5, 1)
                str1Temp(0, 0) = "Tipo Like "
                If Tipo.Trim <> "" Then
                    str1Temp(0, 1) = "@Tipo"
                    .Parameters.Add("@Tipo", OleDbType.[Char]).Value = Tipo.Trim
                Else
                    str1Temp(0, 1) = ""
                End If
                str1Temp(1, 0) = "Doc Like "
                If Doc.Trim <> "" Then
                    str1Temp(1, 1) = "@Doc"
                    .Parameters.Add("@Doc", OleDbType.[Char]).Value = Doc.Trim
                Else
                    str1Temp(1, 1) = ""
                End If
                str1Temp(2, 0) = "NClifor Like "
                If NClifor.Trim <> "" Then
                    str1Temp(2, 1) = "@NCLifor"
                    ' Only NClifor is wrapped in %, so it matches anywhere in the field; Tipo and
                    ' Doc are passed trimmed, as given.
                    .Parameters.Add("@NCLifor", OleDbType.[Char]).Value = "%" & NClifor.Trim & "%"
                Else
                    str1Temp(2, 1) = ""
                End If
                ' Both ends of the range are needed; the dates go into the SQL as #MM/dd/yyyy#
                ' literals with the time part dropped, so they take no parameter and the
                ' positional order of the OleDb parameters still matches the placeholders.
                If dtFinal IsNot Nothing AndAlso dtInicio IsNot Nothing Then
                    Dim inicio1 As String = ""
                    Dim i1 As Date = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
                    Dim final1 As String = ""
                    Dim i2 As Date = FormatDateTime(dtFinal.Value, DateFormat.ShortDate)
                    str1Temp(3, 0) = "DEmis Between "
                    If IsDate(dtInicio) AndAlso IsDate(dtFinal) Then
                        inicio1 = "#" & i1.ToString("MM/dd/yyyy") & "#"
                        final1 = "#" & i2.ToString("MM/dd/yyyy") & "#"
                        str1Temp(3, 1) = inicio1 & " and " & final1
                    Else
                        str1Temp(3, 1) = ""
                    End If
                End If
                str1Temp(4, 0) = "Valor= "
                If Val(valor) > 0 Then
                    str1Temp(4, 1) = "@Valor"
                    .Parameters.Add("@Valor", OleDbType.Double).Value = valor
                Else
                    str1Temp(4, 1) = ""
                End If
                ' Appends each filled row followed by And, e.g. Tipo R and valor 10 give Tipo Like
                ' @Tipo And Valor= @Valor And; the next step cuts the last five characters, which
                ' are ' And ', and adds WHERE in front.
                Dim nCamposSearch As Integer = 0
                Do
                    If str1Temp(nCamposSearch, 1) <> "" Then
                        i = i + 1
                        strRowFilter = strRowFilter & str1Temp(nCamposSearch, 0) & str1Temp(nCamposSearch, 1) & " And "
                    End If
                    nCamposSearch = nCamposSearch + 1
                Loop While nCamposSearch <= 5
                If strRowFilter.ToString <> "" Then
                    strRowFilter = "WHERE " & Left(strRowFilter, Len(strRowFilter) - 5)
                End If
                Sql = "Select  *  FROM  CX_RECIBO  " & strRowFilter & " order by DOC DESC"
                .CommandText = Sql
            End With
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' Only the message of the original exception is passed on to the caller.
            Throw New Exception(ex.Message)
        Finally
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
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
