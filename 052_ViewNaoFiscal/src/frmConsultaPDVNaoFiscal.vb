' Shows a window that lists sales documents for a chosen date range and lets the user filter,
' inspect and pick one. Relaciona is the central query: typing in either search box, leaving a
' date box or loading the form runs it, binds the result to dgNFProcessos, totals the period and
' cancelled values, and hands off to VerificaGrid to colour statuses and count rows. Clicking a
' row loads that document into the public dsDadosDocumento and sCaminProt, and a double click
' hides the form so the caller can read them. Configuration keys are looked up through the shared
' DataView dv built over dtConfigGeral.
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao

Public Class frmConsultaPDVNaoFiscal

#Region "Variaveis para Formulário escalar"
    ''' <summary>
    ''' Shared by the three MouseDown/MouseMove/MouseUp pairs, so dragging the picture box, the
    ''' label or the menu bar all move the form the same way.
    ''' </summary>
    Dim drag As Boolean = False
    ''' <summary>
    ''' Cursor offset from the form's left edge captured on MouseDown; MouseMove keeps this offset
    ''' so the form does not jump under the cursor.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
#End Region
#Region "Variaveis para Componentes / Modules do Sistema"
    ''' <summary>
    ''' Reused for every message box this form shows; each error replaces it with a new
    ''' MetroMessageBox before ShowDialog.
    ''' </summary>
    Private frmModalGlobal As Form = New Form
    Private frmModalGlobalImput As Form = New Form
    Public sCaminProt As String = String.Empty
    Dim sChaveNFe As String = String.Empty
    Dim retorno As Boolean = False
    Dim contaPadraoCX_VENDA As Integer = 0
    Dim codCliforPadraoCX_VENDA As Integer = 0
    Dim qRowSelecionada As Integer = 0 'serve para controlar o evento de ao selecional uma venda e apertar duas vezes em cima do datagridview seja ativado a edição.
    Dim filtro As String = String.Empty
    Dim dMovim As String = String.Empty
    ''' <summary>
    ''' Default only; Load replaces it from configuration key 610, or keeps "3.10" when that key is
    ''' missing.
    ''' </summary>
    Dim versaoEmissaoNFe As String = "3.10"
    ''' <summary>
    ''' View over dtConfigGeral filtered by "CHAVE"; each lookup sets its own RowFilter first
    ''' because the previous lookup's filter is still in place.
    ''' </summary>
    Dim dv As New DataView
#End Region

    ''' <summary>
    ''' Relaciona only ever passes Sim or Nao, chosen by chkCancel.
    ''' </summary>
    Public Enum Canceladas
        Sim = 0
        Nao = 1
        Todos = 2
    End Enum

    ''' <summary>
    ''' Relaciona picks NCLifor, Valor or Doc from the three radio buttons; the other members are
    ''' not chosen in this form.
    ''' </summary>
    Public Enum oQueBuscar
        NCLifor = 0
        CCLifor = 1
        Doc = 2
        Origem = 3
        Valor = 4
        Status = 5
    End Enum
#Region "Classes da Namespace :  Vendas.BLL"
    Private _ObterRelacaoFatura As Vendas.BLL.ObterRelacaoFaturaBo
    Private _ObterDadosDocumento As Vendas.BLL.ObterDadosDocumentoBo
#End Region
#Region "Classes da Namespace : "
    Private _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
    Private _log As Key.LOG.KeyLog
    Dim dtFaturas As DataTable = New DataTable
    Dim msgLog As String = String.Empty
    Public dsDadosDocumento As DataSet
