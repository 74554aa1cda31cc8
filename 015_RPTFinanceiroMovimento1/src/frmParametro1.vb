' Parameter form for a financial movement report: the user picks a date range, the date field to
' filter on and a sort order, and ProcessarRelatorio turns those choices into a printable data
' set. ProcessarRelatorio first calls SaldosGeral, which reads today's cash, safe, bank and cheque
' balances into the saldo fields and dtSaldos. It then copies them into a one-row table built by
' TabelaSaldos. Next it fetches payables and receivables for the same range and filter, maps both
' onto the column set from TableContas, merges and sorts them, and hands the result and the
' balance row to frmPrinter while this form hides itself. The label and menu-bar mouse handlers
' share drag, mousex and mousey so the window can be moved by dragging them.
Imports System.ComponentModel
Imports System.Threading
Imports Loguin.Entidades
Imports Key.Entidades
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports System.Data.SqlClient
Imports EmailUnidanfe.BLL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Public Class frmParametro1
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        drag = False
    End Sub

    ''' <summary>
    ''' Moves the form only while a MouseDown has set drag; MousePosition is in screen coordinates,
    ''' the same space as Left and Top of a top-level form.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If drag = True Then
            Me.Left = MousePosition.X - mousex ' nova posição de posição do formulário
            Me.Top = MousePosition.Y - mousey ' nova posição de posição do formulário
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseMove
        If drag = True Then
            Me.Left = MousePosition.X - mousex ' nova posição de posição do formulário
            Me.Top = MousePosition.Y - mousey ' nova posição de posição do formulário
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner so the move handler keeps it
    ''' constant; clicking 40 px right of the left edge gives mousex = 40, and each move then sets
    ''' Left to cursor X minus 40.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag = True Then
            Me.Left = MousePosition.X - mousex ' nova posição de posição do formulário
            Me.Top = MousePosition.Y - mousey ' nova posição de posição do formulário
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub
#Region "Animações"

    ''' <summary>
    ''' Raises Opacity in steps of 0.5 on the UI thread: tmp takes 0, 0.5 and 1.0, then becomes 1.5
    ''' and ends the loop, so the form passes through three opacity levels with a 2 ms pause each
    ''' and ends fully opaque. Refresh forces a repaint at each step because the loop blocks message
    ''' processing.
    ''' </summary>
    Sub fade_in()
        Dim tmp As Double = 0
        Do
            Me.Opacity = tmp  'set opacity value 
            Me.Refresh()        'update the form
            Thread.Sleep(2)    'sleep 
            tmp = tmp + 0.5    'increase opacity 
        Loop Until tmp > 1.1     'loop condition 
    End Sub

#End Region
#Region "Variaveis da Class"
    ''' <summary>
    ''' Drag state shared by every mouse handler: set on MouseDown, cleared on MouseUp.
    ''' </summary>
    Dim drag As Boolean = False
    ''' <summary>
    ''' Cursor offset from the form's top-left corner, in screen pixels, captured at MouseDown.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Public fields the caller fills before showing the form; ProcessarRelatorio passes
    ''' dtConfigGeral, _pathApp, LinhaConexao, usuario and DadosEmpresaLogada on to frmPrinter, and
    ''' the Load handler reads usuario and DadosEmpresaLogada.
    ''' </summary>
    Public dtConfigGeral As DataTable  
    Public _pathApp As String
    Public LinhaConexao As String 
    Public usuario As Key_Usuario 
    Public DadosEmpresaLogada As Key_Empresa 
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public pastaUninfedaEmpresaSelecionada As String
#End Region
    Dim _ObterrelacaoContasaReceber As ObterRelacaoContasAReceberBo
    Dim _ObterrelacaoContasaPagar As ObterRelacaoContasAPagarBo
    Dim _ObterSaldoCaixaGeal As ObterSaldoDisponivelGeralBo
    Dim _CX_CONTA As CX_CONTA

    Dim frmModalGlobal As New Form
#Region "Geral de Saldos"
    Dim dtResultado As New DataTable
    Dim dtAreceber As New DataTable
    Dim dtApagar As New DataTable
    ''' <summary>
    ''' Holds the DataSet from the last SaldosGeral call; ProcessarRelatorio only checks its table
    ''' count to decide whether to emit a balance row.
    ''' </summary>
    Dim dtSaldos As New DataSet
    ''' <summary>
    ''' Receives the merged payable and receivable rows before they are sorted.
    ''' </summary>
    Dim dtAgrupadas As New DataTable
    ''' <summary>
    ''' Reads the balances as of today into the saldo fields. Each figure is taken from the first
    ''' row of a named table in the BO's DataSet, and only when that table exists and has a row.
    ''' </summary>
    Public Sub SaldosGeral()
        Dim dsSaldosGeral As New DataSet
        anoReferencia = Now.Year
        ' Builds today as dd/MM/yyyy with ZeroFill padding day and month to two digits, then
        ' rewrites it as long-date text with an initial capital; that same text is parsed back
        ' into a date for the query.
        dataReferencia = ZeroFill(Now.Day.ToString, 2) & "/" & ZeroFill(Now.Month.ToString, 2) & "/" & anoReferencia
        dataReferencia = StringPrimeiraLetraMaiuscula(FormatDateTime(CDate(dataReferencia), DateFormat.LongDate).ToString)
        ' Resets every balance to zero so that a table missing from the result, or one with no
        ' rows, reports zero instead of the previous run's value.
        saldoPRC = 0
        saldoPPC = 0
        saldoPR = 0
        saldoPP = 0
        saldoCaixaG = 0
        saldoCofreG = 0
        saldoContasG = 0
        saldoChequesG = 0
        saldoChequesGP = 0
        Try
            _ObterSaldoCaixaGeal = New ObterSaldoDisponivelGeralBo
            ' Asks the BO for balances as of the short form of today's date; the value read below
            ' is run through isNumero and then CDec before it is stored in the Double field.
            dsSaldosGeral = _ObterSaldoCaixaGeal.ObterSaldoDisponivelGeral(CDate(FormatDateTime(CDate(dataReferencia), DateFormat.ShortDate)), 0)
            If Not dsSaldosGeral Is Nothing Then
                If Not dsSaldosGeral.Tables("CX_CAIXA") Is Nothing Then
                    If dsSaldosGeral.Tables("CX_CAIXA").Rows.Count > 0 Then
                        saldoCaixaG = CDec(Extencao.ExtencaoSolar.isNumero(dsSaldosGeral.Tables("CX_CAIXA").Rows(0).Item("SaldoCaixa").ToString))
                    End If
                End If
                If Not dsSaldosGeral.Tables("CX_COFRE") Is Nothing Then
                    If dsSaldosGeral.Tables("CX_COFRE").Rows.Count > 0 Then
                        saldoCofreG = CDec(Extencao.ExtencaoSolar.isNumero(dsSaldosGeral.Tables("CX_COFRE").Rows(0).Item("SaldoCofre").ToString))
                    End If
                End If
                If Not dsSaldosGeral.Tables("CX_BANCO") Is Nothing Then
                    If dsSaldosGeral.Tables("CX_BANCO").Rows.Count > 0 Then
                        saldoContasG = CDec(Extencao.ExtencaoSolar.isNumero(dsSaldosGeral.Tables("CX_BANCO").Rows(0).Item("SaldoBanco").ToString))
                    End If
                End If
                If Not dsSaldosGeral.Tables("CX_CHEQUE") Is Nothing Then
                    If dsSaldosGeral.Tables("CX_CHEQUE").Rows.Count > 0 Then
                        ' The cheque table supplies two figures, the total and the lost amount;
                        ' only the total is placed in the report's balance row.
                        saldoChequesG = CDec(Extencao.ExtencaoSolar.isNumero(dsSaldosGeral.Tables("CX_CHEQUE").Rows(0).Item("SomaDeValorTotal").ToString))
                        saldoChequesGP = CDec(Extencao.ExtencaoSolar.isNumero(dsSaldosGeral.Tables("CX_CHEQUE").Rows(0).Item("SomaDeValorPerdido").ToString))
                    End If
                End If
                If Not dsSaldosGeral.Tables("CX_BANCO_PD") Is Nothing Then
                    If dsSaldosGeral.Tables("CX_BANCO_PD").Rows.Count > 0 Then
                        saldoPP = CDec(Extencao.ExtencaoSolar.isNumero(dsSaldosGeral.Tables("CX_BANCO_PD").Rows(0).Item("SomaDeDebito").ToString))
                    End If
                End If
                If Not dsSaldosGeral.Tables("CX_BANCO_PR") Is Nothing Then
                    If dsSaldosGeral.Tables("CX_BANCO_PR").Rows.Count > 0 Then
                        saldoPR = CDec(Extencao.ExtencaoSolar.isNumero(dsSaldosGeral.Tables("CX_BANCO_PR").Rows(0).Item("SomaDeCredito").ToString))

                    End If
                End If
                If Not dsSaldosGeral.Tables("CX_CAIXA_D") Is Nothing Then
                    If dsSaldosGeral.Tables("CX_CAIXA_D").Rows.Count > 0 Then
                        saldoPPC = CDec(Extencao.ExtencaoSolar.isNumero(dsSaldosGeral.Tables("CX_CAIXA_D").Rows(0).Item("SomaDeDebito").ToString))
                    End If
                End If
                If Not dsSaldosGeral.Tables("CX_CAIXA_C") Is Nothing Then
                    If dsSaldosGeral.Tables("CX_CAIXA_C").Rows.Count > 0 Then
                        saldoPRC = CDec(Extencao.ExtencaoSolar.isNumero(dsSaldosGeral.Tables("CX_CAIXA_C").Rows(0).Item("SomaDeCredito").ToString))

                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure, such as a field CDec cannot convert, is shown in a modal box, and
            ' balances read before the failure keep their values.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterSaldoCaixaGeal = Nothing
            GC.Collect()
            ' Runs even after an error: if the BO call itself threw, dsSaldosGeral is still the
            ' empty DataSet created above, so dtSaldos has no tables and ProcessarRelatorio adds
            ' no balance row.
            dtSaldos = dsSaldosGeral
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Builds the report on the UI thread: balances first, then payables and receivables for the
    ''' chosen range. If any rows result, frmPrinter opens with them; otherwise a message box
    ''' explains that nothing was found.
    ''' </summary>
    Sub ProcessarRelatorio()
        Try 
            SaldosGeral()
            ' Maps the combo index to the date column the BOs filter on: 0 gives DMov, 1 gives
            ' DEmis, 2 gives DVenc, and any other index, such as -1 with nothing selected, keeps
            ' DMov.
            Dim TipoFiltro As String = "DMov"
            If cboFiltrar.SelectedIndex = 0 Then
                TipoFiltro = "DMov"
            ElseIf cboFiltrar.SelectedIndex = 1 Then
                TipoFiltro = "DEmis"
            ElseIf cboFiltrar.SelectedIndex = 2 Then
                TipoFiltro = "DVenc"
            End If
            ' Two separate tables with the same schema, one per side, so rows from each BO are
            ' mapped independently before the merge.
            Dim TableMovimentoPagar As DataTable = TableContas()
            Dim TableMovimentoReceber As DataTable = TableContas()
            Dim dtSaldosGeral As DataTable = TabelaSaldos()
            Dim _rowSaldo As DataRow
            ' A balance row is added only when SaldosGeral left at least one table in dtSaldos;
            ' otherwise frmPrinter receives an empty table that still has the TabelaSaldos schema.
            If dtSaldos.Tables.Count > 0 Then
                _rowSaldo = dtSaldosGeral.NewRow
                ' Each balance is rounded to two decimals by FormatNumber before it is stored in
                ' its Double column.
                _rowSaldo.Item("Caixa_Disponivel") = FormatNumber(saldoCaixaG, 2)
                _rowSaldo.Item("Caixa_FuturoC") = FormatNumber(saldoPPC, 2)
                _rowSaldo.Item("Caixa_FuturoD") = FormatNumber(saldoPRC, 2)
                _rowSaldo.Item("Bancos_Disponivel") = FormatNumber(saldoContasG, 2)
                _rowSaldo.Item("Bancos_FuturoC") = FormatNumber(saldoPP, 2)
                _rowSaldo.Item("Bancos_FuturoD") = FormatNumber(saldoPR, 2)
                _rowSaldo.Item("Cheques_Disponivel") = FormatNumber(saldoChequesG, 2)
                _rowSaldo.Item("Cofre") = FormatNumber(saldoCofreG, 2)
                dtSaldosGeral.Rows.Add(_rowSaldo)
            End If

            _ObterrelacaoContasaPagar = New ObterRelacaoContasAPagarBo
            ' Both BO calls receive the same dtIni and dtFim range and the same TipoFiltro; every
            ' other argument is a fixed literal, so no other choice made on this form reaches
            ' either query.
            dtApagar = _ObterrelacaoContasaPagar.ObterRelacaoContasAPagar(0, "", "", _
                                                                           dtIni.Value, dtFim.Value, _
                                                                           0, "", "", Nothing, Nothing, Nothing, _
                                                                           0.00, "0", "0", "", "", _
                                                                           "", 0.00, _
                                                                           TipoFiltro, 0, Nothing, 0, "", False, _
                                                                           "", "", _
                                                                           True, _
                                                                           0, False)

            ' Copies each payable into the shared schema: CClifor goes to ClienteFornecedor,
            ' NClifor to OBS, and Saldo, passed through isNumero and FormatNumber, to Pago. The
            ' DMov, DVenc and CConta text is converted by the typed columns on assignment.
            For Each _RowAPagar As DataRow In dtApagar.Rows
                Dim _DrowAP As DataRow = TableMovimentoPagar.NewRow
                _DrowAP.Item("DMov") = _RowAPagar.Item("DMov").ToString
                _DrowAP.Item("DVenc") = _RowAPagar.Item("DVenc").ToString
                _DrowAP.Item("Doc") = _RowAPagar.Item("Doc").ToString
                _DrowAP.Item("ClienteFornecedor") = _RowAPagar.Item("CClifor").ToString
                _DrowAP.Item("OBS") = _RowAPagar.Item("NClifor").ToString
                _DrowAP.Item("CConta") = _RowAPagar.Item("CConta").ToString
                _DrowAP.Item("NConta") = _RowAPagar.Item("NConta").ToString
                _DrowAP.Item("Pago") = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(_RowAPagar.Item("Saldo").ToString), 2)
                _DrowAP.Item("Natu") = _RowAPagar.Item("Natu").ToString
                TableMovimentoPagar.Rows.Add(_DrowAP)
            Next

            _ObterrelacaoContasaReceber = New ObterRelacaoContasAReceberBo
            dtAreceber = _ObterrelacaoContasaReceber.ObterRelacaoContasAReceber(0, "", "", _
                                                                                dtIni.Value, dtFim.Value, _
                                                                                0, "", "", Nothing, Nothing, Nothing, _
                                                                                0.00, "0", "0", "", "", _
                                                                                "", 0.00, _
                                                                                TipoFiltro, 0, Nothing, 0, "", False, _
                                                                                "", "", _
                                                                                True, _
                                                                                0, 0, 0, 0, True, False, Nothing, False)


            ' Same mapping as the payables loop, so both sides share one column layout and can be
            ' merged.
            For Each _RowaReceber As DataRow In dtAreceber.Rows
                Dim _DrowareR As DataRow = TableMovimentoReceber.NewRow
                _DrowareR.Item("DMov") = _RowaReceber.Item("DMov").ToString
                _DrowareR.Item("DVenc") = _RowaReceber.Item("DVenc").ToString
                _DrowareR.Item("Doc") = _RowaReceber.Item("Doc").ToString
                _DrowareR.Item("ClienteFornecedor") = _RowaReceber.Item("CClifor").ToString
                _DrowareR.Item("OBS") = _RowaReceber.Item("NClifor").ToString
                _DrowareR.Item("CConta") = _RowaReceber.Item("CConta").ToString
                _DrowareR.Item("NConta") = _RowaReceber.Item("NConta").ToString
                _DrowareR.Item("Pago") = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(_RowaReceber.Item("Saldo").ToString), 2)
                _DrowareR.Item("Natu") = _RowaReceber.Item("Natu").ToString
                TableMovimentoReceber.Rows.Add(_DrowareR)
            Next
            ' The tables have no primary key, so Merge appends rows instead of matching them;
            ' payables go in first and receivables after.
            dtAgrupadas.Merge(TableMovimentoPagar)
            dtAgrupadas.Merge(TableMovimentoReceber)
            Dim Dtagrupado As New DataTable
            ' Sort choice: optOriginal orders by movement date, optCreditos by Natu ascending, and
            ' any other option by Natu descending. ToTable returns a new sorted copy, leaving
            ' dtAgrupadas in merge order.
            If optOriginal.Checked = True Then
                Dim Dview As DataView = New DataView(dtAgrupadas)
                Dview.Sort = "DMov ASC"
                Dtagrupado = Dview.ToTable
            ElseIf optCreditos.Checked = True Then
                Dim Dview As DataView = New DataView(dtAgrupadas)
                Dview.Sort = "Natu ASC"
                Dtagrupado = Dview.ToTable
            Else
                Dim Dview As DataView = New DataView(dtAgrupadas)
                Dview.Sort = "Natu DESC"
                Dtagrupado = Dview.ToTable
            End If


            Try
                ' An empty result is thrown on purpose so the inner catch shows the no-results
                ' message and this form stays visible for new parameters.
                If Dtagrupado.Rows.Count > 0 Then
                    Dim frmImprimir As New frmPrinter
                    frmImprimir.executavelUninfe = Me.executavelUninfe
                    ' Passes the sorted movement table, the balance table, the configuration and
                    ' the date range. optS decides the boolean argument, and the start date is
                    ' parsed again from dtIni's text.
                    frmImprimir = New frmPrinter(_pathApp, usuario, DadosEmpresaLogada, _
                               LinhaConexao, _
                              "Relatório de Análise ", " Financeira. ", _
                               "Relatório de Análise Financeira", _
                               IIf(optS.Checked = True, True, False), _
                              "Movimento de Análise Financeira : " & dtIni.Text & "-" & dtFim.Value, Dtagrupado, Nothing, dtConfigGeral, CDate(dtIni.Text), CDate(dtFim.Value), False, 1, dtSaldosGeral)
                    ' Hides this form instead of closing it, so it stays alive while the report
                    ' form is open.
                    Me.ShowInTaskbar = False
                    frmImprimir.Show()
                    Me.Hide()
                Else
                    Throw New ObterRelacaoContaGerencialExceptions("Não Encontramos nenhum resultado para sua consulta.")
                End If
            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Contas Gerenciais", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the empty schema both movement sides share. The typed columns convert the string
    ''' values ProcessarRelatorio copies in, and Pago defaults to 0, so a row added without an
    ''' amount holds zero.
    ''' </summary>
    Public Function TableContas() As DataTable
        Dim dtTabelaMovimento As New DataTable
        Try
            dtTabelaMovimento.Columns.Add("DMov", GetType(Date))
            dtTabelaMovimento.Columns.Add("DVenc", GetType(Date))
            dtTabelaMovimento.Columns.Add("Doc", GetType(String))
            dtTabelaMovimento.Columns.Add("ClienteFornecedor", GetType(String))
            dtTabelaMovimento.Columns.Add("OBS", GetType(String))
            dtTabelaMovimento.Columns.Add("CConta", GetType(Integer))
            dtTabelaMovimento.Columns.Add("NConta", GetType(String))
            dtTabelaMovimento.Columns.Add("Natu", GetType(String))
            dtTabelaMovimento.Columns.Add("Pago", GetType(Double))
            dtTabelaMovimento.Columns("Pago").DefaultValue = 0
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Contas Gerenciais", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return dtTabelaMovimento
    End Function
    ''' <summary>
    ''' Builds the balance schema handed to frmPrinter; every column is a Double that defaults to 0,
    ''' so any column left unset reads as zero.
    ''' </summary>
    Public Function TabelaSaldos() As DataTable
        Dim dtTabelaSaldos As New DataTable
        Try
            dtTabelaSaldos.Columns.Add("Caixa_Disponivel", GetType(Double))
            dtTabelaSaldos.Columns.Add("Bancos_Disponivel", GetType(Double))
            dtTabelaSaldos.Columns.Add("Cheques_Disponivel", GetType(Double))
            dtTabelaSaldos.Columns.Add("Caixa_FuturoC", GetType(Double))
            dtTabelaSaldos.Columns.Add("Bancos_FuturoC", GetType(Double))
            dtTabelaSaldos.Columns.Add("Caixa_FuturoD", GetType(Double))
            dtTabelaSaldos.Columns.Add("Bancos_FuturoD", GetType(Double))
            dtTabelaSaldos.Columns.Add("Cofre", GetType(Double))
            dtTabelaSaldos.Columns("Caixa_Disponivel").DefaultValue = 0
            dtTabelaSaldos.Columns("Bancos_Disponivel").DefaultValue = 0
            dtTabelaSaldos.Columns("Cheques_Disponivel").DefaultValue = 0
            dtTabelaSaldos.Columns("Caixa_FuturoC").DefaultValue = 0
            dtTabelaSaldos.Columns("Bancos_FuturoC").DefaultValue = 0
            dtTabelaSaldos.Columns("Caixa_FuturoD").DefaultValue = 0
            dtTabelaSaldos.Columns("Bancos_FuturoD").DefaultValue = 0
            dtTabelaSaldos.Columns("Cofre").DefaultValue = 0
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Contas Gerenciais", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return dtTabelaSaldos
    End Function

    ''' <summary>
    ''' Only constructs a frmPrinter on the worker thread started by the Load handler; the instance
    ''' is neither returned nor kept.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim frmImpressao As New frmPrinter
    End Sub

    ''' <summary>
    ''' Enter moves focus to the end date and sets it to the last day of the start date's month
    ''' through UltimoDiaMes, so one keypress fills a one-month range.
    ''' </summary>
    Private Sub dtIni_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtIni.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
            dtFim.Value = FormatDateTime(UltimoDiaMes(dtIni.Value), DateFormat.ShortDate)
        End If
    End Sub

    Private Sub btnDesistir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesistir.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Enter walks the fields in order: start date, end date, filter combo, then the print button.
    ''' </summary>
    Private Sub dtFim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboFiltrar.Focus()
        End If
    End Sub

    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
    End Sub
    ''' <summary>
    ''' Defaults the range to the current month and the filter to index 2, which ProcessarRelatorio
    ''' maps to DVenc, then shows the user and the version. usuario must be set before the form
    ''' loads because it is read outside the Try.
    ''' </summary>
    Private Sub frmParametros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtIni.Value = FormatDateTime(PrimeiroDiaMes(Now), DateFormat.ShortDate)
        dtFim.Value = FormatDateTime(UltimoDiaMes(Now), DateFormat.ShortDate)
        cboFiltrar.SelectedIndex = 2
        ' This shared Control property switches off cross-thread access checks for all controls
        ' before the background worker starts.
        CheckForIllegalCrossThreadCalls = False
        BackgroundWorker1.RunWorkerAsync()
        lblUsuario.Text &= usuario.NUsuario.ToString
        ' Company details are read inside the Try: if DadosEmpresaLogada or one of its fields
        ' fails, the label falls back to the version alone.
        Try
            Dim _version As System.Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            _version = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try
        fade_in()
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' The only caller of ProcessarRelatorio shown; the whole report is built on the UI thread, so
    ''' the form does not respond until it finishes.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        ProcessarRelatorio()
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub cboFiltrar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFiltrar.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnImprimir.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Future-movement sums set by SaldosGeral: PP and PR come from the bank debit and credit
    ''' tables, and PPC and PRC from the cash debit and credit tables.
    ''' </summary>
    Dim saldoPP As Double = 0
    Dim saldoPR As Double = 0
    Dim saldoPPC As Double = 0
    Dim saldoPRC As Double = 0

    ''' <summary>
    ''' Current balances for cash, safe, bank accounts and cheques, plus the lost-cheque amount; all
    ''' are reset to zero at the start of every SaldosGeral call.
    ''' </summary>
    Dim saldoCaixaG As Double = 0
    Dim saldoCofreG As Double = 0
    Dim saldoContasG As Double = 0
    Dim saldoChequesG As Double = 0
    Dim saldoChequesGP As Double = 0
    ''' <summary>
    ''' Reference year and date text that SaldosGeral rebuilds from the system clock on every call.
    ''' </summary>
    Dim anoReferencia As Integer = 0
    Dim dataReferencia As String = ""

End Class
