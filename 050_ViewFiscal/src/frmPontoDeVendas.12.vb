' Loads the point-of-sale form's settings from the general configuration table and applies them to
' form fields and labels. It also fetches the default internal operation and lets the user switch
' the emission environment. CarregaConfiguracoes reuses one DataView over dtConfigGeral, changing
' its RowFilter once per CHAVE and reading the first match. Keys that are missing are inserted
' with defaults through IncluirKey_SysBo. The default company and the managerial account are
' required, so the user is sent back to a search form until a positive code is chosen. RelacaoCOI
' fills obsCoi for an operation code, and the label double-click toggles the in-memory
' AmbienteCodigo and writes a log entry.
Imports System.Runtime.InteropServices.WindowsRuntime
Imports View.Cadastros
Imports Cadastro.BLL
Imports Financeiro.Entidades
Imports System.Drawing.Printing
Imports Loguin.Entidades
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports SolarDocument = Extencoes_Solar.Solar.Documentos
Imports Solar.Fiscal.Documentos
Imports ImportarNFe.BLL
Imports NFe.Servicos.Validacao
Imports NFe.Classes
Imports Key.BLL
Imports Key.LOG
Imports Key.EmpresaBLL
Imports Loguin.BLL
Imports View.Financeiro
Imports Key.Entidades
Imports Financeiro.BLL
Imports ChamaBoleto.BLL
Imports Compras.BLL
Imports Key.Documentos
Imports Wait.BLL
Imports Extencoes_Solar
Imports Solar.Core

Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form


