' Resets the MDF-e entry form and reloads its defaults, and styles the grid that lists issued
' documents. LimparControles optionally blanks the input controls in several containers. It then
' reads configuration keys 599, 608, 642, 643 and 600 from dtConfigGeral through one filtered
' DataView held in the shared DocumentView and filtro fields. A missing key is created through
' IncluirKey_SysBo, and failures are reported through the shared frmModalGlobal dialog. Next it
' fills the emitter, route, cargo and vehicle defaults from DadosEmpresaLogada and
' dt_uninfeEmpresaSelecionada, and returns the buttons and grids to their idle state. The
' cell-formatting handler colours each grid row by the text of its SITUACAO cell, while
' PFormataGridView applies the fixed styling.
Imports View.Cadastros.frmEmpresa
Imports MDFe.Classes
Imports DFe.Utils
Imports System.Security.Cryptography.X509Certificates
Imports DFe.Classes
Imports EmailUnidanfe.BLL
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Web
Imports System.Data.SqlClient
Imports MDFe.Utils
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmMDFe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When Limpar is False, none of the control loops change anything, but the configuration reads
    ''' and the resets from btnAddMC onward still run. Each loop visits only the direct children of
    ''' its container, so controls nested inside an inner panel or group box are not reached.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)
        ' Only pnCadastros gets type-aware clearing. Decimal text boxes are set to zero formatted
        ' with MEUDecimais places under the current culture, so two places gives 0,00 or 0.00.
        ' Other text boxes and combos are emptied, and check boxes are unchecked.
        If Limpar = True Then
            For Each ctrl As Control In pnCadastros.Controls
                If TypeOf ctrl Is Solar.Core.SolarTextBox_ Then
                    Dim tb As Solar.Core.SolarTextBox_ = ctrl
                    If tb.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TpDecimal Then
                        If Limpar = True Then tb.Text = FormatNumber(0, tb.MEUDecimais)
                    Else
                        If Limpar = True Then tb.Text = ""
                    End If
                End If

                If TypeOf ctrl Is CheckBox Then
                    Dim ch As CheckBox = ctrl
                    If Limpar = True Then ch.Checked = False
                End If

                'atualiza os combos drop
                If TypeOf ctrl Is Solar.Core.SolarComboBox_ Then
                    Dim cb As Solar.Core.SolarComboBox_ = ctrl
                    If Limpar = True Then cb.Text = ""
                End If

            Next
        End If
        ' In the split-container panels and NsGroupBox2, every text box is emptied, decimal ones
        ' included, with no zero fill. Combos and date pickers have their Text emptied, and check
        ' boxes are left as they are.
        For Each ctrl As Control In SplitContainer1.Panel1.Controls
            If TypeOf ctrl Is Solar.Core.SolarTextBox_ Then
                Dim tb As Solar.Core.SolarTextBox_ = ctrl
                If Limpar = True Then tb.Text = ""
            End If
            'atualiza os combos drop
            If TypeOf ctrl Is Solar.Core.SolarComboBox_ Then
                Dim cb As Solar.Core.SolarComboBox_ = ctrl
                If Limpar = True Then cb.Text = ""
            End If
            'atualiza Data Picker
            If TypeOf ctrl Is Solar.Core.SolarDataPicker_ Then
                Dim dp As Solar.Core.SolarDataPicker_ = ctrl
                If Limpar = True Then dp.Text = ""
            End If
        Next

        For Each PanelCtrl As Control In SplitContainer1.Panel2.Controls
            'limpa os campos de textos
            If TypeOf PanelCtrl Is Solar.Core.SolarTextBox_ Then
                Dim tb As Solar.Core.SolarTextBox_ = PanelCtrl
                If Limpar = True Then tb.Text = ""
            End If

            'atualiza os combos drop
            If TypeOf PanelCtrl Is Solar.Core.SolarComboBox_ Then
                Dim cb As Solar.Core.SolarComboBox_ = PanelCtrl
                If Limpar = True Then cb.Text = ""
            End If
            'atualiza Data Picker
            If TypeOf PanelCtrl Is Solar.Core.SolarDataPicker_ Then
                Dim dp As Solar.Core.SolarDataPicker_ = PanelCtrl
                If Limpar = True Then dp.Text = ""
            End If

        Next

        For Each PanelCtrl As Control In SplitContainer2.Panel1.Controls
            'limpa os campos de textos
            If TypeOf PanelCtrl Is Solar.Core.SolarTextBox_ Then
                Dim tb As Solar.Core.SolarTextBox_ = PanelCtrl
                If Limpar = True Then tb.Text = ""
            End If

            'atualiza os combos drop
            If TypeOf PanelCtrl Is Solar.Core.SolarComboBox_ Then
                Dim cb As Solar.Core.SolarComboBox_ = PanelCtrl
                If Limpar = True Then cb.Text = ""
            End If
            'atualiza Data Picker
            If TypeOf PanelCtrl Is Solar.Core.SolarDataPicker_ Then
                Dim dp As Solar.Core.SolarDataPicker_ = PanelCtrl
                If Limpar = True Then dp.Text = ""
            End If

        Next

        For Each PanelCtrl As Control In SplitContainer2.Panel2.Controls
            'limpa os campos de textos
            If TypeOf PanelCtrl Is Solar.Core.SolarTextBox_ Then
                Dim tb As Solar.Core.SolarTextBox_ = PanelCtrl
                If Limpar = True Then tb.Text = ""
            End If

            'atualiza os combos drop
            If TypeOf PanelCtrl Is Solar.Core.SolarComboBox_ Then
                Dim cb As Solar.Core.SolarComboBox_ = PanelCtrl
                If Limpar = True Then cb.Text = ""
            End If
            'atualiza Data Picker
            If TypeOf PanelCtrl Is Solar.Core.SolarDataPicker_ Then
                Dim dp As Solar.Core.SolarDataPicker_ = PanelCtrl
                If Limpar = True Then dp.Text = ""
            End If

        Next

        For Each PanelCtrl As Control In SplitContainer3.Panel1.Controls
            'limpa os campos de textos
            If TypeOf PanelCtrl Is Solar.Core.SolarTextBox_ Then
                Dim tb As Solar.Core.SolarTextBox_ = PanelCtrl
                If Limpar = True Then tb.Text = ""
            End If

            'atualiza os combos drop
            If TypeOf PanelCtrl Is Solar.Core.SolarComboBox_ Then
                Dim cb As Solar.Core.SolarComboBox_ = PanelCtrl
                If Limpar = True Then cb.Text = ""
            End If
            'atualiza Data Picker
            If TypeOf PanelCtrl Is Solar.Core.SolarDataPicker_ Then
                Dim dp As Solar.Core.SolarDataPicker_ = PanelCtrl
                If Limpar = True Then dp.Text = ""
            End If

        Next

        For Each PanelCtrl As Control In SplitContainer3.Panel2.Controls
            'limpa os campos de textos
            If TypeOf PanelCtrl Is Solar.Core.SolarTextBox_ Then
                Dim tb As Solar.Core.SolarTextBox_ = PanelCtrl
                If Limpar = True Then tb.Text = ""
            End If

            'atualiza os combos drop
            If TypeOf PanelCtrl Is Solar.Core.SolarComboBox_ Then
                Dim cb As Solar.Core.SolarComboBox_ = PanelCtrl
                If Limpar = True Then cb.Text = ""
            End If
            'atualiza Data Picker
            If TypeOf PanelCtrl Is Solar.Core.SolarDataPicker_ Then
                Dim dp As Solar.Core.SolarDataPicker_ = PanelCtrl
                If Limpar = True Then dp.Text = ""
            End If

        Next

        ' NsGroupBox2 gets the same text, combo and date-picker clearing as the split-container
        ' panels.
        For Each PanelCtrl As Control In NsGroupBox2.Controls
            'limpa os campos de textos
            If TypeOf PanelCtrl Is Solar.Core.SolarTextBox_ Then
                Dim tb As Solar.Core.SolarTextBox_ = PanelCtrl
                If Limpar = True Then tb.Text = ""
            End If

            'atualiza os combos drop
            If TypeOf PanelCtrl Is Solar.Core.SolarComboBox_ Then
                Dim cb As Solar.Core.SolarComboBox_ = PanelCtrl
                If Limpar = True Then cb.Text = ""
            End If
            'atualiza Data Picker
            If TypeOf PanelCtrl Is Solar.Core.SolarDataPicker_ Then
                Dim dp As Solar.Core.SolarDataPicker_ = PanelCtrl
                If Limpar = True Then dp.Text = ""
            End If
        Next

        btnAddMC.Enabled = True
        ' One DataView over dtConfigGeral is reused for keys 599 to 643 by changing only
        ' RowFilter. Each lookup reads Dados from the first matching row only.
        DocumentView = New DataView(dtConfigGeral)
        filtro = "CHAVE = 599"
        DocumentView.RowFilter = filtro
        If DocumentView.Count > 0 Then
            ' Key 599 is the default series. Dados is converted with CInt and then passed through
            ' ZeroFill(3), which matches the "001" written when the key is created. CInt needs the
            ' stored text to be numeric.
            Me.txtSerie.Text = CInt(DocumentView(0).Row("Dados").ToString()).ToString().ZeroFill(3)
        Else
            ' When the key is missing, it is created with the value "1" and the series box shows
            ' "001". If creation returns False, a dialog asks the user to add the key manually.
            ' Only IncluirKey_SysExceptions is caught here, so any other exception leaves the
            ' method.
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim _retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(599, "SERIE PADRÃO PARA EMISSÃO DE CT-E / MDF-E", "1", False)
                If _retorno = True Then
                    Me.txtSerie.Text = "001"
                Else
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 599", "SERIE PADRÃO PARA EMISSÃO DE CT-E/MDF-E" & ControlChars.CrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                ' The Finally block runs on success and on failure alike, dropping the business
                ' object and forcing a collection before the next key is read.
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If


        ' Key 608 selects the transmission engine: a stored 2 checks optZeus, and any other number
        ' checks optUninfe. When the key is missing, it is created with "2", but neither option is
        ' checked during this call.
        filtro = "CHAVE = 608"
        DocumentView.RowFilter = filtro
        If DocumentView.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim _retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(608, "1- UNINFE  2- ZEUS", "2", False)
                If _retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 608", "1- UNINFE  2- ZEUS" & ControlChars.CrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            If CInt(DocumentView(0).Row("Dados").ToString()) = 2 Then
                optZeus.Checked = True
            Else
                optUninfe.Checked = True
            End If
        End If

        ' The insurer code and policy number are reset first. A missing key, or one that is blank
        ' or zero, therefore leaves them at 0 and empty.
        codigoSeguradora = 0
        numeroapolicesegurosCTEMDFE = ""
        filtro = "CHAVE = 642"
        DocumentView.RowFilter = filtro
        If DocumentView.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim _retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(642, "NUMERO DA APOLICE DE SEGUROS CTE/MDFE", "", False)
                If _retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 642", "NUMERO DA APOLICE DE SEGUROS CTE/MDFE" & ControlChars.CrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            ' txtnApol is written only when key 642 holds non-blank text. Otherwise its content is
            ' whatever the clearing loops left, or was already there.
            If DocumentView(0).Row("Dados").ToString().Trim() <> "" Then
                numeroapolicesegurosCTEMDFE = DocumentView(0).Row("Dados").ToString().Trim()
                Me.txtnApol.Text = numeroapolicesegurosCTEMDFE
            End If
        End If

        filtro = "CHAVE = 643"
        DocumentView.RowFilter = filtro
        If DocumentView.Count = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim _retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(643, "CODIGO INTERNO DA SEGURADORA CTE/MDFE", "", False)
                If _retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 643", "CODIGO INTERNO DA SEGURADORA CTE/MDFE" & ControlChars.CrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            ' Val returns 0 for blank or non-numeric text, so RelacaoSeguradora runs only for a
            ' positive insurer code, which CInt then converts in full.
            If Val((DocumentView(0).Row("Dados").ToString().Trim())) > 0 Then
                codigoSeguradora = CInt(DocumentView(0).Row("Dados").ToString().Trim())
                RelacaoSeguradora(codigoSeguradora)
            End If
        End If

        ' Key 600 holds the carrier RNTRC, copied as stored. The same lookup, with identical
        ' creation handling, is repeated at the end of the method.
        DocumentView = New DataView(dtConfigGeral)
        filtro = "CHAVE = 600"
        DocumentView.RowFilter = filtro
        If DocumentView.Count > 0 Then
            Me.txtRNTRC.Text = DocumentView(0).Row("Dados").ToString().ToString()
        Else
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim _retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(600, "RNTRC DA TRANSPORTADORA", "", False)
                If _retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 600", "RNTRC DA TRANSPORTADORA" & ControlChars.CrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    Me.txtRNTRC.Text = ""
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        ' If the UNINFE company table is Nothing, the wait screen is closed and a configuration
        ' warning is shown. The method still continues afterwards. A table with no rows leaves
        ' both labels unchanged.
        If dt_uninfeEmpresaSelecionada Is Nothing Then
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("O Sistema ainda não está completamente Configurado.", "Para utilizar este recurso você precisa configurar nosso Programa de Apoio UNINFE." & ControlChars.CrLf & "Ele precisa estar instalado e Configurado." & ControlChars.CrLf & "Caso não tenha certeza se tudo está realmente OK entre em contato com o suporte." & ControlChars.CrLf & "Este módulo será Encerrado para que cuide do restante das configurações.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        ElseIf dt_uninfeEmpresaSelecionada.Rows.Count > 0 Then
            ' Only tpEmis values 1 to 4 have a label, so any other value keeps the previous
            ' lblTipoEmissao text.
            Select Case dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis").ToString()
                Case "1" ' Normal
                    lblTipoEmissao.Text = "Emissão: 1-Normal"
                Case "2" ' Contigência
                    lblTipoEmissao.Text = "Emissão: 2-Contingência FS"
                Case "3" ' Contingencia SCAN
                    lblTipoEmissao.Text = "Emissão: 3-Contingência SCAN"
                Case "4" ' Contingencia D'pec
                    lblTipoEmissao.Text = "Emissão: 4-Contingência DPEC"
            End Select

            ' Only AmbienteCodigo "1" is shown as production; every other value, including an
            ' empty one, is labelled homologation.
            If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString() = "1" Then
                Me.lblAmbiente.Text = "Ambiente: 1-Produção"
            Else
                Me.lblAmbiente.Text = "Ambiente: 2-Homologação"
            End If
        End If
        ' The logged company's CNPJ fills two boxes, txtCNpjEmit and txtCNPJEmitente, so both
        ' start out equal.
        Me.txtCNpjEmit.Text = DadosEmpresaLogada.CGC
        Me.txtCNPJEmitente.Text = DadosEmpresaLogada.CGC
        Me.txtIEEmit.Text = DadosEmpresaLogada.IE
        Me.txtFantEmit.Text = DadosEmpresaLogada.Fant
        Me.txtRazaoEmit.Text = DadosEmpresaLogada.NEmpr

        ' retorno and encerrou are cleared so that status from an earlier document does not carry
        ' into the next one.
        retorno = False
        encerrou = False

        ' The search range covers the current month. The start is the first day, and the end is
        ' UltimoDiaMes of that start. The value passes through a short-date string, so the time
        ' part is dropped.
        Me.dtInicio.Value = FormatDateTime(PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
        Me.dtFim.Value = FormatDateTime(UltimoDiaMes(Me.dtInicio.Value), DateFormat.ShortDate)

        ' Both municipality boxes suggest and append from a custom source rather than from the
        ' file system or history.
        txtxMuniDesc.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtxMuniDesc.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtxMunIni.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtxMunIni.AutoCompleteSource = AutoCompleteSource.CustomSource

        Me.cbocUnid.SelectedIndex = 0 'Kg no caso do modal Carga e Municiáp se utiliza a sigla e o ano da são facultativos para os demais modais o ano e sigla do Município são obrigatórios

        cbotpEmit.SelectedIndex = 0 '   1-Prestadora de serviço de transporte de carga;
        '2– Transportador de Carga Própria
        cboUFIni.Text = DadosEmpresaLogada.UF
        CarregaLIstadeCidades(txtxMunIni, cboUFIni)
        Me.txtxMunIni.Text = DadosEmpresaLogada.Cid
        cboUFDesc.Text = DadosEmpresaLogada.UF
        CarregaLIstadeCidades(txtxMuniDesc, cboUFDesc)
        Me.txtxMuniDesc.Text = DadosEmpresaLogada.Cid

        ' CarregaDadosIBGE runs only when both the UF and the municipality text are non-blank. Its
        ' last argument is 0 for the starting municipality and 1 for the unloading one.
        If Me.txtxMunIni.Text.Trim() <> "" Then
            If cboUFIni.Text.Trim() <> "" Then CarregaDadosIBGE(cboUFIni.Text.Trim(), txtxMunIni.Text.Trim(), False, 0)
        End If
        If Me.txtxMuniDesc.Text.Trim() <> "" Then
            If cboUFDesc.Text.Trim() <> "" Then CarregaDadosIBGE(cboUFDesc.Text.Trim(), txtxMuniDesc.Text.Trim(), False, 1)
        End If

        ' Cargo defaults: the CPF/CNPJ list is emptied, value and quantity restart at 0,00, and
        ' the insurance responsibility defaults to the first item.
        txtCpf_CnpjCS.Items.Clear()
        txtCpf_CnpjCS.Text = ""
        txtvCarga.Text = "0,00"
        txtqCarga.Text = "0,00"
        cborespSeg.SelectedIndex = 0 'Por conta do Emitente do MDF-e – EMIT;

        cbotpProp.SelectedIndex = 0 ' propio tp prop 0 - normal
        cboPropriedade.SelectedIndex = 0 ' propio tp prop 0 - normal

        ' These are list positions, not codes, so reordering the combo items changes which body
        ' type and wheel type become the default.
        cboTpCarroceria.SelectedIndex = 1 ' 0 = nao aplicavel   -- trocado por 1 aberta
        cbotpRodado.SelectedIndex = 6 ' 0 = nao aplicavel   -- trocado por carreta simples

        ' The plate UF defaults to the logged company's UF.
        cboUFPlaca.Text = DadosEmpresaLogada.UF

        ' Tab index 1 is selected after clearing.
        tabMDFe.SelectedIndex = 1

        Me.cbotpEmit.SelectedIndex = 0 ' tipo emitente prestador de servico

        ' ultimaMDFe, blUsouNumero and ssaChave are reset, and btnNovo, btnExcluir and
        ' btnPesquisar get the Tag "nao". Printing and deleting are disabled until a document is
        ' loaded.
        ultimaMDFe = 0
        blUsouNumero = False
        Me.btnNovo.Tag = "nao"
        Me.btnExcluir.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnExcluir.Enabled = False
        ssaChave = ""


        ' dtproprietario is replaced by a new empty table rather than cleared, so any earlier
        ' reference keeps the old rows.
        dtproprietario = Nothing
        dtproprietario = New DataTable

        ' The loading and unloading municipality grids are emptied.
        gridMCarrega.Rows.Clear()
        gridMDescarrega.Rows.Clear()

        btnPesquisar.Tag = "nao"
        btnNovo.Tag = "nao"
        btnNovo.Enabled = True
        btnImprimir.Enabled = False
        btnExcluir.Enabled = False
        Me.btnNovo.Text = "&Novo"
        GC.Collect()

        ' This repeats the key 600 read. A key that is still missing is offered for creation
        ' again, and if creation succeeds the RNTRC box is blanked.
        DocumentView = New DataView(dtConfigGeral)
        filtro = "CHAVE = 600"
        DocumentView.RowFilter = filtro
        If DocumentView.Count > 0 Then
            Me.txtRNTRC.Text = DocumentView(0).Row("Dados").ToString().ToString()
        Else
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim _retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(600, "RNTRC DA TRANSPORTADORA", "", False)
                If _retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 600", "RNTRC DA TRANSPORTADORA" & ControlChars.CrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    Me.txtRNTRC.Text = ""
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' For the icon column, the icon is red when SITUACAO contains "Cancelamento" and green
    ''' otherwise. For the SITUACAO column, the cell is red for a cancellation, dark red for a
    ''' closure and white for anything else. Any exception, such as a Nothing SITUACAO value, is
    ''' swallowed and leaves the default formatting.
    ''' </summary>
    Private Sub dgMDFe_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgMDFe.CellFormatting
        Try
            If e.ColumnIndex = dgMDFe.Columns("SituacaoCteIMG").Index Then
                With dgMDFe.Rows(e.RowIndex).Cells(e.ColumnIndex)
                    If dgMDFe.Rows(e.RowIndex).Cells("SITUACAO").Value.ToString().Contains("Cancelamento") Then
                        e.Value = My.Resources.joiavermelho16
                    Else
                        e.Value = My.Resources.joiaverde16
                    End If
                End With
            End If

            If e.ColumnIndex = dgMDFe.Columns("SITUACAO").Index Then
                With dgMDFe.Rows(e.RowIndex).Cells(e.ColumnIndex)
                    ' Contains is case-sensitive, and the cancellation check comes first, so text
                    ' holding both words is shown in red.
                    If dgMDFe.Rows(e.RowIndex).Cells("SITUACAO").Value.ToString().Contains("Cancelamento") Then
                        e.CellStyle.BackColor = Color.Red
                        e.CellStyle.ForeColor = Color.White

                    ElseIf dgMDFe.Rows(e.RowIndex).Cells("SITUACAO").Value.ToString().Contains("Encerramento") Then

                        e.CellStyle.BackColor = Color.DarkRed
                        e.CellStyle.ForeColor = Color.White
                    Else
                        e.CellStyle.BackColor = Color.White
                        e.CellStyle.ForeColor = Color.Black
                    End If
                End With
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Turning AutoGenerateColumns off means only columns defined on dgMDFe are displayed when data
    ''' is bound. GridColor is assigned twice, and the final value is Silver.
    ''' </summary>
    Sub PFormataGridView()
        With dgMDFe
            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            ' Rows alternate between white and the system inactive-caption gradient colour.
            .AlternatingRowsDefaultCellStyle.BackColor =
            SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            ' Row headers use a white background with medium-blue bold text, aligned middle-left.
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)

            End With

        End With
    End Sub

End Class
