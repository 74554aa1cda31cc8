''' <summary>
''' Lets the user pick a print type for a receipt and hands the receipt to a frmPrinter form. The
''' caller must fill the public fields before showing the form, because Load reads usuario,
''' DadosEmpresaLogada and dtConfigGeral. Load reads the stored preference from configuration key
''' 612 to select the combo entry, and creates that key with value "0" when it is absent. Leaving
''' the combo writes the choice back to key 612 and reloads the configuration table. btnGravar maps
''' the combo index to an ImpressoraPadrao value, builds frmPrinter with the receipt and hides this
''' form; when mostrarInterface is False, Load does this without user input.
''' </summary>
Public Class frmEscolhaRecibo
    Public oRecibo As New Recibo
    Private frmModalGlobal As New Form
    Private filtro As String = ""
    Private retorno As Boolean = False
    ''' <summary>
    ''' These are the values passed to frmPrinter, and they differ from the combo indices: index 0
    ''' maps to Lazer (1) and index 1 maps to Matricial (0).
    ''' </summary>
    Enum ImpressoraPadrao
        Matricial = 0
        Lazer = 1
        Termica = 2
        Generic = 3
    End Enum

    ''' <summary>
    ''' Stays Nothing when key 612 has no row, and Load then creates the key.
    ''' </summary>
    Private tipoDeImpressora As Integer? = Nothing
    Private _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
    Private dv As DataView
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' This flag and oRecibo are passed on unchanged to the frmPrinter constructor.
    ''' </summary>
    Public duas As Boolean = False
    ''' <summary>
    ''' When False, Load triggers printing at once through btnGravar_Click, so the user never has to
    ''' choose.
    ''' </summary>
    Public mostrarInterface As Boolean = True

    Public executavelUninfe As String
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public _pathApp, LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario, dtConfigGeral As DataTable

    ''' <summary>
    ''' The picture box, NsLabel1 and SolarBarraMenu share this drag state and offset, so dragging
    ''' any of them moves the form.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Stores the cursor's offset from the form's corner. For example, a cursor at X 500 over a
        ' form at Left 300 gives 200; moving the cursor to 550 then sets Left to 350.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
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
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Sub fade_in()
        Dim da As Double = 0.0
        Do
            Me.Opacity = da
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            ' Opacity steps through 0, 0.5 and 1.0, and the loop stops once da reaches 1.5.
            da += 0.5
        Loop While da <= 1.1
    End Sub
    Sub CentralizaForm()

        ' For example, a screen 1080 high and a form 400 high give Top = 340.
        Me.Top = ((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
        Me.Left = ((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
    End Sub

    Private Sub frmEscolhaRecibo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblUsuario.Text += usuario.NUsuario.ToString
        With My.Application.Info.Version
            lblVersao.Text = "Versão: " & " " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        End With
        ' Selects the first entry before the preference is known; the end of Load overwrites it.
        cboTipoImpressao.SelectedIndex = 0

        fade_in()

        Me.tm1.Enabled = True
        dv = New DataView(dtConfigGeral)
        filtro = "CHAVE = 612"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' The Dados text is converted implicitly to the nullable integer, so a non-numeric
            ' value throws here.
            tipoDeImpressora = dv(0).Row("Dados").ToString
        End If
        ' When tipoDeImpressora is Nothing, this comparison is not True, so the form stays
        ' visible.
        If tipoDeImpressora = 2 Then
            Me.Hide()
            Me.Visible = False
        End If

        If tipoDeImpressora Is Nothing Then
            _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
            ' The key is created with value "0", and the preference becomes 0 whether or not the
            ' insert succeeds; on failure the user is only told to add the key by hand.
            retorno = _IncluirKey_SysBo.IncluirKey_SysBo(612, "TIPO DE IMPRESSAO DE PREFERENCIAL - 0 - LAZER   1 - MATRICIAL   2 - GENERIC", "0", False)
            tipoDeImpressora = 0
            If Not retorno Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 612", "TIPO DE IMPRESSAO DE PREFERENCIAL - 0 - LAZER   1 - MATRICIAL   2 - GENERIC" & vbCrLf & _
                             "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
        cboTipoImpressao.SelectedIndex = tipoDeImpressora
        If mostrarInterface = False Then
            ' Called with Nothing arguments because btnGravar_Click does not use sender or e.
            btnGravar_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cboTipoImpressora_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTipoImpressao.Leave
        Dim _AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo
        ' Saves the combo index itself as the key value, which is why Load can assign the stored
        ' value straight back to SelectedIndex.
        Dim retorno As Boolean = _AlterarValorKey_SysBo.AlterarValorKey_Sys(cboTipoImpressao.SelectedIndex, 612)
        If retorno = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        Dim _ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        ' Reloads the whole configuration table so that a later btnGravar_Click passes the updated
        ' key 612 to frmPrinter.
        dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
        _ObterValorChaveConfigBo = Nothing
        _AlterarValorKey_SysBo = Nothing
        GC.Collect()
        dv = New DataView(dtConfigGeral)
        _AlterarValorKey_SysBo = Nothing
        GC.Collect()

    End Sub

    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        ' Acts as a one-shot timer, giving btnGravar focus after Load has finished.
        tm1.Enabled = False
        btnGravar.Focus()
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Close()
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click

        Try

            Dim impressoraEscolhida As New ImpressoraPadrao
            If tipoDeImpressora = 2 Then
                Me.Hide()
                Me.Visible = False
            End If

            ' Any index other than 0–2 leaves impressoraEscolhida at its default of Matricial (0).
            Select Case cboTipoImpressao.SelectedIndex
                Case 0
                    impressoraEscolhida = ImpressoraPadrao.Lazer
                Case 1
                    impressoraEscolhida = ImpressoraPadrao.Matricial
                Case 2
                    impressoraEscolhida = ImpressoraPadrao.Termica
            End Select
            Dim frm As New frmPrinter
            frm.executavelUninfe = executavelUninfe
            frm = New frmPrinter(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Impressão de ", " Rebibo. ", "Impressão de Recibo", True, "Rebibo : " & oRecibo.oDocumento, Nothing, _
                                 dtConfigGeral, impressoraEscolhida, oRecibo, duas)

            ' Only index 0 calls Show on the printer form here; for other choices the form is just
            ' constructed before this one hides.
            Select Case cboTipoImpressao.SelectedIndex
                Case 0
                    Me.ShowInTaskbar = False
                    frm.Show()
                Case Else

            End Select

            Me.Hide()
        Catch ex As Exception
            ' Any exception is swallowed and the wait indicator is closed; Finally closes it again
            ' on every path.
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()

        End Try
    End Sub


    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

    End Sub

End Class
