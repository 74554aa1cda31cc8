' Sums the PAGO amounts in CX_PAGAS by month of a caller-chosen date column, optionally limited to
' a date range, and returns columns MES and SOMA_PAG. The column name is validated and spliced
' into the SQL text. The range becomes Access #MM/dd/yyyy# literals, so the command has no
' parameters. An inner query totals payments per distinct date value, and the outer query adds
' those totals up per month.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports Loguin.DAL
Public Class ObterContasPagasMesaMesDao

    Private Dt As DataTable
    Private Command As New OleDb.OleDbCommand
    Private da As OleDb.OleDbDataAdapter = Nothing

    Public Function ObterContasPagasMesaMes(Optional ByVal dInicio As Date? = Nothing, Optional ByVal dTFim As Date? = Nothing, Optional ByVal porOnde As String = "DVenc") As DataTable
        Try

            ' porOnde appears as a bare column name in the SELECT, in both GROUP BYs and in the
            ' filter. Only a single word of letters, digits and underscores is accepted, and the
            ' check runs before any connection is opened.
            If porOnde Is Nothing OrElse Not Regex.IsMatch(porOnde, "^\w+$") Then
                Throw New ArgumentException("Nome de coluna inválido.", "porOnde")
            End If

            Dim SQLString As String = ""
            Command = New OleDb.OleDbCommand
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text
                ' Row 0 holds the date condition; row 1 is never set and the loop skips it.
                Dim Concats(1, 1) As Object
                Dim TotalDeCampos As Integer = 0
                Dim Where As Object = ""

                ' Both ends are needed; if either is missing, the query covers every row in
                ' CX_PAGAS.
                If Not dInicio Is Nothing AndAlso Not dTFim Is Nothing Then
                    Concats(0, 0) = porOnde & " Between "
                    Dim DataMov As String = ""
                    Dim DataMovI As Date = FormatDateTime(dInicio, vbShortDate)
                    Dim DataMovFim As String = ""
                    Dim DataMovF As Date = FormatDateTime(dTFim, vbShortDate)
                    DataMov = "#" & DataMovI.ToString("MM/dd/yyyy") & "#"
                    DataMovFim = "#" & DataMovF.ToString("MM/dd/yyyy") & "#"
                    Concats(0, 1) = DataMov & " and " & DataMovFim

                Else
                    Concats(0, 1) = ""
                End If


                For i As Integer = 0 To 1
                    If Concats(i, 1) <> "" Then
                        TotalDeCampos = TotalDeCampos + 1
                        Where = Where & Concats(i, 0) & Concats(i, 1) & " And "
                    End If
                Next

                ' Cuts the trailing ' And ', so 'DVenc Between #a# and #b# And ' becomes 'WHERE
                ' DVenc Between #a# and #b#'.
                If Where.ToString <> "" Then Where = "WHERE " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Where, Len(Where) - 5)

                ' Months are numbered 1 to 12 without the year, so when the range spans years,
                ' equal months from different years fall into one row. For example, payments of
                ' 100 and 50 on two days of month 4 give MES 4 and SOMA_PAG 150.
                SQLString = "SELECT Month(" & porOnde & ") AS MES, Sum(TUDO.TOTAL_PAG) AS SOMA_PAG  " & _
                            "FROM [SELECT  CX_PAGAS." & porOnde & ", SUM(CX_PAGAS.PAGO) AS TOTAL_PAG " & _
                            "FROM CX_PAGAS " & _
                            "GROUP BY " & porOnde & "]. AS TUDO " & Where & _
                            " GROUP BY Month(" & porOnde & ");"

                .CommandText = SQLString
            End With

            da = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally

            If Not IsNothing(da) Then
                da.Dispose()
                da = Nothing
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
