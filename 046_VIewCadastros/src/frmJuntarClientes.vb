' Merges two client records: the record whose code is shown in the header label stays, and the one
' typed into txtSaira is merged into it through JuntarClientesBo. On load the form reads the
' user's permissions for the CLIFOR module and builds the header from the shared _CCLifor. The
' update button checks the Permis07 permission and asks for confirmation before calling
' JuntarCliente. JuntarCliente records its outcome in the retorno field, which the button reads
' afterwards to decide whether to show the success dialog. The title bar, the label and the
' picture box all move the borderless window through one shared set of drag fields.
Imports System.Data
Imports System.Data.SqlClient
Imports Key.BLL
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports Key.Entidades
Public Class frmJuntarClientes
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' One dialog reference is reused for every message box; each handler replaces it before
    ''' calling ShowDialog.
    ''' </summary>
    Private frmModalGlobal As New Form
    Public Shared _looOut As Boolean
    Dim msgLog As String = String.Empty
    ''' <summary>
    ''' Outcome of the last merge, written by JuntarCliente and read by btnAtualizar_Click after the
    ''' call returns.
    ''' </summary>
    Dim retorno As Boolean
    Private _log As Key.LOG.KeyLog
    Private _JuntarClientesBo As JuntarClientesBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Public dtConfigGeral As DataTable

    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    ''' <summary>
    ''' Code of the record that stays, read only in Load; if it is still 0, the label shows 00000
    ''' and JuntarCliente refuses to merge.
    ''' </summary>
    Public Shared _CCLifor As Integer

    ''' <summary>
    ''' Returns False unless the business layer reports success; every failure is shown in a dialog
    ''' here rather than passed to the caller.
    ''' </summary>
    Public Function JuntarCliente()
        retorno = False
        Try
            For Each C As Control In Me.Controls
                ' Every text box marked as required must be non-blank; this exception type is not
                ' JuntarClientesExceptions, so it reaches the generic "Erro." handler.
                If TypeOf C Is Solar.Core.SolarTextBox_ Then
                    If CType(C, Solar.Core.SolarTextBox_).MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim Then
                        If C.Text.Trim = "" Then
                            Throw New AdicionarCESTExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If
                End If
            Next

            Dim vlCClifor As String = ""

            _JuntarClientesBo = New JuntarClientesBo
            ' Takes the last five characters of the header label, which Load fills with a
            ' zero-padded code, so _CCLifor 42 gives "00042", Val gives 42, and the string holds
            ' "42".
            vlCClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(lblCClifor.Text.Trim, 5))

            If Val(vlCClifor) = 0 Then
                Throw New JuntarClientesExceptions("Você precisa selecionar antes um CLIENTE CADASTRADO para prosserguir !!!.")
            End If

            ' CInt on txtSaira throws for empty or non-numeric text, which lands in the generic
            ' Exception handler with retorno still False.
            retorno = _JuntarClientesBo.JuntarClientes(CInt(vlCClifor), CInt(txtSaira.Text.Trim), lblNClifor.Text.Trim)
            If retorno = False Then
                Throw New JuntarClientesExceptions("Não conseguimos completar a operação !!!.")
            Else
                _log = New Key.LOG.KeyLog
                Dim _nomeArquivo As String = ""
                ' The log file name is the user's code and name plus today's short date passed
                ' through PreparaStringNFe, so each user gets one log file per day.
                _nomeArquivo = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Juntou Clientes onde o código anterior era : " & txtSaira.Text.Trim & _
                    ", para o código : " & vlCClifor & "|" & usuario.CUsuario & "-" & usuario.NUsuario & _
                    "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, _nomeArquivo)
                _log = Nothing
                GC.Collect()
            End If
        Catch ex2 As JuntarClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex2.Message, 6)

            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)

            frmModalGlobal.ShowDialog()
        Finally
            _JuntarClientesBo = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Loads the user's permission row for the CLIFOR module; on any failure it shows a dialog and
    ''' returns Nothing, which btnAtualizar_Click then treats as no permission.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "CLIFOR", 0)
        Catch ex2 As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6)

            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)

            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' Shared by all three drag sources; mousex and mousey hold the cursor's offset from the form's
    ''' top-left corner, captured on mouse down.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Subtracting the stored offset keeps the same point of the form under the cursor
            ' while it moves.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True 'Sets drag to true
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True 'Sets drag to true
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True 'Sets drag to true
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub frmJuntarClientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off the cross-thread check for every control in the process, not just this form.
        Control.CheckForIllegalCrossThreadCalls = False

        ' usuario is read outside the Try, so it must be set before the form is shown.
        lblUsuario.Text &= usuario.NUsuario.ToString

        Try
            Dim myVersion As Version = My.Application.Info.Version

            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try


        ' Permissions are read before the form appears, so the update button can test them.
        ChecarPermissaoUsuarioModulo()
        fade_in()
        'INFORMAÇÕES DO CADASTRO ACIMA QUE FICARÁ COM A SUA BASE .

        lblCClifor.Text = "Código do Cadastro que Ficará: " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(_CCLifor.ToString, 5)

        tm1.Enabled = True
    End Sub
    ''' <summary>
    ''' cTemp goes 0, 0.5, 1.0 and then 1.5, which ends the loop, so the form is drawn at three
    ''' opacity levels with a 2 ms pause after each.
    ''' </summary>
    Sub fade_in()
        Dim cTemp As Double = 0.0
        Do Until (cTemp > 1.1)
            Me.Opacity = cTemp
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            cTemp = cTemp + 0.5
        Loop
    End Sub
    Private Sub btnAtualizar_Click(sender As Object, e As EventArgs) Handles btnAtualizar.Click
        Try
            ' Any exception here, such as a Nothing table, no rows or a null cell, is treated the
            ' same as a False Permis07 value and blocks the merge.
            If Not CBool(permissaoUsuario.Rows(0).Item("Permis07")) Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try

        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Alterar este Registro ?", 5)
        frmModalGlobal.ShowDialog()

        ' Only No cancels; Yes, and any other dialog result, goes on to the merge.
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes

            Case Windows.Forms.DialogResult.No
                Me.Select()
                Exit Sub
        End Select
        'INICIAR A OPERAÇÃO DE JUNÇÃO DE CLIENTES
        JuntarCliente()
        ' retorno is the field that JuntarCliente has just set, so the success message appears
        ' only after the business layer reports success.
        If retorno = True Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Atualizado", "Cadastro Atualizado com Sucesso !!!", 3)
            frmModalGlobal.ShowDialog()
        End If
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' The timer disables itself on its first tick, so focus moves to txtSaira just once after
    ''' loading.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtSaira.Focus()
    End Sub


End Class
