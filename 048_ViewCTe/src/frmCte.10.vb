' Resets the CT-e entry form to a blank state and loads its defaults from the configuration table
' dtConfigGeral, where each setting is a row found by its numeric CHAVE and read from its Dados
' column. When Limpar is set, the input controls on several containers are wiped first. After
' that, one shared DataView (dv) is refiltered key by key, and each value found is written into
' controls or form-level fields. For several keys, a missing row is created through
' IncluirKey_SysBo with a default value, and a message is shown if that fails. The method then
' fills the emitter data from DadosEmpresaLogada, sets the date range, clears per-document state,
' grids and buttons, and finally selects the requested tab.
Imports System.Data.SqlClient


Imports System.IO.Ports

Imports Key.BLL
Imports Key.Entidades
Imports Key.Utils
Imports View.Cadastros

Imports Cadastro.BLL
Imports Key.LOG
Imports CTe.Classes
Imports Solar.Core
Imports Extencoes_Solar.Solar
Imports Wait.BLL

Partial Public Class frmCte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Limpar decides whether the input controls are wiped, pagina is the tab index selected near
    ''' the end, and mostrarmsg is passed on to DadosDoCST and DadosDoCFOP. The configuration part
    ''' always runs, whatever Limpar is. When a missing key is created here, the controls tied to
    ''' that key keep their previous values unless the branch writes a literal default. This applies
    ''' to keys 608 and 609, which set neither option button on that pass.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False,
                               Optional ByVal pagina As Int32 = 0, Optional ByVal mostrarmsg As Boolean = True)

        dv = New DataView(dtConfigGeral)

        ' With Limpar False, whatever the user typed in the containers stays as it is, and only
        ' the defaults below are reapplied.
        If Limpar = True Then

            'PAGINA DE CADASTROS - PRINCIPAL
            For Each ctrl As Control In pnCadastros.Controls
                ' Each container loop checks text boxes, check boxes and combo boxes by separate
                ' If tests. A control matches at most one test, and controls of any other type are
                ' left alone.
                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim ctts As SolarTextBox_ = CType(ctrl, SolarTextBox_)
                    ' Text boxes of field type 5 get a zero formatted to MEUDecimais places rather
                    ' than an empty string. For example, with MEUDecimais = 2 the text becomes the
                    ' two-decimal zero of the current culture, which is 0,00 with the comma
                    ' separator that the literals further down use.
                    If ctts.MEUTipodeCampo = CType(5, SolarTextBox_.TipoCampo) Then
                        If Limpar = True Then
                            ctts.Text = FormatNumber(0, ctts.MEUDecimais)
                        End If
                    Else
                        If Limpar = True Then
                            ctts.Text = ""
                        End If

                    End If

                End If

                ' Check boxes are simply unchecked.
                If TypeOf ctrl Is CheckBox Then

                    Dim cb As CheckBox = CType(ctrl, CheckBox)

                    If Limpar = True Then
                        cb.Checked = False
                    End If

                End If

                ' Combo boxes only have their Text blanked. SelectedIndex is not touched here, and
                ' several combos get a fixed index later in this method.
                If TypeOf ctrl Is SolarComboBox_ Then

                    Dim cbo As SolarComboBox_ = CType(ctrl, SolarComboBox_)
                    If Limpar = True Then
                        cbo.Text = ""
                    End If

                End If

            Next

            ' For Each over a Controls collection visits only direct children. A field sitting
            ' inside a nested panel of these group boxes is therefore not cleared, which is why
            ' each group box gets its own loop.
            For Each ctrl As Control In NsGroupBox3.Controls

                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim ctts As SolarTextBox_ = CType(ctrl, SolarTextBox_)
                    If ctts.MEUTipodeCampo = CType(5, SolarTextBox_.TipoCampo) Then
                        If Limpar = True Then
                            ctts.Text = FormatNumber(0, ctts.MEUDecimais)
                        End If
                    Else
                        If Limpar = True Then
                            ctts.Text = ""
                        End If
                    End If

                End If

                If TypeOf ctrl Is CheckBox Then

                    Dim cb As CheckBox = CType(ctrl, CheckBox)
                    If Limpar = True Then
                        cb.Checked = False
                    End If

                End If

                If TypeOf ctrl Is SolarComboBox_ Then

                    Dim cbo As SolarComboBox_ = CType(ctrl, SolarComboBox_)
                    If Limpar = True Then
                        cbo.Text = ""
                    End If

                End If

            Next

            For Each ctrl As Control In NsGroupBox6.Controls

                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim ctts As SolarTextBox_ = CType(ctrl, SolarTextBox_)
                    If ctts.MEUTipodeCampo = CType(5, SolarTextBox_.TipoCampo) Then
                        If Limpar = True Then
                            ctts.Text = FormatNumber(0, ctts.MEUDecimais)
                        End If
                    Else
                        If Limpar = True Then
                            ctts.Text = ""
                        End If
                    End If

                End If

                If TypeOf ctrl Is CheckBox Then

                    Dim cb As CheckBox = CType(ctrl, CheckBox)
                    If Limpar = True Then
                        cb.Checked = False
                    End If

                End If

                If TypeOf ctrl Is SolarComboBox_ Then

                    Dim cbo As SolarComboBox_ = CType(ctrl, SolarComboBox_)
                    If Limpar = True Then
                        cbo.Text = ""
                    End If

                End If


            Next

            For Each ctrl As Control In NsGroupBox4.Controls

                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim ctts As SolarTextBox_ = CType(ctrl, SolarTextBox_)
                    If ctts.MEUTipodeCampo = CType(5, SolarTextBox_.TipoCampo) Then
                        If Limpar = True Then
                            ctts.Text = FormatNumber(0, ctts.MEUDecimais)
                        End If
                    Else
                        If Limpar = True Then
                            ctts.Text = ""
                        End If
                    End If

                End If

                If TypeOf ctrl Is CheckBox Then

                    Dim cb As CheckBox = CType(ctrl, CheckBox)
                    If Limpar = True Then
                        cb.Checked = False
                    End If

                End If

                If TypeOf ctrl Is SolarComboBox_ Then

                    Dim cbo As SolarComboBox_ = CType(ctrl, SolarComboBox_)
                    If Limpar = True Then
                        cbo.Text = ""
                    End If

                End If

            Next


            For Each ctrl As Control In NsGroupBox7.Controls

                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim ctts As SolarTextBox_ = CType(ctrl, SolarTextBox_)
                    If ctts.MEUTipodeCampo = CType(5, SolarTextBox_.TipoCampo) Then
                        If Limpar = True Then
                            ctts.Text = FormatNumber(0, ctts.MEUDecimais)
                        End If
                    Else
                        If Limpar = True Then
                            ctts.Text = ""
                        End If
                    End If

                End If

                If TypeOf ctrl Is CheckBox Then

                    Dim cb As CheckBox = CType(ctrl, CheckBox)
                    If Limpar = True Then
                        cb.Checked = False
                    End If

                End If

                If TypeOf ctrl Is SolarComboBox_ Then

                    Dim cbo As SolarComboBox_ = CType(ctrl, SolarComboBox_)
                    If Limpar = True Then
                        cbo.Text = ""
                    End If

                End If

            Next

            'PAGINA PP

            For Each ctrl As Control In pnPP.Controls

                ' The same clearing rules are applied to the controls on the pnPP page.
                If TypeOf ctrl Is SolarTextBox_ Then
                    Dim ctts As SolarTextBox_ = CType(ctrl, SolarTextBox_)
                    If ctts.MEUTipodeCampo = CType(5, SolarTextBox_.TipoCampo) Then
                        If Limpar = True Then
                            ctts.Text = FormatNumber(0, ctts.MEUDecimais)
                        End If
                    Else
                        If Limpar = True Then
                            ctts.Text = ""
                        End If
                    End If

                End If

                If TypeOf ctrl Is CheckBox Then

                    Dim cb As CheckBox = CType(ctrl, CheckBox)
                    If Limpar = True Then
                        cb.Checked = False
                    End If

                End If

                If TypeOf ctrl Is SolarComboBox_ Then

                    Dim cbo As SolarComboBox_ = CType(ctrl, SolarComboBox_)
                    If Limpar = True Then
                        cbo.Text = ""
                    End If

                End If

            Next

        End If

        ' FormatDateTime produces a short-date string that is converted back into the date
        ' picker's value, so the emission date becomes today with no time of day.
        dtEmissao.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        dv = New DataView(dtConfigGeral)


        ' Key 608 chooses between optZeus and optUninfe. When the key is missing, it is created
        ' with the default "2", and neither option is set on this pass.
        filtro = "CHAVE = 608"
        dv.RowFilter = filtro
        If dv.Count = 0 Then
            'vai ter de incluir
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                ' The arguments are the key number, its description text, the default Dados value
                ' and False. A False result means the insert failed, and the user is asked to add
                ' the key by hand.
                Dim blIncluirChave As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(608, "1- UNINFE  2- ZEUS", "2", False)
                If blIncluirChave = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 608", "1- UNINFE  2- ZEUS" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As IncluirKey_SysExceptions
                ' Only IncluirKey_SysExceptions is caught and shown as an unexpected error; any
                ' other exception type leaves this method.
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                ' The business object is dropped and a collection is forced whether or not the
                ' insert worked. Every creation block below repeats this pattern.
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else

            ' A Dados value of 2 selects optZeus, and any other integer selects optUninfe. A
            ' non-numeric Dados makes CInt throw, and that exception is not caught here.
            If CInt(dv(0).Row("Dados").ToString) = 2 Then
                optZeus.Checked = True
            Else
                optUninfe.Checked = True
            End If

        End If

        filtro = "CHAVE = 609"
        dv.RowFilter = filtro


        If dv.Count = 0 Then
            'vai ter de incluir
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                ' Key 609 follows the same pattern for the DACTE print option, with a default of
                ' "1" when the key is created.
                Dim blIncluirChave As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(609, "IMPRIMI DACTE USANDO 1- UNIDANFE  2- ZEUS", "1", False)

                If blIncluirChave = False Then

                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 609", "IMPRIMI DACTE USANDO  1- UNIDANFE  2- ZEUS" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else

            ' A value of 2 checks optZeusfrx, and anything else checks optUnidanfe.
            If CInt(dv(0).Row("Dados").ToString) = 2 Then
                optZeusfrx.Checked = True
            Else
                optUnidanfe.Checked = True
            End If

        End If

        optUnidanfe.Checked = True

        filtro = "CHAVE = 599"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Dados goes through CInt first, so a value such as " 01" becomes 1, and is then
            ' zero-filled to width 3. The creation branch writes 001 directly for its default of
            ' 1. Key 645, read further down, can replace this series.
            txtSerie.Text = Extencao.ExtencaoSolar.ZeroFill(CInt(dv(0).Row("Dados").ToString).ToString, 3)
        Else

            'vai ter de incluir
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim blIncluirChave As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(599, "SERIE PADRÃO PARA EMISSÃO DE CT-E / MDF-E", "1", False)
                If blIncluirChave = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 599", "SERIE PADRÃO PARA EMISSÃO DE CT-E/MDF-E" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else

                    txtSerie.Text = "001"
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try


        End If

        'CST PADRAO 601
        filtro = "CHAVE = 601"
        dv.RowFilter = filtro

        ' CST and CFOP defaults (keys 601 and 602) are never created when missing. If absent,
        ' intCstPadrao and intCFOPPadrao keep their earlier values, and DadosDoCST and DadosDoCFOP
        ' are not called.
        If dv.Count > 0 Then
            intCstPadrao = CInt(dv(0).Row("Dados").ToString.ToString)
            DadosDoCST(CStr(intCstPadrao.Value), mostrarmsg)
        End If

        'CFOP PADRÃO 602
        filtro = "CHAVE = 602"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            intCFOPPadrao = CInt(dv(0).Row("Dados").ToString.ToString)
            DadosDoCFOP(CStr(intCFOPPadrao.Value), mostrarmsg)
        End If

        'DOIP PADRÃO 603
        filtro = "CHAVE = 603"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' The DOIP value is read as a Double and shown with two decimals. For example, Dados
            ' "3" is displayed as the two-decimal form of 3.
            intDOIPadrao = CDbl(dv(0).Row("Dados").ToString.ToString)
            txtDOIP.Text = FormatNumber(intDOIPadrao, 2)
        End If

        'RNTRC 600
        filtro = "CHAVE = 600"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' The RNTRC is copied verbatim from Dados. When the key has to be created, its default
            ' is an empty string, and the text box is blanked to match.
            txtRNTRC.Text = dv(0).Row("Dados").ToString.ToString

        Else

            'vai ter de incluir
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim blIncluirChave As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(600, "RNTRC DA TRANSPORTADORA", "", False)
                If blIncluirChave = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 600", "RNTRC DA TRANSPORTADORA" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else

                    txtRNTRC.Text = ""
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        End If

        ' OptantePeloSimplesNacional is set to 1 if the company's PrefixoNFe has numeric value 1,
        ' or if key 95 or key 120 holds 1. This method only ever raises it to 1 and never resets
        ' it, so with none of these true it keeps its prior value.
        If Val(DadosEmpresaLogada.PrefixoNFe) = 1 Then
            OptantePeloSimplesNacional = 1
        End If

        filtro = "CHAVE = 95"
        ' A fresh DataView replaces dv here, and every later filter in this method runs on this
        ' new view.
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                OptantePeloSimplesNacional = 1
            End If
        End If

        filtro = "CHAVE = 120"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                OptantePeloSimplesNacional = 1
            End If
        End If

        'tempo_espera_retornos_do_uninfe  606 tempo medio para aguarfar os retornos
        filtro = "CHAVE = 606"
        dv.RowFilter = filtro

        If dv.Count > 0 Then

            ' Passing Dados through CInt normalises the wait time to a plain integer, so " 040"
            ' shows as 40. The creation branch stores and shows 40.
            txtTMedio.Text = CInt(dv(0).Row("Dados").ToString).ToString

        Else

            'vai ter de incluir
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim blIncluirChave As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(606, "TEMPO MÉDIO PARA AGUARDAR RETORNOS NA PASTA UNINFE", "40", False)
                If blIncluirChave = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 606", "TEMPO MÉDIO PARA AGUARDAR RETORNOS NA PASTA UNINFE" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else

                    txtTMedio.Text = "40"
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        End If

        ' If no row set for the selected company is loaded, the wait dialog is closed before the
        ' modal message so the two do not overlap.
        If dt_uninfeEmpresaSelecionada Is Nothing Then
            Wait.Close()
            frmModalGlobal = New MetroMessageBox("O Sistema ainda não está completamente Configurado.", "Para utilizar este recurso você precisa configurar nosso Programa de Apoio UNINFE." & vbCrLf & "Ele precisa estar instalado e Configurado." & vbCrLf & "Caso não tenha certeza se tudo está realmente OK entre em contato com o suporte." & vbCrLf & "Este módulo será Encerrado para que cuide do restante das configurações.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            If dt_uninfeEmpresaSelecionada.Rows.Count > 0 Then
                ' Only tpEmis values 1 to 4 update the emission label, so any other value leaves
                ' the previous text. An empty table leaves both labels untouched.
                Select Case dt_uninfeEmpresaSelecionada.Rows(0).Item("tpEmis").ToString
                    Case "1"
                        lblTipoEmissao.Text = "Emissão: 1-Normal"
                    Case "2"
                        lblTipoEmissao.Text = "Emissão: 2-Contingência FS"
                    Case "3"
                        lblTipoEmissao.Text = "Emissão: 3-Contingência SCAN"
                    Case "4"
                        lblTipoEmissao.Text = "Emissão: 4-Contingência DPEC"
                End Select
                ' Only AmbienteCodigo "1" is shown as production; every other value, including an
                ' empty one, is labelled homologation.
                If dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString = "1" Then
                    lblAmbiente.Text = "Ambiente: 1-Produção"
                Else
                    lblAmbiente.Text = "Ambiente: 2-Homologação"
                End If
            End If
        End If

        ' The emitter fields always come from the logged-in company and do not depend on Limpar.
        txtCNpjEmit.Text = DadosEmpresaLogada.CGC
        txtIEEmit.Text = DadosEmpresaLogada.IE
        Dim strgtexto As String = DadosEmpresaLogada.Fant
        txtFantEmit.Text = strgtexto
        strgtexto = DadosEmpresaLogada.NEmpr
        txtRazaoEmit.Text = strgtexto

        ' PrimeiroDiaMes receives a date one month before now, and UltimoDiaMes receives dtInicio
        ' plus one month. So, run in mid-May, the helpers get a mid-April date and a date in May,
        ' and the range runs from the earlier month into the current one.
        dtInicio.Value = FormatDateTime(CDate(Extencao.ExtencaoSolar.PrimeiroDiaMes(DateAdd("m", -1, DateTime.Now))), DateFormat.ShortDate)

        dtFim.Value = FormatDateTime(Extencao.ExtencaoSolar.UltimoDiaMes(DateAdd("m", 1, dtInicio.Value)), DateFormat.ShortDate)
        ' The alternate origin and destination places (UF, municipality and IBGE code for each
        ' end) are blanked, and the neutral options are selected so no earlier route choice
        ' carries over.
        outroUFIPS = ""
        outroMunIPS = ""
        outroIBGEIPS = ""
        outroUFFPS = ""
        outroMunFPS = ""
        outroIBGEFPS = ""
        optiniPS_Neutro.Checked = True
        optinFpS_Neutro.Checked = True
        optIPRemetente.Checked = True
        optTPDestinatario.Checked = True
        MotivoBloqueio = String.Empty

        ' The per-document state is blanked so that a new CT-e does not inherit the status,
        ' number, access key, XML content or paths of the previous one. The flags below are reset
        ' for the same reason.
        situacaoColuna = ""
        numeroCte = ""
        achaveCte = ""
        xmlPath = ""
        oxmlString = ""
        xmlBackup = ""

        CaminhoGuardar = ""

        _JaPasseiPorIsso = False
        _passeiPorumProcessoDeTroca = False
        blUsouNumero = False

        txtDoc.Text = ""
        ' The Tag "f", the fast_forward image and the "Ver mais." tooltip are set together as the
        ' reset state of btnSplit1.
        btnSplit1.Tag = "f"
        btnSplit1.Image = My.Resources.fast_forward
        ToolTip1.SetToolTip(btnSplit1, "Ver mais.")

        ' Setting SelectedIndex throws ArgumentOutOfRangeException if the combo has fewer items
        ' than the index. cbocUnid therefore needs at least two items, and the others need at
        ' least one.
        cbocUnid.SelectedIndex = 1

        cboTpMed.SelectedIndex = 0
        cboUC.SelectedIndex = 0
        cbotpDoc.SelectedIndex = 0
        cboTpDocRef.SelectedIndex = 0
        cbotpServCte.SelectedIndex = 0
        cbotpCTe.SelectedIndex = 0

        ' Rows are cleared before the two grid checks run, so those checks see empty grids. The
        ' quantity and value totals are then zeroed with the separators shown.
        gridInfQ.Rows.Clear()
        dgDocumentos.Rows.Clear()
        VerificaDadosDataGrid_Docs()
        VerificaDadosDataGrid_InfQ()
        txtqCarga.Text = "0,0000"
        txtBase.Text = "0,00"
        txtvTPrest.Text = "0,00"

        ' Both grids finish with their DataSource set to Nothing, which unbinds them from any
        ' earlier table.
        dtInfQ = Extencao.ExtencaoSolar.GetDataTableFromDataGridView(gridInfQ)
        dtInfQ = Nothing
        gridInfQ.DataSource = dtInfQ

        dtDocRef = Extencao.ExtencaoSolar.GetDataTableFromDataGridView(dgDocumentos)
        dtDocRef = Nothing
        dgDocumentos.DataSource = dtDocRef

        ' The ICMS ST and ICMS base, rate and value fields restart at a two-decimal zero.
        txtvBCST.Text = FormatNumber(0, 2)
        txtpICMSST.Text = FormatNumber(0, 2)
        txtvICMSST.Text = FormatNumber(0, 2)

        txtvBC.Text = FormatNumber(0, 2)
        txtpICMS.Text = FormatNumber(0, 2)
        txtvICMS.Text = FormatNumber(0, 2)

        ' After a reset, only Novo is usable. Excluir, Repetir and Pre are disabled and two of
        ' them are hidden, and the Tags of Novo and Excluir are returned to "nao".
        btnNovo.Tag = "nao"
        btnExcluir.Tag = "nao"
        btnNovo.Text = "&Novo"

        btnExcluir.Enabled = False
        btnRepetir.Enabled = False
        btnPre.Enabled = False
        btnNovo.Enabled = True
        btnRepetir.Visible = False


        btnPre.Visible = False

        Wait.Close()

        ' The tab switch comes after the wait dialog is closed and before the insurance keys are
        ' read.
        tabCTe.SelectedIndex = pagina

        filtro = "CHAVE = 643"
        dv.RowFilter = filtro

        ' Key 643 holds the insurer's internal code. It must be read before key 642, because the
        ' insurer lookup below uses codigoSeguradora.
        If dv.Count = 0 Then
            'vai ter de incluir
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim blIncluirChave As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(643, "CODIGO INTERNO DA SEGURADORA CTE/MDFE", "", False)
                If blIncluirChave = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 643", "CODIGO INTERNO DA SEGURADORA CTE/MDFE" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else

            ' Val returns 0 for blank or non-numeric text, so codigoSeguradora is only overwritten
            ' by a positive number and otherwise keeps its earlier value.
            If Val(dv(0).Row("Dados").ToString.Trim) > 0 Then
                codigoSeguradora = CInt(dv(0).Row("Dados").ToString.Trim)
            End If
        End If

        numeroapolicesegurosCTEMDFE = ""

        filtro = "CHAVE = 642"
        dv.RowFilter = filtro

        If dv.Count = 0 Then
            'vai ter de incluir
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim blIncluirChave As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(642, "NUMERO DA APOLICE DE SEGUROS CTE/MDFE", "", False)
                If blIncluirChave = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 642", "NUMERO DA APOLICE DE SEGUROS CTE/MDFE" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else

            ' A non-blank policy number is appended to txtxObs with no leading separator. The
            ' insurer is then looked up by IdClifor = codigoSeguradora.
            If dv(0).Row("Dados").ToString.Trim <> "" Then
                numeroapolicesegurosCTEMDFE = dv(0).Row("Dados").ToString.Trim
                txtxObs.Text += "APÓLICE DE SEGURO : " & numeroapolicesegurosCTEMDFE

                _ObterRelacaoPessoas = New ObterRelacaoClientesBo
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor
                _Pessoa.IdClifor = codigoSeguradora
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor
                Dim dt As DataTable = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                ' The insurer's CGC and name are added only when the lookup returns exactly one
                ' row. No match, or several matches, adds nothing.
                If dt.Rows.Count = 1 Then
                    txtxObs.Text += vbCrLf & "SEGURADORA : " & dt.Rows(0)("CGC").ToString.Trim & "-" & dt.Rows(0)("NClifor").ToString.Trim
                End If
                ' The lookup objects are released once the observation text is built.
                _ObterRelacaoPessoas = Nothing
                _Pessoa = Nothing
                _Cliente = Nothing
                _Funcionario = Nothing
                _Fornecedor = Nothing

            End If
        End If

        filtro = "CHAVE = 645"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Because this runs after key 599, a present key 645 replaces the series set from 599.
            ' A missing 645 is created with default "1", which again writes 001.
            txtSerie.Text = Extencao.ExtencaoSolar.ZeroFill(CInt(dv(0).Row("Dados").ToString).ToString, 3)
        Else
            'SE NAO TIVER CHAVE REGISTRADA VAI PARA O ELSE
            'vai ter de incluir
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim blIncluirChave As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(645, "SERIE PADRÃO PARA EMISSÃO DE CT-E FORÇAR ESTA", "1", False)
                If blIncluirChave = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 645", "SERIE PADRÃO PARA EMISSÃO DE CT-E FORÇAR ESTA" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else

                    txtSerie.Text = "001"
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        chkSinc.Checked = False
        filtro = "CHAVE = 646"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Val stops at the first character it cannot read, so "1" or "1,0" gives 1 and checks
            ' chkSinc, while "2" or a blank leaves it unchecked. A missing key is created with
            ' default "1".
            Dim sincronia As Double = Val(dv(0).Row("Dados").ToString)
            If Val(sincronia) = 1 Then
                chkSinc.Checked = True
            Else
                chkSinc.Checked = False
            End If
        Else
            'SE NAO TIVER CHAVE REGISTRADA VAI PARA O ELSE
            'vai ter de incluir
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim blIncluirChave As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(646, "ENVIO SÍNCRONO DE CT-e 1=SIM 2=NÃO", "1", False)
                If blIncluirChave = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 646", "ENVIO SÍNCRONO DE CT-e 1=SIM 2=NÃO" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        End If

        chkSinc.Checked = False
        filtro = "CHAVE = 646"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            Dim sincronia As Double = Val(dv(0).Row("Dados").ToString)
            If Val(sincronia) = 1 Then
                chkSinc.Checked = True
            Else
                chkSinc.Checked = False
            End If
        Else
            'SE NAO TIVER CHAVE REGISTRADA VAI PARA O ELSE
            'vai ter de incluir
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim blIncluirChave As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(646, "ENVIO SÍNCRONO DE CT-e 1=SIM 2=NÃO", "1", False)
                If blIncluirChave = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 646", "ENVIO SÍNCRONO DE CT-e 1=SIM 2=NÃO" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        End If
        obsPadraoCte = ""
        filtro = "CHAVE = 651"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' The default observation is trimmed and appended after a space, following any policy
            ' and insurer text added above.
            obsPadraoCte = dv(0).Row("Dados").ToString.Trim
            txtxObs.Text += " " & obsPadraoCte
        End If

        optUnidanfe.Checked = True
        chkSinc.Checked = False
    End Sub


End Class
