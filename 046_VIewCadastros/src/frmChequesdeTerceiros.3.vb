' Backs the third-party cheque form. It lets the user drag the borderless window and reports when
' the grid is empty. It deletes the selected cheque, looks up and records the bank movement linked
' to a cheque, and adds or changes cash entries. It also fetches module permissions and picks a
' management account. Most operations create a business object, call it, show a modal message on
' failure, and write an audit log line on success. The work items are held in form-level fields
' that are set to Nothing afterwards, followed by GC.Collect.
Imports Key.Entidades
Imports Key.BLL
Imports Cadastro.BLL
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports System.Threading
Imports Wait.BLL
Imports Loguin.Entidades

Partial Public Class frmChequesdeTerceiros
    Inherits System.Windows.Forms.Form

    Private WithEvents lblID As Solar.Core.SolarLabel
    Public WithEvents txtDoc As Solar.Core.SolarTextBox_
    Public WithEvents txtCPort As Solar.Core.SolarTextBox_
    Public WithEvents txtValor As Solar.Core.SolarTextBox_
    Public WithEvents txtObsBanco As Solar.Core.SolarTextBox_
    Public WithEvents txtCDest As Solar.Core.SolarTextBox_
    Public WithEvents cboBanco As Solar.Core.SolarComboBox_
    Public WithEvents txtDocBanco As Solar.Core.SolarTextBox_
    Public WithEvents txtCConta As Solar.Core.SolarTextBox_
    Private WithEvents btnImprimir As System.Windows.Forms.Button


    ''' <summary>
    ''' Ends the drag started on the picture box. The picture box, the label and the menu bar all
    ''' share one drag flag and one offset pair, so releasing on any of them stops the move.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Moves the form so the cursor keeps the offset stored at MouseDown. For example, with mousex
    ''' = 200, a cursor at X = 520 puts Left at 320.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's distance from the form's top-left corner. For example, a cursor at X =
    ''' 500 with Left = 300 gives mousex = 200, which MouseMove subtracts to keep the grab point
    ''' fixed.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag stop as the picture box, wired to the title label.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Same move logic as the picture box, so the window can be dragged from the label too.
    ''' </summary>
    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records the grab offset exactly as the picture box handler does.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub
    ''' <summary>
    ''' The handler names say SolarPanel1, but they are wired to SolarBarraMenu, so the menu bar
    ''' also drags the window.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Moves the form while the shared drag flag is set.
    ''' </summary>
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records the grab offset for dragging from the menu bar.
    ''' </summary>
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub


    ''' <summary>
    ''' The count label is shown only when the grid has no rows. With rows present, the text is
    ''' still updated but stays hidden.
    ''' </summary>
    Private Sub VerificaDados()
        If Me.dgvFolhas.Rows.Count = 0 Then
            lblMensagem.Visible = True
            lblMensagem.Text = "Registros Encontrados.: 0 "
        Else
            lblMensagem.Visible = False
            lblMensagem.Text = "Registros Encontrados.: " & Me.dgvFolhas.Rows.Count
        End If
    End Sub

    ''' <summary>
    ''' Returns the shared retorno field. It stays False when no cheque is selected, when the delete
    ''' call fails, or when any exception occurs, because each of these is shown as a message
    ''' instead of being thrown.
    ''' </summary>
    Public Function ExcluirRegistro() As Boolean
        retorno = False
        Try
            Try
                Dim CH As String = ""

                ' Val turns the result of PegaNUmerodeumaString into a number, so a label with no
                ' usable number yields 0 and triggers the check below.
                CH = Val(PegaNUmerodeumaString(lblID.Text.Trim))

                If Val(CH) = 0 Then
                    ' This exception is caught by the inner Catch and shown as an alert. Any other
                    ' exception falls to the outer Catch and is shown as an error.
                    Throw New ExcluirAPNExceptions("Você precisa selecionar antes um CHEQUE CADASTRADO para prosserguir !!!.")
                End If
                _ExcluirCHequeTerceiros = New ExcluirChequeTerceirosBo
                ' The third argument is passed as 0, and the trimmed cheque document goes
                ' alongside the ID.
                retorno = _ExcluirCHequeTerceiros.ExcluirChequeTerceiros(CH, txtDoc.Text.Trim, 0)
                If Not retorno Then
                    Throw New ExcluirAPNExceptions("Não conseguimos completar a operação !!!.")
                Else
                    _log = New KeyLog
                    ' The log action is the user code and name joined with the short date after
                    ' PreparaStringNFe. The message itself carries the cheque ID, document,
                    ' Windows user and full timestamp, separated by pipes.
                    Dim acao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                    msgLog = "Excluiu Cheque de Terceiros ID : " & CH & "-- Cheque : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log((_pathApp & "\LOG\"), msgLog, acao)
                    _log = Nothing
                    GC.Collect()
                End If
            Catch ex As ExcluirAPNExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", ex.Message, MetroIcone.Alerta, MetroEstilo.Janela, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MetroIcone.Erro, MetroEstilo.Janela, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Looks up a credit ("C") bank movement by the cheque document, the value, Cprot and _cdest.
    ''' If found, it loads the bank, destination, document and note controls from the first returned
    ''' row.
    ''' </summary>
    Public Sub ObtemDadosCX_BANCO(venda As String, valor As Double, Cprot As Integer, _cdest As Integer)
        Try

            _ObterRelacaoCX_BancoBo = New Financeiro.BLL.ObterRelacaoCX_BancoBo

            dtMovBanco = _ObterRelacaoCX_BancoBo.ObterRelacaoCX_Banco(txtDoc.Text.Trim, 0, "", Nothing, Nothing, "DVenc", 0, "", "C", valor, Cprot, "", _cdest, "", "", 0, False, "", 0, 0, "", "", "", False, "", "")


            If dtMovBanco.Rows.Count > 0 Then

                ' A bank code of 0 or blank leaves every bank control untouched.
                If Val(dtMovBanco.Rows(0)("CBco").ToString.Trim) > 0 Then
                    Dim selecidx As Integer = 0
                    ' FindString selects the first combo item that starts with this text. If
                    ' nothing matches, it returns -1, which clears the selection. DadosCX_BANCO
                    ' later reads the first two characters of the combo text back as the bank
                    ' code.
                    Dim teste As String = ZeroFill(dtMovBanco.Rows(0)("CBco").ToString.Trim, 2)
                    selecidx = cboBanco.FindString(teste)
                    cboBanco.SelectedIndex = selecidx
                    ' Writes the destination as code, hyphen, name. DadosCX_BANCO relies on this
                    ' layout: "00012-NAME" gives code 12 from the first five characters and "NAME"
                    ' from position 7.
                    txtCDest.Text = ZeroFill(dtMovBanco.Rows(0)("CdESTINO").ToString.Trim, 5) & "-" & dtMovBanco.Rows(0)("NDestino").ToString.Trim
                    txtDocBanco.Text = dtMovBanco.Rows(0)("DOC").ToString.Trim
                    txtObsBanco.Text = dtMovBanco.Rows(0)("Obs").ToString.Trim
                End If
            End If
            _ObterRelacaoCX_BancoBo = Nothing
            GC.Collect()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Hands the supplied CX_CAIXA to the add business object. Only AdicionarCX_CAIXAExceptions is
    ''' caught. Other exceptions reach the caller after Finally has run.
    ''' </summary>
    Public Sub AdicionarMovimentoCaixa(_oCX_CAIXA As CX_CAIXA, sTipoDoc As String, sDoc As String)

        Dim rst As Boolean = False

        Try
            _AdicionarCX_CAIXA = New Financeiro.BLL.AdicionarCX_CAIXABo


            _CX_CAIXA = _oCX_CAIXA

            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA

            rst = _AdicionarCX_CAIXA.AdicionarCX_CAIXA

            If Not rst Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", MetroIcone.Erro, MetroEstilo.Janela, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As Financeiro.BLL.AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, MetroIcone.Erro, MetroEstilo.Janela, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The log is written only when the insert returned True. The Finally still clears both
            ' fields whether or not the call succeeded.
            If rst Then

                _log = New KeyLog
                Dim acao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Caixa Venda pela Operação Documento " & sTipoDoc & " " & sDoc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log((_pathApp & "\LOG\"), msgLog, acao)
                _log = Nothing

            End If
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Updates an existing cash entry through AlterarCX_VENDABo, passing an empty string to
    ''' AlterarCX_CAIXA. Unlike the add routine, it also shows a success message.
    ''' </summary>
    Public Sub AlterarMovimentoCaixa(_oCX_CAIXA As CX_CAIXA, sTipoDoc As String, sDoc As String)

        Dim rst As Boolean = False

        Try

            _AlterarCX_CAIXA = New Financeiro.BLL.AlterarCX_VENDABo


            _CX_CAIXA = _oCX_CAIXA

            _AlterarCX_CAIXA._CX_CAIXA = _CX_CAIXA

            rst = _AlterarCX_CAIXA.AlterarCX_CAIXA("")

            If Not rst Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", MetroIcone.Erro, MetroEstilo.Janela, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Lançamento Registrado com Sucesso !!!" & vbNewLine & "Você já pode voltar ao Trabalho.", MetroIcone.Sucesso, MetroEstilo.Janela, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As Financeiro.BLL.AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, MetroIcone.Erro, MetroEstilo.Janela, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' As with the insert, the audit line is written only after a successful update.
            If rst Then

                _log = New KeyLog
                Dim acao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                msgLog = "Alterou Caixa Venda pela Operação Documento " & sTipoDoc & " " & sDoc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log((_pathApp & "\LOG\"), msgLog, acao)
                _log = Nothing

            End If
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try

    End Sub


    ''' <summary>
    ''' Fetches the current user's permissions for the "FLUXO" module. It returns Nothing if the
    ''' query raised an error, since permissaoUsuario is reset first.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing

        Try

            Try
                _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "FLUXO", 0)
            Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", MetroIcone.Alerta, MetroEstilo.Janela, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MetroIcone.Erro, MetroEstilo.Janela, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function


    Private Sub PFormataGridView()
        With Me.dgvFolhas
            ''o egrede tem que ser como falso 
            .AutoGenerateColumns = False
            ''FORMATAÇÂO CABEÇALHO das COLUNAS
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)

            End With
            .GridColor = Color.Blue
            '' FORMATAÇÂO ITENS DA CELULA
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            ' Alternate rows take a system colour, so the striping follows the Windows theme.
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            'FORMATAÇÂO DOS CABEÇALHOS DA LINHA
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub


    ''' <summary>
    ''' Returns the value produced by ObterNumeroRandonico for "CX_CAIXA". If that call throws, it
    ''' returns an empty string after showing the error.
    ''' </summary>
    Public Function ObtemCodigoDoc() As String
        Dim rst As String = String.Empty
        Dim _numOrigem As New Financeiro.BLL.VerificarSeoNumeroOrigemEstaUsadoBo
        Try
            Dim res As String = ""
            res = _numOrigem.ObterNumeroRandonico("CX_CAIXA")
            rst = res

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, MetroIcone.Erro, MetroEstilo.Janela, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _numOrigem = Nothing
        End Try

        Return rst
    End Function


    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0, with 2 ms pauses. After the third step i becomes 1.5,
    ''' which passes the 1.1 limit and ends the loop.
    ''' </summary>
    Public Sub fade_in()
        Dim i = 0.0
        Do
            Opacity = i
            Me.Refresh()
            Thread.Sleep(2)
            i = i + 0.5
        Loop Until i > 1.1
    End Sub

    ''' <summary>
    ''' Records the bank credit for the cheque, but only when both the bank document and the
    ''' destination are filled in. Otherwise it returns without touching retorno.
    ''' </summary>
    Public Sub DadosCX_BANCO()
        If txtDocBanco.Text.Trim = "" Then
            Exit Sub
        End If
        If txtCDest.Text.Trim = "" Then
            Exit Sub
        End If
        _CX_BANCO = New CX_BANCO
        Try
            ' Takes the bank code from the first two characters of the combo text, matching the
            ' zero-filled code that ObtemDadosCX_BANCO searches for.
            _CX_BANCO.CBco = Val(ExtencaoSolar.Left(cboBanco.Text.Trim, 2))
            _CX_BANCO.OBS = txtObsBanco.Text.Trim
            _CX_BANCO.DMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
            ' The due date comes from the mskDEnv picker, while the movement and issue dates use
            ' today.
            _CX_BANCO.DVenc = FormatDateTime(mskDEnv.Value, DateFormat.ShortDate)
            _CX_BANCO.DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
            _CX_BANCO.Doc = txtDocBanco.Text.Trim
            _CX_BANCO.Natu = "C"
            ' Both destination and origin texts are split the same way: the first five characters
            ' become the code, and the text from position 7 becomes the name.
            _CX_BANCO.CDestino = Val(ExtencaoSolar.Left(txtCDest.Text.Trim, 5))
            _CX_BANCO.NDestino = Mid(txtCDest.Text.Trim, 7, 100)
            _CX_BANCO.COrigem = Val(ExtencaoSolar.Left(txtCPort.Text.Trim, 5))
            _CX_BANCO.NOrigem = Mid(txtCPort.Text.Trim, 7, 100)
            ' The cheque value goes into both Credito and Valor, and Debito is 0, because this is
            ' a credit movement.
            _CX_BANCO.Credito = isNumero(txtValor.Text.Trim)
            _CX_BANCO.Debito = 0
            _CX_BANCO.Valor = isNumero(txtValor.Text.Trim)
            _CX_BANCO.Origem = txtDoc.Text.Trim
            _CX_BANCO.Venda = origem

            _IncluirCX_BANCO = New Financeiro.BLL.AdicionarCX_BancoBO

            _IncluirCX_BANCO._CX_BANCO = _CX_BANCO

            ' Sets the shared retorno field, so callers can check it after this routine returns.
            retorno = _IncluirCX_BANCO.AdicionarCX_BANCO

            If retorno Then


                _log = New KeyLog
                Dim acao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
                ' This local msgLog shadows the form-level field of the same name.
                Dim msgLog As String = "Adicionou MOVIMENTO BANCÁRIO pelo ENVIO do CHEQUE : " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log((_pathApp & "\LOG\"), msgLog, acao)
                _log = Nothing
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MetroIcone.Erro, MetroEstilo.Janela, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _IncluirCX_BANCO = Nothing
            _CX_BANCO = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Runs only for a positive account code. It loads the credit ("C"), analytic ("A") account
    ''' list and writes the first returned row into txtCConta as code-hyphen-name.
    ''' </summary>
    Public Sub RelacaoContas(CConta As Integer)
        Try
            If Val(CConta) > 0 Then
                _ObterRelacaoContas = New ObterRelacaoContaGerencialBo
                dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, 0, "", "", "", "", "", "C", "A", "", Nothing, "")
                If dtContas Is Nothing Then
                    Throw New ObterRelacaoContaGerencialExceptions
                Else
                    ' An empty table raises an index error on Rows(0), which the general Catch
                    ' shows as an error message.
                    txtCConta.Text = ZeroFill(dtContas.Rows(0)("CCOnta").ToString.Trim, 5) & "-" & dtContas.Rows(0)("NCOnta").ToString.Trim
                End If
            End If

        Catch ex As ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", MetroIcone.Erro, MetroEstilo.Janela, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MetroIcone.Erro, MetroEstilo.Janela, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the account search dialog preset to credit and analytic accounts. If the user picks
    ''' one, it copies the code and name back.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas()

        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormContas = New frmConsultaContaGerencial

            oFormContas.dtConfigGeral = Me.dtConfigGeral
            oFormContas.usuario = Me.usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            oFormContas.cboClass.Text = "CRÉDITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False

            ' The wait screen is closed before the modal dialog opens so it does not cover it. The
            ' Finally closes it again in case construction failed first.
            Wait.BLL.Wait.Close()

            oFormContas.ShowDialog()

            ' A code of 0 means the dialog was closed without a choice, so nothing changes.
            If Val(oFormContas.CCOnta) > 0 Then
                ' A space separates code and name here, while the other routines use a hyphen.
                txtCConta.Text = ZeroFill(oFormContas.CCOnta.ToString.Trim, 5) & " " & oFormContas.NCOnta.ToString.Trim
                ' Keeps the five-digit code as the default account for later cash entries.
                contaPadraoCX_VENDA = ZeroFill(oFormContas.CCOnta.ToString.Trim, 5)
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MetroIcone.Erro, MetroEstilo.Janela, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

End Class
