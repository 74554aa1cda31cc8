' Handles part of a client farm/location form. It lets the user move the window by dragging the
' picture box, the title label or the menu bar. It loads one selected location record into the
' edit controls and switches the buttons into save mode. It fills state and city lists through the
' cities business object, and sets the client field from either a search dialog or a lookup by
' code. The three drag handler groups share the drag, mousex and mousey fields: MouseDown must run
' first to set the offset that MouseMove then uses.
Imports Solar.Core
Imports Cadastro.BLL
Imports Key.Entidades

Partial Public Class frmLocalCliente
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Client, document, city and location-name boxes are Public so other code can read or preset
    ''' them, while the labels and UF box stay Private.
    ''' </summary>
    Public WithEvents txtCPF_CNPJ As Solar.Core.SolarTextBox_
    Private WithEvents lblCPF_CNPJ As Solar.Core.SolarLabel
    Private WithEvents lblIE_RG As Solar.Core.SolarLabel
    Public WithEvents txtCliente As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel22 As Solar.Core.SolarLabel
    Private WithEvents MetroLabel5 As Solar.Core.SolarLabel
    Public WithEvents txtCidade As Solar.Core.SolarTextBox_
    Private WithEvents txtUF As Solar.Core.SolarTextBox_
    Private WithEvents lblUF As Solar.Core.SolarLabel
    Private WithEvents MetroLabel7 As Solar.Core.SolarLabel
    Private WithEvents MetroLabel4 As Solar.Core.SolarLabel
    Public WithEvents txtNLocal As Solar.Core.SolarTextBox_
    Private WithEvents lblCLocal As Solar.Core.SolarLabel

    ''' <summary>
    ''' Releasing the button ends the drag, so later mouse moves no longer reposition the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If (drag) Then
            ' The new position is the cursor minus the offset saved on MouseDown; e.g. Left 100
            ' and cursor X 130 give mousex 30, and a cursor at 180 then puts Left at 150.
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Saves how far the cursor sits from the form's top-left corner, so the form keeps that offset
    ''' instead of jumping its corner to the cursor.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag behaviour as the picture box, applied to the title label.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If (drag) Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Despite the SolarPanel1 names, these handlers are wired to SolarBarraMenu and give the menu
    ''' bar the same drag behaviour.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If (drag) Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub


    ''' <summary>
    ''' Obtem Dados para edição
    ''' </summary>
    ''' <param name="linha"></param>
    Public Sub ObterDadosLinhaSelecionadaPessoa(linha As Integer)
        ' With an empty result list nothing happens at all, whatever value is passed.
        If (lstResultado.Items.Count > 0) Then
            ' Negative values return silently, while zero falls through to the Case Else message
            ' below.
            If (Val(linha) < 0) Then Exit Sub

            Select Case Val(linha)
                Case Is > 0
                    Try
                        _LocalCliente = New ObterLocalClienteBo
                        Dim _Dt As New DataTable
                        ' Looks up the location by the current client code in _CClifor and by
                        ' linha as the location code, leaving the other filters empty.
                        _Dt = _LocalCliente.ObterLocaisCliente(_CClifor, "", linha, "", "", "")
                        If (_Dt.Rows.Count > 0) Then
                            ' Puts the form into edit mode: New is disabled, Edit becomes Save,
                            ' Delete is enabled, and the tags record which mode is active.
                            btnPesquisar.Tag = "sim"
                            btnNovo.Enabled = False
                            btnEditar.Enabled = True
                            btnEditar.Tag = "sim"
                            btnNovo.Tag = "nao"
                            btnExcluir.Enabled = True
                            pnCadastros.Enabled = True
                            btnEditar.Text = "&Salvar"
                            'Preenchimento dos dados dos clientes
                            _sCLocal = _Dt.Rows(0)("CLocal").ToString.Trim.PadLeft(5, "0"c)
                            _sNLocal = _Dt.Rows(0)("NLocal").ToString.Trim()
                            lblCLocal.Text = "Fazenda / Local do Cliente Código :" & _sCLocal
                            txtNLocal.Text = _sNLocal
                            ' Client field uses the same "padded code, two spaces, name" format
                            ' that ChamaFormPesquisaPessoas and DadosDoCliente write.
                            txtCliente.Text = _Dt.Rows(0)("CLI_LOCAL.CClifor").ToString.Trim.PadLeft(5, "0"c) & "  " & _Dt.Rows(0)("NClifor").ToString.Trim
                            txtxEnder.Text = _Dt.Rows(0)("CLI_LOCAL.End").ToString.Trim
                            txtxBairro.Text = _Dt.Rows(0)("CLI_LOCAL.Bair").ToString.Trim
                            txtUF.Text = _Dt.Rows(0)("CLI_LOCAL.UF").ToString.Trim
                            txtCidade.Text = _Dt.Rows(0)("CLI_LOCAL.CID").ToString.Trim
                            txtCompl.Text = _Dt.Rows(0)("Compl").ToString.Trim
                            txtCEP.Text = _Dt.Rows(0)("CLI_LOCAL.CEP").ToString.Trim
                            txtFone.Text = _Dt.Rows(0)("CLI_LOCAL.Fone1").ToString.Trim
                            txtCOm.Text = _Dt.Rows(0)("com").ToString.Trim
                            txtCPF_CNPJ.Text = _Dt.Rows(0)("MatrCRI").ToString.Trim

                            txtxIE.Text = _Dt.Rows(0)("CLI_LOCAL.IE").ToString.Trim
                            txtResp.Text = _Dt.Rows(0)("NResp").ToString.Trim
                            txtObs.Text = _Dt.Rows(0)("CLI_LOCAL.Obs").ToString.Trim
                            ' Desab true shows "SIM", false shows "NÃO", and a null value also
                            ' shows "SIM".
                            If IsDBNull(_Dt.Rows(0)("CLI_LOCAL.Desab")) = False Then

                                If CBool(_Dt.Rows(0)("CLI_LOCAL.Desab")) = True Then
                                    cboAtivo.Text = "SIM"
                                Else
                                    cboAtivo.Text = "NÃO"
                                End If
                            Else
                                cboAtivo.Text = "SIM"
                            End If

                            ' Each area column is shown with two decimals, e.g. "12.5" becomes
                            ' "12.50" in the current culture's format. A null shows as zero
                            ' formatted the same way.
                            If IsDBNull(_Dt.Rows(0)("ATotal")) = False Then
                                txtATotal.Text = FormatNumber(_Dt.Rows(0)("ATotal").ToString.Trim(), 2)
                            Else
                                txtATotal.Text = FormatNumber(0, 2)
                            End If

                            If IsDBNull(_Dt.Rows(0)("APlant")) = False Then
                                txtAPlant.Text = FormatNumber(_Dt.Rows(0)("APlant").ToString.Trim(), 2)
                            Else
                                txtAPlant.Text = FormatNumber(0, 2)
                            End If

                            If IsDBNull(_Dt.Rows(0)("AArren")) = False Then
                                txtAArren.Text = FormatNumber(_Dt.Rows(0)("AArren").ToString.Trim(), 2)
                            Else
                                txtAArren.Text = FormatNumber(0, 2)
                            End If

                            If IsDBNull(_Dt.Rows(0)("APasto")) = False Then
                                txtAPasto.Text = FormatNumber(_Dt.Rows(0)("APasto").ToString.Trim(), 2)
                            Else
                                txtAPasto.Text = FormatNumber(0, 2)
                            End If

                            If IsDBNull(_Dt.Rows(0)("AMilho")) = False Then
                                txtAMilho.Text = FormatNumber(_Dt.Rows(0)("AMilho").ToString.Trim(), 2)
                            Else
                                txtAMilho.Text = FormatNumber(0, 2)
                            End If

                            If IsDBNull(_Dt.Rows(0)("ASoja")) = False Then
                                txtASoja.Text = FormatNumber(_Dt.Rows(0)("ASoja").ToString.Trim(), 2)
                            Else
                                txtASoja.Text = FormatNumber(0, 2)
                            End If
                            ' pnCadastros was enabled above, so tm2 is started whenever a row was
                            ' found.
                            If (pnCadastros.Enabled = True) Then
                                tm2.Enabled = True

                            End If
                            ' Switches to the second tab, where the loaded fields are shown.
                            tabLocal.SelectedIndex = 1
                        Else
                            ' An empty result is thrown as the domain exception so the catch below
                            ' shows the lookup-error message. Exceptions of other types are not
                            ' caught here and reach the caller.
                            Throw New ObterLocalClienteExceptions("Não encontramos dados para sua solicitação !!!")
                        End If
                    Catch ex As Cadastro.BLL.ObterLocalClienteExceptions
                        frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações do cadastro do local / fazenda selecionada.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try

                ' Only reached when linha is zero, because negatives already returned.
                Case Else
                    frmModalGlobal = New MetroMessageBox("Pelo menos um registro deve ser selecionado.", "Não existem registros selecionado para sua busca.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
            End Select
        End If

    End Sub

#Region "Metodos Privados"
    ''' <summary>
    ''' The business object fills the given control with the state list. Its own exception type gets
    ''' a fixed message, and any other exception shows its text.
    ''' </summary>
    Private Sub CarregaLIstadeEstados(ByVal controle As Control)
        Try
            Try
                ObterRelacaoCidades = New ObterRelacaoCidadesBo
                ObterRelacaoCidades.ObterRelacaoEstados(controle)
            Catch ex As Cadastro.BLL.ObterRelacaoCidadesExceptions
                frmModalGlobal = New MetroMessageBox("Erro.", "Problemas em Carregar Relação de Estados", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Relação de Estados", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    Private Sub CarregaLIstadeCidades(ByVal controle As Control)
        Try
            Try
                ObterRelacaoCidades = New ObterRelacaoCidadesBo
                ' Cities are filtered by the current UF text, so the state should be chosen before
                ' this runs.
                ObterRelacaoCidades.ObterRelacaoCidades(controle, txtUF.Text.Trim)
            Catch ex As Cadastro.BLL.ObterRelacaoCidadesExceptions
                frmModalGlobal = New MetroMessageBox("Erro.", "Problemas em Carregar Relação de Cidades", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the person search with code "0" and an empty name. After the modal dialog closes, a
    ''' code above zero means a person was picked.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoas()
        Try
            Try
                Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
                oFormGeneric = New frmConsultaPessoas
                oFormGeneric.dtConfigGeral = dtConfigGeral
                oFormGeneric.usuario = usuario
                oFormGeneric.DadosEmpresaLogada = DadosEmpresaLogada
                oFormGeneric.CClifor = CStr(0)
                oFormGeneric.NClifor = ""

                ' The wait screen is closed before the modal dialog so it does not stay up while
                ' the user searches. The Finally closes it again for the error path.
                Wait.BLL.Wait.Close()
                oFormGeneric.ShowDialog()
                ' When no one was picked, txtCliente keeps its text but is still selected and
                ' focused.
                If Val(oFormGeneric.CClifor) > 0 Then

                    txtCliente.Text = Solar.Extencao.ExtencaoSolar.ZeroFill(oFormGeneric.CClifor.ToString, 5) & "  " & oFormGeneric.NClifor.ToString
                End If
                txtCliente.SelectAll()
                txtCliente.Focus()
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Looks up one client by code and writes it to txtCliente in the padded "code, two spaces,
    ''' name" format.
    ''' </summary>
    Public Sub DadosDoCliente(ByVal idCliente As Integer)
        Try
            Try
                ' Only a base SELECT is passed; filtering by the code depends on the business
                ' object using the IdClifor set on _Pessoa below.
                Dim sSql As String = "SELECT CLIFOR.CCliFor, CLIFOR.NClifor  FROM CLIFOR "

                ObterRelacaoClientes = New ObterRelacaoClientesBo
                ' Fresh, empty entity objects are attached to the business object each call; only
                ' IdClifor carries data.
                _Pessoa = New Pessoa
                _CLiente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor
                _Pessoa.IdClifor = idCliente

                ObterRelacaoClientes._Pessoa = _Pessoa
                ObterRelacaoClientes._Cliente = _CLiente
                ObterRelacaoClientes._Funcionario = _Funcionario
                ObterRelacaoClientes._Fornecedor = _Fornecedor
                dtCadastros = ObterRelacaoClientes.ObterRelacaoClientes(sSql, Nothing, "")

                ' A Nothing result becomes the domain exception and shows the message that asks
                ' the user to contact support. An empty table raises a plain Exception whose
                ' message includes the code.
                If (dtCadastros Is Nothing) Then Throw New ObterLocalClienteExceptions
                If (dtCadastros.Rows.Count = 0) Then Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & idCliente)

                txtCliente.Text = Solar.Extencao.ExtencaoSolar.ZeroFill(dtCadastros.Rows(0)("CClifor").ToString, 5) & "  " & dtCadastros.Rows(0)("NClifor").ToString
            Catch ex As Cadastro.BLL.ObterLocalClienteExceptions
                frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Finally
            ' Runs on success and failure alike, clearing the business object and entity
            ' references and then forcing a garbage collection.
            ObterRelacaoClientes = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            _CLiente = Nothing
            _Pessoa = Nothing
            GC.Collect()

        End Try

    End Sub


#End Region

End Class
