' Collects the parameters for a purchase-entry report, queries document and product data through
' Vendas.BLL.ObterDadosDocumentoBo, reshapes the results into dsEntradas typed tables and opens
' frmPrinterCO on them. Printing runs Relaciona, PreparaRelatorio and ProcessarRelatorio in that
' order, and they pass data only through form fields. Relaciona fills dtCOMPRA, dtEntrada, dtCFOP,
' dtEstepe, dtCompras, tiporpt and nomeDoRelatorio. PreparaRelatorio packs those tables, with a
' company row and a period row, into ds. ProcessarRelatorio hands ds and tiporpt to the printer
' form. The remaining handlers drag the borderless window, fade it in and keep one item checked in
' each option list.
Imports Key.Entidades
Imports Loguin.Entidades
Imports Compras.BLL
Imports Solar.Core
Imports Cadastro.BLL
Imports Extencao = Extencoes_Solar.Solar.Extencao.ExtencaoSolar


Partial Public Class frmParametrosCo 
    ''' <summary>
    ''' Set by a MouseDown on any of the three drag surfaces and cleared on MouseUp; MouseMove only
    ''' repositions the form while it is True.
    ''' </summary>
    Dim drag As Boolean = False
    ''' <summary>
    ''' Offsets of the cursor from the form's top-left corner, captured on MouseDown so the form
    ''' keeps the same grip point while it moves.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Reused for every message or prompt dialog; each use replaces it with a new MetroMessageBox
    ''' and shows it modally.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Replaced in Load by a view over dtConfigGeral; Relaciona declares its own local dv, which
    ''' hides this one.
    ''' </summary>
    Dim dv As New DataView
    Dim Filtro As String = String.Empty
    Dim nomeDoRelatorio As String = ""
    ''' <summary>
    ''' Report layout selector handed to frmPrinterCO. In Relaciona, 1 to 4 choose the
    ''' document-level query path and 0 and 5 to 10 choose the product-level path.
    ''' </summary>
    Dim tiporpt As Byte = 0

    ''' <summary>
    ''' Product-level filters passed to the product queries in Relaciona; zero or empty means no
    ''' filter, and Relaciona resets all six before reading the checked filter.
    ''' </summary>
    Dim oCprod As Integer = 0
    Dim oCFOP As Integer = 0
    Dim aCST As Integer = 0
    Dim nPRod As String = ""
    Dim nCFOP As String = ""
    Dim vProd As Double = 0

    Dim refprod As String = ""
    ''' <summary>
    ''' Rebuilt from scratch by PreparaRelatorio on each print and passed whole to frmPrinterCO.
    ''' </summary>
    Public ds As New DataSet
    ''' <summary>
    ''' Result of the product query over the widened date range; its ES_PRODUTOS table supplies the
    ''' per-item rows joined in Relaciona.
    ''' </summary>
    Dim dsCompras As New DataSet
    Dim dsTudo As New DataSet
    ''' <summary>
    ''' Holds the ES_PRODUTOS rows of the last product query. It is one of the three tables whose
    ''' emptiness the report guards test.
    ''' </summary>
    Dim dtCompras As New DataTable()
    ''' <summary>
    ''' DETALHES table from the document query: one row per entry document, the driver of both
    ''' Relaciona paths.
    ''' </summary>
    Dim dtCOMPRA As New DataTable()
    Dim dtProdutosCompra As New DataTable()

    ''' <summary>
    ''' Product ranking (most or least purchased). When it has rows, PreparaRelatorio adds it
    ''' instead of dtCFOP.
    ''' </summary>
    Dim dtEstepe As New DataTable()
    ''' <summary>
    ''' Typed tables from dsEntradas that end up in ds. dtEmpresa and dtParametros are rebuilt on
    ''' every PreparaRelatorio call.
    ''' </summary>
    Dim dtEmpresa As dsEntradas.dtEmpresaDataTable
    Dim dtParametros As dsEntradas.dtParametrosDataTable
    Dim dtCFOP As dsEntradas.dtCFOPDataTable
    ''' <summary>
    ''' Starts as Nothing and is only created by the document path of Relaciona, so the later steps
    ''' must cope with it being Nothing.
    ''' </summary>
    Dim dtEntrada As dsEntradas.dtEntradaDataTable
#Region "Altrera os Parametros"
    ''' <summary>
    ''' Releasing the button ends the drag; without this the window would keep following the cursor.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Example: with mousex = 30, moving the cursor to X = 200 puts Left at 170.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Example: with the form at Left = 100 and the cursor at X = 130, mousex becomes 30.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The label and the menu bar repeat the same three handlers with the same shared fields, so a
    ''' drag can start on any of them.
    ''' </summary>
    Private Sub lblRotulo_MouseUp(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseUp
        drag = False
    End Sub

    Private Sub lblRotulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    Private Sub lblRotulo_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub
#End Region
    ''' <summary>
    ''' Last print step: unless all three source tables are empty, opens frmPrinterCO with ds, the
    ''' report title, the period and tiporpt.
    ''' </summary>
    Public Sub ProcessarRelatorio()

        Try
            ' The thrown exception only signals "nothing to show" to the inner Catch, which leaves
            ' quietly. A dtEntrada that is still Nothing also lands there, through a
            ' NullReferenceException.
            Try
                If dtCompras.Rows.Count = 0 Then
                    If dtEntrada.Rows.Count = 0 Then
                        If dtCOMPRA.Rows.Count = 0 Then
                            Throw New Exception("Não Existem dados para Mostrar.")
                        End If
                    End If
                End If
            Catch ex As Exception
                Exit Sub
            End Try
            Dim trpt As New frmPrinterCO()
            trpt.executavelUninfe = executavelUninfe

            ' The title is the report name followed by the start date text and the end date value.
            ' The optVerS check is passed on as a plain Boolean.
            trpt = New frmPrinterCO(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, nomeDoRelatorio, "", nomeDoRelatorio, IIf(optVerS.Checked = True, True, False), nomeDoRelatorio & " : " & dtIni.Text & "-" & dtFin.Value, ds, Nothing, dtConfigGeral, New Nullable(Of Date)(dtIni.Value), New Nullable(Of Date)(dtFin.Value), tiporpt)
            ShowInTaskbar = True
            trpt.Show()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Icone.Erro, MetroMessageBox.Botoes.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Second print step: builds the company and parameter tables and assembles ds from them plus
    ''' the tables Relaciona produced. It leaves ds untouched when there is no data.
    ''' </summary>
    Public Sub PreparaRelatorio()
        Try

            ' The If chain short-circuits: dtEntrada is only read when dtCompras is empty. A
            ' dtEntrada that is Nothing then raises an exception, which the Catch turns into the
            ' same silent exit.
            Try
                If dtCompras.Rows.Count = 0 Then
                    If dtEntrada.Rows.Count = 0 Then
                        If dtCOMPRA.Rows.Count = 0 Then
                            Exit Sub
                        End If
                    End If
                End If
            Catch ex As Exception
                Exit Sub
            End Try

            Dim row As DataRow

            dtEmpresa = New dsEntradas.dtEmpresaDataTable()
            dtParametros = New dsEntradas.dtParametrosDataTable()
            row = dtEmpresa.NewRow()

            ''Empresa
            row("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            row("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            row("End") = DadosEmpresaLogada.End.ToString.Trim
            row("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            row("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            row("UF") = DadosEmpresaLogada.UF.ToString.Trim
            row("Cep") = Extencao.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            row("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            row("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The document number is stripped by PreparaStringNFe and checked as a CNPJ. If it
            ' fails, it is formatted as a CPF instead.
            If Extencao.ValidaCNPJ(Extencao.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                row("CGC") = Extencao.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                row("CGC") = Extencao.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If

            row("IE") = DadosEmpresaLogada.IE.ToString.Trim

            dtEmpresa.Rows.Add(row)
            dtEmpresa.AcceptChanges()


            ' One parameter row carries the period as short-date strings and the current report
            ' title.
            row = dtParametros.NewRow()
            row("dtIni") = FormatDateTime(dtIni.Value, DateFormat.ShortDate)
            row("dtFim") = FormatDateTime(dtFin.Value, DateFormat.ShortDate)
            row("nomeDorelatorio") = nomeDoRelatorio
            dtParametros.Rows.Add(row)
            dtParametros.AcceptChanges()

            If dtCFOP Is Nothing Then
                dtCFOP = New dsEntradas.dtCFOPDataTable
            End If
            Try
                ' A new DataSet on each call so tables from an earlier print don't pile up in the
                ' one handed to the printer.
                ds = Nothing
                ds = New DataSet()
                ds.Clear()
            Catch ex As Exception

            End Try

            ds.Tables.Add(dtEmpresa)
            ds.Tables.Add(dtParametros)
            ' Adding throws when dtEntrada is Nothing or still belongs to an earlier DataSet. The
            ' empty Catch then leaves ds without an entry table.
            Try
                ds.Tables.Add(dtEntrada)
            Catch ex As Exception

            End Try

            ' Copy yields a table with no owning DataSet, so it can be added even though dtCFOP
            ' may have gone into an earlier ds.
            Dim dtTeste As DataTable = dtCFOP.Clone
            dtTeste = dtCFOP.Copy
            ' Either the ranking or the per-item table is added, never both. The ranking wins when
            ' it has rows.
            If dtEstepe.Rows.Count = 0 Then
                If dtCFOP.Rows.Count > 0 Then
                    If ds.Tables.Contains(dtCFOP.TableName) = False Then
                        ds.Tables.Add(dtTeste)
                    End If
                End If
            Else
                If dtEstepe.Rows.Count > 0 Then
                    ds.Tables.Add(dtEstepe)
                End If
            End If

            ds.AcceptChanges()

        Catch ex As Exception
            ' Wait.BLL.Wait.Close runs both here and in Finally, so the wait indicator is closed
            ' on success and on error alike.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Icone.Erro, MetroMessageBox.Botoes.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub
    ''' <summary>
    ''' First print step: reads the dialog choices, runs the queries and fills the fields used by
    ''' PreparaRelatorio. On an early exit those fields keep the values of the previous run.
    ''' </summary>
    Public Sub Relaciona()

        Dim Doc As String = ""

        Dim gr As New System.Nullable(Of Integer)
        Dim subgr As New System.Nullable(Of Integer)
        Dim secao As New System.Nullable(Of Integer)


        ' A new empty dtEstepe on each run so a ranking from an earlier report can't replace this
        ' run's item table.
        Try
            dtEstepe.Clear()
            dtEstepe = Nothing
            dtEstepe = New DataTable()
        Catch ex As Exception

        End Try
        Dim temfilto As Boolean = False
        ' Scans from index 1, so item 0 never counts as a chosen filter. Any other checked filter
        ' requires text in txtFavorecido.
        For i As Integer = 1 To CheckedListFiltro.Items.Count - 1
            Dim ajusta As Boolean = CheckedListFiltro.GetItemChecked(i)
            If ajusta = True Then
                temfilto = True
            End If
        Next
        If temfilto = True Then
            If txtFavorecido.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Quando você escolhe relatórios por parâmetros DEVE existir um parâmetro informado.", MetroMessageBox.Icone.Alerta, MetroMessageBox.Botoes.Ok, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If

        Dim filtrarpor As Integer = 0
        filtrarpor = cboFiltrar.SelectedIndex

        Dim LimitaitensNaLista As Integer = 9
        Dim SoCompraNumero As Boolean = False
        Dim SoPedido As Boolean = False


        ' Only the first entry of cboFiltrar turns on SoPedido. It is passed to the document query
        ' alone; the product queries pass True in that place.
        Select Case filtrarpor
            Case 0
                SoPedido = True
        End Select


        Dim ordarme_por As String = ""
        Dim Ordena_Por_PRODUTO As String = ""

        ' Indexes 0 to 4 set the order for the document query. Indexes 5 to 10 set
        ' Ordena_Por_PRODUTO, which the product path later overwrites.
        Select Case cboOrdenar.SelectedIndex
            Case 0 'Data EMISSÂO
                ordarme_por = "DEmis"
            Case 1
                ordarme_por = "Clifor.NCLifor"
            Case 2
                ordarme_por = "COI.NCoi"
            Case 3
                ordarme_por = "COI.Class"
            Case 4
                ordarme_por = "vDoc"
            Case 5
                Ordena_Por_PRODUTO = "es_produto.Cprod"
            Case 6
                Ordena_Por_PRODUTO = "es_produto.ref"
            Case 7
                Ordena_Por_PRODUTO = "es_produto.cst"
            Case 8
                Ordena_Por_PRODUTO = "es_produto.cCfop"
            Case 9
                Ordena_Por_PRODUTO = "es_produto.nprod"
            Case 10
                Ordena_Por_PRODUTO = "es_produto.vun1"
        End Select

        Dim parametro As Integer = 0
        Dim ondeprocurar As String = ""
        ' These filters are reset here because the loop below sets only the one that matches the
        ' checked item.
        oCprod = 0
        oCFOP = 0
        aCST = 0
        nPRod = ""
        nCFOP = ""
        vProd = 0

        nomeDoRelatorio = "Relatório de Entradas "
        tiporpt = 1
        Dim ClidigoEhNumero As Boolean = False


        Dim provider As String = ""
        ' Items are visited in ascending index. If several were checked, the last one checked
        ' would decide tiporpt, provider and ondeprocurar, while every match appends to the title.
        For i As Integer = 1 To CheckedListFiltro.Items.Count - 1
            Dim ajusta As Boolean = CheckedListFiltro.GetItemChecked(i)
            Select Case i
                Case 2 'Código da Operação Interna
                    If CheckedListFiltro.GetItemChecked(i) = True Then
                        tiporpt = 1
                        nomeDoRelatorio &= " por [Operação Interna] "
                        ' ondeprocurar is a String, so Val's Double is stored as text. Example:
                        ' "0123" gives 123, then "123"; non-numeric text gives "0".
                        ondeprocurar = Val(txtFavorecido.Text.Trim)
                        provider = "Entrada.CCOi"
                    End If
                Case 3 'Código do Fornecedor
                    If CheckedListFiltro.GetItemChecked(i) = True Then
                        tiporpt = 3
                        ClidigoEhNumero = True
                        nomeDoRelatorio &= " por [Fornecedor]"
                        ondeprocurar = Val(txtFavorecido.Text.Trim)
                        provider = "Entrada.CClifor"

                        ' Relies on implicit String-to-Integer conversion. Example: "45" from the
                        ' text box ends as parametro = 45, which is the supplier code given to the
                        ' product queries.
                        If ClidigoEhNumero = True Then
                            parametro = ondeprocurar
                        End If
                    End If
                Case 12 'Nome do Fornecedor
                    If CheckedListFiltro.GetItemChecked(i) = True Then
                        tiporpt = 3
                        nomeDoRelatorio &= " por [Fornecedor]"
                        ondeprocurar = txtFavorecido.Text.Trim
                        provider = "Clifor.NClifor"
                    End If
                Case 9, 11 'Nome da Operação Interna
                    If CheckedListFiltro.GetItemChecked(i) = True Then
                        tiporpt = 1
                        nomeDoRelatorio &= " por [Operação Interna] "
                        ondeprocurar = txtFavorecido.Text.Trim
                        provider = "COI.NCoi"
                    End If
                Case 4 'Código do Produto

                    If CheckedListFiltro.GetItemChecked(i) = True Then
                        tiporpt = 6
                        nomeDoRelatorio &= " por [Produto] "
                        ondeprocurar = Val(txtFavorecido.Text.Trim)
                        provider = "ES_PRODUTO.CProd"
                        oCprod = ondeprocurar
                        If cboAgrupar.SelectedIndex = 5 Then
                            tiporpt = 7
                        End If
                    End If
                Case 14 'Valor do Produto

                    If CheckedListFiltro.GetItemChecked(i) = True Then
                        tiporpt = 6
                        nomeDoRelatorio &= " por [Valor do Produto] "
                        ' CDbl throws on non-numeric text. This loop is outside the Try below, so
                        ' the exception leaves Relaciona.
                        ondeprocurar = CDbl(txtFavorecido.Text.Trim)
                        vProd = ondeprocurar
                        If cboAgrupar.SelectedIndex = 5 Then
                            tiporpt = 7
                        End If
                    End If
                Case 15 'Referencia do Produto

                    If CheckedListFiltro.GetItemChecked(i) = True Then
                        tiporpt = 6
                        nomeDoRelatorio &= " por [Referência do Produto] "
                        ondeprocurar = txtFavorecido.Text.Trim
                        refprod = ondeprocurar
                        If cboAgrupar.SelectedIndex = 5 Then
                            tiporpt = 7
                        End If
                    End If
                Case 5 'Código do CFOP
                    If CheckedListFiltro.GetItemChecked(i) = True Then
                        tiporpt = 0
                        nomeDoRelatorio &= " por [CFOP] "
                        ondeprocurar = Val(txtFavorecido.Text.Trim)
                        provider = "ES_PRODUTO.CCFOP"
                        oCFOP = ondeprocurar
                    End If
                Case 6 'Código da CST/CSOSN
                    If CheckedListFiltro.GetItemChecked(i) = True Then
                        tiporpt = 6
                        nomeDoRelatorio &= " por [CST] "
                        ondeprocurar = Val(txtFavorecido.Text.Trim)
                        provider = "ES_PRODUTO.cst"
                        aCST = ondeprocurar
                        ' For CST the per-item layout 6 becomes 8 when cboAgrupar is at index 10.
                        ' The product filters use index 5 to switch to 7.
                        If cboAgrupar.SelectedIndex = 10 Then
                            tiporpt = 8
                        End If
                    End If
                Case 7 'Descrição do Produto

                    If CheckedListFiltro.GetItemChecked(i) = True Then
                        tiporpt = 6
                        nomeDoRelatorio &= " por [PRODUTO] "
                        ondeprocurar = txtFavorecido.Text.Trim
                        nPRod = ondeprocurar
                        If cboAgrupar.SelectedIndex = 5 Then
                            tiporpt = 7
                        End If
                    End If
                Case 8 'Descrição do CFOP Contenha...

                    If CheckedListFiltro.GetItemChecked(i) = True Then
                        tiporpt = 6
                        nomeDoRelatorio &= " por [DESCRIÇÃO DO CFOP] "
                        ondeprocurar = txtFavorecido.Text.Trim
                        provider = "ES_PRODUTO.CCFOP"
                        nCFOP = ondeprocurar
                    End If

                Case 13 'Por Valor da Nota
                    If CheckedListFiltro.GetItemChecked(i) = True Then
                        tiporpt = 3
                        nomeDoRelatorio &= " por [Valor da NOTA] "

                        ' A non-numeric value turns into a search for 0 instead of an exception.
                        If Extencao.isNumero(txtFavorecido.Text.Trim) > 0 Then
                            ondeprocurar = (CDbl(txtFavorecido.Text.Trim))
                        Else
                            ondeprocurar = (0)
                        End If

                        provider = "Entrada.VDoc"
                    End If

                Case 10 'Documento
                    If CheckedListFiltro.GetItemChecked(i) = True Then
                        tiporpt = 3
                        nomeDoRelatorio &= " por [Documento]"
                        ondeprocurar = txtFavorecido.Text.Trim
                        provider = "Entrada.Doc"
                    End If

            End Select
        Next

        Dim TemTodosOsFornecedores As Boolean = False
        Dim TemProdutosMaisCompra As Boolean = False
        Dim TemProdutosMenosCompra As Boolean = False
        ' The option list runs after the filters and replaces the title outright. Each checked
        ' option also overrides tiporpt and sometimes the ordering.
        For i As Integer = 1 To CheckedListOpcao.Items.Count - 1
            Dim ajusta As Boolean = CheckedListOpcao.GetItemChecked(i)

            Select Case i
                Case 6 ' Compras POR CFOP
                    If CheckedListOpcao.GetItemChecked(i) = True Then
                        nomeDoRelatorio = "Relatório de Entradas por [CFOP] "
                        tiporpt = 0
                        oCFOP = Val(txtFavorecido.Text.Trim)
                    End If
                Case 8 ' Compras por -- Operação interna
                    If CheckedListOpcao.GetItemChecked(i) = True Then
                        nomeDoRelatorio = "Relatório de Entradas por [Operação Interna] "
                        tiporpt = 2
                        ordarme_por = "COI.CCOi"
                    End If
                Case 7 ' Compras Por -- Fornecedor
                    If CheckedListOpcao.GetItemChecked(i) = True Then
                        nomeDoRelatorio = "Relatório de Entradas por [Fornecedor] "
                        tiporpt = 4
                        ordarme_por = "Clifor.NCLifor"
                    End If
                ' Options 3 and 4 share layout 9 and differ only in their flag, which later picks
                ' descending or ascending order for the ranking in dtEstepe.
                Case 3 ' Compras Por -- Produtos que Mais Compra
                    If CheckedListOpcao.GetItemChecked(i) = True Then
                        nomeDoRelatorio = "Relatório de Entradas por [Produtos que Mais Compra] "
                        tiporpt = 9
                        ordarme_por = "es_produto.Cprod"
                        TemProdutosMaisCompra = True

                    End If
                Case 4 ' Compras Por -- Produtos que Menos Compra
                    If CheckedListOpcao.GetItemChecked(i) = True Then
                        nomeDoRelatorio = "Relatório de Entradas por [Produtos que Menos Compra] "
                        tiporpt = 9
                        ordarme_por = "es_produto.Cprod"
                        TemProdutosMenosCompra = True

                    End If
                ' Sets up the top-N supplier flow in the document path: documents sorted by value,
                ' then the user's count is applied.
                Case 2 ' Compras Por -- Fornecedor que Mais compra
                    If CheckedListOpcao.GetItemChecked(i) = True Then
                        nomeDoRelatorio = "Relatório de Entradas por [Fornecedor que Mais Compra] "
                        tiporpt = 3
                        TemTodosOsFornecedores = True
                    End If
                Case 13 ' Compras Por -- GRUPO/SUBGRUPO e SEÇÃO
                    If CheckedListOpcao.GetItemChecked(i) = True Then
                        nomeDoRelatorio = "Relatório de Entradas por [GRUPO/SUBGRUPO e SEÇÃO] "
                        tiporpt = 5 ' POR GRUPO E SUBGRUPO

                    End If
                Case 9 ' Compras Por -- Produtos
                    If CheckedListOpcao.GetItemChecked(i) = True Then
                        nomeDoRelatorio = "Relatório de Entradas por [PRODUTO] "
                        tiporpt = 7 '  POR PRODUTO

                    End If
                Case 10 ' Compras Por -- Produtos-Fornecedores
                    If CheckedListOpcao.GetItemChecked(i) = True Then
                        nomeDoRelatorio = "Relatório de Entradas por [PRODUTO/FORNECEDORES] "
                        tiporpt = 10

                    End If
                Case 11 ' Compras Por -- Situação Tributária
                    If CheckedListOpcao.GetItemChecked(i) = True Then
                        nomeDoRelatorio = "Relatório de Entradas por [SITUAÇÃO TRIBUTÁRIA] "
                        tiporpt = 8
                        ordarme_por = "es_produto.cst"

                    End If


            End Select
        Next


        ' cboAgrupar has the final word. Listing (0) adds " [Listagem]" and turns layout 7 into 6
        ' but leaves 5 alone; indexes 2 and 3 force the supplier and internal-operation layouts.
        Select Case cboAgrupar.SelectedIndex
            Case 0 ' listagem
                Select Case tiporpt
                    Case 5 '---Não tem tipo 5 para este relatorio
                    Case Else
                        nomeDoRelatorio &= " [Listagem]"
                        Select Case tiporpt
                            Case 7
                                tiporpt = 6
                        End Select
                End Select
            Case 2 ' fornecedor
                tiporpt = 4
                ordarme_por = "Entrada.CCLifor"
            Case 3 ' operação interna
                tiporpt = 2
                ordarme_por = "COI.CCOi"
        End Select

        Try

            Select Case tiporpt

                ' Document-level path: one query over the chosen period, with the single chosen
                ' filter given as value (ondeprocurar) and column (provider).
                Case 1, 2, 3, 4
                    _ObterDadosDocumentos = New Vendas.BLL.ObterDadosDocumentoBo()
                    ' Each date is taken through a short-date string and back, so the time of day
                    ' is dropped.
                    dsTudo = _ObterDadosDocumentos.ObterDadosDocumento(CDate(FormatDateTime(dtIni.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtFin.Value, DateFormat.ShortDate)), "", "", "COMPRAS", "", True, 0, False, SoPedido, 0, "DMov", True, True, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, ondeprocurar, provider, ordarme_por, Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Ambos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todos, 0)
                    dtCOMPRA = dsTudo.Tables("DETALHES")
                    dtEntrada = New dsEntradas.dtEntradaDataTable()

                    ' Top-N suppliers: documents are ranked by VDoc descending and the first qt
                    ' rows are copied.
                    If TemTodosOsFornecedores Then
                        Dim dvSort As New DataView(dtCOMPRA)
                        dvSort.Sort = "VDoc DESC"
                        dtCOMPRA = dvSort.ToTable
                        Dim qt As Integer = 10
                        Dim FRM As Form = New Form
                        FRM = New MetroImputBox("Quantos Fornecedores quer  ", " ANALISAR ? ", "", qt)
                        FRM.ShowDialog()

                        If Not FRM.Text.Trim = "" Then
                            qt = CInt(Val(FRM.Text.Trim))
                        End If
                        ' qt starts at 10 and stays 10 when the input is left empty. Text that Val
                        ' reads as 0 or less becomes 99999, which sends all rows through the
                        ' Normal branch.
                        If qt <= 0 Then
                            qt = 99999
                        End If

                        If Not qt = 99999 Then
                            Dim countado As Integer = 0

                            ' Example: qt = 5 copies the five rows with the highest VDoc, then
                            ' stops.
                            For Each cFOP As DataRow In dtCOMPRA.Rows
                                Dim row As DataRow
                                row = dtEntrada.NewRow()
                                row("CClifor") = cFOP("CCLifor").ToString.Trim
                                row("NClifor") = cFOP("NClifor").ToString.Trim
                                row("DEmis") = cFOP("DEmis").ToString.Trim
                                row("DMov") = cFOP("DMov").ToString.Trim
                                row("DOc") = cFOP("DOc").ToString.Trim
                                row("CCoi") = cFOP("CCoi").ToString.Trim
                                row("NCOI") = cFOP("NCOI").ToString.Trim
                                row("vDoc") = cFOP("vDoc").ToString.Trim
                                row("VProd") = cFOP("VProd").ToString.Trim
                                ' The source column names differ for the tax fields: BICMS, BStrib
                                ' and VStrib go to VBICMS, VBCICMSST and VICMSST.
                                row("VBICMS") = cFOP("BICMS").ToString.Trim
                                row("VICMS") = cFOP("VICMS").ToString.Trim
                                row("VBCICMSST") = cFOP("BStrib").ToString.Trim
                                row("VICMSST") = cFOP("VStrib").ToString.Trim
                                row("VIPI") = cFOP("VIPI").ToString.Trim
                                row("VFRETE") = cFOP("VFRETE").ToString.Trim
                                row("VOUTRO") = cFOP("VOUTRO").ToString.Trim
                                row("VDESC") = cFOP("VDESC").ToString.Trim


                                dtEntrada.Rows.Add(row)
                                dtEntrada.AcceptChanges()
                                countado += 1
                                If countado >= qt Then
                                    Exit For
                                End If
                            Next
                        Else
                            GoTo Normal
                        End If


                    Else
Normal:
                        For Each cFOP As DataRow In dtCOMPRA.Rows
                            Dim row As DataRow
                            row = dtEntrada.NewRow()
                            row("CClifor") = cFOP("CCLifor").ToString.Trim
                            row("NClifor") = cFOP("NClifor").ToString.Trim
                            row("DEmis") = cFOP("DEmis").ToString.Trim
                            row("DMov") = cFOP("DMov").ToString.Trim
                            row("DOc") = cFOP("DOc").ToString.Trim
                            row("CCoi") = cFOP("CCoi").ToString.Trim
                            row("NCOI") = cFOP("NCOI").ToString.Trim
                            row("vDoc") = cFOP("vDoc").ToString.Trim
                            row("VProd") = cFOP("VProd").ToString.Trim
                            row("VBICMS") = cFOP("BICMS").ToString.Trim
                            row("VICMS") = cFOP("VICMS").ToString.Trim
                            row("VBCICMSST") = cFOP("BStrib").ToString.Trim
                            row("VICMSST") = cFOP("VStrib").ToString.Trim
                            row("VIPI") = cFOP("VIPI").ToString.Trim
                            row("VFRETE") = cFOP("VFRETE").ToString.Trim
                            row("VOUTRO") = cFOP("VOUTRO").ToString.Trim
                            row("VDESC") = cFOP("VDESC").ToString.Trim


                            dtEntrada.Rows.Add(row)
                            dtEntrada.AcceptChanges()

                        Next
                    End If
                ' Product-level path: fetches the documents, fetches their items over a wider
                ' range, then joins them into one dtCFOP row per item.
                Case 0, 5, 6, 7, 8, 9, 10 ' Por Produto
                    ' Layout 5 asks for group, subgroup and section one after another. An empty
                    ' answer leaves that value as Nothing, which passes no filter for it.
                    If tiporpt = 5 Then
                        Dim frm4 As Form = New Form
                        frm4 = New MetroImputBox("Informe qual Grupo  ", " de Estoque ? ", "", "")
                        frm4.ShowDialog()
                        If Not frm4.Text.Trim = "" Then
                            gr = New System.Nullable(Of Integer)(CInt(Val(frm4.Text.Trim)))
                        End If
                        frm4 = New MetroImputBox("Informe qual SubGrupo  ", " de Estoque ? ", "", "")
                        frm4.ShowDialog()
                        If Not frm4.Text.Trim = "" Then
                            subgr = New System.Nullable(Of Integer)(CInt(Val(frm4.Text.Trim)))
                        End If
                        frm4 = New MetroImputBox("Informe qual Seção  ", " de Estoque ? ", "", "")
                        frm4.ShowDialog()
                        If Not frm4.Text.Trim = "" Then
                            secao = New System.Nullable(Of Integer)(CInt(Val(frm4.Text.Trim)))
                        End If
                    End If
                    Dim ordenapoEmis As String = ""
                    Dim filtro2 As String = ""
                    ' filtro2 is still empty here, so the second query receives an empty product
                    ' order whatever cboOrdenar chose.
                    Ordena_Por_PRODUTO = filtro2
                    Dim dv As New DataView
                    _ObterDadosDocumentos = New Vendas.BLL.ObterDadosDocumentoBo()
                    ' aCST is zero-filled to three digits. Example: 60 becomes "060" and an unset
                    ' 0 becomes "000".
                    dsTudo = _ObterDadosDocumentos.ObterDadosDocumento(CDate(FormatDateTime(dtIni.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtFin.Value, DateFormat.ShortDate)), "", "", "COMPRAS", "", True, parametro, False, True, 0, "DMov", True, True, oCprod, filtro2, oCFOP, Extencao.ZeroFill(aCST.ToString, 3), nPRod, "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Ambos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todos, 0)
                    dtCOMPRA = dsTudo.Tables("DETALHES")
                    _ObterDadosDocumentos = New Vendas.BLL.ObterDadosDocumentoBo()
                    If tiporpt = 0 Then
                        filtro2 = "ES_PRODUTO.CCFOP"
                    End If

                    ' The item query covers two months before the start through one month after
                    ' the end. Example: 01/03 to 31/03 becomes 01/01 to 30/04, so items of
                    ' documents near the edges are found.
                    dsCompras = _ObterDadosDocumentos.ObterDadosDocumento(CDate(FormatDateTime(DateAdd("m", -2, dtIni.Value), DateFormat.ShortDate)), CDate(FormatDateTime(DateAdd("m", 1, dtFin.Value), DateFormat.ShortDate)), "", "", "COMPRAS", "", True, parametro, True, True, 0, "DEmis", True, True, oCprod, "", oCFOP, Extencao.ZeroFill(aCST.ToString, 3), nPRod, nCFOP, vProd, refprod, "", gr, subgr, secao, "", "", Ordena_Por_PRODUTO, Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Ambos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todos, 0)

                    dtProdutosCompra = dsCompras.Tables("ES_PRODUTOS")
                    dv = New DataView(dtProdutosCompra)

                    ' Maximum counts documents but the bar steps once per item, so the check below
                    ' restarts it from zero whenever it fills.
                    Pb.Visible = True
                    Pb.Minimum = 0
                    Pb.Value = 0
                    Pb.Step = 1
                    Pb.Maximum = dtCOMPRA.Rows.Count
                    Pb.DisplayFormat = "{0}% Aguarde... Juntando Informações..."

                    Try
                        dtCFOP = Nothing
                        dtCFOP.Dispose()
                    Catch ex As Exception

                    End Try

                    ' A new dtCFOP on each run, so the joined items contain only this query's
                    ' documents.
                    dtCFOP = New dsEntradas.dtCFOPDataTable

                    If dtCOMPRA.Rows.Count > 0 Then
                        For Each CocreCo As DataRow In dtCOMPRA.Rows
                            'Pega IDENTIFICAÇÂO JUNTO PARA TER UM FILTRO POR CFOP
                            Doc = CocreCo("Doc").ToString.Trim
                            ' cFOP holds the supplier code (CClifor), not a CFOP. CInt throws on
                            ' an empty or non-numeric code, and the outer Catch then names the
                            ' current Doc in its title.
                            Dim cFOP As Integer = CInt(CocreCo("CClifor").ToString.Trim)
                            Dim cCoi As Integer = CInt(CocreCo("CCOi").ToString.Trim)
                            dv.RowFilter = ""
                            ' A document is identified by internal operation, supplier and number
                            ' together; Doc is quoted because it is compared as text.
                            ordenapoEmis = "CCOI = " & cCoi & " and CCLifor = " & cFOP & " and DOC ='" & Doc & "'"
                            dv.RowFilter = ordenapoEmis
                            If dv.Count = 0 Then

                            Else
                                Dim dtNFs As New DataTable()
                                dtNFs = dv.ToTable()
                                dv.RowFilter = ""

                                For Each Row As DataRow In dtNFs.Rows
                                    Dim row2 As DataRow
                                    row2 = dtCFOP.NewRow()
                                    Dim ADESC As Double = 0
                                    Dim ZeroPorcentoIPI As Double = 0

                                    Try
                                        ' An item whose qTrib can't be parsed is treated as 0 and
                                        ' goes down the second branch.
                                        ZeroPorcentoIPI = CDbl(Row("qTrib").ToString.Trim)
                                    Catch ex As Exception

                                    End Try

                                    ' Total discount (ADesc) over all items of this document; it
                                    ' only decides whether the adjustment below is considered.
                                    Dim vdescs As String = CStr(Extencao.isNumero(dtNFs.Compute("SUM(ADesc)", Nothing).ToString))

                                    Dim VTOT As Double = 0

                                    If ZeroPorcentoIPI > 0 Then 'PRODUTO TRIBUTADO
                                        VTOT = CDbl(Row("vTot").ToString.Trim)
                                        Dim VICMSST As Double = CDbl(Row("VICMSST").ToString.Trim)
                                        Dim VIPI As Double = CDbl(Row("VIPI").ToString.Trim)
                                        Dim VOUTRO As Double = CDbl(Row("VOUTRO").ToString.Trim)
                                        Dim VFRETE As Double = CDbl(Row("VFRETE").ToString.Trim)

                                        ' Both branches set ADESC the same way, to the summed item
                                        ' totals (VTot) of the document.
                                        ADESC = CDbl(Extencao.isNumero(dtNFs.Compute("SUM(VTot)", Nothing).ToString))
                                    Else
                                        VTOT = CDbl(Row("vTot").ToString.Trim)
                                        Dim RETIRADO As Double = CDbl(Row("RETIRADO").ToString.Trim)
                                        Dim VUNAP As Double = CDbl(Row("VUNAP").ToString.Trim)
                                        Dim LARG As Double = CDbl(Row("LARG").ToString.Trim)
                                        Dim SALDO As Double = CDbl(Row("SALDO").ToString.Trim)


                                        ADESC = CDbl(Extencao.isNumero(dtNFs.Compute("SUM(VTot)", Nothing).ToString))
                                    End If
                                    Dim VTOT1 As Double = VTOT

                                    Dim iscomdesconto As Boolean = False

                                    ' Example: items of 60 and 40 (sum 100), each with ADesc 5,
                                    ' and vDoc 90. Since 90 < 100, the first item is stored as 55.
                                    ' With vDoc 100 the totals are kept.
                                    If CDbl(Extencao.isNumero(vdescs)) > 0.0 Then ' tem desconto
                                        If CDbl(Extencao.isNumero(CocreCo("vDoc").ToString)) < ADESC Then
                                            VTOT1 -= CDbl(Extencao.isNumero(Row("ADesc").ToString.Trim))
                                            VTOT = VTOT1
                                            iscomdesconto = True
                                        End If
                                    End If

                                    row2("VTOT") = VTOT
                                    row2("DMOV") = Row("DEMIS").ToString.Trim

                                    row2("VICMS") = Row("VICMS").ToString.Trim
                                    row2("DOc") = Row("DOc").ToString.Trim
                                    row2("BCICMS") = Row("BCICMS").ToString.Trim
                                    row2("AICMS") = Row("AICMS").ToString.Trim
                                    row2("CST") = Row("CST").ToString.Trim
                                    row2("CFOP") = Row("CCFOP").ToString.Trim

                                    row2("NCFOP") = Row("NCFOP").ToString.Trim
                                    row2("VUN") = Row("VUn1").ToString.Trim
                                    row2("QUANT") = Row("QUANT").ToString.Trim
                                    ' QUANT2 and CProd2 duplicate QUANT and CProd so
                                    ' AgruparDataTable can group and sum on them.
                                    row2("QUANT2") = Row("QUANT").ToString.Trim

                                    row2("CClifor") = Row("CCLifor").ToString.Trim
                                    row2("NClifor") = Row("NClifor").ToString.Trim
                                    row2("DEmis") = Row("DEmis").ToString.Trim

                                    row2("CProd") = Row("CProd").ToString.Trim
                                    row2("CProd2") = Row("CProd").ToString.Trim
                                    row2("Ref") = Row("ref").ToString.Trim
                                    row2("LOCAL") = Row("LOCAL").ToString.Trim
                                    row2("NProd") = Row("NProd").ToString.Trim
                                    row2("vUn1") = Row("vUn1").ToString.Trim
                                    row2("vTot") = Row("vTot").ToString.Trim
                                    row2("CGRU") = Row("CGRU").ToString.Trim
                                    row2("NGRU") = Row("NGRU").ToString.Trim
                                    row2("CSUB") = Row("CSUB").ToString.Trim
                                    row2("NSUB") = Row("NSUB").ToString.Trim
                                    row2("CSEC") = Row("CSEC").ToString.Trim
                                    row2("NSEC") = Row("NSEC").ToString.Trim

                                    dtCFOP.Rows.Add(row2)
                                    dtCFOP.AcceptChanges()
                                    ' Restarts the bar before stepping past its Maximum.
                                    If Pb.Value = Pb.Maximum Then
                                        Pb.Value = 0
                                    End If
                                    Pb.PerformStep()
                                Next
                            End If
                        Next
                    End If
                    Pb.Value = 0
                    Pb.Visible = False
                    ' dtCompras is replaced only when the query returned items. A missing
                    ' ES_PRODUTOS table raises an exception that resets it to an empty table.
                    Try
                        If dsCompras.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                            dtCompras = New DataTable()
                            dtCompras = dsCompras.Tables("ES_PRODUTOS")
                        End If
                    Catch ex As Exception
                        dtCompras = New DataTable()
                    End Try

                    If Not dtCFOP Is Nothing Then
                        If dtCFOP.Rows.Count > 0 Then
                            ' Both rankings sum Quant2 per product through AgruparDataTable. If
                            ' both flags were set, the ascending one would run last and win.
                            If TemProdutosMaisCompra = True Then
                                Dim dataTable As dsEntradas.dtCFOPDataTable = AgruparDataTable("CProd2", "Quant2", dtCFOP)
                                Dim dv3 As DataView = New DataView(dataTable)
                                dv3.Sort = "Quant DESC"
                                dtEstepe = dv3.ToTable()
                            End If
                            If TemProdutosMenosCompra = True Then
                                Dim dataTable As dsEntradas.dtCFOPDataTable = AgruparDataTable("CProd2", "Quant2", dtCFOP)
                                Dim dv3 As DataView = New DataView(dataTable)
                                dv3.Sort = "Quant ASC"
                                dtEstepe = dv3.ToTable()
                            End If
                        End If
                    End If
            End Select
        Catch ex As Exception

            Pb.Value = 0
            Pb.Visible = False
            ' The error title carries the document number being joined, which locates a row whose
            ' data failed to convert.
            frmModalGlobal = New MetroMessageBox("Erro. " & Doc, ex.Message, MetroMessageBox.Icone.Erro, MetroMessageBox.Botoes.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()


            Exit Sub
        Finally
            ' Runs on success and on error: hides the progress bar and drops the query service
            ' instances created above.
            Pb.Value = 0
            Pb.Visible = False
            _ObterDadosDocumentos = Nothing
            _ObterRelacaoCompras = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Collapses the rows to one per distinct group value, with Quant and Quant2 set to the sum of
    ''' the aggregate column. The source must be a dtCFOPDataTable, because its clone is cast to
    ''' that type.
    ''' </summary>
    Public Function AgruparDataTable(ByVal i_sGroupByColumn As String, ByVal i_sAggregateColumn As String, ByVal i_dSourceTable As DataTable) As dsEntradas.dtCFOPDataTable
        Dim dv As New DataView(i_dSourceTable)
        'getting distinct values for group column 
        Dim dtGroup As DataTable = dv.ToTable(True, i_sGroupByColumn)

        'adding column for the row count 
        dtGroup.Columns.Add("Count", GetType(Double))


        Dim dtFinal As New dsEntradas.dtCFOPDataTable
        ' The clone keeps the typed schema with no rows, so the result can be sorted and added to
        ' ds like dtCFOP.
        dtFinal = CType(i_dSourceTable.Clone, dsEntradas.dtCFOPDataTable)

        'looping thru distinct values for the group, counting 
        Dim fill As String = ""

        For Each dr As DataRow In dtGroup.Rows
            ' CProd2 is compared unquoted, as a number; the first matching row supplies the name,
            ' reference and supplier.
            fill = "CProd2 = " & dr("Cprod2")
            dv.RowFilter = fill
            'count is number of rows 
            If dv.Count > 0 Then
                Dim row As DataRow
                row = dtFinal.NewRow()

                row("CProd2") = dv(0).Row("CProd2").ToString.Trim()
                row("NProd") = dv(0).Row("NProd").ToString.Trim()
                row("ref") = dv(0).Row("ref").ToString().Trim()

                ' Example: two rows with CProd2 7 and Quant2 3 and 4 give one row with Quant = 7.
                dr("Count") = i_dSourceTable.Compute("SUM(" & i_sAggregateColumn & ")", i_sGroupByColumn & " = '" & dr(i_sGroupByColumn) & "'")
                row("Quant") = dr("Count")
                row("Quant2") = dr("Count")
                ' The supplier code is zero-filled to five characters. Example: "12" becomes
                ' "00012".
                row("CClifor") = Extencao.ZeroFill(dv(0).Row("CCLifor").ToString().Trim(), 5)
                row("NClifor") = dv(0).Row("NCLifor").ToString().Trim()
                dtFinal.Rows.Add(row)
                dtFinal.AcceptChanges()
            End If
            dv.RowFilter = ""
        Next
        'Return the result 
        Return dtFinal
    End Function
