' Manages a grid of receivable documents (dvDocumentos). Users can tick rows, see the open balance
' of the ticked rows in txtBaixar, search inside the listed rows, and open a forecast form for one
' document. The load handler reads configuration keys from dtConfigGeral through one reused
' DataView and inserts keys 654 and 623 when they are missing. The load handler sets
' totalmenteCarregado only after its own control setup, and the combo change handlers check that
' flag. Filter controls and text boxes reload the list by calling Relaciona(False, Nothing, "").
' Every selection path ends in ClicarNoGrid, which recomputes the total.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Key.BLL
Imports Solar.Core
Imports System.Threading
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class meupinto
    Inherits System.Windows.Forms.Form

#Region "I N I C I O    V A R I A V E I S"

    'Configuração Uninfe

#End Region

#Region "F I M    M O D U L E    V A R I A V E I S "


#End Region

    ''' <summary>
    ''' Puts the shared headerCheckBox inside the grid. Its position is the display location of the
    ''' cell at column 17, row 0, moved 60 pixels right and 38 pixels up, so it sits over that
    ''' column's header. Any exception is swallowed, so the form carries on without the checkbox
    ''' being placed.
    ''' </summary>
    Public Sub CheckboxNoHeader()
        Try
            Dim l As Point = dvDocumentos.GetCellDisplayRectangle(0, -1, True).Location
            Dim w As Object = dvDocumentos.GetCellDisplayRectangle(17, 0, True).Location
            Dim q As Object = w.X + 60
            Dim p As Object = w.Y - 38

            headerCheckBox.Location = New Point(q, p)
            headerCheckBox.BackColor = Color.SteelBlue
            headerCheckBox.Size = New Size(18, 18)
            ' Each call adds another Click handler to the same checkbox instance.
            AddHandler headerCheckBox.Click, AddressOf HeaderCheckBox_Clicked
            dvDocumentos.Controls.Add(headerCheckBox)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets every row's Selecionar cell to the header checkbox state. When ticking, it fills the
    ''' payer and account boxes from the first row it reaches; when unticking, it clears them. It
    ''' ends by recomputing the selected total.
    ''' </summary>
    Private Sub HeaderCheckBox_Clicked(ByVal sender As Object, ByVal e As EventArgs)
        ' Commits any cell edit still open, so it cannot overwrite the values written by the loop
        ' below.
        dvDocumentos.EndEdit()
        For Each row As DataGridViewRow In dvDocumentos.Rows
            Dim mow As DataGridViewCheckBoxCell = TryCast(row.Cells("Selecionar"), DataGridViewCheckBoxCell)
            mow.Value = headerCheckBox.Checked

            If headerCheckBox.Checked = True Then
                'Verificar se é o mesmo sacado e se a conta gerencial é a mesma
                If txtCClifor.Text = "" Then
                    ' DadosDoSacaco is expected to fill dtSacado. Row 0 of that table is read on
                    ' the next line without a count check, so an empty result throws here.
                    DadosDoSacaco(CInt(row.Cells("CClifor").Value.ToString))
                    txtCClifor.Text = ZeroFill(dtSacado.Rows(0)("CClifor").ToString, 5) & " " & dtSacado.Rows(0)("NClifor").ToString
                    ' RelacaoContas fills dtContas for the row's account. The account text is set
                    ' only when at least one account row came back.
                    RelacaoContas(Val(row.Cells("CCOnta").Value.ToString), True)
                    If dtContas.Rows.Count > 0 Then
                        txtCConta.Text = ZeroFill(dtContas.Rows(0)("CCOnta").ToString, 5) & " " & dtContas.Rows(0)("NConta").ToString
                    End If
                End If
            Else
                txtCClifor.Text = ""
                txtCConta.Text = ""
            End If
        Next

        ' Passing pula=True skips the cell checks and only recomputes the total for the new tick
        ' states.
        ClicarNoGrid(Nothing, Nothing, True)
    End Sub
    ''' <summary>
    ''' Handles a click on a document cell and then recalculates the sum of Saldo over ticked rows.
    ''' With pula=True it jumps straight to the sum. Otherwise e must be a real event argument,
    ''' because reading e.RowIndex on Nothing throws and the catch reports it as an unexpected
    ''' error.
    ''' </summary>
    Public Sub ClicarNoGrid(Optional sender As System.Object = Nothing, Optional e As System.Windows.Forms.DataGridViewCellEventArgs = Nothing, Optional pula As Boolean = False)
        Try
            If pula = True Then GoTo Salta1
            ' Ignores header clicks (row -1), row-header clicks (column -1) and the grid's new-row
            ' placeholder.
            If e.RowIndex >= 0 AndAlso Not dvDocumentos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
                'Agora basta fazer a validação para ver se o clique foi sobre o botão
                If e.ColumnIndex = dvDocumentos.Columns("previsao").Index Then
                    ' The document number is read before the wait box opens. A Doc cell holding
                    ' Nothing therefore throws before the wait box appears.
                    Dim oDoc As String = dvDocumentos.Rows(e.RowIndex).Cells("Doc").Value.ToString
                    Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

                    ' The forecast form gets the session, connection, permission and UNINFE
                    ' settings of this form. It is opened modeless with Show, so this grid stays
                    ' usable while it is open.
                    Dim meuForm As New frmPrevisao
                    frmPrevisao.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    'VARIAVEIS DE CONFIGURAÇÂO DA UNINFE
                    meuForm.dtConfigGeral = dtConfigGeral
                    meuForm._pathApp = _pathApp
                    meuForm.executavelUninfe = executavelUninfe
                    meuForm.permissaoUsuario = permissaoUsuario

                    meuForm.usuario = usuario
                    meuForm.DadosEmpresaLogada = DadosEmpresaLogada
                    meuForm.LinhaConexao = LinhaConexao
                    meuForm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

                    'VAMOS MOTAR O MEU FORM COM AS INFORMAÇÕES ANTIGAS MAS parametrizando o clifor
                    meuForm.oClifor = CInt(dvDocumentos.Rows(e.RowIndex).Cells("CClifor").Value.ToString)
                    meuForm.oNlifor = dvDocumentos.Rows(e.RowIndex).Cells("NClifor").Value.ToString
                    meuForm.oDoc = oDoc
                    ' "AR" is passed as the fixed oRP value for this receivables grid.
                    meuForm.oRP = "AR"

                    meuForm.ShowInTaskbar = True
                    meuForm.Show()
                    Wait.BLL.Wait.Close()

                End If
                ' Flips the tick in code rather than relying on the checkbox cell, then handles
                ' the row with dvDocumentos_CellDoubleClick only when the row has just been
                ' ticked. Unticking runs only the recount below.
                If e.ColumnIndex = dvDocumentos.Columns("Selecionar").Index Then

                    Dim check As Boolean = CBool(dvDocumentos.Rows(e.RowIndex).Cells("Selecionar").Value)
                    If check = True Then
                        dvDocumentos.Rows(e.RowIndex).Cells("Selecionar").Value = False
                    Else
                        dvDocumentos.Rows(e.RowIndex).Cells("Selecionar").Value = True
                    End If


                    If CBool(dvDocumentos.Rows(e.RowIndex).Cells("Selecionar").Value) = True Then
                        dvDocumentos_CellDoubleClick(sender, e)
                    End If
                End If
            Else
                Exit Sub
            End If

' Target of the pula shortcut. Both the cell path and the header checkbox path end here.
Salta1:
            'Calcular o Saldo de todos os registros Selecionados
            Dim total As Double = 0
            Dim nCont As Integer = 0
            ' Scans rows in display order and stops at the first row whose ID does not evaluate to
            ' a number above zero, such as an empty trailing row. Ticked rows after such a row are
            ' therefore not counted.
            For p = 0 To dvDocumentos.RowCount - 1
                If Val(dvDocumentos.Rows(p).Cells("ID").Value) > 0 Then
                    If CBool(dvDocumentos.Rows(p).Cells("Selecionar").Value) Then
                        ' Example: two ticked rows with Saldo 100,50 and 49,50 give total 150 and
                        ' nCont 2, and txtBaixar shows 150 with two decimals in the current
                        ' culture.
                        total += isNumero(dvDocumentos.Rows(p).Cells("Saldo").Value.ToString)
                        nCont += 1
                    End If
                Else
                    Exit For
                End If
            Next

            txtBaixar.Text = FormatNumber(total, 2)
            GC.Collect()
        Catch ex As Exception
            ' Any failure, including a Saldo that isNumero cannot handle, is shown in a modal
            ' error box and the total is left as it was.
            frmModalGlobal = New MetroMessageBox(titulo:="Erro Inesperado.",
                                                     vMessagem:=ex.Message,
                                                     tipo:=MetroMessageBox.MessageIcon.Erro)
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally

        End Try
    End Sub


    ''' <summary>
    ''' Grid click entry point. It syncs the header checkbox, chooses the column used by the
    ''' in-results search, and then hands the click to ClicarNoGrid.
    ''' </summary>
    Private Sub dvDocumentos_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvDocumentos.CellClick

        If e.RowIndex >= 0 AndAlso Not dvDocumentos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            'Agora basta fazer a validação para ver se o clique foi sobre o botão
            Try

                ' Column index 17 is the column CheckboxNoHeader places the header checkbox over.
                ' After a click there, the header shows ticked only if every row reads as ticked.
                If e.RowIndex >= 0 AndAlso e.ColumnIndex = 17 Then
                    Dim allchecked As Boolean = True
                    For Each row As DataGridViewRow In dvDocumentos.Rows

                        ' EditedFormattedValue is used so that a checkbox edit not yet committed
                        ' counts with its new state.
                        If Not Convert.ToBoolean(row.Cells("Selecionar").EditedFormattedValue) Then
                            allchecked = False
                            Exit For
                        End If
                    Next
                    headerCheckBox.Checked = allchecked

                    ' Focus moves to the search box after ticking, so typing searches the results
                    ' at once.
                    SolarTextBox1.Focus()
                    SolarTextBox1.SelectAll()
                End If
                ' Only columns 0 to 15 can become the search column. Clicks on columns 16 and
                ' above keep the previous campoFiltroRetorno1, and the watermark keeps naming that
                ' column.
                If e.ColumnIndex < 16 Then
                    campoFiltroRetorno1 = e.ColumnIndex
                End If

                SolarTextBox1.WaterMarkText = "Buscar no Resultato por " & dvDocumentos.Columns(campoFiltroRetorno1).HeaderText

                ClicarNoGrid(sender, e)
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox(titulo:="Erro Inesperado.",
                                                     vMessagem:=ex.Message,
                                                     tipo:=MetroMessageBox.MessageIcon.Erro)
                frmModalGlobal.ShowDialog()
                Exit Sub
            Finally

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Checkbox columns are not sortable by default. Setting Programmatic lets dgSortColumns sort
    ''' them when their header is clicked. This is attached in the load handler, so it only affects
    ''' columns added after that point.
    ''' </summary>
    Private Sub dgColumnAdded(sender As Object, e As DataGridViewColumnEventArgs)
        If e.Column.[GetType]() Is GetType(DataGridViewCheckBoxColumn) Then
            e.Column.SortMode = DataGridViewColumnSortMode.Programmatic
        End If
    End Sub
    ''' <summary>
    ''' Sorts only columns in Programmatic mode. Automatic columns are left to the grid's own
    ''' sorting.
    ''' </summary>
    Private Sub dgSortColumns(sender As Object, e As DataGridViewCellMouseEventArgs)
        Dim dg As DataGridView = DirectCast(sender, DataGridView)
        Dim Column As DataGridViewColumn = dg.Columns(e.ColumnIndex)
        If Column.SortMode = DataGridViewColumnSortMode.Programmatic Then
            ' Clicking a different column than the current sort column always starts in ascending
            ' order.
            If dg.SortedColumn IsNot Nothing AndAlso dg.SortedColumn.Name <> Column.Name Then
                dg.Sort(Column, ListSortDirection.Ascending)
            Else
                ' Clicking the same column cycles through the states: None goes to Ascending,
                ' Ascending to Descending, and Descending back to Ascending.
                Select Case dg.SortOrder
                    Case SortOrder.None
                        dg.Sort(Column, ListSortDirection.Ascending)
                        Exit Select
                    Case SortOrder.Ascending
                        dg.Sort(Column, ListSortDirection.Descending)
                        Exit Select
                    Case SortOrder.Descending
                        dg.Sort(Column, ListSortDirection.Ascending)
                        Exit Select
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the configuration keys in a fixed order with one DataView whose RowFilter is replaced
    ''' for each key. dv(0) is only read after a Count check.
    ''' </summary>
    Private Sub frmAreceber_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'Carrega a primeira tela de informações e configurações
        dv = New DataView(dtConfigGeral)

        'Carregar a data atual
        dtBase.CustomFormat = "dd/MM/yyyy"

        ' The base date starts as today with the time part removed by the short-date conversion.
        dtBase.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        dtBase.Refresh()
        'Set the RowFilter property to filter the
        'recordset.
        filtro = "CHAVE = 302"
        ' Key 302 holds the daily interest rate shown with two decimals. When the key is missing,
        ' the literal 0,00 is shown instead.
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            'Calculando o juros diario
            txtJuros.Text = FormatNumber(dv(0).Row("Dados").ToString, 2)
        Else
            'Calculando o juros diario
            txtJuros.Text = "0,00"
        End If
        txtJuros.Refresh()

        ' This runs before totalmenteCarregado is set, so any combo change events raised here do
        ' not call Relaciona.
        SolarComboBox_1.SelectedIndex = 0
        SolarComboBox_1.Refresh()

        'Vamos verificar se a matirz juros e mora esta habilitada
        filtro = "CHAVE = 521"
        ' Key 521: any value other than 1 hides the interest and corrected-value columns. A
        ' missing key leaves both columns visible.
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString) <> 1 Then 'Não usa juros automático
                dvDocumentos.Columns("Juro").Visible = False
                dvDocumentos.Columns("Corrigido").Visible = False
            End If
        End If


        ' The sort handlers are wired at run time, so they apply only from this point of the load
        ' onward.
        AddHandler dvDocumentos.ColumnAdded, AddressOf dgColumnAdded
        AddHandler dvDocumentos.ColumnHeaderMouseClick, AddressOf dgSortColumns

        cudoLoad()

        ' Starts at 0 so that when key 654 is missing and gets inserted during this load, this
        ' load still uses 0 and not the inserted default of 1.
        carregararecebernoloadform = 0
        filtro = "CHAVE = 654"
        dv.RowFilter = filtro

        If dv.Count = 0 Then

            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                ' Creates key 654 with the value "1". A False return gives a warning asking for
                ' the key to be added by hand. Only IncluirKey_SysExceptions are caught, and any
                ' other exception leaves the load handler.
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(654, "CARREGAR CONTAS A RECEBER NA ABERTURA DO FORMULARIO", "1", False)
                If retorno = False Then
                    frmModalGlobal = New MetroMessageBox(titulo:="Erro na Tentativa de Incluir a Chave de Configuração 654",
                                                         vMessagem:="CARREGAR CONTAS A RECEBER NA ABERTURA DO FORMULARIO" & vbNewLine & "INCLUA MANUALMENTE.",
                                                         tipo:=MetroMessageBox.MessageIcon.Advert)

                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox(titulo:="Erro Inesperado.",
                                                     vMessagem:=ex.Message,
                                                     tipo:=MetroMessageBox.MessageIcon.Erro)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        Else
            'Vamos ler o parametro para carregar ou não a relação de titulos em aberto de contas a receber
            carregararecebernoloadform = CByte(dv(0).Row("Dados"))
        End If

        filtro = "CHAVE = 623"
        dv.RowFilter = filtro
        If dv.Count = 0 Then

            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                ' Creates key 623 with an empty value, which means no default search dates. The
                ' default-dates checkbox starts unticked.
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(623, "USAR DATAS DE BUSCA CONTAS A RECEBER COMO PADRÃO", "", False)
                If retorno = False Then
                    frmModalGlobal = New MetroMessageBox(titulo:="Erro na Tentativa de Incluir a Chave de Configuração 623",
                                                         vMessagem:="USAR DATAS DE BUSCA CONTAS A RECEBER COMO PADRÃO" & vbNewLine & "INCLUA MANUALMENTE.",
                                                         tipo:=MetroMessageBox.MessageIcon.Advert)

                    frmModalGlobal.ShowDialog()
                End If

                CHKTORNARPADRAO.Checked = 0

            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox(titulo:="Erro Inesperado.",
                                                     vMessagem:=ex.Message,
                                                     tipo:=MetroMessageBox.MessageIcon.Erro)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            If Not Trim(dv(0).Row("Dados").ToString) = "" Then
                'Vamos determinar as datas de busca para abrir
                Dim oInicio As String
                Dim oFim As String
                CHKTORNARPADRAO.Checked = 1

                'Pegue a data de busca anterior 
                oInicio = ExtencaoSolar.Left(dv(0).Row("Dados").ToString.Trim, 10)
                oFim = ExtencaoSolar.Right(dv(0).Row("Dados").ToString.Trim, 10)

                If IsDate(oInicio) Then
                    dtInicio.Value = FormatDateTime(CDate(oInicio), DateFormat.ShortDate)
                    dtFim.Value = FormatDateTime(CDate(oFim), DateFormat.ShortDate)
                End If
            Else
                ' A key that is present but blank is treated the same as having no default dates.
                CHKTORNARPADRAO.Checked = 0
            End If

        End If

        ' From here on, changes to the situation and type combos reload the list.
        totalmenteCarregado = True

        'Agora o comando de permissão detalhada
        If Not CBool(permissaoUsuario.Rows(0)("Permis01")) Then
            frmModalGlobal = New MetroMessageBox(titulo:="Acesso não Autorizado.",
                                              vMessagem:="Usuário sem níveis de permissões para completar a autenticação !!!",
                                              tipo:=MetroMessageBox.MessageIcon.Advert)

            frmModalGlobal.ShowDialog()
            Me.Close()
            Exit Sub

        End If
    End Sub
