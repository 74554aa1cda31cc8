' Totals the PAGO amounts of CX_PAGAS, joined to CX_CONTA for the account name, by month of a
' caller-chosen date column. The totals can be limited to a date range and to one account. The
' column name in porOnde is spliced into the SQL, so it is checked first. Dates become Access
' #MM/dd/yyyy# literals, while the account code goes in as a parameter. An inner query sums per
' date value and account, and the outer one re-sums those per month, either keeping document and
' client detail or, with agrupar, collapsing to one row per account.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports Loguin.DAL
Public Class ObterContasPagasMesaMesContaGerencialDao

    Private Dt As DataTable
    Private Command As New OleDb.OleDbCommand
    Private da As OleDb.OleDbDataAdapter = Nothing

    Public Function ObterContasPagasMesaMesContaGerencial(Optional ByVal dInicio As Date? = Nothing, Optional ByVal dTFim As Date? = Nothing, Optional ByVal porOnde As String = "DVenc", Optional ByVal CConta As Integer = 0, Optional ByVal agrupar As Boolean = False) As DataTable

        Try

            ' porOnde is pasted in as a bare column name in several places, so anything but one
            ' word of letters, digits or underscores is rejected with an ArgumentException before
            ' a connection is opened.
            If porOnde Is Nothing OrElse Not Regex.IsMatch(porOnde, "^\w+$") Then
                Throw New ArgumentException("Nome de coluna inválido.", "porOnde")
            End If

            Dim SQLString As String = ""
            Command = New OleDb.OleDbCommand
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text
                ' Each row is a condition prefix and its value, and an empty or Nothing value
                ' skips the row. Row 0 is the date range and row 1 the account; row 2 is never
                ' filled.
                Dim Concats(2, 1) As Object
                Dim TotalDeCampos As Integer = 0
                Dim Where As Object = ""

                ' The range applies only when both dates are given; with just one of them, no date
                ' filter is added.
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

                Concats(1, 0) = "CXX_PAGAS.CConta = "
                ' An account of zero or less means no account filter. The parameter is added only
                ' when its placeholder is in the text, which keeps OleDb's positional binding
                ' aligned.
                If Val(CConta) > 0 Then
                    Concats(1, 1) = "@CConta"
                    .Parameters.Add("@CConta", OleDb.OleDbType.Integer).Value = CConta
                Else
                    Concats(1, 1) = ""
                End If

                For i As Integer = 0 To 2
                    If Concats(i, 1) <> "" Then
                        TotalDeCampos = TotalDeCampos + 1
                        Where = Where & Concats(i, 0) & Concats(i, 1) & " And "
                    End If
                Next

                ' With both filters the result reads 'WHERE DVenc Between #..# and #..# And
                ' CXX_PAGAS.CConta = @CConta' once the trailing ' And ' (5 characters) is cut.
                If Where.ToString <> "" Then Where = "WHERE " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Where, Len(Where) - 5)

                ' The [ ... ]. AS TUDO form is Access's bracketed derived-table syntax. Month()
                ' gives 1 to 12 without the year, so a range spanning two years merges the same
                ' month of both years into one group.
                If agrupar = False Then
                    SQLString = "SELECT CX_PAGAS.Doc AS DOC, CX_PAGAS.NClifor AS NCLIFOR," & _
                        "CX_PAGAS.CCONTA AS CONTA, CX_CONTA.NCONTA AS DESCRICAO, Month(" & porOnde & ") AS MES, Sum(TUDO.TOTAL_PAG) AS SOMA_PAG  " & _
                                    "FROM [SELECT   CX_PAGAS.Doc, CX_PAGAS.CCONTA ,CX_PAGAS.NCLifor, " & _
                                    " CX_CONTA.NCONTA ,CX_PAGAS." & porOnde & ", SUM(CX_PAGAS.PAGO) AS TOTAL_PAG   " & _
                                     "FROM   CX_PAGAS INNER JOIN  CX_CONTA ON CX_PAGAS.CCONTA =  CX_CONTA.CCONTA  " & _
                                     "GROUP BY " & porOnde & ",  CX_PAGAS.CCONTA, CX_CONTA.NCONTA, CX_PAGAS.Doc , CX_PAGAS.NClifor]. AS TUDO " & Where & " AND ((TUDO.CCONTA)>0) " & _
                                     " GROUP BY CX_PAGAS.CCONTA, CX_CONTA.NCONTA, Month(" & porOnde & "),CX_PAGAS.Doc , CX_PAGAS.NClifor;"
                Else
                    ' Grouped mode drops document, client and month, returning one total per
                    ' account over the whole filtered range.
                    SQLString = "SELECT CX_PAGAS.CCONTA AS CONTA, CX_CONTA.NCONTA AS DESCRICAO, Sum(TUDO.TOTAL_PAG) AS SOMA_PAG  " & _
                                  "FROM    [SELECT  CX_PAGAS.CCONTA ,  CX_CONTA.NCONTA ,CX_PAGAS." & porOnde & ", SUM(CX_PAGAS.PAGO) AS TOTAL_PAG    " & _
                                                                                 "FROM   CX_PAGAS INNER JOIN  CX_CONTA ON CX_PAGAS.CCONTA =  CX_CONTA.CCONTA  " & _
                                                                                 "GROUP BY " & porOnde & ",  CX_PAGAS.CCONTA, CX_CONTA.NCONTA]. AS TUDO " & Where & " AND ((TUDO.CCONTA)>0) " & _
                                                                                 " GROUP BY CX_PAGAS.CCONTA, CX_CONTA.NCONTA;"
                End If

                .CommandText = SQLString
            End With

            da = New OleDb.OleDbDataAdapter(Command)

            Dt = New DataTable

            da.Fill(Dt)

            Return Dt

        Catch ex As Exception
            ' Only the message of the failure reaches the caller; the original exception type is
            ' lost.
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
