' Drives the installment (parcelamento) screen of a receipt: the user picks a payment plan code,
' sets the days to the first due date and the installment count, and the form builds and edits a
' grid of installments. On load, settings from the shared dtConfigGeral table decide the defaults
' and which fields can be typed into. Processing calls GerarParcelas, and grid edits go through
' Acerta_Dias, Acerta_Data, Valores and TotalizaParcela. Saving does not close the form.
' btnGravar_Click sets temDados and hides the form, so the caller can read the installments and a
' later Load keeps them instead of clearing. Close requests are routed back into that same save
' path.
Imports System.Threading
Imports ChamaBoleto.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports NFe.Classes
Imports Solar.Core
Imports Solar.Fiscal.BLL
Imports VIew.Cadastros
Imports Wait.BLL


Partial Public Class frmRecebimento
    Inherits System.Windows.Forms.Form

#Region " Propriedades "

    ' Props Montar DataGrid


#End Region

    ''' <summary>
    ''' Resets the plan code, days value, amount boxes (written with comma decimals as "0,00"),
    ''' installment count and the grid, leaving the form ready for a new plan.
    ''' </summary>
    Public Sub LimpaCampos()

        txtCParc.Text = "" : valorDias = ""
        valorDias = "" : txtJuros.Text = "0,00" : txtAcres.Text = "0,00" : txtAPrazo.Text = "0,00" : txtAVista.Text = "0,00" : txtNParc.Text = "" : dgParcelas.Rows.Clear() : dgParcelas.Refresh()
    End Sub

    ''' <summary>
    ''' Acts only while lblMensagem is shown: it processes the installments first and then saves, so
    ''' the grid exists before btnGravar_Click checks it.
    ''' </summary>
    Private Sub NsControlButton1_Click(ByVal sender As Object, ByVal e As EventArgs)

        If lblMensagem.Visible = True Then
            Me.btnProcessar_Click(Nothing, Nothing)
            Me.btnGravar_Click(Nothing, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Steps Opacity through 0, 0.5 and 1.0 (the next step, 1.5, passes the 1.1 limit) with a 2 ms
    ''' pause and a repaint at each step.
    ''' </summary>
    Sub fade_in()
        For i As Double = 0 To 1.1 Step 0.5
            Me.Opacity = i
            Me.Refresh()
            Threading.Thread.Sleep(2)
        Next
    End Sub

    ''' <summary>
    ''' On Enter, reads a numeric plan code from the first five characters of txtCParc and loads
    ''' that plan. An empty box opens the plan search instead.
    ''' </summary>
    Private Sub txtCParc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCParc.KeyDown
        If e.KeyCode = Keys.Enter Then

            Dim cod As Integer = 0

            If txtCParc.Text.Trim = "" Then
                ChamaFormPesquisaParcela()
                Exit Sub
            End If
            Try
                ' Val reads only the leading digits, so "00012ABC" becomes "00012" after Left and
                ' then 12. A text without leading digits gives 0 and falls to the else branch.
                If Val(ExtencaoSolar.Left(txtCParc.Text.Trim, 5)) > 0 Then

                    cod = CInt(Val(ExtencaoSolar.Left(txtCParc.Text.Trim, 5)))
                    RelacaoParcela(cod)

                    ' Focus goes to txtNParc when its MEUBloqueiaDigitacao is SIM, and otherwise
                    ' to txtDias.
                    If txtNParc.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.SIM Then
                        txtCParc.PassaFoco = txtNParc
                        Exit Sub
                    End If
                    txtCParc.PassaFoco = txtDias
                Else
                    If Val(ExtencaoSolar.Left(txtCParc.Text.Trim, 5)) > 0 Then

                        ChamaFormPesquisaParcela()
                    Else
                        ' A code that is not numeric is treated as no plan chosen: the user is
                        ' warned and every field is cleared.
                        frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Forma de Parcelamento.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        LimpaCampos()
                    End If
                End If
            Catch ex As Exception
                ' Any failure while loading the plan shows the message and clears the fields, so
                ' no partial plan is left on screen.
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                LimpaCampos()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Erasing the plan code also clears the amounts and the grid, so installments never remain
    ''' without a plan.
    ''' </summary>
    Private Sub txtCParc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCParc.TextChanged
        If txtCParc.Text.Trim = "" Then
            LimpaCampos()
        End If
    End Sub

    Private Sub picCalc_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles picCalc.MouseHover
        picCalc.Image = My.Resources.calculadora128Verde
        Dim ToolTip = " Abrir a calculadora do Sistema."
        ToolTip1.SetToolTip(picCalc, ToolTip)
    End Sub

    Private Sub picCalc_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles picCalc.MouseLeave
        picCalc.Image = My.Resources.calculadora128Vermelho
    End Sub

    Private Sub picCalc_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picCalc.MouseClick
        picCalc.Image = My.Resources.calculadora128Vermelho
    End Sub

    ''' <summary>
    ''' Opens the system calculator minimized but with focus. The hover and leave handlers above
    ''' only swap the icon colour and set the tooltip.
    ''' </summary>
    Private Sub picCalc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picCalc.Click
        Shell("calc.exe", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub frmRecebimento_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        picCalc.Image = My.Resources.calculadora128Vermelho

        ' temDados is set True by btnGravar_Click. While it is True the existing installments are
        ' kept rather than wiped.
        If temDados = False Then
            LimpaCampos()
        End If

        'CHAVE = 133	0001	Geral	FormasdeParcelamento - Utilizar somente SIMPLES	INTEIRO	1	1	2	SIM  :  NÃO
        filtro = "CHAVE = 133"

        ' Each setting below is read the same way: a DataView over dtConfigGeral filtered on
        ' CHAVE, using the "Dados" column of the first match. When a key is missing, the control
        ' keeps its designer default.
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row.Item("Dados").ToString) = 1 Then
                optSimples.Checked = True
            Else
                optComposto.Checked = True
            End If
        End If

        ' Key 134 is read after key 133 on purpose. Any value other than 1 unchecks both the
        ' simple and the composite option, overriding what key 133 chose.
        filtro = "CHAVE = 134"

        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row.Item("Dados").ToString) <> 1 Then
                optComposto.Checked = False
                optSimples.Checked = False

            End If
        End If
        '165	BLOQUEAINPUT_JUROS_PARCELAMENTO - 1 SIM 2 NÃO	0001	Geral	Permitir o Usuário digitar valor de Juros 	INTEIRO	1	1	2	SIM  :  NÃO
        filtro = "CHAVE = 165"

        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' A value of 0 lets the user type the interest; any other value blocks it.
            If Val(dv(0).Row.Item("Dados").ToString) = 0 Then
                txtJuros.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.NAO
            Else
                txtJuros.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.SIM
            End If
        End If

        '149	Dias para Iniciar Parcelamento	Em quantos dias para a efetivação da 1a Parcela. Se conta do lançamento
        filtro = "CHAVE = 149"

        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Only a positive day count replaces the default in txtDias.
            If Val(dv(0).Row.Item("Dados").ToString) > 0 Then
                txtDias.Text = Val(dv(0).Row.Item("Dados").ToString)
            End If
        End If
        '136	Habilitar Número de Parcelas (2 - Não Habilita. 1 - Habilita)	Com ou sem entrada. nº de parcs
        filtro = "CHAVE = 136"

        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' A positive value unlocks the installment count and starts it at 1. Zero or less
            ' keeps it blocked.
            If Val(dv(0).Row.Item("Dados").ToString) > 0 Then
                txtNParc.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.NAO

                txtNParc.Text = "1"

            Else
                txtNParc.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.SIM
            End If
        End If
        '71	CodParcela - Parcela a Vista
        filtro = "CHAVE = 71"

        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' A positive key 71 preselects that plan code and loads it at once, so the form opens
            ' with that plan filled in.
            If Val(dv(0).Row.Item("Dados").ToString) > 0 Then
                txtCParc.Text = Val(dv(0).Row.Item("Dados").ToString)
                RelacaoParcela(txtCParc.Text.Trim)
            End If
        End If

        '565	COLOCAR LITERAL EM ITEM NÃO TEM NO ARQUIVO RET
        filtro = "CHAVE = 565"

        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row.Item("Dados").ToString) > 0 Then
                sairLiteralImpresso = True
            Else
                sairLiteralImpresso = False
            End If
        End If


        PFormataGridView()
        fade_in()

        ' Appends the logged user's name to the label's existing caption.
        lblUsuario.Text &= usuario.NUsuario.ToString

        ' If the company data cannot be read, the caption falls back to the version number alone.
        Try
            'Mostra Número da Versao
            Dim asmNow As Version = My.Application.Info.Version
            'Version Atual

            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            asmNow = Nothing

        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString
        End Try

        ' When OcultarColunaEscolha is True, the Tipo column is made visible.
        If OcultarColunaEscolha = True Then
            dgParcelas.Columns("Tipo").Visible = True

        End If



        VerificaDadosDataGrid()
        ' tm1 works as a one-shot timer. Its tick turns itself off and focuses txtCParc after the
        ' form has finished showing.
        tm1.Enabled = True

        ' The date picker is created at run time and added to the grid's own Controls. This keeps
        ' its Location in grid coordinates, so it lines up with GetCellDisplayRectangle when it is
        ' placed over a cell.
        dtCompe = New DateTimePicker
        dtCompe.Format = DateTimePickerFormat.Short
        dtCompe.Visible = False
        dtCompe.Width = 120
        dtCompe.Height = 48
        dgParcelas.Controls.Add(dtCompe)


        filtro = "CHAVE = 648"


        ' Reuses the view built for key 565. Changing RowFilter is enough to look up key 648.
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row.Item("Dados").ToString) = 1 Then
                perguntarquantoparcelaavista = True
            Else
                perguntarquantoparcelaavista = False
            End If

        Else
            ' When key 648 does not exist yet, it is created with the value "1". If creation
            ' fails, the user is asked to add it by hand.
            Try
                Dim obj As New IncluirKey_SysBo
                Dim res As Boolean
                res = obj.IncluirKey_SysBo(648, "SEMPRE PERGUNTAR AO USUÁRIO QUANDO TIVER ENTRADA NO PARCELAMENTO", "1", False)
                If res = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 648", "SEMPRE PERGUNTAR AO USUÁRIO QUANDO TIVER ENTRADA NO PARCELAMENTO" & Chr(13) & Chr(10) & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                    obj = Nothing
                Else
                    chkPergunt.Checked = True
                End If


                obj = Nothing
            Catch ex4 As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex4.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                GC.Collect()
            End Try
        End If


        ' The checkbox finally mirrors perguntarquantoparcelaavista, whatever the branch above did
        ' to it.
        If perguntarquantoparcelaavista = True Then
            chkPergunt.Checked = True
        Else
            chkPergunt.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' On Enter, stores the day count. Focus goes to txtJuros when its MEUBloqueiaDigitacao is SIM;
    ''' otherwise the installments are generated right away.
    ''' </summary>
    Private Sub txtDias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDias.KeyDown
        If e.KeyCode = Keys.Enter Then
            valorDias = Val(txtDias.Text.Trim)
            If txtJuros.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.SIM Then
                txtDias.PassaFoco = txtJuros
            Else
                txtDias.PassaFoco = btnProcessar
                btnProcessar_Click(Nothing, Nothing)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the plan registration form without blocking this one. It hands over the configuration,
    ''' user, permissions, company and connection context so that form can work on its own. The wait
    ''' message covers only the construction.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SolarUIButtonRodape1.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        oForm = New frmFormasDeParcelamento
        frmFormasDeParcelamento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oForm.dtConfigGeral = dtConfigGeral
        oForm._pathApp = _pathApp
        oForm.executavelUninfe = executavelUninfe
        oForm.permissaoUsuario = permissaoUsuario
        oForm.usuario = usuario
        oForm.DadosEmpresaLogada = DadosEmpresaLogada

        oForm.LinhaConexao = LinhaConexao
        oForm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        oForm.ShowInTaskbar = True
        oForm.Show()
        Wait.BLL.Wait.Close()

    End Sub

    ''' <summary>
    ''' At least one installment, even a cash one, is required. Without it the user is sent back to
    ''' the plan code.
    ''' </summary>
    Private Sub btnProcessar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProcessar.Click
        If txtNParc.Text.Trim = "" Then

            frmModalGlobal = New MetroMessageBox("Erro.", "Deve existir pelo menos UMA parcela nem que esta seja à vista para prosseguir.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtCParc.Focus()
            txtCParc.SelectAll()
            Exit Sub
        End If
        GerarParcelas()
        btnGravar.Focus()
    End Sub

    ''' <summary>
    ''' CheckBox1 controls whether the NF-e invoices are omitted.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If CheckBox1.Checked = True Then

            Me.omitirFaturasNFe = True
        Else
            Me.omitirFaturasNFe = False
        End If
        ' Saving with an empty grid generates the installments first, so the caller never receives
        ' an empty plan.
        If dgParcelas.Rows.Count = 0 Then
            GerarParcelas()
        End If


        ' With the confirm option on and a down payment present, the user is asked once to confirm
        ' the cash entry. jadoidecidido stops the question from repeating after a yes.
        If Me.perguntarquantoparcelaavista = True Then
            If jadoidecidido = False Then
                If temEntrada = True Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Confirma o Recebimento de uma Entrada A VISTA ?", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Dim erx As Windows.Forms.DialogResult = frmModalGlobal.DialogResult
                    ' Answering No rebuilds the plan as a single installment and keeps the form
                    ' open for the user to review.
                    If erx = Windows.Forms.DialogResult.No Then

                        frmModalGlobal = New MetroMessageBox("Faça a manutenção das parcelas.", "Por favor reveja as parcelas de seu documento antes de prosseguir.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        temDados = False
                        dgParcelas.Rows.Clear()
                        txtNParc.Text = 1
                        GerarParcelas()
                        Exit Sub
                    End If
                    jadoidecidido = True
                End If
            End If

        End If
        ' The form is hidden, not closed, so its fields and grid stay readable by the caller.
        temDados = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Windows shutdown and Application.Exit close normally, and Task Manager closes pass through.
    ''' Every other close, such as the title-bar button or Me.Close, is cancelled and sent through
    ''' btnGravar_Click, which hides the form instead.
    ''' </summary>
    Protected Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' if the real reason was a windows shutdown leave the program
        If e.CloseReason <> CloseReason.WindowsShutDown _
         AndAlso e.CloseReason <> CloseReason.ApplicationExitCall Then
            If e.CloseReason = CloseReason.TaskManagerClosing Then
                Exit Sub
            Else
                e.Cancel = True
                Me.btnGravar_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub frmRecebimento_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        btnGravar_Click(Nothing, Nothing)
    End Sub


    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtCParc.Focus()
        txtCParc.SelectAll()
    End Sub

    ''' <summary>
    ''' While the overlaid picker is used, each change is written into the current cell as text.
    ''' </summary>
    Private Sub dtCompe_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtCompe.ValueChanged

        dgParcelas.CurrentCell.Value = dtCompe.Text


    End Sub


    ''' <summary>
    ''' Column 3 holds the due date edited through the picker, and column 2 holds the day count.
    ''' Editing either one recalculates the other column of that row through Acerta_Dias or
    ''' Acerta_Data before the amounts and totals are refreshed.
    ''' </summary>
    Private Sub dgParcelas_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgParcelas.CellEndEdit

        Try
            If dgParcelas.Focused AndAlso dgParcelas.CurrentCell.ColumnIndex = 3 Then

                dgParcelas.CurrentCell.Value = dtCompe.Value
                dtCompe.Visible = False


            End If

            ' Note: RowIndex is -1 when setting a new row.
            If e.RowIndex < 0 OrElse dgParcelas.Rows(e.RowIndex).IsNewRow Then
                Return
            End If


            If e.ColumnIndex < 0 Then
                Return
            End If


            ' resetRow, currentRow and currentCell are handed to dgParcelas_SelectionChanged,
            ' which then moves the cursor to the next cell after the edit.
            resetRow = True

            currentRow = e.RowIndex
            currentCell = e.ColumnIndex
            If e.ColumnIndex = 2 Then
                Acerta_Dias(e.RowIndex)
            ElseIf e.ColumnIndex = 3 Then
                Acerta_Data(e.RowIndex)

            End If
            Valores(0)

            TotalizaParcela()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & Chr(13) & Chr(10) & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Only on column 3 is the picker placed over the cell. It starts from the cell's date, or from
    ''' now when the cell holds DBNull. Other columns hide it.
    ''' </summary>
    Private Sub dvRetorno_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgParcelas.CellBeginEdit
        Try
            ' When entering edit mode we place a DateTimePicker directly
            ' over the cell. 
            If dgParcelas.Focused AndAlso dgParcelas.CurrentCell.ColumnIndex = 3 Then
                dtCompe.Location = dgParcelas.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Location
                dtCompe.Visible = True
                dtCompe.Height = 48
                dtCompe.Font = New System.Drawing.Font("Segoe UI Semibold", 13.0!, System.Drawing.FontStyle.Bold)

                If dgParcelas.CurrentCell.Value IsNot DBNull.Value Then
                    dtCompe.Value = CDate(dgParcelas.CurrentCell.Value)
                Else
                    dtCompe.Value = Date.Now
                End If

            Else
                dtCompe.Visible = False
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & Chr(13) & Chr(10) & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub


    ''' <summary>
    ''' After an edit, moves the cursor one column to the right, or to the first cell of the next
    ''' row from the last column. Any error here, such as stepping past the last row, is ignored.
    ''' </summary>
    Private Sub dgParcelas_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgParcelas.SelectionChanged
        Try
            If resetRow Then

                resetRow = False

                If dgParcelas.CurrentCell.ColumnIndex <> (dgParcelas.Columns.Count - 1) Then
                    dgParcelas.CurrentCell = dgParcelas.Rows(currentRow).Cells(currentCell + 1)

                Else
                    dgParcelas.CurrentCell = dgParcelas.Rows(currentRow + 1).Cells(0)

                End If
            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Copies the day of the first installment's due date into the following installments. It
    ''' relies on the short date text starting with a two-digit day.
    ''' </summary>
    Private Sub btnDatas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDatas.Click
        If IsDate(dgParcelas.Rows(0).Cells("Vencimento").Value) = True Then
            Dim x As String
            Dim y As String
            For cont = 0 To dgParcelas.RowCount - 1
                If dgParcelas.Rows(cont).Cells("Vencimento").Value.ToString <> "" Then

                    ' For example, a first due date whose text starts with "5/" gives x = "05".
                    x = String.Format("{0}", ExtencaoSolar.ZeroFill(ExtencaoSolar.Left(dgParcelas.Rows(0).Cells("Vencimento").Value.ToString, 2), 2))

                    ' Rows 0 and 1 are left untouched. Mid replaces only as many characters as x
                    ' has, so for a date starting "12/" only the two day digits become "05". The
                    ' loop stops at the first row with an empty due date.
                    If cont > 1 Then
                        y = FormatDateTime(dgParcelas.Rows(cont).Cells("Vencimento").Value.ToString, DateFormat.ShortDate)
                        Mid(y, 1, 3) = x
                        dgParcelas.Rows(cont).Cells("Vencimento").Value = y
                    End If
                Else
                    Exit For
                End If

            Next

        End If
    End Sub

    ''' <summary>
    ''' Rounds every installment to two decimals and compares their sum with the installment total
    ''' in txtAPrazo. Only the whole part of the difference is added to the last installment.
    ''' </summary>
    Private Sub btnValor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnValor.Click
        Dim inteiro As Double

        Dim cl As Integer = 0
        Dim cont As Byte = 0

        inteiro = ExtencaoSolar.isNumero(txtAPrazo.Text.Trim)
        cl = 0
        Dim regras As Double
        For cl = 0 To dgParcelas.RowCount - 1
            dgParcelas.Rows(cl).Cells("Valor").Value = FormatNumber(ExtencaoSolar.isNumero(dgParcelas.Rows(cl).Cells("Valor").Value.ToString), 2)
            regras += ExtencaoSolar.isNumero(dgParcelas.Rows(cl).Cells("Valor").Value.ToString)
            cont += 1
        Next

        ' Int floors the difference. With a total of 100 and installments summing 99.99, Int(0.01)
        ' = 0 and nothing changes. A difference of 1.5 adds 1, and -0.5 subtracts 1.
        dgParcelas.Rows(cont - 1).Cells("Valor").Value = FormatNumber(ExtencaoSolar.isNumero(dgParcelas.Rows(cont - 1).Cells("Valor").Value.ToString) + Int(inteiro - regras), 2)
        regras = 0.0

        ' txtAPrazo is then reset to txtTotal, so the surcharge in txtAcres works out to zero
        ' before Totaliza_Parcela runs.
        regras += ExtencaoSolar.isNumero(txtTotal.Text.Trim)
        txtAPrazo.Text = FormatNumber(regras, 2)
        txtAcres.Text = FormatNumber(ExtencaoSolar.isNumero(txtAPrazo.Text.Trim) - ExtencaoSolar.isNumero(txtTotal.Text.Trim), 2)
        Totaliza_Parcela(0)

    End Sub

    ''' <summary>
    ''' Records the row the cursor entered, in pRow.
    ''' </summary>
    Private Sub dgParcelas_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgParcelas.CellEnter
        pRow = e.RowIndex

    End Sub


    ''' <summary>
    ''' On Enter, takes the day count from txtDias and generates the installments at once.
    ''' </summary>
    Private Sub txtNParc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNParc.KeyDown
        If e.KeyCode = Keys.Enter Then
            valorDias = Val(txtDias.Text.Trim)

            txtNParc.PassaFoco = btnProcessar

            btnProcessar_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtDias_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDias.TextChanged

    End Sub


    Private Sub txtNParc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNParc.TextChanged

    End Sub

    ''' <summary>
    ''' Closing goes through OnFormClosing, which cancels it and hides the form through the save
    ''' path.
    ''' </summary>
    Private Sub NsControlButton1_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles NsControlButton1.Click
        Me.Close()

    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NsControlButton2.Click

        Me.WindowState = FormWindowState.Minimized

    End Sub

    ''' <summary>
    ''' Leaving the plan code triggers processing. That requires a filled installment count.
    ''' </summary>
    Private Sub txtCParc_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtCParc.Leave
        Me.btnProcessar_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Persists the checkbox to key 648 as "1" (ask) or "2" (don't ask) and throws if the write
    ''' fails. It then reloads the whole dtConfigGeral, so later reads of the settings see the new
    ''' value.
    ''' </summary>
    Private Sub chkPergunt_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles chkPergunt.Leave
        Dim objAL As New AlterarValorKey_SysBo
        Dim retAL As Boolean
        retAL = objAL.AlterarValorKey_Sys(CStr(If(chkPergunt.Checked = True, 1, 2)), CStr(648))
        ' 648	Sempre Perguntar ao Usuário quando Tiver ENTRADA no Parcelamento, caso a entrada seja a Vista.
        If retAL = False Then

            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")

        End If

        objAL = Nothing
        Dim obj As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = obj.ObterDadosChave("", "")
        obj = Nothing
        GC.Collect()

        If chkPergunt.Checked = True Then
            perguntarquantoparcelaavista = True
        Else
            perguntarquantoparcelaavista = False
        End If
    End Sub
End Class
