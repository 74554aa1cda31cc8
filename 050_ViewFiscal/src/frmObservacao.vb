''' <summary>
''' Collects multi-line observation text in a dialog that hides instead of closing, so the caller
''' reads the public fields afterwards. Saving sets temDados and, when the text contains "PEDIDO:",
''' fills xped from it. Any close other than a Windows shutdown, an application exit or Task Manager
''' is cancelled and turned into a save. The picture box, label and menu bar share one drag state to
''' move the window. Keystrokes are filtered to limit line length.
''' </summary>
Public Class frmObservacao
    ''' <summary>
    ''' Set by chkPular; read by the caller after the dialog hides.
    ''' </summary>
    Public aceitarCadacterEspeciais As Boolean = False
    ''' <summary>
    ''' Stays "" unless the saved text contains "PEDIDO:", compared case-insensitively.
    ''' </summary>
    Public xped As String = ""
    ''' <summary>
    ''' Becomes True on every save path, including cancelled close attempts, so it marks that the
    ''' dialog finished rather than which button was used.
    ''' </summary>
    Public temDados As Boolean = False
    ''' <summary>
    ''' Must be set before the form loads, because Load reads NUsuario outside any Try.
    ''' </summary>
    Public usuario As Loguin.Entidades.Key_Usuario
    ''' <summary>
    ''' If this is Nothing, Load falls back to showing only the version.
    ''' </summary>
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa

    Dim frmModalGlobal As New Windows.Forms.Form
    Dim newPropertyValue As String
    ''' <summary>
    ''' Shared by all three drag sources; mousex and mousey hold the cursor's offset from the form's
    ''' top-left corner, captured on mouse down. For example, with the cursor at X=500 and the form
    ''' at Left=420, mousex is 80, and moving the cursor to 530 puts Left at 450.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        ' Turned off first so focus is moved into the text box once, after Load has enabled the
        ' timer.
        tm1.Enabled = False
        Me.txtObsDiversas.Focus()
    End Sub

    Sub fade_in()
        Dim aa As Double = 0.0

        ' Opacity takes the values 0, 0.5 and 1.0; aa then reaches 1.5, which is above 1.1, so the
        ' loop stops.
        Do
            Me.Opacity = aa
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            aa += 0.5
        Loop While aa <= 1.1

    End Sub

    Private Sub frmObservacao_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.lblUsuario.Text += usuario.NUsuario.ToString


        ' Reading CGC or Fant throws when the company data is missing, and the Catch then writes
        ' the version alone.
        Try
            Dim aux = My.Application.Info.Version

            Me.lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            aux = Nothing
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try

        fade_in()

        Me.tm1.Enabled = True

    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' The marker test uses the upper-cased text, but extraction uses the original text, split
        ' at ":" by the helper.
        If Me.txtObsDiversas.Text.Trim.ToUpper.Contains("PEDIDO:") Then
            xped = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarParteDeUmaString(Me.txtObsDiversas.Text.Trim, ":")
        End If
        temDados = True

        ' Hidden, not closed, so the caller can still read xped, temDados and
        ' aceitarCadacterEspeciais.
        Me.Hide()
    End Sub

    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        ' Shutdown and application exit pass through untouched.
        If e.CloseReason = CloseReason.WindowsShutDown OrElse e.CloseReason = CloseReason.ApplicationExitCall Then
            Return
        End If

        ' A Task Manager close is also allowed; every other reason is cancelled and handled as a
        ' save.
        If e.CloseReason = CloseReason.TaskManagerClosing Then
        Else
            e.Cancel = True
            btnGravar_Click(Nothing, Nothing)
        End If


    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        ' Goes through OnFormClosing, so this button saves and hides rather than closing.
        Me.Close()
    End Sub
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub chkPular_CheckedChanged(sender As Object, e As EventArgs) Handles chkPular.CheckedChanged

        ' The warning dialog is shown only when the option is being turned on.
        If Me.chkPular.Checked = False Then
            aceitarCadacterEspeciais = False
        Else

            aceitarCadacterEspeciais = True

            frmModalGlobal = New Solar.Core.MetroMessageBox("Não se preocupe." + Chr(13) + Chr(10) + "Isto é apenas um Alerta.", "Se optar por Permitir que caracteres especiais possam ser inseridos em sua nota fiscal," + Chr(13) + Chr(10) + "Deve estar preparado também para encotnrar os eventuais erros que por ventura possam vir a surgir em seu documento." + Chr(13) + Chr(10) + "Resumindo, não há suporte para esta escolha, logo eventuais erros provenientes deste campo devem ser descobertos e corrigidos por você." + Chr(13) + Chr(10) + "A Escolha é sua.. (apenas para te ajudar, seguem alguns caracteres que podem gerar erros: < / \ > ^~´`, entre outros.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If
    End Sub

    Private Sub frmObservacao_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        btnGravar_Click(Nothing, Nothing)
    End Sub

    Private Sub chkPular_Click(sender As Object, e As EventArgs) Handles chkPular.Click
        ' Puts the caret back at the start of the observation text after the option is enabled.
        If Me.chkPular.Checked = True Then
            Me.txtObsDiversas.Focus()
            Me.txtObsDiversas.SelectionStart = 0
        End If
    End Sub

    Private Sub txtObsDiversas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtObsDiversas.KeyPress
        ' A line may grow to 60 characters; a key is tested only once the caret's line is longer
        ' than 59.
        Dim MaxCaracteresNaLinha As Integer = 59
        ' Used only as the string "13" in the key test below.
        Dim MaxCaracteresNumeroMaximoDeLinhas As Integer = 13
        Dim my_CursorPosition As Integer
        Dim CursorPositionAtLine As Integer
        my_CursorPosition = Me.txtObsDiversas.SelectionStart

        'get the line number your cursor is at
        'use the index because line 0 is the first line
        CursorPositionAtLine = Me.txtObsDiversas.GetLineFromCharIndex(my_CursorPosition)
        'Handle the logic according to the Length of the actual "Line"
        'this is handled by the property _Lines_() of the MultiLine Textbox
        If Me.txtObsDiversas.Lines.Length = 0 Then
            If Me.txtObsDiversas.Text.Length > MaxCaracteresNaLinha Then
                ' The key is let through only when CStr(Val(e.KeyChar)) is found inside "13",
                ' which is true for the digit keys 1 and 3; a non-digit gives Val 0, and "0" is
                ' not in "13".
                If Not MaxCaracteresNumeroMaximoDeLinhas.ToString.Contains(CStr(Val(e.KeyChar))) Then
                    e.Handled = True
                End If
            End If
        Else
            ' Lines is indexed by the line number computed from the caret position.
            If Me.txtObsDiversas.Lines(CursorPositionAtLine).Length > MaxCaracteresNaLinha Then
                If Not MaxCaracteresNumeroMaximoDeLinhas.ToString.Contains(CStr(Val(e.KeyChar))) Then
                    e.Handled = True
                End If
            End If
        End If


    End Sub


End Class
