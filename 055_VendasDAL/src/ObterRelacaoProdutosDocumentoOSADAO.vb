' Runs the same kind of filtered item listing as ObterRelacaoProdutosDocumentoDao, but over
' TMP_POS lines left-joined to PRODUTO and to TMP_DOS by document number, and returns a DataTable.
' Each optional filter fills one row of a ten-row array and, when active, adds a positional OleDb
' parameter. The active rows become the WHERE clause. Command and da are disposed and Command is
' cleared in Finally, so an instance serves one call, and the Conexao connection is attached first
' and released last.
Imports Loguin.DAL
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Public Class ObterRelacaoProdutosDocumentoOSADao
    Dim Dt As DataTable
    ''' <summary>
    ''' Created with the instance and set to Nothing by the Finally block after the first query.
    ''' </summary>
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter
    ''' <summary>
    ''' There is no entry/exit type filter here. The client filters use TMP_DOS columns, which are
    ''' reached through the DOC join rather than a client code.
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
                                                   Optional ByVal likes As Boolean = False) As DataTable
       
        Dim strsql As String = ""
        Dim i As Integer

        ' Parameters bind by position, so the add order below follows the row order: Doc, CClifor,
        ' CGru, CSub, CSec, CProd, NProd, NClifor. Row 9 stays empty and is skipped.
        Dim listaParams(9, 1) As Object
        Try
            ' Cmd and Command are the same object, so parameters added through Cmd are the ones
            ' the adapter runs.
            Dim Cmd As OleDbCommand = Command
            Conexao.Conectar()
            Command.Connection = Conexao.connection

            Cmd.CommandType = CommandType.Text

            i = 0
            Dim NumeroDeLinhasParaWhere As Integer = 0
            Dim ConParam As Object = ""
            listaParams(0, 0) = "TMP_POS.Doc Like "
            If Not Documento.Trim = "" Then
                listaParams(0, 1) = "@Doc"
                ' Without likes the value has no wildcards, so Like acts as an exact match.
                If Not likes Then
                    Cmd.Parameters.Add("@Doc", OleDbType.Char).Value = Documento.Trim
                Else
                    Cmd.Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Documento.Trim & "%"
                End If

            Else
                listaParams(0, 1) = ""
            End If

            ' Both dates are needed. They are cut to midnight and inlined as #month/day/year#
            ' literals on TMP_DOS.DEmis, inclusive at both ends.
            If dTFim IsNot Nothing AndAlso dInicio IsNot Nothing Then
                Dim Datfim As String = ""
                Dim Dat As DateTime = FormatDateTime(CType(dInicio, Date), DateFormat.ShortDate)
                Dim Dat2 As String = ""
                Dim Datfim2 As DateTime = FormatDateTime(CType(dTFim, Date), DateFormat.ShortDate)

                listaParams(1, 0) = "TMP_DOS.DEmis Between "
                If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                    listaParams(1, 1) = ""
                    Datfim = "#" + Dat.ToString("MM/dd/yyyy") + "#"
                    Dat2 = "#" + Datfim2.ToString("MM/dd/yyyy") + "#"
                    listaParams(1, 1) = Datfim & " and " & Dat2
                Else
                    listaParams(1, 1) = ""
                End If
            Else
                listaParams(1, 1) = ""
            End If


            listaParams(2, 0) = "TMP_DOS.CClifor = "
            ' A zero or negative code skips the filter. The code is compared on the TMP_DOS
            ' header, not on the line.
            If Val(CClifor) > 0 Then
                listaParams(2, 1) = "@CClifor"
                Cmd.Parameters.Add("@CClifor", OleDbType.Integer).Value = CClifor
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

            listaParams(4, 0) = "Produto.CSub = "
            If Val(CSub) > 0 Then
                listaParams(4, 1) = "@CSub"
                Cmd.Parameters.Add("@CSub", OleDbType.Integer).Value = CSub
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

            listaParams(6, 0) = "TMP_POS.CProd = "
            If Val(CProd) > 0 Then
                listaParams(6, 1) = "@CProd"
                Cmd.Parameters.Add("@CProd", OleDbType.Integer).Value = CProd
            Else
                listaParams(6, 1) = ""
            End If

            listaParams(7, 0) = "TMP_POS.NProd Like "
            If Not NProd.Trim = "" Then
                listaParams(7, 1) = "@NProd"
                Cmd.Parameters.Add("@NProd", OleDbType.Char).Value = "%" & NProd.Trim & "%"
            Else
                listaParams(7, 1) = ""
            End If

            listaParams(8, 0) = "TMP_DOS.NClifor Like "
            If Not nClifor.Trim = "" Then
                listaParams(8, 1) = "@NClifor"
                Cmd.Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & nClifor.Trim & "%"
            Else
                listaParams(8, 1) = ""
            End If


            ' Each active row appends "column placeholder And ", and the last five characters are
            ' trimmed. For example, CClifor and NProd give WHERE TMP_DOS.CClifor = @CClifor And
            ' TMP_POS.NProd Like @NProd.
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
            ' The list starts with PRODUTO.Tipo and has none of the NCM or IPI aliases of the
            ' ES_PRODUTO query. The line price TMP_POS.Vun1 is returned as Venda, and the trailing
            ' comma is needed by the next column.
            Campos = "PRODUTO.Tipo  ,PRODUTO.Original,PRODUTO.FABRICA,PRODUTO.CMC,PRODUTO.ADescC,PRODUTO.AOutro,PRODUTO.AFrete,PRODUTO.ASTrib,PRODUTO.AIPI as AIPI,PRODUTO.AST,PRODUTO.AFX,PRODUTO.AICMSD,PRODUTO.AICMSC ,PRODUTO.ART,PRODUTO.AComis,PRODUTO.AIF,PRODUTO.AVenda,PRODUTO.AVMinimo,PRODUTO.AVVista,PRODUTO.AVPromo,TMP_POS.Vun1 as Venda,PRODUTO.VVista,PRODUTO.VMinimo,PRODUTO.VPromo,PRODUTO.CSTPIS as CSTPIS, PRODUTO.BCICMS_INT,PRODUTO.BCICMS_EXT,PRODUTO.CST as CST,"
           
            ' Atend is exposed as Retirado and the text '0' as SALDO, so rows carry those column
            ' names. Lines without a TMP_DOS header still appear unless a TMP_DOS filter is
            ' active, since that filter meets nulls.
            strsql = "Select TMP_POS.*, " & Campos & " Atend as Retirado, '0' as SALDO, PRODUTO.FISICO as PFISICO, PRODUTO.FISCAL as PFISCAL" & _
                     "    FROM  (TMP_POS LEFT JOIN PRODUTO ON TMP_POS.CPROD = PRODUTO.CPROD) LEFT JOIN TMP_DOS" & _
                     " ON TMP_POS.DOC = TMP_DOS.DOC " & ConParam & " order By TMP_POS.ID"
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
