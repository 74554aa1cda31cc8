' Drives a product lookup form: on load it reads configuration keys from dtConfigGeral through the
' DataView dv, sets the search, refine, Enter and stock-display options from them, and writes
' missing keys back with default values. Each option click stores its new value through
' AlterarValorKey_SysBo and then reloads the whole configuration table, so later key lookups see
' the change. Grid navigation (click, double-click, arrow keys, Enter) reads the product code from
' the mCProd cell and loads the details, grouped and similar views for it. A checklist mode
' replaces the grid and collects the first five characters of each checked item in
' listaProdutosDoCaralho.
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Threading
Imports Cadastro.BLL
Imports Key.BLL
Imports Loguin.Entidades
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core

Partial Public Class frmConsultaProdutos
    Inherits System.Windows.Forms.Form

    Private Sub frmProduto_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False
        Dim chaveConfig As Integer = 0

        ' Every key lookup below reuses dv by changing its RowFilter, so dv must wrap the
        ' configuration table before the first filter is set.
        dv = New DataView(dtConfigGeral)

        filtro = "CHAVE = 60"

        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Dados is text and is converted to the Integer; a missing key leaves 0, which matches
            ' no branch and keeps the designer's default option.
            chaveConfig = dv(0).Row("Dados").ToString
        End If

        ' Key 60 picks the search field: 1 optCProd, 2 optRef, 3 or 5 optOriginal, 4 optNProd, 6
        ' optMarca.
        If chaveConfig = 4 Then
            optNProd.Checked = True
        ElseIf chaveConfig = 3 Or chaveConfig = 5 Then
            optOriginal.Checked = True
        ElseIf chaveConfig = 2 Then
            optRef.Checked = True
        ElseIf chaveConfig = 1 Then
            optCProd.Checked = True
        ElseIf chaveConfig = 6 Then
            optMarca.Checked = True
        End If

        lblUsuario.Text += usuario.NUsuario.ToString()

        Try

            Dim version As Version = My.Application.Info.Version
            ' If any part of this fuller label throws, the Catch below falls back to showing only
            ' the assembly version.
            lblVersao.Text = "Versão:  " + Assembly.GetExecutingAssembly().GetName().Version.ToString + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            version = Nothing

        Catch ex As Exception
            lblVersao.Text = "Versão:  " + Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        PFormataGridView()

        VerificaDadosGridView()

        fade_in()

        ' The Tick handler turns tm1 off and moves focus to txtParametro, so focus is set once
        ' after loading has finished.
        tm1.Enabled = True

        '20-05-2022
        txtParametro.Enabled = True
        txtParametro2.Enabled = True
        '20-05-2022

        ChecarPermissaoUsuarioModulo()

        ' Row 0 of permissaoUsuario is read right after ChecarPermissaoUsuarioModulo, so that row
        ' must exist; when Permis11 is false the CMC field and its label are hidden.
        If CBool(permissaoUsuario.Rows(0)("Permis11")) = False Then
            txtCMC.Visible = False
            SolarLabel60.Visible = False
        End If

        If CBool(permissaoUsuario.Rows(0)("Permis09")) = False Then
            txtFabrica.Visible = False
            SolarLabel62.Visible = False
        End If

        filtro = "CHAVE = 179"

        dv.RowFilter = filtro

        If dv.Count > 0 Then

            ' Key 179 equal to 1 starts with refine-as-you-type on and the Enter option off; any
            ' other value checks chkRefinaN.
            If Val(dv(0).Row("Dados").ToString) = 1 Then
                Me.chkRefinaS.Checked = True
                optEnterS.Checked = False
            Else
                Me.chkRefinaN.Checked = True
            End If


        End If

        filtro = "CHAVE = 196"

        dv.RowFilter = filtro

        If dv.Count > 0 Then

            ' Key 196 equal to 2 forces chkRefinaN even when key 179 had chosen refine mode.
            If Val(dv(0).Row("Dados").ToString) = 2 Then
                chkRefinaN.Checked = True
            End If

        End If

        '625	USAR ENTER QUANDO O VALOR DA CHAVE 196 = 2	0

        Dim iIncluirKeySys As New IncluirKey_SysBo

        filtro = "CHAVE = 625"

        dv.RowFilter = filtro

        ' When key 625 is absent it is created with value "0"; a failed insert only shows a modal
        ' and loading goes on.
        If dv.Count = 0 Then
            Try

                Dim sucessoIncluir As Boolean = iIncluirKeySys.IncluirKey_SysBo(625, "USAR ENTER QUANDO O VALOR DA CHAVE 196 = 2", "0", False)

                If sucessoIncluir = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 625", "USAR ENTER QUANDO O VALOR DA CHAVE 196 = 2" & vbCrLf & _
                                      "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")

                    frmModalGlobal.ShowDialog()
                End If

            Catch exKeyS As IncluirKey_SysExceptions

                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exKeyS.Message, 2, 0, "", "", False, False, "")

                frmModalGlobal.ShowDialog()

            Finally

                iIncluirKeySys = Nothing

                GC.Collect()

            End Try


        Else

            ' With key 625 above 0 and refine off, the form starts in Enter-to-search mode and
            ' shows the prompt; with refine on, both Enter options are cleared.
            If Val(dv(0).Row("Dados").ToString) > 0 Then

                If chkRefinaN.Checked = True Then
                    optEnterS.Checked = True
                    lblResult.Visible = True
                    lblResult.Text = "Pressione ENTER para BUSCAR."
                Else
                    optEnterS.Checked = False
                    optEnterN.Checked = False
                End If

            End If

        End If

        filtro = "CHAVE = 440"

        dv.RowFilter = filtro

        If dv.Count > 0 Then

            ' Key 440 above 0 sets UsarBloqueioDeEstoqueNegativo to 1; otherwise it keeps its
            ' current value.
            If dv(0).Row("Dados").ToString > 0 Then

                UsarBloqueioDeEstoqueNegativo = 1

            End If

        End If

        'Dados
        '1 - Com Produtos Com Estoque
        '2 - Todos
        optTotos.Checked = True

        filtro = "CHAVE = 632"
        dv.RowFilter = filtro

        If dv.Count > 0 Then

            ' Key 632 holds "1" for products with stock only and anything else for all products;
            ' when missing it is created with "2".
            If dv(0).Row("Dados").ToString = "1" Then
                optCom.Checked = True
            Else
                optTotos.Checked = True
            End If

        Else

            Try

                iIncluirKeySys = New IncluirKey_SysBo

                Dim sucessoIncluir As Boolean = iIncluirKeySys.IncluirKey_SysBo(632, "MOSTRAR PRODUTOS 1 - COM ESTOQUE, 2 - TODOS", "2", False)

                If sucessoIncluir = False Then

                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 632", "MOSTRAR PRODUTOS 1 - COM ESTOQUE, 2 - TODOS" & vbCrLf & _
                              "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")

                    frmModalGlobal.ShowDialog()

                End If

            Catch exKeyS As IncluirKey_SysExceptions

                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exKeyS.Message, 2, 0, "", "", False, False, "")

                frmModalGlobal.ShowDialog()

            Finally

                iIncluirKeySys = Nothing

                GC.Collect()

            End Try

        End If

        ' The Enter panel is enabled only when refine mode is off; chkRefinaS_CheckedChanged keeps
        ' this in step for later changes.
        If chkRefinaS.Checked = True Then
            pnEnterRefina.Enabled = False
        Else
            pnEnterRefina.Enabled = True
        End If

    End Sub

    Private Sub optEnterS_Click(sender As Object, e As EventArgs) Handles optEnterS.Click

        Dim iBoKeySys As New AlterarValorKey_SysBo
        Dim sucessoAlterarValor As Boolean

        ' Writes 1 to key 625 and then reloads the full configuration table; a failed write throws
        ' before the reload.
        sucessoAlterarValor = iBoKeySys.AlterarValorKey_Sys(1, 625)

        If sucessoAlterarValor = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        Dim ChaveValor2Bo As New ObterValorChaveConfigBo

        dtConfigGeral = New DataTable

        ' ObterDadosChave with two empty arguments is used to fetch the configuration table again;
        ' dv is not rebuilt here.
        dtConfigGeral = ChaveValor2Bo.ObterDadosChave("", "")

        ChaveValor2Bo = Nothing

        iBoKeySys = Nothing

        GC.Collect()


    End Sub

    Private Sub optEntern_Click(sender As Object, e As EventArgs) Handles optEnterN.Click

        Dim iBoKeySys As New AlterarValorKey_SysBo
        Dim sucessoAlterarValor As Boolean

        ' Same as optEnterS_Click, but stores 0 in key 625.
        sucessoAlterarValor = iBoKeySys.AlterarValorKey_Sys(0, 625)

        If sucessoAlterarValor = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        Dim ChaveValor2Bo As New ObterValorChaveConfigBo

        dtConfigGeral = New DataTable

        dtConfigGeral = ChaveValor2Bo.ObterDadosChave("", "")

        ChaveValor2Bo = Nothing

        iBoKeySys = Nothing

        GC.Collect()

    End Sub

    Private Sub chkRefinan_Click(sender As Object, e As EventArgs) Handles chkRefinaN.Click

        Dim iBoKeySys As New AlterarValorKey_SysBo
        Dim sucessoAlterarValor As Boolean

        ' Stores 2 in key 196, the value that Load reads as "refine off".
        sucessoAlterarValor = iBoKeySys.AlterarValorKey_Sys(2, 196)

        If sucessoAlterarValor = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        Dim ChaveValor2Bo As New ObterValorChaveConfigBo

        dtConfigGeral = New DataTable

        dtConfigGeral = ChaveValor2Bo.ObterDadosChave("", "")

        ChaveValor2Bo = Nothing

        iBoKeySys = Nothing

        GC.Collect()

    End Sub

    Private Sub chkRefinaS_CheckedChanged(sender As Object, e As EventArgs) Handles chkRefinaS.CheckedChanged
        ' Runs on every change, including those made in code during Load, so the panel state
        ' follows the box whichever way it changed.
        If chkRefinaS.Checked = True Then
            pnEnterRefina.Enabled = False
        Else
            pnEnterRefina.Enabled = True
        End If
    End Sub

    Private Sub chkRefinaS_Click(sender As Object, e As EventArgs) Handles chkRefinaS.Click

        ' Only checking the box stores 1 in key 196; unchecking just re-enables the panel, since
        ' chkRefinan_Click stores the opposite value.
        If chkRefinaS.Checked = True Then

            pnEnterRefina.Enabled = False

            Dim iBoKeySys As New AlterarValorKey_SysBo
            Dim sucessoAlterarValor As Boolean

            sucessoAlterarValor = iBoKeySys.AlterarValorKey_Sys(1, 196)

            If sucessoAlterarValor = False Then
                Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
            End If

            Dim ChaveValor2Bo As New ObterValorChaveConfigBo

            dtConfigGeral = New DataTable

            dtConfigGeral = ChaveValor2Bo.ObterDadosChave("", "")

            ChaveValor2Bo = Nothing

            iBoKeySys = Nothing

            GC.Collect()

        Else
            pnEnterRefina.Enabled = True

        End If

    End Sub

    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub

    Public Sub fade_in()
        ' The opacity steps by 0.5, so it goes 0, 0.5, 1.0; the next value, 1.5, exceeds 1.1 and
        ' ends the loop after three redraws about 2 ms apart.
        Dim d As Double = 0

        Do
            Me.Opacity = d
            Me.Refresh()
            Thread.Sleep(2)
            d = d + 0.5
        Loop While d <= 1.1
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Close()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click

        ' Tag "n" means grid mode; this switches to "s" so the block below sets up the checklist.
        If Button13.Tag Is "n" Then
            Button13.Tag = "s"
            dgProdutos.Visible = False

        End If

        If Button13.Tag Is "s" Then

            lstResultadoCK.Visible = True

            lstResultadoCK.Items.Clear()
            ' The checklist takes the size and place of lstResultado, covering it.
            lstResultadoCK.Size = lstResultado.Size
            lstResultadoCK.Location = lstResultado.Location
            listaProdutosDoCaralho.Clear()

            txtFiltroLista.Text = ""
            txtFiltroLista.Focus()

            toUsandoFiltrodoCaralho = True

            ' The True argument is passed to RelacaoViewProdutosSemCamadas while the checklist is
            ' empty and filtering is on.
            RelacaoViewProdutosSemCamadas(True)

            lblMensagem.Visible = False

        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Leaves checklist mode and discards every collected code, so Button1 will not close until
        ' new items are checked.
        If Button13.Tag Is "s" Then
            dgProdutos.Visible = True
            Button13.Tag = "n"
            lstResultadoCK.Visible = False
            lstResultadoCK.Items.Clear()
            toUsandoFiltrodoCaralho = False
            listaProdutosDoCaralho.Clear()
            txtFiltroLista.Text = ""
        End If

    End Sub

    Private Sub txtFiltroLista_TextChanged(sender As Object, e As EventArgs) Handles txtFiltroLista.TextChanged

        ' Ignored outside checklist mode, so clearing txtFiltroLista in Button2_Click does not
        ' search.
        If toUsandoFiltrodoCaralho = False Then
            Exit Sub
        End If

        Try

            ' When the last item is selected, the selection is cleared first.
            If lstResultadoCK.SelectedIndex + 1 = lstResultadoCK.Items.Count Then
                lstResultadoCK.SelectedIndex = -1
            End If

            Dim ConvItem As Integer = 0

            For Each item As Object In lstResultadoCK.Items

                Dim XConv As String = item.ToString.Trim.ToUpper

                ' Selects the first item whose trimmed upper-case text contains the filter; for
                ' example, typing "par" selects the first item containing "PAR". An empty filter
                ' matches and selects the first item.
                If XConv.Contains(txtFiltroLista.Text.Trim.ToUpper) Then

                    lstResultadoCK.SetSelected(ConvItem, True)

                    Exit For

                End If

                ConvItem = ConvItem + 1

            Next

        Catch ex As Exception

        End Try

    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Closing is allowed only after at least one code has been collected.
        If listaProdutosDoCaralho.Count > 0 Then
            Close()
        End If
    End Sub

    Private Sub lstResultadoCK_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles lstResultadoCK.ItemCheck

        Try

            Dim doCaralho As Boolean = False

            ' ItemCheck fires before the item changes state, so the new state is read from
            ' e.NewValue and not from the list.
            If e.NewValue = CheckState.Checked Then
                doCaralho = True
            End If

            If doCaralho Then

                ' The code is the first five characters of the item text; it is added only once,
                ' even if checked again.
                Dim XCodigo As String = ExtencaoSolar.Left(lstResultadoCK.Items(e.Index).ToString, 5)

                If Not listaProdutosDoCaralho.Contains(XCodigo) Then
                    listaProdutosDoCaralho.Add(XCodigo)
                End If

            Else

                Dim XCodigo As String = ExtencaoSolar.Left(lstResultadoCK.Items(e.Index).ToString, 5)

                If listaProdutosDoCaralho.Contains(XCodigo) Then
                    listaProdutosDoCaralho.Remove(XCodigo)
                End If

            End If


        Catch ex As Exception

        End Try

    End Sub

    Private Sub optTotos_Click(sender As Object, e As EventArgs) Handles optTotos.Click

        Try

            Dim iBoKeySys As New AlterarValorKey_SysBo
            Dim sucessoAlterarValor As Boolean

            ' Stores "2" when optTotos ends up checked and "1" otherwise, matching what Load reads
            ' from key 632.
            sucessoAlterarValor = iBoKeySys.AlterarValorKey_Sys(If(optTotos.Checked = True, "2", "1"), 632)

            If sucessoAlterarValor = False Then
                Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
            End If

            Dim ChaveValor2Bo As New ObterValorChaveConfigBo

            dtConfigGeral = New DataTable

            dtConfigGeral = ChaveValor2Bo.ObterDadosChave("", "")

            ChaveValor2Bo = Nothing

            iBoKeySys = Nothing

            GC.Collect()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro inesperado", ex.Message, 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
        End Try

        ' Rebuilt after the reload so later filters read the fresh table; on error it wraps
        ' whatever dtConfigGeral holds at that point.
        dv = New DataView(dtConfigGeral)

    End Sub

    Private Sub optCom_Click(sender As Object, e As EventArgs) Handles optCom.Click

        Try

            Dim iBoKeySys As New AlterarValorKey_SysBo
            Dim sucessoAlterarValor As Boolean

            ' Mirror of optTotos_Click: "1" when optCom is checked, else "2".
            sucessoAlterarValor = iBoKeySys.AlterarValorKey_Sys(If(optCom.Checked = True, "1", "2"), 632)

            If sucessoAlterarValor = False Then
                Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
            End If

            Dim ChaveValor2Bo As New ObterValorChaveConfigBo

            dtConfigGeral = New DataTable

            dtConfigGeral = ChaveValor2Bo.ObterDadosChave("", "")

            ChaveValor2Bo = Nothing

            iBoKeySys = Nothing

            GC.Collect()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro inesperado", ex.Message, 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
        End Try

        dv = New DataView(dtConfigGeral)

    End Sub

    Private Sub dgProdutos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgProdutos.RowPostPaint

        Try

            ' Row numbers are zero-padded to the digit count of RowCount; with 120 rows, row index
            ' 4 becomes "5" and then "005".
            Dim rowIdx As String = (e.RowIndex + 1).ToString

            While rowIdx.Length < dgProdutos.RowCount.ToString.Length

                rowIdx = "0" & rowIdx

            End While

            Dim headerSize As SizeF = e.Graphics.MeasureString(rowIdx, Me.Font)

            ' The header only grows, to text width plus 20, so it fits the widest number drawn so
            ' far.
            If dgProdutos.RowHeadersWidth < CInt(headerSize.Width + 20) Then
                dgProdutos.RowHeadersWidth = CInt(headerSize.Width + 20)
            End If

            Dim b As Brush = SystemBrushes.ControlText

            ' Drawn 15 pixels from the row's left edge and centred vertically in the row.
            e.Graphics.DrawString(rowIdx, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - headerSize.Height) / 2))

        Catch ex As Exception

        End Try


    End Sub

    Private Sub dgProdutos_DoubleClick(sender As Object, e As EventArgs) Handles dgProdutos.DoubleClick

        If dgProdutos.Rows.Count > 0 Then

            ' Double-click passes True to ObterDadosLinhaSelecionadaSemCamadasGrid; a single click
            ' passes False, and both then load grouped and similar products for the same code.
            Dim mCProd As Integer = dgProdutos.Rows(dgProdutos.CurrentRow.Index).Cells("mCProd").Value.ToString

            ObterDadosLinhaSelecionadaSemCamadasGrid(mCProd, True)

            RelacaoViewProdutosAgrupadosSemCamadas(mCProd)

            RelacaoViewProdutosSimilaresSemCamadas(mCProd)

        End If


    End Sub

    Private Sub dgProdutos_Click(sender As Object, e As EventArgs) Handles dgProdutos.Click

        If dgProdutos.Rows.Count > 0 Then

            Dim mCProd As Integer = dgProdutos.Rows(dgProdutos.CurrentRow.Index).Cells("mCProd").Value.ToString

            ObterDadosLinhaSelecionadaSemCamadasGrid(mCProd, False)

            RelacaoViewProdutosAgrupadosSemCamadas(mCProd)

            RelacaoViewProdutosSimilaresSemCamadas(mCProd)

        End If

    End Sub

    Private Sub dgProdutos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgProdutos.KeyDown

        Try

            Dim intIndex As Integer = 0

            ' The code is read from the row one below the current one, so the details follow the
            ' row the arrow moves to; with one row it stays on that row.
            If e.KeyCode = Keys.Down Then

                If dgProdutos.Rows.Count = 1 Then
                    intIndex = dgProdutos.CurrentRow.Index
                Else
                    intIndex = dgProdutos.CurrentRow.Index + 1
                End If

                If dgProdutos.Rows.Count > 0 Then

                    Dim mCProd As Integer = dgProdutos.Rows(intIndex).Cells("mCProd").Value.ToString

                    ObterDadosLinhaSelecionadaSemCamadasGrid(mCProd, False)

                    RelacaoViewProdutosAgrupadosSemCamadas(mCProd)

                    RelacaoViewProdutosSimilaresSemCamadas(mCProd)

                End If


            ElseIf e.KeyCode = Keys.Up Then

                If dgProdutos.Rows.Count = 1 Then
                    intIndex = dgProdutos.CurrentRow.Index
                Else
                    intIndex = dgProdutos.CurrentRow.Index - 1
                End If

                If dgProdutos.Rows.Count > 0 Then

                    Dim mCProd As Integer = dgProdutos.Rows(intIndex).Cells("mCProd").Value.ToString

                    ObterDadosLinhaSelecionadaSemCamadasGrid(mCProd, False)

                    RelacaoViewProdutosAgrupadosSemCamadas(mCProd)

                    RelacaoViewProdutosSimilaresSemCamadas(mCProd)

                    ' The check uses the index before the move, so pressing Up on the first row
                    ' sends focus back to txtParametro with its text selected.
                    If dgProdutos.CurrentRow.Index = 0 Then
                        txtParametro.Focus()
                        txtParametro.SelectAll()
                    End If

                End If

            ElseIf e.KeyCode = Keys.Enter Then

                If dgProdutos.Rows.Count > 0 Then
                    ' Enter reuses the double-click path; the event arguments passed are not read
                    ' by that handler.
                    dgProdutos_DoubleClick(dgProdutos, New DataGridViewCellEventArgs(0, 0))
                End If

            End If


        Catch ex As Exception

        End Try

    End Sub

End Class
