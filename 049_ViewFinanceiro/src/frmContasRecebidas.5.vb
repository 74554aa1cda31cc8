' Lists received accounts in the dvDocumentos grid and lets the user filter, search, inspect and
' reverse them. Almost every filter control refreshes the grid by calling Relaciona(0), and
' passing a record ID to Relaciona loads a single record into dtRecebidas. Clicking a cell does
' one of three things: it loads that row's notes, it ticks the single row marked for reversal, or
' it reverses the ticked rows after a permission check and a confirmation. The totalmenteCarregado
' flag stays False until the load sequence has set its defaults, so the combo change handlers
' don't reload the list while it is still being set up. A checkbox drawn over the grid header sets
' every row's "estornar" cell at once.
#Region "Imports"
Imports VIew.Cadastros

Imports Key.LOG

Imports Solar.Core.FileIO
Imports Solar.Core

Imports RPT.Financeiro.Areceber_1
Imports RPT.Financeiro.Pagas_1
Imports RPT.Financeiro.Recebidas_1
Imports RPT.Financeiro.Recibo
Imports RPT.Financeiro.Investimentos_1

Imports Financeiro.BLL
Imports Compras.BLL
Imports GENERIC.BLL
Imports Cadastro.BLL

Imports Key.Notificacao.Entidades
Imports Key.Entidades

Imports Extencoes_Solar.Solar.Extencao

Imports System.IO.File
Imports Solar.Form.Base.form_base_one

#End Region

Partial Public Class frmContasRecebidas
    Inherits System.Windows.Forms.Form
#Region "Variaveis Privadas"

#End Region

#Region "Variaveis Publicas"

#End Region

#Region "Controles"

#End Region


