' Queries the CX_FOLHA table, joined with CX_HP and CLIFOR, through OleDb and returns the rows as
' a DataTable. When CALCANTERIOR is set, it instead returns the debit and credit totals of one
' CClifor before a start date. Each optional argument that is non-empty or above zero adds one
' condition to a WHERE clause, built from a table of labels and placeholders. The matching OleDb
' parameters are added in the same order as the placeholders. The shared Loguin.DAL.Conexao
' connection is opened before the command is built and is closed in Finally, on success and on
' error alike.
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterRelacaoCX_FolhaDao
    ''' <summary>
    ''' Dt, Command and da are fields so that Finally can release the adapter and command whichever
    ''' path the query took.
    ''' </summary>
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter

    ''' <summary>
    ''' Zero, an empty string or Nothing in any argument means the matching filter is left out, so a
    ''' call with no arguments returns every CX_FOLHA row.
    ''' </summary>
    Public Function ObterRelacaoCX_Folha(Optional ByVal NClifor As String = "" _
                                                   , Optional ByVal NHp As String = "" _
                                                   , Optional ByVal Obs As String = "" _
                                                   , Optional ByVal Natu As String = "" _
                                                   , Optional ByVal CHp As Integer = 0 _
                                                   , Optional ByVal CClifor As Integer = 0 _
                                                   , Optional ByVal Valor As Double = 0 _
                                                   , Optional ByVal dtInicio As Date? = Nothing _
                                                                , Optional ByVal dtFim As Date? = Nothing _
                                                       , Optional ByVal ID As Integer = 0 _
                                                       , Optional ByVal CALCANTERIOR As Boolean = False _
                                 ) As DataTable

        Try
            Dim StrSql As String = ""
            With Command
                Call Loguin.DAL.Conexao.Conectar()
                Command.Connection = Loguin.DAL.Conexao.connection
                .CommandType = CommandType.Text
                ' The filtered listing and the CALCANTERIOR totals are exclusive: only one of the
                ' two blocks sets StrSql.
                If Not CALCANTERIOR Then
                    ' Column 0 of each row holds the SQL text placed before the placeholder, and
                    ' column 1 holds the placeholder, or "" when that filter is unused.
                    Dim Param(8, 1) As Object
                    Dim Cont As Integer = 0
                    Dim Where As Object = ""

                    Param(0, 0) = "CX_FOLHA.CHp="
                    ' OleDb binds parameters by position, not by name, so every Parameters.Add
                    ' must run in the same row order in which the loop below emits the
                    ' placeholders.
                    If CHp > 0 Then
                        Param(0, 1) = "@CHp"
                        .Parameters.Add("@CHp", OleDbType.Integer).Value = CHp
                    Else
                        Param(0, 1) = ""
                    End If

                    Param(1, 0) = "NHp Like"
                    If Not NHp.Trim = "" Then
                        Param(1, 1) = "@NHp"
                        ' The value is wrapped in % wildcards, so an NHp of "ab" becomes "%ab%"
                        ' and matches any name containing ab.
                        .Parameters.Add("@NHp", OleDbType.Char).Value = "%" & NHp.Trim & "%"
                    Else
                        Param(1, 1) = ""
                    End If

                    Param(2, 0) = "CX_FOLHA.CClifor="
                    If CClifor > 0 Then
                        Param(2, 1) = "@CClifor"
                        .Parameters.Add("@CClifor", OleDbType.Integer).Value = CClifor
                    Else
                        Param(2, 1) = ""
                    End If

                    Param(3, 0) = "Clifor.NCLifor Like"
                    If Not NClifor.Trim = "" Then
                        Param(3, 1) = "@NCLifor"
                        .Parameters.Add("@NCLifor", OleDbType.Char).Value = "%" & NClifor.Trim & "%"
                    Else
                        Param(3, 1) = ""
                    End If

                    Param(4, 0) = "ID="
                    If ID > 0 Then
                        Param(4, 1) = "@ID"
                        .Parameters.Add("@ID", OleDbType.Integer).Value = ID
                    Else
                        Param(4, 1) = ""
                    End If

                    Param(5, 0) = "Obs Like"
                    If Not Obs.Trim = "" Then
                        Param(5, 1) = "@Obs"
                        .Parameters.Add("@Obs", OleDbType.Char).Value = "%" & Obs.Trim & "%"
                    Else
                        Param(5, 1) = ""
                    End If

                    Param(6, 0) = "Valor="
                    ' Only a positive Valor filters, so 0 and negative amounts never restrict the
                    ' result.
                    If Valor > 0 Then
                        Param(6, 1) = "@Valor"
                        .Parameters.Add("@Valor", OleDbType.Double).Value = Valor
                    Else
                        Param(6, 1) = ""
                    End If

                    ' The date range applies only when both dates are given; a single date on its
                    ' own is ignored.
                    If dtInicio.HasValue AndAlso dtFim.HasValue Then
                        Dim dataInicial As String = ""
                        ' FormatDateTime yields a short-date string, and converting it back to
                        ' Date drops any time part before the literal is built.
                        Dim MudiInicio As Date = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
                        Dim dataFinal As String = ""
                        Dim MudiFim As Date = FormatDateTime(dtFim.Value, DateFormat.ShortDate)
                        dataInicial = "#" & MudiInicio.ToString("MM/dd/yyyy") & "#"
                        dataFinal = "#" & MudiFim.ToString("MM/dd/yyyy") & "#"
                        ' The whole condition, with #MM/dd/yyyy# literals rather than parameters,
                        ' sits in column 1, so row 7 needs no label in column 0.
                        Param(7, 1) = "DIni >= " & dataInicial & " and DFim <= " & dataFinal
                    Else
                        Param(7, 1) = ""
                    End If

                    ' Rows never filled, such as row 8, hold Nothing, which the comparison treats
                    ' as empty, so they are skipped.
                    For i As Integer = 0 To 8
                        If Not Param(i, 1) = "" Then
                            Cont = Cont + 1
                            Where = Where & Param(i, 0) + Param(i, 1) + " AND "
                        End If
                    Next
                    If Not Where.ToString = "" Then
                        ' Five characters are cut to drop the last " AND ". For example, CHp 3
                        ' with Obs "x" gives "WHERE CX_FOLHA.CHp=@CHp AND Obs Like@Obs".
                        Where = "WHERE " & Left(CStr(Where), Len(Where) - 5)
                    End If
                    ' The LEFT JOINs keep CX_FOLHA rows that have no matching CX_HP or CLIFOR row,
                    ' with NHP or NCLIFOR empty.
                    StrSql = "Select CX_FOLHA.CHP,CX_FOLHA.ID,CX_FOLHA.CCLIFOR,CX_FOLHA.NATU,CX_FOLHA.OBS,CX_FOLHA.VALOR" & _
                                        ",CX_FOLHA.DEBITO,CX_FOLHA.CREDITO,CX_FOLHA.ORIGEM,CX_FOLHA.FECHA,CX_FOLHA.DESAB,CX_FOLHA.DINI" & _
                                        ",CX_FOLHA.DFIM,CX_FOLHA.DMOV,CLIFOR.NCLIFOR,CX_HP.NHP" & _
                                        " From (CX_FOLHA LEFT JOIN CX_HP ON CX_FOLHA.CHP=CX_HP.CHp) LEFT JOIN CLIFOR ON CX_FOLHA.CCLIFOR=CLIFOR.CCLIFOR " & Where &
                                        " order By CX_FOLHA.ID"
                End If


                ' This branch ignores every filter except CClifor and needs dtInicio, because
                ' dtInicio.Value throws when it is empty. It sums only rows whose DIni falls
                ' before that date.
                If CALCANTERIOR Then
                    Dim dataInicial As String = ""
                    Dim MudiInicio As Date = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
                    dataInicial = "#" & MudiInicio.ToString("MM/dd/yyyy") & "#"

                    StrSql = "Select Sum(Debito) as totDebito, Sum(Credito) as totCredito FROM CX_Folha " & _
                    "Where CCliFor =" & CClifor & " And DIni < " & dataInicial


                End If
                .CommandText = StrSql
            End With
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)

            Return Dt
        Catch ex As Exception
            ' Callers receive a plain Exception that carries only the original message.
            Throw New Exception(ex.Message)
        Finally
            ' The command is set to Nothing here, and only its field initializer creates it, so
            ' each instance of this class serves a single call.
            If Not da Is Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Not Command Is Nothing Then
                Call Command.Cancel()
                Call Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            ' The connection is closed after the cleanup, whether the query succeeded or threw.
            Call Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function
End Class