#Region "Conectividade"
    Private _ObterDadosDocumentos As Vendas.BLL.ObterDadosDocumentoBo

    Private _ObterRelacaoCompras As ObterRelacaoComprasBo
    Private _Pessoa As Pessoa
    Private _Cliente As Cliente
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor
#End Region

    ''' <summary>
    ''' Set by the caller before the form is shown. Load reads usuario without a check, and the
    ''' queries and the printer use the company, connection and config.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Shared, so every instance of this form sees the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' f takes 0, 0.5 and 1.0, each followed by a 2 ms pause. The loop ends when f reaches 1.5, so
    ''' the form shows in three steps and ends fully opaque.
    ''' </summary>
    Public Sub fade_in()
        Dim f As Double = 0
        Do
            Me.Opacity = f
            Me.Refresh()
            Threading.Thread.Sleep(2)
            f += 0.5
        Loop Until f > 1.1
    End Sub
    ''' <summary>
    ''' Builds a frmPrinterCO on the worker thread and keeps no reference to it.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim _abrePrinter As New frmPrinterCO


    End Sub

    ''' <summary>
    ''' Dispose closes and releases the form without going through Close.
    ''' </summary>
    Private Sub btnDesistir_Click(sender As Object, e As EventArgs) Handles btnDesistir.Click
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' One-shot timer started at the end of Load; it disables itself and moves focus to the start
    ''' date once the form is up.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False

        dtIni.Focus()

    End Sub

    ''' <summary>
    ''' The order matters: each step reads the fields filled by the one before it. The later two
    ''' still run when Relaciona exits early.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        Relaciona()
        PreparaRelatorio()
        ProcessarRelatorio()

    End Sub

    Private Sub frmParametrosCO_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Turns off cross-thread control checks for the form, including the background worker
        ' started next.
        CheckForIllegalCrossThreadCalls = False
        BackgroundWorker1.RunWorkerAsync()

        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim verdll As Version = My.Application.Info.Version
            ' If the company data can't be read, the Catch shows only the version.
            lblVersao.Text = "Versão:  " & Reflection.[Assembly].GetExecutingAssembly.GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            verdll = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & Reflection.[Assembly].GetExecutingAssembly.GetName().Version.ToString
        End Try
        fade_in()

        dv = New DataView(dtConfigGeral)
        cboFiltrar.SelectedIndex = 0
        cboAgrupar.SelectedIndex = 0
        cboOrdenar.SelectedIndex = 0
        ' The default period is the current month, from its first day to its last.
        dtIni.Value = CDate(FormatDateTime(CDate(Extencao.PrimeiroDiaMes(Date.Now)), DateFormat.ShortDate))
        dtFin.Value = CDate(FormatDateTime(Extencao.UltimoDiaMes(Date.Now), DateFormat.ShortDate))
        tm1.Enabled = True

    End Sub


    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()

    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized

    End Sub

    ''' <summary>
    ''' Keeps at most one filter checked: unchecks every item except the selected one, and also the
    ''' selected one when its text contains "...". Focus then goes to the value box.
    ''' </summary>
    Private Sub CheckedListFiltro_Click(sender As Object, e As EventArgs) Handles CheckedListFiltro.Click
        Dim i As Integer = CheckedListFiltro.SelectedIndex
        For j As Integer = 0 To CheckedListFiltro.Items.Count - 1
            If CheckedListFiltro.Items(j).ToString.Contains("...") Then
                CheckedListFiltro.SetItemCheckState(j, CheckState.Unchecked)
            End If
            If Not j = i Then
                CheckedListFiltro.SetItemCheckState(j, CheckState.Unchecked)
            End If

        Next
        txtFavorecido.Focus()
        txtFavorecido.SelectAll()
    End Sub

    ''' <summary>
    ''' Same single-choice rule for the report options, without moving focus.
    ''' </summary>
    Private Sub CheckedListOpcao_Click(sender As Object, e As EventArgs) Handles CheckedListOpcao.Click
        Dim i As Integer = CheckedListOpcao.SelectedIndex
        For j As Integer = 0 To CheckedListOpcao.Items.Count - 1
            If CheckedListOpcao.Items(j).ToString.Contains("...") Then
                CheckedListOpcao.SetItemCheckState(j, CheckState.Unchecked)
            End If
            If Not j = i Then
                CheckedListOpcao.SetItemCheckState(j, CheckState.Unchecked)
            End If

        Next
    End Sub
End Class