#Region "Functions"

    ''' <summary>
    ''' Builds one chart row per month from the rows whose Doc is not empty, and stores the month
    ''' name with the total of Recebido for that month. The first row seen for a month triggers a
    ''' rescan of the whole table, and later rows of that month are skipped because their month
    ''' already exists in retorno. Example: Recebido values of 10 and 5 in one month and 3 in
    ''' another give two rows, valued 15,00 and 3,00.
    ''' </summary>
    Private Function TotalizandoDataTable(dt As DataTable) As dsRecebidas1.dtGraficoDataTable
        Dim retorno As New dsRecebidas1.dtGraficoDataTable
        Dim MOVNovo As DataRow

        ' dtGraficoTMP is replaced with a new empty table on each call; only retorno is returned.
        dtGraficoTMP = New dsRecebidas1.dtGraficoDataTable
        Dim TMPValor As Double = 0
        For Each dwo As DataRow In dt.Rows
            If dwo.Item("Doc").ToString <> "" Then
                Dim TMPMES = FormatDateTime(dwo.Item("DMov").ToString, DateFormat.ShortDate)
                ' Characters 3 and 4 hold the month only when the short date pattern is
                ' dd/MM/yyyy, so a different regional date format would pick the wrong digits.
                TMPMES = TMPMES.Substring(3, 2)
                TMPMES = TMPMES.MesLiteral()
                ' Checks whether this month already has a row, so each month is totalled only
                ' once.
                Dim ReY = DirectCast(retorno, DataTable).Select("mes = '" & TMPMES & "'")
                ' Se não tem o mesmo mes ira gerar
                If ReY.Length = 0 Then
                    For Each DWOON As DataRow In dt.Rows
                        If DWOON.Item("Doc").ToString <> "" Then
                            Dim TMPMES2 = FormatDateTime(DWOON.Item("DMov").ToString, DateFormat.ShortDate)
                            TMPMES2 = TMPMES2.Substring(3, 2)
                            TMPMES2 = TMPMES2.MesLiteral()
                            If TMPMES2 = TMPMES Then
                                ' FormatNumber returns a string rounded to two decimals, which is
                                ' converted back to Double, so each value is rounded before it is
                                ' added.
                                TMPValor += FormatNumber(DWOON.Item("Recebido").ToString, 2)
                            End If
                        End If
                    Next
                    MOVNovo = retorno.NewRow
                    MOVNovo("mes") = TMPMES
                    MOVNovo("valor") = FormatNumber(TMPValor, 2)
                    retorno.Rows.Add(MOVNovo)

                    retorno.AcceptChanges()
                    ' Resets the accumulator so the next month starts from zero.
                    TMPValor = 0
                End If
            End If
        Next

        Return retorno
    End Function

#End Region

#Region "Subs"
    ''' <summary>
    ''' Shared click logic for the grid, called from CellClick. Although e is optional, its RowIndex
    ''' is read at once, so a call without e raises an exception that the Catch below reports in an
    ''' error box. The pula argument is not read.
    ''' </summary>
    Public Sub ClicarNoGrid(Optional sender As Object = Nothing, Optional e As DataGridViewCellEventArgs = Nothing, Optional pula As Boolean = False)
        Try
            If e.RowIndex >= 0 AndAlso Not Me.dvDocumentos.Rows(e.RowIndex).IsNewRow Then
                If e.ColumnIndex >= 0 Then
                    Dim Obs As String = ""
                    ' Columns before index 16 are treated as data columns. Clicking one reloads
                    ' that record by its ID and shows Obs1 followed by Obs2, joined with no
                    ' separator.
                    If e.ColumnIndex < 16 Then

                        Relaciona(Val(dvDocumentos.Rows(e.RowIndex).Cells("ID").Value.ToString))
                        ' The notes are read from row 0 of dtRecebidas, so this relies on
                        ' Relaciona having filled it with the clicked record only.
                        If dtRecebidas.Rows.Count > 0 Then
                            If dtRecebidas.Rows(0).Item("Obs1").ToString.Trim <> "" Then
                                Obs = dtRecebidas.Rows(0).Item("Obs1").ToString.Trim
                            End If
                            If dtRecebidas.Rows(0).Item("Obs2").ToString.Trim <> "" Then
                                Obs += dtRecebidas.Rows(0).Item("Obs2").ToString.Trim
                            End If
                        End If
                        Me.txtObs.Text = Obs
                    Else
                        ' The estornar column allows only one ticked row here: ticking a row
                        ' clears every other row, while clicking a ticked row just unticks it.
                        If e.ColumnIndex = dvDocumentos.Columns("estornar").Index Then

                            Dim st As Boolean = CBool(Me.dvDocumentos.Rows(e.RowIndex).Cells("estornar").Value)
                            If st Then

                                Me.dvDocumentos.Rows(e.RowIndex).Cells("estornar").Value = False
                            Else
                                Me.dvDocumentos.Rows(e.RowIndex).Cells("estornar").Value = True
                                For i = 0 To dvDocumentos.RowCount - 1
                                    ' An empty ID is taken as the end of the real data, so the
                                    ' loop stops at the first such row.
                                    If Me.dvDocumentos.Rows(i).Cells("ID").Value.ToString <> "" Then
                                        If i = e.RowIndex Then
                                        Else
                                            Me.dvDocumentos.Rows(i).Cells("estornar").Value = False
                                        End If
                                    Else
                                        Exit For
                                    End If
                                Next
                            End If
                        End If

                        ' The reversal button requires Permis14 in the first row of
                        ' permissaoUsuario, then asks for confirmation before touching any data.
                        If e.ColumnIndex = Me.dvDocumentos.Columns("estornarb").Index Then
                            If Not CBool(permissaoUsuario.Rows(0).Item("Permis14")) Then

                                FrmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
                                FrmModalGlobal.ShowDialog()
                                Return
                            End If
                            FrmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Estornar este Registro ?", 5, 0, "", "", False, False, "")
                            FrmModalGlobal.ShowDialog()
                            Dim Respostacadastro As DialogResult = FrmModalGlobal.DialogResult

                            ' Only an explicit No cancels; any other dialog result goes on to
                            ' reverse the rows.
                            If Respostacadastro = Windows.Forms.DialogResult.No Then

                                Me.Select()
                                Exit Sub
                            End If


                            Dim resultado As Boolean
                            ' Every ticked row is reversed, including rows ticked through the
                            ' header checkbox, which can tick many rows at once.
                            For i = 0 To dvDocumentos.RowCount - 1
                                If Me.dvDocumentos.Rows(i).Cells("ID").Value.ToString <> "" Then
                                    If CBool(Me.dvDocumentos.Rows(i).Cells("estornar").Value) Then
                                        ' resultado is overwritten on each call, so the success
                                        ' message depends only on the last ticked row reversed.
                                        resultado = EstornarConta(i)
                                    End If
                                Else
                                    Exit For
                                End If
                            Next
                            If resultado Then
                                FrmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "O Registro(s) selecionado(s) foi(rão) Estornado(s) com Sucesso.", 0, 0, "", "", False, False, "")
                                FrmModalGlobal.ShowDialog()
                                ' Reloads the full list so the reversed rows show their new state.
                                Relaciona(0)
                            End If
                        End If
                    End If
                End If
            End If


        Catch ex As Exception

            FrmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            FrmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Runs on every cell click. For column 17 it syncs the header checkbox, then it records the
    ''' clicked column as the search column and forwards the click to ClicarNoGrid.
    ''' </summary>
    Private Sub dvDocumentos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvDocumentos.CellClick
        If e.RowIndex >= 0 AndAlso Not Me.dvDocumentos.Rows(e.RowIndex).IsNewRow Then
            If e.ColumnIndex >= 0 Then
                Try
                    If e.RowIndex >= 0 Then
                        If e.ColumnIndex = 17 Then
                            Dim isChecked As Boolean = True

                            For Each row As DataGridViewRow In Me.dvDocumentos.Rows
                                ' EditedFormattedValue is read because the value the user just
                                ' clicked has not been committed yet, while Value would still hold
                                ' the old state.
                                If Convert.ToBoolean(row.Cells("estornar").EditedFormattedValue) = False Then
                                    isChecked = False
                                    Exit For
                                End If
                            Next

                            ' The header box is ticked only when every row is ticked; one unticked
                            ' row clears it.
                            headerCheckBox.Checked = isChecked

                        End If
                    End If

                    ' campoFiltroRetorno1 is the column that SolarTextBox1_TextChanged searches,
                    ' so the watermark names that column's header.
                    Me.campoFiltroRetorno1 = e.ColumnIndex
                    SolarTextBox1.WaterMarkText = "Buscar no Resultato por " & Me.dvDocumentos.Columns(campoFiltroRetorno1).HeaderText
                    ClicarNoGrid(sender, e, False)
                Catch ex As Exception

                    FrmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                    FrmModalGlobal.ShowDialog()
                End Try
            End If

        End If
    End Sub


    ''' <summary>
    ''' Applies the grid's fonts, colours and row heights. With AutoGenerateColumns off, the grid
    ''' shows only its designed columns when data is bound.
    ''' </summary>
    Private Sub PFormataGridView()
        With dvDocumentos
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            With .RowTemplate
                .Height = 35
                .MinimumHeight = 33
            End With

            ' GridColor is set again further down, and the later value, Silver, is the one that
            ' stays.
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With

    End Sub


    ''' <summary>
    ''' Shows either the "no records" message or the row count, then fills the total boxes from the
    ''' SomaColuna fields. txtVH receives the advance amount, txtVC the overdue amount and txtVA the
    ''' on-time amount.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dvDocumentos.RowCount = 0 Then
            Me.lblMensagem.Visible = True
            Me.lblResult.Visible = False
            Me.lblResult.Text = "Registros Encontrados : 0"
        Else
            Me.lblMensagem.Visible = False
            Me.lblResult.Visible = True
            Me.lblResult.Text = "Registros Encontrados : " & dvDocumentos.RowCount
        End If
        ' Each box is cleared first; any sum that is zero or negative is then shown as 0,00.
        txtTotal.Text = "0,00"
        txtRecebido.Text = "0,00"
        txtVA.Text = "0,00"
        txtVC.Text = "0,00"
        txtVH.Text = "0,00"

        If SomaColunaValor > 0 Then
            txtTotal.Text = FormatNumber(SomaColunaValor, 2)
        Else
            txtTotal.Text = FormatNumber(0, 2)
        End If
        If SomaColunaRecebido > 0 Then
            txtRecebido.Text = FormatNumber(SomaColunaRecebido, 2)
        Else
            txtRecebido.Text = FormatNumber(0, 2)
        End If
        If SomaColunaValoAntecipado > 0 Then
            txtVH.Text = FormatNumber(SomaColunaValoAntecipado, 2)
        Else
            txtVH.Text = FormatNumber(0, 2)
        End If
        If SomaColunaValorAtraso > 0 Then
            txtVC.Text = FormatNumber(SomaColunaValorAtraso, 2)
        Else
            txtVC.Text = FormatNumber(0, 2)
        End If
        If SomaColunaValoremDia > 0 Then
            txtVA.Text = FormatNumber(SomaColunaValoremDia, 2)
        Else
            txtVA.Text = FormatNumber(0, 2)
        End If
    End Sub

    ''' <summary>
    ''' Draws each row's number in the row header.
    ''' </summary>
    Private Sub dvDocumentos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dvDocumentos.RowPostPaint
        'Coloca o número da Linha
        Try
            Dim stNumber As String = (e.RowIndex + 1).ToString()
            ' Pads the number with leading zeros to the digit count of RowCount, so with 120 rows,
            ' row 5 shows as 005.
            While stNumber.Length < dvDocumentos.RowCount.ToString().Length
                stNumber = "0" & stNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(stNumber, Me.Font)
            ' The header only ever grows, to the text width plus 20 pixels, so it never shrinks
            ' when there are fewer rows.
            If dvDocumentos.RowHeadersWidth < Val(size.Width + 20) Then
                dvDocumentos.RowHeadersWidth = Val(size.Width + 20)
            End If

            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(stNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)
        Catch ex As Exception

            FrmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            FrmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Places headerCheckBox over column 17's header, 90 pixels right of and 27 pixels above the
    ''' first data cell of that column, and hosts it inside the grid. Each call adds another Click
    ''' handler; the load event calls it once. Any exception is ignored, so the box may simply not
    ''' appear.
    ''' </summary>
    Public Sub CheckboxNoHeader()
        Try
            Dim point As Point = dvDocumentos.GetCellDisplayRectangle(0, -1, True).Location
            Dim atlPointHeader As Object = dvDocumentos.GetCellDisplayRectangle(17, 0, True).Location
            Dim atlPoint As Point = New Point(atlPointHeader.X + 90, atlPointHeader.Y - 27)
            headerCheckBox.Location = atlPoint
            headerCheckBox.BackColor = Color.SteelBlue
            headerCheckBox.Size = New Size(18, 18)
            AddHandler headerCheckBox.Click, New EventHandler(AddressOf HeaderCheckBox_Clicked)
            dvDocumentos.Controls.Add(headerCheckBox)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' EndEdit commits any pending cell edit first, so the loop's values are not overwritten by
    ''' that edit. Every row's estornar cell then takes the header's state.
    ''' </summary>
    Private Sub HeaderCheckBox_Clicked(sender As Object, e As EventArgs)
        dvDocumentos.EndEdit()

        For Each row As DataGridViewRow In Me.dvDocumentos.Rows
            Dim cell As DataGridViewCheckBoxCell = TryCast(row.Cells("estornar"), DataGridViewCheckBoxCell)
            cell.Value = headerCheckBox.Checked
        Next
    End Sub
#End Region

#Region "Eventos"

    ''' <summary>
    ''' The order of steps matters here. The combo defaults are set while totalmenteCarregado is
    ''' False, so their change handlers do not reload the list. One explicit Relaciona(0) then loads
    ''' the data, and only after that is the flag raised and the header checkbox placed.
    ''' </summary>
    Private Sub frmContasRecebidas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ChecarPermissaoUsuarioModulo()

        ' dv is a form-level view over dtConfigGeral; the TextChanged handlers below build their
        ' own local views instead.
        dv = New DataView(dtConfigGeral)
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim vers As Version = My.Application.Info.Version    'ele pega a versao armazenada em Assemblyinfo
            ' The label adds the logged-in company's details when it can; if reading them fails,
            ' the Catch shows the version alone.
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        PFormataGridView()

        ' The default range runs from today to the last day of the current month.
        dtInicio.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        dtFim.Value = Date.Now.PegaUltimoDiaMes

        cboFiltrarTipo.SelectedIndex = 1
        cboFiltrar.SelectedIndex = 0
        cboTipo.SelectedIndex = 0
        cboSutuacao.SelectedIndex = 0

        fade_in()
        Me.Maximizar()
        ' tm1 moves focus to txtParametro once the form is showing.
        tm1.Enabled = True

        ' The worker's DoWork only creates a frmRAreceber1 instance and does nothing else with it.
        BackgroundWorker1.RunWorkerAsync()
        Relaciona(0)


        totalmenteCarregado = True
        CheckboxNoHeader()
    End Sub

    ''' <summary>
    ''' Disabling the timer first makes it fire only once.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        Me.txtParametro.Focus()
    End Sub
    ''' <summary>
    ''' One-shot timer that disposes the form when it fires.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Reloads only after the load sequence has finished.
    ''' </summary>
    Private Sub cboSutuacao_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboSutuacao.SelectedValueChanged
        If totalmenteCarregado Then
            Relaciona(0)
        End If
    End Sub

    Private Sub cboTipo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboTipo.SelectedValueChanged
        If totalmenteCarregado Then
            Relaciona(0)
        End If
    End Sub

    ''' <summary>
    ''' Leave handlers reload whether or not the form has finished loading.
    ''' </summary>
    Private Sub cboTipo_Leave(sender As Object, e As EventArgs) Handles cboTipo.Leave
        Relaciona(0)
    End Sub

    Private Sub cboSutuacao_Leave(sender As Object, e As EventArgs) Handles cboSutuacao.Leave
        Relaciona(0)
    End Sub
    ''' <summary>
    ''' Enter moves focus to the end date and reloads with the new start date.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
            Relaciona(0)
        End If
    End Sub
    ''' <summary>
    ''' Enter keeps focus on the end date and reloads.
    ''' </summary>
    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
            Relaciona(0)
        End If
    End Sub

    ''' <summary>
    ''' Creates a frmRAreceber1 instance on the worker thread and then discards it.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim r As New frmRAreceber1

    End Sub
    Private Sub picInfoCoi_MouseHover(sender As Object, e As EventArgs) Handles picInfoCoi.MouseHover
        Dim MsgCabecalho = "Se estiver fazendo a busca por VALOR ou por Recebido digite o valor e pressione ENTER ao final"
        ToolTip1.SetToolTip(Me.picInfoCoi, MsgCabecalho)
    End Sub
    ''' <summary>
    ''' Reloads on every keystroke. Only ObterOperacoesInternasExceptions is caught here; any other
    ''' exception goes on to the caller.
    ''' </summary>
    Private Sub txtExceto_TextChanged(sender As Object, e As EventArgs) Handles txtExceto.TextChanged
        Try
            Relaciona(0)
        Catch ex As ObterOperacoesInternasExceptions

            FrmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Contas a Receber",
                                                 "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf _
                                                 & Me.txtParametro.Text.Trim & vbCrLf _
                                                 & "Se o problema persistir." &
                                                 vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            FrmModalGlobal.ShowDialog()
        End Try

    End Sub

    Private Sub PictureBox6_MouseHover(sender As Object, e As EventArgs) Handles PictureBox6.MouseHover
        Dim MsgCabecalho = " Quer Remover alguma coisa da Busca..." & vbCrLf &
                            "Então Digite PARTE DO NOME da pessoa que deseja remover desta pesquisa."

        ToolTip1.SetToolTip(Me.PictureBox6, MsgCabecalho)
    End Sub
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub SolarComboBox_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFiltrar.SelectedIndexChanged
        Me.txtParametro.SelectAll()
        Me.txtParametro.Focus()
    End Sub
    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave
        Relaciona(0)
    End Sub
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' The minimum search length comes from the Dados column of the config row with CHAVE = 61.
    ''' Without that row the minimum is 0, so every change reloads the list.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim nCaracteres = 0
            Dim filtro2 As String
            filtro2 = "CHAVE = 61"
            Dim dv As DataView = New DataView(dtConfigGeral)
            dv.RowFilter = filtro2
            If dv.Count > 0 Then
                nCaracteres = dv.Item(0).Row.Item("Dados").ToString
            End If

            ' With Dados = 3, typing "ab" does not reload, "abc" does, and clearing the box also
            ' reloads so the full list returns.
            If txtParametro.Text.Trim.Length >= nCaracteres OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona(0)
            End If
        Catch ex As ObterOperacoesInternasExceptions

            FrmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Contas Recebidas",
                                                 "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf _
                                                 & Me.txtParametro.Text.Trim & vbCrLf _
                                                 & "Se o problema persistir." &
                                                 vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            FrmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Searches the column chosen in CellClick, ignoring case, once the text meets the same minimum
    ''' length. The first row whose cell contains the text is selected, scrolled into view and
    ''' coloured orange, and the search stops there. Rows whose first cell is Nothing are skipped.
    ''' </summary>
    Private Sub SolarTextBox1_TextChanged(sender As Object, e As EventArgs) Handles SolarTextBox1.TextChanged
        Try
            Dim nCaracteres = 0
            Dim filtro2 As String
            filtro2 = "CHAVE = 61"
            Dim dv As DataView = New DataView(dtConfigGeral)
            dv.RowFilter = filtro2
            If dv.Count > 0 Then
                nCaracteres = dv.Item(0).Row.Item("Dados").ToString
            End If

            ' The text is converted to an integer by implicit conversion; a non-numeric Dados
            ' value would raise an exception here.
            If SolarTextBox1.Text.Trim.Length < nCaracteres Then Exit Sub
            dvDocumentos.ClearSelection()
            PFormataGridView()
            For i = 0 To dvDocumentos.Rows.Count - 1
                If dvDocumentos.Rows(i).Cells(0).Value IsNot Nothing Then
                    If dvDocumentos.Rows(i).Cells(Me.campoFiltroRetorno1).Value.ToString().ToUpper.Contains(Me.SolarTextBox1.Text.Trim.ToUpper) Then
                        dvDocumentos.Rows(i).Selected = True
                        dvDocumentos.FirstDisplayedScrollingRowIndex = i
                        ' Only the matched cell's own style is changed; the rest of the row keeps
                        ' its normal colours.
                        dvDocumentos.Rows(i).Cells(Me.campoFiltroRetorno1).Style.BackColor = Color.Orange
                        dvDocumentos.Rows(i).Cells(Me.campoFiltroRetorno1).Style.ForeColor = Color.White
                        Exit For
                    End If
                End If
            Next
        Catch ex As ObterOperacoesInternasExceptions
        End Try
    End Sub

#End Region

End Class
