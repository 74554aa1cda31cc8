' Builds and runs two filtered report queries through OLE DB, each returning a DataTable that
' links product lines to customer vehicles and customers. Both methods follow the same path. They
' open the shared connection and collect the optional filters into a two-column array of SQL
' fragment and right-hand side, adding an OleDb parameter for each filter that is supplied. They
' then join the non-empty fragments into a WHERE clause and fill a DataTable. In Finally they
' dispose the adapter and command and disconnect. The OA method reads TMP_POS with the emission
' date from TMP_DOS, and the OS method reads ES_PRODUTO limited to non-cancelled OS documents of
' type S.
Imports System.Data.OleDb
Imports Key.Entidades
Imports Loguin.DAL


Public Class ObterRelacaoProdutosVeiculosClientesDao
    ''' <summary>
    ''' Holds the result of the last call; a new DataTable is created on each call, so nothing
    ''' carries over between queries.
    ''' </summary>
    Dim Dt As DataTable
    ''' <summary>
    ''' One command shared by both methods; each Finally block disposes it and sets it to Nothing,
    ''' so an instance serves a single query.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand()
    Private da As OleDbDataAdapter = New OleDbDataAdapter()

    ''' <summary>
    ''' Returns TMP_POS rows with their document's DEmis. Text arguments match anywhere in the
    ''' column because they are wrapped in %, numeric codes filter only when above zero, and the
    ''' date range applies only when both ends are given.
    ''' </summary>
    Public Function ObterRelacaoProdutosVeiculosClientesOA(Optional dInicio As Date? = Nothing, Optional dTFim As Date? = Nothing, Optional Doc As String = "", Optional NClifor As String = "", Optional NProd As String = "", Optional nVeic As String = "", Optional cVeic As Integer = 0, Optional Valor As Double = 0, Optional CClifor As Integer = 0, Optional CProd As Integer = 0, Optional Placa As String = "") As DataTable

        Try
            Dim strSelect As String = ""
            With Command
                Conectar()
                Command.Connection = connection
                .CommandType = CommandType.Text
                ' Row i holds the SQL fragment in column 0 and its right-hand side in column 1,
                ' and a row joins the WHERE clause only when column 1 is non-empty. Parameters are
                ' added in the same row order because OleDb binds them by position, not by the @
                ' name.
                Dim Valores(11, 1) As Object
                Dim lenquery As Integer = 0
                Dim strparam As Object = ""
                Dim c As Integer

                Valores(0, 0) = "TMP_POS.Doc Like "
                If Doc.Trim <> "" Then
                    Valores(0, 1) = "@Doc"
                    .Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Doc.Trim & "%"
                Else
                    Valores(0, 1) = ""
                End If

                If dTFim IsNot Nothing AndAlso dInicio IsNot Nothing Then
                    Dim Inicio As String = ""
                    ' Converting to a short date string and back to Date drops any time of day
                    ' from both ends of the range.
                    Dim strdInicio As Date = FormatDateTime(dInicio, vbShortDate)
                    Dim Fim As String = ""
                    Dim strdFim As Date = FormatDateTime(dTFim, vbShortDate)
                    Valores(1, 0) = "DEmis Between "
                    If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                        Valores(1, 1) = ""
                        ' Dates go into the SQL text as # literals written month first, not as
                        ' parameters, so the order MM/dd/yyyy must be kept.
                        Inicio = "#" + strdInicio.ToString("MM/dd/yyyy") + "#"
                        Fim = "#" + strdFim.ToString("MM/dd/yyyy") + "#"
                        Valores(1, 1) = Inicio + " and " + Fim
                    Else
                        Valores(1, 1) = ""
                    End If
                Else
                    Valores(1, 1) = ""
                End If

                ' Always set, so the query always has a WHERE clause and returns only rows whose
                ' CTEC, the key joined to CLI_VEIC.CVeic, is above zero.
                Valores(2, 0) = "TMP_POS.CTEC > "
                Valores(2, 1) = "0"

                Valores(3, 0) = "CLIFOR.CClifor = "
                ' Val of an Integer is the number itself, so zero or a negative code means no
                ' customer filter.
                If Val(CClifor) > 0 Then
                    Valores(3, 1) = "@CClifor"
                    .Parameters.Add("@CClifor", OleDbType.Integer).Value = CClifor
                Else
                    Valores(3, 1) = ""
                End If

                Valores(4, 0) = "CLI_VEIC.cVeic = "
                If Val(cVeic) > 0 Then
                    Valores(4, 1) = "@cVeic"
                    .Parameters.Add("@cVeic", OleDbType.Integer).Value = cVeic
                Else
                    Valores(4, 1) = ""
                End If

                Valores(5, 0) = "CLI_VEIC.Placa LIKE "
                If Placa.Trim <> "" Then
                    Valores(5, 1) = "@Placa"
                    .Parameters.Add("@Placa", OleDbType.Char).Value = "%" & Placa.Trim & "%"
                Else
                    Valores(5, 1) = ""
                End If

                Valores(6, 0) = "TMP_POS.CProd = "
                If Val(CProd) > 0 Then
                    Valores(6, 1) = "@CProd"
                    .Parameters.Add("@CProd", OleDbType.Integer).Value = CProd
                Else
                    Valores(6, 1) = ""
                End If

                Valores(7, 0) = "TMP_POS.NProd Like "
                If NProd.Trim <> "" Then
                    Valores(7, 1) = "@NProd"
                    .Parameters.Add("@NProd", OleDbType.Char).Value = "%" & NProd.Trim & "%"
                Else
                    Valores(7, 1) = ""
                End If

                Valores(8, 0) = "CLIFOR.NClifor Like "
                If NClifor.Trim <> "" Then
                    Valores(8, 1) = "@NClifor"
                    .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & NClifor.Trim & "%"
                Else
                    Valores(8, 1) = ""
                End If

                Valores(9, 0) = "CLI_VEIC.NVEIC Like "
                If nVeic.Trim <> "" Then
                    Valores(9, 1) = "@NVEIC"
                    .Parameters.Add("@NVEIC", OleDbType.Char).Value = "%" & nVeic.Trim & "%"
                Else
                    Valores(9, 1) = ""
                End If

                Valores(10, 0) = "TMP_POS.CClifor = "
                If Valor > 0 Then
                    Valores(10, 1) = "@Valor"
                    .Parameters.Add("@CClifor", OleDbType.Double).Value = Valor
                Else
                    Valores(10, 1) = ""
                End If

                ' Index 11 is never filled, and its Nothing compares equal to an empty string, so
                ' it is skipped. With only Doc "A1" and CClifor 7, strparam becomes "TMP_POS.Doc
                ' Like @Doc And TMP_POS.CTEC > 0 And CLIFOR.CClifor = @CClifor And ".
                For c = 0 To 11 ' 12 colunas
                    If Valores(c, 1) <> "" Then
                        lenquery = lenquery + 1
                        strparam = strparam & Valores(c, 0) & Valores(c, 1) & " And "
                    End If
                Next
                ' Cuts the last five characters, the trailing " And ", before prefixing WHERE.
                If strparam.ToString <> "" Then strparam = "WHERE " + Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(strparam, Len(strparam) - 5)

                ' The LEFT JOINs keep TMP_POS rows that have no matching vehicle, document or
                ' customer, but a filter on a CLI_VEIC, TMP_DOS or CLIFOR column drops those rows
                ' because their columns are null. Results are ordered newest ID first.
                strSelect = "Select TMP_POS.*, TMP_DOS.DEmis  " & _
                            "  FROM  ((TMP_POS LEFT JOIN CLI_VEIC ON TMP_POS.CTec = CLI_VEIC.CVeic) LEFT JOIN TMP_DOS ON TMP_POS.DOC = TMP_DOS.DOC) LEFT JOIN CLIFOR ON TMP_DOS.CClifor = CLIFOR.CCLifor " & strparam &
                            " order By TMP_POS.ID DESC"
                .CommandText = strSelect
            End With


            ' The adapter is built from the finished command, so the text and parameters must be
            ' complete before this line.
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable

            da.Fill(Dt)

            Return Dt

        Catch e As Exception
            ' Rethrows as a plain Exception carrying only the message, so callers do not get the
            ' original exception type or stack trace.
            Throw New Exception(e.Message)
        Finally
            ' Runs on success and on failure, so the connection opened by Conectar is always
            ' followed by Desconectar.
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
            Desconectar()
        End Try

    End Function


    ''' <summary>
    ''' Same optional filters and conventions as the OA method, but over ES_PRODUTO joined to
    ''' vehicles by CGra and to customers directly, returning only ES_PRODUTO columns.
    ''' </summary>
    Public Function ObterRelacaoProdutosVeiculosClientesOS(Optional dInicio As Date? = Nothing, Optional dTFim As Date? = Nothing, Optional Doc As String = "", Optional NClifor As String = "", Optional NProd As String = "", Optional nVeic As String = "", Optional cVeic As Integer = 0, Optional Valor As Double = 0, Optional CClifor As Integer = 0, Optional CProd As Integer = 0, Optional Placa As String = "") As DataTable

        Try
            Dim strSelect As String = ""
            With Command
                Conectar()
                Command.Connection = connection
                .CommandType = CommandType.Text
                Dim Valores(11, 1) As Object
                Dim lenquery As Integer = 0
                Dim strparam As Object = ""
                Dim c As Integer

                Valores(0, 0) = "ES_PRODUTO.Doc Like "
                If Doc.Trim <> "" Then
                    Valores(0, 1) = "@Doc"
                    .Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Doc.Trim & "%"
                Else
                    Valores(0, 1) = ""
                End If

                If dTFim IsNot Nothing AndAlso dInicio IsNot Nothing Then
                    Dim Inicio As String = ""
                    Dim strdInicio As Date = FormatDateTime(dInicio, vbShortDate)
                    Dim Fim As String = ""
                    Dim strdFim As Date = FormatDateTime(dTFim, vbShortDate)
                    Valores(1, 0) = "DEmis Between "
                    If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                        Valores(1, 1) = ""
                        Inicio = "#" + strdInicio.ToString("MM/dd/yyyy") + "#"
                        Fim = "#" + strdFim.ToString("MM/dd/yyyy") + "#"
                        Valores(1, 1) = Inicio + " and " + Fim
                    Else
                        Valores(1, 1) = ""
                    End If
                Else
                    Valores(1, 1) = ""
                End If

                ' Several fixed conditions are packed into one row: CGra above zero, DOC starting
                ' with OS, STATUS not CANCEL and TIPO equal to S. Because the value is never
                ' empty, they always form part of the WHERE clause.
                Valores(2, 0) = "ES_PRODUTO.CGra > "
                Valores(2, 1) = "0 and LEFT(ES_PRODUTO.DOC,2) ='OS' and ES_PRODUTO.STATUS <>'CANCEL' AND ES_PRODUTO.TIPO ='S'"

                Valores(3, 0) = "CLIFOR.CClifor = "
                If Val(CClifor) > 0 Then
                    Valores(3, 1) = "@CClifor"
                    .Parameters.Add("@CClifor", OleDbType.Integer).Value = CClifor
                Else
                    Valores(3, 1) = ""
                End If

                Valores(4, 0) = "CLI_VEIC.cVeic = "
                If Val(cVeic) > 0 Then
                    Valores(4, 1) = "@cVeic"
                    .Parameters.Add("@cVeic", OleDbType.Integer).Value = cVeic
                Else
                    Valores(4, 1) = ""
                End If

                Valores(5, 0) = "CLI_VEIC.Placa LIKE "
                If Placa.Trim <> "" Then
                    Valores(5, 1) = "@Placa"
                    .Parameters.Add("@Placa", OleDbType.Char).Value = "%" & Placa.Trim & "%"
                Else
                    Valores(5, 1) = ""
                End If

                Valores(6, 0) = "ES_PRODUTO.CProd = "
                If Val(CProd) > 0 Then
                    Valores(6, 1) = "@CProd"
                    .Parameters.Add("@CProd", OleDbType.Integer).Value = CProd
                Else
                    Valores(6, 1) = ""
                End If

                Valores(7, 0) = "TMP_POS.NProd Like "
                If NProd.Trim <> "" Then
                    Valores(7, 1) = "@NProd"
                    .Parameters.Add("@NProd", OleDbType.Char).Value = "%" & NProd.Trim & "%"
                Else
                    Valores(7, 1) = ""
                End If

                Valores(8, 0) = "CLIFOR.NClifor Like "
                If NClifor.Trim <> "" Then
                    Valores(8, 1) = "@NClifor"
                    .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & NClifor.Trim & "%"
                Else
                    Valores(8, 1) = ""
                End If

                Valores(9, 0) = "CLI_VEIC.NVEIC Like "
                If nVeic.Trim <> "" Then
                    Valores(9, 1) = "@NVEIC"
                    .Parameters.Add("@NVEIC", OleDbType.Char).Value = "%" & nVeic.Trim & "%"
                Else
                    Valores(9, 1) = ""
                End If

                Valores(10, 0) = "ES_PRODUTO.CClifor = "
                If Valor > 0 Then
                    Valores(10, 1) = "@Valor"
                    .Parameters.Add("@CClifor", OleDbType.Double).Value = Valor
                Else
                    Valores(10, 1) = ""
                End If

                For c = 0 To 11 ' 12 colunas
                    If Valores(c, 1) <> "" Then
                        lenquery = lenquery + 1
                        strparam = strparam & Valores(c, 0) & Valores(c, 1) & " And "
                    End If
                Next
                If strparam.ToString <> "" Then strparam = "WHERE " + Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(strparam, Len(strparam) - 5)

                ' The parenthesised nesting is the form Access SQL needs to combine more than one
                ' JOIN; rows are ordered by ES_PRODUTO.ID descending.
                strSelect = "Select ES_PRODUTO.*   " & _
                            "  FROM  (ES_PRODUTO LEFT JOIN CLI_VEIC ON ES_PRODUTO.CGra = CLI_VEIC.CVeic)  LEFT JOIN CLIFOR ON ES_PRODUTO.CClifor = CLIFOR.CCLifor " & strparam &
                            " order By ES_PRODUTO.ID DESC"
                .CommandText = strSelect
            End With


            da = New OleDbDataAdapter(Command)
            Dt = New DataTable

            da.Fill(Dt)

            Return Dt

        Catch e As Exception
            Throw New Exception(e.Message)
        Finally
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If

            ' Clears the shared command here, so the next use of this instance finds no command
            ' object.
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
