' Screen for reviewing and recalculating product prices. Products are collected into gridNF
' through dtProdutosDGV, either one at a time by product code (Button3) or as a
' group/subgroup/section relation (Relaciona). Button4 runs one of three pricing routines, chosen
' by cboFormula, and then writes back the first entry in dtEntradas. Button5 reloads the products
' in dtProdutoOperacao. The shared flag parar lets Button6 stop that loop, and Button1 resets the
' whole screen. On load, configuration key 644 is read into clientePUTO, and the key is created
' when it is absent.
Imports Solar.Core
Imports Key.Entidades
Imports Key.BLL
Imports Cadastro.BLL
Imports Compras.BLL
Imports Cadastro.Entidades
Imports Solar.Core.SolarTextBox_
Imports Solar.Core.SolarMaskedTextBox_
Imports Solar.Core.SolarComboBox_
Imports Solar.Core.SolarDataPicker_
Imports Solar.Core.SolarDataGridView_
Imports System.Threading
Imports System.Reflection
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmCalcularPreco
    Inherits System.Windows.Forms.Form


#Region "Propriedades Globais do Sistema !!!"
#End Region
    ''' <summary>
    ''' Shared by all instances of the form; btnProdutos passes it to the product registration form.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable

#Region "frmCalcularPreco()"
    ''' <summary>
    ''' Load order matters: permissions, then the config view, labels and the grid snapshot, then
    ''' configuration, an optional automatic search, and finally the key 644 check.
    ''' </summary>
    Private Sub frmCalcularPreco_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is a shared property of Control, so it turns off cross-thread access checks for
        ' every control in the application, not only this form.
        CheckForIllegalCrossThreadCalls = False
        ChecarPermissaoUsuarioModulo()

        ' dv is a view over dtConfigGeral; its RowFilter is later set to pick out key 644.
        dv = New DataView(dtConfigGeral)
        lblUsuario.Text &= usuario.NUsuario.ToString()

        Try
            Dim v As Version = My.Application.Info.Version

            ' If reading the logged-in company's data throws, the catch shows only the assembly
            ' version.
            lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly.GetName.Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

            v = Nothing
        Catch ex As Exception

            lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly.GetName.Version.ToString()

        End Try


        ' dtProdutosDGV is built from gridNF as it stands at load. dgvProdutosTMP keeps the
        ' original grid reference, which Button1 restores.
        dtProdutosDGV = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.GetDataTableFromDataGridView(gridNF)
        dgvProdutosTMP = Me.gridNF

        fade_in()
        Maximizar()
        tm1.Enabled = True


        CarregaConfiguracao()

        ' When the caller has filled both the parameter and the supplier number, the first filter
        ' option is selected and the search runs at once, as if Button3 had been clicked.
        If txtParametro.Text.Trim <> "" AndAlso txtNClifor.Text.Trim <> "" Then
            cboFiltrar.SelectedIndex = 0

            Button3_Click(Nothing, Nothing)

        End If

        ' Key 644 holds a numeric flag in its "Dados" column. When the key is absent, it is
        ' created with "0". If that insert fails, the user is told to add the key by hand.
        filtro = "CHAVE = 644"
        dv.RowFilter = filtro


        If dv.Count = 0 Then

            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim rst = _IncluirKey_SysBo.IncluirKey_SysBo(644, "CLIENTE NÃO QUER VER PERGUNTAS", "0", False)
                If rst = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 644", "CLIENTE NÃO QUER VER PERGUNTAS" & vbNewLine & "INCLUA MANUALMENTE.", Solar.Core.MetroMessageBox.icons.Alerta, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            Catch Key_SysExc As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", Key_SysExc.Message, Solar.Core.MetroMessageBox.icons.Erro, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        Else

            ' A "Dados" value of 1 checks CheckBox2 and sets clientePUTO; any other number clears
            ' both.
            If CInt(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                CheckBox2.Checked = True
                clientePUTO = True
            Else
                CheckBox2.Checked = False
                clientePUTO = False
            End If

        End If

        ' The edit panel starts hidden; Button2 hides it again whenever it resets the edit fields.
        SplitContainer1.Panel2Collapsed = True

    End Sub
#End Region

    Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Wait.BLL.Wait.Show("Por favor Aguarde !!!")

        CarregarRelacaoGrupos()

        Wait.BLL.Wait.Close()

    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub PictureBox4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseHover
        PictureBox4.Image = My.Resources.atualizar128Vermelho
    End Sub

    Private Sub PictureBox4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseLeave
        PictureBox4.Image = My.Resources.atualizar128Verde
    End Sub

    Private Sub PictureBox5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.MouseHover
        PictureBox5.Image = My.Resources.atualizar128Vermelho
    End Sub

    Private Sub PictureBox5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.MouseLeave
        PictureBox5.Image = My.Resources.atualizar128Verde
    End Sub

    Private Sub PictureBox7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.MouseHover
        PictureBox7.Image = My.Resources.atualizar128Vermelho
    End Sub

    Private Sub dtInicio_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInicio.ValueChanged

    End Sub


    Private Sub PictureBox7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.MouseLeave
        PictureBox7.Image = My.Resources.atualizar128Verde
    End Sub

    Private Sub dtInicio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If
    End Sub

    Private Sub txtGrupo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrupo.TextChanged
    End Sub

    Private Sub dtFim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button3.Focus()
        End If
    End Sub

    Private Sub txtGrupo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGrupo.KeyPress
        If e.KeyChar = Chr(13) Then
            txtSubGrupo.Focus()
        End If
    End Sub

    Private Sub txtSubGrupo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSubGrupo.KeyPress
        If e.KeyChar = Chr(13) Then
            txtSecao.Focus()
        End If
    End Sub

    Private Sub txtSecao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSecao.KeyPress
        If e.KeyChar = Chr(13) Then
            Button3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Emptying the code box also empties dtProduto. Any exception, such as dtProduto not yet being
    ''' created, is ignored.
    ''' </summary>
    Private Sub txtCProd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCProd.TextChanged
        Try
            If txtCProd.Text.Trim = "" Then
                dtProduto.Clear()
            End If
        Catch

        End Try
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Wait.BLL.Wait.Show("Por favor Aguarde !!!")

        CarregarRelacaoSubGrupos()

        Wait.BLL.Wait.Close()


    End Sub

    Private Sub PictureBox7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Wait.BLL.Wait.Show("Por favor Aguarde !!!")
        CarregarRelacaoSecao()
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' When a product code is filled, one row is added for it and the group filters are blanked.
    ''' Otherwise the Else branch calls Relaciona. The GoTo targets a label inside that same Else
    ''' branch, so Relaciona runs whenever the code is blank, whichever filters are filled.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try

            ' dtEntradas starts empty on each search; Button4 only writes back an entry when this
            ' table has rows.
            dtEntradas = New DataTable
            dtEntradas.Clear()
            ' Reset so that a later Button5 loop is not stopped straight away; Button1 and Button6
            ' set it to True.
            parar = False
            If txtCProd.Text.Trim <> "" Then
                txtGrupo.Text = ""
                txtSubGrupo.Text = ""
                txtSecao.Text = ""

            ElseIf Not (txtGrupo.Text.Trim = "" AndAlso txtSubGrupo.Text.Trim = "") OrElse txtSecao.Text.Trim <> "" Then
                GoTo RelacionaGrupo

            End If


            If txtCProd.Text.Trim <> "" Then
                ' rowNew is filled by AdcionaProdutosnoGrid(0) before it is added. AcceptChanges
                ' then marks the table's rows as unchanged.
                rowNew = dtProdutosDGV.NewRow()
                AdcionaProdutosnoGrid(0)
                dtProdutosDGV.Rows.Add(rowNew)
                dtProdutosDGV.AcceptChanges()
                gridNF.DataSource = dtProdutosDGV
                VerificaDadosDataGrid()
                Pb.Value = 0
                Pb.Visible = False
                txtCProd.Text = ""
                Try
                    dtProduto.Clear()
                Catch

                End Try
                txtCProd.Focus()
                ' Resets the edit panel fields and turns tm1 back on.
                Button2.PerformClick()
                Pb.Value = 0
                Pb.Visible = False
            Else
RelacionaGrupo:
                Relaciona()
                gridNF.DataSource = dtProdutosDGV
                gridNF.FirstDisplayedScrollingRowIndex = gridNF.Rows.Count - 1
                VerificaDadosDataGrid()
                Pb.Value = 0
                Pb.Visible = False
            End If


            Pb.Value = 0
            Pb.Visible = False
            ' Selects column 2 of the last row. On an empty grid the index is -1, and the
            ' resulting exception is ignored by the outer Catch.
            gridNF.CurrentCell = gridNF(2, gridNF.Rows.Count - 1)
        Catch

        End Try
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        ' Is compares string references, and it matches here because the tags are assigned from
        ' the same literals. Tag "d" switches to "v" with manter False, and "v" switches to "d"
        ' with manter True. Any other tag does nothing.
        If PictureBox6.Tag Is "d" Then
            PictureBox6.Tag = "v"
            manter = False
            PictureBox6.Image = My.Resources.manter128Verde
        ElseIf PictureBox6.Tag Is "v" Then
            PictureBox6.Tag = "d"
            manter = True
            PictureBox6.Image = My.Resources.manter128Vermelho

        End If
    End Sub

    ''' <summary>
    ''' Returns the screen to its initial state. manter is switched off, the grid and filters are
    ''' emptied, the dates are reset, configuration is reloaded, and parar is set to True.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        PictureBox6.Tag = "v"
        manter = False
        PictureBox6.Image = My.Resources.manter128Verde

        dtProdutosDGV.Clear()

        gridNF.DataSource = Nothing

        ' gridNF is pointed back at the grid reference captured during load.
        gridNF = dgvProdutosTMP

        Try
            ' If Rows.Clear throws, the catch binds an empty table built from the grid's columns,
            ' so the grid still ends up empty.
            gridNF.Rows.Clear()
            gridNF.Refresh()
        Catch
            Dim dt As New DataTable

            dt = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.GetDataTableFromDataGridView(gridNF)
            dt.Clear()
            gridNF.DataSource = dt

        End Try
        gridNF.Refresh()

        VerificaDadosDataGrid()

        txtGrupo.Text = ""
        txtSubGrupo.Text = ""
        txtCProd.Text = ""
        txtParametro.Text = ""
        txtSecao.Text = ""
        cboFiltrar.SelectedIndex = 2
        txtNClifor.Text = ""


        ' The start date is built as day/month/year text, with the day from PrimeiroDiaAno
        ' zero-filled to two digits, month "01" and the four-digit current year. The end date is
        ' the last day of the current month.
        dtInicio.Value = (ExtencaoSolar.ZeroFill(ExtencaoSolar.PrimeiroDiaAno(Now), 2) + "/" + "01" + "/" + ExtencaoSolar.ZeroFill(Year(Now).ToString, 4))
        dtFim.Value = ExtencaoSolar.PegaUltimoDiaMes(Date.Now)
        CarregaConfiguracao()
        parar = True
    End Sub

    ''' <summary>
    ''' Enter on an empty code opens the product search. With text present, the product is looked up
    ''' by its numeric value, and the box is rewritten as a five-digit code plus the name; for
    ''' example, 42 becomes "00042", two spaces, then the name.
    ''' </summary>
    Private Sub txtCProd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCProd.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCProd.Text.Trim = "" Then
                Try
                    ChamaFormPesquisaProduto()

                Catch es As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", es.Message, Solar.Core.MetroMessageBox.icons.Erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                Dim _ObterRelacaoProdutos_2Bo As New ObterRelacaoProdutos_2Bo
                ' Val reads leading digits and ignores spaces, so "42abc" queries product 42. The
                ' product code is passed as the third argument.
                dtProduto = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(LinhaConexao, "", CInt(Val(txtCProd.Text)), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                _ObterRelacaoProdutos_2Bo = Nothing
                GC.Collect()
                txtCProd.Text = ExtencaoSolar.ZeroFill(dtProduto.Rows(0)("CProd").ToString, 5) & "  " & dtProduto.Rows(0)("NProd").ToString
                Button3.Focus()
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Sets qRowSelecionada to 99999 and blanks the edit panel. Money fields are reset to
        ' "0,00", in comma-decimal format.
        qRowSelecionada = 99999

        SplitContainer1.Panel2Collapsed = True

        txtCProd_.Text = ""
        txtNprod_.Text = ""
        txtFiscal_.Text = "0,00"
        txtFisico_.Text = "0,00"
        txtRef_.Text = ""
        txtOriginal_.Text = ""
        txtVMinimo_.Text = "0,00"
        txtVPrazo_.Text = "0,00"
        txtVVista_.Text = "0,00"
        txtVPromo_.Text = "0,00"

        tm1.Enabled = True
    End Sub

    Private Sub gridNF_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridNF.CellClick

    End Sub

    ''' <summary>
    ''' Index mapping: 0 gives formuladePreco 1, 1 gives 3, and 2 gives 2. The first three lines
    ''' restore the percent S.T option for every index; only index 2 hides it and switches to reais.
    ''' Label16 follows the radio buttons through their CheckedChanged handlers.
    ''' </summary>
    Private Sub cboFormula_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFormula.SelectedIndexChanged
        optSTPercent.Checked = True
        optSTPercent.Visible = True
        optStReais.Checked = False

        Select Case cboFormula.SelectedIndex
            Case 0
                formuladePreco = 1
            Case 2
                optSTPercent.Checked = False
                optSTPercent.Visible = False
                optStReais.Checked = True
                formuladePreco = 2
            Case 1
                optSTPercent.Checked = True
                Label16.Text = "% S.T"
                formuladePreco = 3
        End Select

    End Sub

    ''' <summary>
    ''' Dispatches on the same cboFormula index order as the handler above. If the last search
    ''' produced entries, only the first row's ID is updated, with CFOP "8" and CHVNFE Nothing,
    ''' through AlterarDetalhesEntradaBo.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Select Case cboFormula.SelectedIndex
            Case 0
                CALCULA_PRECO_SYRILIO()
            Case 1
                CALCULA_PRECO_NORLEREL()
            Case 2
                CALCULA_PRECO_SEBRAE()
        End Select

        If dtEntradas.Rows.Count > 0 Then
            _Entrada = New Entrada

            ' Val turns a blank or non-numeric ID into 0.
            _Entrada.ID = CInt(Val(dtEntradas.Rows(0)("ID").ToString.Trim))
            _Entrada.CFOP = "8"
            _Entrada.CHVNFE = Nothing

            _AlterarDetalhesEntrada = New AlterarDetalhesEntradaBo
            _AlterarDetalhesEntrada._Entrada = _Entrada
            Dim rst As Boolean
            rst = _AlterarDetalhesEntrada.AlterarDetalhesEntrada

            _AlterarDetalhesEntrada = Nothing
        End If


    End Sub
    ''' <summary>
    ''' Each product in dtProdutoOperacao is looked up again and re-added through
    ''' AdcionaProdutosnoGrid(0). The closing message states that nothing was saved.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            gridNF.Rows.Clear()
            gridNF.Refresh()
        Catch erl As Exception
            Dim dt As New System.Data.DataTable
            dt = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.GetDataTableFromDataGridView(gridNF)
            dt.Clear()
            gridNF.DataSource = dt

        End Try
        Try
            Dim oItem As System.Data.DataRow
            For Each oItem In dtProdutoOperacao.Rows()
                ' parar is checked before each product. DoEvents lets a Button6 click set it
                ' during the loop, so the loop stops at the next item. After Button1, parar is
                ' True, so this loop exits at once until Button3 resets it.
                If parar = True Then
                    Exit For
                End If

                System.Windows.Forms.Application.DoEvents()
                Dim _ObterRelacaoProdutos_2Bo As New ObterRelacaoProdutos_2Bo
                dtProduto = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(LinhaConexao, "", CInt(Val(oItem("CProd").ToString)), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                _ObterRelacaoProdutos_2Bo = Nothing
                GC.Collect()
                AdcionaProdutosnoGrid(0)
                System.Windows.Forms.Application.DoEvents()
            Next

            VerificaDadosDataGrid()
            ' Closes any wait dialog left open; this method does not open one itself.
            Wait.BLL.Wait.Close()

            frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Nada foi gravado e sua relação de valores está como antes da consulta.", Solar.Core.MetroMessageBox.icons.Info, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception

        End Try


    End Sub
    Private Sub optStReais_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optStReais.CheckedChanged
        Label16.Text = "R$ S.T"

    End Sub
    Private Sub optSTPercent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSTPercent.CheckedChanged
        Label16.Text = "% S.T"

    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        parar = True
    End Sub

    ''' <summary>
    ''' Enter moves to the product code when filter index 0 is selected, and to the start date for
    ''' any other option.
    ''' </summary>
    Private Sub cboFiltrar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFiltrar.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cboFiltrar.SelectedIndex = 0 Then
                txtCProd.Focus()
            Else
                dtInicio.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the product registration form modally. It receives the shared company table and this
    ''' form's session values: configuration, application path, permissions, user, logged-in
    ''' company, connection and company folder. The wait dialog closes before ShowDialog blocks.
    ''' </summary>
    Private Sub btnProdutos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProdutos.Click

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim FormProdutos As New Cadastros.frmProduto ' Chama o Sistema
        FormProdutos.dt_uninfeEmpresaSelecionada = frmCalcularPreco.dt_uninfeEmpresaSelecionada
        FormProdutos.dtConfigGeral = Me.dtConfigGeral
        FormProdutos._pathApp = Me._pathApp
        FormProdutos.permissaoUsuario = Me.permissaoUsuario
        FormProdutos.usuario = Me.usuario
        FormProdutos.DadosEmpresaLogada = Me.DadosEmpresaLogada
        FormProdutos.LinhaConexao = Me.LinhaConexao
        FormProdutos.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada

        Wait.BLL.Wait.Close()

        FormProdutos.ShowDialog()

    End Sub

End Class