#Region "F I M    D O    M E T O D O   D E   L O A D"
    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        ' A one-shot timer: it stops itself first so that focus moves to txtParametro only once.
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' A one-shot timer that disposes the form when it fires.
        Timer1.Enabled = False
        Dispose()
    End Sub
#End Region
    Private Sub cboSutuacao_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSutuacao.SelectedValueChanged
        ' Guarded by totalmenteCarregado, so values set during load do not start a reload.
        If totalmenteCarregado = True Then
            Relaciona(False, Nothing, "")
        End If
    End Sub

    Private Sub cboTipo_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTipo.SelectedValueChanged
        If totalmenteCarregado = True Then
            Relaciona(False, Nothing, "")
        End If
    End Sub

    ''' <summary>
    ''' Unlike the value-changed handlers, the Leave handlers are not guarded and reload every time
    ''' focus leaves the combo.
    ''' </summary>
    Private Sub cboTipo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipo.Leave
        Relaciona(False, Nothing, "")
    End Sub

    Private Sub cboSutuacao_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSutuacao.Leave
        Relaciona(False, Nothing, "")
    End Sub

    Private Sub dtInicio_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtInicio.KeyDown
        ' Enter on the start date moves focus to the end date and reloads. Leaving the start date
        ' does nothing (see dtInicio_Leave).
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
            Relaciona(False, Nothing, "")
        End If
    End Sub

    Private Sub dtFim_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the end date keeps focus there and reloads. Leaving the end date also
            ' reloads, through dtFim_Leave.
            dtFim.Focus()
            Relaciona(False, Nothing, "")
        End If
    End Sub

    Private Sub picInfoCoi_MouseHover(sender As Object, e As System.EventArgs) Handles picInfoCoi.MouseHover
        Dim strTootips As String = "Se estiver fazendo a busca por VALOR ou por SALDO digite o valor e pressione ENTER ao final"
        ToolTip1.SetToolTip(picInfoCoi, strTootips)
    End Sub

    Private Sub PictureBox7_MouseHover(sender As Object, e As System.EventArgs) Handles PictureBox7.MouseHover
        Dim strTootips As String = "Se clicar neste simbolo na relação de contas" & vbNewLine &
            "Você tera a opção de abrir o módulo para manipular a previsão de recebimento."
        ToolTip1.SetToolTip(PictureBox7, strTootips)
    End Sub

    ''' <summary>
    ''' The exclusion text narrows the list by part of a name. Each keystroke clears the order,
    ''' product and reference fields before reloading, the same way txtParametro_TextChanged does.
    ''' </summary>
    Private Sub txtExceto_TextChanged(sender As Object, e As EventArgs) Handles txtExceto.TextChanged
        _oPedido = ""
        _oProduto = 0
        _oNProd = ""
        _oref = ""
        'Relacionar as cousas
        Try
            Relaciona(False, Nothing, "")
        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox(titulo:="Problemas ao Coletar informações de Contas a Receber",
                                                 vMessagem:="Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine &
                                                 txtParametro.Text.Trim & vbNewLine &
                                                 "Se o problema persistir." & vbNewLine &
                                                 "Informe ao Suporte.",
                                                 tipo:=MetroMessageBox.MessageIcon.Advert)

            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally

        End Try
    End Sub


    Private Sub PictureBox6_MouseHover(sender As Object, e As System.EventArgs) Handles PictureBox6.MouseHover

        Dim strTootips As String = " Quer Remover alguma coisa da Busca..." & vbNewLine &
            "Então Digite PARTE DO NOME da pessoa que deseja remover desta pesquisa."
        ToolTip1.SetToolTip(PictureBox6, strTootips)
    End Sub


    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Although the name refers to SolarComboBox_1, this handler is bound to cboFiltrar. Changing
    ''' the filter kind selects the parameter text and focuses it for a new entry.
    ''' </summary>
    Private Sub SolarComboBox_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFiltrar.SelectedIndexChanged
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub cboFiltrarTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFiltrarTipo.SelectedIndexChanged


    End Sub

    Private Sub dtInicio_Leave(sender As Object, e As EventArgs) Handles dtInicio.Leave


    End Sub

    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave
        Relaciona(False, Nothing, "")
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Reloads while typing, but only once the text reaches the minimum length in key 61, or when
    ''' it has been cleared. For example, with a minimum of 3, "ab" does not reload, "abc" does, and
    ''' deleting all text reloads the full list.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            _oPedido = ""
            _oProduto = 0
            _oNProd = ""
            _oref = ""
            Dim FiltroMinimo As Integer = 0
            Dim pesqParam1 As String
            Dim prPsq1 As DataView
            prPsq1 = New DataView(dtConfigGeral)
            pesqParam1 = "CHAVE = 61"
            'Set the RowFilter property to filter the recordset.
            prPsq1.RowFilter = pesqParam1
            If prPsq1.Count > 0 Then
                ' CInt expects a number in key 61. A non-numeric value raises an exception that
                ' the catch below does not handle.
                FiltroMinimo = CInt(prPsq1(0).Row("Dados").ToString)
            Else
                FiltroMinimo = 0
            End If
            If txtParametro.Text.Trim.Length >= FiltroMinimo OrElse txtParametro.Text.Trim.Length = 0 Then
                'Relacionar as cousas
                Relaciona(False, Nothing, "")
            End If

        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox(titulo:="Problemas ao Coletar informações de Contas a Receber",
                                                      vMessagem:="Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine &
                                                                txtParametro.Text.Trim & vbNewLine &
                                                                "Se o problema persistir." & vbNewLine &
                                                                "Informe ao Suporte.",
                                                      tipo:=MetroMessageBox.MessageIcon.Advert)

            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Searches only the rows already in the grid, without reloading. It highlights and scrolls to
    ''' the first match in column campoFiltroRetorno1 and then stops. Cells highlighted by earlier
    ''' searches are left to PFormataGridView, which runs before each search.
    ''' </summary>
    Private Sub SolarTextBox1_TextChanged(sender As Object, e As EventArgs) Handles SolarTextBox1.TextChanged
        Try
            Dim FiltroMinimo As Integer = 0
            Dim pesqParam1 As String
            Dim prPsq1 As DataView
            prPsq1 = New DataView(dtConfigGeral)
            pesqParam1 = "CHAVE = 61"
            'Set the RowFilter property to filter the recordset.
            prPsq1.RowFilter = pesqParam1
            If prPsq1.Count > 0 Then
                FiltroMinimo = CInt(prPsq1(0).Row("Dados").ToString)
            Else
                FiltroMinimo = 0
            End If
            ' No exception is made for empty text here. With a minimum of 0, empty text matches
            ' the first row, because every string contains the empty string.
            If SolarTextBox1.Text.Trim.Length >= FiltroMinimo Then
                dvDocumentos.ClearSelection()
                PFormataGridView()
                For i = 0 To dvDocumentos.Rows.Count - 1
                    ' Rows whose first cell is Nothing, such as the new-row placeholder, are
                    ' skipped.
                    If dvDocumentos.Rows(i).Cells(0).Value IsNot Nothing Then
                        Dim isNumerico As Boolean = False

                        ' Text that isNumero reads as above zero switches to prefix matching. For
                        ' example, "12" matches "1250,00" but not "812". Any other text matches
                        ' anywhere in the cell, ignoring case.
                        If isNumero(SolarTextBox1.Text.Trim) > 0 Then
                            isNumerico = True
                        End If
                        If isNumerico = False Then

                            If dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Value.ToString.ToUpper.Contains(SolarTextBox1.Text.Trim.ToUpper) Then
                                dvDocumentos.Rows(i).Selected = True
                                dvDocumentos.FirstDisplayedScrollingRowIndex = i

                                dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.BackColor = Color.Orange
                                dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.ForeColor = Color.White
                                Exit For
                            End If
                        Else
                            If dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Value.ToString.ToUpper.StartsWith(SolarTextBox1.Text.Trim.ToUpper) Then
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
    ''' The Down arrow jumps into the grid at its first cell. Enter either filters by managerial
    ''' account, reloads the list, or only moves into the grid, depending on the filter kind chosen
    ''' in cboFiltrar.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
            dvDocumentos.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Filter index 4 is account filtering. The account code is taken from the first five
            ' characters of the parameter, for example "00123 Vendas" gives 123.
            If cboFiltrar.SelectedIndex = 4 Then
                'aqui é o codigo para filtrar por conta gerencial
                Dim oConta As Integer = 0
                If Not txtParametro.Text.Trim = "" Then
                    Try
                        If Val(ExtencaoSolar.Left(txtParametro.Text.Trim, 5)) > 0 Then
                            'Relacionar por conta Gerencial
                            oConta = Val(ExtencaoSolar.Left(txtParametro.Text.Trim, 5))
                            ' RelacaoContas is called with True, as in the header checkbox path,
                            ' and focus then moves to the grid's first cell.
                            RelacaoContas(oConta, True)
                            dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
                            dvDocumentos.Focus()
                        Else
                            ' This test is the same as the outer one, which was already false, so
                            ' parameter text that does not start with a positive number ends in
                            ' the warning below.
                            If Val(ExtencaoSolar.Left(txtParametro.Text.Trim, 5)) > 0 Then
                                ChamaFormPesquisaContas(0)

                            Else
                                'Não é conta gerencial
                                frmModalGlobal = New MetroMessageBox(titulo:="Complete as informações.",
                                                                      vMessagem:="Selecione antes uma Conta Gerencial.",
                                                                      tipo:=MetroMessageBox.MessageIcon.Advert)
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                            End If
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox(titulo:="Erro.",
                                                                      vMessagem:=ex.Message,
                                                                      tipo:=MetroMessageBox.MessageIcon.Erro)
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End Try
                Else
                    ' An empty parameter opens the account search form with 0.
                    ChamaFormPesquisaContas(0)
                End If
            ElseIf Not cboFiltrar.Text.Trim = "Saldo" AndAlso Not cboFiltrar.Text.Trim = "Valor" Then
                Relaciona(False, Nothing, "")

            Else
                dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
                dvDocumentos.Focus()

            End If

        End If
    End Sub

End Class
