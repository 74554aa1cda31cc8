' Runs one filtered query over TMP_DOS and returns the rows as a DataTable, with vehicle data
' joined from CLI_VEIC and salesperson data from CLIFOR. Each optional argument becomes one row of
' the metodos array: a column fragment plus a placeholder or literal. When a row holds a
' placeholder, the matching OleDb parameter is added right away, in the same order. A loop joins
' the non-empty rows with And into a WHERE clause. The connection is opened through Conexao, and
' the Finally block disposes the command and adapter and disconnects on both success and failure.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterRelacaoTMP_DOSDao
    ''' <summary>
    ''' Dt receives the result, while Command and da carry the query and the fill; the Finally block
    ''' disposes Command and da and sets them to Nothing at the end of the call.
    ''' </summary>
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter


    ''' <summary>
    ''' Chooses which TMP_DOS or CLI_VEIC column oParametro is matched against in
    ''' ObterRelacaoTMP_DOS.
    ''' </summary>
    Enum TipoParametro
        Documento = 0
        NomeCliente = 1
        Valor = 2
        Obs = 3
        NVeic = 4
    End Enum

    ''' <summary>
    ''' Every argument is optional; an empty string or Nothing leaves its filter out, so calling
    ''' with no arguments returns all non-disabled rows ordered by Doc descending.
    ''' </summary>
    Function ObterRelacaoTMP_DOS(Optional ByVal Doc As String = "", _
                                              Optional ByVal dinicio As Date? = Nothing, _
                                              Optional ByVal dtFinal As Date? = Nothing, _
                                              Optional ByVal tpComanda As Boolean? = Nothing, _
                                              Optional ByVal oTipoParametro As TipoParametro? = Nothing, _
                                              Optional ByVal oParametro As String = "", _
                                              Optional ByVal oVendedor As String = "", _
                                               Optional ByVal verCanceladas As Boolean? = Nothing) As DataTable

        Try
            Dim zCommandStr As String = ""
            Dim cmd = Command
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            cmd.CommandType = CommandType.Text

            ' Column 0 of each row holds the SQL fragment and column 1 the placeholder or literal;
            ' a row whose column 1 is empty is skipped. OleDb binds parameters by position, so
            ' rows must stay in the same order as the Parameters.Add calls.
            Dim metodos(5, 1) As Object
            Dim i As Integer = 0
            Dim sValores As Object = ""

            Dim data_Inicio = ""
            ' Formatting to a short date and converting back drops the time part; with no value
            ' the variable keeps the default Date.
            Dim data_inicio_i As Date = If(dinicio.HasValue, CDate(FormatDateTime(dinicio.Value, DateFormat.ShortDate)), Nothing)

            Dim data_Final = ""
            Dim data_final_f As Date = If(dtFinal.HasValue, CDate(FormatDateTime(dtFinal.Value, DateFormat.ShortDate)), Nothing)
            metodos(0, 0) = "DEmis Between "
            ' The date range applies only when both ends are given; a single bound adds no date
            ' filter at all.
            If IsDate(dinicio) AndAlso IsDate(dtFinal) Then


                metodos(0, 1) = ""

                ' Dates are written into the SQL as Jet #MM/dd/yyyy# literals instead of being
                ' passed as parameters, so they take no parameter position.
                data_Inicio = "#" & data_inicio_i.ToString("MM/dd/yyyy") & "#"
                data_Final = "#" & data_final_f.ToString("MM/dd/yyyy") & "#"


                metodos(0, 1) = data_Inicio & " and " & data_Final

            Else
                metodos(0, 1) = ""
            End If

            ' Doc is only used when no oTipoParametro is given; with a typed search, Doc is
            ' ignored.
            If oTipoParametro Is Nothing Then
                metodos(1, 0) = "Doc Like"
                If Doc.Trim <> "" Then
                    metodos(1, 1) = "@Doc"
                    cmd.Parameters.Add("@Doc", OleDb.OleDbType.Char).Value = "%" & Doc.Trim & "%"
                Else
                    metodos(1, 1) = ""
                End If
            Else
                metodos(1, 1) = ""
            End If

            Dim tp As String = "tp"
            ' Any non-null tpComanda, True or False, adds the filter that NClifor starts with CM.
            If tpComanda IsNot Nothing Then
                metodos(2, 0) = "Left(NClifor,2) = "
                metodos(2, 1) = "@tp"
                cmd.Parameters.Add("@tp", OleDb.OleDbType.Char).Value = "CM"
            Else
                metodos(2, 1) = ""
            End If

            ' A typed search with a blank oParametro adds no condition.
            If oTipoParametro IsNot Nothing Then
                If oParametro.Trim <> "" Then
                    Select Case oTipoParametro
                        Case TipoParametro.Documento
                            metodos(3, 0) = "TMP_DOS.Doc Like"
                            metodos(3, 1) = "@sParametro"
                            cmd.Parameters.Add("@sParametro", OleDb.OleDbType.Char).Value = "%" & oParametro.Trim & "%"

                        Case TipoParametro.Obs
                            metodos(3, 0) = "TMP_DOS.Obs Like"
                            metodos(3, 1) = "@sParametro"
                            cmd.Parameters.Add("@sParametro", OleDb.OleDbType.Char).Value = "%" & oParametro.Trim & "%"

                        Case TipoParametro.NomeCliente
                            metodos(3, 0) = "TMP_DOS.NCliFor Like"
                            metodos(3, 1) = "@sParametro"
                            cmd.Parameters.Add("@sParametro", OleDb.OleDbType.Char).Value = "%" & oParametro.Trim & "%"

                        Case TipoParametro.Valor
                            metodos(3, 0) = "TMP_DOS.VDoc = "
                            metodos(3, 1) = "@sParametro"
                            ' The trimmed text goes into a Double parameter and is converted when
                            ' the command runs, so non-numeric text makes Fill fail and ends up in
                            ' the Catch.
                            cmd.Parameters.Add("@sParametro", OleDb.OleDbType.Double).Value = oParametro.Trim

                        Case TipoParametro.NVeic

                            ' This fragment has two placeholders, so @sPlaca is added first to
                            ' line up with its position before @sParametro.
                            metodos(3, 0) = "CLI_VEIC.Placa Like @sPlaca or CLI_VEIC.NVeic Like"
                            metodos(3, 1) = "@sParametro"
                            cmd.Parameters.Add("@sPlaca", OleDb.OleDbType.Char).Value = "%" & oParametro.Trim & "%"
                            cmd.Parameters.Add("@sParametro", OleDb.OleDbType.Char).Value = "%" & oParametro.Trim & "%"

                    End Select
                End If
            Else
                metodos(3, 1) = ""
            End If

            If oVendedor.Trim <> "" Then
                metodos(4, 0) = "V.NCLifor Like "
                metodos(4, 1) = "@ovend"
                cmd.Parameters.Add("@ovend", OleDb.OleDbType.Char).Value = "%" & oVendedor.Trim & "%"
            Else
                metodos(4, 1) = ""
            End If


            ' Walks rows 0 to 5; row 5 is never filled, and its Nothing compares equal to "", so
            ' it is skipped.
            Dim y As Integer = 0
            Do
                If metodos(y, 1) <> "" Then
                    i += 1
                    sValores = sValores & metodos(y, 0) & metodos(y, 1) & " And "
                End If
                y += 1
                If y > 5 Then Exit Do
            Loop


            ' Removes the trailing " And " (5 characters): "Doc Like@Doc And Left(NClifor,2) = @tp
            ' And " becomes "WHERE Doc Like@Doc And Left(NClifor,2) = @tp".
            If sValores.ToString <> "" Then sValores = "WHERE " & sValores.ToString.Left(Len(sValores) - 5)

            ' When verCanceladas is Nothing, the comparison yields Nothing, which If treats as
            ' false, so disabled rows are hidden only when False is passed explicitly.
            If verCanceladas = False Then
                If sValores.ToString = "" Then
                    sValores = "WHERE TMP_DOS.desab=false"
                Else
                    sValores += " and TMP_DOS.desab=false"
                End If
            End If


            ' Jet SQL needs the parentheses around the first join when two LEFT JOINs are chained.
            zCommandStr = "Select TMP_DOS.*, TMP_DOS.CCLIFOR as CCLIFOR,TMP_DOS.NCLIFOR as NCLIFOR  from (  TMP_DOS LEFT JOIN  CLI_VEIC ON TMP_DOS.CVeic = CLI_VEIC.CVeic)  LEFT JOIN  CLIFOR as V ON TMP_DOS.CVend = V.CCLifor   " & sValores & " order By DOC DESC"

            cmd.CommandText = zCommandStr
            ' Clears only the local alias; the adapter still uses the Command field.
            cmd = Nothing
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable()
            da.Fill(Dt)

            Return Dt


        Catch ex As Exception
            ' Callers receive a plain Exception carrying only the original message.
            Throw New Exception(ex.Message)
        Finally
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If

            If (Not Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            ' Disconnects after the command and adapter are released, whether the query succeeded
            ' or failed.
            GC.Collect()
            Conexao.Desconectar()
        End Try
    End Function


End Class
