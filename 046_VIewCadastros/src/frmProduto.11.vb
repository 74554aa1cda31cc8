' Lists products matching the filters chosen on the product form and shows the results in the grid
' and in the list. It can do this in two ways. RelacaoViewProdutosSemCamadas builds a
' parameterized OleDb query itself from the option buttons, text boxes and check boxes, and binds
' the result to dgProdutos. RelacaoViewProdutos3Camadas reads the same controls but passes the
' values to Cadastro.BLL.ObterRelacaoProdutos_2Bo. Both store their rows in the shared dtProduto
' field and write one formatted line per product to lstResultado. ObterTabelaDeDataReader turns a
' DbDataReader into a DataTable and fills lstResultado in the same format.
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form

#Region "Relação de Produtos"
    ''' <summary>
    ''' Queries the database directly. The result becomes both the grid's data source and dtProduto,
    ''' and VerificaDadosGridView runs after a successful fill. Any exception is caught and shown in
    ''' a modal that repeats the parameter text.
    ''' </summary>
    Public Sub RelacaoViewProdutosSemCamadas()
        InitTimer()
        lstResultado.Items.Clear()
        lstAgrupados.Items.Clear()
        lstSimilar.Items.Clear()

        ' A filter variable that is never set stays Nothing, empty or 0, and its WHERE slot below
        ' is then left out. oDesab is nullable so that "no filter on Desab" differs from filtering
        ' on False.
        Dim oDesab As Boolean?
        Dim oLocal As String
        Dim oObs As String
        Dim oCprod As Integer
        Dim oNProd As String
        Dim oRef As String
        Dim oOriginal As String
        Dim oMarca As String
        Dim oClifor As Integer
        Dim oNClifor As String
        Dim oIdUsuarioVend As Integer
        Dim oDtCad As String
        Dim oCODBARRAS As Object
        Dim oGrupo As Object
        Dim oSubGrupo As Object
        Dim oSecao As Object
        Dim oTIPO As Object
        Try

            ' If both boxes are checked, the second assignment wins, so oDesab is True. If neither
            ' is checked, oDesab stays without a value.
            If chkTodos.Checked Then oDesab = False
            If chkDesab.Checked Then oDesab = True

            ' Only the checked option copies its text box into its variable. Local and Obs read
            ' txtParametro2; the product fields read txtParametro. CInt throws on non-numeric code
            ' text, and the Catch below reports it.
            If optLocal.Checked Then If txtParametro2.Text.Trim <> "" Then oLocal = txtParametro2.Text.Trim
            If optObs.Checked Then If txtParametro2.Text.Trim <> "" Then oObs = txtParametro2.Text.Trim
            If optCProd.Checked Then If txtParametro.Text.Trim <> "" Then oCprod = CInt(txtParametro.Text.Trim)
            If optNProd.Checked Then If txtParametro.Text.Trim <> "" Then oNProd = txtParametro.Text.Trim
            If optRef.Checked Then If txtParametro.Text.Trim <> "" Then oRef = txtParametro.Text.Trim
            If optOriginal.Checked Then If txtParametro.Text.Trim <> "" Then oOriginal = txtParametro.Text.Trim
            If optMarca.Checked Then If txtParametro.Text.Trim <> "" Then oMarca = txtParametro.Text.Trim
            oClifor = 0
            oNClifor = ""
            ' The first five characters of txtParametro2 are tried as a supplier code. For
            ' example, "00123 ABC" gives Val("00123") = 123, so oClifor is 123. Text without a
            ' leading number goes to oNClifor as a name filter instead.
            If optpessoa.Checked Then
                If Val(ExtencaoSolar.Left(txtParametro2.Text.Trim, 5)) > 0 Then
                    oClifor = CInt(Val(ExtencaoSolar.Left(txtParametro2.Text.Trim, 5)))
                Else
                    oNClifor = txtParametro2.Text.Trim
                End If
            End If

            Dim _Command As New OleDbCommand
            dtProduto = New DataTable

            Using _con As OleDbConnection = New OleDbConnection(LinhaConexao)
                With _Command
                    ' Each row of vSQL is one optional condition. Column 0 holds the column and
                    ' operator text. Column 1 holds "?" when a parameter was added for it, or ""
                    ' when the condition is skipped.
                    Dim vSQL(16, 1) As Object
                    Dim vContaSQL As Integer = 0
                    Dim pSQLWhere As Object = ""

                    ' OleDb binds "?" placeholders by position, not by name. Parameters must
                    ' therefore be added in the same order as the vSQL rows that get "?", which is
                    ' the order the loop below joins them. Adding a parameter without setting its
                    ' "?", or the reverse, shifts every later value.
                    .Parameters.Clear()

                    vSQL(0, 0) = "PRODUTO.CProd="
                    If oCprod > 0 Then
                        vSQL(0, 1) = "?"
                        Dim pa1 = .Parameters.Add("@CProd", OleDbType.Integer)
                        pa1.Value = oCprod
                    Else
                        vSQL(0, 1) = ""
                    End If

                    vSQL(1, 0) = "PRODUTO.CGru="
                    If oGrupo > 0 Then
                        vSQL(1, 1) = "?"
                        Dim pa3 = .Parameters.Add("@CGru", OleDbType.Integer)
                        pa3.Value = oGrupo
                    Else
                        vSQL(1, 1) = ""
                    End If


                    vSQL(2, 0) = "PRODUTO.CSub="
                    If oSubGrupo > 0 Then


                        vSQL(2, 1) = "?"
                        Dim pa4 = .Parameters.Add("@CSub", OleDbType.Char)
                        pa4.Value = oSubGrupo
                    Else
                        vSQL(2, 1) = ""
                    End If


                    vSQL(3, 0) = "PRODUTO.CSec="
                    If oSecao > 0 Then

                        vSQL(3, 1) = "?"
                        Dim pa5 = .Parameters.Add("@CSec", OleDbType.Char)
                        pa5.Value = oSecao
                    Else
                        vSQL(3, 1) = ""
                    End If

                    Dim oRefina As Boolean = False
                    If chkRefinaS.Checked Then
                        oRefina = True
                    Else
                        oRefina = False
                    End If

                    ' The refine check box picks the LIKE pattern for each text filter. Checked,
                    ' "PARAF" becomes "%PARAF%" and matches anywhere. Unchecked, it becomes
                    ' "PARAF%" and matches only at the start.
                    vSQL(4, 0) = "PRODUTO.NProd Like"
                    If oNProd <> "" Then
                        vSQL(4, 1) = "?"
                        If oRefina Then
                            Dim pL = .Parameters.Add("@NProd", OleDbType.Char)
                            pL.Value = "%" & oNProd.Trim & "%"
                        Else
                            Dim pL = .Parameters.Add("@NProd", OleDbType.Char)
                            pL.Value = oNProd.Trim & "%"
                        End If
                    Else
                        vSQL(4, 1) = ""
                    End If

                    vSQL(5, 0) = "PRODUTO.Ref Like"
                    If oRef <> "" Then
                        vSQL(5, 1) = "?"
                        If oRefina Then
                            Dim pL = .Parameters.Add("@Ref", OleDbType.Char)
                            pL.Value = "%" & oRef.Trim & "%"
                        Else
                            Dim pL = .Parameters.Add("@Ref", OleDbType.Char)
                            pL.Value = oRef.Trim & "%"

                        End If
                    Else
                        vSQL(5, 1) = ""
                    End If


                    vSQL(6, 0) = "PRODUTO.Original Like"
                    If oOriginal <> "" Then


                        vSQL(6, 1) = "?"
                        If oRefina Then
                            Dim pL = .Parameters.Add("@Original", OleDbType.Char)
                            pL.Value = "%" & oOriginal.Trim & "%"
                        Else
                            Dim pL = .Parameters.Add("@Original", OleDbType.Char)
                            pL.Value = oOriginal.Trim & "%"

                        End If
                    Else
                        vSQL(6, 1) = ""
                    End If

                    vSQL(7, 0) = "PRODUTO.[Local] Like"
                    If oLocal <> "" Then
                        vSQL(7, 1) = "?"
                        If oRefina Then
                            Dim pL = .Parameters.Add("@Local", OleDbType.Char)
                            pL.Value = "%" & oLocal.Trim & "%"

                        Else
                            Dim pL = .Parameters.Add("@Local", OleDbType.Char)
                            pL.Value = oLocal.Trim & "%"

                        End If
                    Else
                        vSQL(7, 1) = ""
                    End If

                    vSQL(8, 0) = "PRODUTO.CBarra Like"
                    If oCODBARRAS <> "" Then
                        vSQL(8, 1) = "?"
                        If oRefina Then
                            Dim pL = .Parameters.Add("@CBarra", OleDbType.Char)
                            pL.Value = "%" + oCODBARRAS.Trim + "%"

                        Else
                            Dim pL = .Parameters.Add("@CBarra", OleDbType.Char)
                            pL.Value = "" + oCODBARRAS.Trim + "%"

                        End If
                    Else
                        vSQL(8, 1) = ""
                    End If


                    vSQL(9, 0) = "PRODUTO.Marca Like"
                    If oMarca <> "" Then


                        vSQL(9, 1) = "?"
                        If oRefina Then
                            Dim pL = .Parameters.Add("@Marca", OleDbType.Char)
                            pL.Value = "%" & oMarca.Trim & "%"
                        Else
                            Dim pL = .Parameters.Add("@Marca", OleDbType.Char)
                            pL.Value = oMarca.Trim & "%"
                        End If
                    Else
                        vSQL(9, 1) = ""
                    End If


                    vSQL(10, 0) = "PRODUTO.Obs Like"
                    If oObs <> "" Then
                        vSQL(10, 1) = "?"
                        If oRefina Then
                            Dim pL = .Parameters.Add("@Obs", OleDbType.Char)
                            pL.Value = "%" & oObs.Trim & "%"
                        Else
                            Dim pL = .Parameters.Add("@Obs", OleDbType.Char)
                            pL.Value = oObs.Trim & "%"

                        End If
                    Else
                        vSQL(10, 1) = ""
                    End If


                    ' The Desab condition is added only when one of the two check boxes gave
                    ' oDesab a value.
                    vSQL(11, 0) = "Produto.Desab="
                    If oDesab.HasValue Then
                        vSQL(11, 1) = "?"
                        Dim pL = .Parameters.Add("@Desab", OleDbType.Boolean)
                        pL.Value = oDesab
                    Else
                        vSQL(11, 1) = ""
                    End If

                    vSQL(12, 0) = "PRODUTO.Tipo Like"
                    If oTIPO <> "" Then
                        vSQL(12, 1) = "?"
                        Dim pL = .Parameters.Add("@Tipo", OleDbType.Char)
                        pL.Value = "" + oTIPO.Trim + ""
                    Else
                        vSQL(12, 1) = ""
                    End If

                    ' Row 13 has no column text and its marker is "", so the loop never includes
                    ' it.
                    vSQL(13, 1) = ""


                    vSQL(14, 0) = "CLIFOR.CClifor="
                    If oClifor > 0 Then
                        vSQL(14, 1) = "?"
                        Dim pL = .Parameters.Add("@oCClifor", OleDbType.Integer)
                        pL.Value = oClifor
                    Else
                        vSQL(14, 1) = ""
                    End If

                    ' An exact name match is used by default. With refine checked, the operator
                    ' text is replaced by Like and the value is wrapped in "%" on both sides.
                    vSQL(15, 0) = "Clifor.NCLIFOR="
                    If oNClifor.Trim <> "" Then
                        vSQL(15, 1) = "?"

                        If oRefina Then
                            vSQL(15, 0) = "Clifor.NCLIFOR Like "
                            Dim pL = .Parameters.Add("@oNclifor", OleDbType.Char)
                            pL.Value = "%" & oNClifor.Trim & "%"
                        Else
                            Dim pL = .Parameters.Add("@oNclifor", OleDbType.Char)
                            pL.Value = oNClifor.Trim & "%"

                        End If
                    Else
                        vSQL(15, 1) = ""
                    End If

                    ' Rows whose marker is "?" are joined in index order, each followed by " AND
                    ' ". For example, a code plus Desab gives "PRODUTO.CProd=? AND Produto.Desab=?
                    ' AND ".
                    For Index As Integer = 0 To 16
                        If vSQL(Index, 1) <> "" Then
                            vContaSQL = vContaSQL + 1
                            pSQLWhere = pSQLWhere & vSQL(Index, 0) & vSQL(Index, 1) & " AND "
                        End If
                    Next

                    ' ------------ TEM UM CAMPO PARA FILTRAR ------------
                    If pSQLWhere.ToString <> "" Then
                        ' Len - 5 removes the final " AND ", giving "WHERE PRODUTO.CProd=? AND
                        ' Produto.Desab=?". When no filter applied, pSQLWhere stays "" and no
                        ' WHERE is added.
                        pSQLWhere = "WHERE " & Strings.Left(pSQLWhere, Len(pSQLWhere) - 5)
                    End If

                    ' Results are ordered by name when the name option is checked and by code
                    ' otherwise. This ordering is only appended to the query without a supplier
                    ' filter.
                    Dim ordenado As String = "PRODUTO.Cprod"
                    If optNProd.Checked Then
                        ordenado = "PRODUTO.NProd"
                    End If

                    Dim pSQL As String = ""
                    ' Without a supplier filter, products are read from PRODUTO with their group,
                    ' subgroup, section and supplier names joined in. With a supplier code or
                    ' name, the query instead starts from ES_PRODUTO rows joined to PRODUTO and
                    ' CLIFOR.
                    If Val(oClifor) <= 0 AndAlso oNClifor.Trim = "" Then
                        pSQL = "Select PRODUTO.*,GRUPO.NGRU,SUBGRUPO.NSUB,SECAO.NSEC,[CLIFOR].[NCLIFOR] FROM (((PRODUTO LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU)  LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC) LEFT JOIN CLIFOR ON PRODUTO.CCLIFOR=CLIFOR.CCLIFOR  " & pSQLWhere & " order By " & ordenado
                    Else
                        ' The supplier query groups by every selected column so repeated
                        ' ES_PRODUTO rows collapse into one row per product and supplier. Because
                        ' of the GROUP BY, the built WHERE clause is turned into HAVING by text
                        ' replacement. The left(...,1000) expressions for Obs and Original appear
                        ' identically in both SELECT and GROUP BY.
                        pSQL = "Select Produto.UNC,Produto.QEmb,Produto.RetVN,Produto.AComisAP,Produto.BCICMS_INT,Produto.BCICMS_EXT,Produto.Marca,Produto.CprodForn,Produto.CBarra,Produto.Espe,Produto.RETVD,Produto.Foto,Produto.DCad,Produto.ORIG_MERC,Produto.ClFisc,Produto.NEstoque,Produto.[Lock],Produto.Promo,Produto.AEspec,Produto.CPerc ,Produto.UFabrica,Produto.UVenda,PRODUTO.MPreco,PRODUTO.CMC,GRUPO.NGru, SUBGRUPO.NSub, SECAO.NSec,left(PRODUTO.obs,1000) as OBS, PRODUTO.NProd,PRODUTO.CProd, PRODUTO.[Desab],PRODUTO.CGru,CLIFOR.CCliFor,CLIFOR.NCliFor, PRODUTO.CSub, PRODUTO.CSec, PRODUTO.Tipo, PRODUTO.Ref, left(PRODUTO.[Original],1000)  as original, PRODUTO.Un, PRODUTO.[Local], PRODUTO.QMaximo, PRODUTO.QMinimo, PRODUTO.Fisico, PRODUTO.Fiscal, PRODUTO.Venda, PRODUTO.VVista, PRODUTO.VMinimo, PRODUTO.VPromo, PRODUTO.Fabrica, PRODUTO.Peso, PRODUTO.NCM, PRODUTO.CSTCOFINS, PRODUTO.CST, PRODUTO.CSTPIS, PRODUTO.[Depos], PRODUTO.[Consig], PRODUTO.Empres, PRODUTO.Reserva, PRODUTO.DUReaj, PRODUTO.Bitola, CLIFOR.NCLIFOR  FROM ((((ES_PRODUTO LEFT JOIN PRODUTO ON ES_PRODUTO.CPROD=PRODUTO.CPROD)  LEFT JOIN CLIFOR ON  ES_PRODUTO.CCLIFOR=CLIFOR.CCLIFOR)  LEFT JOIN GRUPO ON PRODUTO.CGRU=GRUPO.CGRU)  LEFT JOIN SUBGRUPO ON PRODUTO.CSUB=SUBGRUPO.CSUB) LEFT JOIN SECAO ON PRODUTO.CSEC=SECAO.CSEC    GROUP BY  Produto.UNC,Produto.QEmb,Produto.RetVN,Produto.AComisAP,Produto.BCICMS_INT,Produto.BCICMS_EXT,Produto.Marca,Produto.CprodForn,Produto.CBarra,Produto.Espe,Produto.RETVD,Produto.Foto,Produto.DCad,Produto.ORIG_MERC,Produto.ClFisc,Produto.NEstoque,Produto.[Lock],Produto.Promo,Produto.AEspec,Produto.CPerc ,Produto.UFabrica,Produto.UVenda,PRODUTO.MPreco,PRODUTO.CMC, GRUPO.NGru, SUBGRUPO.NSub, SECAO.NSec, left(PRODUTO.obs,1000),PRODUTO.NProd,PRODUTO.CProd, PRODUTO.[Desab], CLIFOR.CCliFor,CLIFOR.NCliFor, PRODUTO.CGru, PRODUTO.CSub, PRODUTO.CSec, PRODUTO.Tipo, PRODUTO.Ref, left(PRODUTO.[Original],1000)  , PRODUTO.Un, PRODUTO.[Local], PRODUTO.QMaximo, PRODUTO.QMinimo, PRODUTO.Fisico, PRODUTO.Fiscal, PRODUTO.Venda, PRODUTO.VVista, PRODUTO.VMinimo, PRODUTO.VPromo, PRODUTO.Fabrica, PRODUTO.Peso, PRODUTO.NCM, PRODUTO.CSTCOFINS, PRODUTO.CST, PRODUTO.CSTPIS, PRODUTO.[Depos], PRODUTO.[Consig], PRODUTO.Empres, PRODUTO.Reserva, PRODUTO.DUReaj, PRODUTO.Bitola " & pSQLWhere.ToString.Replace("WHERE", "HAVING")
                    End If

                    ' The connection belongs to the Using block and is closed when the block ends,
                    ' after the adapter has filled the table.
                    If _con.State = ConnectionState.Closed Then _con.Open()

                    .Connection = _con
                    .CommandType = CommandType.Text
                    .CommandText = pSQL

                    Dim _da As OleDbDataAdapter = Nothing
                    Dim _DT As DataTable
                    _da = New OleDbDataAdapter(_Command)

                    _DT = New DataTable

                    ' The grid is bound to the empty table before the fill and bound again
                    ' afterwards. The second assignment leaves the grid pointing at the filled
                    ' table.
                    Me.dgProdutos.DataSource = _DT

                    _da.Fill(_DT)

                    Me.dgProdutos.DataSource = _DT
                    ' dtProduto is shared with the rest of the form, so it is replaced only after
                    ' a successful fill. On an exception it keeps the empty table created at the
                    ' start of the method.
                    dtProduto = _DT
                    _da = Nothing
                    VerificaDadosGridView()

                End With
            End Using

        Catch _erro As Exception
            ' The modal shows txtParametro's text even when the filter came from txtParametro2.
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            ' This runs whether or not the query succeeded: it clears _produto and forces a
            ' garbage collection.
            _produto = Nothing
            System.GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' Copies a reader's schema and rows into a new DataTable. It also adds one list line per row,
    ''' so the reader must expose Cprod, Ref, Original and Nprod columns.
    ''' </summary>
    Public Function ObterTabelaDeDataReader(ByVal reader As Data.Common.DbDataReader) As DataTable
        ' Monta tabela.
        Dim schemaTable As DataTable = reader.GetSchemaTable
        Dim dataTable As New DataTable

        ' Monta colunas.
        For Each row As DataRow In schemaTable.Rows
            ' A column name that appears twice in the schema is added only once. A DataTable
            ' cannot hold two columns with the same name.
            If Not dataTable.Columns.Contains(row.Item("ColumnName")) Then
                Dim column As New DataColumn
                column.ColumnName = row.Item("ColumnName").ToString
                column.Unique = Convert.ToBoolean(row.Item("IsUnique"))
                column.AllowDBNull = Convert.ToBoolean(row.Item("AllowDbNull"))
                column.ReadOnly = Convert.ToBoolean(row.Item("IsReadOnly"))
                dataTable.Columns.Add(column)
            End If
        Next

        ' Preenche a tabela com dados retornados pelo DataReader.
        Do While reader.Read
            ' Values are copied by ordinal position, from 0 up to the table's column count minus
            ' one.
            Dim row As DataRow = dataTable.NewRow
            Dim _item As String
            For i As Integer = 0 To dataTable.Columns.Count - 1
                row.Item(i) = reader.GetValue(i)
            Next
            dataTable.Rows.Add(row)
            ' Same line layout as in RelacaoViewProdutos3Camadas: code through ZeroFill with width
            ' 5, then Ref with width 15, Original with width 20 plus a space, and name with width
            ' 60 through AlinT.
            _item = String.Format("{0} - {1} {2} {3} ", ZeroFill(reader.Item("Cprod").ToString, 5), AlinT(reader.Item("Ref").ToString, 15), AlinT(reader.Item("Original").ToString, 20) & " ", AlinT(reader.Item("Nprod").ToString, 60))
            lstResultado.Items.Add(_item)
        Loop

        Return dataTable
    End Function
    ''' <summary>
    ''' Gets products through the business layer instead of SQL written here. It shows a waiting
    ''' label while loading and runs VerificaDados from the Finally block on every exit path.
    ''' </summary>
    Public Sub RelacaoViewProdutos3Camadas()
        InitTimer()
        lstResultado.Items.Clear()
        lstResultado.Items.Clear()
        lstResultado.Items.Clear()
        lstResultado.Refresh()
        ' Resets estadoOld and the stock text-box colors before loading, so nothing from the
        ' previous product's display carries over.
        estadoOld = False
        txtFiscal.BackColor = Color.White
        txtFisico.BackColor = Color.White
        txtFiscal_.BackColor = Color.White
        txtFisico_.BackColor = Color.White

        Dim oDesab As Boolean?
        Dim oLocal As String
        Dim oObs As String
        Dim oCprod As Integer
        Dim oNProd As String
        Dim oRef As String
        Dim oOriginal As String
        Dim oMarca As String
        Dim oClifor As Integer
        Dim oNClifor As String
        Dim oIdUsuarioVend As Integer
        Dim oDtCad As String

        ' The label is set and refreshed, and DoEvents is pumped, so the "Aguarde" message paints
        ' before the blocking query starts.
        Check4.Checked = False
        lblResult.Visible = True
        Me.lblResult.Text = "Aguarde Carregando !!!"
        lblResult.Refresh()
        Application.DoEvents()
        Application.DoEvents()
        Application.DoEvents()
        Try
            ' dtProduto is replaced at once, so the shared table is empty if the business-layer
            ' call throws.
            dtProduto = Nothing
            dtProduto = New DataTable

            ' RELACAO
            If chkTodos.Checked Then oDesab = False
            If chkDesab.Checked Then oDesab = True
            If optLocal.Checked Then If txtParametro2.Text.Trim <> "" Then oLocal = txtParametro2.Text.Trim
            If optObs.Checked Then If txtParametro2.Text.Trim <> "" Then oObs = txtParametro2.Text.Trim
            ' Code search needs a positive number. Empty or non-numeric text gives 0 and leaves
            ' the method early. Because Exit Sub is inside the Try, the Finally block still runs
            ' VerificaDados.
            If optCProd.Checked Then
                If txtParametro.Text.Trim <> "" Then oCprod = CInt(Val(txtParametro.Text.Trim))
                If Val(oCprod) <= 0 Then
                    Exit Sub
                End If
            End If
            If optNProd.Checked Then If txtParametro.Text.Trim <> "" Then oNProd = txtParametro.Text.Trim
            If optRef.Checked Then
                If txtParametro.Text.Trim <> "" Then
                    ' The reference option checks configuration row CHAVE = 607 through the shared
                    ' dv view, which changes dv's RowFilter for later users.
                    filtro = "CHAVE = 607"
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        If dv(0).Row("Dados").ToString = "1" Then
                            ' When that row's Dados is "1", the reference text is read as a
                            ' product code from characters 2 to 6. For example, "X01234" gives Mid
                            ' = "01234", so oCprod is 1234. CInt throws if those characters are
                            ' not numeric.
                            oCprod = CInt(Mid(txtParametro.Text.Trim, 2, 5))
                        Else
                            oRef = txtParametro.Text.Trim
                        End If
                    Else
                        oRef = txtParametro.Text.Trim
                    End If
                End If
            End If
            If optOriginal.Checked Then If txtParametro.Text.Trim <> "" Then oOriginal = txtParametro.Text.Trim
            If optMarca.Checked Then If txtParametro.Text.Trim <> "" Then oMarca = txtParametro.Text.Trim


            ' The business object is created for each search and released in Finally.
            _ObterRelacaoProdutos_2Bo = New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            ' Refine is passed as the inverse of chkRefinaN, while the other method reads
            ' chkRefinaS. Only the code, name, reference, original, brand, Desab, location and
            ' notes come from the form; the other arguments are fixed.
            dtProduto = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(LinhaConexao, _
                                        "", _
                                        oCprod, _
                                        oNProd, _
                                        oRef, _
                                        oOriginal, _
                                        oMarca, _
                                        "M", 0, 0, 0, _
                                        oDesab, _
                                        oLocal, "", _
                                        oObs, _
                                        Nothing, _
                                        Nothing, _
                                        Not chkRefinaN.Checked, _
                                        0, "", _
                                        Nothing, "", False, Nothing, Nothing, 0)
            ' The list is cleared again after the call, so only rows from this result are shown.
            lstResultado.Items.Clear()
            lstResultado.Items.Clear()
            lstResultado.Items.Clear()
            lstResultado.Refresh()
            ' One formatted line is added per returned row, in the order the business layer
            ' returned them.
            For Each oLinha As DataRow In dtProduto.Rows
                Dim _item As String = String.Format("{0} - {1} {2} {3} ", ZeroFill(oLinha.Item("Cprod").ToString, 5), AlinT(oLinha.Item("Ref").ToString, 15), AlinT(oLinha.Item("Original").ToString, 20) & " ", AlinT(oLinha.Item("Nprod").ToString, 60))
                lstResultado.Items.Add(_item)
            Next

        Catch ex As Cadastro.BLL.ObterRelacaoProdutosExceptions
            ' Only ObterRelacaoProdutosExceptions is handled here; its message goes to the modal.
            ' Any other exception leaves the method after the Finally block runs.
            lblResult.Visible = False
            Me.lblResult.Text = "Aguarde Carregando !!!"

            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Produtos", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoProdutos_2Bo = Nothing
            System.GC.Collect()
            ' VerificaDados runs after every exit, including the early exit for an invalid code
            ' and a failed query.
            VerificaDados()

        End Try


    End Sub
#End Region

End Class
