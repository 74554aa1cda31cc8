' Summarises and drives a grid of electronic fiscal documents. Each row carries status flags
' (ciencia, confirma_operacao, desconhecimento, operacao_nao_realisada, Download, nuvem,
' minhasnotas), and the form counts them into status labels, numbers and styles the rows, and
' highlights search matches. Loading formats the grid, sets the date range to the current month
' and then calls VerificaDadosDataGrid, which finishes by calling Contadores. Filter checkboxes
' store their state in form fields and reload through Relaciona. Option and checkbox handlers
' gated by the Permis03 flag in the first row of permissaoUsuario write values to numbered
' configuration keys through AlterarValorKey_SysBo; key 61 in dtConfigGeral sets the minimum text
' length for both searches.
Imports Key.BLL
Imports System.Runtime.InteropServices
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Solar
Imports Key.LOG
Imports Solar.Core
Imports System.Data.SqlClient
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports Key.Entidades
Imports Loguin.BLL
Imports DFe.Classes
Imports DFe.Classes.Entidades
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports View.Compras
Imports System.Windows.Forms
Imports View.DevExpress
Imports System.Data.OleDb
Partial Public Class frmDFe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes every status label from the rows now in gridNF, so call it after any change to
    ''' the grid's contents. A row is counted in each category whose flag is true, so one row can
    ''' raise several labels. For example, a row with ciencia and Download true adds 1 to Ciência
    ''' and 1 to Download, but not to Sem Manifesto.
    ''' </summary>
    Private Sub Contadores()
        Dim SemManifesto As Integer = 0
        Dim Download As Integer = 0
        Dim Upload As Integer = 0
        Dim Ciencia As Integer = 0
        Dim Confirmacao As Integer = 0
        Dim Desconhecimento As Integer = 0
        Dim NaoRealizada As Integer = 0
        Dim EmissaoPropria As Integer = 0

        ' The labels are written once before the loop so that an empty grid still shows zero.
        ' Inside the loop each label is rewritten on every increment, so after the last row it
        ' holds the final total.
        lblSemManifesto.Text = "Sem Manifesto " & SemManifesto
        lblDownload.Text = "Download " & Download
        lblUpload.Text = "Upload " & Upload
        lblCiencia.Text = "Ciência " & Ciencia
        lblConfirmacao.Text = "Confirmação " & Confirmacao
        lblDesconhecimento.Text = "Desconhecimento " & Desconhecimento
        lblNaoRealizada.Text = "Não Realizada " & NaoRealizada
        lblEmissaoPropria.Text = "De Emissão Própria " & EmissaoPropria

        For i = 0 To gridNF.RowCount - 1
            ' The nested checks count a row as Sem Manifesto only when all four manifest columns
            ' are false. Any one of ciência, confirmação, não realizada or desconhecimento being
            ' true keeps the row out of this count.
            If Not CBool(gridNF.Rows(i).Cells("ciencia").Value) Then
                If Not CBool(gridNF.Rows(i).Cells("confirma_operacao").Value) Then
                    If Not CBool(gridNF.Rows(i).Cells("operacao_nao_realisada").Value) Then
                        If Not CBool(gridNF.Rows(i).Cells("desconhecimento").Value) Then
                            SemManifesto = SemManifesto + 1
                            lblSemManifesto.Text = "Sem Manifesto " & SemManifesto
                        End If
                    End If
                End If
            End If
            If CBool(gridNF.Rows(i).Cells("Download").Value) Then
                Download = Download + 1
                lblDownload.Text = "Download " & Download
            End If
            If CBool(gridNF.Rows(i).Cells("nuvem").Value) Then
                Upload = Upload + 1
                lblUpload.Text = "Upload " & Upload
            End If
            If CBool(gridNF.Rows(i).Cells("ciencia").Value) Then
                Ciencia = Ciencia + 1
                lblCiencia.Text = "Ciência " & Ciencia
            End If
            If CBool(gridNF.Rows(i).Cells("confirma_operacao").Value) Then
                Confirmacao = Confirmacao + 1
                lblConfirmacao.Text = "Confirmação " & Confirmacao
            End If
            If CBool(gridNF.Rows(i).Cells("desconhecimento").Value) Then
                Desconhecimento = Desconhecimento + 1
                lblDesconhecimento.Text = "Desconhecimento " & Desconhecimento
            End If
            If CBool(gridNF.Rows(i).Cells("operacao_nao_realisada").Value) Then
                NaoRealizada = NaoRealizada + 1
                lblNaoRealizada.Text = "Não Realizada " & NaoRealizada
            End If
            If CBool(gridNF.Rows(i).Cells("minhasnotas").Value) Then
                EmissaoPropria = EmissaoPropria + 1
                lblEmissaoPropria.Text = "De Emissão Própria " & EmissaoPropria
            End If
        Next

    End Sub
    ''' <summary>
    ''' Draws a 1-based row number in each row header. It is padded with leading zeros to the digit
    ''' count of RowCount, so with 120 rows the fifth row shows "005". The header is widened to the
    ''' text width plus 20 when needed and is never narrowed. The text is drawn 15 pixels from the
    ''' row's left edge and centred vertically. Any exception is swallowed, so a painting error does
    ''' not interrupt the grid.
    ''' </summary>
    Private Sub gridNF_RowPostPaint(ByVal sender As Object, _
    ByVal e As DataGridViewRowPostPaintEventArgs) Handles gridNF.RowPostPaint
        Try
            Dim strRowNumber As String = _
                (e.RowIndex + 1).ToString()
            ' Compares digit counts, not values. A grid of 9 rows needs no padding, while a grid
            ' of 10 rows turns row index 0 into "01".
            While strRowNumber.Length < gridNF.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)


            If gridNF.RowHeadersWidth < CInt(size.Width + 20) Then
                gridNF.RowHeadersWidth = CInt(size.Width + 20)
            End If

            Dim b As Brush = SystemBrushes.ControlText

            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Refreshes the empty-state message, the enabled state of the save button and the result label
    ''' from the grid's row count. On a non-empty grid it then colours the cSitNFe cell Firebrick
    ''' for situations 2 and 3. Contadores runs in both branches, so the counters are always
    ''' refreshed, including the case where they reset to zero.
    ''' </summary>
    Public Sub VerificaDadosDataGrid()

        lblResult.Text = "Registros Encontrados : 0"

        If gridNF.RowCount = 0 Then
            lblMensagem.Visible = True
            btnGravar.Enabled = False
        Else
            lblMensagem.Visible = False
            btnGravar.Enabled = True
            lblResult.Text = " Encontrados : " & gridNF.RowCount
            Try
                For i = 0 To gridNF.RowCount - 1
                    Dim chNFe As String = gridNF.Rows(i).Cells("chNFe").Value.ToString
                    ' Val yields 0 for text that does not start with a number, and such rows fall
                    ' outside the coloured cases. A null cell makes ToString throw. The
                    ' surrounding Try then ends the loop early without error, and the remaining
                    ' rows keep their default colour.
                    Dim cSitNFe As Integer = Val(gridNF.Rows(i).Cells("cSitNFe").Value.ToString)
                    Select Case cSitNFe
                        Case 2, 3
                            gridNF.Rows(i).Cells("cSitNFe").Style.ForeColor = Color.Firebrick
                    End Select
                Next
            Catch ex As Exception

            End Try
        End If
        Contadores()
    End Sub
    ''' <summary>
    ''' Sets the header, cell, alternating-row and row-header styles of gridNF. AutoGenerateColumns
    ''' is turned off so that binding a data source does not add columns beyond those already
    ''' defined on the grid. This matters for the named cells that the other methods read.
    ''' </summary>
    Public Sub PFormataGridView()
        With gridNF
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            ' GridColor was already set above. This later assignment is the one that stays in
            ' effect.
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub
    Private Sub gridNF_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles gridNF.CellFormatting

    End Sub

    ''' <summary>
    ''' Prepares the tray menu with the update and exit items and keeps the tray icon hidden. It
    ''' then calls PreparaTudo, fades the form in, maximises it and styles the grid.
    ''' </summary>
    Private Sub frmDFe_Load(sender As Object, e As EventArgs)
        Dim cm As New ContextMenu
        cm.MenuItems.Add(Me.Atualizar_Sistema)
        cm.MenuItems.Add(Me.sai_app)
        Me.NotifyIcon1.ContextMenu = cm
        Me.NotifyIcon1.Icon = Nothing
        Me.NotifyIcon1.Visible = False

        PreparaTudo()


        Control.CheckForIllegalCrossThreadCalls = False

        fade_in()

        Maximizar()

        Control.CheckForIllegalCrossThreadCalls = False

        PFormataGridView()
        ' The end date is derived from the start date, so the start must be set first. Run at any
        ' point in a month, the range spans from its first day to its last.
        dtInicio.Value = FormatDateTime(ExtencaoSolar.PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        dtFim.Value = FormatDateTime(ExtencaoSolar.UltimoDiaMes(dtInicio.Value), DateFormat.ShortDate)

        ' Runs on the grid as it stands after PreparaTudo, so the labels and the save button match
        ' whatever rows are present at startup.
        VerificaDadosDataGrid()

    End Sub

    ''' <summary>
    ''' Hides the tray icon before exiting so that it does not linger in the notification area.
    ''' Errors during shutdown are ignored.
    ''' </summary>
    Sub sai_app_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.NotifyIcon1.Icon = Nothing
            Me.NotifyIcon1.Visible = False
            Application.Exit()
            Me.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reuses the tray-icon click path, so choosing this menu item restores the window exactly as
    ''' clicking the icon does.
    ''' </summary>
    Sub Atualizar_Sistema_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NotifyIcon1_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Writes 2 to key 608 and throws when the write reports failure. It then reloads dtConfigGeral
    ''' through ObterDadosChave and rebuilds dv over it, so that later lookups see the new value.
    ''' </summary>
    Private Sub optZeus_Click(sender As Object, e As EventArgs) Handles optZeus.Click
        Dim AlterarChave As AlterarValorKey_SysBo
        AlterarChave = New AlterarValorKey_SysBo()
        Dim retorno As Boolean = AlterarChave.AlterarValorKey_Sys(2, 608)
        If Not retorno Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _ObterValorChaveConfigBo As ObterValorChaveConfigBo
        _ObterValorChaveConfigBo = New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")

        _ObterValorChaveConfigBo = Nothing

        AlterarChave = Nothing
        GC.Collect()

        dv = New DataView(dtConfigGeral)

        AlterarChave = Nothing
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Same sequence as optZeus_Click, but writes 1 to key 608.
    ''' </summary>
    Private Sub optUninfe_Click(sender As Object, e As EventArgs) Handles optUninfe.Click
        Dim AlterarChave As AlterarValorKey_SysBo
        AlterarChave = New AlterarValorKey_SysBo()
        Dim retorno As Boolean = AlterarChave.AlterarValorKey_Sys(1, 608)
        If Not retorno Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _ObterValorChaveConfigBo As ObterValorChaveConfigBo
        _ObterValorChaveConfigBo = New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")

        _ObterValorChaveConfigBo = Nothing

        AlterarChave = Nothing
        GC.Collect()

        dv = New DataView(dtConfigGeral)

        AlterarChave = Nothing
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Clearing toOculto makes the next close ask for confirmation in frmMDe_FormClosing. Enabling
    ''' tm1 arranges a single focus move to btnConverter after the window is shown again.
    ''' </summary>
    Private Sub NotifyIcon1_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        toOculto = False
        Me.Show()
        Maximizar()
        tm1.Enabled = True

        Me.NotifyIcon1.Icon = Nothing
        Me.NotifyIcon1.Visible = False
    End Sub

    ''' <summary>
    ''' Switches the manifest, upload and download buttons back to their "tudo" mode and clears the
    ''' key box before checking permission, so these resets happen even when access is refused. Only
    ''' an explicit No in the confirmation cancels; any other dialog result goes on to AlterarNSU
    ''' and then shows the last internal NSU padded through ZeroFill to 15 characters.
    ''' </summary>
    Private Sub btnAlterarNSu_Click(sender As Object, e As EventArgs) Handles btnAlterarNSu.Click
        btnManifestar.Text = "Manifestar Tudo"
        btnnUpLoad.Text = "Upload de Tudo"
        btDownload.Text = "Download de Tudo"

        btnManifestar.Tag = "tudo"
        btnnUpLoad.Tag = "tudo"
        btDownload.Tag = "tudo"
        txtChaveNFe.Text = ""

        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", _
                  "Usuário sem níveis de permissões para completar a autenticação !!!", _
                  6)
            frmModalGlobal.ShowDialog()
            Me.Label7.Text = ""
        Else
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", _
                                                 "Deseja REALMENTE Alterar este Registro ?", _
                                                 5)
            frmModalGlobal.ShowDialog()
            Dim frmModalGlobalResult As DialogResult = frmModalGlobal.DialogResult
            Select Case frmModalGlobalResult
                Case DialogResult.No
                    Me.Select()
                    Me.Label7.Text = ""
                    Exit Sub
            End Select
            AlterarNSU()
            txtUltimoNSU.Text = ExtencaoSolar.ZeroFill(ObterUltimoNSUInterno.ToString, 15)
        End If
    End Sub

    ''' <summary>
    ''' Disables itself, releases _FiscalMDe and puts the three action buttons back in "tudo" mode.
    ''' It sets linhaSelecionada to 9999 before ObterMaxNSU runs.
    ''' </summary>
    Private Sub btnConverter_Click(sender As Object, e As EventArgs) Handles btnConverter.Click
        btnConverter.Enabled = False
        Try
            _FiscalMDe = Nothing
            GC.Collect()
        Catch ex As Exception

        End Try
        btnManifestar.Text = "Manifestar Tudo"
        btnnUpLoad.Text = "Upload de Tudo"
        btDownload.Text = "Download de Tudo"

        btnManifestar.Tag = "tudo"
        btnnUpLoad.Tag = "tudo"
        btDownload.Tag = "tudo"


        linhaSelecionada = 9999
        ObterMaxNSU()


    End Sub

    ''' <summary>
    ''' Stops itself on the first tick, so each time the timer is enabled it moves focus to
    ''' btnConverter exactly once.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        tm1.Stop()

        btnConverter.Focus()

    End Sub

    ''' <summary>
    ''' With Permis03, writes 1 to key 594 when the box is checked and 0 when it is cleared. A
    ''' failed write is reported in a dialog rather than thrown. The Finally block releases
    ''' _AlterarChaveKeySys whether or not the write succeeds.
    ''' </summary>
    Private Sub chkIniciarLoguin_Click(sender As Object, e As EventArgs) Handles chkIniciarLoguin.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", _
                  "Usuário sem níveis de permissões para completar a autenticação !!!", _
                  6)
            frmModalGlobal.ShowDialog()
            Me.Label7.Text = ""
        Else
            If chkIniciarLoguin.Checked = True Then

                _AlterarChaveKeySys = New AlterarValorKey_SysBo
                Try
                    Dim alterado = _AlterarChaveKeySys.AlterarValorKey_Sys(1, 594)
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                                                     ex.Message, _
                                                     2)
                    frmModalGlobal.ShowDialog()

                Finally

                    _AlterarChaveKeySys = Nothing
                    GC.Collect()
                End Try
            Else
                _AlterarChaveKeySys = New AlterarValorKey_SysBo
                Try
                    Dim alterado = _AlterarChaveKeySys.AlterarValorKey_Sys(0, 594)
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                                                         ex.Message, _
                                                         2)
                    frmModalGlobal.ShowDialog()

                Finally

                    _AlterarChaveKeySys = Nothing
                    GC.Collect()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes 0 to key 593 whatever the checkbox state is. Key 593 is also written by
    ''' optNaoRealizada (4) and optConfirmacao (3), so the most recent of these three clicks decides
    ''' its stored value.
    ''' </summary>
    Private Sub chkCadastrarFornecedor_Click(sender As Object, e As EventArgs) Handles chkCadastrarFornecedor.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", _
                  "Usuário sem níveis de permissões para completar a autenticação !!!", _
                  6)
            frmModalGlobal.ShowDialog()
        Else
            _AlterarChaveKeySys = New AlterarValorKey_SysBo
            Try
                Dim alterado = _AlterarChaveKeySys.AlterarValorKey_Sys(0, 593)
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                                                     ex.Message, _
                                                     2)
                frmModalGlobal.ShowDialog()

            Finally

                _AlterarChaveKeySys = Nothing
                GC.Collect()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Stores the minutes value in key 595 only when it is above zero. With zero minutes nothing is
    ''' written and the checkbox is forced back to unchecked.
    ''' </summary>
    Private Sub ChromeCheckbox1_Click(sender As Object, e As EventArgs) Handles chkProcessarDenovo.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", _
                  "Usuário sem níveis de permissões para completar a autenticação !!!", _
                  6)
            frmModalGlobal.ShowDialog()
        Else
            If nmMinutos.Value > 0 Then


                _AlterarChaveKeySys = New AlterarValorKey_SysBo
                Try
                    Dim alterado = _AlterarChaveKeySys.AlterarValorKey_Sys(nmMinutos.Value, 595)
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                                                         ex.Message, _
                                                         2)
                    frmModalGlobal.ShowDialog()

                Finally

                    _AlterarChaveKeySys = Nothing
                    GC.Collect()
                End Try
            Else
                If chkProcessarDenovo.Checked = True Then
                    chkProcessarDenovo.Checked = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only mirrors the minutes value onto the checkbox: any value above zero checks it and zero
    ''' clears it. Key 595 itself is written in the checkbox's click handler.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles nmMinutos.ValueChanged
        If Val(nmMinutos.Value) > 0 Then
            chkProcessarDenovo.Checked = True
        Else
            chkProcessarDenovo.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' When toOculto is false the user must confirm, and No cancels the close. Otherwise, and
    ''' whenever toOculto is true, the tray icon is hidden and the form is disposed without asking.
    ''' </summary>
    Private Sub frmMDe_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If toOculto = False Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", _
                                               "Vai mesmo fechar este módulo ?", _
                                               5)
            frmModalGlobal.ShowDialog()
            Dim frmModalGlobalResult As DialogResult = frmModalGlobal.DialogResult
            Select Case frmModalGlobalResult
                Case DialogResult.No
                    e.Cancel = True
                    Me.Select()
                    Exit Sub
            End Select
            Me.NotifyIcon1.Icon = Nothing
            Me.NotifyIcon1.Visible = False
            Me.Dispose()
            GC.Collect()
            e.Cancel = False
        Else

            Me.NotifyIcon1.Icon = Nothing
            Me.NotifyIcon1.Visible = False
            Me.Dispose()
            GC.Collect()
            e.Cancel = False
        End If

    End Sub

    ''' <summary>
    ''' Enter moves focus along the filter fields, from dtInicio to dtFim and then to txtParametro.
    ''' </summary>
    Private Sub dtInicio_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If
    End Sub

    Private Sub dtFim_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtParametro.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A non-empty key in txtChaveNFe is first handled by SolarUIButtonRodape3_Click. The search
    ''' then reloads through Relaciona only when the typed text reaches the minimum length from
    ''' config key 61, or when the box is empty. With a minimum of 3, "ab" does nothing, while "abc"
    ''' and an emptied box both reload. When key 61 is absent the minimum is 0, so every change
    ''' reloads. Text in Dados that cannot convert to Integer throws, and the error is reported in
    ''' the dialog below.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try


            If txtChaveNFe.Text.Trim <> "" Then
                SolarUIButtonRodape3_Click(Nothing, Nothing)
            End If
            Dim QtdeTextoBuscar As Integer = 0
            Dim filtro = "CHAVE = 61"
            Dim _dv = New DataView(dtConfigGeral)
            _dv.RowFilter = filtro
            If _dv.Count > 0 Then
                QtdeTextoBuscar = _dv.Item(0).Row.Item("Dados").ToString
            End If

            If txtParametro.Text.Trim.Length >= QtdeTextoBuscar OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona("")
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de seus DF-e's", _
                                             "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & _
                                             txtParametro.Text.Trim & vbNewLine & _
                                             "Se o problema persistir." & vbNewLine & _
                                             "Informe ao Suporte.", _
                                             6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Each filter checkbox copies its state into a form field and reloads through Relaciona. The
    ''' field, not the control, carries the filter from here on.
    ''' </summary>
    Private Sub chkCiencia_Click(sender As Object, e As EventArgs) Handles chkCiencia.Click
        If chkCiencia.Checked = True Then
            _mchkCiencia = True
        Else
            _mchkCiencia = False
        End If
        Relaciona("")

    End Sub

    ''' <summary>
    ''' Same pattern, storing the state of the own-issue filter in _minhasnotasd.
    ''' </summary>
    Private Sub chkMinhas_Click(sender As Object, e As EventArgs) Handles chkMinhas.Click
        If chkMinhas.Checked = True Then
            _minhasnotasd = True
        Else
            _minhasnotasd = False
        End If
        Relaciona("")
    End Sub

    ''' <summary>
    ''' Same pattern, for the upload filter flag _mchkUpload.
    ''' </summary>
    Private Sub chkUpload_Click(sender As Object, e As EventArgs) Handles chkUpload.Click
        If chkUpload.Checked = True Then
            _mchkUpload = True
        Else
            _mchkUpload = False
        End If
        Relaciona("")
    End Sub

    Private Sub chkDownload_Click(sender As Object, e As EventArgs) Handles chkDownload.Click
        If chkDownload.Checked = True Then
            _mchkDownload = True
        Else
            _mchkDownload = False
        End If
        Relaciona("")
    End Sub

    Private Sub chkConfirmacao_Click(sender As Object, e As EventArgs) Handles chkConfirmacao.Click
        If chkConfirmacao.Checked = True Then
            _mchkConfirmacao = True
        Else
            _mchkConfirmacao = False
        End If
        Relaciona("")
    End Sub

    Private Sub chkdesconhecimento_Click(sender As Object, e As EventArgs) Handles chkdesconhecimento.Click
        If chkdesconhecimento.Checked = True Then
            _mchkdesconhecimento = True
        Else
            _mchkdesconhecimento = False
        End If
        Relaciona("")
    End Sub

    Private Sub chkNaoRealizada_Click(sender As Object, e As EventArgs) Handles chkNaoRealizada.Click
        If chkNaoRealizada.Checked = True Then
            _mchkNaoRealizada = True
        Else
            _mchkNaoRealizada = False
        End If
        Relaciona("")
    End Sub


    ''' <summary>
    ''' Leaving the end date reloads with the new range, because the date pickers have no reload of
    ''' their own on change.
    ''' </summary>
    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave
        Relaciona("")
    End Sub

    ''' <summary>
    ''' Requires Permis02. verifiqueicadastradas stays false while VerificaseAChaveJaestaCadastrada
    ''' runs, and is set to true only once dvJaCadastradas has been rebuilt unfiltered over
    ''' dtJaCadastradas. The view must exist before Gravar_Dados runs.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click

        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", _
                  "Usuário sem níveis de permissões para completar a autenticação !!!", _
                  6)
            frmModalGlobal.ShowDialog()
            Me.Label7.Text = ""
        Else
            verifiqueicadastradas = False
            VerificaseAChaveJaestaCadastrada()
            dvJaCadastradas = New DataView(dtJaCadastradas)
            dvJaCadastradas.RowFilter = ""
            verifiqueicadastradas = True
            Gravar_Dados()
            Label7.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Highlights, within the loaded rows, the first row whose nomedaColuna cell matches the search
    ''' text, ignoring case. Numeric text, as judged by isNumero, must match at the start of the
    ''' cell; other text may appear anywhere in it. The minimum length from key 61 applies here too,
    ''' but unlike the parameter box an empty box is not exempt. With a minimum of 0, empty text
    ''' matches the first row, because every string contains and starts with "". The loop stops at
    ''' the first match and scrolls that row to the top. Any error, such as a null cell, ends the
    ''' search silently.
    ''' </summary>
    Private Sub txtBuscarNoResultado_TextChanged(sender As Object, e As EventArgs) Handles txtBuscarNoResultado.TextChanged
        Try
            Dim QtdeTextoBuscar As Integer = 0
            Dim filtro = "CHAVE = 61"
            Dim _dv = New DataView(dtConfigGeral)
            _dv.RowFilter = filtro
            If _dv.Count > 0 Then
                QtdeTextoBuscar = _dv.Item(0).Row.Item("Dados").ToString
            End If

            If txtBuscarNoResultado.Text.Trim.Length >= QtdeTextoBuscar Then
                Me.gridNF.ClearSelection()
                For i = 0 To gridNF.Rows.Count - 1
                    Dim isNumero As Boolean = False
                    If ExtencaoSolar.isNumero(txtBuscarNoResultado.Text.Trim) > 0 Then
                        isNumero = True
                    End If
                    If isNumero = False Then
                        If gridNF.Rows(i).Cells(nomedaColuna).Value.ToString().ToUpper.Contains(txtBuscarNoResultado.Text.Trim.ToUpper) Then
                            gridNF.Rows(i).Selected = True
                            gridNF.FirstDisplayedScrollingRowIndex = i
                            gridNF.Rows(i).Cells(nomedaColuna).Style.BackColor = Color.Orange
                            gridNF.Rows(i).Cells(nomedaColuna).Style.ForeColor = Color.White
                            Exit For
                        End If
                    Else
                        If gridNF.Rows(i).Cells(nomedaColuna).Value.ToString().ToUpper.StartsWith(txtBuscarNoResultado.Text.Trim.ToUpper) Then
                            gridNF.Rows(i).Selected = True
                            gridNF.FirstDisplayedScrollingRowIndex = i
                            gridNF.Rows(i).Cells(nomedaColuna).Style.BackColor = Color.Orange
                            gridNF.Rows(i).Cells(nomedaColuna).Style.ForeColor = Color.White
                            Exit For
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes 4 to key 593, the same key written by chkCadastrarFornecedor and optConfirmacao.
    ''' </summary>
    Private Sub optNaoRealizada_Click(sender As Object, e As EventArgs) Handles optNaoRealizada.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", _
                  "Usuário sem níveis de permissões para completar a autenticação !!!", _
                  6)
            frmModalGlobal.ShowDialog()
            Me.Label7.Text = ""
        Else
            _AlterarChaveKeySys = New AlterarValorKey_SysBo
            Try
                Dim alterado = _AlterarChaveKeySys.AlterarValorKey_Sys(4, 593)
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                                                     ex.Message, _
                                                     2)
                frmModalGlobal.ShowDialog()

            Finally

                _AlterarChaveKeySys = Nothing
                GC.Collect()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes 3 to key 593. As in the other handlers, a failed write is shown in a dialog and the
    ''' business object is released in Finally.
    ''' </summary>
    Private Sub optConfirmacao_Click(sender As Object, e As EventArgs) Handles optConfirmacao.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", _
                  "Usuário sem níveis de permissões para completar a autenticação !!!", _
                  6)
            frmModalGlobal.ShowDialog()
            Me.Label7.Text = ""
        Else
            _AlterarChaveKeySys = New AlterarValorKey_SysBo
            Try
                Dim alterado = _AlterarChaveKeySys.AlterarValorKey_Sys(3, 593)
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                                                     ex.Message, _
                                                     2)
                frmModalGlobal.ShowDialog()

            Finally

                _AlterarChaveKeySys = Nothing
                GC.Collect()
            End Try
        End If
    End Sub

End Class
