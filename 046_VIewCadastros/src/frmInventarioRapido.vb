' Implements a quick stock-count window for one product: the caller sets the shared product code
' and current physical and fiscal quantities, and the user types new quantities before confirming.
' On load, the window shows the current values and copies them into the new-value boxes. It also
' loads the user's permissions for the PRODUTOS module. The update button checks that permission,
' asks for confirmation and calls InventarioRapido. That method writes the new stock, appends a
' log line and records two inventory entries, leaving its outcome in the shared retorno field,
' which the button handler reads.
Imports Solar
Imports Solar.Core
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.BLL
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Extencoes_Solar.Solar
Imports Loguin.Entidades
Imports Key.LOG

Public Class frmInventarioRapido

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    'INSTANCIE O FORMULÁRIO
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Set by a caller before the form is shown; Load formats these into the current-value boxes
    ''' and the product label, and InventarioRapido passes _Fisico and _Fiscal as the previous
    ''' quantities to AdicionarInvent. Being Shared, they hold one value for all instances.
    ''' </summary>
    Public Shared _looOut As Boolean

    Private msgLog As String = String.Empty
    ''' <summary>
    ''' Outcome of the last InventarioRapido run; btnAtualizar_Click reads this field rather than
    ''' the function's return value.
    ''' </summary>
    Private retorno As Boolean

    Private _log As KeyLog
    Private _AtualizarInventarioBo As AtualizarInventarioBo
    Private _AdicionarInvent As AdicionarInventBo
    Private _Atualizar_AlterarEstoqueProduto As AlterarEstoqueProdutoBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo

    Private _PRODUTO As PRODUTO

    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    ''' <summary>
    ''' Must be set before the form loads, since Load reads NUsuario outside any Try.
    ''' </summary>
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    '
    Public Shared _CProd As Integer
    Public Shared _Fisico As Double
    Public Shared _Fiscal As Double


    ''' <summary>
    ''' Returns and stores in retorno whether the stock change went through; every failure is shown
    ''' in a message box instead of being thrown.
    ''' </summary>
    Public Function InventarioRapido()


        retorno = False

        Dim msg As String = ""
        Dim acao As String = "I"


        Dim dif_Fisico As Double = 0
        Dim dif_Fiscal As Double = 0

        Try
            ' Only the form's direct children are checked, so text boxes inside panels are
            ' skipped. CInt of a True flag is -1, which marks a required field; an empty one
            ' throws an exception that reaches the generic catch and shows the "Erro." box.
            For Each ctrl As Control In Me.Controls

                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim txtBox As SolarTextBox_ = DirectCast(ctrl, SolarTextBox_)
                    If CInt(txtBox.MEUObrigatorio) = -1 Then
                        If txtBox.Text.Trim = "" Then

                            Throw New AdicionarCESTExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If

                End If

            Next


            _PRODUTO = New PRODUTO
            _Atualizar_AlterarEstoqueProduto = New AlterarEstoqueProdutoBo

            '----------pegar a cprod----------------------
            msg = Val(Extencao.Right(Me.lblCProd.Text.Trim, 5))

            If Val(msg) = 0 Then

                Throw New AlterarEstoqueProdutoExceptions("Você precisa selecionar antes um PRODUTO CADASTRADO para prosserguir !!!.")

            Else
                '----------pegar a cprod----------------------

                Dim Estoque2 As Boolean = False
                ' dif_Fisico is the absolute gap and Estoque2 marks an increase: previous 10, new
                ' 14 gives 4 with Estoque2 True; new 7 gives 3 with it False; equal values leave 0
                ' and False.
                If Extencao.isNumero(Me.txtFisicoN.Text) > Extencao.isNumero(Me.txtFisicoAT.Text.Trim()) Then
                    dif_Fisico = Extencao.isNumero(Me.txtFisicoN.Text) - Extencao.isNumero(Me.txtFisicoAT.Text.Trim())
                    Estoque2 = True
                ElseIf Extencao.isNumero(Me.txtFisicoN.Text) < Extencao.isNumero(Me.txtFisicoAT.Text.Trim()) Then

                    dif_Fisico = Extencao.isNumero(Me.txtFisicoAT.Text.Trim()) - Extencao.isNumero(Me.txtFisicoN.Text)

                End If

                ' Same rule for the fiscal quantities, with Estoque marking an increase.
                Dim Estoque As Boolean = False
                If Extencao.isNumero(Me.txtFiscalN.Text) > Extencao.isNumero(Me.txtFiscalAT.Text.Trim()) Then
                    dif_Fiscal = Extencao.isNumero(Me.txtFiscalN.Text) - Extencao.isNumero(Me.txtFiscalAT.Text.Trim())
                    Estoque = True
                ElseIf Extencao.isNumero(Me.txtFiscalN.Text) < Extencao.isNumero(Me.txtFiscalAT.Text.Trim()) Then

                    dif_Fiscal = Extencao.isNumero(Me.txtFiscalAT.Text.Trim()) - Extencao.isNumero(Me.txtFiscalN.Text)

                End If

                '
                _PRODUTO.Fisico = Extencao.isNumero(Me.txtFisicoN.Text.Trim())
                _PRODUTO.Fiscal = Extencao.isNumero(Me.txtFiscalN.Text.Trim())
                _PRODUTO.CProd = msg

                _Atualizar_AlterarEstoqueProduto._PRODUTO = _PRODUTO
                ' The product's stock is written first; only when this returns True are the log
                ' and inventory steps run.
                retorno = _Atualizar_AlterarEstoqueProduto.AlterarEstoqueProduto(False, "", Nothing, 0, 0)

                If retorno = False Then

                    Throw New AlterarEstoqueProdutoExceptions("Não conseguimos completar a operação !!!.")

                Else

                    _log = New KeyLog
                    ' Short key for the log entry: user code, user name and today's date passed
                    ' through PreparaStringNFe.
                    Dim _basicas As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencao.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                    ' Pipe-separated record: description with previous and new quantities, then
                    ' the application user, the Windows account name and the full date-time.
                    msgLog = "Inventário Rápido de Produto " & msg.ToString & " Estoque Físico Anterior : " & Me.txtFisicoAT.Text.Trim & ", Estoque Fiscal Anterior : " & Me.txtFiscalAT.Text.Trim & ", Estoque Físico ATUALIZADO para : " & Me.txtFisicoN.Text.Trim & ", Estoque Fiscal ATUALIZADO para : " & Me.txtFiscalN.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, _basicas)

                    _log = Nothing
                    GC.Collect()



                    'ATUALIZAR O INVENTÁRIO
                    Try
                        ' Derived from the current date-time text: PegaNUmerodeumaString is
                        ' applied, the first nine characters are kept and ZeroFill pads to nine.
                        ' The result is sent with an "IV" prefix to AtualizarInventario and bare
                        ' to AdicionarInvent.
                        Dim bh As String = Extencao.ZeroFill((Extencao.Left((Extencao.PegaNUmerodeumaString(FormatDateTime(Date.Now, DateFormat.GeneralDate))), 9).ToString), 9)

                        _AtualizarInventarioBo = New AtualizarInventarioBo
                        ' The "I" action code and the previous, difference and new quantities of
                        ' both stocks are sent in that order.
                        retorno = _AtualizarInventarioBo.AtualizarInventario(msg, FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, "IV" & bh, acao, Extencao.isNumero(Me.txtFisicoAT.Text.Trim), Extencao.isNumero(Me.txtFiscalAT.Text.Trim), dif_Fisico, dif_Fiscal, Extencao.isNumero(Me.txtFisicoN.Text), Extencao.isNumero(Me.txtFiscalN.Text), "")


                        _AdicionarInvent = New AdicionarInventBo
                        ' Each difference goes into one slot of its pair by direction: an increase
                        ' fills the first slot and zero goes in the second, otherwise the reverse.
                        ' The return overwrites the one from AtualizarInventario.
                        retorno = _AdicionarInvent.AdicionarInvent(CDate(FormatDateTime(Date.Now, DateFormat.ShortDate)), msg, _Fisico, _Fiscal, bh, usuario.NUsuario, Extencao.isNumero(Me.txtFisicoN.Text), Extencao.isNumero(Me.txtFiscalN.Text), If(Estoque2 = True, dif_Fisico, 0), If(Estoque2 = False, dif_Fisico, 0), If(Estoque = True, dif_Fiscal, 0), If(Estoque = False, dif_Fiscal, 0), Nothing)

                    Catch ex As AtualizarInventarioExceptions

                        ' If AtualizarInventario throws this, AdicionarInvent is skipped and
                        ' retorno keeps True from the stock update, so the caller still reports
                        ' success.
                        frmModalGlobal = New MetroMessageBox("Não conseguimos atualizar o Inventário de seu produto.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try

                End If
            End If


        Catch ex As AlterarEstoqueProdutoExceptions

            ' Also shown for a missing product code or a failed stock update, since both throw
            ' this type.
            frmModalGlobal = New MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, MetroMessageBoxIcon.Warning, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every path: drops the business-object references and forces a collection.
            _AdicionarInvent = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            _AtualizarInventarioBo = Nothing
            GC.Collect()
        End Try

        Return retorno

    End Function

    ''' <summary>
    ''' Resets permissaoUsuario first, so any failure leaves it and the return value as Nothing.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable

        permissaoUsuario = Nothing

        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            ' Asks for the current user's rights on the PRODUTOS module; btnAtualizar_Click later
            ' reads Permis07 from the first row.
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "PRODUTOS", 0)

        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", MetroMessageBoxIcon.Warning, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        Return permissaoUsuario

    End Function


