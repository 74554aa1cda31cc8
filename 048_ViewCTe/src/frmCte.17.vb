' Event handlers on the CT-e form that save user choices as numbered configuration keys and run
' two fiscal actions: building a CT-e access key and issuing a disagreement event. The key-editing
' handlers each write one value through AlterarValorKey_SysBo or IncluirKey_SysBo. They then
' reload the shared dtConfigGeral table so later code reads the new value, and most also update a
' matching form field. The two fiscal actions collect input through modal input boxes, call the
' fiscal libraries and report through MetroMessageBox dialogs. Form state such as dv,
' dt_uninfeEmpresaSelecionada, permissaoUsuario and DadosEmpresaLogada is read directly, so it
' must already be loaded when these handlers fire.
Imports System.Xml
Imports System.Windows.Forms.MessageBox
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports DFe.Classes
Imports DFe.Classes.Entidades
Imports DFe.Classes.Flags
Imports DFe.Utils
Partial Public Class frmCte
    Inherits System.Windows.Forms.Form

#Region "Declarações"

    Public Enum UsarQuem
        Uninfe = 0
        Zeus = 1
    End Enum

#End Region

#Region "Funções Uteis do Sistema"

    Private Sub chkSinc_Click(sender As Object, e As EventArgs) Handles chkSinc.Click
        ' Stores key 646 as "1" when the box is checked and "2" otherwise.
        Dim altVal = New Key.BLL.AlterarValorKey_SysBo
        Dim retorno As Boolean = altVal.AlterarValorKey_Sys(If(chkSinc.Checked = True, "1", "2"), 646)
        ' The exception is thrown before the reload, so on failure dtConfigGeral keeps its
        ' previous contents.
        If retorno = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        Dim atualizaVarConf As New Key.BLL.ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        ' Re-reads the configuration so code that reads dtConfigGeral sees the value just written
        ' without restarting the form.
        dtConfigGeral = atualizaVarConf.ObterDadosChave("", "")

        atualizaVarConf = Nothing
        altVal = Nothing
        GC.Collect()
    End Sub

    Private Sub optValorFrete_CheckedChanged(sender As Object, e As EventArgs) Handles optValorFrete.CheckedChanged

    End Sub

    Private Sub txtxObs_TextChanged(sender As Object, e As EventArgs) Handles txtxObs.TextChanged


    End Sub

    Private Sub tabCTe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabCTe.SelectedIndexChanged

        ' Returning to the first tab runs VerificaDadosDataGrid again, so the grid is re-checked
        ' after edits made on the other tabs.
        If tabCTe.SelectedIndex = 0 Then
            VerificaDadosDataGrid()
        End If

    End Sub

    Private Sub txtCST_TextChanged(sender As Object, e As EventArgs) Handles txtCST.TextChanged

    End Sub

    Private Sub txtxObs_KeyDown(sender As Object, e As KeyEventArgs) Handles txtxObs.KeyDown
        If e.KeyCode = Keys.Enter Then

            'verifica se a chave da observação padrão ja existe
            filtro = "CHAVE = 651"
            ' The filter stays applied to the shared dv after this handler returns, so later
            ' readers of dv see only key 651 until they reset RowFilter.
            dv.RowFilter = (filtro)

            ' Key 651 is created only when no row exists yet; once it exists, pressing Enter does
            ' nothing here.
            If dv.Count = 0 Then

                Try
                    If txtxObs.Text.Trim <> "" Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja que esta observação seja definida como padrão ?", Solar.Core.Tipo.Pergunta)
                        frmModalGlobal.ShowDialog()
                        Dim result As DialogResult = frmModalGlobal.DialogResult
                        If result = DialogResult.Yes Then
                            ' If the user answers No, obsPadraoCte keeps whatever value it already
                            ' had, and that value is what gets inserted below.
                            obsPadraoCte = txtxObs.Text.Trim
                        End If
                    Else
                        obsPadraoCte = ""
                    End If
                    _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo()
                    ' The insert runs whichever way the dialog was answered, including for an
                    ' empty text, which stores an empty value.
                    Dim blResult As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(651, "OBSERVAÇÃO PADRÃO CTE", obsPadraoCte, False)
                    If blResult = False Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 651", "OBSERVAÇÃO PADRÃO CTE" & vbNewLine & "INCLUA MANUALMENTE.", Solar.Core.Tipo.Alerta)
                        frmModalGlobal.ShowDialog()
                    End If
                Catch ex As Key.BLL.IncluirKey_SysExceptions
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.Tipo.Erro)
                    frmModalGlobal.ShowDialog()
                Finally
                    _IncluirKey_SysBo = Nothing
                    GC.Collect()
                End Try
                ' Runs after the Try block on every path through it, so the field ends up holding
                ' the current text. Example: "ABC" in the box becomes "ABC ABC".
                obsPadraoCte = txtxObs.Text.Trim
                txtxObs.Text += " " & obsPadraoCte
            End If
        End If
    End Sub

    Private Sub txtCST_DoubleClick(sender As Object, e As EventArgs) Handles txtCST.DoubleClick
        ' Val stops at the first non-numeric character, so "60 - ICMS" gives 60 and passes, while
        ' a blank or "000" gives 0 and nothing is saved.
        If Val(ExtencaoSolar.Left(txtCST.Text, 5)) > 0 Then

            Dim altVal = New Key.BLL.AlterarValorKey_SysBo
            ' Key 601 receives the numeric value of the whole text, not only its first five
            ' characters.
            Dim retorno As Boolean = altVal.AlterarValorKey_Sys(Val(txtCST.Text), 601)
            If retorno = False Then
                Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
            End If

            Dim atualizaVarConf As New Key.BLL.ObterValorChaveConfigBo
            dtConfigGeral = New DataTable
            dtConfigGeral = atualizaVarConf.ObterDadosChave("", "")

            atualizaVarConf = Nothing
            altVal = Nothing
            GC.Collect()

            ' Updated only after the key write succeeded, so the field and the stored key stay in
            ' step.
            intCstPadrao = Val(txtCST.Text)

        End If
    End Sub

    Private Sub txtCFOP_DoubleClick(sender As Object, e As EventArgs) Handles txtCFOP.DoubleClick
        If Val(ExtencaoSolar.Left(txtCFOP.Text, 5)) > 0 Then

            Dim altVal As New Key.BLL.AlterarValorKey_SysBo
            ' The same pattern as the CST handler, stored under key 602 and mirrored into
            ' intCFOPPadrao.
            Dim retorno As Boolean = altVal.AlterarValorKey_Sys(Val(txtCFOP.Text), 602)
            If retorno = False Then
                Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
            End If

            Dim atualizaVarConf As New Key.BLL.ObterValorChaveConfigBo
            dtConfigGeral = New DataTable
            dtConfigGeral = atualizaVarConf.ObterDadosChave("", "")

            atualizaVarConf = Nothing
            altVal = Nothing
            GC.Collect()
            intCFOPPadrao = Val(txtCFOP.Text)
        End If
    End Sub

    Private Sub btnImportarNFe_Click(sender As Object, e As EventArgs) Handles btnImportarNFe.Click
        ImportarXML()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' The company's state is converted to the Estado value the key builder expects.
            Dim sUF As Estado = ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF)
            Dim numero As String = ""
            Dim dtEmis As Date = Nothing

            frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o Número ", "do CT-e.")
            frmModalGlobalImput.ShowDialog()
            ' If the box is left blank, numero stays empty and the key is still built with an
            ' empty number.
            If frmModalGlobalImput.Text.Trim <> "" Then
                numero = frmModalGlobalImput.Text.Trim
                If numero.Trim = "" Then
                    Exit Sub
                End If
            End If

            frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe a Data de Emissão ", "do CT-e.", "", FormatDateTime(Date.Now, DateFormat.ShortDate))
            frmModalGlobalImput.ShowDialog()
            If frmModalGlobalImput.Text.Trim <> "" Then
                ' CDate throws on text that is not a date. The Catch below rethrows it with a
                ' key-generation prefix. A blank entry leaves dtEmis at the default Date value.
                dtEmis = CDate(FormatDateTime(CDate(frmModalGlobalImput.Text.Trim), DateFormat.ShortDate))
                If IsDate(dtEmis) = False Then
                    Exit Sub
                End If
            End If

            Dim modelo As ModeloDocumento = ModeloDocumento.CTe

            ' tpEmis is read from the first row of the selected company's table; a stored 3 is
            ' passed on as 7, and other values are passed through unchanged.
            Dim tpEmissao As Integer = dt_uninfeEmpresaSelecionada.Rows(0).Item("tpEmis").ToString()

            If tpEmissao.ToString() = "3" Then
                tpEmissao = 7
            End If

            ' numero is passed both as the document number and as the final argument of
            ' ObterChave.
            Dim retorno As Object = ChaveFiscal.ObterChave(sUF, dtEmis, DadosEmpresaLogada.CGC.ToString(), modelo, txtSerie.Text.Trim(), numero, tpEmissao, numero)
            If retorno.chave.ToString().Trim <> "" Then
                ' The key goes to the clipboard only when the returned chave is non-blank;
                ' otherwise the handler ends silently.
                Clipboard.SetText(retorno.chave.ToString().Trim())
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Chave CT-e CRIADA e COPIADA EM CTRL+C (memória) com Sucesso." & vbNewLine & "Use as teclas CTRL+V para colar a chave onde desejar.", Solar.Core.Tipo.Sucesso)
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception
            Throw New Exception("Erro em gerar a chave do CT-e" & vbNewLine & ex.Message)
        End Try

    End Sub


    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Only users whose first permission row has Permis04 set may issue the disagreement event.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", Solar.Core.Tipo.Alerta)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        sCaminProt = ""

        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Gerar este Desacordo ?", Solar.Core.Tipo.Pergunta)
        frmModalGlobal.ShowDialog()
        Dim result As DialogResult = frmModalGlobal.DialogResult

        ' Only an explicit No aborts; any other dialog result proceeds.
        If result = DialogResult.No Then
            btnExcluir.Tag = "nao"
            Me.Select()
            Exit Sub
        End If

        Try
            Wait.BLL.Wait.Close()
            ' Sets the CT-e layout to version 3.00 on the shared service configuration before any
            ' XML is built.
            Global.CTe.Classes.ConfiguracaoServico.Instancia.VersaoLayout = Global.CTe.Classes.Servicos.Tipos.versao.ve300
            Wait.BLL.Wait.Show("Aguarde!!!" & vbNewLine & "Gerando arquivo XML para Validação...")

            _FiscalDersacordoCte = New Solar.Fiscal.GerarXML_Desacordo(executavelUninfe)
            ' Assigned through the class name, so this table is shared and not per instance.
            Solar.Fiscal.GerarXML_Desacordo.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            _FiscalDersacordoCte.dtConfigGeral = dtConfigGeral
            _FiscalDersacordoCte._pathApp = _pathApp
            _FiscalDersacordoCte.executavelUninfe = executavelUninfe
            _FiscalDersacordoCte.permissaoUsuario = permissaoUsuario
            _FiscalDersacordoCte.usuario = usuario
            _FiscalDersacordoCte.DadosEmpresaLogada = DadosEmpresaLogada
            _FiscalDersacordoCte.LinhaConexao = LinhaConexao

            Dim numero As String = ""
            frmModalGlobalImput = New Solar.Core.MetroImputBox("Chave  ", " do CT-e.")
            frmModalGlobalImput.ShowDialog()
            If frmModalGlobalImput.Text.Trim <> "" Then
                numero = frmModalGlobalImput.Text.Trim
            End If

            ' Leaving the key blank exits inside the Try, so the Finally block still closes the
            ' wait window and clears references.
            If numero.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Você precisa informar uma chave de CT-e válida.", "Sem informar um CT-e Autorizado você não poderá prosseguir.", Solar.Core.Tipo.Alerta)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            ' Sends the typed key with a fixed justification text for the disagreement.
            Dim blResult As Boolean = _FiscalDersacordoCte.XML_Desacordo(numero.Trim, "CTe emitido com dados incorretos")
            If blResult = False Then
                Throw New Exception(_FiscalCancelarCte.erroRetorno)
            Else
                ' In the 44-digit access key, characters 26 to 34 hold the 9-digit document
                ' number, after the state, year-month, CNPJ, model and series fields.
                Dim selNota = CInt(achaveCte.Trim.Substring(25, 9))

                _AtualizarStatusCTe = New AtualizarStatusCTeBo
                ' The status row to update is chosen by the document number in txtDoc, not by the
                ' key that was typed.
                blResult = _AtualizarStatusCTe.AtualizarStatusCTe(_FiscalCancelarCte.xMotivo, _FiscalCancelarCte.nProt, "", txtDoc.Text.Trim)
                If blResult = True Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", _FiscalCancelarCte.cStat & "-" & _FiscalCancelarCte.xMotivo, Solar.Core.Tipo.Sucesso)
                    frmModalGlobal.ShowDialog()
                    ' Relaciona refreshes the list before btnLimpar_Click resets the form fields.
                    Relaciona()
                    btnLimpar_Click(Nothing, Nothing)
                End If
            End If
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.Tipo.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            ' Clears the fiscal objects and closes the wait window on every path, including the
            ' early exit for a blank key.
            _FiscalCancelarCte = Nothing
            Wait.BLL.Wait.Close()
            _Cte = Nothing
            GC.Collect()
        End Try

    End Sub

    Private Sub txtxObs_DoubleClick(sender As Object, e As EventArgs) Handles txtxObs.DoubleClick
        ' A blank observation is never written to key 651.
        If Trim(txtxObs.Text) = "" Then
            Exit Sub
        End If

        Dim altVal = New Key.BLL.AlterarValorKey_SysBo
        ' Overwrites an existing key 651. The Enter handler is the one that creates the key when
        ' it is missing.
        Dim retorno As Boolean = altVal.AlterarValorKey_Sys(txtxObs.Text.Trim, "651")
        If retorno = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        Dim atualizaVarConf As New Key.BLL.ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = atualizaVarConf.ObterDadosChave("", "")

        atualizaVarConf = Nothing
        altVal = Nothing
        GC.Collect()

        ' Called after dtConfigGeral is reloaded, so it reads the observation just saved.
        ObsApoliceeOutras()
    End Sub

#End Region

#Region "Declaração de Variáveis"

#End Region

End Class