#End Region
#Region "Atributos  "
    'Variaveis vindas do sistema para amarracao correta
    Public codigoCaixa As Integer = 0
    Public codigoPDV As Integer = 0
    Public temDados As Boolean = False
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String '= String de conexão com o BANCO de dados
    'Classe Loguin Entidade
    Public usuario As Loguin.Entidades.Key_Usuario
    'CLASSE EMPRESA BLL
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    'contem todas as permissoes possiveis para o usuario logado
    Public permissaoUsuario As DataTable
    ''' <summary>
    ''' Must be assigned by the caller before the form is shown, since Load builds dv from it
    ''' straight away.
    ''' </summary>
    Public dtConfigGeral As DataTable
    'atributos para controle de coletas da Fatura
    Public deHoje As Boolean? = Nothing
    Public Shared toPesquisando As Boolean = False
    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable
    ''' <summary>
    ''' Runs the sales query with the current filters and rebinds the grid; every path ends in
    ''' VerificaGrid, so the row count and colours stay current even after an error.
    ''' </summary>
    Public Sub Relaciona()
        Try
            ' Totals are reset before the query so a failed or empty search shows zero instead of
            ' the previous search's totals.
            txtTotalPeriodo.Text = FormatNumber(0, 2)
            txtCanceladas.Text = FormatNumber(0, 2)
            dtFaturas = Nothing
            ' The grid is unbound first, so if the query throws, the old rows do not stay on
            ' screen.
            dgNFProcessos.DataSource = dtFaturas
            _ObterRelacaoFatura = New Vendas.BLL.ObterRelacaoFaturaBo
            Dim Canc As frmConsultaPDVNaoFiscal.Canceladas
            Dim BuscarPor As frmConsultaPDVNaoFiscal.oQueBuscar
            If chkCancel.Checked = True Then
                Canc = Global.View.NaoFiscal.frmConsultaPDVNaoFiscal.Canceladas.Sim
            Else
                Canc = Global.View.NaoFiscal.frmConsultaPDVNaoFiscal.Canceladas.Nao
            End If
            ' optCCli maps to NCLifor, optNCli to Valor, and anything else, including optDoc which
            ' Load checks, to Doc.
            If optCCli.Checked = True Then
                BuscarPor = Global.View.NaoFiscal.frmConsultaPDVNaoFiscal.oQueBuscar.NCLifor
            ElseIf optNCli.Checked = True Then
                BuscarPor = Global.View.NaoFiscal.frmConsultaPDVNaoFiscal.oQueBuscar.Valor
            Else
                BuscarPor = Global.View.NaoFiscal.frmConsultaPDVNaoFiscal.oQueBuscar.Doc
            End If
            dtFaturas = _ObterRelacaoFatura.ObterRelacaoFatura(Vendas.BLL.ObterRelacaoFaturaBo.TipoDoc.TODOS, Vendas.BLL.ObterRelacaoFaturaBo.TipoVenda.TODAS,
                 Canc, dtInicio1.Value, dtFim1.Value, txtNVend_.Text.Trim, Vendas.BLL.ObterRelacaoFaturaBo.Convertidas.Todos, BuscarPor, txtParametro1.Text.Trim, "", 0, 0, Nothing, "", 0, "", True, 0, False, "")
            ' A null result is turned into the specific exception so it reaches the "Erro na
            ' Consulta" message rather than the generic one.
            If dtFaturas Is Nothing Then
                Throw New Vendas.BLL.ObterRelacaoFaturaExceptions
            End If
            dgNFProcessos.DataSource = dtFaturas
            'Calcula o valor dos documentos
            Dim vdoc As String = dtFaturas.Compute("SUM(VDoc)", Nothing).ToString
            If vdoc.Trim <> "" Then txtTotalPeriodo.Text = FormatNumber(vdoc, 2)
            'Calcula o valor dos canceladas
            Dim vcanc As String = dtFaturas.Compute("SUM(VDoc)", "Status='CANCELADA'").ToString
            If vcanc.Trim <> "" Then txtCanceladas.Text = FormatNumber(vcanc, 2)
        Catch ex As Vendas.BLL.ObterRelacaoFaturaExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFatura = Nothing
            GC.Collect()
            VerificaGrid()
        End Try
    End Sub
    ''' <summary>
    ''' Because AutoGenerateColumns is off, only columns defined on the grid appear, and Doc1,
    ''' StatusNFe and CaminProt must exist there for the other methods to read them.
    ''' </summary>
    Private Sub PFormataGridViewP()
        Dim DGP As DataGridView = dgNFProcessos
        DGP.AutoGenerateColumns = False

        With DGP.ColumnHeadersDefaultCellStyle
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = Color.SteelBlue
            .ForeColor = Color.White
            .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
        End With
        'AQUI Define As linhas Cor de Fonte / Linha / FundoCor Impar / FundoCor Par""" -----------------------------------------------------------
        DGP.GridColor = Color.Blue
        DGP.DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
        DGP.DefaultCellStyle.ForeColor = Color.Black
        DGP.RowsDefaultCellStyle.BackColor = Color.White
        DGP.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        ' This second assignment wins, so the final grid line colour is Silver.
        DGP.GridColor = Color.Silver
        With DGP.RowHeadersDefaultCellStyle
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = Color.White
            .ForeColor = Color.MediumBlue
            .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
        End With
    End Sub
    ''' <summary>
    ''' Colours the StatusNFe cell of each row until the first row with an empty Doc1, then shows
    ''' the row count or the no-results label.
    ''' </summary>
    Sub VerificaGrid()
        Dim valor As String = String.Empty
        For RowSelect As Integer = 0 To dgNFProcessos.Rows.Count - 1
            If dgNFProcessos.Rows(RowSelect).Cells("Doc1").Value.ToString = "" Then Exit For
            valor = dgNFProcessos.Rows(RowSelect).Cells("StatusNFe").Value.ToString.Trim
            If valor Is Nothing Then
                dgNFProcessos.Rows(RowSelect).Cells("StatusNFe").Style.ForeColor = Color.Gold
            ElseIf valor = "Aguardando Envio" Then
                dgNFProcessos.Rows(RowSelect).Cells("StatusNFe").Style.ForeColor = Color.OrangeRed
            ElseIf valor.Trim.Contains("Autorizado") OrElse valor.Trim.Contains("AUTORIZADO") Then
                dgNFProcessos.Rows(RowSelect).Cells("StatusNFe").Style.ForeColor = Color.Green
            ElseIf valor.Trim.ToUpper.Contains("CANCELA") Then
                dgNFProcessos.Rows(RowSelect).Cells("StatusNFe").Style.ForeColor = Color.Red
            ElseIf valor.Trim.Contains("Denegado") Then
                dgNFProcessos.Rows(RowSelect).Cells("StatusNFe").Style.ForeColor = Color.Chocolate
            End If
        Next
        If dgNFProcessos.Rows.Count = 0 Then
            lblMensagemProcessos.Visible = True
            lblRegistros.Text = "Registros Encontrados : 0 "
        Else
            lblMensagemProcessos.Visible = False
            lblRegistros.Text = "Registros Encontrados : " & dgNFProcessos.Rows.Count
        End If
    End Sub
    ''' <summary>
    ''' Steps opacity 0, 0.5, 1.0 and stops at 1.5, so the fade is three steps with a 2 ms pause
    ''' each.
    ''' </summary>
    Sub fade_in()
        Dim i As Double = 0
        While i <= 1.1
            Me.Opacity = i
            Me.Refresh()
            Threading.Thread.Sleep(2)
            i += 0.5
        End While
    End Sub
    ''' <summary>
    ''' Centres on the primary screen, e.g. width 1920 and form width 1000 give Left = 460.
    ''' </summary>
    Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    Private Sub Maximizar()
        ' Set the size of the window to fill the screen.
        Dim scrn As Screen = Screen.FromPoint(Me.Location)
        Me.Size = scrn.WorkingArea.Size

        ' Set the location so the window is aligned with
        ' the upper left corner of the screen.
        Me.Location = Point.Empty

        ' Make the window stay on top.
        Me.TopMost = True
        txtParametro1.Focus()
    End Sub
#End Region
#Region "ROWNUMBER DO datagridview"
    ''' <summary>
    ''' Paints a one-based row number in each row header, zero-padded to the digit count of
    ''' RowCount: with 120 rows, row index 4 shows "005".
    ''' </summary>
    Private Sub dgNFProcessos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgNFProcessos.RowPostPaint
        Try
            'Popula o RowHeadersCell do DataGridView.
            Dim rowNumber As String = (e.RowIndex + 1).ToString()
            'Preenche com uns 0's os números das linhas.
            While rowNumber.Length < Me.dgNFProcessos.RowCount.ToString().Length
                rowNumber = "0" + rowNumber
            End While
            ' Redimensiona o RowHeadersCell.
            Dim size As SizeF = e.Graphics.MeasureString(rowNumber, Me.Font)

            ' The header is only widened, never shrunk, to the text width plus 20 pixels so the
            ' number fits after the 15-pixel left offset.
            If dgNFProcessos.RowHeadersWidth < CInt(size.Width + 20) Then dgNFProcessos.RowHeadersWidth = CInt(size.Width + 20)
            'Centralizar o TEXTO no rowheader.
            Dim b As Brush = SystemBrushes.ControlText
            ' The vertical offset centres the text: (row height - text height) / 2 from the row's
            ' top.
            e.Graphics.DrawString(rowNumber, Me.Font, b, CSng(e.RowBounds.Location.X + 15), CSng(e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2)))
        Catch ex As Exception
            'NÃO MEXER NESTE CATCH, POIS O COMANDO ESTÁ ENCICLANDO E ESTÁ INCLUINDO UMA LINHA EM BRANCO NO FINAL DO DATAGRID
        End Try
    End Sub
#End Region
#Region "MOVER FORM SEM BARRA DE NAVEGAÇÃO"
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Records where inside the form the cursor grabbed it, e.g. cursor X 700 with form Left 500
    ''' gives mousex 200.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
