' Handles the form's own behaviour: it lets the borderless window be dragged, opens the printing
' form for the D.R.E report, places and fades in the window, switches the pattern controls between
' choosing a pattern and typing a new one, checks the user's access to the "CONFIG" module and
' adds a new D.R.E pattern. The three drag handler pairs share the drag flag and the mousex and
' mousey offsets, so each MouseDown must set them before MouseMove can use them. Errors are shown
' in a modal MetroMessageBox kept in frmModalGlobal, and the wait window is closed on every exit
' from report processing.
Imports System.Environment
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Threading.Thread
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Cadastro.BLL
Imports System
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports Key.LOG
Imports System.Drawing.Printing
Imports Solar.Core
Partial Public Class frmParametro
    Inherits System.Windows.Forms.Form

    Private WithEvents SolarUIButtonRodape2 As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarUIButtonRodape3 As Solar.Core.SolarUIButtonRodape
    Public WithEvents dgDre As System.Windows.Forms.DataGridView


#Region "FORMULARIOS DA APLICACAO"
#Region "Mover formularios sem borda"
    ''' <summary>
    ''' Releasing the button clears drag, so later moves no longer reposition the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' The form moves only while drag is set; subtracting the stored offset keeps the grabbed point
    ''' under the cursor.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner; for example, cursor (500,300)
    ''' and form (450,280) give 50 and 20, so moving the cursor to (600,350) puts the form at
    ''' (550,330).
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub


    ''' <summary>
    ''' Same drag logic as the picture box, applied to the label and using the same shared fields.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic again, wired to SolarBarraMenu, so the menu bar also works as a drag handle.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
#End Region

#End Region


    ''' <summary>
    ''' Opens the report preview only when the grid's data table has rows; otherwise the thrown
    ''' message is caught by the inner handler and shown to the user.
    ''' </summary>
    Public Sub ProcessarRelatorio()
        Try
            Try
                If dtDReDOgRID.Rows.Count > 0 Then
                    Dim prints As New frmPrinter
                    prints.executavelUninfe = executavelUninfe
                    ' Passes the titles, the optVersim choice as a Boolean, the grid data, the
                    ' general settings and the dtInicio to dtFim period to the printer form.
                    prints = New frmPrinter(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "D.R.E ", " (Demonstratido de Resultado do Exercício). ", "D.R.E", IIf(optVersim.Checked, True, False), "", dtDReDOgRID, Nothing, dtConfigGeral, dtInicio.Value, dtFim.Value)
                    ' executavelUninfe is set on the instance built with the full constructor,
                    ' which is the one shown.
                    prints.executavelUninfe = executavelUninfe
                    ' Takes this form out of the taskbar while the printer form is open.
                    Me.ShowInTaskbar = False
                    prints.Show()
                Else
                    Wait.BLL.Wait.Close()
                    ' The inner Catch shows this text in the message box, after the wait window
                    ' has been closed.
                    Throw New Exception("Não Encontramos nenhum resultado para sua consulta.")
                End If
            Catch ex As Exception

                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Erro Não Esperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and on failure, so the wait window is closed even when a report
            ' opens normally.
            Wait.BLL.Wait.Close()
            GC.Collect()

        End Try
    End Sub

    ''' <summary>
    ''' Sizes the form to the working area (screen minus taskbar) of the monitor that contains its
    ''' location, then moves it to the origin of screen coordinates.
    ''' </summary>
    Private Sub Maximizar()
        Dim monitor As Screen = Screen.FromPoint(Location)
        Size = monitor.WorkingArea.Size
        Location = Point.Empty
    End Sub

    ''' <summary>
    ''' Uses the full primary screen bounds, not the working area; the Double from / is rounded into
    ''' the Integer property, so width 1920 and form 805 give 557.5, rounded to 558.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Opacity takes the values 0, 0.5 and 1.0; the next value, 1.5, exceeds 1.1 and ends the loop,
    ''' so the fade has three steps with 2 ms pauses.
    ''' </summary>
    Public Sub fade_in()
        Dim Op As Double = 0
        Do While Op <= 1.1
            Me.Opacity = Op
            Me.Refresh()
            Threading.Thread.Sleep(2)
            Op = Op + 0.5
        Loop
    End Sub

