' Loads a list of documents into dvDocumentos, lets the user tick rows, and keeps the sum of the
' ticked rows' Saldo in txtBaixar. The filter controls (combos, date pickers, txtParametro,
' txtExceto) reload the list through Relaciona. The combo value-changed handlers wait for
' totalmenteCarregado, which the Load handler sets only after it has read the configuration keys
' from dtConfigGeral and prompted for keys 589 and 380 when they are missing or zero. Cell clicks
' and the header checkbox toggle rows and then call ClicarNoGrid to recompute the total.
' SolarTextBox1 searches the loaded rows in the column stored in campoFiltroRetorno1, and key 61
' sets how many characters must be typed before either text box reacts.
Imports Key.Entidades
Imports Loguin.Entidades
Imports Key.Log
Imports Cadastro.BLL
Imports Key.BLL
Imports Financeiro.BLL
Imports Compras.BLL
Imports System.Math
Imports GENERIC.BLL
Imports Solar.Core.SolarString
Imports Extencoes_Solar.Solar.Extencao
Imports View.Cadastros
Imports Loguin.BLL
Imports PdfSharp
Partial Public Class minhasuperrola
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ticks or clears every row to match the header checkbox, then recomputes the total once.
    ''' EndEdit first commits any cell still being edited, so that pending value cannot overwrite
    ''' the value set here.
    ''' </summary>
    Private Sub HeaderCheckBox_Clicked(sender As System.Object, e As System.EventArgs)
        dvDocumentos.EndEdit()
        For Each r1 As DataGridViewRow In dvDocumentos.Rows
            Dim chkCel As DataGridViewCheckBoxCell = TryCast(r1.Cells("Selecionar"), DataGridViewCheckBoxCell)
            chkCel.Value = headerCheckBox.Checked
            If headerCheckBox.Checked Then
                ' Only the first row reached while txtCClifor is empty fills the client and
                ' account boxes. After that the box is no longer empty, so later rows leave it
                ' unchanged and the client shown comes from the first grid row.
                If txtCClifor.Text = "" Then
                    DadosDoSacaco(r1.Cells("CClifor").Value.ToString())
                    ' Reads the first row of dtSacado after DadosDoSacaco has been given this
                    ' row's CClifor, and shows the code padded by ZeroFill to width 5 followed by
                    ' the name.
                    txtCClifor.Text = ExtencaoSolar.ZeroFill(dtSacado.Rows(0).Item("CClifor").ToString(), 5) & " " & dtSacado.Rows(0).Item("NClifor").ToString()
                    RelacaoContas(Val(r1.Cells("CCOnta").Value.ToString()), True)
                    ' When RelacaoContas returns no rows, txtCConta keeps whatever it held before.
                    If dtContas.Rows.Count > 0 Then
                        txtCConta.Text = ExtencaoSolar.ZeroFill(dtContas.Rows(0).Item("CCOnta").ToString(), 5) & " " & dtContas.Rows(0).Item("NConta").ToString()
                    End If
                End If
            Else

                ' Unticking everything clears both boxes, so the next tick-all fills them again
                ' from the first row.
                txtCClifor.Text = ""
                txtCConta.Text = ""
            End If
        Next
        ' With pula set to True, the event arguments are ignored and only the total is recomputed.
        ClicarNoGrid(Nothing, Nothing, True)
    End Sub


    ''' <summary>
    ''' Has two modes. With pula False, e must describe a real cell: a click on the Selecionar
    ''' column flips that row's tick. With pula True, that part is skipped. In both modes the Saldo
    ''' of the ticked rows is summed into txtBaixar.
    ''' </summary>
    Public Sub ClicarNoGrid(Optional sender As Object = Nothing, Optional e As System.Windows.Forms.DataGridViewCellEventArgs = Nothing, Optional pula As Boolean = False)
        Try
            If pula Then
            Else
                ' Ignores header clicks (row -1), the new-row placeholder and the row-header
                ' column (column -1).
                If Not (e.RowIndex >= 0 AndAlso Not dvDocumentos.Rows(e.RowIndex).IsNewRow) OrElse e.ColumnIndex < 0 Then
                    Exit Sub
                End If
                If e.ColumnIndex = dvDocumentos.Columns("Selecionar").Index Then
                    ' The value is read and flipped in code, so a single click toggles the row
                    ' without waiting for the checkbox cell to commit its own edit.
                    Dim Selecionado As Boolean = dvDocumentos.Rows(e.RowIndex).Cells("Selecionar").Value
                    If Selecionado Then
                        dvDocumentos.Rows(e.RowIndex).Cells("Selecionar").Value = False

                    Else
                        dvDocumentos.Rows(e.RowIndex).Cells("Selecionar").Value = True

                    End If
                    ' Only a row that has just become ticked goes through
                    ' dvDocumentos_CellDoubleClick; unticking a row does not.
                    If dvDocumentos.Rows(e.RowIndex).Cells("Selecionar").Value Then
                        dvDocumentos_CellDoubleClick(sender, e)
                    End If
                End If
            End If

            Dim Soma As Double = 0
            Dim Selecionada As Integer = 0
            For i = 0 To dvDocumentos.RowCount - 1
                ' The scan stops at the first row whose ID is not positive, so ticked rows below
                ' it are not counted. Example: rows with IDs 10, 0 and 12, all ticked, add only
                ' the first row's Saldo.
                If Val(dvDocumentos.Rows(i).Cells("ID").Value) > 0 Then
                    If dvDocumentos.Rows(i).Cells("Selecionar").Value Then

                        ' Example: ticked Saldos of 100.50 and 49.50 give Soma 150. FormatNumber
                        ' shows this with two decimals, using the current culture's separators.
                        Soma += isNumero(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString)
                        Selecionada += 1
                    End If

                Else
                    Exit For
                End If
            Next


            txtBaixar.Text = FormatNumber(Soma, 2)
            GC.Collect()
        Catch ex As Exception
            ' Errors are shown in a modal box instead of escaping the event handler.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)

            frmModalGlobal.ShowDialog()

        End Try


    End Sub

    ''' <summary>
    ''' Routes every data-cell click to ClicarNoGrid. Before that, it updates the header checkbox
    ''' for column index 15 and picks the column that SolarTextBox1 searches.
    ''' </summary>
    Private Sub dvDocumentos_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvDocumentos.CellClick
        If Not (e.RowIndex >= 0 AndAlso Not dvDocumentos.Rows(e.RowIndex).IsNewRow) OrElse e.ColumnIndex < 0 Then
            Exit Sub
        End If

        Try
            ' Uses EditedFormattedValue so a tick not yet committed still counts. The header ends
            ' up checked only when every row is ticked, and the first unticked row ends the scan.
            If e.RowIndex >= 0 AndAlso e.ColumnIndex = 15 Then
                Dim allSelected As Boolean = True
                For Each r As DataGridViewRow In dvDocumentos.Rows
                    If Not Convert.ToBoolean(r.Cells("Selecionar").EditedFormattedValue) Then
                        allSelected = False
                        Exit For
                    End If
                Next
                headerCheckBox.Checked = allSelected

                SolarTextBox1.Focus()

                SolarTextBox1.SelectAll()
            End If
            ' Clicks on columns below index 15 change the search column. Clicks on column 15 or
            ' beyond keep the previous one, and the watermark names that column.
            If e.ColumnIndex < 15 Then
                campoFiltroRetorno1 = e.ColumnIndex
            End If
            SolarTextBox1.WaterMarkText = ("Buscar no Resultato por " & dvDocumentos.Columns(campoFiltroRetorno1).HeaderText)
            ClicarNoGrid(sender, e)

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)

            frmModalGlobal.ShowDialog()

        End Try

    End Sub

    ''' <summary>
    ''' Checkbox columns are set to programmatic sorting so that header clicks reach dgSortColumns,
    ''' which does the sorting. The same rule is attached again in Load through dgColumnAdded.
    ''' </summary>
    Private Sub dvDocumentos_ColumnAdded(sender As Object, e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dvDocumentos.ColumnAdded
        If e.Column.GetType() Is GetType(DataGridViewCheckBoxColumn) Then
            e.Column.SortMode = DataGridViewColumnSortMode.Programmatic
        End If

    End Sub

    ''' <summary>
    ''' One-shot timer: it switches itself off and then focuses txtParametro. Load enables it, so
    ''' focus is set after the form has finished loading.
    ''' </summary>
    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub
    ''' <summary>
    ''' One-shot timer that disposes the form the first time it fires.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' During Load the combos are set to index 0. This guard stops those changes from reloading the
    ''' list before configuration is read.
    ''' </summary>
    Private Sub cboSutuacao_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cboSutuacao.SelectedValueChanged
        If totalmenteCarregado Then
            Relaciona()
        End If
    End Sub

    Private Sub cboTipo_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cboTipo.SelectedValueChanged
        If totalmenteCarregado Then
            Relaciona()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the combo reloads the list without checking totalmenteCarregado.
    ''' </summary>
    Private Sub cboTipo_Leave(sender As Object, e As System.EventArgs) Handles cboTipo.Leave
        Relaciona()

    End Sub

    Private Sub cboSutuacao_Leave(sender As Object, e As System.EventArgs) Handles cboSutuacao.Leave
        Relaciona()

    End Sub

    ''' <summary>
    ''' Enter moves focus to dtFim and reloads with the dates as they are.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()

            Relaciona()
        End If
    End Sub

    Private Sub dtFim_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()

            Relaciona()
        End If
    End Sub

    Private Sub picInfoCoi_MouseHover(sender As Object, e As System.EventArgs) Handles picInfoCoi.MouseHover
        Dim mens As String = "Se estiver fazendo a busca por VALOR ou por SALDO digite o valor e pressione ENTER ao final"
        ToolTip1.SetToolTip(picInfoCoi, mens)
    End Sub

    ''' <summary>
    ''' Reloads on every change, with no minimum length, unlike txtParametro.
    ''' </summary>
    Private Sub txtExceto_TextChanged(sender As Object, e As System.EventArgs) Handles txtExceto.TextChanged
        Try
            If True Then
                Relaciona()
            End If

        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            ' Only ObterOperacoesInternasExceptions is caught here; any other exception leaves the
            ' handler.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas a Pagar", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6)

            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    Private Sub PictureBox6_MouseHover(sender As Object, e As System.EventArgs) Handles PictureBox6.MouseHover
        Dim mens As String = " Quer Remover alguma coisa da Busca..." & vbCrLf & "Então Digite PARTE DO NOME da pessoa que deseja remover desta pesquisa."
        ToolTip1.SetToolTip(PictureBox6, mens)
    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Close()
    End Sub

    Private Sub SolarComboBox_1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboFiltrar.SelectedIndexChanged
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub cboFiltrarTipo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboFiltrarTipo.SelectedIndexChanged
        ' Index 1 sets both dates to today before the reload. Any other index keeps the current
        ' range.
        If cboFiltrarTipo.SelectedIndex = 1 Then
            dtInicio.Value = FormatDateTime(Now, DateFormat.ShortDate)
            dtFim.Value = FormatDateTime(Now, DateFormat.ShortDate)
        End If
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
    Private Sub dtInicio_Leave(sender As Object, e As System.EventArgs) Handles dtInicio.Leave
        Relaciona()
    End Sub

    Private Sub dtFim_Leave(sender As Object, e As System.EventArgs) Handles dtFim.Leave
        Relaciona()
    End Sub

    Private Sub dgColumnAdded(sender As Object, e As DataGridViewColumnEventArgs)
        If e.Column.GetType() Is GetType(DataGridViewCheckBoxColumn) Then
            e.Column.SortMode = DataGridViewColumnSortMode.Programmatic
        End If
    End Sub

    ''' <summary>
    ''' Sorts columns marked Programmatic. Clicking a different column sorts it ascending, and
    ''' clicking the same column again switches between ascending and descending. Automatic columns
    ''' return at once so the grid's own sorting is left alone.
    ''' </summary>
    Private Sub dgSortColumns(sender As Object, e As DataGridViewCellMouseEventArgs)
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim column As DataGridViewColumn = dgv.Columns(e.ColumnIndex)
        If column.SortMode <> DataGridViewColumnSortMode.Programmatic Then Return
        ' When nothing is sorted yet, SortedColumn is Nothing and the Else branch sees
        ' SortOrder.None, so the first click sorts ascending.
        If dgv.SortedColumn IsNot Nothing AndAlso dgv.SortedColumn.Name <> column.Name Then
            'Sorting by new column - ascending
            dgv.Sort(column, System.ComponentModel.ListSortDirection.Ascending)
        Else
            Select Case dgv.SortOrder
                Case SortOrder.None
                    'New sort - ascending
                    dgv.Sort(column, System.ComponentModel.ListSortDirection.Ascending)

                Case SortOrder.Ascending
                    'Toggle sort - descending
                    dgv.Sort(column, System.ComponentModel.ListSortDirection.Descending)

                Case SortOrder.Descending
                    'Toggle sort - ascending
                    dgv.Sort(column, System.ComponentModel.ListSortDirection.Ascending)
            End Select
        End If
    End Sub

    Private Sub minhasuperrola_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Attached before PFormataGridView runs, so columns added from here on get programmatic
        ' sorting and header-click handling.
        AddHandler Me.dvDocumentos.ColumnAdded, AddressOf dgColumnAdded
        AddHandler Me.dvDocumentos.ColumnHeaderMouseClick, AddressOf dgSortColumns
        ChecarPermissaoUsuarioModulo()
        ' One DataView over dtConfigGeral is reused for every key below by changing its RowFilter.
        ' Each read uses only the first matching row's Dados.
        dv = New DataView(dtConfigGeral)

        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim Vs As Version = My.Application.Info.Version
            ' If reading DadosEmpresaLogada throws, the Catch shows the version without the
            ' company part.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            Vs = Nothing

        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString

        End Try
        PFormataGridView()


        dtMov.Value = FormatDateTime(Now, DateFormat.ShortDate)

        ' The default date range is the first to the last day of the current month.
        dtInicio.Value = PrimeiroDiaMes(Now)
        dtFim.Value = PegaUltimoDiaMes(Now)
        ' These assignments fire the combo handlers. The ones guarded by totalmenteCarregado do
        ' nothing yet, but cboFiltrarTipo_SelectedIndexChanged has no guard and calls Relaciona if
        ' the index actually changes.
        cboFiltrarTipo.SelectedIndex = 0
        cboFiltrar.SelectedIndex = 0
        cboTipo.SelectedIndex = 0
        cboSutuacao.SelectedIndex = 0

        fade_in()
        Maximizar()
        tm1.Enabled = True

        ' If key 589 is missing, Incluir is set and control jumps straight to the prompt at Pedir.
        ' That jump also passes over the key 71 lookup, so oFormadeParcelamentoPadrao is not set
        ' on that path.
        filtro = "CHAVE = 589" 'CONTA GERENCIAL PADRAO VENDA CAIXA
        dv.RowFilter = filtro
        Dim Incluir As Boolean = False
        If dv.Count > 0 Then
            contaPadraoCX_VENDA = CInt(dv(0).Row("Dados").ToString())

        Else
            'Incluir Chave
            Incluir = True
            GoTo Pedir

        End If
        filtro = "CHAVE = 71" 'FORMA DE PARCELAMNETO PADRAO
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            oFormadeParcelamentoPadrao = dv(0).Row("Dados").ToString

        Else
            ' Without key 71, the installment form defaults to "160".
            oFormadeParcelamentoPadrao = "160"

        End If
        ' A key 589 that exists but is blank or zero also leads to the prompt. Incluir stays False
        ' there, so the existing key is updated instead of inserted.
        If contaPadraoCX_VENDA.Trim = "" OrElse Val(contaPadraoCX_VENDA) = 0 Then

Pedir:      frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!.", "Você precisa informar uma conta Gerencial para prosseguir...", 6)
            frmModalGlobal.ShowDialog()
            Try
                ' Repeats the account search with argument 255 until contaPadraoCX_VENDA is
                ' positive. The only way out is for ChamaFormPesquisaContas to set a value above
                ' zero.
                Do
                    ChamaFormPesquisaContas(255)
                    If Val(contaPadraoCX_VENDA) <= 0 Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!.", "Você precisa mesmo informar uma conta Gerencial para prosseguir...", 6)
                        frmModalGlobal.ShowDialog()
                    Else
                        Exit Do
                    End If
                Loop
                'Incluir Chave
                If Incluir Then
                    ' A missing key is inserted and an existing one is altered. On either failure
                    ' the user is told to fix it by hand and contaPadraoCX_VENDA falls back to
                    ' "0".
                    _IncluirKey_SysBo = New IncluirKey_SysBo

                    Dim resultado = _IncluirKey_SysBo.IncluirKey_SysBo(589, "CONTA GERENCIAL PADRAO VENDA CAIXA", Val(contaPadraoCX_VENDA), False)
                    If resultado = False Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbCrLf & "INCLUA MANUALMENTE.", 6)
                        frmModalGlobal.ShowDialog()
                        contaPadraoCX_VENDA = "0"
                    End If
                Else
                    _AlterarChaveKeySys = New AlterarValorKey_SysBo
                    Dim resultado = _AlterarChaveKeySys.AlterarValorKey_Sys(contaPadraoCX_VENDA, 589)
                    If resultado = False Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbCrLf & "ALTERE MANUALMENTE.", 6)
                        frmModalGlobal.ShowDialog()
                        contaPadraoCX_VENDA = "0"

                    End If
                    'Alterar Chave

                End If

            Catch ex As IncluirKey_SysExceptions
                ' Only IncluirKey_SysExceptions is caught. The Finally clears the insert object
                ' whether or not the write succeeded.
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)

                frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try


        End If
        'logo abaixo verifica se existe a chave que determina se vai ter Vincularf 489
        filtro = "CHAVE = 489"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Key 489 is optional. When it is absent, bytVincularUsuarioAOCaixaVenda keeps its
            ' previous value; when present, CByte needs Dados to fit in 0 to 255.
            bytVincularUsuarioAOCaixaVenda = CByte(dv(0).Row("Dados").ToString())
        End If

        filtro = "CHAVE = 380" 'Buscar Código do Cliente padrão para o Caixa Venda
        dv.RowFilter = filtro
        Dim Incluir2 As Boolean = False
        If dv.Count > 0 Then
            ' Key 380 follows the same pattern as key 589. A missing key jumps to Pedir2 and is
            ' inserted, while a zero value is prompted for and then updated through the existing
            ' key.
            sngCliforCX = CInt(dv(0).Row("Dados").ToString())

        Else
            'Incluir Chave
            Incluir2 = True
            GoTo Pedir2

        End If
        If Val(sngCliforCX) = 0 Then

Pedir2:     frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!.", "Você precisa informar um Cliente Padrão para o Caixa Venda antes de prosseguir...", 6)
            frmModalGlobal.ShowDialog()
            Try
                Do
                    ' Repeats the person search until sngCliforCX is positive.
                    ChamaFormPesquisaPessoa()
                    If Val(sngCliforCX) <= 0 Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!.", "Você precisa mesmo informar um Cliente Padrão para o Caixa Venda antes de prosseguir...", 6)
                        frmModalGlobal.ShowDialog()
                    Else
                        Exit Do
                    End If
                Loop
                'Incluir Chave
                If Incluir2 Then
                    _IncluirKey_SysBo = New IncluirKey_SysBo

                    Dim resultado = _IncluirKey_SysBo.IncluirKey_SysBo(380, "CÓDIGO DO CLIENTE/FORNECEDOR PADRAO", Val(sngCliforCX), False)
                    If resultado = False Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 380", "CODIGO DO CLIFOR CAIXA VENDA" & vbCrLf & "INCLUA MANUALMENTE.", 6)
                        frmModalGlobal.ShowDialog()
                        sngCliforCX = 0
                    End If
                Else
                    _AlterarChaveKeySys = New AlterarValorKey_SysBo
                    Dim resultado = _AlterarChaveKeySys.AlterarValorKey_Sys(sngCliforCX, 380)
                    If resultado = False Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 380", "CODIGO DO CLIFOR CAIXA VENDA" & vbCrLf & "ALTERE MANUALMENTE.", 6)
                        frmModalGlobal.ShowDialog()
                        sngCliforCX = "0"

                    End If
                    'Alterar Chave

                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)

                frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        End If


        Dim Ind As Integer = 0
        filtro = "CHAVE = 215" '215 - CENTRO DECUSTOS PADRAO
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Fills the cost-centre combo first, then looks for the entry that starts with the
            ' code from key 215 padded to width 5. FindString returns -1 when nothing matches, and
            ' assigning -1 leaves no entry selected.
            RelacaoCentroDecustos(Ind)
            Ind = cboCCusto.FindString(ExtencaoSolar.ZeroFill(dv(0).Row("Dados").ToString(), 5))
            cboCCusto.SelectedIndex = Ind
        End If
        Try

        Finally
            ' CheckboxNoHeader runs even if the steps before it raise an exception.
            CheckboxNoHeader()
            GC.Collect()
        End Try

        ' Set only after every configuration read, so from here on the combo changes reload the
        ' list.
        totalmenteCarregado = True
        ' Checked after loading has finished. Without Permis01 on the first permission row, the
        ' user sees a message and the form closes.
        If Not CBool(permissaoUsuario.Rows(0)("Permis01")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Me.Close()
            Exit Sub
        End If
    End Sub


    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Reloads once the trimmed text reaches the character count from key 61, or when the box is
    ''' emptied. Example: with key 61 set to 3, "ab" does nothing, "abc" reloads, and clearing the
    ''' box reloads. Without key 61, Letras stays 0 and every change reloads.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtParametro.TextChanged


        Try
            Dim Letras As Integer = 0

            Dim Filtrar As String = "CHAVE = 61" '61 - QUANTAS LETRAS PARA FILTRAR
            Dim dv As DataView = New DataView(dtConfigGeral)

            dv.RowFilter = Filtrar

            If dv.Count > 0 Then
                Letras = CInt(dv(0).Row("Dados").ToString())
            End If
            If txtParametro.Text.Trim.Length >= Letras OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If
        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas a Pagar", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6)

            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Searches rows that are already loaded instead of reloading them. It selects, scrolls to and
    ''' colours orange the first cell in column campoFiltroRetorno1 that matches the trimmed text,
    ''' comparing without regard to case.
    ''' </summary>
    Private Sub SolarTextBox1_TextChanged(sender As Object, e As EventArgs) Handles SolarTextBox1.TextChanged
        Try

            Dim Letras As Integer = 0

            Dim Filtrar As String = "CHAVE = 61" '61 - QUANTAS LETRAS PARA FILTRAR
            Dim dv As DataView = New DataView(dtConfigGeral)

            dv.RowFilter = Filtrar

            If dv.Count > 0 Then
                Letras = CInt(dv(0).Row("Dados").ToString())
            End If
            If SolarTextBox1.Text.Trim.Length >= Letras Then

                ' The selection is cleared and PFormataGridView is called before each scan, so
                ' only the new match ends up selected.
                Me.dvDocumentos.ClearSelection()
                PFormataGridView()

                For i = 0 To dvDocumentos.Rows.Count - 1
                    'se o nome contiver a palavra pesquisada na coluna referente ao coColunaRetorno1, 
                    'então colocamos aquela linha selecionada 

                    If Not dvDocumentos.Rows(i).Cells.Item(0).Value Is Nothing Then

                        ' Text that isNumero reads as positive is matched as a prefix; any other
                        ' text is matched anywhere in the cell. Example: "12" finds "123,45" but
                        ' not "512", while "silva" finds "DA SILVA".
                        Dim BuscaNumerica As Boolean = False
                        If isNumero(SolarTextBox1.Text.Trim) > 0 Then BuscaNumerica = True
                        If Not BuscaNumerica Then
                            If dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Value.ToString.ToUpper.Contains(Me.SolarTextBox1.Text.Trim.ToUpper) Then

                                dvDocumentos.Rows(i).Selected = True
                                ' Scrolls the match into view. Exit For keeps only the first match
                                ' highlighted.
                                dvDocumentos.FirstDisplayedScrollingRowIndex = i
                                dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.BackColor = Color.Orange
                                dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.ForeColor = Color.White
                                Exit For
                            End If

                        Else

                            If dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Value.ToString.ToUpper.StartsWith(Me.SolarTextBox1.Text.Trim.ToUpper) Then

                                dvDocumentos.Rows(i).Selected = True
                                dvDocumentos.FirstDisplayedScrollingRowIndex = i
                                dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.BackColor = Color.Orange
                                dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.ForeColor = Color.White
                                Exit For

                            End If

                        End If


                    End If


                Next
            End If
        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions

        End Try
    End Sub

    ''' <summary>
    ''' The Down arrow moves into the grid's first cell. What Enter does depends on the cboFiltrar
    ''' choice: an account lookup at index 4, a jump to the grid for Saldo or Valor, and a reload
    ''' otherwise.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
            dvDocumentos.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            If cboFiltrar.SelectedIndex = 4 Then
                Dim Conta As Integer = 0
                If txtParametro.Text.Trim <> "" Then
                    Try
                        ' The account code is Val of the first five characters. Example: "00042
                        ' CAIXA" gives 42, which loads account 42 and moves focus to the grid. A
                        ' non-numeric start shows the message asking for an account instead.
                        If Val(ExtencaoSolar.Left(txtParametro.Text.Trim, 5)) > 0 Then
                            Conta = Val(ExtencaoSolar.Left(txtParametro.Text.Trim, 5))
                            RelacaoContas(Conta, True)
                            Me.dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
                            dvDocumentos.Focus()
                        Else


                            If Val(ExtencaoSolar.Left(txtParametro.Text.Trim, 5)) > 0 Then

                                ChamaFormPesquisaContas(0)


                            Else
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6)
                                frmModalGlobal.ShowDialog()

                            End If
                        End If

                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
                        frmModalGlobal.ShowDialog()

                    End Try
                Else
                    ' With an empty box at index 4, the account search opens with argument 0.
                    ChamaFormPesquisaContas(0)

                End If
            Else
                ' For Saldo and Valor, Enter only moves focus into the grid and does not reload.
                ' Every other filter reloads through Relaciona.
                If cboFiltrar.Text.Trim = "Saldo" OrElse cboFiltrar.Text.Trim = "Valor" Then
                    Me.dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
                    dvDocumentos.Focus()
                Else
                    Relaciona()
                End If

            End If
        End If
    End Sub

End Class
