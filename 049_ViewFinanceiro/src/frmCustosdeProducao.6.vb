' Runs the cost-of-production screen. DadosBase fetches period totals from
' Financeiro.BLL.Buscar_Custos_de_producaoBo, using the range in dtEntreI/dtEntreF and a mode
' chosen by caso. The rest of the form moves between a hub panel (pnEscolha) and sub-panels
' (pnEscolha2 to pnEscolha5, pnOutrasD), each opened with a 500 ms acceleration transition and its
' inner panel centred in the client area. Several of these moves, and Load, re-run the same four
' Somabases calls so the totals refresh. btnGravarOD validates the "OD" fields and saves through
' Grava_Dados, using the shared fields dtConta, oID and retorno to pick between mode 0 and mode 1.
Imports Solar.Core
Imports Cadastro.BLL
Imports DirectX.Capture
Imports System.Data.SqlClient
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL.ObterPermissaoUsuarioAoModuloBo
Imports Key.BLL.ValidarPermissaoUsuarioBo
Imports Key.BLL
Imports System.Reflection
Imports Solar.Util

Imports Transitions

Partial Public Class frmCustosdeProducao
    Inherits System.Windows.Forms.Form


    ' FUNÇÃO BUSCAR PRINCIPAL

    Public Function DadosBase(Optional Conta As String = "", Optional caso As Byte = Nothing) As DataTable
        Dim dt As New DataTable
        Try
            ' Discards the new table so that a failed query, or a caso outside 0–4, returns
            ' Nothing and not an empty table; callers must test for Nothing before reading rows.
            dt = Nothing
            ' A new business object is made on each call and released in Finally, so no query
            ' state carries over between calls.
            _Buscar_Custos_de_producao = New Financeiro.BLL.Buscar_Custos_de_producaoBo

            ' caso is a Byte, so an omitted Optional caso (Nothing) becomes 0 and takes the first
            ' branch with Conta. Cases 1 and 2 ignore Conta and send an empty account with mode 1
            ' or 2. Both dates go through FormatDateTime(ShortDate) and back through CDate, which
            ' drops the time part: 15/03 14:30 becomes 15/03 00:00. The round trip depends on the
            ' current culture's short date format.
            Select Case caso
                Case 0, 3, 4
                    'Buscar_Totalizados_Individual
                    dt = _Buscar_Custos_de_producao.Buscar_Totalizados_Individual(Conta, 0, CDate(FormatDateTime(dtEntreI.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtEntreF.Value, DateFormat.ShortDate)))
                Case 1
                    'Buscar_Totalizados_Individual_SOMASTODOS
                    dt = _Buscar_Custos_de_producao.Buscar_Totalizados_Individual("", 1, CDate(FormatDateTime(dtEntreI.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtEntreF.Value, DateFormat.ShortDate)))
                Case 2
                    'Buscar_Totalizados_Individual_SOMAST
                    dt = _Buscar_Custos_de_producao.Buscar_Totalizados_Individual("", 2, CDate(FormatDateTime(dtEntreI.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtEntreF.Value, DateFormat.ShortDate)))
            End Select

        Catch ex As Exception
            ' The error is only shown to the user, not rethrown, so the caller receives the
            ' Nothing set above.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Informe ao Suporte.", MetroMessageBox.EnumTypes.ErrorBox) : frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and failure alike; the reference is cleared and a full collection is
            ' forced after every query.
            _Buscar_Custos_de_producao = Nothing : GC.Collect()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Blocks the UI thread while raising Opacity. x takes the values 0, 0.5 and 1.0; after 1.0 it
    ''' becomes 1.5, which exceeds 1.1 and ends the loop. The result is three steps with about 6 ms
    ''' of sleep in total.
    ''' </summary>
    Public Sub fade_in()
        Dim x As Double = 0

        Do
            Me.Opacity = x
            ' The loop holds the message pump, so Refresh forces each opacity step to repaint.
            Me.Refresh()
            Threading.Thread.Sleep(2)
            x += 0.5
        Loop Until x > 1.1
    End Sub

    Public Sub CentralizaForm()
        ' Centres against the full bounds of the primary screen, taskbar included. The Double from
        ' / is rounded into the Integer property: screen height 1080 and form 700 give 190.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    Private Sub Maximizar()
        ' The size comes from the working area of the monitor under the form's top-left corner.
        ' The position is then set to (0,0) of the virtual desktop.
        Dim tela = Screen.FromPoint(Location)
        Size = tela.WorkingArea.Size
        Location = Point.Empty
    End Sub

    Public Function ChecarPermissaoUsuarioModulo() As DataTable

        ' Cleared first, so either Catch branch leaves the shared field, and the return value, as
        ' Nothing.
        permissaoUsuario = Nothing
        Try

            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            ' Queries the current user's rights for the module code "APAGAR" with 0 as the last
            ' argument; the result stays in the shared permissaoUsuario field as well as being
            ' returned.
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "APAGAR", 0)


        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar As permissões Do usuário para o módulo selecionado.", MetroMessageBox.EnumTypes.WarningBox) : frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.EnumTypes.ErrorBox) : frmModalGlobal.ShowDialog()
        Finally

            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        Return permissaoUsuario

    End Function


    ''' <summary>
    ''' Opens the hub panel. p1 is centred from the form's ClientSize, so it is independent of the
    ''' Dock change above it. RelacionaBases runs before the four Somabases calls. The same
    ''' Somabases sequence (accounts "1.3.3", "" , "1.1.1", "1.2.2" with modes 0, 1, 3, 4) is
    ''' repeated in Load and in pnBase1/pnBase2 clicks; mode 2 is never requested here.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles pnLeft1.Click
        pnEscolha.Visible = True
        pnEscolha.Dock = DockStyle.Fill
        p1.Left = (Me.ClientSize.Width - p1.Width) / 2
        p1.Top = (Me.ClientSize.Height - p1.Height) / 2
        Transition.run(pnEscolha, "Left", pnEscolha, New TransitionType_Acceleration(500))

        RelacionaBases()
        Somabases("1.3.3", 0)
        Somabases("", 1)
        Somabases("1.1.1", 3)
        Somabases("1.2.2", 4)
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles pnBack1.Click
        ' The transition is still started after hiding, so it animates a panel that is no longer
        ' visible.
        pnEscolha.Visible = False
        Transition.run(pnEscolha, "Left", pnEscolha, New TransitionType_Acceleration(500))
    End Sub

    Private Sub frmCustosdeProducao_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' This is a shared, process-wide switch: it turns off cross-thread checks for every
        ' control, not only this form's.
        Control.CheckForIllegalCrossThreadCalls = False

        ' The return value is ignored here; the result is kept only through the permissaoUsuario
        ' field.
        ChecarPermissaoUsuarioModulo()
        ' dtConfigGeral must already be loaded before this form opens, or the view wraps nothing.
        dv = New DataView(dtConfigGeral)

        ' Appends, so the label's designer text acts as the prefix.
        lblUsuario.Text &= usuario.NUsuario.ToString()

        ' If the company data for the logged-in session cannot be read, the label falls back to
        ' the version alone.
        Try
            Dim tt As Version
            tt = My.Application.Info.Version
            lblVersao.Text = "Versão: " & " " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - " & "CONECTADO :" & " " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão: " & " " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try


        PFormatadvLancamentosOD()
        PFormatadvLancamentosOm()
        PFormatadvLancamentosST()


        ' Each of the three sections (OD, Om, ST) starts with the current month as its range and
        ' today as its entry date.
        Me.dtInicioOD.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        Me.dtFimOD.Value = FormatDateTime(UltimoDiaMes(Date.Now), DateFormat.ShortDate)
        Me.dtDataOD.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        Me.dtInicioOm.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        Me.dtFimOm.Value = FormatDateTime(UltimoDiaMes(Date.Now), DateFormat.ShortDate)
        Me.dtDataOM.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        Me.dtInicioST.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        Me.dtFimST.Value = FormatDateTime(UltimoDiaMes(Date.Now), DateFormat.ShortDate)
        Me.dtDataST.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        ' Fades in at the current size, then maximizes; anything centred from ClientSize must come
        ' after Maximizar.
        fade_in()
        Maximizar()


        ' DadosBase reads these two pickers as its range; they are set to the whole current year
        ' before the Somabases calls below.
        Me.dtEntreI.Value = FormatDateTime(PrimeiroDiaAno(Date.Now), DateFormat.ShortDate)
        Me.dtEntreF.Value = FormatDateTime(UltimoDiaAno(Date.Now), DateFormat.ShortDate)


        ' Done after Maximizar so the centring uses the maximized client size; moving it above
        ' would centre pnbsomas on the designer size.
        pnbsomas.Left = (Me.ClientSize.Width - pnbsomas.Width) / 2
        pnbsomas.Top = (Me.ClientSize.Height - pnbsomas.Height) / 2

        Somabases("1.3.3", 0)
        Somabases("", 1)
        Somabases("1.1.1", 3)
        Somabases("1.2.2", 4)

    End Sub

    ''' <summary>
    ''' Each hoverable control swaps to a darker shade on MouseHover and back to its base colour on
    ''' MouseLeave; a new pair must keep the same two colours or the control will not return to its
    ''' look. MouseHover fires only after the pointer rests, not on entry.
    ''' </summary>
    Private Sub pnBase1_MouseHover(sender As Object, e As EventArgs) Handles pnBase1.MouseHover
        pnBase1.BackColor = Color.FromArgb(46, 108, 232)
    End Sub

    Private Sub pnBase1_MouseLeave(sender As Object, e As EventArgs) Handles pnBase1.MouseLeave
        pnBase1.BackColor = SystemColors.MenuHighlight
    End Sub

    Private Sub pnBase2_MouseHover(sender As Object, e As EventArgs) Handles pnBase2.MouseHover
        pnBase2.BackColor = Color.FromArgb(201, 147, 0)
    End Sub

    Private Sub pnBase2_MouseLeave(sender As Object, e As EventArgs) Handles pnBase2.MouseLeave
        pnBase2.BackColor = Color.DarkOrange
    End Sub

    Private Sub pnBase3_MouseLeave(sender As Object, e As EventArgs) Handles pnBase3.MouseLeave
        pnBase3.BackColor = Color.Brown
    End Sub

    Private Sub pnBase3_MouseHover(sender As Object, e As EventArgs) Handles pnBase3.MouseHover
        pnBase3.BackColor = Color.Maroon
    End Sub

    ''' <summary>
    ''' The OM buttons share pnBase3's Maroon/Brown pair.
    ''' </summary>
    Private Sub btnOM1_MouseLeave(sender As Object, e As EventArgs) Handles btnOM1.MouseLeave
        btnOM1.BackColor = Color.Brown
    End Sub

    Private Sub btnOM1_MouseHover(sender As Object, e As EventArgs) Handles btnOM1.MouseHover
        btnOM1.BackColor = Color.Maroon
    End Sub

    Private Sub btnOM2_MouseLeave(sender As Object, e As EventArgs) Handles btnOM2.MouseLeave
        btnOM2.BackColor = Color.Brown
    End Sub

    Private Sub btnOM2_MouseHover(sender As Object, e As EventArgs) Handles btnOM2.MouseHover
        btnOM2.BackColor = Color.Maroon
    End Sub

    Private Sub btnOM3_MouseLeave(sender As Object, e As EventArgs) Handles btnOM3.MouseLeave
        btnOM3.BackColor = Color.Brown
    End Sub

    Private Sub btnOM3_MouseHover(sender As Object, e As EventArgs) Handles btnOM3.MouseHover
        btnOM3.BackColor = Color.Maroon
    End Sub

    Private Sub pnBase4_MouseHover(sender As Object, e As EventArgs) Handles pnBase4.MouseHover
        pnBase4.BackColor = Color.Olive
    End Sub

    Private Sub pnBase4_MouseLeave(sender As Object, e As EventArgs) Handles pnBase4.MouseLeave
        pnBase4.BackColor = Color.DarkGoldenrod
    End Sub

    ''' <summary>
    ''' The ST buttons share pnBase4's Olive/DarkGoldenrod pair.
    ''' </summary>
    Private Sub btnST1_MouseHover(sender As Object, e As EventArgs) Handles btnST1.MouseHover
        btnST1.BackColor = Color.Olive
    End Sub

    Private Sub btnST1_MouseLeave(sender As Object, e As EventArgs) Handles btnST1.MouseLeave
        btnST1.BackColor = Color.DarkGoldenrod
    End Sub

    Private Sub btnST2_MouseHover(sender As Object, e As EventArgs) Handles btnST2.MouseHover
        btnST2.BackColor = Color.Olive
    End Sub

    Private Sub btnST2_MouseLeave(sender As Object, e As EventArgs) Handles btnST2.MouseLeave
        btnST2.BackColor = Color.DarkGoldenrod
    End Sub

    Private Sub btnST3_MouseHover(sender As Object, e As EventArgs) Handles btnST3.MouseHover
        btnST3.BackColor = Color.Olive
    End Sub

    Private Sub btnST3_MouseLeave(sender As Object, e As EventArgs) Handles btnST3.MouseLeave
        btnST3.BackColor = Color.DarkGoldenrod
    End Sub

    Private Sub btnST4_MouseHover(sender As Object, e As EventArgs) Handles btnST4.MouseHover
        btnST4.BackColor = Color.Olive
    End Sub

    Private Sub btnST4_MouseLeave(sender As Object, e As EventArgs) Handles btnST4.MouseLeave
        btnST4.BackColor = Color.DarkGoldenrod
    End Sub

    Private Sub btnST5_MouseHover(sender As Object, e As EventArgs) Handles btnST5.MouseHover
        btnST5.BackColor = Color.Olive
    End Sub

    Private Sub btnST5_MouseLeave(sender As Object, e As EventArgs) Handles btnST5.MouseLeave
        btnST5.BackColor = Color.DarkGoldenrod
    End Sub

    Private Sub btnST6_MouseHover(sender As Object, e As EventArgs) Handles btnST6.MouseHover
        btnST6.BackColor = Color.Olive
    End Sub

    Private Sub btnST6_MouseLeave(sender As Object, e As EventArgs) Handles btnST6.MouseLeave
        btnST6.BackColor = Color.DarkGoldenrod
    End Sub

    Private Sub btnST7_MouseHover(sender As Object, e As EventArgs) Handles btnST7.MouseHover
        btnST7.BackColor = Color.Olive
    End Sub

    Private Sub btnST7_MouseLeave(sender As Object, e As EventArgs) Handles btnST7.MouseLeave
        btnST7.BackColor = Color.DarkGoldenrod
    End Sub

    Private Sub btnST8_MouseHover(sender As Object, e As EventArgs) Handles btnST8.MouseHover
        btnST8.BackColor = Color.Olive
    End Sub

    Private Sub btnST8_MouseLeave(sender As Object, e As EventArgs) Handles btnST8.MouseLeave
        btnST8.BackColor = Color.DarkGoldenrod
    End Sub

    Private Sub btnST9_MouseHover(sender As Object, e As EventArgs) Handles btnST9.MouseHover
        btnST9.BackColor = Color.Olive
    End Sub

    Private Sub btnST9_MouseLeave(sender As Object, e As EventArgs) Handles btnST9.MouseLeave
        btnST9.BackColor = Color.DarkGoldenrod
    End Sub

    Private Sub btnST10_MouseHover(sender As Object, e As EventArgs) Handles btnST10.MouseHover
        btnST10.BackColor = Color.Olive
    End Sub

    Private Sub btnST10_MouseLeave(sender As Object, e As EventArgs) Handles btnST10.MouseLeave
        btnST10.BackColor = Color.DarkGoldenrod
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns from pnEscolha2 to the hub; unlike opening the hub from pnLeft1, this does not
    ''' re-run RelacionaBases or Somabases.
    ''' </summary>
    Private Sub PictureBox2_Click_1(sender As Object, e As EventArgs) Handles pnBack2.Click
        pnEscolha2.Visible = False
        pnEscolha.Visible = True
        pnEscolha.Dock = DockStyle.Fill

        p1.Left = (Me.ClientSize.Width - p1.Width) / 2
        p1.Top = (Me.ClientSize.Height - p1.Height) / 2

        Transition.run(pnEscolha, "Left", pnEscolha, New TransitionType_Acceleration(500))
    End Sub

    Private Sub PictureBox3_Click_1(sender As Object, e As EventArgs) Handles pnBack3.Click
        pnEscolha3.Visible = False
        pnEscolha.Visible = True
        pnEscolha.Dock = DockStyle.Fill

        p1.Left = (Me.ClientSize.Width - p1.Width) / 2
        p1.Top = (Me.ClientSize.Height - p1.Height) / 2

        Transition.run(pnEscolha, "Left", pnEscolha, New TransitionType_Acceleration(500))
    End Sub

    ''' <summary>
    ''' Moves hub to pnEscolha2 and refreshes the four totals after starting the transition, so the
    ''' animation starts before the queries run.
    ''' </summary>
    Private Sub pnBase1_Click(sender As Object, e As EventArgs) Handles pnBase1.Click
        pnEscolha.Visible = False
        pnEscolha2.Visible = True
        pnEscolha2.Dock = DockStyle.Fill

        p2.Left = (Me.ClientSize.Width - p2.Width) / 2
        p2.Top = (Me.ClientSize.Height - p2.Height) / 2

        Transition.run(pnEscolha2, "Left", pnEscolha2, New TransitionType_Acceleration(500))
        Somabases("1.3.3", 0)
        Somabases("", 1)
        Somabases("1.1.1", 3)
        Somabases("1.2.2", 4)
    End Sub

    ''' <summary>
    ''' Same as pnBase1_Click but opens pnEscolha3, the section that holds btnOD1–btnOD6.
    ''' </summary>
    Private Sub pnBase2_Click(sender As Object, e As EventArgs) Handles pnBase2.Click
        pnEscolha.Visible = False
        pnEscolha3.Visible = True
        pnEscolha3.Dock = DockStyle.Fill

        p3.Left = (Me.ClientSize.Width - p3.Width) / 2
        p3.Top = (Me.ClientSize.Height - p3.Height) / 2

        Transition.run(pnEscolha3, "Left", pnEscolha3, New TransitionType_Acceleration(500))
        Somabases("1.3.3", 0)
        Somabases("", 1)
        Somabases("1.1.1", 3)
        Somabases("1.2.2", 4)
    End Sub

    ''' <summary>
    ''' The OD buttons use the same pair as pnBase2: FromArgb(201,147,0) on hover, DarkOrange on
    ''' leave.
    ''' </summary>
    Private Sub btnOD1_MouseHover(sender As Object, e As EventArgs) Handles btnOD1.MouseHover
        btnOD1.BackColor = Color.FromArgb(201, 147, 0)

    End Sub

    Private Sub btnOD1_MouseLeave(sender As Object, e As EventArgs) Handles btnOD1.MouseLeave
        btnOD1.BackColor = Color.DarkOrange
    End Sub

    Private Sub btnOD2_MouseHover(sender As Object, e As EventArgs) Handles btnOD2.MouseHover
        btnOD2.BackColor = Color.FromArgb(201, 147, 0)
    End Sub

    Private Sub btnOD2_MouseLeave(sender As Object, e As EventArgs) Handles btnOD2.MouseLeave
        btnOD2.BackColor = Color.DarkOrange
    End Sub

    Private Sub btnOD3_MouseHover(sender As Object, e As EventArgs) Handles btnOD3.MouseHover
        btnOD3.BackColor = Color.FromArgb(201, 147, 0)
    End Sub

    Private Sub btnOD3_MouseLeave(sender As Object, e As EventArgs) Handles btnOD3.MouseLeave
        btnOD3.BackColor = Color.DarkOrange
    End Sub

    Private Sub btnOD4_MouseHover(sender As Object, e As EventArgs) Handles btnOD4.MouseHover
        btnOD4.BackColor = Color.FromArgb(201, 147, 0)
    End Sub

    Private Sub btnOD4_MouseLeave(sender As Object, e As EventArgs) Handles btnOD4.MouseLeave
        btnOD4.BackColor = Color.DarkOrange
    End Sub

    Private Sub btnOD5_MouseHover(sender As Object, e As EventArgs) Handles btnOD5.MouseHover
        btnOD5.BackColor = Color.FromArgb(201, 147, 0)
    End Sub

    Private Sub btnOD5_MouseLeave(sender As Object, e As EventArgs) Handles btnOD5.MouseLeave
        btnOD5.BackColor = Color.DarkOrange
    End Sub

    Private Sub btnOD6_MouseHover(sender As Object, e As EventArgs) Handles btnOD6.MouseHover
        btnOD6.BackColor = Color.FromArgb(201, 147, 0)
    End Sub

    Private Sub btnOD6_MouseLeave(sender As Object, e As EventArgs) Handles btnOD6.MouseLeave
        btnOD6.BackColor = Color.DarkOrange
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' pnEscolha4 and pnEscolha5 are both children of pnEscolha2, so their back buttons return
    ''' there, not to the hub.
    ''' </summary>
    Private Sub pnBack4_Click(sender As Object, e As EventArgs) Handles pnBack4.Click

        pnEscolha4.Visible = False
        pnEscolha2.Visible = True
        pnEscolha2.Dock = DockStyle.Fill

        p2.Left = (Me.ClientSize.Width - p2.Width) / 2
        p2.Top = (Me.ClientSize.Height - p2.Height) / 2

        Transition.run(pnEscolha2, "Left", pnEscolha2, New TransitionType_Acceleration(500))
    End Sub

    ''' <summary>
    ''' pnBase3 lives on pnEscolha2 and goes one level deeper; no totals are refreshed on this path.
    ''' </summary>
    Private Sub pnBase3_Click(sender As Object, e As EventArgs) Handles pnBase3.Click
        pnEscolha2.Visible = False
        pnEscolha4.Visible = True
        pnEscolha4.Dock = DockStyle.Fill

        p4.Left = (Me.ClientSize.Width - p4.Width) / 2
        p4.Top = (Me.ClientSize.Height - p4.Height) / 2

        Transition.run(pnEscolha4, "Left", pnEscolha4, New TransitionType_Acceleration(500))
    End Sub

    Private Sub pnBack5_Click(sender As Object, e As EventArgs) Handles pnBack5.Click
        pnEscolha5.Visible = False
        pnEscolha2.Visible = True
        pnEscolha2.Dock = DockStyle.Fill

        p2.Left = (Me.ClientSize.Width - p2.Width) / 2
        p2.Top = (Me.ClientSize.Height - p2.Height) / 2

        Transition.run(pnEscolha2, "Left", pnEscolha2, New TransitionType_Acceleration(500))
    End Sub

    Private Sub btnOD1_Paint(sender As Object, e As PaintEventArgs) Handles btnOD1.Paint

    End Sub

    Private Sub pnBase4_Click(sender As Object, e As EventArgs) Handles pnBase4.Click
        pnEscolha2.Visible = False
        pnEscolha5.Visible = True
        pnEscolha5.Dock = DockStyle.Fill

        p5.Left = (Me.ClientSize.Width - p5.Width) / 2
        p5.Top = (Me.ClientSize.Height - p5.Height) / 2

        Transition.run(pnEscolha5, "Left", pnEscolha5, New TransitionType_Acceleration(500))
    End Sub

    ''' <summary>
    ''' pnOutrasD returns to pnEscolha3, the OD section.
    ''' </summary>
    Private Sub PictureBox2_Click_2(sender As Object, e As EventArgs) Handles PictureBox2.Click

        pnOutrasD.Visible = False
        pnEscolha3.Visible = True
        pnEscolha3.Dock = DockStyle.Fill

        p3.Left = (Me.ClientSize.Width - p3.Width) / 2
        p3.Top = (Me.ClientSize.Height - p3.Height) / 2

        Transition.run(pnEscolha3, "Left", pnEscolha3, New TransitionType_Acceleration(500))
    End Sub

    ''' <summary>
    ''' Validates four fields in order and stops at the first failure with its own message.
    ''' isNumero(...) &lt;= 0 rejects zero as well as negative values, so each number must be
    ''' strictly positive.
    ''' </summary>
    Private Sub btnGravarOD_Click(sender As Object, e As EventArgs) Handles btnGravarOD.Click
        If txtDescricaoOD.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Preencha todos os campos.", "Campos Descrição vazio.", MetroMessageBox.EnumTypes.ErrorBox) : frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If isNumero(txtValorOD.Text.Trim) <= 0 Then
            frmModalGlobal = New MetroMessageBox("Preencha todos os campos.", "Campos Valor ha vazio.", MetroMessageBox.EnumTypes.ErrorBox) : frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If isNumero(txtAreaTotalOD.Text.Trim) <= 0 Then
            frmModalGlobal = New MetroMessageBox("Preencha todos os campos.", "Campos Área Total vazio.", MetroMessageBox.EnumTypes.ErrorBox) : frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If isNumero(txtTotalOD.Text.Trim) <= 0 Then
            frmModalGlobal = New MetroMessageBox("Preencha todos os campos.", "Campos Total vazio.", MetroMessageBox.EnumTypes.ErrorBox) : frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Dim Terminaco As String = "1." & dtConta.Rows(0).Item("Nivel2").ToString & "." & dtConta.Rows(0).Item("Nivel3").ToString & ".0"
        Dim dtB As DataTable = RelacionaContasx(Terminaco)

        ' oID = 0 sends mode 0; any other oID sends mode 1. The two calls differ only in that
        ' first argument. The total is read without Trim, unlike the area and value.
        If oID = 0 Then
            retorno = Grava_Dados(0, Terminaco, dtB.Rows(0).Item("NConta").ToString, dtConta.Rows(0).Item("CConta").ToString, dtConta.Rows(0).Item("NConta").ToString, CDate(FormatDateTime(dtDataOD.Value, DateFormat.ShortDate)), txtDescricaoOD.Text.Trim, 0, isNumero(txtTotalOD.Text), 0, 0, 0, 0, isNumero(txtAreaTotalOD.Text.Trim), isNumero(txtValorOD.Text.Trim), 0, 0)
        Else
            retorno = Grava_Dados(1, Terminaco, dtB.Rows(0).Item("NConta").ToString, dtConta.Rows(0).Item("CConta").ToString, dtConta.Rows(0).Item("NConta").ToString, CDate(FormatDateTime(dtDataOD.Value, DateFormat.ShortDate)), txtDescricaoOD.Text.Trim, 0, isNumero(txtTotalOD.Text), 0, 0, 0, 0, isNumero(txtAreaTotalOD.Text.Trim), isNumero(txtValorOD.Text.Trim), 0, 0)
        End If

        ' Only on success does the form clear the entry and reset oID to 0, so the next save uses
        ' mode 0. Area total and the entry date are kept for the next entry.
        If retorno = True Then
            txtDescricaoOD.Text = ""
            txtTotalOD.Text = "0,00"
            txtValorOD.Text = "0,00"
            oID = 0
        End If
    End Sub

End Class
