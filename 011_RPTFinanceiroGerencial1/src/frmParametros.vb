' Collects parameters for a managerial account report, fetches the account list plus paid and
' received entries for a date range, totals the entries per account and opens the result in
' frmPrinter. The user picks an account by typing its code or through the account search form,
' whose choice is written into txtCConta with the code in its first five characters; the Enter
' handler and ProcessarRelatorio both read the code back from that prefix with Val.
' ProcessarRelatorio is the main path: it reads the checkboxes and options, queries three business
' objects, fills the Valor column, drops or sorts rows and hands the table to the printer form.
' The caller must set the public fields before the form loads, because Load reads usuario directly
' and the report passes the rest on. The window is moved by dragging its title picture, label or
' menu bar, which all share one drag state.
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports System.ComponentModel
Imports System
Imports System.Data
Imports System.Linq
Imports System.Windows.Forms


Public Class frmParametros
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' Shared by the three sets of mouse handlers: MouseDown sets it and stores the cursor offset
    ''' from the form's top-left corner in mousex and mousey, MouseMove repositions the form while
    ''' it is set, and MouseUp clears it.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Set by the caller before showing the form; dtConfigGeral, usuario and DadosEmpresaLogada are
    ''' passed to the account search form, and these plus _pathApp and LinhaConexao go to
    ''' frmPrinter.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public pastaUninfedaEmpresaSelecionada As String


    Dim _RelacaoContaGerencial As Cadastro.BLL.ObterRelacaoContaGerencialBo
    Dim _ObterrelacaoContasRecebidas As Global.Financeiro.BLL.ObterrelacaoContasRecebidasBo
    Dim _ObterrelacaoContasPagas As Global.Financeiro.BLL.ObterrelacaoContasPagasBo
    Dim _CX_CONTA As Key.Entidades.CX_CONTA
    Dim frmModalGlobal As Form = New Form
    ''' <summary>
    ''' Holds the code typed in txtCConta as text; it is converted to Integer implicitly when passed
    ''' to RelacaoContas.
    ''' </summary>
    Dim CConta As String
    Dim dtResultado As DataTable = New DataTable
    Dim dtRecebidas As DataTable = New DataTable
    Dim dtPagas As DataTable = New DataTable
    ''' <summary>
    ''' Written by both RelacaoContas and ProcessarRelatorio; the report always reloads it, so a
    ''' lookup result does not carry into the report.
    ''' </summary>
    Dim dtContas As DataTable = New DataTable
    Dim oFormContas As VIew.Cadastros.frmConsultaContaGerencial
    Dim _ObterRelacaoContas As Cadastro.BLL.ObterRelacaoContaGerencialBo

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        Me.drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If Me.drag Then
            Me.Left = Control.MousePosition.X - Me.mousex
            Me.Top = Control.MousePosition.Y - Me.mousey
        End If
    End Sub

    ''' <summary>
    ''' The offset is kept in screen coordinates so MouseMove can subtract it from the current
    ''' cursor position; with the cursor at X 500 and the form at Left 420, mousex is 80, and moving
    ''' the cursor to 530 puts the form at 450.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        Me.drag = True
        Me.mousex = Control.MousePosition.X - Me.Left
        Me.mousey = Control.MousePosition.Y - Me.Top
    End Sub

    Private Sub lblRotulo_MouseUp(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseUp
        Me.drag = False
    End Sub

    Private Sub lblRotulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseMove
        If Me.drag Then
            Me.Left = Control.MousePosition.X - Me.mousex
            Me.Top = Control.MousePosition.Y - Me.mousey
        End If
    End Sub

    Private Sub lblRotulo_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseDown
        Me.drag = True
        Me.mousex = Control.MousePosition.X - Me.Left
        Me.mousey = Control.MousePosition.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        Me.drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If Me.drag Then
            Me.Left = Control.MousePosition.X - Me.mousex
            Me.Top = Control.MousePosition.Y - Me.mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        Me.drag = True
        Me.mousex = Control.MousePosition.X - Me.Left
        Me.mousey = Control.MousePosition.Y - Me.Top
    End Sub

#Region "Efeito Inicial Formulário"
    ''' <summary>
    ''' Steps the opacity through 0, 0.5 and 1.0 and stops when the counter reaches 1.5, which
    ''' exceeds 1.1; each step repaints and sleeps 2 ms, so the fade takes three frames and holds
    ''' the UI thread while it runs.
    ''' </summary>
    Public Sub fade_in()
        Dim dblOpacidade As Double = 0
        Do
            Me.Opacity = dblOpacidade
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            dblOpacidade = dblOpacidade + 0.5
        Loop While dblOpacidade <= 1.1
    End Sub
#End Region

#Region "Exibe Agenda Cster"
    ''' <summary>
    ''' The query arguments are fixed ("C", "A" and empty filters), so the code given here only
    ''' decides whether the query runs at all; the rows land in dtContas.
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Integer)
        Try
            ' Exit Try still runs the Finally block, so a zero or negative code skips the query
            ' but still releases the business object.
            If Val(CConta) <= 0 Then Exit Try

            _ObterRelacaoContas = New Cadastro.BLL.ObterRelacaoContaGerencialBo
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, 0, "", "", "", "", "", "C", "A", "", Nothing, "")
            ' A Nothing result is turned into the business object's own exception, so the user
            ' sees the specific collection-failure message instead of the generic one.
            If dtContas Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            End If

        Catch ex As Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.",
                                                            "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine &
                                                            "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                                                           ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Drops the business object reference and forces a collection; ProcessarRelatorio ends
            ' with the same pattern.
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

