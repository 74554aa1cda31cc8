' Collects how a document's value is paid at the point of sale, summing cash, credit card, debit
' card and other amounts against txtValordocumento and showing what is still missing or the change
' due. Calcula is the one place totals are computed, and it runs on leaving any amount field, on
' entering btnGravar and on F10. Saving hides the form rather than closing it, leaving temDados
' and, after installments, dtParcelarOperacao and dgParcelas in public fields. The installment
' path hands the document and session context to a View.Fiscal.frmRecebimento dialog and copies
' its grid back. The window is moved by dragging three controls that share drag, mousex and
' mousey.
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Public Class frmRecebimentoPDV
    ''' <summary>
    ''' Reused for every message box and confirmation; NsControlButton1_Click reads its DialogResult
    ''' after ShowDialog returns.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Recreated on each btnParcelamento click after disposing the previous one; btnGravar reads
    ''' its temDados to skip the missing-amount check.
    ''' </summary>
    Public oFormParcelas As View.Fiscal.frmRecebimento
    ''' <summary>
    ''' When True, OnFormClosing clears temDados so the close is not cancelled; only the confirmed
    ''' close button sets it.
    ''' </summary>
    Dim vaifecharessaPorra As Boolean = False
    ''' <summary>
    ''' dgParcelas and dtParcelarOperacao are replaced by the installment dialog's grid and a table
    ''' built from it when that dialog reports data.
    ''' </summary>
    Public dgParcelas As New DataGridView
    Public dtParcelarOperacao As New DataTable
    Public dtCOI As New DataTable
    Public dtPessoa As New DataTable
    Public txtDoc As String = ""
    Public dtEmissao As String = ""
    Public doNaoFiscal As Boolean = False
    ''' <summary>
    ''' True once payment was accepted or installments returned; while True, OnFormClosing cancels
    ''' an ordinary close and runs btnGravar_Click instead.
    ''' </summary>
    Public temDados As Boolean = False
    Public terminei As Boolean = True
    ''' <summary>
    ''' Shared, so the value set with F5 is reachable through the class from any instance and
    ''' outlives this form.
    ''' </summary>
    Public Shared valorTaxaEntrega As String = ""
    ''' <summary>
    ''' Also shared; btnParcelamento_Click copies it onto frmRecebimento's shared field of the same
    ''' name.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String

    Public pastaUninfedaEmpresaSelecionada As String

    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa

    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Drag state used by the PictureBox1, NsLabel1 and SolarBarraMenu handlers; mousex and mousey
    ''' hold the cursor's offset from the form's top-left corner at mouse down.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Subtracting the stored offset keeps the grabbed point under the cursor, e.g. grabbed
            ' 30 px right of Left with the cursor at X 500 gives Left 470.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True           ' Sets the variable drag to true.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, _
ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True           ' Sets the variable drag to true.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

 
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True           ' Sets the variable drag to true.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Adds the four amount fields, compares the sum with txtValordocumento and writes lblFalta,
    ''' lblTroco and txttotal. Example: document 100, cash 50 and credit 70 give total 120, troco 20
    ''' and falta 0; cash 40 alone gives falta 60 and troco 0.
    ''' </summary>
    Sub Calcula()
        Dim total As Double = 0
        Dim falta As Double = 0
        Dim troco As Double = 0
        ' If reading any field throws, total keeps 0 because the sum is assigned only after all
        ' four are read; the Finally block still updates the labels, so an error shows the whole
        ' document value as missing.
        Try
            total = total + _
            isNumero(Me.txtDinheiro.Text.Trim()) + _
            isNumero(Me.txtCCredito.Text.Trim()) + _
            isNumero(Me.txtCDebito.Text.Trim()) + _
            isNumero(Me.txtOutros.Text.Trim())

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error,
           MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            'Se o valor lançado é maior do que o valor do doccumento:
            ' Calculo o Troco do Cliente
            If total > isNumero(txtValordocumento.Text.Trim()) Then
                troco = FormatNumber(total - isNumero(txtValordocumento.Text.Trim()), 2)
            End If
            'Se o valor lançado é menor do que o valor do doccumento:
            ' Calculo o Falta Lançar e não da Baixe em nada.
            If total < isNumero(txtValordocumento.Text.Trim()) Then
                falta = FormatNumber(isNumero(txtValordocumento.Text.Trim()) - total, 2)
            End If

            ' Both labels are written on every run, so a value left from an earlier run is reset
            ' to 0 when its case no longer applies.
            Me.lblFalta.Text = FormatNumber(falta, 2)
            Me.lblTroco.Text = FormatNumber(troco, 2)

            Me.txttotal.Text = FormatNumber(total, 2)

        End Try
    End Sub

    ''' <summary>
    ''' op takes 0, 0.5 and 1.0 before passing 1.1, so the form goes through three opacity steps
    ''' about 2 ms apart and ends fully opaque; Refresh makes each step paint while the thread
    ''' sleeps.
    ''' </summary>
    Sub fade_in()
        Dim op As Double = 0.0

        Do
            Me.Opacity = op
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            op = op + 0.5
        Loop While op <= 1.1


    End Sub
    Private Sub frmRecebimentoPDV_Load(sender As Object, e As EventArgs) Handles Me.Load
        Control.CheckForIllegalCrossThreadCalls = False

        Me.picCalc.Image = My.Resources.calculadora128Vermelho
        Call fade_in()

        ' usuario must be assigned before the form loads; the number is appended to whatever text
        ' the label already holds.
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            ' If DadosEmpresaLogada is not set, the Catch shows only the assembly version.
            Dim versao As System.Version = My.Application.Info.Version
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            versao = Nothing
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        If doNaoFiscal = True Then
            btnParcelamento.Visible = True
        Else
            btnParcelamento.Visible = False
        End If


        ' tm1 acts once: its Tick disables it and then focuses txtDinheiro, deferring the focus
        ' until after Load has finished.
        tm1.Enabled = True

        Try
            ' When the AVIsta column of the first dtCOI row is True, MEUBloqueiaDigitacao is set
            ' to 0 on the three non-cash fields; an empty dtCOI throws and the Catch leaves the
            ' fields as they are.
            If dtCOI.Rows(0)("AVIsta") Then
                txtCCredito.MEUBloqueiaDigitacao = 0
                txtCDebito.MEUBloqueiaDigitacao = 0
                txtOutros.MEUBloqueiaDigitacao = 0
            End If
        Catch ex As Exception

        End Try
    End Sub

    'COMECO A FAZER OS EVENTOS DE TECLADO
    Private Sub picCalc_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCalc.MouseHover
        ' Hover and leave swap the green and red calculator images; a click starts the system
        ' calculator minimized with focus.
        Me.picCalc.Image = My.Resources.calculadora128Verde
        Dim msg As String = " Abrir a calculadora do Sistema."
        Me.ToolTip1.SetToolTip(Me.picCalc, msg)

    End Sub

    Private Sub picCalc_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCalc.MouseLeave
        Me.picCalc.Image = My.Resources.calculadora128Vermelho

    End Sub

    Private Sub picCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCalc.Click
        Shell("calc.exe", AppWinStyle.MinimizedFocus)

    End Sub
  
    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        ' Disabling before anything else makes this tick run only once.
        tm1.Enabled = False

        Me.txtDinheiro.Focus()
    End Sub
    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        ' Closing for Windows shutdown, Application.Exit or Task Manager clears temDados and lets
        ' the close proceed.
        If Not (e.CloseReason <> CloseReason.WindowsShutDown AndAlso e.CloseReason <> CloseReason.ApplicationExitCall) OrElse e.CloseReason = CloseReason.TaskManagerClosing Then
            temDados = False
        Else
            If vaifecharessaPorra = True Then
                temDados = False
            End If
            ' With pending data an ordinary close is cancelled and routed through btnGravar_Click,
            ' which either warns about the missing amount or hides the form.
            If temDados = True Then
                e.Cancel = True
                Call btnGravar_Click(Nothing, Nothing)
            Else
                e.Cancel = False
            End If
        End If


    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' Reading oFormParcelas.temDados throws when no installment dialog was ever created; the
        ' Catch leaves tocheckado False.
        Dim tocheckado As Boolean = False
        Try
            tocheckado = oFormParcelas.temDados
        Catch ex As Exception

        End Try

        ' Without installments, saving needs lblFalta at 0, meaning the amounts entered cover the
        ' document; overpayment is accepted and appears as troco.
        If tocheckado = False Then
            If isNumero(Me.lblFalta.Text.Trim()) > 0 Then
                frmModalGlobal = New MetroMessageBox("Sua conta não fechou !!!.", "Presta atenção aos valores lançados, pois faltam : R$ " & Me.lblFalta.Text & ", para lançar.", MetroMessageBoxIcon.Exclamation,
  MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Return
            End If
        End If

        vaifecharessaPorra = False
            temDados = True

            ' Hiding instead of closing keeps this instance and its public results available after
            ' the window disappears.
            Me.Hide()


    End Sub

    Private Sub frmRecebimentoPDV_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Me.txtDinheiro.Focus()
        End If

        If e.KeyCode = Keys.F2 Then
            Me.txtCCredito.Focus()
        End If

        If e.KeyCode = Keys.F3 Then
            Me.txtCDebito.Focus()
        End If

        If e.KeyCode = Keys.F4 Then
            Me.txtOutros.Focus()

        End If

        ' F10 recalculates first so lblFalta reflects an amount typed in the field that still has
        ' focus, whose Leave has not fired yet.
        If e.KeyCode = Keys.F10 Then
            Call Calcula()
            btnGravar.PerformClick()
        End If
        If e.KeyCode = Keys.F9 Then
            btnParcelamento.PerformClick()
        End If

        ' F5 asks for the delivery fee with "1,00" preset and reads the answer from the input
        ' form's Text. A positive number becomes "TAXA DE ENTREGA R$ : " plus the value with two
        ' decimals, other non-blank text is stored uppercased, and blank input leaves
        ' valorTaxaEntrega unchanged.
        If e.KeyCode = Keys.F5 Then
            Dim frmentrada As New Form

            frmentrada = New Solar.Core.MetroImputBox("Informe o Valor da ", " Taxa de Entrega", "", "1,00")

            frmentrada.ShowDialog()
            If frmentrada.Text.Trim <> "" Then
                If isNumero(frmentrada.Text.Trim.ToString) > 0 Then
                    valorTaxaEntrega = "TAXA DE ENTREGA R$ : " + FormatNumber(isNumero(frmentrada.Text.Trim.ToString), 2)
                Else
                    valorTaxaEntrega = frmentrada.Text.Trim.ToString.ToUpper
                End If
            End If
        End If
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NsControlButton1.Click
        ' Only a Yes result clears temDados and sets vaifecharessaPorra before Close, so
        ' OnFormClosing does not cancel; any other result leaves the form open.
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Vai mesmo fechar este módulo ?", Solar.Core.MetroMessageBoxIcon.Question,
 Solar.Core.MetroMessageBoxButtons.OK, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes
                'Encerramos o programa:
                temDados = False
                vaifecharessaPorra = True
                Close()
            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' One handler for the four amount fields keeps the totals current whenever focus leaves any of
    ''' them.
    ''' </summary>
    Private Sub txtDinheiro_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtDinheiro.Leave, txtCCredito.Leave, txtCDebito.Leave, txtOutros.Leave
        Call Calcula()
    End Sub

    Private Sub btnParcelamento_Click(sender As Object, e As EventArgs) Handles btnParcelamento.Click
        ' For AVIsta operations installments are refused with a warning that only cash is
        ' accepted.
        If dtCOI.Rows(0)("AVIsta") Then


            frmModalGlobal = New MetroMessageBox("Apenas venda em DINHEIRO!!!.", "Já que escolheu a opção de VENDA A VISTA (Operação Interna) , somente será permitido para esta operação recebimento em dinheiro.", MetroMessageBoxIcon.Exclamation,
MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()



            Exit Sub
        End If

        ' Disposes the previous installment dialog; on the first call oFormParcelas is Nothing and
        ' the Catch absorbs the error.
        Try
            oFormParcelas.Dispose()
            GC.Collect()
        Catch ex As Exception

        End Try

        ' The new dialog receives the document total, number and issue date plus this form's user,
        ' company, configuration, permission and connection context.
        oFormParcelas = New View.Fiscal.frmRecebimento
        oFormParcelas.usuario = usuario
        oFormParcelas.txtTotal.Text = CStr(isNumero(Me.txtValordocumento.Text.Trim()))
        oFormParcelas.oDtCoi = dtCOI
        oFormParcelas.oDtPessoa = dtPessoa
        oFormParcelas.dtConfigGeral = Me.dtConfigGeral

        oFormParcelas.txtDoc.Text = Me.txtDoc.Trim()
        oFormParcelas.mskDEmis.Text = FormatDateTime(dtEmissao, DateFormat.ShortDate)
        frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormParcelas.dtConfigGeral = dtConfigGeral
        oFormParcelas._pathApp = _pathApp
        oFormParcelas.executavelUninfe = executavelUninfe
        oFormParcelas.permissaoUsuario = permissaoUsuario
        oFormParcelas.DadosEmpresaLogada = DadosEmpresaLogada
        oFormParcelas.LinhaConexao = LinhaConexao
        oFormParcelas.ShowInTaskbar = True
        oFormParcelas.toPesquisando = False
        oFormParcelas.temDados = False

        ' This form is hidden while the modal dialog runs and stays hidden after it returns.
        Me.Hide()

        oFormParcelas.ShowDialog()

        ' Only when the dialog reports data are its grid and a table built from it kept and
        ' temDados set; otherwise earlier results remain.
        If oFormParcelas.temDados = True Then

            dtParcelarOperacao = Nothing
            dtParcelarOperacao = New DataTable

            dtParcelarOperacao = GetDataTableFromDataGridView(oFormParcelas.dgParcelas)
            dgParcelas = oFormParcelas.dgParcelas
            temDados = True
        End If
    End Sub

    Private Sub txtDinheiro_TextChanged(sender As Object, e As EventArgs) Handles txtDinheiro.TextChanged

    End Sub

    Private Sub txtCCredito_TextChanged(sender As Object, e As EventArgs) Handles txtCCredito.TextChanged

    End Sub

    ''' <summary>
    ''' Entering btnGravar, by Tab or through the Enter handlers below, recalculates so the save
    ''' check sees current values.
    ''' </summary>
    Private Sub btnGravar_Enter(sender As Object, e As EventArgs) Handles btnGravar.Enter
        Call Calcula()
    End Sub

    Private Sub txtCDebito_TextChanged(sender As Object, e As EventArgs) Handles txtCDebito.TextChanged

    End Sub

    ''' <summary>
    ''' Once nothing is missing, entering any non-cash field jumps straight to btnGravar.
    ''' </summary>
    Private Sub txtCCredito_Enter(sender As Object, e As EventArgs) Handles txtCCredito.Enter
        If isNumero(Me.lblFalta.Text.Trim()) = 0 Then
            btnGravar.Focus()
        End If
    End Sub

    Private Sub txtOutros_TextChanged(sender As Object, e As EventArgs) Handles txtOutros.TextChanged

    End Sub

    Private Sub txtCDebito_Enter(sender As Object, e As EventArgs) Handles txtCDebito.Enter
        If isNumero(Me.lblFalta.Text.Trim()) = 0 Then
            btnGravar.Focus()
        End If
    End Sub

    Private Sub txtOutros_Enter(sender As Object, e As EventArgs) Handles txtOutros.Enter
        If isNumero(Me.lblFalta.Text.Trim()) = 0 Then
            btnGravar.Focus()
        End If
    End Sub
End Class