#Region "MOVER JANELA SEM BARRA"
    'região mover janela
    Dim drag As Boolean = False
    ''' <summary>
    ''' Cursor offset from the form's top-left corner, captured on MouseDown and shared by all three
    ''' drag handlers.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Keeps the captured offset: form at Left 100 and cursor at 130 give mousex 30; moving
            ' the cursor to 200 puts Left at 170.
            Me.Left = Control.MousePosition.X - mousex
            Me.Top = Control.MousePosition.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Control.MousePosition.X - Me.Left
        mousey = Control.MousePosition.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Control.MousePosition.X - mousex
            Me.Top = Control.MousePosition.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Control.MousePosition.X - Me.Left
        mousey = Control.MousePosition.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Control.MousePosition.X - mousex
            Me.Top = Control.MousePosition.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Control.MousePosition.X - Me.Left
        mousey = Control.MousePosition.Y - Me.Top
    End Sub


#End Region


    Private Sub frmInventarioRapido_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Turns off the cross-thread access check for all controls in the process, not just this
        ' form.
        Control.CheckForIllegalCrossThreadCalls = False

        lblUsuario.Text &= usuario.NUsuario.ToString()

        Try
            Dim v As System.Version = My.Application.Info.Version


            ' If DadosEmpresaLogada is Nothing, reading CGC throws and the catch shows the version
            ' without the company.
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString + " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            v = Nothing
        Catch ex As Exception

            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString
        End Try

        ' Must run before btnAtualizar_Click, which reads row 0 of the table it fills.
        ChecarPermissaoUsuarioModulo()

        fade_in()

        ' Each assignment raises a TextChanged handler that copies both current values into the
        ' new-value boxes, so the user starts from the existing quantities.
        Me.txtFiscalAT.Text = FormatNumber(_Fiscal, 8)
        Me.txtFisicoAT.Text = FormatNumber(_Fisico, 8)
        Me.lblCProd.Text = "Código do Produto : " & Extencao.ZeroFill(_CProd.ToString, 5)

        ' Focus is moved by the timer's first tick, after the form is visible, instead of here.
        tm1.Enabled = True


    End Sub

    ''' <summary>
    ''' Steps opacity through 0, 0.5 and 1.0; the next value, 1.5, ends the loop, so the form
    ''' reaches full opacity in three steps about 2 ms apart.
    ''' </summary>
    Public Sub fade_in()

        Dim v As Double = 0

        While (v <= 1.1)

            Me.Opacity = v

            Me.Refresh()

            System.Threading.Thread.Sleep(2)

            v = v + 0.5

        End While

    End Sub

    Private Sub btnAtualizar_Click(sender As Object, e As EventArgs) Handles btnAtualizar.Click

        ' Permis07 False on the first permission row blocks the update before any confirmation is
        ' shown.
        If Me.permissaoUsuario.Rows(0).Item("Permis07") = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBoxIcon.Warning, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Alterar este Registro ?", MetroMessageBoxIcon.Question, MetroMessageBoxButtons.OK, "", "", False, False, "")
        frmModalGlobal.ShowDialog()

        ' Only a No result cancels; any other dialog result goes on to the update.
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.No
                Me.Select()
                Exit Sub
        End Select

        InventarioRapido()

        ' Reads the field set by InventarioRapido, which has already shown its own messages on
        ' failure.
        If retorno = True Then
            frmModalGlobal = New MetroMessageBox("Atualizado", "Produto Atualizado com Sucesso !!!", MetroMessageBoxIcon.Success, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If

    End Sub

    Private Sub txtFisicoN_TextChanged(sender As Object, e As EventArgs) Handles txtFisicoN.TextChanged

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub txtFisicoAT_TextChanged(sender As Object, e As EventArgs) Handles txtFisicoAT.TextChanged
        Try
            ' Both handlers copy both boxes, so changing either current value resets both new
            ' values.
            Me.txtFisicoN.Text = Me.txtFisicoAT.Text.Trim()
            Me.txtFiscalN.Text = Me.txtFiscalAT.Text.Trim()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtFiscalAT_TextChanged(sender As Object, e As EventArgs) Handles txtFiscalAT.TextChanged
        Try
            Me.txtFisicoN.Text = Me.txtFisicoAT.Text.Trim()
            Me.txtFiscalN.Text = Me.txtFiscalAT.Text.Trim()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        ' Runs once: disabling the timer on the first tick stops it from stealing focus again.
        tm1.Enabled = False

        Me.txtFisicoN.Focus()

    End Sub
End Class