#End Region

#Region "Carregamento de DATAGRID ao clicar"
    ''' <summary>
    ''' Clicks on the column header row (index -1), the row header column (index -1) or the new-row
    ''' placeholder are ignored.
    ''' </summary>
    Private Sub dgNFProcessos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgNFProcessos.CellClick

        If e.RowIndex >= 0 AndAlso Not dgNFProcessos.Rows(e.RowIndex).IsNewRow Then
            If e.ColumnIndex < 0 Then Exit Sub
            ' qRowSelecionada, sCaminProt and dsDadosDocumento are what the caller reads after the
            ' double click hides the form.
            qRowSelecionada = e.RowIndex
            sCaminProt = dgNFProcessos.Rows(e.RowIndex).Cells("CaminProt").Value.ToString
            Dim doc As String = dgNFProcessos.Rows(e.RowIndex).Cells("Doc1").Value.ToString
            _ObterDadosDocumento = New Vendas.BLL.ObterDadosDocumentoBo
            Try
                ' The document is fetched with the same date range as the grid; if this throws,
                ' dsDadosDocumento keeps its earlier value.
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dtInicio1.Value, dtFim1.Value, doc, "", "VENDA", "", True, 0, False, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Fatura, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.TODAS, 0)
            Catch ex As Exception

            End Try
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Expects usuario, DadosEmpresaLogada and dtConfigGeral to be set before showing, as all three
    ''' are used here without checks.
    ''' </summary>
    Private Sub frmConsultaNFCe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Turns off the cross-thread check for every control in the process, not just this form.
        CheckForIllegalCrossThreadCalls = False
        dv = New DataView(dtConfigGeral)
        fade_in()
        Maximizar()
        lblUsuario.Text = lblUsuario.Text & usuario.NUsuario.ToString
        ' Period starts as the whole current month: first day from PrimeiroDiaMes, last day from
        ' UltimoDiaMes of that first day.
        dtInicio1.Value = FormatDateTime((PrimeiroDiaMes(Now)), DateFormat.ShortDate)
        dtFim1.Value = FormatDateTime((UltimoDiaMes(dtInicio1.Value)), DateFormat.ShortDate)

        PFormataGridViewP()
        VerificaGrid()
        Dim ver As Version = My.Application.Info.Version
        lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

        ver = Nothing
        ' optDoc is checked before the first query so Relaciona searches by document.
        optDoc.Checked = True
        Relaciona()
        filtro = "CHAVE = 610"
        dv.RowFilter = filtro
        ' Key 610 stored as "3.10" keeps 3.10; any other stored value, e.g. "4.00" or "4", becomes
        ' "4.00".
        If dv.Count > 0 Then
            versaoEmissaoNFe = dv.Item(0).Row.Item("Dados").ToString
            Select Case versaoEmissaoNFe
                Case "3.10"
                    versaoEmissaoNFe = "3.10"
                Case Else
                    versaoEmissaoNFe = "4.00"
            End Select
        Else
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                ' When the key is missing it is inserted with "3.10", then the configuration is
                ' reloaded so dv sees the new key.
                Dim Incluiu As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(610, "VERSÃO PADRÃO NFE", "3.10", False)
                If Not Incluiu Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 610", "VERSÃO PADRÃO NFE" & vbNewLine & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    Dim _ObterValorChaveConfigBo1 As New Key.BLL.ObterValorChaveConfigBo
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _ObterValorChaveConfigBo1.ObterDadosChave("", "")
                    _ObterValorChaveConfigBo1 = Nothing
                    GC.Collect()
                    dv = New DataView(dtConfigGeral)
                    versaoEmissaoNFe = "3.10"
                End If
            Catch ex As IncluirKey_SysExceptions
                versaoEmissaoNFe = "3.10"
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If
        ' Starts the one-shot timer that later drops TopMost and focuses the search box.
        Timer1.Enabled = True
    End Sub
    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub
    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
