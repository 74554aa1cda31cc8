' Handles the CT-e form's field events. It totals the freight from the cargo-quantity grid and
' drives Enter-key navigation from CST to CFOP to document type to document entry. On leaving the
' CST, CFOP and tax-percentage fields it asks once for a company default and stores it as
' configuration key 601, 602 or 603. It also adjusts CT-e numbering when a number is typed in new
' or repeat mode, cancels an authorized CT-e through Solar.Fiscal.GerarXML_CancelamentoCTe, opens
' the correction-letter form and builds tooltips. Most handlers share form-level state: achaveCte,
' nProt, xmlPath and sCaminProt identify the selected CT-e. The default prompts appear only while
' intCstPadrao, intCFOPPadrao or intDOIPadrao is Nothing.
Imports System.Xml
Imports Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Partial Public Class frmCte
    Inherits System.Windows.Forms.Form

#Region "Totalizador"
    ''' <summary>
    ''' Computes txtvTPrest from the base value when focus leaves txtBase. With cboUC at index 0 the
    ''' base is the total itself; otherwise the base is multiplied by the summed qCarga of the grid.
    ''' For example, quantities 2 and 3.5 with base 10 give 5.5 × 10 = 55.00.
    ''' </summary>
    Private Sub txtBase_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtBase.Leave
        Dim y As Integer = 0
        Dim SituacaoEstado As Double = 0.0
        If gridInfQ.RowCount > 0 Then
            For y = 0 To gridInfQ.RowCount - 1
                ' Summing stops at the first row whose qCarga is Nothing, so rows after an empty
                ' cell, such as a blank new-entry row, are ignored.
                If gridInfQ.Rows(y).Cells("qCarga").Value Is Nothing Then Exit For

                SituacaoEstado += isNumero(gridInfQ.Rows(y).Cells("qCarga").Value.ToString)
            Next
        End If


        ' Without any cargo quantity no total is computed and the user is sent back to txtqCarga,
        ' so txtvTPrest keeps its previous text.
        If SituacaoEstado = 0.0 Then
            txtqCarga.Focus()
            Exit Sub
        End If

        If isNumero(txtBase.Text.Trim) > 0.0 Then
            If cboUC.SelectedIndex = 0 Then
                txtvTPrest.Text = FormatNumber(isNumero(txtBase.Text.Trim), 2)
            Else
                Dim vTPrest As Double = 0.0
                If isNumero(txtBase.Text.Trim) <= 0.0 Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", "Para um cálculo ser feito você precisa informar um valor neste campo.", Solar.Core.MetroMessageBox.gIcons.erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                    Timer1.Enabled = True
                    Exit Sub
                End If
                ' Rounded to two decimals by formatting and converting back with CDbl, both under
                ' the current culture; 5.5 × 10.123 = 55.6765 becomes 55.68.
                vTPrest = CDbl(FormatNumber(SituacaoEstado * isNumero(txtBase.Text.Trim), 2))
                txtvTPrest.Text = FormatNumber(vTPrest, 2)

            End If
        End If
        ' When no positive total was produced and the base is also zero or negative, the base text
        ' is copied verbatim into txtvTPrest.
        If isNumero(txtvTPrest.Text.Trim) <= 0.0 Then
            If isNumero(txtBase.Text.Trim) <= 0.0 Then txtvTPrest.Text = txtBase.Text.Trim
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Part of the Enter-key chain txtCST → txtCFOP → cbotpDoc → txtDocumento, where Enter finally
    ''' adds the document to the grid.
    ''' </summary>
    Private Sub cbotpDoc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbotpDoc.KeyDown

        If e.KeyCode = Keys.Enter Then
            txtDocumento.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Key code 13 is Enter. A non-empty entry is cut to its first three characters and passed
    ''' through ZeroFill with width 3. DadosDoCST then loads it before focus moves to txtCFOP; an
    ''' empty box opens the CST search form instead.
    ''' </summary>
    Private Sub txtCST_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCST.KeyDown
        If e.KeyCode = 13 Then
            If txtCST.Text.Trim <> "" Then
                Dim str3 As String = ""
                Try
                    If (ExtencaoSolar.Left(txtCST.Text.Trim, 3) <> "") Then
                        str3 = ZeroFill(ExtencaoSolar.Left(txtCST.Text.Trim, 3), 3)
                        DadosDoCST(str3, True)
                        txtCFOP.Focus()
                        Exit Sub
                    ElseIf (ExtencaoSolar.Left(txtCST.Text.Trim, 3) <> "") Then
                        ChamaFormPesquisaCST()
                        Exit Sub
                    Else
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Situação Tributária.", Solar.Core.MetroMessageBox.gIcons.aviso, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()

                        Exit Sub
                    End If
                Catch ex As Exception
                    ' Any exception from the lookup is shown as a message and focus stays in
                    ' txtCST.
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.gIcons.erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End Try

            Else
                ChamaFormPesquisaCST()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same flow as txtCST_KeyDown with four characters: the code goes through ZeroFill with width
    ''' 4 and is loaded by DadosDoCFOP. Focus then moves on to cbotpDoc; an empty box opens the CFOP
    ''' search.
    ''' </summary>
    Private Sub txtCFOP_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCFOP.KeyDown
        If e.KeyCode = 13 Then
            If txtCFOP.Text.Trim <> "" Then
                Dim str3 As String = ""
                Try
                    If (ExtencaoSolar.Left(txtCFOP.Text.Trim, 4) <> "") Then
                        str3 = ZeroFill(ExtencaoSolar.Left(txtCFOP.Text.Trim, 4), 4)
                        DadosDoCFOP(str3, True)
                        cbotpDoc.Focus()
                        Exit Sub
                    ElseIf (ExtencaoSolar.Left(txtCFOP.Text.Trim, 4) <> "") Then
                        ChamaFormPesquisaCFOP()
                        Exit Sub
                    Else
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes um CFOP.", Solar.Core.MetroMessageBox.gIcons.aviso, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()

                        Exit Sub
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.gIcons.erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End Try

            Else
                ChamaFormPesquisaCFOP()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Acts only while intCstPadrao is Nothing, meaning no default CST is known yet. The user is
    ''' offered the current entry, or "051" when the box is blank, and the answer is stored as
    ''' configuration key 601. intCstPadrao is set only after a successful save, so a failed save
    ''' makes the prompt reappear on the next leave.
    ''' </summary>
    Private Sub txtCST_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtCST.Leave
DenovoCST:
        Dim retorno As Boolean
        Dim txtPadraoCST As String = Nothing

        If txtCST.Text.Trim <> "" Then
            txtPadraoCST = txtCST.Text.Trim
        Else
            txtPadraoCST = "051"
        End If

        If intCstPadrao Is Nothing Then
            frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe a Situação Tributária Padrão  ", " utilizada por sua empresa para emissão de CT-e's.", "", txtPadraoCST)
            frmModalGlobalImput.ShowDialog()

            ' A blank answer keeps the suggested value rather than clearing it.
            If frmModalGlobalImput.Text.Trim <> "" Then
                txtPadraoCST = frmModalGlobalImput.Text.Trim
            End If

            If txtPadraoCST.ToString = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ESPERADO.", "Uma Situação Tributária Padrão deverá ser configurada pois isto te ajudará ganhar tempo nos proximos ct-e's que for emitir.", Solar.Core.MetroMessageBox.gIcons.erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                GoTo DenovoCST
            End If

            Try

                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(601, "SITUAÇÃO TTRIBUTÁRIA PADRÂO PARA EMISSÃO DE CT-E's", txtPadraoCST, False)

                If retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 601", "SITUAÇÃO TTRIBUTÁRIA PADRÂO PARA EMISSÃO DE CT-E's" & vbCrLf & "INCLUA MANUALMENTE.", Solar.Core.MetroMessageBox.gIcons.aviso, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                Else
                    ' The key is already written at this point; intCstPadrao is set only when CInt
                    ' accepts the text, for example "051" becomes 51. Only
                    ' IncluirKey_SysExceptions is caught here, so a conversion error leaves this
                    ' handler.
                    intCstPadrao = CInt(ExtencaoSolar.Left(txtPadraoCST, 5))

                End If

            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.gIcons.erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

            Finally
                ' Runs whether the save succeeded or threw, dropping the business object reference
                ' before forcing a collection.
                _IncluirKey_SysBo = Nothing
                System.GC.Collect()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Same one-time default pattern for CFOP, stored as key 602 into intCFOPPadrao. The current
    ''' text is offered only when isNumero reads it as positive; otherwise "5353" is suggested.
    ''' </summary>
    Private Sub txtCFOP_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtCFOP.Leave
DenovoCFOP:
        Dim retorno As Boolean
        Dim txtPadraoCFOP As String = Nothing

        If isNumero(txtCFOP.Text.Trim) > 0.0 Then
            txtPadraoCFOP = txtCFOP.Text.Trim
        Else
            txtPadraoCFOP = "5353"
        End If

        If intCFOPPadrao Is Nothing Then
            frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o CFOP Padrão  ", " utilizada por sua empresa para emissão de CT-e's.", "", txtPadraoCFOP)
            frmModalGlobalImput.ShowDialog()

            If frmModalGlobalImput.Text.Trim <> "" Then
                txtPadraoCFOP = frmModalGlobalImput.Text.Trim
            End If

            If txtPadraoCFOP.ToString = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ESPERADO.", "Um CFOP Padrão deverá ser configurada pois isto te ajudará ganhar tempo nos proximos ct-e's que for emitir.", Solar.Core.MetroMessageBox.gIcons.erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                GoTo DenovoCFOP
            End If

            Try

                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(602, "CFOP PADRÂO PARA EMISSÃO DE CT-E's", txtPadraoCFOP, False)

                If retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 602", "CFOP PADRÂO PARA EMISSÃO DE CT-E's" & vbCrLf & "INCLUA MANUALMENTE.", Solar.Core.MetroMessageBox.gIcons.aviso, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                Else
                    ' The key is written before this conversion; intCFOPPadrao is set only when
                    ' CInt accepts the text.
                    intCFOPPadrao = CInt(txtPadraoCFOP)

                End If

            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.gIcons.erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                System.GC.Collect()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Handles the default percentage for the approximate tax value, key 603. While intDOIPadrao is
    ''' Nothing it prompts and inserts the key like the CST and CFOP handlers. Once it is set, every
    ''' leave overwrites key 603 with the current field value and reloads dtConfigGeral.
    ''' </summary>
    Private Sub txtDOIP_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtDOIP.Leave
