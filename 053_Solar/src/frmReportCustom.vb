' Windows form that builds an entries or exits report for a date range, optionally narrowed to one
' product code and one client code, and opens it in frmPrinterVD. Both report buttons run
' Relaciona, PreparaImpressao and ProcessarRelatorio in that order. Relaciona fills dtProdutosX,
' and for exits dtVendas, from the business layer. PreparaImpressao wraps dtProdutosX with a
' company row and a parameters row into the dataset ds, and ProcessarRelatorio picks a report type
' from the option buttons and shows the viewer. The product and client text boxes hold a
' five-digit code followed by a name, and every later step reads the code back with Val on the
' first five characters.
Imports System.IO
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports Loguin.Entidades
Imports RPT.Vendas.Generic.dsRVendas
Imports RPT.Vendas.Generic
Imports Solar.Core

Public Class frmReportCustom
    ''' <summary>
    ''' Drag state shared by the picture box, label and menu bar handlers. mousex and mousey hold
    ''' the cursor's offset from the form's top-left corner at the moment the button went down.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer
    Private nomeDoRelatorio As String
    ''' <summary>
    ''' Shared across every instance of the form, so a value set by one instance is seen by all the
    ''' others.
    ''' </summary>
    Public Shared toPesquisando As Boolean = False
    ''' <summary>
    ''' Reused as the holder for every MetroMessageBox this form shows; each error or notice
    ''' replaces the previous instance before ShowDialog.
    ''' </summary>
    Private frmModalGlobal As New Form
    Private frmModalGlobalImput As New Form
    Private oFormProduto As VIew.Cadastros.frmConsultaProdutos

    Public LinhaConexao As String

    Public usuario As Key_Usuario

    Public DadosEmpresaLogada As Key_Empresa

    Public permissaoUsuario As DataTable

    Public dtConfigGeral As DataTable

    Public pastaUninfedaEmpresaSelecionada As String

    Dim _Pessoa As Pessoa
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    Dim _Cliente As Cliente
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo

    Private _ObterRelacaoVendas As Vendas.BLL.ObterRelacaoFaturaBo

    ''' <summary>
    ''' Typed report tables. dtEmpresa, dtParametros and dtVendasX are recreated on each
    ''' PreparaImpressao call, and dtProdutosX is rebuilt by Relaciona whenever the document query
    ''' returns products.
    ''' </summary>
    Private dtEmpresa As RPT.Vendas.Generic.dsRVendas.dtEmpresaDataTable
    Private dtParametros As RPT.Vendas.Generic.dsRVendas.dtParametrosDataTable
    Private dtVendasX As RPT.Vendas.Generic.dsRVendas.dtVendasDataTable
    Private dtProdutosX As RPT.Vendas.Generic.dsRVendas.dtProdutosVendasDataTable

    Dim dtProduto As DataTable
    Private dtPessoa As DataTable
    Private dtProdutos As DataTable

    ''' <summary>
    ''' For exit reports, the invoice list that Relaciona matches each product line against.
    ''' ProcessarRelatorio refuses to run an exit report while it is Nothing or empty.
    ''' </summary>
    Private dtVendas As DataTable
    Dim dtVendasClone As New DataTable

    Private oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    ''' <summary>
    ''' Dataset handed to frmPrinterVD. PreparaImpressao replaces it with a new instance on each
    ''' run.
    ''' </summary>
    Dim ds As New DataSet
    Dim dsTudo As New DataSet

    Public dsDadosDocumento As DataSet
    Public codigoCaixa As Integer = 0
    Public codigoPDV As Integer = 0
    Public temDados As Boolean = False

    Public executavelUninfe As String

    Public _pathApp As String

    ''' <summary>
    ''' Shared table, so every instance of the form sees the same rows.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Left = Cursor.Position.X - mousex
            Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Recording the cursor-to-corner offset keeps the grabbed point under the cursor while
    ''' dragging. For example, with Left 100 and the cursor at X 150, mousex is 50, so a later
    ''' cursor X of 300 places the form at Left 250.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Left
        mousey = Cursor.Position.Y - Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Left = Cursor.Position.X - mousex
            Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Left
        mousey = Cursor.Position.Y - Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Left = Cursor.Position.X - mousex
            Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Left
        mousey = Cursor.Position.Y - Top
    End Sub

    ''' <summary>
    ''' Decodes the bytes as an image and saves them as a bitmap named img.bmp in the application
    ''' base directory. Any decode or save error is swallowed, and the same path is returned either
    ''' way.
    ''' </summary>
    Private Function ImagemdeByte(img As Byte()) As String
        Try
            Dim _img As New MemoryStream(img)
            Dim _ImgCarregada As Bitmap = Bitmap.FromStream(_img)
            _ImgCarregada.Save(System.AppDomain.CurrentDomain.BaseDirectory & "img.bmp", Imaging.ImageFormat.Bmp)
            _ImgCarregada.Dispose()
            _img.Dispose()
        Catch expr As Exception
        End Try

        Return System.AppDomain.CurrentDomain.BaseDirectory & "img.bmp"
    End Function
    ''' <summary>
    ''' Returns the bytes of an image file, or Nothing if reading fails. An existing filePath is
    ''' read directly. Otherwise, with no bytes given, the path comes from the resource filtro; with
    ''' bytes given, they are first written out through ImagemdeByte and the resulting file is read
    ''' back.
    ''' </summary>
    Private Function carregaImagem(Optional img As Byte() = Nothing, Optional filePath As String = "") As Byte()
        Dim ret As Byte() = Nothing

        Dim img_path = If(File.Exists(filePath),
                                 filePath,
                                 (If(img Is Nothing, My.Resources.filtro, ImagemdeByte(img))))

        Dim fsImagemConfigGeral As FileStream = Nothing
        Try
            fsImagemConfigGeral = New FileStream(img_path, FileMode.Open, FileAccess.Read)
            Dim br As New BinaryReader(fsImagemConfigGeral)
            ' Reads the whole stream in one call. Convert.ToInt32 limits this to files whose
            ' length fits in an Integer.
            ret = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))

        Catch ex As Exception

        Finally
            GC.Collect()
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Last step of the report chain; it relies on ds having been built by PreparaImpressao. Exit
    ''' reports need both dtVendas and dtProdutosX to have rows, entry reports only dtProdutosX.
    ''' When a check fails it returns without any message, because PreparaImpressao has already told
    ''' the user there was nothing to show.
    ''' </summary>
    Public Sub ProcessarRelatorio()
        Try

            If optSaidaProduto.Checked = True _
               OrElse optVendaCliente.Checked = True Then

                If dtVendas Is Nothing OrElse dtVendas.Rows.Count = 0 Then
                    Exit Sub
                End If

            End If


            If dtProdutosX Is Nothing OrElse dtProdutosX.Rows.Count = 0 Then
                Exit Sub
            End If


            Dim frm As frmPrinterVD


            Try
                frm = New frmPrinterVD()
            Catch ex As Exception

            End Try

            Dim tituloTemp As String = "SAÍDAS"

            ' Starts at 50, the exits default. Each checked option then overrides it: exits by
            ' product give 51, entries by product 52, entries by client 53, and exits by client
            ' keep 50. The value is passed to frmPrinterVD as its last argument.
            Dim tipoRel As Integer = 50 'Relatório de Saidas

            If optSaidaProduto.Checked = True Then

                tipoRel = 51

            End If

            If optEntradaProduto.Checked = True Then

                tituloTemp = "ENTRADAS"
                tipoRel = 52

            End If

            If optEntradaCliente.Checked = True Then

                tituloTemp = "ENTRADAS"
                tipoRel = 53

            End If

            frm.executavelUninfe = executavelUninfe

            ' The title combines the entries or exits word with both dates in short-date format,
            ' separated by a hyphen. Both report period strings come from the same pickers that
            ' Relaciona queried.
            frm = New frmPrinterVD(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao,
                                         Me.nomeDoRelatorio, "", Me.nomeDoRelatorio,
                                           True, "Relatório de " & tituloTemp & " : " & FormatDateTime(dtIniChuva.Value, DateFormat.ShortDate) & "-" & FormatDateTime(dtFimChuva.Value, DateFormat.ShortDate), Nothing,
                                           dtConfigGeral,
                                           FormatDateTime(dtIniChuva.Value, DateFormat.ShortDate), FormatDateTime(dtFimChuva.Value, DateFormat.ShortDate), ds, tipoRel)

            Me.ShowInTaskbar = True

            frm.Show()

            ' The viewer is shown modeless, so this form minimises and stays alive behind it.
            ' ShowInTaskbar is set first so the minimised form can still be restored from the
            ' taskbar.
            Me.WindowState = FormWindowState.Minimized

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Middle step of the report chain. It turns the product lines left in dtProdutosX into the
    ''' dataset ds that ProcessarRelatorio passes to the viewer. If there are no rows, it tells the
    ''' user and leaves ds as it was.
    ''' </summary>
    Public Sub PreparaImpressao()
        Try

            If dtProdutosX Is Nothing OrElse dtProdutosX.Rows.Count = 0 Then
                frmModalGlobal = New MetroMessageBox("Nenhum registro",
                                                     "Não temos informações para te mostrar com estes filtros",
                                                     6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            ' A DataTable can belong to only one DataSet, so these tables are created fresh before
            ' being added to the new ds below.
            dtEmpresa = New RPT.Vendas.Generic.dsRVendas.dtEmpresaDataTable
            dtParametros = New RPT.Vendas.Generic.dsRVendas.dtParametrosDataTable
            dtVendasX = New RPT.Vendas.Generic.dsRVendas.dtVendasDataTable

            Dim lin As DataRow

            'Não existe nenhum Produto
            Try
                If Me.dtProdutosX.Rows.Count = 0 Then
                    dtProdutosX = New RPT.Vendas.Generic.dsRVendas.dtProdutosVendasDataTable
                End If
            Catch ex As Exception
                dtProdutosX = New RPT.Vendas.Generic.dsRVendas.dtProdutosVendasDataTable
            End Try

            lin = Me.dtEmpresa.NewRow
            lin.Item("NEmpr") = Me.DadosEmpresaLogada.NEmpr.ToString.Trim
            lin.Item("Fant") = Me.DadosEmpresaLogada.Fant.ToString.Trim
            lin.Item("End") = Me.DadosEmpresaLogada.End.ToString.Trim
            lin.Item("Bair") = Me.DadosEmpresaLogada.Bair.ToString.Trim
            lin.Item("Cid") = Me.DadosEmpresaLogada.Cid.ToString.Trim
            lin.Item("UF") = Me.DadosEmpresaLogada.UF.ToString.Trim
            lin.Item("Cep") = ExtencaoSolar.FormataCEP(Me.DadosEmpresaLogada.cep.ToString.Trim)
            lin.Item("Fone") = Me.DadosEmpresaLogada.Fone.ToString.Trim
            lin.Item("Email") = Me.DadosEmpresaLogada.email.ToString.Trim

            ' The stored CGC is treated as a company registration number when it validates after
            ' PreparaStringNFe cleans it; otherwise it is formatted as an individual's number.
            If ValidaCNPJ(PreparaStringNFe(Me.DadosEmpresaLogada.CGC.ToString.Trim, True, True)) Then
                lin.Item("CGC") = ExtencaoSolar.FormataCNPJ(Me.DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                lin.Item("CGC") = ExtencaoSolar.FormataCPF(Me.DadosEmpresaLogada.CGC.ToString.Trim)
            End If

            lin.Item("IE") = Me.DadosEmpresaLogada.IE.ToString.Trim
            Me.dtEmpresa.Rows.Add(lin)
            Me.dtEmpresa.AcceptChanges()

            lin = Me.dtParametros.NewRow
            lin.Item("dtIni") = FormatDateTime(Me.dtIniChuva.Value, DateFormat.ShortDate)
            lin.Item("dtFim") = FormatDateTime(Me.dtFimChuva.Value, DateFormat.ShortDate)
            ' The tipo column is always 50 here, whatever option is checked. The report type that
            ' varies is the one ProcessarRelatorio passes to the viewer.
            lin.Item("tipo") = 50
            lin.Item("nomeDoRelatorio") = ""

            Dim _path As String = _pathApp
            ' Looks for the logo as Debug\Imagens\<CGC>.bmp under _pathApp, then minhaLogo.bmp in
            ' the same folder. If neither exists the Logomarca column is left unset.
            Dim imgPath As String = _path & "\Debug\Imagens\" & Me.DadosEmpresaLogada.CGC & ".bmp"
            If Not File.Exists(imgPath) Then imgPath = _path & "\Debug\Imagens\minhaLogo.bmp"
            If Not File.Exists(imgPath) Then imgPath = ""

            If imgPath.Trim <> "" Then
                lin.Item("Logomarca") = carregaImagem(Nothing, imgPath)
            End If

            ' The heading is filled when either the product or the client box is blank; with both
            ' filled it stays an empty string.
            If Me.ttCProd.Text.Trim = "" OrElse Me.txtCClifor.Text.Trim = "" Then

                If optSaidaProduto.Checked = True Then

                    lin.Item("nomeDoRelatorio") = "RELATÓRIO DE SAÍDAS POR PRODUTO"
                End If

                If optVendaCliente.Checked = True Then

                    lin.Item("nomeDoRelatorio") = "RELATÓRIO DE SAÍDAS POR FAZENDA/UNIDADE"
                End If

                If optEntradaProduto.Checked = True Then

                    lin.Item("nomeDoRelatorio") = "RELATÓRIO DE ENTRADAS POR PRODUTO"
                End If

                If optEntradaCliente.Checked = True Then

                    lin.Item("nomeDoRelatorio") = "RELATÓRIO DE ENTRADAS POR FAZENDA/UNIDADE"
                End If

            End If

            Me.dtParametros.Rows.Add(lin)
            Me.dtParametros.AcceptChanges()

            ds = Nothing
            ds = New DataSet

            ' The wait indicator is closed on the success path, in the Catch and again in Finally,
            ' so no path leaves it open.
            Wait.BLL.Wait.Close()

            ds.Tables.Add(Me.dtEmpresa)
            ds.Tables.Add(Me.dtVendasX)
            ds.Tables.Add(Me.dtParametros)

            ' dtProdutosX is added only when it has rows. The guard at the top of the method
            ' already ensures this on the normal path.
            If Me.dtProdutosX.Rows.Count > 0 Then
                ds.Tables.Add(Me.dtProdutosX)
            End If
            ds.AcceptChanges()

        Catch ex As Exception

            Wait.BLL.Wait.Close()

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            Wait.BLL.Wait.Close()
        End Try

    End Sub
    ''' <summary>
    ''' First step of the report chain. It queries document product lines for the date range and
    ''' rebuilds dtProdutosX with one report row per line. For exits (VENDA), it also loads invoices
    ''' and drops lines with no matching invoice. Codes are read from the first five characters of
    ''' the text boxes: "00042  NAME" gives 42, and blank or non-positive values become 0.
    ''' </summary>
    Public Sub Relaciona()
        Try
            Dim _CClifor As Integer = 0
            Dim _codProd As Integer = 0

            _codProd = Val(ExtencaoSolar.Left(Me.ttCProd.Text.Trim, 5))
            _CClifor = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
            If _codProd <= 0 Then _codProd = 0
            If _CClifor <= 0 Then _CClifor = 0

            Dim oMontaBase As New Vendas.BLL.ObterDadosDocumentoBo

            Dim tipoRel As String = "ENTRADA"

            If optSaidaProduto.Checked = True OrElse _
                optVendaCliente.Checked = True Then
                ' Both exit options query with "VENDA"; both entry options keep "ENTRADA". This
                ' string also switches every per-row branch below.
                tipoRel = "VENDA"

            End If

            Dim oBusca As Vendas.BLL.ObterDadosDocumentoBo.TipoVenda = 4

            dsTudo = oMontaBase.ObterDadosDocumento(FormatDateTime(dtIniChuva.Value, DateFormat.ShortDate), FormatDateTime(dtFimChuva.Value, DateFormat.ShortDate), "", "", tipoRel, "", True, _CClifor, True, False, 0, "DEmis", True, True, _codProd, "", "", "", "", "", 0, "", "", CType(Nothing, Integer?), CType(Nothing, Integer?), CType(Nothing, Integer?), "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Ambas, Nothing, "", "", oBusca, 0)

            ' If the query returns no products, dtProdutosX and dtVendas keep whatever a previous
            ' run left, and the steps that follow work from those.
            dtProdutos = dsTudo.Tables("ES_PRODUTOS")

            Dim _SQL As String = ""

            If dtProdutos.Rows.Count > 0 Then

                Me._ObterRelacaoVendas = New Vendas.BLL.ObterRelacaoFaturaBo
                Try
                    Me.dtProdutosX = New RPT.Vendas.Generic.dsRVendas.dtProdutosVendasDataTable
                Catch ex As Exception
                End Try

                dtVendasClone.Clear()
                dtVendasClone = Nothing
                dtVendasClone = New DataTable
                ' Merging the empty, freshly created dtProdutosX gives dtVendasClone the report
                ' table's schema with no rows.
                dtVendasClone.Merge(Me.dtProdutosX)

                Dim oTipoProduto As Vendas.BLL.ObterRelacaoFaturaBo.oQueBuscar = Vendas.BLL.ObterRelacaoFaturaBo.oQueBuscar.naoFiltrado

                ' A positive client code switches the invoice query to its filtered mode and
                ' passes that code along.
                If _CClifor > 0 Then
                    oTipoProduto = Vendas.BLL.ObterRelacaoFaturaBo.oQueBuscar.Filtrado
                End If

                Dim dtcont As New DataView

                If tipoRel = "VENDA" Then
                    dtVendas = _ObterRelacaoVendas.ObterRelacaoFatura(Vendas.BLL.ObterRelacaoFaturaBo.TipoDoc.NFE,
                                                                      Vendas.BLL.ObterRelacaoFaturaBo.TipoVenda.Todas,
                                                                      Vendas.BLL.ObterRelacaoFaturaBo.Canceladas.naoTraz,
                                                                       FormatDateTime(dtIniChuva.Value, DateFormat.ShortDate), FormatDateTime(dtFimChuva.Value, DateFormat.ShortDate), "",
                                                                      Vendas.BLL.ObterRelacaoFaturaBo.Convertidas.tras, oTipoProduto, _CClifor, "", 0, 0, Nothing, "", 0, "", True, 0, False, "")

                    dtcont = New DataView(dtVendas)
                End If

                ' Running sequence number written into CCoi. It grows only when a row is actually
                ' added, so lines skipped for lacking an invoice leave no gaps: three lines with
                ' the second skipped give 1 and 2.
                Dim _cont As Integer = 1
                For Each _row As DataRow In dtProdutos.Rows

                    Dim _doc As String = _row("Doc").ToString.Trim
                    ' Implicit String-to-Integer conversion; a non-numeric CClifor or CCOi throws,
                    ' and the outer Catch shows the message and stops building the table.
                    Dim _codCliforLinha As Integer = _row("CClifor").ToString.Trim
                    Dim _codOi As Integer = _row("CCOi").ToString.Trim


                    If tipoRel = "VENDA" Then
                        ' Single quotes in the document number are doubled so it stays a valid
                        ' RowFilter string literal; for example O'1 becomes 'O''1'.
                        _SQL = "CCOI = " & _codOi & " and CCLifor = " & _codCliforLinha & " and DOC ='" & _doc.Replace("'", "''") & "'"

                        dtcont.RowFilter = _SQL

                        ' Exit lines with no invoice matching operation, client and document are
                        ' left out of the report.
                        If dtcont.Count = 0 Then Continue For

                        dtcont.RowFilter = ""
                    End If
                    Dim _newrow As DataRow = Me.dtProdutosX.NewRow

                    _newrow.Item("ADesc") = ExtencaoSolar.isNumero(_row("ADesc").ToString.Trim)
                    _newrow.Item("aplicacao") = False

                    ' Rows whose EFisicoP equals 999999 are flagged with aplicacao True; all
                    ' others default to False.
                    If Val(_row("EFisicoP").ToString.Trim) = 999999 Then
                        _newrow.Item("aplicacao") = True
                        _newrow.Item("ADesc") = ExtencaoSolar.isNumero(_row("ADesc").ToString.Trim)
                    End If

                    If tipoRel = "VENDA" Then
                        ' In VENDA mode the client, seller, document value, class and TRcbto
                        ' columns are read from the invoice view dtcont. In ENTRADA mode they come
                        ' from the product line itself, with the seller fields set to 0 and blank.
                        _newrow.Item("CClifor") = dtcont.Item(0).Row("CCLifor").ToString.Trim
                        _newrow.Item("NClifor") = dtcont.Item(0).Row("NClifor").ToString.Trim
                    Else
                        _newrow.Item("CClifor") = _row("CCLifor").ToString.Trim
                        _newrow.Item("NClifor") = _row("NClifor").ToString.Trim
                    End If
                    _newrow.Item("DEmis") = _row("DEmis").ToString.Trim
                    _newrow.Item("DOc") = _row("DOc").ToString.Trim
                    If tipoRel = "VENDA" Then
                        _newrow.Item("CVend") = dtcont.Item(0).Row("CVend").ToString.Trim
                        _newrow.Item("NVEnd") = dtcont.Item(0).Row("NVEnd").ToString.Trim
                        _newrow.Item("NCOI") = dtcont.Item(0).Row("NCOI").ToString.Trim
                    Else
                        _newrow.Item("CVend") = 0
                        _newrow.Item("NVEnd") = ""
                        _newrow.Item("NCOI") = ""
                    End If
                    _newrow.Item("CCFOP") = _row("CCFOP").ToString.Trim
                    _newrow.Item("CCoi") = _cont

                    If tipoRel = "VENDA" Then
                        If _newrow.Item("CCFOP").ToString.Trim <> "" Then
                            ' Looks up the CFOP description one row at a time. When the code is
                            ' blank or unknown, the fixed message for a missing database match is
                            ' written instead.
                            Dim msqlCFOP As New Cadastro.BLL.ObterRelacaoCFOPBo
                            Dim dtCFOP As New DataTable
                            dtCFOP = msqlCFOP.ObterRelacaoCFOP(_newrow.Item("CCFOP").ToString.Trim,
                                                               "", "")

                            If dtCFOP.Rows.Count > 0 Then _newrow.Item("NCFOP") = dtCFOP.Rows(0).Item("NCFOP").ToString.Trim _
                            Else _newrow.Item("NCFOP") = "SEM CORRESPONDÊNCIA EM SUA BASE DE DADOS"

                            dtCFOP.Clear()

                        Else

                            _newrow.Item("NCFOP") = "SEM CORRESPONDÊNCIA EM SUA BASE DE DADOS"
                        End If
                        _newrow.Item("vDoc") = dtcont.Item(0).Row("vDoc").ToString.Trim
                        _newrow.Item("Class") = dtcont.Item(0).Row("Class").ToString.Trim
                        _newrow.Item("TRcbto") = dtcont.Item(0).Row("TRcbto").ToString.Trim

                    Else
                        _newrow.Item("NCFOP") = ""
                        _newrow.Item("vDoc") = _row("VTot").ToString.Trim
                        _newrow.Item("Class") = _row("Class").ToString.Trim
                        _newrow.Item("TRcbto") = ""
                    End If
                    _newrow.Item("CProd") = _row("CProd").ToString.Trim
                    _newrow.Item("Ref") = _row("ref").ToString.Trim
                    _newrow.Item("LOCAL") = _row("LOCAL").ToString.Trim
                    _newrow.Item("NProd") = _row("NProd").ToString.Trim
                    _newrow.Item("Class") = _row("UN").ToString.Trim
                    _newrow.Item("vUn1") = _row("vUn1").ToString.Trim
                    _newrow.Item("vTot") = _row("vTot").ToString.Trim
                    _newrow.Item("Quant") = _row("Quant").ToString.Trim
                    _newrow.Item("CST") = _row("CST").ToString.Trim
                    _newrow.Item("BCICMS") = _row("BCICMS").ToString.Trim
                    _newrow.Item("VICMS") = _row("VICMS").ToString.Trim
                    _newrow.Item("AICMS") = _row("AICMS").ToString.Trim
                    _newrow.Item("NCM") = _row("NCM").ToString.Trim
                    _newrow.Item("CSTCOFINS") = _row("CSTPIS_P").ToString.Trim
                    _newrow.Item("CSTPIS") = _row("CSTPIS_P").ToString.Trim

                    ' IsNumeric is False for DBNull as well as for text, so missing stock, group,
                    ' subgroup and section values become 0 with blank names.
                    If IsNumeric(_row("EST_FISICO")) Then
                        _newrow.Item("FISICO") = _row("EST_FISICO").ToString.Trim
                    Else
                        _newrow.Item("FISICO") = 0
                    End If

                    If IsNumeric(_row("EST_FISCAL")) Then
                        _newrow.Item("FISCAL") = _row("EST_FISCAL").ToString.Trim
                    Else
                        _newrow.Item("FISCAL") = 0
                    End If

                    If IsNumeric(_row("CGRU")) Then
                        _newrow.Item("CGRU") = _row("CGRU").ToString.Trim
                        _newrow.Item("NGRU") = _row("NGRU").ToString.Trim
                    Else
                        _newrow.Item("CGRU") = 0
                        _newrow.Item("NGRU") = ""
                    End If

                    If IsNumeric(_row("CSUB")) Then
                        _newrow.Item("CSUB") = _row("CSUB").ToString.Trim
                        _newrow.Item("NSUB") = _row("NSUB").ToString.Trim
                    Else
                        _newrow.Item("CSUB") = 0
                        _newrow.Item("NSUB") = ""
                    End If

                    If IsNumeric(_row("CSEC")) Then
                        _newrow.Item("CSEC") = _row("CSEC").ToString.Trim
                        _newrow.Item("NSEC") = _row("NSEC").ToString.Trim
                    Else
                        _newrow.Item("CSEC") = 0
                        _newrow.Item("NSEC") = ""
                    End If

                    _cont = _cont + 1
                    Me.dtProdutosX.Rows.Add(_newrow)
                    ' Every added row is accepted immediately, so dtProdutosX never carries
                    ' pending row states into the dataset.
                    Me.dtProdutosX.AcceptChanges()
                    dtcont.RowFilter = ""
                Next

                oMontaBase = Nothing
            End If

        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on both success and failure, so the invoice business object is never kept
            ' between report runs.
            Me._ObterRelacaoVendas = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Opens the person search dialog with the current configuration, user and company. A positive
    ''' chosen code is written into txtCClifor as "00042  NAME", with two spaces. RelacaoPessoa is
    ''' called only when dtPessoa has not yet been loaded or is empty.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas

            oFormPessoa.dtConfigGeral = Me.dtConfigGeral
            oFormPessoa.usuario = Me.usuario
            oFormPessoa.DadosEmpresaLogada = Me.DadosEmpresaLogada

            ' The wait indicator is closed before the modal dialog opens. Finally closes it again
            ' in case an exception happened first.
            Wait.BLL.Wait.Close()


            oFormPessoa.ShowDialog()


            If Val(oFormPessoa.CClifor) > 0 Then

                Me.txtCClifor.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString

                If dtPessoa Is Nothing OrElse dtPessoa.Rows.Count = 0 Then RelacaoPessoa(ExtencaoSolar.Left(Me.txtCClifor.Text.ToString.Trim, 5))
            End If

            Me.Button1.Focus()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            Wait.BLL.Wait.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Loads people through ObterRelacaoClientesBo, with the requested code set as IdClifor on the
    ''' Pessoa entity handed to it. If rows come back, the first row's code and name replace the
    ''' text in txtCClifor.
    ''' </summary>
    Public Sub RelacaoPessoa(Optional ByVal CClifor As Integer = 0)
        Try
            Me._ObterRelacaoPessoas = New ObterRelacaoClientesBo
            Me._Pessoa = New Key.Entidades.Pessoa
            Me._Cliente = New Key.Entidades.Cliente
            Me._Funcionario = New Key.Entidades.Funcionario
            Me._Fornecedor = New Key.Entidades.Fornecedor
            Me._Pessoa.IdClifor = CClifor

            Me._ObterRelacaoPessoas._Pessoa = Me._Pessoa
            Me._ObterRelacaoPessoas._Cliente = Me._Cliente
            Me._ObterRelacaoPessoas._Funcionario = Me._Funcionario
            Me._ObterRelacaoPessoas._Fornecedor = Me._Fornecedor

            Me.dtPessoa = Me._ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            ' A Nothing result is turned into ObterRelacaoClientesExceptions so the Catch below
            ' can show the message asking the user to contact support.
            If Me.dtPessoa Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            End If

            If Me.dtPessoa.Rows.Count > 0 Then

                Me.txtCClifor.Text = ZeroFill(Me.dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & Me.dtPessoa.Rows(0).Item("NClifor").ToString

            End If

        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.",
                          "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.",
                                             2, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Every entity and business-object reference is cleared whatever the outcome, so
            ' nothing from this lookup stays alive between calls.
            Me._ObterRelacaoPessoas = Nothing
            Me._Pessoa = Nothing
            Me._Cliente = Nothing
            Me._Funcionario = Nothing
            Me._Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the product search dialog, then checks the chosen code against the product list.
    ''' Whenever a product is found, the box is rewritten as "00042 NAME" with one space. If the
    ''' lookup returns nothing, a notice is shown and the method exits, leaving whatever text the
    ''' dialog wrote.
    ''' </summary>
    Public Sub ChamaFormPesquisaProduto(Optional ByVal TonoCprod As Boolean = True,
                               Optional ByVal CarregarProdutoTela As Boolean = True)

        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormProduto = New VIew.Cadastros.frmConsultaProdutos


            oFormProduto.dtConfigGeral = Me.dtConfigGeral
            oFormProduto.usuario = Me.usuario
            oFormProduto.DadosEmpresaLogada = Me.DadosEmpresaLogada
            oFormProduto.LinhaConexao = LinhaConexao

            Wait.BLL.Wait.Close()


            oFormProduto.ShowDialog()

            If Val(oFormProduto._CProd) > 0 Then

                Me.ttCProd.Text = ZeroFill(oFormProduto._CProd.ToString, 5) & " " & oFormProduto._NProd.ToString

            End If

            Dim MSQLBo As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            ' This runs whether or not a product was picked; with nothing picked, Val of the empty
            ' code gives 0 and that is the code queried.
            dtProduto = MSQLBo.ObterRelacaoProdutos(Me.LinhaConexao, "", Val(oFormProduto._CProd.ToString), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            MSQLBo = Nothing
            GC.Collect()

            If dtProduto.Rows.Count <= 0 Then
                frmModalGlobal = New MetroMessageBox("Verifique !!!",
                                                    "Verifique com o departamento de compras porque o produto" & vbNewLine &
                                                    Val(oFormProduto._CProd.ToString) & vbNewLine &
                                                    "Não foi localizado em sua base de dados." & vbNewLine &
                                                    "Este produto não será incluído na relação.",
                                                    6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            Else
                Me.ttCProd.Text = ExtencaoSolar.ZeroFill(dtProduto.Rows(0).Item("CProd").ToString, 5) & " " & dtProduto.Rows(0).Item("NProd").ToString.Trim

            End If
            MSQLBo = Nothing

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Steps opacity from 0 to 0.5 to 1.0, refreshing and pausing 2 ms each time. The loop stops
    ''' once f reaches 1.5, which is greater than 1.1.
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
    ''' Centres the form on the primary screen. The division gives a Double that is rounded into the
    ''' Integer property: a 1920-pixel-wide screen and an 800-pixel-wide form give Left 560.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Fills the working area of whichever screen contains the form's location, moves the form to
    ''' point (0,0) and keeps it above other windows.
    ''' </summary>
    Private Sub Maximizar()

        Dim screenDebugWindow As Screen = Screen.FromPoint(Me.Location)

        Me.Size = screenDebugWindow.WorkingArea.Size

        Me.Location = Point.Empty

        Me.TopMost = True

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Sets the range to the first and last day of the current month. It then fades in and centres
    ''' the form, and puts focus on the start date so Enter can walk through the fields.
    ''' </summary>
    Private Sub frmReportCustom_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.dtIniChuva.Value = FormatDateTime(PrimeiroDiaMes(Date.Now()), DateFormat.ShortDate)
        Me.dtFimChuva.Value = FormatDateTime(UltimoDiaMes(Me.dtIniChuva.Value), DateFormat.ShortDate)

        fade_in()
        CentralizaForm()

        Me.dtIniChuva.Focus()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub txtCClifor_TextChanged(sender As Object, e As EventArgs) Handles txtCClifor.TextChanged

    End Sub

    ''' <summary>
    ''' With a blank box, Enter opens the product search. Otherwise the typed code, taken from the
    ''' first five characters, is checked against the product list; if found, the box is rewritten
    ''' with the padded code and name and focus moves on to the client box.
    ''' </summary>
    Private Sub ttCProd_KeyDown(sender As Object, e As KeyEventArgs) Handles ttCProd.KeyDown
        If e.KeyCode = Keys.Enter Then

            If Me.ttCProd.Text.Trim = "" Then
                Try
                    ChamaFormPesquisaProduto(True, True)
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            Else

                Dim _codProd As Integer = Val(ExtencaoSolar.Left(Me.ttCProd.Text.Trim, 5))
                Dim MSQLBo As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                dtProduto = MSQLBo.ObterRelacaoProdutos(Me.LinhaConexao, "", _codProd, "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                MSQLBo = Nothing
                GC.Collect()

                If dtProduto.Rows.Count <= 0 Then
                    frmModalGlobal = New MetroMessageBox("Verifique !!!",
                                                        "Verifique com o departamento de compras porque o produto" & vbNewLine &
                                                        _codProd & vbNewLine &
                                                        "Não foi localizado em sua base de dados." & vbNewLine &
                                                        "Este produto não será incluído na relação.",
                                                        6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                Else
                    Me.ttCProd.Text = ExtencaoSolar.ZeroFill(dtProduto.Rows(0).Item("CProd").ToString, 5) & " " & dtProduto.Rows(0).Item("NProd").ToString.Trim

                End If

                MSQLBo = Nothing
                Me.txtCClifor.Focus()
            End If
        End If
    End Sub

    Private Sub dtIniChuva_ValueChanged(sender As Object, e As EventArgs) Handles dtIniChuva.ValueChanged

    End Sub

    ''' <summary>
    ''' With a blank box, Enter opens the person search. Otherwise the leading five-character code
    ''' is read back with Val.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim _CClifor As Integer = 0
            If Me.txtCClifor.Text.Trim <> "" Then

                Try

                    ' A positive code loads that person and moves focus to Button1; any other
                    ' non-blank text ends at the notice asking the user to choose a recipient
                    ' first.
                    If Val(ExtencaoSolar.Left(Me.txtCClifor.Text.Trim, 5)) > 0 Then
                        _CClifor = Val(ExtencaoSolar.Left(Me.txtCClifor.Text.Trim, 5))

                        RelacaoPessoa(_CClifor)
                        Me.Button1.Focus()
                    Else
                        If Val(ExtencaoSolar.Left(Me.txtCClifor.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa()

                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.",
                                                             "Selecione antes um Destinatário.",
                                                             6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa()
                Me.Button1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus along the field chain: start date to end date to product to client to
    ''' Button1, the entries button.
    ''' </summary>
    Private Sub dtIniChuva_KeyDown(sender As Object, e As KeyEventArgs) Handles dtIniChuva.KeyDown

        If e.KeyCode = Keys.Enter Then
            Me.dtFimChuva.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Exits button: builds the name passed to the viewer as "Relatório de Saídas", adding a
    ''' product or client suffix for the matching exit option. It then runs the three report steps
    ''' in their required order.
    ''' </summary>
    Private Sub btnRelCompras_Click(sender As Object, e As EventArgs) Handles btnRelCompras.Click
        Me.nomeDoRelatorio = ""

        Me.nomeDoRelatorio = "Relatório de Saídas"

        If optSaidaProduto.Checked Then

            Me.nomeDoRelatorio &= " por Produto"
        End If

        If optVendaCliente.Checked Then

            Me.nomeDoRelatorio &= " por Cliente"
        End If

        Relaciona()
        PreparaImpressao()
        ProcessarRelatorio()
    End Sub

    Private Sub ttCProd_TextChanged(sender As Object, e As EventArgs) Handles ttCProd.TextChanged

    End Sub

    ''' <summary>
    ''' Entries button. The name starts as "Relatório de Entradas", and the same exit-option checks
    ''' decide whether a suffix is added, so an entry option on its own leaves the name without one.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Me.nomeDoRelatorio = ""

        Me.nomeDoRelatorio = "Relatório de Entradas"

        If optSaidaProduto.Checked Then

            Me.nomeDoRelatorio &= " por Produto"
        End If

        If optVendaCliente.Checked Then

            Me.nomeDoRelatorio &= " por Cliente"
        End If

        ' Same three-step chain as the exits button; Relaciona chooses "ENTRADA" or "VENDA" from
        ' the option buttons, not from which button was pressed.
        Relaciona()
        PreparaImpressao()
        ProcessarRelatorio()
    End Sub

    Private Sub dtFimChuva_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFimChuva.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ttCProd.Focus()
        End If
    End Sub
End Class
