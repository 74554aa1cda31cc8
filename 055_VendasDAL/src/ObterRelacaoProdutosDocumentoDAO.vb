' Builds and runs a filtered query over ES_PRODUTO document lines, left-joined to PRODUTO and
' CLIFOR, and returns the rows as a DataTable. Each optional filter fills one row of a ten-row
' array with a column fragment and a placeholder or literal, and adds a matching OleDb parameter
' when it is active. The active rows are then folded into a WHERE clause. The fields Command and
' da hold the command and the adapter. The Finally block disposes both and clears Command, so an
' instance serves one call, and the Conexao connection is attached first and released last.
Imports Loguin.DAL
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Public Class ObterRelacaoProdutosDocumentoDao
    Dim Dt As DataTable
    ''' <summary>
    ''' Created with the instance and set to Nothing by the Finally block after the first query.
    ''' </summary>
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter
    ''' <summary>
    ''' Every argument is optional. An empty string, a zero or negative code, or a missing date
    ''' leaves that filter out, and with no filter at all every ES_PRODUTO line is returned. likes
    ''' wraps Documento in % wildcards, and NotasRef True drops the extra product columns.
    ''' </summary>
    Public Function ObterRelacaoProdutosDocumentos(Optional ByVal Documento As String = "",
                                                   Optional ByVal dInicio As Date? = Nothing,
                                                   Optional ByVal dTFim As Date? = Nothing,
                                                   Optional ByVal CClifor As Int32 = 0,
                                                   Optional ByVal CGru As Int32 = 0,
                                                   Optional ByVal CSub As Int32 = 0,
                                                   Optional ByVal CSec As Int32 = 0,
                                                   Optional ByVal CProd As Int32 = 0,
                                                   Optional ByVal NProd As String = "",
                                                   Optional ByVal nClifor As String = "",
                                                   Optional ByVal likes As Boolean = False, Optional ByVal _tipoES As String = "", Optional ByVal NotasRef As Boolean? = Nothing) As DataTable
       
        Dim strsql As String = ""
        Dim i As Integer

        ' Column 0 of each row holds the SQL fragment and column 1 the placeholder or literal. A
        ' row counts only when column 1 is non-empty, and row 9 is never filled, so the loop skips
        ' it.
        Dim listaParams(9, 1) As Object

        Try
            ' Cmd and Command are the same object, so parameters added through Cmd are the ones
            ' the adapter later runs.
            Dim Cmd As OleDbCommand = Command
            Conexao.Conectar()
            Command.Connection = Conexao.connection

            Cmd.CommandType = CommandType.Text

            i = 0
            Dim NumeroDeLinhasParaWhere As Integer = 0
            Dim ConParam As Object = ""
            ' OleDb binds parameters by position, not by name, so they are added in the same order
            ' as the rows that use them: Doc, CSub, CGru, CClifor, CSec, CProd, NProd, NClifor.
            ' This is also why the name @ES_PRODUTO.Doc can differ from the @Doc placeholder.
            listaParams(0, 0) = "ES_PRODUTO.Doc Like "
            If Not Documento.Trim = "" Then
                listaParams(0, 1) = "@Doc"
                ' Without likes the value carries no wildcards, so Like acts as an exact match.
                If likes Then
                    Cmd.Parameters.Add("@ES_PRODUTO.Doc", OleDbType.Char).Value = "%" & Documento.Trim & "%"
                Else
                    Cmd.Parameters.Add("@ES_PRODUTO.Doc", OleDbType.Char).Value = Documento.Trim
                End If
            Else
                listaParams(0, 1) = ""
            End If

            ' The date filter applies only when both ends are given. The Tipo condition rides in
            ' the same fragment, so the type is filtered only together with a date range.
            If dTFim IsNot Nothing AndAlso dInicio IsNot Nothing Then
                Dim Datfim As String = ""
                ' FormatDateTime yields a short-date string that converts back to a DateTime at
                ' midnight, dropping any time part.
                Dim Dat As DateTime = FormatDateTime(CType(dInicio, Date), DateFormat.ShortDate)
                Dim Dat2 As String = ""
                Dim Datfim2 As DateTime = FormatDateTime(CType(dTFim, Date), DateFormat.ShortDate)
                ' A blank _tipoES defaults to 'S'. Otherwise the value is inlined with single
                ' quotes doubled so it stays one SQL literal.
                If _tipoES.Trim = "" Then
                    listaParams(1, 0) = "ES_PRODUTO.Tipo ='S' and " + "ES_PRODUTO.DEmis Between "
                Else
                    listaParams(1, 0) = "ES_PRODUTO.Tipo ='" + _tipoES.Replace("'", "''") + "' and " + "ES_PRODUTO.DEmis Between "
                End If

                If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                    ' Dates are inlined as #month/day/year# literals, the Access date form, and
                    ' Between includes both ends.
                    Datfim = "#" + Dat.ToString("MM/dd/yyyy") + "#"
                    Dat2 = "#" + Datfim2.ToString("MM/dd/yyyy") + "#"
                    listaParams(1, 1) = Datfim & " and " & Dat2
                Else
                    listaParams(1, 1) = ""
                End If
            Else
                listaParams(1, 1) = ""
            End If

            listaParams(2, 0) = "Produto.CSub = "
            ' Val of an Int32 returns the same number, so zero or negative codes skip the filter.
            If Val(CSub) > 0 Then
                listaParams(2, 1) = "@CSub"
                Cmd.Parameters.Add("@CSub", OleDbType.Integer).Value = CSub
            Else
                listaParams(2, 1) = ""
            End If

            listaParams(3, 0) = "Produto.CGru = "
            If Val(CGru) > 0 Then
                listaParams(3, 1) = "@CGru"
                Cmd.Parameters.Add("@CGru", OleDbType.Integer).Value = CGru
            Else
                listaParams(3, 1) = ""
            End If

            listaParams(4, 0) = "ES_PRODUTO.CClifor = "
            If CClifor > 0 Then
                listaParams(4, 1) = "@CClifor"
                Cmd.Parameters.Add("@CClifor", OleDbType.Integer).Value = CClifor
            Else
                listaParams(4, 1) = ""
            End If

            listaParams(5, 0) = "PRODUTO.CSec = "
            If Val(CSec) > 0 Then
                listaParams(5, 1) = "@CSec"
                Cmd.Parameters.Add("@CSec", OleDbType.Integer).Value = CSec
            Else
                listaParams(5, 1) = ""
            End If


            listaParams(6, 0) = "ES_PRODUTO.CProd = "
            If Val(CProd) > 0 Then
                listaParams(6, 1) = "@CProd"
                Cmd.Parameters.Add("@CProd", OleDbType.Integer).Value = CProd
            Else
                listaParams(6, 1) = ""
            End If

            listaParams(7, 0) = "ES_PRODUTO.NProd Like "
            If Not NProd.Trim = "" Then
                listaParams(7, 1) = "@NProd"
                Cmd.Parameters.Add("@NProd", OleDbType.Char).Value = "%" & NProd.Trim & "%"
            Else
                listaParams(7, 1) = ""
            End If

            listaParams(8, 0) = "Clifor.NClifor Like "
            If Not nClifor.Trim = "" Then
                listaParams(8, 1) = "@NClifor"
                Cmd.Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & nClifor.Trim & "%"
            Else
                listaParams(8, 1) = ""
            End If


            ' Each active row appends "column placeholder And ", and the trailing five characters
            ' drop the last " And ". For example, Doc and CProd set gives WHERE ES_PRODUTO.Doc
            ' Like @Doc And ES_PRODUTO.CProd = @CProd.
            For i = 0 To 9
                If listaParams(i, 1) <> "" Then
                    NumeroDeLinhasParaWhere += 1
                    ConParam = ConParam & listaParams(i, 0) & listaParams(i, 1) & " And "
                End If
            Next
            If ConParam.ToString <> "" Then
                ConParam = "WHERE " & Left(ConParam, Len(ConParam) - 5)
            End If
            Dim Campos As String = ""
            ' Both branches produce the same aliases in the same order, so callers read one column
            ' layout. For 'E' the aliases carry ES_PRODUTO line values. Otherwise they carry
            ' PRODUTO values, with the line's VUN1 as Venda and zeros for the IPI columns.
            If _tipoES.Trim = "E" Then
                Campos = "PRODUTO.NCM,PRODUTO.Original,ES_PRODUTO.VUn1 as FABRICA,PRODUTO.CMC,ES_PRODUTO.ADesc as ADescC,ES_PRODUTO.LARG as AOutro,ES_PRODUTO.Saldo as AFrete,PRODUTO.ASTrib,ES_PRODUTO.AIPI as AIPI,PRODUTO.AST,ES_PRODUTO.RETIRADO as AFX,ES_PRODUTO.EFisicoP as AICMSD,ES_PRODUTO.AICMS as AICMSC ,ES_PRODUTO.PBCICMS as ART,PRODUTO.AComis,PRODUTO.AIF,PRODUTO.AVenda,PRODUTO.AVMinimo,PRODUTO.AVVista,PRODUTO.AVPromo,PRODUTO.Venda,PRODUTO.VVista,PRODUTO.VMinimo,PRODUTO.VPromo,PRODUTO.CSTPIS as CSTPIS,PRODUTO.BCICMS_INT,PRODUTO.BCICMS_EXT,PRODUTO.CST as CST,ES_PRODUTO.VIPI,ES_PRODUTO.VunAp as VIPI_2, ES_PRODUTO.BCIPI as BCIPI, ES_PRODUTO.VTOT AS BCIPI_2,ES_PRODUTO.AIPI AS PIPI_2, "
            Else
                Campos = "PRODUTO.NCM,PRODUTO.Original,PRODUTO.FABRICA,PRODUTO.CMC,PRODUTO.ADescC,PRODUTO.AOutro,PRODUTO.AFrete,PRODUTO.ASTrib,PRODUTO.AIPI as AIPI,PRODUTO.AST,PRODUTO.AFX,PRODUTO.AICMSD,PRODUTO.AICMSC ,PRODUTO.ART,PRODUTO.AComis,PRODUTO.AIF,PRODUTO.AVenda,PRODUTO.AVMinimo,PRODUTO.AVVista,PRODUTO.AVPromo,ES_PRODUTO.VUN1 as Venda,PRODUTO.VVista,PRODUTO.VMinimo,PRODUTO.VPromo,PRODUTO.CSTPIS as CSTPIS,PRODUTO.BCICMS_INT,PRODUTO.BCICMS_EXT,PRODUTO.CST as CST,0 as VIPI, 0 as VIPI_2, 0 as BCIPI, 0 AS BCIPI_2,0 AS PIPI_2,"
            End If
            ' True empties the list, leaving ES_PRODUTO.* plus PFISICO and PFISCAL. Nothing or
            ' False keeps it.
            If NotasRef = True Then
                Campos = ""
            End If

            ' The first join is parenthesised, as Access SQL needs for chained joins. LEFT JOINs
            ' keep lines with no matching product or client, but any active Produto or Clifor
            ' filter drops them because those columns are null. Campos ends with a comma, which
            ' the next column needs.
            strsql = "Select ES_PRODUTO.*, " & Campos & " PRODUTO.FISICO as PFISICO, PRODUTO.FISCAL as PFISCAL" & _
                     "    FROM  (ES_PRODUTO LEFT JOIN PRODUTO ON ES_PRODUTO.CPROD = PRODUTO.CPROD) LEFT JOIN CLIFOR" & _
                     " ON ES_PRODUTO.CCLIFOR = CLIFOR.CCLIFOR " & ConParam & " order By ES_PRODUTO.ID"
            Cmd.CommandText = strsql
            ' Only the local alias is cleared; the Command field still holds the text and
            ' parameters.
            Cmd = Nothing

            da = New System.Data.OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' Callers receive a plain Exception that carries only the original message.
            Throw New Exception(ex.Message)
        Finally
            ' Runs on success and on failure. Command ends as Nothing, so this instance cannot run
            ' another query, and the connection is released last.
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