DenovoDOIP:
        Dim retorno As Boolean
        Dim txtPadraoDOIP As String = Nothing

        If isNumero(txtDOIP.Text.Trim) > 0.0 Then
            txtPadraoDOIP = txtDOIP.Text.Trim
        Else
            txtPadraoDOIP = "0,00"
        End If

        If intDOIPadrao Is Nothing Then
            frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o Percentual Padrão  ", " para cálcular o valor Aprox. dos Tributos do CT-e ", "", txtPadraoDOIP)
            frmModalGlobalImput.ShowDialog()
            If frmModalGlobalImput.Text.Trim <> "" Then
                txtPadraoDOIP = frmModalGlobalImput.Text.Trim
            End If
            If txtPadraoDOIP.ToString = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ESPERADO.", "Um Percentual para cálculo" & "de Valor Aproximado dos Tributos para emissão de CT-e Padrão deverá ser configurada pois isto te ajudará ganhar tempo nos proximos ct-e's que for emitir.", Solar.Core.MetroMessageBox.gIcons.erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                GoTo DenovoDOIP

            End If

            Try

                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(603, "PERCENTUAL PADRÃO PARA CALCULO DOS VALORES APROXIMADOS DOS TRIBUTOS PARA EMISSÃO DE CT-E's", txtPadraoDOIP, False)

                If retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 603", "PERCENTUAL PADRÃO PARA CALCULO DOS VALORES APROXIMADOS DOS TRIBUTOS PARA EMISSÃO DE CT-E's" & vbCrLf & "INCLUA MANUALMENTE.", Solar.Core.MetroMessageBox.gIcons.aviso, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                Else
                    ' CDbl parses with the current culture, so the entered decimal separator must
                    ' match it; "2,5" reads as 2.5 only where comma is the decimal separator.
                    intDOIPadrao = CDbl(txtPadraoDOIP)

                End If

            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.gIcons.erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                System.GC.Collect()
            End Try
        Else
            Dim retornoMudar As Boolean = False

            Dim _AlterarValorKey_SysBo As New Key.BLL.AlterarValorKey_SysBo

            ' Val always uses '.' as decimal separator and stops at the first character it cannot
            ' use. So "12.5" gives 12.5, "1,5" gives 1 and an empty box gives 0, and that number's
            ' string form is what gets stored.
            Dim txt As String = CType(Val(txtDOIP.Text), String)

            retornoMudar = _AlterarValorKey_SysBo.AlterarValorKey_Sys(txt, CStr(603))

            If retornoMudar = False Then
                ' A failed update raises an exception that nothing in this handler catches.
                Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
            Else
                Dim _ObterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                ' Reloads the whole configuration table so dtConfigGeral, which is handed to the
                ' cancellation generator and the correction form, carries the new percentage.
                dtConfigGeral = _ObterValorChaveConfigBo.ObterDadosChave("", "")
                _ObterValorChaveConfigBo = Nothing

            End If

            _AlterarValorKey_SysBo = Nothing
            GC.Collect()

        End If

    End Sub

    ''' <summary>
    ''' Adds the typed document to the grid. A reference type at index 4 first forces cbotpDoc to
    ''' index 1, the same rule cboTpDocRef_SelectedIndexChanged applies. Focus then returns to
    ''' txtDocumento for the next entry.
    ''' </summary>
    Private Sub SolarUIButtonRodape7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SolarUIButtonRodape7.Click

        If cboTpDocRef.SelectedIndex = 4 Then
            cbotpDoc.SelectedIndex = 1
        End If

        AdicionaDocGrid()

        txtDocumento.Focus()

    End Sub

    Private Sub txtDocumento_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtDocumento.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Passes Nothing for sender and arguments; the click handler uses neither.
            SolarUIButtonRodape7_Click(Nothing, Nothing)
        End If

    End Sub


    Private Sub txtDoc_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtDoc.Leave

        ' Only in new or repeat mode, with btnNovo or btnRepetir tagged "sim", does leaving txtDoc
        ' touch the CT-e numerators, and only after a confirmation.
        If btnNovo.Tag = "sim" OrElse btnRepetir.Tag = "sim" Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Este processo irá manipular numeradores de CT-e ?", Solar.Core.MetroMessageBox.gIcons.interroga, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

            Select Case frmModalGlobal.DialogResult
                Case DialogResult.Yes

                ' Only an explicit No aborts; Yes or any other dialog result falls through to the
                ' numbering change.
                Case DialogResult.No
                    btnExcluir.Tag = "nao"
                    Me.Select()
                    Exit Sub

            End Select

            ' When VerificaSeoCTEjanaoFoiUsado returns True, the typed number is discarded and
            ' NovoCodigoCTe supplies one. Otherwise the numerators below the typed number are
            ' removed. AdicionarNumeradoresCTE is then called with 1000 and that number, but only
            ' if the removal succeeded.
            If VerificaSeoCTEjanaoFoiUsado() Then
                txtDoc.Text = "" : NovoCodigoCTe()
            Else
                ' Any failure in this block is swallowed by the empty Catch, leaving ultimaCTe
                ' unchanged because its assignment comes last.
                Try

                    _ExcluirUltimoNumeroCTEMenorQUEBo = New Vendas.BLL.ExcluirUltimoNumeroCTEMenorQUEBo

                    ' retorno is not declared in this method, so it refers to a member outside it,
                    ' not a local.
                    retorno = _ExcluirUltimoNumeroCTEMenorQUEBo.ExcluirUltimoNumeroCTEMenorQUE(CType(PegaNUmerodeumaString(txtDoc.Text.Trim), Integer))

                    If retorno = True Then
                        _AdicionarNumeradoresCTE = New Vendas.BLL.AdicionarNumeradoresCTEBo

                        retorno = _AdicionarNumeradoresCTE.AdicionarNumeradoresCTE(1000, CType(PegaNUmerodeumaString(txtDoc.Text.Trim), Integer))
                    End If

                    _ExcluirUltimoNumeroCTEMenorQUEBo = Nothing
                    _AdicionarNumeradoresCTE = Nothing

                    GC.Collect()
                    ultimaCTe = CType(PegaNUmerodeumaString(txtDoc.Text.Trim), Integer)
                Catch ex As Exception

                End Try
            End If

        End If

    End Sub

    ''' <summary>
    ''' Removes the chosen expeditor: both the cached rows in dtExpeditor and the code shown in
    ''' txtCExped.
    ''' </summary>
    Private Sub SolarUIButtonRodape8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SolarUIButtonRodape8.Click
        dtExpeditor.Clear()
        txtCExped.Text = ""
    End Sub

    ''' <summary>
    ''' Same as the expeditor button, for the receiver data and code.
    ''' </summary>
    Private Sub SolarUIButtonRodape9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SolarUIButtonRodape9.Click
        dtRecebedor.Clear()
        txtCReceb.Text = ""
    End Sub

   
    ''' <summary>
    ''' One-shot: the timer disables itself before printing, so each enable prints the file at
    ''' sCaminProt at most once, and only if it exists.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        If System.IO.File.Exists(sCaminProt) Then
            ImprimirDocumento(sCaminProt)
        End If

    End Sub

    ''' <summary>
    ''' Cancels the selected authorized CT-e. Steps run in this order: permission Permis04,
    ''' confirmation, justification, a check that nProt and achaveCte are set, then generation and
    ''' sending of the cancellation. Only on success do the status update and form reset follow.
    ''' </summary>
    Private Sub BtnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        ' Permission is read from the first row of permissaoUsuario; an empty table makes Rows(0)
        ' throw before any prompt.
        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", Solar.Core.MetroMessageBox.gIcons.aviso, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

            Exit Sub
        End If


        ' With sCaminProt cleared, Timer2 and btnCorrecao find no protocol file for this CT-e
        ' after a cancellation attempt.
        sCaminProt = ""

        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", Solar.Core.MetroMessageBox.gIcons.interroga, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

        Select Case frmModalGlobal.DialogResult
            Case DialogResult.Yes

            Case DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub

        End Select

        Try

            ' Closes any waiting window left open before showing a new one.
            Wait.BLL.Wait.Close()

            Global.CTe.Classes.ConfiguracaoServico.Instancia.VersaoLayout = Global.CTe.Classes.Servicos.Tipos.versao.versao200

            'Começa o processo de fazer o envio cancelamento do CT-e Autorizado
            Wait.BLL.Wait.Show("Aguarde!!!" & vbCrLf & "Gerando arquivo XML para Validação...")

            _FiscalCancelarCte = New Solar.Fiscal.GerarXML_CancelamentoCTe(executavelUninfe)
            ' dt_uninfeEmpresaSelecionada is set on the class itself, so the value is shared by
            ' every GerarXML_CancelamentoCTe instance.
            Solar.Fiscal.GerarXML_CancelamentoCTe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

            _FiscalCancelarCte.dtConfigGeral = dtConfigGeral
            _FiscalCancelarCte._pathApp = _pathApp

            _FiscalCancelarCte.executavelUninfe = executavelUninfe
            _FiscalCancelarCte.permissaoUsuario = permissaoUsuario
            _FiscalCancelarCte.usuario = usuario

            _FiscalCancelarCte.DadosEmpresaLogada = DadosEmpresaLogada
            _FiscalCancelarCte.LinhaConexao = LinhaConexao

            Dim xJust As String = "CANCELAMENTO SOLICITADO POR CONTA DE DADOS INCORRETOS QUE FORAM LANCADOS NESTE DOCUMENTO"

            ' The input box starts with a default justification; a blank answer keeps it.
            frmModalGlobalImput = New Solar.Core.MetroImputBox("Justificativa ", " Para o Cancelamento.", "", xJust)
                    frmModalGlobalImput.ShowDialog()

            If frmModalGlobalImput.Text.Trim <> "" Then
                xJust = frmModalGlobalImput.Text.Trim
            End If

            If nProt.Trim = "" OrElse achaveCte.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Você precisa escolher um CT-e.", "Sem escolher um CT-e Autorizado você não poderá prosseguir.", Solar.Core.MetroMessageBox.gIcons.aviso, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                ' Exiting inside Try still runs Finally, which closes the waiting window.
                Exit Sub
            End If

            _Cte = New Global.CTe.Classes.CTe

            ' With optZeus checked, the authorized XML must exist on disk at xmlPath and is loaded
            ' into _Cte; the other option passes a fresh, empty CTe object.
            Dim vUsarQuem As UsarQuem = UsarQuem.Zeus

            If optZeus.Checked = True Then
                vUsarQuem = UsarQuem.Zeus

                If System.IO.File.Exists(xmlPath) = False Then
                    Throw New Exception("Você precisa selecionar um CTE que tenha um arquivo em disco para cancelar utilizando o método Zeus." & vbCrLf & "Você ainda pode tentar pelo método Uninfe.")
                Else
                    _Cte = CarregarNFDeXML(_Cte, xmlPath)
                End If
            Else
                vUsarQuem = UsarQuem.Uninfe
            End If

            Dim blnretorno As Boolean = _FiscalCancelarCte.XML_CancelamentoCTe(achaveCte.Trim, nProt.Trim, xJust, vUsarQuem, _Cte)

            If blnretorno = False Then
                ' The generator's erroRetorno becomes the message shown by the Catch below.
                Throw New Exception(_FiscalCancelarCte.erroRetorno)
            End If

            ' Takes the nine characters starting at index 25 of the access key; a shorter key or
            ' non-numeric characters make this throw, and the Catch reports it.
            Dim IdSelecionado As Integer = CInt(achaveCte.Trim.Substring(25, 9))

            _AtualizarStatusCTe = New Vendas.BLL.AtualizarStatusCTeBo

            ' The status row is found through txtDoc, not the access key, and receives the
            ' returned reason and protocol. If this returns False, no message is shown and the
            ' form is not cleared.
            blnretorno = _AtualizarStatusCTe.AtualizarStatusCTe(_FiscalCancelarCte.xMotivo, _FiscalCancelarCte.nProt, "", txtDoc.Text.Trim)

            If blnretorno Then
                Wait.BLL.Wait.Close()
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", _FiscalCancelarCte.cStat & "-" & _FiscalCancelarCte.xMotivo, Solar.Core.MetroMessageBox.gIcons.ok, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                Relaciona()
                btnLimpar_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.gIcons.erro, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()


        Finally

            ' Always runs, so the waiting window is closed after the success message as well as
            ' after an error.
            _FiscalCancelarCte = Nothing
            Wait.BLL.Wait.Close()
            _Cte = Nothing
            GC.Collect()

        End Try

    End Sub

    ''' <summary>
    ''' Prints from xmlPath and leaves the button disabled afterwards.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImprimir.Click

        ImprimirDocumento(xmlPath)
        btnImprimir.Enabled = False

    End Sub


    ''' <summary>
    ''' Tooltip reminding that subcontracting CT-e's should be added ordered by issuer.
    ''' </summary>
    Private Sub PictureBox10_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.MouseHover


        Dim msgString As String = "Em Caso de estar fazendo CT-e's de SubContratação, LEIA COM ATENÇÃO." & vbCrLf

        msgString = msgString + "---------------------------------------------------" & vbCrLf
        msgString = msgString + "Adicionar os CT-e's Emitidos ordenando-os por Emitente" & vbCrLf
        msgString = msgString + "Respeitando esta Ordem, não terá problemas com Erros de Estrutura." & vbCrLf
        msgString = msgString + "---------------------------------------------------"

        ToolTip1.SetToolTip(PictureBox10, msgString)

    End Sub

    Private Sub cboTpDocRef_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTpDocRef.SelectedIndexChanged
        'O 5ª item da lista é o item CT-e. Que no Array começa com 0(zero)

        If cboTpDocRef.SelectedIndex = 4 Then
            cbotpDoc.SelectedIndex = 1
        End If


    End Sub

    ''' <summary>
    ''' Opens the correction-letter dialog for the selected CT-e, whose protocol file must exist at
    ''' sCaminProt. Context is copied onto the new form, and _Cte is handed over only when xmlPath
    ''' names an existing file.
    ''' </summary>
    Private Sub btnCorrecao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCorrecao.Click

        If System.IO.File.Exists(sCaminProt) = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Precisa selecionar um CT-e.", "Se sua intenção é fazer uma carta de correção de um CT-e, você precisa selecionar ele antes de clicar aqui.", Solar.Core.MetroMessageBox.gIcons.aviso, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

            Exit Sub
        End If

        Dim _frmCartaDeCorrecaoCte As New frmCartaDeCorrecaoCte

        'Passando as paradas que são estáticas mas não serão referentes a outra Empresa
        frmCartaDeCorrecaoCte.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

        _frmCartaDeCorrecaoCte.dtConfigGeral = dtConfigGeral
        _frmCartaDeCorrecaoCte._pathApp = _pathApp

        _frmCartaDeCorrecaoCte.executavelUninfe = executavelUninfe
        _frmCartaDeCorrecaoCte.permissaoUsuario = permissaoUsuario

        _frmCartaDeCorrecaoCte.usuario = usuario

        _frmCartaDeCorrecaoCte.DadosEmpresaLogada = DadosEmpresaLogada
        _frmCartaDeCorrecaoCte.LinhaConexao = LinhaConexao

        _frmCartaDeCorrecaoCte.sCaminProt = sCaminProt
        _frmCartaDeCorrecaoCte.sChave = achaveCte
        _frmCartaDeCorrecaoCte.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        _Cte = New Global.CTe.Classes.CTe

        If xmlPath.Trim <> "" Then
            If System.IO.File.Exists(xmlPath) Then
                _Cte = CarregarNFDeXML(_Cte, xmlPath)
                _frmCartaDeCorrecaoCte._Cte = _Cte
            End If
        End If

        _frmCartaDeCorrecaoCte.ShowDialog()

    End Sub

    Private Sub PictureBox7_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox7.MouseHover

        ' Builds the taker tooltip from the first row of dtTomador; nothing happens while the
        ' table is empty.
        If dtTomador.Rows.Count > 0 Then
            Dim msgString As String = "Dados do Tomador : " & txtCToma.Text & vbCrLf
            ' Shows CGC when it has text, else CPF; if reading CGC throws, for instance when the
            ' column is absent, CPF is used as well.
            Try
                If dtTomador.Rows(0).Item("CGC").ToString.Trim <> "" Then
                    msgString = msgString & dtTomador.Rows(0).Item("CGC").ToString() & vbCrLf
                Else
                    msgString = msgString & dtTomador.Rows(0).Item("CPF").ToString() & vbCrLf
                End If
            Catch ex As Exception
                msgString = msgString & dtTomador.Rows(0).Item("CPF").ToString() & vbCrLf
            End Try

            msgString += "---------------------------------------------------" & vbCrLf
            msgString = msgString & dtTomador.Rows(0).Item("End").ToString() & vbCrLf
            msgString = msgString & dtTomador.Rows(0).Item("Bair").ToString() & vbCrLf
            msgString = msgString & dtTomador.Rows(0).Item("Cid").ToString() & "-" & dtTomador.Rows(0).Item("UF").ToString() & vbCrLf
            msgString = msgString & dtTomador.Rows(0).Item("Fone1").ToString() & vbCrLf
            msgString += "---------------------------------------------------"

            ToolTip1.SetToolTip(PictureBox7, msgString)
        End If

    End Sub


    Private Sub txtTMedio_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTMedio.TextChanged

    End Sub

    Private Sub txtDoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoc.TextChanged

    End Sub

    Private Sub txtCFOP_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCFOP.TextChanged

    End Sub

    ''' <summary>
    ''' Custom title-bar buttons: this one minimizes, NsControlButton1 closes the form.
    ''' </summary>
    Private Sub NsControlButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub txtRNTRC_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtRNTRC.TextChanged

    End Sub
End Class
