' Downloads an NF-e XML file by its access key through UDownloadXMLNFeDLL, using a captcha that
' the user solves on screen. The caller fills the public fields before showing the form, above all
' usuario, the shared dt_uninfeEmpresaSelecionada and optionally chaveNFe, caminhoPadraoDownload
' and finalArq. Load fetches a captcha image into the temp folder and fills the key and folder
' boxes. It then starts tm1 so that focus lands on the right box. SimpleButton1 checks the inputs,
' builds the target file path and calls BaixarXMLNFeSemCert, setting deuCerto to True only when
' that call succeeds.
Imports System.IO
Public Class frmDownloadFSist
    ''' <summary>
    ''' When caminhoPadraoDownload is Nothing, Load reads PastaDownloadNFeDest from row 0 outside
    ''' any Try, so the table needs at least one row before the form loads.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public uninfeJaAberto As Boolean
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    Public deolhonoimposto As String
    Public oDoc As String
    Public chaveNFe As String
    Public caminhoPadraoDownload As String
    ''' <summary>
    ''' Reset to False at the start of each download attempt and set True only on success, so the
    ''' caller can read the outcome once the form is gone.
    ''' </summary>
    Public deuCerto As Boolean
    ''' <summary>
    ''' File name suffix placed after the key; Nothing or blank becomes "-down.xml".
    ''' </summary>
    Public finalArq As String

    ''' <summary>
    ''' One form variable holds every message box this form shows.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form

    ''' <summary>
    ''' Opacity steps through d = 0, 0.5 and 1.0, with a 2 ms pause after each; the loop ends when d
    ''' reaches 1.5.
    ''' </summary>
    Public Sub fade_in()
        Dim d As Double = 0.0
        Do While (d <= 1.1)
            Me.Opacity = d
            Me.Refresh()
            Threading.Thread.Sleep(2)
            d = (d + 0.5)
        Loop
    End Sub

    Private Sub frmDownloadFSist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False

        fade_in()
        lblUsuario.Text &= usuario.NUsuario.ToString

        Try
            Dim objVersao As Version = My.Application.Info.Version
            ' If DadosEmpresaLogada is Nothing, reading CGC throws, and the Catch shows only the
            ' assembly version.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            objVersao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        If chaveNFe IsNot Nothing Then
            ' Only a key whose trimmed length is exactly 44 is copied into EditChave.
            If chaveNFe.ToString.Trim.Length = 44 Then EditChave.Text = chaveNFe.Trim
        End If

        If caminhoPadraoDownload IsNot Nothing Then Me.txtCaminho.Text = caminhoPadraoDownload.Trim

        Try
            ' Captcha writes the image to the temp file and returns False on failure; the DLL's
            ' Msg() text is then shown.
            If UDownloadXMLNFeDLL.Captcha(Path.GetTempPath() & "\Captcha.gif") Then

                Using fs = New FileStream(Path.GetTempPath() & "\Captcha.gif", FileMode.Open)
                    Dim novaimagem As Image = Image.FromStream(fs)
                    Me.Img1.Image = novaimagem
                    fs.Close()
                End Using

            Else
                Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas com sua solicitação !!!", UDownloadXMLNFeDLL.Msg(), 2)
                Me.frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception
        End Try

        ' This sets the final value of txtCaminho, whichever branch is taken.
        If caminhoPadraoDownload Is Nothing Then
            Me.txtCaminho.Text = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaDownloadNFeDest").ToString
        Else
            Me.txtCaminho.Text = caminhoPadraoDownload.Trim
        End If


        ' The timer fires once to set focus after the form is shown.
        tm1.Enabled = True
    End Sub


    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        'Para pegar o caminho padrão e depois alterar
        Dim NSForm As FolderBrowserDialog = New FolderBrowserDialog
        If NSForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCaminho.Text = NSForm.SelectedPath
        End If

    End Sub

    ''' <summary>
    ''' Clears the typed letters and fetches a fresh captcha image into the same temp file.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        EditCaptcha.Text = ""
        Try
            If UDownloadXMLNFeDLL.Captcha(Path.GetTempPath() & "\Captcha.gif") Then

                Using fs = New FileStream(Path.GetTempPath() & "\Captcha.gif", FileMode.Open)
                    Dim novaimagem As Image = Image.FromStream(fs)
                    Me.Img1.Image = novaimagem
                    fs.Close()
                End Using

            Else
                Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas com sua solicitação !!!", UDownloadXMLNFeDLL.Msg(), 2)
                Me.frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Entering the path box opens the folder picker straight away.
    ''' </summary>
    Private Sub txtCaminho_Enter(sender As Object, e As EventArgs) Handles txtCaminho.Enter
        SimpleButton3.PerformClick()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        deuCerto = False
        If EditCaptcha.Text.Trim = "" Then
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro no Captcha !!!", "É necessário confirmar as Letras.", 6)
            Me.frmModalGlobal.ShowDialog()
            EditChave.Focus()
            Exit Sub
        End If

        ' Keys shorter than 44 characters are rejected; longer keys pass this check.
        If EditChave.Text.Trim.Length < 44 Then
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro no tamanho da Chave", "A Chave deve conter no mínimo 44 digitos.", 6)
            Me.frmModalGlobal.ShowDialog()
            EditChave.Focus()
            Exit Sub
        End If
        If finalArq Is Nothing Then finalArq = ""
        Dim finalArquivo As String = finalArq
        ' Example: with finalArq empty and folder C:\x, the target is C:\x\ followed by the key
        ' and then -down.xml.
        Select Case finalArquivo.Trim
            Case ""
                finalArquivo = "-down.xml"
        End Select
        ' Any file already at the target path is deleted before the download writes to it.
        If File.Exists(txtCaminho.Text & "\" & EditChave.Text & finalArquivo) Then
            File.Delete(txtCaminho.Text & "\" & EditChave.Text & finalArquivo)
        End If


        Wait.BLL.Wait.Show("Aguarde... Processando download.")
        ' On failure the wait screen closes and SimpleButton2 loads a new captcha, which also
        ' clears the typed letters.
        If UDownloadXMLNFeDLL.BaixarXMLNFeSemCert(EditChave.Text, EditCaptcha.Text, txtCaminho.Text & "\" & EditChave.Text & finalArquivo) = False Then
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", UDownloadXMLNFeDLL.Msg, 2)
            Me.frmModalGlobal.ShowDialog()
            Wait.BLL.Wait.Close()
            SimpleButton2.PerformClick()
        Else
            deuCerto = True
            Wait.BLL.Wait.Close()
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem !!!", "Download do Arquivo XML efetuado com Sucesso !!!.")
            Me.frmModalGlobal.ShowDialog()
            ' Disposing the form closes it, while deuCerto keeps its True value.
            Me.Dispose()
        End If
    End Sub


    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        If EditChave.Text.Trim <> "" Then
            EditCaptcha.Focus()

        Else
            EditChave.Focus()
        End If

        ' Turning the timer off keeps this focus logic to a single run.
        tm1.Enabled = False
    End Sub

    Private Sub EditCaptcha_TextChanged(sender As Object, e As EventArgs) Handles EditCaptcha.TextChanged

    End Sub

    Private Sub EditCaptcha_KeyDown(sender As Object, e As KeyEventArgs) Handles EditCaptcha.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the captcha box requests a new image; it does not start the
            ' download.
            SimpleButton2.PerformClick()
        End If
    End Sub

    Private Sub EditChave_TextChanged(sender As Object, e As EventArgs) Handles EditChave.TextChanged
        ' Shows the current key length so the user can see when it reaches 44 characters.
        blCaracteres.Text = EditChave.Text.Trim.Length
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


End Class
