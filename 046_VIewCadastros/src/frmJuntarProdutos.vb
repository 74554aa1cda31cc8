' Merges one product code into another: the code that stays comes from the shared _CProd field and
' is shown zero-padded in lblCProd, and the code that goes away is typed into txtSaira. On load
' the form fills its header labels, loads the user's permission table for the PRODUTOS module,
' fades in and, through a one-shot timer, focuses txtSaira. The update button checks the Permis07
' flag in that table, asks for confirmation and then calls JuntarProdutos. JuntarProdutos
' validates the required boxes, hands the merge to JuntarProdutosBo and writes a log line. The
' retorno field carries the outcome back to the button handler, and three controls share one set
' of drag fields to move the window.
#Region "Imports"
Imports Key.Entidades
Imports Solar.Core
Imports Loguin.Entidades
Imports System.Threading
Imports Extencoes_Solar.Solar.Extencao
#End Region
Public Class frmJuntarProdutos
    Dim frmModalGlobal As New Form
 
    Public Shared _looOut As Boolean
#Region "Declaração de Variáveis Privadas"
    Private msgLog As String = String.Empty
    Private retorno As Boolean
    Private _log As Key.LOG.KeyLog
    Private _JuntarProdutosBo As Cadastro.BLL.JuntarProdutosBo
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
#End Region
#Region "Declaração de Variáveis Publicas "
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    ''' <summary>
    ''' These fields are Shared, so whatever is assigned before the form opens is what Load
    ''' displays; only _CProd is read in this class.
    ''' </summary>
    Public Shared _CProd As Integer, _Fisico, _Fiscal As Double
#End Region

    ''' <summary>
    ''' Returns retorno and also leaves it in the field. It is reset to False first, so any
    ''' validation throw or any failure reported by the business layer ends with False. Errors are
    ''' shown in a dialog and are not rethrown.
    ''' </summary>
    Public Function JuntarProdutos()
        retorno = False
        Try
            ' Only direct children in Me.Controls are visited, so text boxes nested inside panels
            ' are not checked here.
            For Each Controle1 As Control In Me.Controls 'VERIFICAR SE OS TEXTBOXS NÃO ESTÃO BRANCOS
                If TypeOf Controle1 Is SolarTextBox_ Then
                    Dim box1 As SolarTextBox_ = CType(Controle1, SolarTextBox_)
                    If box1.MEUObrigatorio = SolarTextBox_.Obrigatorio.Sim AndAlso box1.Text.Trim = "" Then
                        ' This exception type is not JuntarProdutosExceptions, so it lands in the
                        ' general handler and appears under the "Erro." title.
                        Throw New Cadastro.BLL.AdicionarCESTExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                    End If
                End If
            Next
            Dim codigo As String = ""
            _JuntarProdutosBo = New Cadastro.BLL.JuntarProdutosBo()

            ' Reads back the code that Load wrote into the label. For example, "Código do Produto
            ' que Ficará: 00123" gives Right 5 = "00123", and Val turns it into "123". Only the
            ' last five characters are read.
            codigo = Val(ExtencaoSolar.Right(lblCProd.Text.Trim, 5))
            ' Zero means _CProd was 0 or the label's tail was not numeric.
            If Val(codigo) = 0 Then Throw New Cadastro.BLL.JuntarProdutosExceptions("Você precisa selecionar antes um PRODUTO CADASTRADO para prosserguir !!!.")
            ' The outgoing code is passed trimmed. Apart from the required-field loop, it is not
            ' checked here.
            retorno = _JuntarProdutosBo.JuntarProdutos(codigo, txtSaira.Text.Trim)
            If Not retorno Then Throw New Cadastro.BLL.JuntarProdutosExceptions("Não conseguimos completar a operação !!!.")
            _log = New Key.LOG.KeyLog
            ' The log key is the user code, the user name and the short date, run through
            ' PreparaStringNFe.
            Dim usuarioLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(Strings.FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
            ' The message is pipe-separated: the action text, the user, the Windows account name
            ' and the full timestamp.
            msgLog = "Juntou Produtos onde o código anterior era : " & txtSaira.Text.Trim & ", para o código : " & codigo & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & Strings.FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, usuarioLog)
            _log = Nothing
            GC.Collect()
        Catch ex As Cadastro.BLL.JuntarProdutosExceptions
            ' Business-rule failures get their own title. Anything else falls to the generic
            ' handler below.
            frmModalGlobal = New MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on both success and failure, so the business object never outlives the call.
            _JuntarProdutosBo = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' The field is cleared first, so a failed query leaves Nothing and not a stale table.
    ''' btnAtualizar reads this field, not the return value.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "PRODUTOS", 0)
        Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
#Region "Botões Personalizados"

    ''' <summary>
    ''' mousex and mousey hold the cursor's offset from the form's top-left corner, captured on
    ''' mouse-down.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' For example, with Left 100 and a press at X 130, mousex is 30. If the cursor then
            ' moves to 200, Left becomes 170, and the grip point stays under the cursor.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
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
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
#End Region
    Private Sub frmJuntarProdutos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This is a Shared property of Control, so it turns off the cross-thread check for every
        ' control in the process, not only for this form.
        CheckForIllegalCrossThreadCalls = False
        lblUsuario.Text &= usuario.NUsuario.ToString()

        Try
            ' If DadosEmpresaLogada or its members fail to resolve, the catch shows the version
            ' alone.
            Me.lblVersao.Text = "Versão:  " & My.Application.Info.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " & My.Application.Info.Version.ToString
        End Try
        ' The return value is ignored. The permissaoUsuario field set inside the call is what the
        ' update button reads.
        ChecarPermissaoUsuarioModulo()

        ' Opacity goes 0, 0.5, 1.0, and then opac reaches 1.5 and the loop stops: three steps,
        ' each with a 2 ms sleep on the UI thread.
        fade_in()

        ' The zero-padding to five digits matches the Right(..., 5) read in JuntarProdutos.
        Me.lblCProd.Text = "Código do Produto que Ficará: " & ZeroFill(frmJuntarProdutos._CProd.ToString(), 5)
        ' Focus is deferred to the timer's first tick, which runs after Load has returned.
        tm1.Enabled = True

    End Sub
    Sub fade_in()
        Dim opac As Double = 0
        Do
            Me.Opacity = opac
            Me.Refresh()
            Threading.Thread.Sleep(2)
            opac += 0.5

        Loop Until opac > 1.1
    End Sub

#Region "BOTÕES AÇÕES"

    Private Sub btnAtualizar_Click(sender As System.Object, e As System.EventArgs) Handles btnAtualizar.Click
        ' Only row 0's Permis07 column gates the merge.
        If Not CBool(permissaoUsuario.Rows(0)("Permis07")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' Only DialogResult.No cancels. Any other result from the dialog goes on to the merge.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Alterar este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Dim sh As DialogResult
        sh = frmModalGlobal.DialogResult
        If sh = DialogResult.No Then
            Me.Select()
            Exit Sub
        End If
        JuntarProdutos()
        ' The field set by JuntarProdutos is checked here, so the success message appears only
        ' when the business layer reported True.
        If retorno Then

            frmModalGlobal = New MetroMessageBox("Atualizado", "Produto Atualizado com Sucesso !!!", 3, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region

    Private Sub tm1_Tick_1(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        ' The timer is disabled first, so this tick runs only once per load.
        tm1.Enabled = False
        txtSaira.Focus()
    End Sub

End Class
