' Runs the product lookup for this form straight against the database over OleDb and fills its
' grid, result lists and similar-product list. RelacaoViewProdutosSemCamadas reads the filter
' controls and builds a WHERE clause whose "?" placeholders line up with the parameters it adds.
' It then either fills a table bound to dgProdutos or, depending on Button13.Tag, streams rows
' through ObterTabelaDeDataReader, which also writes one text line per product.
' RelacaoViewProdutosSimilaresSemCamadas does the same for one product's PRODSIMIL rows and uses
' ObterTabelaDeDataReaderSimilar to fill lstSimilar. The search result is kept in the shared
' dtProduto field.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports NFe.Classes
Imports System.Runtime.Serialization.Formatters.Binary
Imports VIew.Cadastros.frmConsultaProdutos
Imports Solar.Core
Partial Public Class frmConsultaProdutos
    Inherits System.Windows.Forms.Form
#Region "Rotinas de consultas Dados dos Produtos 1000 itens por Página"

    ''' <summary>
    ''' Builds and runs the product search from the current filter controls. Passing limpaParametros
    ''' = True drops every text, code and supplier filter and keeps only Tipo = 'M'. Errors,
    ''' including a non-numeric code typed in txtParametro, are caught and shown in a modal message
    ''' box.
    ''' </summary>
    Public Sub RelacaoViewProdutosSemCamadas(Optional ByVal limpaParametros As Boolean = False)
        InitTimer()
        ' All three lists are cleared before the query, so a failed search leaves them empty and
        ' not stale.
        lstResultado.Items.Clear()
        lstAgrupados.Items.Clear()
        lstSimilar.Items.Clear()
        Dim SQL As String = ""
        Dim E_oDesab As Nullable(Of Boolean)
        Dim oCProduto As Integer
        Dim oDesab As Nullable(Of Boolean)
        Dim oLocal As String
        Dim oOBS As String
        Dim oCProd As Integer
        Dim oNProd As String
        Dim oRef As String
        Dim oOriginal As String
        Dim oMarca As String
        Dim oCBarra As Object
        Dim oCGru As Object
        Dim oCSub As Object
        Dim oCSec As Object
        Dim oTipo As Object
        Dim oCCliFor As Integer = 0
        Dim oNClifor As String = ""
        Try
            ' E_oDesab picks a stock filter from the three option buttons: Nothing means no
            ' filter, False means items with no physical stock, True means items with stock (see
            ' row 16 below).
            E_oDesab = Nothing
            If optTotos.Checked Then
                E_oDesab = Nothing
            ElseIf optSem.Checked Then
                E_oDesab = False
            ElseIf optCom.Checked Then
                E_oDesab = True
            End If
            ' oDesab filters on the Desab column. chkDesab is checked after chkTodos, so it wins
            ' when both are ticked; with neither ticked there is no Desab filter.
            oDesab = Nothing
            If chkTodos.Checked Then
                oDesab = False
            End If
            If chkDesab.Checked Then
                oDesab = True
            End If
            ' Location and observation search read the second parameter box, while code, name,
            ' reference, original and brand read the first.
            oLocal = ""
            If optLocal.Checked = True Then
                If Not txtParametro2.Text.Trim = "" Then
                    oLocal = txtParametro2.Text.Trim
                End If
            End If
            oOBS = ""
            If optObs.Checked Then
                If Not txtParametro2.Text.Trim = "" Then
                    oOBS = txtParametro2.Text.Trim
                End If
            End If
            oCProd = 0
            If optCProd.Checked = True Then
                If Not txtParametro.Text.Trim = "" Then
                    ' CInt throws on non-numeric text, which sends control to the Catch block and
                    ' its message box.
                    oCProd = CInt(txtParametro.Text.Trim)
                End If
            End If

            oNProd = ""
            If optNProd.Checked = True Then
                If Not txtParametro.Text.Trim = "" Then
                    oNProd = txtParametro.Text.Trim
                End If
            End If
            oRef = ""
            If optRef.Checked = True Then
                If Not txtParametro.Text.Trim = "" Then
                    oRef = txtParametro.Text.Trim
                End If
            End If
            oOriginal = ""
            If optOriginal.Checked = True Then
                If Not txtParametro.Text.Trim = "" Then
                    oOriginal = txtParametro.Text.Trim
                End If
            End If
            oMarca = ""
            If optMarca.Checked = True Then
                If Not txtParametro.Text.Trim = "" Then
                    oMarca = txtParametro.Text.Trim
                End If
            End If
            oCClifor = 0
            oNClifor = ""
            ' The first five characters of txtParametro2 decide how a supplier is matched. For
            ' "00123 - ACME", Val gives 123 and the search is by CClifor = 123. Text that does not
            ' start with a positive number is searched by name instead.
            If optpessoa.Checked = True Then
                If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtParametro2.Text.Trim, 5)) > 0 Then
                    oCClifor = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtParametro2.Text.Trim, 5)))
                Else
                    oNClifor = txtParametro2.Text.Trim
                End If
            End If
            ' The barcode, group, subgroup, section and type values get assigned only in this
            ' block. Tipo "M" is the one filter that stays active after a reset.
            If limpaParametros = True Then
                oCClifor = 0
                oNClifor = ""
                oMarca = ""
                oOriginal = ""
                oRef = ""
                oNProd = ""
                oCProd = 0
                oOBS = ""
                oLocal = ""
                oCBarra = ""
                oCGru = 0
                oCSub = 0
                oCSec = 0
                oTipo = "M"
                oDesab = Nothing
            End If

            ' Every field to filter on becomes a row of oDim: column 0 holds the SQL fragment and
            ' column 1 holds "?" when the filter is active or "" when it is not. OleDb binds "?"
            ' by position, so each parameter must be added in the same order as its row. The loop
            ' below scans the rows 0 to 17 in that same order.
            Dim Cmd As New OleDb.OleDbCommand
            dtProduto = New DataTable
            Using cn As New OleDb.OleDbConnection(LinhaConexao)
                With Cmd
                    Dim oDim(17, 1) As Object
                    Dim oCamposLocalizado As Integer = 0
                    Dim oVarCampos As Object = ""
                    ' Clearing first keeps placeholders and parameters in step when the command
                    ' object is reused.
                    .Parameters.Clear()
                    oDim(0, 0) = "PRODUTO.CProd="
                    If oCProd > 0 Then
                        oDim(0, 1) = "?"
                        .Parameters.Add("@CProd", OleDb.OleDbType.Integer).Value = oCProd
                    Else
                        oDim(0, 1) = ""
                    End If
                    oDim(1, 0) = "PRODUTO.CGru="
                    If oCGru > 0 Then
                        oDim(1, 1) = "?"
                        .Parameters.Add("@CGru", OleDb.OleDbType.Integer).Value = oCGru
                    Else
                        oDim(1, 1) = ""
                    End If
                    oDim(2, 0) = "PRODUTO.CSub="
                    If oCSub > 0 Then
                        oDim(2, 1) = "?"
                        .Parameters.Add("@CSub", OleDb.OleDbType.Char).Value = oCSub
                    Else
                        oDim(2, 1) = ""
                    End If
                    oDim(3, 0) = "PRODUTO.CSec="
                    If oCSec > 0 Then
                        oDim(3, 1) = "?"
                        .Parameters.Add("@CSec", OleDb.OleDbType.Char).Value = oCSec
                    Else
                        oDim(3, 1) = ""
                    End If
                    ' chkRefinaS chooses between a "contains" search and a "starts with" search
                    ' for all the Like filters below. For example, "PARA" is sent as "%PARA%" or
                    ' as "PARA%".
                    Dim oOpcao As Boolean = False
                    If chkRefinaS.Checked = True Then
                        oOpcao = True
                    Else
                        oOpcao = False
                    End If
                    oDim(4, 0) = "PRODUTO.NProd Like"
                    If oNProd <> "" Then
                        oDim(4, 1) = "?"
                        If oOpcao = True Then
                            .Parameters.Add("@NProd", OleDb.OleDbType.Char).Value = "%" & oNProd.Trim & "%"
                        Else
                            .Parameters.Add("@NProd", OleDb.OleDbType.Char).Value = oNProd.Trim & "%"
                        End If
                    Else
                        oDim(4, 1) = ""
                    End If

                    oDim(5, 0) = "PRODUTO.Ref Like"
                    If oRef <> "" Then
                        oDim(5, 1) = "?"
                        If oOpcao = True Then
                            .Parameters.Add("@Ref", OleDb.OleDbType.Char).Value = "%" & oRef.Trim & "%"
                        Else
                            .Parameters.Add("@Ref", OleDb.OleDbType.Char).Value = oRef.Trim & "%"
                        End If
                    Else
                        oDim(5, 1) = ""
                    End If
                    oDim(6, 0) = "PRODUTO.Original Like"
                    If oOriginal <> "" Then
                        oDim(6, 1) = "?"
                        If oOpcao = True Then
                            .Parameters.Add("@Original", OleDb.OleDbType.Char).Value = "%" & oOriginal.Trim & "%"
                        Else
                            .Parameters.Add("@Original", OleDb.OleDbType.Char).Value = oOriginal.Trim & "%"
                        End If
                    Else
                        oDim(6, 1) = ""
                    End If
                    oDim(7, 0) = "PRODUTO.[Local] Like"
                    If oLocal <> "" Then
                        oDim(7, 1) = "?"
                        If oOpcao = True Then
                            .Parameters.Add("@Local", OleDb.OleDbType.Char).Value = "%" & oLocal.Trim & "%"
                        Else
                            .Parameters.Add("@Local", OleDb.OleDbType.Char).Value = oLocal.Trim & "%"
                        End If
                    Else
                        oDim(7, 1) = ""
                    End If
                    oDim(8, 0) = "PRODUTO.CBarra Like"
                    If Not oCBarra = "" Then
                        oDim(8, 1) = "?"
                        If oOpcao = True Then
                            .Parameters.Add("@CBarra", OleDb.OleDbType.Char).Value = "%" + oCBarra.Trim + "%"
                        Else
                            .Parameters.Add("@CBarra", OleDb.OleDbType.Char).Value = "" + oCBarra.Trim + "%"
                        End If
                    Else
                        oDim(8, 1) = ""
                    End If
                    oDim(9, 0) = "PRODUTO.Marca Like"
                    If oMarca <> "" Then
                        oDim(9, 1) = "?"
                        If oOpcao = True Then
                            .Parameters.Add("@Marca", OleDb.OleDbType.Char).Value = "%" & oMarca.Trim & "%"
                        Else
                            .Parameters.Add("@Marca", OleDb.OleDbType.Char).Value = oMarca.Trim & "%"
                        End If
                    Else
                        oDim(9, 1) = ""
                    End If
                    oDim(10, 0) = "PRODUTO.Obs Like"
                    If oOBS <> "" Then
                        oDim(10, 1) = "?"
                        If oOpcao = True Then
                            .Parameters.Add("@Obs", OleDb.OleDbType.Char).Value = "%" & oOBS.Trim & "%"
                        Else
                            .Parameters.Add("@Obs", OleDb.OleDbType.Char).Value = oOBS.Trim & "%"
                        End If
                    Else
                        oDim(10, 1) = ""
                    End If

                    ' Desab is only filtered when oDesab has a value, so the Nothing case returns
                    ' both enabled and disabled products.
                    oDim(11, 0) = "Produto.[Desab]="
                    If oDesab.HasValue Then
                        oDim(11, 1) = "?"
                        .Parameters.Add("@Desab", OleDb.OleDbType.Boolean).Value = oDesab
                    Else
                        oDim(11, 1) = ""
                    End If
                    oDim(12, 0) = "PRODUTO.Tipo Like"
                    If Not oTipo = "" Then
                        oDim(12, 1) = "?"
                        .Parameters.Add("@Tipo", OleDb.OleDbType.Char).Value = "" + oTipo.Trim + ""
                    Else
                        oDim(12, 1) = ""
                    End If
                    ' Row 13 is left empty on purpose so it never contributes to the WHERE clause.
                    oDim(13, 0) = ""
                    oDim(13, 1) = ""
                    oDim(14, 0) = "CLIFOR.CClifor="
                    If oCClifor > 0 Then
                        oDim(14, 1) = "?"
                        .Parameters.Add("@oCClifor", OleDb.OleDbType.Integer).Value = oCClifor
                    Else
                        oDim(14, 1) = ""
                    End If
                    ' Supplier name is an exact match unless refine is on. With refine on the
                    ' operator switches to Like with a "%name%" pattern. Note that even the
                    ' non-refined value gets a trailing "%", which only acts as a wildcard under
                    ' Like.
                    oDim(15, 0) = "Clifor.NCLIFOR="
                    If Not (oNClifor.Trim = "") Then
                        oDim(15, 1) = "?"
                        If oOpcao = True Then
                            oDim(15, 0) = "Clifor.NCLIFOR Like "
                            .Parameters.Add("@oNclifor", OleDb.OleDbType.Char).Value = "%" & oNClifor.Trim & "%"
                        Else
                            .Parameters.Add("@oNclifor", OleDb.OleDbType.Char).Value = oNClifor.Trim & "%"

                        End If

                    Else
                        oDim(15, 1) = ""
                    End If

                    ' Row 16 puts the literal 0 into the SQL instead of a "?" and adds no
                    ' parameter, so it does not shift the positional binding. True gives type 'M'
                    ' with FISICO > 0, and False gives type 'M' with FISICO <= 0.
                    If Not E_oDesab Is Nothing Then
                        If E_oDesab = True Then
                            oDim(16, 0) = "PRODUTO.TIPO ='M' and PRODUTO.FISICO > "
                        Else
                            oDim(16, 0) = "PRODUTO.TIPO ='M' and PRODUTO.FISICO <= "
                        End If
                        oDim(16, 1) = "0"
                    Else
                        oDim(16, 1) = ""
                    End If
                    Dim ix As Integer = 0
                    ' Only rows whose column 1 is non-empty are joined, each followed by " AND ".
                    ' For example, a code of 5 and a name of "PARA" give "PRODUTO.CProd=? AND
                    ' PRODUTO.NProd Like? AND ".
                    For ix = 0 To 17
                        If oDim(ix, 1) <> "" Then
                            oCamposLocalizado = oCamposLocalizado + 1
                            oVarCampos = oVarCampos & oDim(ix, 0) & oDim(ix, 1) & " AND "
                        End If
                    Next
                    ' Len - 5 cuts off the final " AND " (five characters), which leaves "WHERE
                    ' PRODUTO.CProd=? AND PRODUTO.NProd Like?". With no active filter the clause
                    ' stays empty.
                    If Not oVarCampos.ToString = "" Then
                        oVarCampos = "WHERE " & Strings.Left(oVarCampos, Len(oVarCampos) - 5)
                    End If
                    ' Results are ordered by name when searching by name, and by product code
                    ' otherwise.
                    Dim oOrdenaProd As String = "PRODUTO.Cprod"
                    If Me.optNProd.Checked Then
                        oOrdenaProd = "PRODUTO.NProd"
                    End If
                    Dim oOrdena As String = Chr(34) + " " + Chr(34)
                    ' Without a supplier filter, products are read directly with their group,
                    ' subgroup, section and own supplier name.
                    If Val(oCClifor) <= 0 AndAlso oNClifor.Trim = "" Then
                        SQL = "Select PRODUTO.*,GRUPO.NGRU,SUBGRUPO.NSUB,  SECAO.NSEC,[CLIFOR].[NCLIFOR] FROM  (((PRODUTO LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU) " &
                   " LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC) " &
                   " LEFT JOIN CLIFOR ON PRODUTO.CCLIFOR=CLIFOR.CCLIFOR " & oVarCampos & " order By " & oOrdenaProd
                    Else
                        ' With a supplier code or name, the query starts from ES_PRODUTO so that
                        ' products linked to that supplier are found. GROUP BY over every selected
                        ' column collapses repeated links into one row per product and supplier.
                        ' Because the filters then apply to grouped rows, the built clause is
                        ' reused as a HAVING clause by replacing "WHERE". Obs and Original are cut
                        ' to 1000 characters so that they can be grouped. This branch appends no
                        ' ORDER BY.
                        SQL = "Select " &
                                "Produto.UNC,Produto.QEmb,Produto.RetVN,Produto.AComisAP,Produto.BCICMS_INT,Produto.BCICMS_EXT,Produto.Marca,Produto.CprodForn,Produto.CBarra,Produto.Espe,Produto.RETVD,Produto.Foto,Produto.DCad,Produto.ORIG_MERC,Produto.ClFisc,Produto.NEstoque,Produto.[Lock],Produto.Promo,Produto.AEspec,Produto.CPerc ,Produto.UFabrica,Produto.UVenda,PRODUTO.MPreco,PRODUTO.CMC,GRUPO.NGru, SUBGRUPO.NSub, SECAO.NSec,left(PRODUTO.obs,1000) as OBS, PRODUTO.NProd,PRODUTO.CProd, PRODUTO.[Desab],PRODUTO.CGru,CLIFOR.CCliFor,CLIFOR.NCliFor, PRODUTO.CSub, " &
                                "PRODUTO.CSec, PRODUTO.Tipo, PRODUTO.Ref, " &
                                "left(PRODUTO.[Original],1000)  as original, PRODUTO.Un, " &
                                "PRODUTO.[Local], PRODUTO.QMaximo, PRODUTO.QMinimo, PRODUTO.Fisico, PRODUTO.Fiscal, PRODUTO.Venda, PRODUTO.VVista, PRODUTO.VMinimo, " &
                                "PRODUTO.VPromo, PRODUTO.Fabrica, PRODUTO.Peso, " &
                                "PRODUTO.NCM, PRODUTO.CSTCOFINS, PRODUTO.CST, PRODUTO.CSTPIS, PRODUTO.[Depos], " &
                                "PRODUTO.[Consig], PRODUTO.Empres, PRODUTO.Reserva, PRODUTO.DUReaj, PRODUTO.Bitola,[CLIFOR].[NCLIFOR] FROM ((((ES_PRODUTO LEFT JOIN PRODUTO ON ES_PRODUTO.CPROD=PRODUTO.CPROD) " &
                                " LEFT JOIN CLIFOR ON  ES_PRODUTO.CCLIFOR=CLIFOR.CCLIFOR) " &
                                " LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU) " &
                                " LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC " &
                                "   GROUP BY  Produto.UNC,Produto.QEmb,Produto.RetVN,Produto.AComisAP,Produto.BCICMS_INT,Produto.BCICMS_EXT,Produto.Marca,Produto.CprodForn,Produto.CBarra,Produto.Espe,Produto.RETVD,Produto.Foto,Produto.DCad,Produto.ORIG_MERC,Produto.ClFisc,Produto.NEstoque,Produto.[Lock],Produto.Promo,Produto.AEspec,Produto.CPerc ,Produto.UFabrica,Produto.UVenda,PRODUTO.MPreco,PRODUTO.CMC, GRUPO.NGru, SUBGRUPO.NSub, SECAO.NSec, left(PRODUTO.obs,1000),PRODUTO.NProd,PRODUTO.CProd, PRODUTO.[Desab], CLIFOR.CCliFor,CLIFOR.NCliFor, PRODUTO.CGru, PRODUTO.CSub, PRODUTO.CSec, PRODUTO.Tipo, PRODUTO.Ref, left(PRODUTO.[Original],1000)  , PRODUTO.Un, PRODUTO.[Local], PRODUTO.QMaximo, PRODUTO.QMinimo, PRODUTO.Fisico, PRODUTO.Fiscal, PRODUTO.Venda, PRODUTO.VVista, PRODUTO.VMinimo, PRODUTO.VPromo, PRODUTO.Fabrica, PRODUTO.Peso, PRODUTO.NCM, PRODUTO.CSTCOFINS, PRODUTO.CST, PRODUTO.CSTPIS, PRODUTO.[Depos], PRODUTO.[Consig], PRODUTO.Empres, PRODUTO.Reserva, PRODUTO.DUReaj, PRODUTO.Bitola " & oVarCampos.ToString().Replace("WHERE", "HAVING")

                    End If
                    If cn.State = ConnectionState.Closed Then cn.Open()
                    .Connection = cn
                    .CommandType = CommandType.Text
                    .CommandText = SQL
                    ' Tag "n" fills a DataTable through an adapter and binds it to dgProdutos. Any
                    ' other tag streams the rows with a reader and builds the text lists instead.
                    ' The Exit Sub leaves through the Using block, so the connection is still
                    ' disposed.
                    If Button13.Tag = "n" Then
                        Dim Adaptador As OleDb.OleDbDataAdapter
                        Adaptador = Nothing
                        Adaptador = New OleDb.OleDbDataAdapter(Cmd)
                        Dim sTable As New DataTable
                        dgProdutos.DataSource = sTable
                        Adaptador.Fill(sTable)
                        dgProdutos.DataSource = sTable
                        dtProduto = sTable
                        Adaptador = Nothing
                        VerificaDadosGridView()
                        Exit Sub
                    Else
                        ' On this path dtProduto receives the table, but dgProdutos is not rebound
                        ' here.
                        Dim Reader As OleDb.OleDbDataReader = Cmd.ExecuteReader()
                        dtProduto = ObterTabelaDeDataReader(Reader)
                        Reader.Close()
                        Cmd.Dispose()
                        .Dispose()
                    End If

                End With

            End Using
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros",
                                            "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf &
                                            "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and failure alike, clearing _produto and forcing a garbage
            ' collection after each search.
            _produto = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' Shows lblMensagem, the "no results" cue, only when the product grid has zero rows.
    ''' </summary>
    Public Sub VerificaDadosGridView()

        If dgProdutos.Rows.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Copies a reader's rows into a new DataTable whose columns come from the reader's schema.
    ''' While copying, it writes one fixed-width text line per product into a result list. It shows
    ''' a "please wait" label during loading when Button13.Tag is "s".
    ''' </summary>
    Public Function ObterTabelaDeDataReader(ByVal reader As System.Data.Common.DbDataReader) As DataTable
        Dim schema As DataTable = reader.GetSchemaTable()
        Dim tb As New DataTable
        lblAguarde.Visible = False
        lblAguarde.Text = ""
        If Button13.Tag Is "s" Then
            lblAguarde.Visible = True
            lblAguarde.Text = "Aguarde, Carregando Produtos...."
            lblAguarde.Refresh()
        End If
        Try
            For Each row As DataRow In schema.Rows
                ' A column name that appears twice in the schema is added only once. Both search
                ' queries select NCLIFOR twice.
                If Not tb.Columns.Contains(row("ColumnName")) Then
                    ' Create New DataColumn
                    Dim column As New DataColumn()
                    ' Update column properties.
                    column.ColumnName = row("ColumnName").ToString()
                    ' Unique, AllowDBNull and ReadOnly are copied from the schema so that the
                    ' table enforces the same rules the provider reports.
                    column.Unique = Convert.ToBoolean(row("IsUnique"))
                    column.AllowDBNull = Convert.ToBoolean(row("AllowDbNull"))
                    column.ReadOnly = Convert.ToBoolean(row("IsReadOnly"))
                    tb.Columns.Add(column)
                End If
            Next
            While reader.Read()
                ' Create New Row and assign values to it.
                Dim row As DataRow = tb.NewRow()
                For i As Integer = 0 To tb.Columns.Count - 1
                    row(i) = reader.GetValue(i)
                Next
                tb.Rows.Add(row)
                Dim oLinha As String
                ' Line layout: the product code zero-filled to 5 digits, " - ", then Ref, Original
                ' and NProd aligned to widths 15, 20 and 60. The reader's column names Cprod, Ref,
                ' Original and Nprod must exist in every query that uses this method.
                oLinha = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(reader("Cprod").ToString, 5) & " - " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(reader("Ref").ToString, 15) & " " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(reader("Original").ToString, 20) & " " & " " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(reader("Nprod").ToString, 60) & " "
                ' In "s" mode, DoEvents keeps the form painting and the label visible while a long
                ' list is added to lstResultadoCK. Otherwise lines go to lstResultado.
                If Button13.Tag Is "s" Then
                    Application.DoEvents()
                    lstResultadoCK.Items.Add(oLinha)
                Else
                    lstResultado.Items.Add(oLinha)
                End If
            End While
        Catch ex As Exception
            lblAguarde.Visible = False
            lblAguarde.Text = ""
        Finally
            ' Finally refreshes the empty-grid cue and always hides the wait label, whether
            ' reading ended normally or by error.
            VerificaDadosGridView()
            lblAguarde.Visible = False
            lblAguarde.Text = ""
        End Try
        Return tb
    End Function
    ''' <summary>
    ''' Loads the similar-product rows for one product code into lstSimilar. A code of zero or less
    ''' adds no WHERE clause, so every PRODSIMIL row is listed. It uses the same oDim placeholder
    ''' pattern as the main search, with a single filter row.
    ''' </summary>
    Public Sub RelacaoViewProdutosSimilaresSemCamadas(ByVal Cprod As Integer)
        lstSimilar.Items.Clear()
        Try
            Dim Cmd As New OleDb.OleDbCommand
            Dim dtSimilar As New DataTable
            Using cn As New OleDb.OleDbConnection(LinhaConexao)
                With Cmd
                    Dim oDim(1, 1) As Object
                    Dim oCamposLocalizado As Integer = 0
                    Dim oVarCampos As Object = ""
                    .Parameters.Clear()
                    oDim(0, 0) = "CProd="
                    If Cprod > 0 Then
                        oDim(0, 1) = "?"
                        .Parameters.Add("@CProd", OleDb.OleDbType.Integer).Value = Cprod
                    Else
                        oDim(0, 1) = ""
                    End If

                    Dim ix As Integer = 0
                    For ix = 0 To 1
                        If oDim(ix, 1) <> "" Then
                            oCamposLocalizado = oCamposLocalizado + 1
                            oVarCampos = oVarCampos & oDim(ix, 0) & oDim(ix, 1) & " AND "
                        End If
                    Next
                    If Not oVarCampos.ToString = "" Then
                        oVarCampos = "WHERE " & Strings.Left(oVarCampos, Len(oVarCampos) - 5)
                    End If
                    ' Rows are ordered by ID, so lstSimilar shows them in ID order.
                    Dim SQL As Object = "Select * from PRODSIMIL   " & oVarCampos & " order By ID"

                    cn.Open()
                    .Connection = cn
                    .CommandType = CommandType.Text
                    .CommandText = SQL
                    Dim Reader As OleDb.OleDbDataReader = Cmd.ExecuteReader()
                    ' The returned table is kept only in the local dtSimilar. The visible result
                    ' of this method is the lines written to lstSimilar.
                    dtSimilar = ObterTabelaDeDataReaderSimilar(Reader)
                    Reader.Close()
                    Cmd.Dispose()
                    cn.Close()

                End With

            End Using
        Catch ex As Exception
            ' Failures show the same message box as the main search, and that message quotes the
            ' text of txtParametro instead of Cprod.
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros",
                                            "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf &
                                            "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _produto = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Same schema-to-DataTable copy as ObterTabelaDeDataReader, without the wait label or the mode
    ''' switch. Each row is written to lstSimilar.
    ''' </summary>
    Public Function ObterTabelaDeDataReaderSimilar(ByVal reader As System.Data.Common.DbDataReader) As DataTable
        Dim schema As DataTable = reader.GetSchemaTable()
        Dim tb As New DataTable
        For Each row As DataRow In schema.Rows
            If Not tb.Columns.Contains(row("ColumnName")) Then
                ' Create New DataColumn
                Dim column As New DataColumn()
                ' Update column properties.
                column.ColumnName = row("ColumnName").ToString()
                column.Unique = Convert.ToBoolean(row("IsUnique"))
                column.AllowDBNull = Convert.ToBoolean(row("AllowDbNull"))
                column.ReadOnly = Convert.ToBoolean(row("IsReadOnly"))
                tb.Columns.Add(column)
            End If
        Next
        While reader.Read()
            ' Create New Row and assign values to it.
            Dim row As DataRow = tb.NewRow()
            For i As Integer = 0 To tb.Columns.Count - 1
                row(i) = reader.GetValue(i)
            Next
            tb.Rows.Add(row)
            Dim oLinha As String
            ' Line layout: CSimil zero-filled to 5 digits, " - ", then NSimil aligned to width 60.
            ' The reader must expose the CSimil and NSimil columns.
            oLinha = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(reader("CSimil").ToString, 5) & " - " & " " & " " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(reader("NSimil").ToString, 60) & " "
            lstSimilar.Items.Add(oLinha)
        End While
        Return tb
    End Function

#End Region

End Class
