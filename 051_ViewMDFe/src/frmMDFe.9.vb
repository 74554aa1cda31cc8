' Event handlers for the MDF-e entry form. They respond to focus, click and key events on the
' form's controls. Leaving a municipality box looks up IBGE data and fills the CEP, and the add
' buttons put loading and unloading rows into their grids. btnNovo toggles between starting a new
' record and saving it, and Enter in a code box loads an owner, driver or insurer. Cancelling an
' authorised MDF-e goes through a cancellation generator and then updates the local record. The
' handlers share form-level state such as dtproprietario, dtMotorista, retorno, blUsouNumero,
' oProt, achaveMDfe, _oDoc and xCibgeDesCarr.
Imports System.IO
Imports System.Xml

Imports System.Xml.Serialization
Imports Vendas.BLL
Imports Key.BLL
Imports Cadastro.BLL
Imports Solar.Fiscal
Imports MDFe.Classes
Imports Solar.Core
Imports System.Windows.Forms
Imports MDFe.Utils.MDFeAvulsa
Imports MDFe.Utils
Imports MDFe.Utils.Configuracoes
Imports VIew.Cadastros
Imports Wait.BLL
Imports Vendas.BLL.MDFe


Partial Public Class frmMDFe
    Inherits Form

    ''' <summary>
    ''' Leaving the start municipality with a UF set runs the IBGE lookup with last argument 0, the
    ''' same value btnAddMC_Click uses, and fills the loading CEP from the city lookup.
    ''' </summary>
    Private Sub txtxMunIni_Leave(sender As Object, e As EventArgs) Handles txtxMunIni.Leave
        If txtxMunIni.Text.Trim <> "" AndAlso cboUFIni.Text.Trim <> "" Then
            CarregaDadosIBGE(cboUFIni.Text.Trim, txtxMunIni.Text.Trim, False, 0)
            Dim rbb = ObterCEPpelaCIDADE(cboUFIni.Text.Trim, txtxMunIni.Text.Trim)
            txtCEPCarrega.Text = rbb.cep
        End If

        ' The first loading row is added automatically whenever the city text is filled and the
        ' grid is empty. This happens even with no UF, in which case btnAddMC_Click skips the IBGE
        ' step and goes straight to adding the row.
        If gridMCarrega.Rows.Count = 0 Then
            If txtxMunIni.Text.Trim <> "" Then
                btnAddMC_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-runs the IBGE lookup for the unloading pair when the UF box loses focus, but only if a
    ''' municipality is already typed.
    ''' </summary>
    Private Sub cboUFDesc_Leave(sender As Object, e As EventArgs) Handles cboUFDesc.Leave
        If txtxMuniDesc.Text.Trim <> "" AndAlso cboUFDesc.Text.Trim <> "" Then
            CarregaDadosIBGE(cboUFDesc.Text.Trim, txtxMuniDesc.Text.Trim, False, 0)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the municipality list for the selected UF on entering the box, so the city box
    ''' offers cities of the current state.
    ''' </summary>
    Private Sub cboUFDesc_Enter(sender As Object, e As EventArgs) Handles cboUFDesc.Enter
        CarregaLIstadeCidades(txtxMuniDesc, cboUFDesc)
    End Sub

    ''' <summary>
    ''' Same rebuild on value change, so switching UF by keyboard or mouse refreshes the city list
    ''' too.
    ''' </summary>
    Private Sub cboUFDesc_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboUFDesc.SelectedValueChanged
        CarregaLIstadeCidades(txtxMuniDesc, cboUFDesc)
    End Sub

    ''' <summary>
    ''' Unloading counterpart of txtxMunIni_Leave, passing 1 as the last argument and filling the
    ''' unloading CEP. Unlike the loading side, it never adds a grid row automatically.
    ''' </summary>
    Private Sub txtxMuniDesc_Leave(sender As Object, e As EventArgs) Handles txtxMuniDesc.Leave
        If txtxMuniDesc.Text.Trim <> "" AndAlso cboUFDesc.Text.Trim <> "" Then
            CarregaDadosIBGE(cboUFDesc.Text.Trim, txtxMuniDesc.Text.Trim, False, 1)
            Dim rbb = ObterCEPpelaCIDADE(cboUFDesc.Text.Trim, txtxMuniDesc.Text.Trim)
            txtCEPDescarrega.Text = rbb.cep
        End If
    End Sub
    ''' <summary>
    ''' The typed key is normalised first with RemoveCe and then PreparaStringNFe, so the length
    ''' check below sees the cleaned text. Any exception in the Try block is shown in a modal error
    ''' box, and no row is added.
    ''' </summary>
    Private Sub btnAddMD_Click(sender As Object, e As EventArgs) Handles btnAddMD.Click
        txtDocumentoDescarrega.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.RemoveCe(txtDocumentoDescarrega.Text)
        txtDocumentoDescarrega.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(txtDocumentoDescarrega.Text, True, True)

        Try
            If txtxMuniDesc.Text.Trim <> "" Then
                ' The 44-character rule applies only when an unloading municipality is filled. For
                ' example, a 43-character key throws, and the message reports 43.
                If Not txtDocumentoDescarrega.Text.Trim.Length = 44 Then

                    Throw New Exception("Você precisa OBRIGATÓRIAMENTE informar uma chave de acesso que contemple (TENHA) 44 caracteres." & vbCrLf & "E você informou uma chave com apenas : " & txtDocumentoDescarrega.Text.Trim.Length & " , caracteres.")
                End If
            End If

            If txtxMuniDesc.Text.Trim <> "" AndAlso cboUFDesc.Text.Trim <> "" Then
                CarregaDadosIBGE(cboUFDesc.Text.Trim, txtxMuniDesc.Text.Trim, False, 1)
            End If
            ' CEPs are filled only when empty, so a value the user typed is kept. The loading CEP
            ' is also backfilled here in case txtxMunIni_Leave never ran.
            If txtCEPDescarrega.Text.Trim = "" Then
                Dim rbb = ObterCEPpelaCIDADE(cboUFDesc.Text.Trim, txtxMuniDesc.Text.Trim)
                txtCEPDescarrega.Text = rbb.cep
            End If
            If txtCEPCarrega.Text.Trim = "" Then
                Dim rbb = ObterCEPpelaCIDADE(cboUFIni.Text.Trim, txtxMunIni.Text.Trim)
                txtCEPCarrega.Text = rbb.cep
            End If
            ' With no predominant product type chosen, index 4 is selected and a placeholder
            ' description is written, so the row can still be added; the placeholder stays unless
            ' the user edits it.
            If cbotpProdPred.Text = "" Then
                cbotpProdPred.SelectedIndex = 4
                txtpPred.Text = "INFORME UM PRODUTO PREDOMINANTE"
            End If
            ' AdicionainfQNoGridD performs the row insertion; focus goes back to the unloading UF
            ' for the next entry.
            AdicionainfQNoGridD()
            cboUFDesc.Focus()


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Clearing is refused while blUsouNumero is True. Otherwise LIBERANUMERO runs before the
    ''' controls are reset with mode 0 and the panel is locked, leaving the form waiting for
    ''' btnNovo.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        If blUsouNumero = True Then
            Exit Sub
        End If

        LIBERANUMERO()

        LimparControles(True, 0)
        pnCadastros.Enabled = False
        btnNovo.Focus()
    End Sub

    ''' <summary>
    ''' btnNovo is a two-state toggle through its Tag: "nao" starts a new record and "sim" saves it.
    ''' Both states first require Permis02 to be true in the first row of permissaoUsuario.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If


        If btnNovo.Tag = "nao" Then

            ' Starting clears the controls with mode 1, unlocks the panel and renames the button
            ' to Salvar. It also arms SecondaryTimer, which moves focus to the start UF after this
            ' handler returns.
            LimparControles(True, 1)
            btnNovo.Tag = "sim"
            pnCadastros.Enabled = True
            SecondaryTimer.Enabled = True
            btnNovo.Text = "&Salvar"

            ' With emitter CNPJ and RNTRC filled and emitter type index 0, the emitter is loaded
            ' as owner through RelacaoPessoa (code 0 plus the CNPJ). Owner type is then set to
            ' index 3 and the RNTRC copied.
            If txtCNpjEmit.Text.Trim <> "" AndAlso txtRNTRC.Text.Trim <> "" Then
                If cbotpEmit.SelectedIndex = 0 Then
                    'Incluir o proprietário
                    RelacaoPessoa(0, txtCNpjEmit.Text.Trim)
                    cbotpProp.SelectedIndex = 3
                    txtRNTRC_Prop.Text = txtRNTRC.Text.Trim

                End If
            End If
        ElseIf btnNovo.Tag = "sim" Then
            Try
                ' VerificaRestricoes gates the save. The button is disabled during the save, and
                ' the Finally re-enables it even when an error occurs.
                Dim PodeContinuar As Boolean = VerificaRestricoes()
                If PodeContinuar = False Then
                    Exit Sub
                End If
                btnNovo.Enabled = False
                ' Moving focus to NsLabel2 makes the input that currently has focus raise its
                ' Leave event before AdicionaMDFe reads the controls.
                NsLabel2.Focus()
                AdicionaMDFe()

                ' retorno is a form field read after AdicionaMDFe; only when it is True do
                ' AdicionoDFE, the reset and the panel lock run. Exceptions from this block end in
                ' the empty Catch with no message.
                If retorno = True Then
                    AdicionoDFE()
                    LimparControles(True, 0)
                    pnCadastros.Enabled = False
                End If

            Catch ex As Exception
            Finally
                btnNovo.Enabled = True
            End Try
        End If
    End Sub
    ''' <summary>
    ''' One-shot timer: it disables itself on its first tick and then focuses the start UF.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles SecondaryTimer.Tick
        SecondaryTimer.Enabled = False
        cboUFIni.Focus()
    End Sub
    ''' <summary>
    ''' Also one-shot: it restores the Normal window state, calls Maximizar and drops TopMost.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.WindowState = FormWindowState.Normal
        Maximizar()
        Me.TopMost = False
    End Sub

    ''' <summary>
    ''' Emptying the unloading municipality resets the stored unloading IBGE code, so an earlier
    ''' code is not kept for a blank city.
    ''' </summary>
    Private Sub txtxMuniDesc_TextChanged(sender As Object, e As EventArgs) Handles txtxMuniDesc.TextChanged
        If txtxMuniDesc.Text.Trim = "" Then
            xCibgeDesCarr = ""
        End If
    End Sub

    Private Sub txtRazaoEmit_TextChanged(sender As Object, e As EventArgs) Handles txtRazaoEmit.TextChanged

    End Sub

    ''' <summary>
    ''' Also called from txtxMunIni_Leave with Nothing arguments. After adding the loading row the
    ''' button is disabled, so it adds one row until something else re-enables it.
    ''' </summary>
    Private Sub btnAddMC_Click(sender As Object, e As EventArgs) Handles btnAddMC.Click
        If txtxMunIni.Text.Trim <> "" AndAlso cboUFIni.Text.Trim <> "" Then
            CarregaDadosIBGE(cboUFIni.Text.Trim, txtxMunIni.Text.Trim, False, 0)
        End If

        AdicionainfQNoGridC()
        btnAddMC.Enabled = False
        cboUFDesc.Focus()


    End Sub

    ''' <summary>
    ''' Emptying the owner code clears the owner data, the RNTRC and the owner type (back to index
    ''' 0). dtproprietario is then replaced with a new DataTable, which has no columns.
    ''' </summary>
    Private Sub txtCprop_TextChanged(sender As Object, e As EventArgs) Handles txtCprop.TextChanged

        If txtCprop.Text.Trim = "" Then
            dtproprietario.Clear()
            txtRNTRC_Prop.Text = ""
            cbotpProp.SelectedIndex = 0
            dtproprietario.Clear()
            dtproprietario = New DataTable
        End If
    End Sub

    ''' <summary>
    ''' Index 1 clears the RNTRC. Any other index reads the dtConfigGeral row with CHAVE = 600 and,
    ''' if its Dados field is not blank, passes it through CInt. For example, "00012345" is shown as
    ''' "12345", while non-numeric content throws.
    ''' </summary>
    Private Sub cbotpEmit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbotpEmit.SelectedIndexChanged
        If cbotpEmit.SelectedIndex = 1 Then
            txtRNTRC.Text = ""
            Exit Sub
        End If
        DocumentView = New DataView(dtConfigGeral)
        filtro = "CHAVE = 600"
        DocumentView.RowFilter = filtro
        If DocumentView.Count > 0 Then
            If DocumentView.Item(0).Row.Item("Dados").ToString.Trim <> "" Then
                txtRNTRC.Text = CInt(DocumentView.Item(0).Row.Item("Dados").ToString).ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Emptying the driver code clears the loaded driver table.
    ''' </summary>
    Private Sub txtCMoto_TextChanged(sender As Object, e As EventArgs) Handles txtCMoto.TextChanged
        If txtCMoto.Text.Trim = "" Then
            dtMotorista.Clear()
        End If
    End Sub

    ''' <summary>
    ''' On Enter, Val parses the first five characters of the trimmed text. For example, "00123 ABC"
    ''' gives 123, which is passed to RelacaoMotorista. Text with no leading number gets the prompt
    ''' message, and an empty box opens the person search form.
    ''' </summary>
    Private Sub txtRazaoEmit_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRazaoEmit.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim codRemetente As Integer = 0

            If txtRazaoEmit.Text.Trim <> "" Then
                Try
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtRazaoEmit.Text.Trim, 5)) > 0 Then
                        codRemetente = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtRazaoEmit.Text.Trim, 5)))
                        RelacaoMotorista(codRemetente)
                    Else
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtRazaoEmit.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa()
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Proprietário.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Three footer buttons share this handler, which opens a non-modal people form carrying the
    ''' session context. dt_uninfeEmpresaSelecionada is assigned through frmPessoas rather than the
    ''' new instance _frmPessoas. The wait box closes as soon as Show returns.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles _
SolarUIButtonRodape1.Click, SolarUIButtonRodape2.Click, SolarUIButtonRodape3.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim _frmPessoas As New frmPessoas()
        frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        _frmPessoas.dtConfigGeral = dtConfigGeral
        _frmPessoas._pathApp = _pathApp
        _frmPessoas.executavelUninfe = executavelUninfe

        _frmPessoas.permissaoUsuario = permissaoUsuario
        _frmPessoas.usuario = usuario
        _frmPessoas.DadosEmpresaLogada = DadosEmpresaLogada
        _frmPessoas.LinhaConexao = LinhaConexao
        _frmPessoas.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        _frmPessoas.ShowInTaskbar = True
        _frmPessoas.Show()
        Wait.BLL.Wait.Close()
    End Sub

    ''' <summary>
    ''' Changing the unloading UF blanks the municipality, which also fires txtxMuniDesc_TextChanged
    ''' and resets xCibgeDesCarr.
    ''' </summary>
    Private Sub cboUFDesc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUFDesc.SelectedIndexChanged
        txtxMuniDesc.Text = ""
    End Sub

    ''' <summary>
    ''' Same lookup pattern as txtRazaoEmit_KeyDown for the driver code: a positive leading number
    ''' loads the driver, other text gets the prompt, and an empty box opens the driver search.
    ''' </summary>
    Private Sub txtCMoto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCMoto.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim codRemetente As Integer = 0

            If txtCMoto.Text.Trim <> "" Then
                Try
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCMoto.Text.Trim, 5)) > 0 Then
                        codRemetente = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCMoto.Text.Trim, 5)))
                        RelacaoMotorista(codRemetente)
                    Else
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCMoto.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaMotorista()
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Motorista.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaMotorista()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking the unloading UF also blanks the municipality, so a city from another state is not
    ''' kept.
    ''' </summary>
    Private Sub cboUFDesc_Click(sender As Object, e As EventArgs) Handles cboUFDesc.Click
        txtxMuniDesc.Text = ""
    End Sub

    ''' <summary>
    ''' Loading-side equivalent: clicking the start UF blanks the start municipality.
    ''' </summary>
    Private Sub cboUFIni_Click(sender As Object, e As EventArgs) Handles cboUFIni.Click
        txtxMunIni.Text = ""
    End Sub


    ''' <summary>
    ''' Cancellation requires Permis04 and a confirmation; only a No result aborts, and any other
    ''' result proceeds.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If


        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5)
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
            Case Else

        End Select

        Try
            Wait.BLL.Wait.Close()

            ' A version 3.00 MDF-e object is created and, when the file at xmlPath exists,
            ' replaced by the one loaded from that XML. It is then passed to the cancellation
            ' call.
            MDFeConfiguracao.VersaoWebService.VersaoLayout = Flags.VersaoServico.ve300
            _MDFe = New Global.MDFe.Classes.Informacoes.MDFe

            _MDFe.InfMDFe.Versao = Flags.VersaoServico.ve300
            If File.Exists(xmlPath) Then
                _MDFe = CarregarNFDeXML(_MDFe, xmlPath)
            End If
            Wait.BLL.Wait.Show("Aguarde!!!" & vbCrLf & "Gerando arquivo XML para Validação...")
            ' The cancellation generator receives the same session context the other forms get
            ' (config, path, permissions, user, company, connection).
            _FiscalMDFCancelamento = New GerarXML_CancelamentoMDFe(executavelUninfe)
            GerarXML_CancelamentoMDFe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            _FiscalMDFCancelamento.dtConfigGeral = dtConfigGeral
            _FiscalMDFCancelamento._pathApp = _pathApp
            _FiscalMDFCancelamento.executavelUninfe = executavelUninfe

            _FiscalMDFCancelamento.permissaoUsuario = permissaoUsuario
            _FiscalMDFCancelamento.usuario = usuario
            _FiscalMDFCancelamento.DadosEmpresaLogada = DadosEmpresaLogada
            _FiscalMDFCancelamento.LinhaConexao = LinhaConexao
            ' This default justification is kept when the input box comes back blank.
            Dim xJust As String = "CANCELAMENTO SOLICITADO POR CONTA DE DADOS INCORRETOS QUE FORAM LANCADOS NESTE DOCUMENTO"
            frmModalGlobalImput = New MetroImputBox("Justificativa ", " Para o Cancelamento.", "", xJust)
            frmModalGlobalImput.ShowDialog()
            If frmModalGlobalImput.Text.Trim <> "" Then
                xJust = frmModalGlobalImput.Text.Trim
            End If

            ' Protocol and key are checked only after the justification prompt; with either empty,
            ' the handler stops with a message.
            If oProt.Trim = "" OrElse achaveMDfe.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("Você precisa escolher um MDF-e.", "Sem escolher um MDF-e Autorizado você não poderá prosseguir.", 6)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            ' Zeus is the default provider; Uninfe is used when optZeus is unchecked.
            Dim usarOquem As UsarQuem = UsarQuem.Zeus

            If optZeus.Checked = True Then
                'Zeus
                usarOquem = UsarQuem.Zeus
            Else
                usarOquem = UsarQuem.Uninfe
            End If

            Dim cRetorno As Boolean
            ' The cancellation request is sent only when the protocol parses to a positive number,
            ' and a False return throws with erroRetorno. The characters taken from the key here
            ' are positions 26 to 34.
            If Val(oProt.Trim) > 0 Then
                cRetorno = _FiscalMDFCancelamento.XML_CancelamentoMDFe(achaveMDfe.Trim, oProt.Trim, xJust, usarOquem, _MDFe)
                If cRetorno = False Then
                    Throw New Exception(_FiscalMDFCancelamento.erroRetorno)
                Else
                    Dim nNF As Integer = CInt(achaveMDfe.Trim.Substring(25, 9))
                End If
            End If

            ' Every path reaching this point updates the local record through AlterarMDFe. It sets
            ' motive "Cancelado sem Autorização", protocol "0" and today's short date twice.
            _FiscalMDFCancelamento.xMotivo = "Cancelado sem Autorização"
            _FiscalMDFCancelamento.nProt = "0"
            _AlterarMDFeBo = New AlterarMDFeBo()
            cRetorno = _AlterarMDFeBo.AlterarMDFe(
                _oDoc,
                _FiscalMDFCancelamento.xMotivo,
                FormatDateTime(Date.Now, DateFormat.ShortDate),
                FormatDateTime(Date.Now, DateFormat.ShortDate),
                _FiscalMDFCancelamento.nProt,
                "",
                "")

            ' On success the handler shows cStat and xMotivo, refreshes through Relaciona and then
            ' calls btnLimpar_Click, which does nothing while blUsouNumero is True.
            If cRetorno = True Then
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", _FiscalMDFCancelamento.cStat & "-" & _FiscalMDFCancelamento.xMotivo, 0)
                frmModalGlobal.ShowDialog()
                Relaciona()
                btnLimpar_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Whatever the outcome, the generator is released, the wait box is closed and a
            ' garbage collection is forced.
            _FiscalMDFCancelamento = Nothing
            Wait.BLL.Wait.Close()
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Insurance responsible: index 0 blanks the document, index 1 uses the logged company's CGC,
    ''' and any other index copies txtCpf_CnpjCS.
    ''' </summary>
    Private Sub cborespSeg_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cborespSeg.SelectedIndexChanged
        Select Case cborespSeg.SelectedIndex
            Case 0
                txtCNPJ_CPF_Seguro.Text = ""
            Case 1
                txtCNPJ_CPF_Seguro.Text = DadosEmpresaLogada.CGC
            Case Else
                txtCNPJ_CPF_Seguro.Text = txtCpf_CnpjCS.Text.Trim
        End Select
    End Sub

    ''' <summary>
    ''' Emptying the insurer code clears the loaded insurer table.
    ''' </summary>
    Private Sub txtinfSeg_CNPJ_TextChanged(sender As Object, e As EventArgs) Handles txtinfSeg_CNPJ.TextChanged
        If txtinfSeg_CNPJ.Text.Trim = "" Then
            dtSeguradoa.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same leading-number lookup as the other code boxes, using RelacaoPessoa with an empty CNPJ.
    ''' </summary>
    Private Sub txtCprop_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCprop.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim codRemetente As Integer = 0
            If txtCprop.Text.Trim <> "" Then
                Try
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCprop.Text.Trim, 5)) > 0 Then
                        codRemetente = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCprop.Text.Trim, 5)))
                        RelacaoPessoa(codRemetente, "")
                    Else
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCprop.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa()
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Proprietário.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa()
            End If

            ' When the emitter CNPJ equals the owner's CGC, the emitter RNTRC is copied to the
            ' owner. An empty owner table makes Rows(0) throw, which the empty Catch absorbs and
            ' leaves the RNTRC unchanged.
            Try
                If txtCNpjEmit.Text.Trim = dtproprietario.Rows(0)("CGC").ToString.Trim Then
                    txtRNTRC_Prop.Text = txtRNTRC.Text
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Requires protocol and key text before running EncerrarMDFe.
    ''' </summary>
    Private Sub btnInutilizar_Click(sender As Object, e As EventArgs) Handles btnInutilizar.Click
        If txtProtocolo.Text.Trim = "" OrElse txtChaveMDFe.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione um MDF-e antes de prosseguir..", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        EncerrarMDFe()

    End Sub

    ''' <summary>
    ''' Button1 runs NaoEncerrados.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        NaoEncerrados()
    End Sub

    Private Sub txtplaca_TextChanged(sender As Object, e As EventArgs) Handles txtplaca.TextChanged

    End Sub

    ''' <summary>
    ''' Insurer version of the lookup: a positive leading number calls RelacaoSeguradora, and an
    ''' empty box opens the insurer search.
    ''' </summary>
    Private Sub txtinfSeg_CNPJ_KeyDown(sender As Object, e As KeyEventArgs) Handles txtinfSeg_CNPJ.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim codRemetente As Integer = 0
            If txtinfSeg_CNPJ.Text.Trim <> "" Then
                Try
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtinfSeg_CNPJ.Text.Trim, 5)) > 0 Then
                        codRemetente = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtinfSeg_CNPJ.Text.Trim, 5)))
                        RelacaoSeguradora(codRemetente)
                    Else
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtinfSeg_CNPJ.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaSeguradora()
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Seguradora.", 6)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaSeguradora()
            End If
        End If
    End Sub



End Class