#Region "Chama Formulário de pesquisa de CONTAS"
    ''' <summary>
    ''' Opens the account search modally with the caller's config, user and company, and after it
    ''' closes writes the chosen account into txtCConta; a code of zero leaves the field unchanged.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New VIew.Cadastros.frmConsultaContaGerencial
            oFormContas.dtConfigGeral = Me.dtConfigGeral
            oFormContas.usuario = Me.usuario
            oFormContas.DadosEmpresaLogada = Me.DadosEmpresaLogada

            'esta consulta é para emissão de relatórios somente as contas analíticas podem ser escolhidas.
            'logo a combo com esta informação receberá a opção analítica em modo FIXO.

            oFormContas.cboTipo.Text = "ANALÍTICA"

            ' The wait window is closed before ShowDialog so it does not stay over the modal
            ' search; the Finally closes it again in case building the form throws first.
            Wait.BLL.Wait.Close()

            oFormContas.ShowDialog()
            If Val(oFormContas.CCOnta) > 0 Then
                ' The code comes first, passed through ZeroFill with length 5, then a space and
                ' the name, so Left(..., 5) elsewhere recovers it; a field starting "00042" reads
                ' back through Val as 42.
                txtCConta.Text = ExtencaoSolar.ZeroFill(oFormContas.CCOnta.ToString.Trim, 5) & " " & oFormContas.NCOnta.ToString.Trim
            End If

            btnImprimir.Focus()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                                                           ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

#End Region

#Region "Dispara a procura de registros de CONTAS"
    ''' <summary>
    ''' Enter on the account field either looks up the typed code or, when the field is empty, opens
    ''' the search form; any exception that escapes the inner handlers is swallowed by the outer
    ''' Catch.
    ''' </summary>
    Private Sub txtCConta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCConta.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' The lookup runs only when MEUBloqueiaDigitacao is not Nao; with Nao, Enter does
                ' nothing here.
                If txtCConta.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Nao Then Exit Sub
                '  ' se o conteudo do campo CCONTA não estiver vazio executa uma pesquisa a procura do CCONTA 
                '  ' ao encontrar exibem os dados nos campos devidos.

                If txtCConta.Text.Trim <> "" Then
                    Try
                        ' Val reads only leading digits, so "00042 CAIXA" gives 42 and a prefix
                        ' such as "ABCDE" gives 0.
                        If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                            CConta = Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
                            RelacaoContas(CConta)
                            btnImprimir.Focus()
                        Else
                            ' This test repeats the one above and is reached only when that one
                            ' was false, so a zero or non-numeric prefix ends in the "select an
                            ' account" message rather than the search form.
                            If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                                ChamaFormPesquisaContas()
                                btnImprimir.Focus()
                            Else
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.",
                                                        "Selecione antes uma Conta Gerencial.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                                                            ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Else
                    ' se estiver vazio exibe a janela de pesquisa de contas Gerencial.
                    ChamaFormPesquisaContas()
                    btnImprimir.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Builds the report from the on-screen parameters. It loads the account list into the typed
    ''' schema of TableContas, sums paid and received amounts per account into Valor, removes the
    ''' transfer codes and optionally accounts without value, sorts by Natu, and opens frmPrinter
    ''' with the result. The named exception raised when nothing was totalled reaches the outer
    ''' handler's "no information" message; exceptions in the printing block are shown by that
    ''' block's own handler.
    ''' </summary>
    Public Sub ProcessarRelatorio()
        Try
            Dim Agrup As String = ""
            Dim Conta As Integer = 0
            Dim Modo As String = ""
            Dim Apresentar As Nullable(Of Boolean) = Nothing 'False para apresentar somente bancos
            Dim Manter As Boolean = False  'True Mantem as contas sem movimento

            If chkAgrup.Checked = True Then
                Agrup = "A"
            Else
                Agrup = ""
            End If

            If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                Conta = Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
            End If

            ' Both checkboxes write Modo and Receipts is tested last, so with both checked Modo is
            ' "D", and with neither it stays empty. The same boxes later decide which totals are
            ' computed, the other way round: payments are summed only when chkPagamentos is
            ' unchecked, and receipts only when chkRecebimentos is unchecked.
            If chkPagamentos.Checked = True Then
                Modo = "C"
            End If
            If chkRecebimentos.Checked = True Then
                Modo = "D"
            End If

            ' Apresentar is tri-state for the business object: False when chkbanco is checked,
            ' otherwise Nothing.
            If chkbanco.Checked = True Then
                Apresentar = False
            Else
                Apresentar = Nothing
            End If

            If chkSemM.Checked = True Then
                Manter = True
            Else
                Manter = False
            End If

            ' cboFiltrar indexes 0, 1 and 2 select DMov, DEmis and DVenc as the date field for the
            ' paid and received queries; any other index, including -1, keeps DMov.
            Dim Fitro As String = "DMov"
            If cboFiltrar.SelectedIndex = 0 Then
                Fitro = "DMov"
            ElseIf cboFiltrar.SelectedIndex = 1 Then
                Fitro = "DEmis"
            ElseIf cboFiltrar.SelectedIndex = 2 Then
                Fitro = "DVenc"
            End If
            Dim VetorOrdem As String = ""
            ' The ORDER BY fragment goes to the account query; optOriginal leaves it empty, and
            ' the same options drive the Natu sort applied to the final table.
            If optOriginal.Checked = False Then
                If optPpR.Checked = True Then
                    VetorOrdem = " order by CX_CONTA.Tipo Desc"
                ElseIf optRpP.Checked = True Then
                    VetorOrdem = "  order by CX_CONTA.Tipo Asc"
                End If
            Else
                VetorOrdem = ""
            End If

            _RelacaoContaGerencial = New Cadastro.BLL.ObterRelacaoContaGerencialBo
            ' Conta stays 0 when no code was typed; the long string lists the account columns,
            ' from nature and class levels down to code and name.
            dtContas = _RelacaoContaGerencial.ObterRelacaoContaGerencial(0, Conta, "", "", "", "", "", Modo, Agrup,
                                                                         "CX_CONTA.Natu,CX_CONTA.Class1,CX_CONTA.Class2,CX_CONTA.Class3,CX_CONTA.Class4,CX_CONTA.CConta,CX_CONTA.NConta", Apresentar, VetorOrdem)
            Dim dtconta As DataTable = TableContas()
            ' Merging into the TableContas schema gives the rows an Integer CConta and a Double
            ' Valor that defaults to 0, and the length test and the Valor <= 0 test below depend
            ' on both; Merge's default behaviour adds columns missing from the schema.
            dtconta.Merge(dtContas)

            Dim TPagas As Double = 0
            Dim tRecebidas As Double = 0

            Dim MerRecebidas As New DataView
            Dim MerPagas As New DataView

            Dim dtMer As New DataTable

            ' Recebe todas as contas pagas atraves do filtro aplicado no relatório
            dtPagas = Nothing
            _ObterrelacaoContasPagas = New Global.Financeiro.BLL.ObterrelacaoContasPagasBo
            ' Both queries use the same range, account and date field, so the paid and received
            ' sets cover the same period; each is wrapped in a DataView whose RowFilter is reset
            ' for every account.
            dtPagas = _ObterrelacaoContasPagas.ObterrelacaoContasPagas(0, "", "", dtIni.Value, dtFim.Value, Conta, "", "", Nothing, Nothing, Nothing, 0, "0", "0", "", "", "", 0, Fitro, 0, Nothing, 0, "")
            MerPagas = ExtencaoSolar.ConvertDataTableParaDataView(dtPagas)

            ' Recebe todas as contas recebidas atraves do filtro aplicado no relatório

            dtRecebidas = Nothing
            _ObterrelacaoContasRecebidas = New Global.Financeiro.BLL.ObterrelacaoContasRecebidasBo
            dtRecebidas = _ObterrelacaoContasRecebidas.ObterrelacaoContasRecebidas(0, "", "", dtIni.Value, dtFim.Value, Conta, "", "", Nothing, Nothing, Nothing, 0, "0", "0", "", "", "", 0, Fitro, 0, Nothing, 0, "")
            MerRecebidas = ExtencaoSolar.ConvertDataTableParaDataView(dtRecebidas)

            'SET CAMPOS transação nas contas gerenciais..

            Dim C_Conta As String

            ' Walks every account and writes its total into Valor, adding to TPagas and tRecebidas
            ' for the emptiness check after the loop.
            For Each row As DataRow In dtconta.Rows
                Dim teste As String = row("CConta").ToString

                ' CConta is an Integer column, so its text has no leading zeros and only codes
                ' from 10000 to 99999 pass; 10501 is totalled, while 42 or 0 keeps the default 0.
                If teste.ToString.Length = 5 Then
                    If (chkPagamentos.Checked = False) Then
                        C_Conta = "CConta = " & teste
                        MerPagas.RowFilter = C_Conta

                        If (MerPagas.Count > 0) Then
                            dtPagas = MerPagas.ToTable
                        End If

                        If (MerPagas.Count > 0) Then
                            ' Compute sums the Pago column of the filtered copy; dtPagas is
                            ' replaced only when the filter matched, and the next account filters
                            ' the original view again.
                            Dim TotalVlss As Nullable(Of Double) = dtPagas.Compute("SUM(Pago)", Nothing)

                            Dim rowsS() As DataRow
                            rowsS = dtconta.Select("CConta =" & teste)
                            ' FormatNumber rounds to two decimals as text, which is converted back
                            ' to Double for Valor and the running total; 12.347 is stored as
                            ' 12.35.
                            rowsS(0).Item("Valor") = FormatNumber(TotalVlss, 2)
                            TPagas = TPagas + FormatNumber(TotalVlss, 2)

                        End If
                    End If

                    ' When both totals apply to the same account, the received sum is written
                    ' after the paid sum and replaces it in Valor, while each still adds to its
                    ' own running total.
                    If (chkRecebimentos.Checked = False) Then
                        C_Conta = "CConta = " & teste
                        MerRecebidas.RowFilter = C_Conta
                        If (MerRecebidas.Count > 0) Then
                            dtRecebidas = MerRecebidas.ToTable
                        End If

                        If (MerRecebidas.Count > 0) Then
                            Dim TotalVlsr As Nullable(Of Double) = dtRecebidas.Compute("SUM(Recebido)", Nothing)
                            Dim rowss() As DataRow
                            rowss = dtconta.Select("CConta =" & teste)
                            rowss(0).Item("Valor") = FormatNumber(TotalVlsr, 2)
                            tRecebidas = tRecebidas + FormatNumber(TotalVlsr, 2)
                        End If
                    End If
                End If
            Next
            ' If neither side totalled anything, the named exception skips removal, sorting and
            ' printing and reaches the outer "no information" message.
            If TPagas = 0 AndAlso tRecebidas = 0 Then
                Throw New Cadastro.BLL.ObterRelacaoContaGerencialExceptions("")
            End If
            ' remove as contas de Outras Operações Bancárias ou Transferências (88888 e 99999)

            For Each rows As DataRow In dtconta.Rows

                Dim tesState As Integer = 0

                ' The code is converted from text to Integer implicitly; a failure in that
                ' conversion or in reading the row is swallowed and the row stays.
                Try
                    tesState = rows("CConta").ToString

                    Select Case tesState
                        Case 88888, 99999
                            rows.Delete()
                    End Select

                Catch ex As Exception

                End Try

            Next

            ' When chkSemM is checked, this branch deletes accounts whose Valor is zero or
            ' negative, while codes 0, 88888 and 99999 are deleted only if chkAgrup is checked;
            ' 10501 with Valor 0 is removed, and code 0 with Valor 0 stays unless grouping is on.
            If (Manter = True) Then

                For Each rows As DataRow In dtconta.Rows

                    Dim tesState As Integer = 0
                    Dim Valor As Double = 0

                    ' Rows deleted by the previous loop throw when read, so this Try also skips
                    ' them.
                    Try
                        tesState = rows("CConta").ToString

                        Valor = ExtencaoSolar.isNumero(rows("Valor"))


                        If Valor <= 0 Then
                            Select Case tesState
                                Case 0, 88888, 99999

                                    If (chkAgrup.Checked = True) Then
                                        rows.Delete()
                                    End If

                                Case Else
                                    rows.Delete()
                            End Select
                        End If

                    Catch ex As Exception

                    End Try

                Next
                ' AcceptChanges takes the deleted rows out of the table; this happens only on this
                ' branch, and otherwise they stay marked as deleted.
                dtconta.AcceptChanges()

            End If

            If optOriginal.Checked = False Then
                ' A DataView shows only current rows, so ToTable leaves out rows marked deleted
                ' and returns them sorted by Natu.
                Dim DV As New DataView(dtconta)

                If optRpP.Checked Then
                    DV.Sort = "Natu ASC"
                ElseIf optPpR.Checked Then
                    DV.Sort = "Natu DESC"
                End If

                dtResultado = DV.ToTable
            Else
                dtResultado = dtconta
            End If

            Try
                If dtResultado.Rows.Count > 0 Then

                    If dtResultado.Rows.Count > 0 Then
                        Dim frmx As New frmPrinter
                        frmx.executavelUninfe = executavelUninfe
                        ' frmPrinter receives the paths, user, company, connection, titles, the
                        ' optVerS flag, a subtitle joining the start date text and the end date,
                        ' the result table, the config and the date range; it opens non-modally
                        ' and this form minimizes behind it.
                        frmx = New frmPrinter(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Relatório Gerencial ", "(Plano de Contas). ",
                                                  "Relatório Gerencial (Plano de Contas)", IIf(optVerS.Checked = True, True, False),
                                                  "Gerencial PDC : " & dtIni.Text & "-" & dtFim.Value, dtResultado,, dtConfigGeral, CDate(dtIni.Text), dtFim.Value)
                        frmx.ShowInTaskbar = False
                        frmx.Show()
                        WindowState = FormWindowState.Minimized
                    End If
                Else


                    ' Raised inside the inner Try, so the inner generic handler catches it and
                    ' shows this message, not the outer "no information" handler.
                    Throw New Cadastro.BLL.ObterRelacaoContaGerencialExceptions("Não Encontramos nenhum resultado para sua consulta.")

                End If
            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Contas Gerenciais",
                                                           ex.Message, 2)
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Sem informações para apresentar.",
                                                            "Não Conseguimos obter nenhum resultado para os parâmetros informados", 6)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Contas Gerenciais",
                                                           ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterrelacaoContasPagas = Nothing
            _RelacaoContaGerencial = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Defines the columns and types the report expects; the Valor default of 0 means accounts
    ''' without movements enter the totals loop at zero.
    ''' </summary>
    Public Function TableContas() As DataTable
        Dim Table As New DataTable
        Try
            Table.Columns.Add("Class1", GetType(String))
            Table.Columns.Add("Class2", GetType(String))
            Table.Columns.Add("Class3", GetType(String))
            Table.Columns.Add("Class4", GetType(String))
            Table.Columns.Add("CConta", GetType(Integer))
            Table.Columns.Add("NConta", GetType(String))
            Table.Columns.Add("Natu", GetType(String))
            Table.Columns.Add("Tipo", GetType(String))
            Table.Columns.Add("Valor", GetType(Double))
            Table.Columns("Valor").DefaultValue = 0
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Contas Gerenciais",
                                                           ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return Table
    End Function

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs on the worker thread that Load starts; it only constructs a frmPrinter and discards
        ' it.
        Dim frmp As New frmPrinter
    End Sub

    Private Sub dtIni_KeyDown(sender As Object, e As KeyEventArgs) Handles dtIni.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
            ' Enter on the start date moves to the end date and sets it to
            ' ExtencaoSolar.UltimoDiaMes of the start date, passed through a short-date string so
            ' the time part is dropped.
            dtFim.Value = FormatDateTime(ExtencaoSolar.UltimoDiaMes(dtIni.Value), DateFormat.ShortDate)
        End If
    End Sub

    Private Sub btnDesistir_Click(sender As Object, e As EventArgs) Handles btnDesistir.Click
        ' Dispose releases the form directly, whereas the NsControlButton1 handler calls Close.
        Me.Dispose()
    End Sub

    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboFiltrar.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Load enables the timer as its last step, and the first tick turns it off and focuses the
    ''' start date once the form is showing, so it fires only once.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        dtIni.Focus()
    End Sub


    Private Sub frmParametros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default range comes from PrimeiroDiaMes and UltimoDiaMes of the current date, and
        ' index 0 selects the movement-date filter.
        Me.dtIni.Value = FormatDateTime(ExtencaoSolar.PrimeiroDiaMes(DateTime.Now()), DateFormat.ShortDate)
        Me.dtFim.Value = FormatDateTime(ExtencaoSolar.UltimoDiaMes(DateTime.Now()), DateFormat.ShortDate)
        Me.cboFiltrar.SelectedIndex = 0
        ' Turning off cross-thread checks lets the worker thread started next touch controls
        ' without raising InvalidOperationException.
        CheckForIllegalCrossThreadCalls = False
        BackgroundWorker1.RunWorkerAsync()
        ' usuario must already be set; it is read outside any Try, so a missing user makes Load
        ' fail.
        lblUsuario.Text += usuario.NUsuario.ToString
        ' The company details sit in a Try so that a missing DadosEmpresaLogada falls back to
        ' showing the version alone.
        Try
            Dim Versao As System.Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            Versao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        fade_in()
        tm1.Enabled = True

    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ProcessarRelatorio()

    End Sub

    Private Sub chkRecebimentos_Click(sender As Object, e As EventArgs) Handles chkRecebimentos.Click
        ' Keeps at least one of the two boxes checked: clicking the only checked box off turns it
        ' back on. Either box clears ChromeCheckbox1, and ChromeCheckbox1 clears both, so it acts
        ' as the "neither" choice.
        If chkPagamentos.Checked = False Then
            If chkRecebimentos.Checked = False Then
                chkRecebimentos.Checked = True
            End If
        End If
        ChromeCheckbox1.Checked = False
    End Sub

    Private Sub chkPagamentos_Click(sender As Object, e As EventArgs) Handles chkPagamentos.Click
        If chkRecebimentos.Checked = False Then
            If chkPagamentos.Checked = False Then
                chkPagamentos.Checked = True
            End If
        End If
        ChromeCheckbox1.Checked = False
    End Sub

    Private Sub cboFiltrar_KeyDown(sender As Object, e As KeyEventArgs) Handles cboFiltrar.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnImprimir.Focus()
        End If
    End Sub

    Private Sub chkRecebimentos_MouseLeave(sender As Object, e As EventArgs) Handles chkRecebimentos.MouseLeave
    End Sub

    Private Sub ChromeCheckbox1_Click(sender As Object, e As EventArgs) Handles ChromeCheckbox1.Click
        ' With both cleared, ProcessarRelatorio gets an empty Modo and computes both paid and
        ' received totals.
        chkPagamentos.Checked = False
        chkRecebimentos.Checked = False
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub chkPagamentos_MouseLeave(sender As Object, e As EventArgs) Handles chkPagamentos.MouseLeave
    End Sub
End Class