#Region "Carrega Configurações"
    ''' <summary>
    ''' Expects usuario, dtConfigGeral and dt_uninfeEmpresaSelecionada to be loaded before the call.
    ''' Keys are read in a fixed order because later steps depend on earlier fields: 487 needs
    ''' iniciarvendaUmaUnidade from 486, and 120 and PrefixoNFe override 95. A key that is absent
    ''' leaves its field at its previous value, unless a default is inserted below.
    ''' </summary>
    Public Sub CarregaConfiguracoes()

        ' CType throws InvalidCastException if usuario cannot be converted to IntCClifor.
        RelacaoVendedor(CType(usuario, IntCClifor).CCLifor)

        lblCodigoCaixa.Text = "Código do Caixa : " & codigoCaixa
        Label23.Text = "Código do Caixa : " & codigoCaixa
        lblCodigoPDV.Text = "Código do PDV : " & codigoPDV
        Label26.Text = "Código do PDV : " & codigoPDV


        ' Every filter below runs on this single view. dv(0) always means the first row that
        ' matches the current CHAVE filter.
        dv = New DataView(dtConfigGeral)

        ' With no company emission data, the wait screen is closed and a message is shown, but the
        ' method still goes on to read the remaining keys.
        If dt_uninfeEmpresaSelecionada Is Nothing Then
            Wait.BLL.Wait.Close()

            frmModalGlobal = New MetroMessageBox("O Sistema ainda não está completamente Configurado.",
                                                 "Para utilizar este recurso você precisa configurar nosso Programa de Apoio UNINFE." & vbCrLf &
                                                 "Ele precisa estar instalado e Configurado." & vbCrLf &
                                                 "Caso não tenha certeza se tudo está realmente OK entre em contato com o suporte." & vbCrLf &
                                                 "Este módulo será Encerrado para que cuide do restante das configurações.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else

            Dim trataTipoEmissao As String = ""
            ' Only the first row is used. A tpEmis outside 1 to 4 leaves lblTipoEmissao unchanged.
            If dt_uninfeEmpresaSelecionada.Rows.Count > 0 Then
                trataTipoEmissao = dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis").ToString
                Select Case trataTipoEmissao
                    Case "1"
                        lblTipoEmissao.Text = "Emissão: 1-Normal"
                    Case "2"
                        lblTipoEmissao.Text = "Emissão: 2-Contingência FS"
                    Case "3"
                        lblTipoEmissao.Text = "Emissão: 3-Contingência SCAN"
                    Case "4"
                        lblTipoEmissao.Text = "Emissão: 4-Contingência DPEC"
                End Select

                ' Any AmbienteCodigo other than "1", including an empty value, is shown as
                ' homologation.
                If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString = "1" Then
                    lblAmbiente.Text = "Ambiente: 1-Produção"
                    Label21.Text = "Ambiente: 1-Produção"
                Else
                    lblAmbiente.Text = "Ambiente: 2-Homologação"
                    Label21.Text = "Ambiente: 2-Homologação"
                End If

            End If
        End If

        ' When key 608 is missing it is inserted with default "2", and neither option button is
        ' changed. When it exists, 2 checks optZeus and any other integer checks optUninfe. A
        ' non-numeric value makes CInt throw out of this method.
        filtro = "CHAVE = 608"
        dv.RowFilter = filtro

        If dv.Count() = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim ret As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(608, "1- UNINFE  2- ZEUS", "2", False)

                If ret = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 608", "1- UNINFE  2- ZEUS" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                ' The Finally clause drops the business-object reference and forces a collection
                ' whether the insert succeeded, failed or threw.
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else

            Dim trataIdaplicativo As Integer = CInt(dv(0).Row("Dados").ToString())
            Select Case trataIdaplicativo
                Case 2
                    optZeus.Checked = True
                Case Else
                    optUninfe.Checked = True
            End Select

        End If

        ' Val returns 0 for non-numeric text, so a bad value here disables the simplified DANFE
        ' instead of throwing. When the key is missing, it is inserted with "0" and the parameter
        ' is cleared once the insert succeeds.
        filtro = "CHAVE = 597"
        dv.RowFilter = filtro
        If dv.Count() > 0 Then
            If Val(dv(0).Row("Dados").ToString()) = 1 Then
                Dim imprimircomonoFixo As Boolean = False
                Try
                    ' CBool fails if the table is Nothing or TermicaNFCe is DBNull. The empty
                    ' Catch then leaves the flag False, so parametroDanfeSimplificada becomes "".
                    imprimircomonoFixo = CBool(dt_uninfeEmpresaSelecionada.Rows(0).Item("TermicaNFCe"))
                Catch ex As Exception

                End Try


                If imprimircomonoFixo Then
                    ' The leading space is part of the value.
                    parametroDanfeSimplificada = " t=ds"
                Else
                    parametroDanfeSimplificada = ""
                End If

            Else
                parametroDanfeSimplificada = ""

            End If
        Else
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim ret As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(597, "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA", "0", False)

                If ret = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 597", "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                Else
                    parametroDanfeSimplificada = ""
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If


        ' Only the exact text "3.10" selects combo index 0. Any other stored text, for example
        ' "4.0", is normalised to "4.00" with index 1.
        filtro = "CHAVE = 610"
        dv.RowFilter = filtro
        If (dv.Count() > 0) Then
            versaoEmissaoNFe = dv(0).Row("Dados").ToString()
            Select Case versaoEmissaoNFe
                Case "3.10"
                    Me.cboVersaoNFe.SelectedIndex = 0
                    versaoEmissaoNFe = "3.10"
                Case Else
                    versaoEmissaoNFe = "4.00"
                    Me.cboVersaoNFe.SelectedIndex = 1
            End Select
        Else
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim ret As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(610, "VERSÃO PADRÃO NFE", "3.10", False)

                If ret = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 610", "VERSÃO PADRÃO NFE" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else


                    ' After key 610 is inserted, the configuration table is re-read and dv is
                    ' rebuilt so later filters can see the new row. The new view starts
                    ' unfiltered, but the next step sets a filter again.
                    Dim _bo As New ObterValorChaveConfigBo()
                    dtConfigGeral = New DataTable
                    dtConfigGeral = _bo.ObterDadosChave("", "")
                    _bo = Nothing
                    GC.Collect()
                    dv = New DataView(dtConfigGeral)

                    Me.cboVersaoNFe.SelectedIndex = 0
                    versaoEmissaoNFe = "3.10"

                End If
            Catch ex As IncluirKey_SysExceptions
                ' The fallback matches the inserted default, so version and combo agree even when
                ' the insert throws.
                versaoEmissaoNFe = "3.10"
                Me.cboVersaoNFe.SelectedIndex = 0
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If


        filtro = "CHAVE = 581"
        dv.RowFilter = filtro
        If dv.Count() > 0 Then
            ' The CInt round trip drops any stored leading zeros before padding, for example "007"
            ' becomes "7" before ZeroFill is called with width 3.
            serieNFCe = ZeroFill(CInt(dv(0).Row("Dados").ToString()).ToString, 3)
        End If

        filtro = "CHAVE = 1110"
        dv.RowFilter = filtro
        If dv.Count() > 0 Then
            obsPROCON = dv(0).Row("Dados").ToString()
        End If

        filtro = "CHAVE = 62"
        dv.RowFilter = filtro
        If dv.Count() > 0 Then
            If (CInt(dv(0).Row("Dados").ToString()) = 1) Then
                barraspelaReferencia = True
            Else
                barraspelaReferencia = False
            End If
        End If

        ' Tag "b" and the barcode image mark barcode search, and tag "d" with the hashtag image
        ' marks the other mode. This runs even when key 62 is absent, using the field's prior
        ' value.
        If barraspelaReferencia Then
            picBusca.Tag = "b"
            picBusca.Image = My.Resources.barcode
        Else
            picBusca.Tag = "d"
            picBusca.Image = My.Resources.hashtag
        End If

        filtro = "CHAVE = 491"
        dv.RowFilter = filtro
        If dv.Count() > 0 Then
            seusabarrasComecarpesquisarapartirdeXcaracteres = CInt(dv(0).Row("Dados").ToString())
        End If

        filtro = "CHAVE = 486"
        dv.RowFilter = filtro
        If dv.Count() > 0 Then
            If (CInt(dv(0).Row("Dados").ToString()) = 1) Then
                iniciarvendaUmaUnidade = True
            Else
                iniciarvendaUmaUnidade = False
            End If
        End If

        filtro = "CHAVE = 487"
        dv.RowFilter = filtro
        If dv.Count() > 0 Then
            ' When 486 is disabled, saltarProximaLinhaseChave486forUM keeps its prior value
            ' instead of being reset.
            If iniciarvendaUmaUnidade = True Then
                '' só entra neste módulo se a chave 487 estiver true e 486 estiver habilitado
                If (CInt(dv(0).Row("Dados").ToString()) = 1) Then
                    saltarProximaLinhaseChave486forUM = True
                Else
                    saltarProximaLinhaseChave486forUM = False
                End If

            End If

        End If

        filtro = "CHAVE = 380"
        dv.RowFilter = filtro
        If dv.Count() > 0 Then
            cliPadraoCx_Venda = CInt(dv(0).Row("Dados").ToString())
        End If

        ' The Exit Do at the bottom makes this run once, and only Continue Do repeats it. Each
        ' pass re-filters key 574. Because dv is not reloaded, an existing key holding 0 resets
        ' the code to 0 and the search opens again. The loop relies on ChamaFormPesquisaPessoa
        ' leaving the chosen code in codCliforPadraoCX_VENDA, for example a chosen 15 is saved to
        ' key 574 and the loop ends.
        Do
            filtro = "CHAVE = 574"
            dv.RowFilter = filtro
            If dv.Count() > 0 Then
                codCliforPadraoCX_VENDA = CInt(dv(0).Row("Dados").ToString())
            End If

            If Val(codCliforPadraoCX_VENDA) <= 0 Then
                '' esta chave tem que estar configurada com valor diferente de zero
                '' mesmo assim verifique se o valor é diferente de zero
                ChamaFormPesquisaPessoa()

                If Val(codCliforPadraoCX_VENDA) <= 0 Then
                    '' usuário não informou nenhuma empresa, vamos ficar em LOOP
                    '' promovendo a pesquisa de empresas até que o valor seja
                    '' diferente de ZERO
                    Continue Do
                Else
                    _AlterarChaveKeySys = New AlterarValorKey_SysBo
                    Dim ret As Boolean = _AlterarChaveKeySys.AlterarValorKey_Sys(codCliforPadraoCX_VENDA, 574)

                    If ret = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 574", "CÓDIGO DA SUA EMPRESA NO BANCO DE DADOS" & vbCrLf & "ALTERE MANUALMENTE.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        ' When the chosen company cannot be saved, the form is disposed, yet the
                        ' statements after the loop still run.
                        Me.Dispose()
                    End If

                End If
            End If
            Exit Do
        Loop

        filtro = "CHAVE = 589"
        dv.RowFilter = filtro
        Dim inclui As Boolean = False
        If dv.Count() > 0 Then
            ' Round-tripping through CInt normalises the stored text, for example " 12" becomes
            ' "12", and a non-numeric value throws out of the method.
            contaPadraoCX_VENDA = CInt(dv(0).Row("Dados").ToString()).ToString
        Else

            inclui = True
            ' A missing key jumps straight into the If block below, skipping the zero test. The
            ' inclui flag later chooses an insert rather than an update.
            GoTo trata

        End If

        ' A stored value of 0 also reaches this block, but with inclui False, so the chosen
        ' account updates the existing key instead of inserting one.
        If Val(contaPadraoCX_VENDA) = 0 Then
trata:
            frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa informar uma conta Gerencial para prosseguir...", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Try
                ' The user cannot leave this loop until the search leaves a positive
                ' contaPadraoCX_VENDA.
                Do
                    '' codigo da conta gerencial padrão para o caixa
                    ChamaFormPesquisaContas("")

                    If Val(contaPadraoCX_VENDA) <= 0 Then
                        frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa mesmo informar uma conta Gerencial para prosseguir...", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    Else
                        Exit Do
                    End If
                Loop

                If inclui Then
                    _IncluirKey_SysBo = New IncluirKey_SysBo
                    Dim ret As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(589, "CONTA GERENCIAL PADRAO VENDA CAIXA", contaPadraoCX_VENDA, False)

                    If ret = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        ' On a failed write the account is reset to 0, so the rest of the code
                        ' does not use a value that was never saved.
                        contaPadraoCX_VENDA = 0
                    End If
                Else
                    _AlterarChaveKeySys = New AlterarValorKey_SysBo
                    Dim ret As Boolean = _AlterarChaveKeySys.AlterarValorKey_Sys(contaPadraoCX_VENDA, 589)

                    If ret = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbCrLf & "ALTERE MANUALMENTE.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        contaPadraoCX_VENDA = 0
                    End If
                End If

            Catch ex As IncluirKey_SysExceptions

                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If


        filtro = "CHAVE = 539"
        dv.RowFilter = filtro
        If (dv.Count() > 0) Then

            ' Any failure, such as non-numeric data, is swallowed and coipadraoPdv keeps its
            ' previous value. RelacaoCOI reports its own errors.
            Try
                '' codigo da operação interna padrão para o ponto de venda
                coipadraoPdv = CInt(dv(0).Row("Dados").ToString())

                RelacaoCOI(coipadraoPdv)

            Catch ex As Exception

            End Try
        End If

        ' These checks only warn the user; the method keeps running afterwards.
        If Val(cliPadraoCx_Venda) = 0 Then
            frmModalGlobal = New MetroMessageBox("Falta configurar.", "Você deverá informar um valor diferente de ZERO para chave de configuração 382" & vbCrLf & "Este módulo deverá ser ENCERRADO.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If

        If Val(coipadraoPdv) = 0 Then
            frmModalGlobal = New MetroMessageBox("Falta configurar.", "Você deverá informar um valor diferente de ZERO para chave de configuração 539" & vbCrLf & "Este módulo deverá ser ENCERRADO.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If


        filtro = "CHAVE = 95"
        dv.RowFilter = filtro
        If (dv.Count() > 0) Then
            optantepelosimplesnacional = CInt(dv(0).Row("Dados").ToString())
        End If

        ' Key 120 is read after 95, so when both exist the value from 120 is the one kept.
        filtro = "CHAVE = 120"
        dv.RowFilter = filtro
        If (dv.Count() > 0) Then
            optantepelosimplesnacional = CInt(dv(0).Row("Dados").ToString())
        End If

        ' Val returns 0 for an empty or non-numeric prefix, so in that case the simplified regime
        ' flag is forced to 1, overriding both keys.
        If Val(DadosEmpresaLogada.PrefixoNFe) <= 1 Then
            optantepelosimplesnacional = 1
        End If

        filtro = "CHAVE = 211"
        dv.RowFilter = filtro
        If (dv.Count() > 0) Then
            ' FormatNumber rounds to two decimals and returns text, for example 18.456 becomes
            ' "18.46". The same applies to bc5295DE below.
            dblAICMSVendaDE = FormatNumber(CDbl(dv(0).Row("Dados").ToString()), 2)
        End If

        filtro = "CHAVE = 125"
        dv.RowFilter = filtro
        If (dv.Count() > 0) Then
            bc5295DE = FormatNumber(CDbl(dv(0).Row("Dados").ToString()), 2)
        End If

        filtro = "CHAVE = 202"
        dv.RowFilter = filtro
        If (dv.Count() > 0) Then
            ' These rates are kept with CDbl and are not rounded.
            dblASimples = CDbl(dv(0).Row("Dados").ToString())
        End If

        filtro = "CHAVE = 1107"
        dv.RowFilter = filtro
        If (dv.Count() > 0) Then
            sAlicPISN = CDbl(dv(0).Row("Dados").ToString())
        End If
        filtro = "CHAVE = 1109"
        dv.RowFilter = filtro
        If (dv.Count() > 0) Then
            sAlicCOFINSN = CDbl(dv(0).Row("Dados").ToString())
        End If

        ' The date literal is parsed with the current culture. From that date onward key 610 is
        ' set to "4.00" and the table is re-read. The combo text changes before the result is
        ' checked, and any failure is swallowed by the empty Catch.
        Try
            If DateValue(Date.Now) >= DateValue("02/08/2018") Then
                Dim _ala As New AlterarValorKey_SysBo
                Dim AlterActionOK_ala As Boolean = _ala.AlterarValorKey_Sys("4.00", 610)
                cboVersaoNFe.Text = "4.00"
                If AlterActionOK_ala = False Then
                    Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                End If
                Dim _bo As New ObterValorChaveConfigBo()
                dtConfigGeral = New DataTable
                dtConfigGeral = _bo.ObterDadosChave("", "")
                _bo = Nothing
                _ala = Nothing
                GC.Collect()
            End If
        Catch ex As Exception

        End Try


    End Sub
#End Region

#Region "Relação Coi"
    ''' <summary>
    ''' An idCoi of zero or less returns at once and leaves obsCoi unchanged. A Nothing result
    ''' throws only when mostrarErro is True, and the matching Catch below turns that into a
    ''' message. With mostrarErro False the failure is silent and obsCoi is also unchanged. An empty
    ''' result sets obsCoi to "".
    ''' </summary>
    Public Sub RelacaoCOI(ByVal idCoi As Integer, Optional ByVal mostrarErro As Boolean = True, Optional ByVal mostrarInformacoesdoCoi As Boolean = True)
        Try

            If Val(idCoi) <= 0 Then Exit Sub
            _ObterRelacaoCoi = New ObterOperacoesInternasBo
            dtCOI = _ObterRelacaoCoi.ObterOperacoesInternas(idCoi, "", "", "", ObterOperacoesInternasBo.Apenas.Nenhum, "", ObterOperacoesInternasBo.MostrarNFSe.Sim)

            If dtCOI Is Nothing Then
                If mostrarErro Then
                    Throw New ObterOperacoesInternasExceptions
                End If
            Else
                If dtCOI.Rows.Count > 0 Then

                    obsCoi = dtCOI.Rows(0)("OBSCOI").ToString()

                Else
                    obsCoi = ""
                End If

            End If

        Catch ex As ObterOperacoesInternasExceptions
            If mostrarErro Then
                frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Operaões Internas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception
            If mostrarErro Then
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Finally
            ' The reference is cleared and a collection forced on every path, including the early
            ' Exit Sub.
            _ObterRelacaoCoi = Nothing

            GC.Collect()
        End Try

    End Sub
#End Region

    ''obtém dados do usuario logado no sistema



    ''parametros de configuração


    Private Sub lblAmbiente_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAmbiente.DoubleClick, Label21.DoubleClick
        ' Homologation is tested first, so if the two labels disagree the switch goes to
        ' production. The new texts use two spaces after "Ambiente:", and Contains still matches
        ' them on the next double-click. Only the first row of the in-memory table is changed, so
        ' the row must exist.
        If lblAmbiente.Text.Trim.Contains("Homologação") OrElse Label21.Text.Trim.Contains("Homologação") Then
            lblAmbiente.Text = "Ambiente:  1-Produção"
            Label21.Text = "Ambiente:  1-Produção"
            dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo") = "1"

            _log = New KeyLog
            ' PreparaStringNFe(True, True) is applied only to the date part, after it is joined
            ' with the user code and name.
            Dim dadosUsuario As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
            '' Alteração.
            msgLog = "Alterou modo de Transmissão para Produção. " & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            ' Each switch appends an entry under the LOG folder of _pathApp. The entry records the
            ' new mode, the system user, the Windows user name and the time.
            _log.Log(_pathApp & "\LOG\", msgLog, dadosUsuario)
            _log = Nothing
            GC.Collect()
        ElseIf lblAmbiente.Text.Trim.Contains("Produção") OrElse Label21.Text.Trim.Contains("Produção") Then
            lblAmbiente.Text = "Ambiente:  2-Homologação"
            Label21.Text = "Ambiente:  2-Homologação"
            ' This mirrors the branch above, writing "2" into the first row so later emission code
            ' reading AmbienteCodigo sees homologation.
            dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo") = "2"

            _log = New KeyLog
            Dim dadosUsuario As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
            '' Alteração.
            msgLog = "Alterou modo de Transmissão para Homologação. " & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, dadosUsuario)
            _log = Nothing
            GC.Collect()
        End If

    End Sub
End Class