#Region "CONTROLA OS BOTOES"
    ''' <summary>
    ''' True shows the pattern selector with its refresh, new and remove buttons; False hides them
    ''' and shows the name box with its cancel and save buttons.
    ''' </summary>
    Public Sub ControlaBotoes(Optional mostrar As Boolean = True)
        If mostrar Then
            cboPadroes.Focus()
            cboPadroes.Visible = True
            txtNpadrao.Visible = False
            btnAtualizaListaPadrao.Visible = True
            btnNPadrao.Visible = True
            dtnRemovepadrao.Visible = True
            btnDesistePadrao.Visible = False
            btnGravaPadrao.Visible = False
        Else
            txtNpadrao.Focus()
            txtNpadrao.Visible = True
            cboPadroes.Visible = False
            btnDesistePadrao.Visible = True
            btnGravaPadrao.Visible = True
            btnAtualizaListaPadrao.Visible = False
            btnNPadrao.Visible = False
            dtnRemovepadrao.Visible = False
        End If
    End Sub
#End Region

#Region "CARREGA PERMISSAO DO USUÀRIO AO FORM"
    ''' <summary> Esta função checa as restrições de acesso do usário ao módulo e formulário em questão.
    ''' retorna uma linha de permissão de usuário, caso template não existir ao retornar o datatable, o acesso ser negado!.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        ' Cleared first so that, when either Catch runs, the function returns Nothing after
        ' showing the message.
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "CONFIG", 0)
        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", _
                                                 "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", _
                                                      ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
#End Region

#Region "ADICIONAR PADRÃO D.R.E"
    ''' <summary><para>Esta função tem por finalidade adicionar um novo padrão.
    ''' vai ser chamada na primeira gravação do padrão D.R.E ao sistema, após esta primeira ação é que o usario poderá vincular as contas ao padrão,
    ''' sendo depois basta acionar a função de atualizar contas vinculadas no padrão e sempre recarregar o padrão assim que alterado.</para></summary>
    Public Sub AdicionarPadraoDRe()
        Try
            ' A blank or whitespace-only description ends the method through the Catch; the
            ' Finally still reloads the patterns.
            If txtNpadrao.Text.Trim = "" Then Throw New Cadastro.BLL.ObterRelacaoPadraoDreExceptions("Você precisa dar uma Descrição ao padrão para prosseguir.")
            _AdicionarPadraoDRe = New AdicionarPadraoDReBo
            ' Sends the trimmed name, today's short date and False; a False result skips the
            ' message and the log.
            Dim ret As Boolean = _AdicionarPadraoDRe.AdicionarPadraoDRe(txtNpadrao.Text.Trim, FormatDateTime(Date.Now, DateFormat.ShortDate), False)

            If ret Then

                frmModalGlobal = New MetroMessageBox("Tudo parece Bem.", _
                                                      "Registro Adicionado com Sucesso.", 3, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                _log = New KeyLog

                ' Third log argument built from the user code, the user name and today's date
                ' passed through PreparaStringNFe.
                Dim CnpjDestinatario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' Pipe-separated log line: action, application user, Windows user name and
                ' timestamp.
                msgLog = "Adicionou Padrão DR-e|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, CnpjDestinatario)
                _log = Nothing
                GC.Collect()
            End If

        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro.", _
                                                        ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs in Finally, so the pattern list is reloaded after both success and failure.
            CarregaPadrao()
            _AdicionarPadraoDRe = Nothing
            GC.Collect()
        End Try

    End Sub
#End Region
End Class