#Region "Carrega Totais da Tela - Faturas Individuais Centrais - Aluguel Celular "
    Private Sub dtInicio1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInicio1.KeyDown
        If e.KeyCode = Keys.Enter Then Me.dtFim1.Focus()
    End Sub
    Private Sub dtFim1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtFim1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtParametro1.Focus()
            txtParametro1.SelectAll()
        End If
    End Sub
    Private Sub dtFim1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFim1.Leave
        ' Enter on dtInicio1 moves focus to dtFim1, which fires this Leave and reruns the query
        ' with the new start date.
        Relaciona()
    End Sub
    Private Sub dtInicio1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInicio1.Leave
        Relaciona()
    End Sub
#End Region

    ''' <summary>
    ''' Writes 2 to configuration key 608 and reloads dtConfigGeral and dv; if the write fails it
    ''' throws before the reload, so the old view stays.
    ''' </summary>
    Private Sub optZeus_Click(sender As Object, e As EventArgs)
        Dim _AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo
        Dim existeCaixeiro As Boolean
        existeCaixeiro = _AlterarValorKey_SysBo.AlterarValorKey_Sys(2, 608)
        If Not existeCaixeiro Then
            Throw New System.Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
        _ObterValorChaveConfigBo = Nothing
        _AlterarValorKey_SysBo = Nothing
        GC.Collect()
        dv = New DataView(dtConfigGeral)
        _AlterarValorKey_SysBo = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Key 61 sets the minimum length before searching: with "3", typing "ab" does nothing, "abc"
    ''' searches, and clearing the box searches again. Without the key the minimum is 0, so every
    ''' change searches.
    ''' </summary>
    Private Sub txtParametro1_TextChanged(sender As Object, e As EventArgs) Handles txtParametro1.TextChanged
        Try
            Dim NRCAMPOCONSULTACLIENTE As Integer = 0
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro
            If dv.Count > 0 Then NRCAMPOCONSULTACLIENTE = dv.Item(0).Row.Item("Dados").ToString
            If txtParametro1.Text.Trim.Length >= NRCAMPOCONSULTACLIENTE OrElse txtParametro1.Text.Trim.Length = 0 Then Relaciona()
        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Faturas", _
                              String.Concat("Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : ", vbNewLine & txtParametro1.Text.Trim, vbNewLine & "Se o problema persistir.", vbNewLine, "Informe ao Suporte."), 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Down arrow in either search box moves focus to the grid's first cell, but only when there
    ''' are rows to land on.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro1.KeyDown, txtNVend_.KeyDown
        If e.KeyCode = Keys.Down AndAlso dgNFProcessos.Rows.Count > 0 Then
            dgNFProcessos.CurrentCell = dgNFProcessos.Rows(0).Cells(0)
            dgNFProcessos.Focus()
        End If
    End Sub

    'Procedimento para priorizar a pesquisa principal
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.TopMost = False
        txtParametro1.Focus()
    End Sub

    ''' <summary>
    ''' Same length rule as txtParametro1, read from key 61, but measured on the seller number box.
    ''' </summary>
    Private Sub txtNVend__TextChanged(sender As Object, e As EventArgs) Handles txtNVend_.TextChanged
        Try
            Dim NRCAMPOCONSULTACLIENTE As Integer = 0
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro
            If dv.Count > 0 Then NRCAMPOCONSULTACLIENTE = dv.Item(0).Row.Item("Dados").ToString
            If txtNVend_.Text.Trim.Length >= NRCAMPOCONSULTACLIENTE OrElse txtNVend_.Text.Trim.Length = 0 Then Relaciona()
        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Faturas", _
                              String.Concat("Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : ", vbNewLine & txtParametro1.Text.Trim, vbNewLine & "Se o problema persistir.", vbNewLine, "Informe ao Suporte."), 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub optUninfe_Click(sender As Object, e As EventArgs)
        Dim _AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo
        Dim existeCaixeiro As Boolean
        ' Same as optZeus_Click but writes 1 to key 608.
        existeCaixeiro = _AlterarValorKey_SysBo.AlterarValorKey_Sys(1, 608) 'MUDA PARA NO CASO 1 SER USADO O UNINFE
        If Not existeCaixeiro Then
            Throw New System.Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
        _ObterValorChaveConfigBo = Nothing
        _AlterarValorKey_SysBo = Nothing
        GC.Collect()
        dv = New DataView(dtConfigGeral)
        _AlterarValorKey_SysBo = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Changing the search mode does not requery; the new mode applies on the next text change or
    ''' date Leave. Selecting all lets the next keystroke replace the old text.
    ''' </summary>
    Private Sub optNCli_Click(sender As Object, e As EventArgs) Handles optNCli.Click, optCCli.Click, optDoc.Click
        txtParametro1.Focus()
        txtParametro1.SelectAll()
    End Sub

    Private Sub dgNFProcessos_DoubleClick(sender As Object, e As EventArgs) Handles dgNFProcessos.DoubleClick
        ' Hides rather than closes, so the instance and its public selection fields stay readable
        ' by whoever showed the form.
        Me.Hide()

    End Sub

    Private Sub dgNFProcessos_CellBorderStyleChanged(sender As Object, e As EventArgs) Handles dgNFProcessos.CellBorderStyleChanged

    End Sub
End Class
