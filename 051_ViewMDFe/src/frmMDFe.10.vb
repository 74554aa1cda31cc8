' Event handlers for an MDF-e form. They search vehicles by plate, reload the document list when
' dates, tabs or the search parameter change, and run a service status query through Zeus or
' Uninfe. They also highlight grid matches, switch environment and emission type with a log entry,
' and manage a list of CPF/CNPJ entries. The handlers share form-level state: dtConfigGeral, row 0
' of dt_uninfeEmpresaSelecionada, dtproprietario, usuario and _pathApp. Several handlers call
' other click handlers directly with Nothing as sender and args, so those targets must not read
' their parameters.
Imports Key.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Vendas.BLL
Imports Loguin.Entidades
Imports Key.LOG
Imports System.Data.OleDb
Imports System.Data
Imports System.Windows
Imports System.Drawing.Drawing2D
Imports Solar.Core
Imports View.Cadastros
Imports Cadastro.BLL
Imports Compras.BLL
Imports EmailUnidanfe.BLL
Imports MDFe.Utils
Imports MDFe.Classes
Imports DFe.Classes
Imports Solar.Fiscal

Partial Public Class frmMDFe
    Inherits System.Windows.Forms.Form

    '-------------------------------------From de Apoio é FRM que chama o From principal---------------------------

    '------------------------------Variáveis de Funcionamento

    '------------------Propriedades Publicas

    Private Sub txtplaca_KeyDown(sender As Object, e As KeyEventArgs) Handles txtplaca.KeyDown


        ' Only the Enter key acts. An empty plate opens the search form; otherwise the trimmed
        ' plate is passed to RelacionaVeiculosCliente with 0 as the first argument.
        If e.KeyCode = Keys.Enter Then

            Try

                If Me.txtplaca.Text.Trim = "" Then

                    ChamaFormPesquisaVeiculoPessoa()

                Else

                    RelacionaVeiculosCliente(0, Me.txtplaca.Text.Trim)

                End If


            Catch ex As Exception

                ' Any failure in the plate lookup is shown modally through the shared
                ' frmModalGlobal.
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                frmModalGlobal.ShowDialog()

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Leaving either date field reloads the list, so it follows the current date range whichever
    ''' field was edited last.
    ''' </summary>
    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave

        Relaciona()

    End Sub

    Private Sub dtInicio_Leave(sender As Object, e As EventArgs) Handles dtInicio.Leave

        Relaciona()

    End Sub

    Private Sub SolarUIButton2_Click(sender As Object, e As EventArgs) Handles SolarUIButton2.Click

        Try

            ' The threshold is the Dados value of the dtConfigGeral row keyed 61. With no such row
            ' it stays 0, so any text reloads. For example, with a threshold of 5, "123" does
            ' nothing, "12345" reloads, and empty text always reloads.
            Dim tamanhoCampo = 0

            Dim buscaTamanhoDoc = "CHAVE = 61"
            Dim dvTamanhoDoc As New DataView(dtConfigGeral)
            dvTamanhoDoc.RowFilter = buscaTamanhoDoc

            If dvTamanhoDoc.Count > 0 Then
                ' The Dados string is converted implicitly into tamanhoCampo, which is inferred as
                ' Integer from its initial 0.
                tamanhoCampo = dvTamanhoDoc.Item(0).Row.Item("Dados").ToString
            End If

            If Me.txtParametro.Text.Trim.Length >= tamanhoCampo OrElse Me.txtParametro.Text.Trim.Length = 0 Then

                Relaciona()

            End If
            ' Focus returns to the parameter box whether or not a reload happened.
            Me.txtParametro.Focus()


        Catch ex As ObterOperacoesInternasExceptions

            ' Only ObterOperacoesInternasExceptions is caught here. The message echoes the trimmed
            ' parameter so the user sees which value failed.
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Faturas", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & Me.txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6)
            frmModalGlobal.ShowDialog()

        End Try

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' The outer Try/Finally closes the wait dialog and releases _FiscalConsultaStatus even if
        ' showing the message box throws.
        Try

            Try

                Wait.BLL.Wait.Show("Aguarde!!!" + vbNewLine + "Iniciando sua Consulta...")

                _FiscalConsultaStatus = New GerarXMLConsultaStatusServicoMDFe


                ' dt_uninfeEmpresaSelecionada is assigned on the class itself, while the other
                ' values go to the new instance. All of them must be in place before GerarXML
                ' runs.
                GerarXMLConsultaStatusServicoMDFe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

                _FiscalConsultaStatus.dtConfigGeral = dtConfigGeral
                _FiscalConsultaStatus._pathApp = _pathApp
                _FiscalConsultaStatus.executavelUninfe = executavelUninfe
                _FiscalConsultaStatus.permissaoUsuario = permissaoUsuario
                _FiscalConsultaStatus.usuario = usuario
                _FiscalConsultaStatus.DadosEmpresaLogada = DadosEmpresaLogada
                _FiscalConsultaStatus.LinhaConexao = LinhaConexao

                ' The initial value is always overwritten: optZeus selects Zeus, and any other
                ' state selects Uninfe.
                Dim usardoqual = frmMDFe.UsarQuem.Zeus

                If Me.optZeus.Checked = True Then
                    usardoqual = UsarQuem.Zeus
                Else
                    usardoqual = UsarQuem.Uninfe
                End If

                ' Success needs both GerarXML returning True and cStat equal to 107. Any other
                ' result throws a bare Exception so the catch shows its message. On success,
                ' erroRetorno is shown as the confirmation text.
                If _FiscalConsultaStatus.GerarXML(usardoqual) AndAlso _FiscalConsultaStatus.cStat = 107 Then
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New MetroMessageBox("Tudo Certo.", _FiscalConsultaStatus.erroRetorno, 0)
                    frmModalGlobal.ShowDialog()

                Else
                    Throw New Exception
                End If

            Catch ex As Exception

                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()

            End Try
        Finally

            ' Closing the wait dialog again here covers paths where neither inner branch closed
            ' it.
            Wait.BLL.Wait.Close()

            _FiscalConsultaStatus = Nothing
            GC.Collect()
        End Try

    End Sub

    Private Sub txtBuscarNoResultado_TextChanged(sender As Object, e As EventArgs) Handles txtBuscanoResultado.TextChanged

        Try

            ' The same minimum-length rule as the search button applies, but here it runs on every
            ' keystroke. With a threshold of 0, empty text matches the first row, because every
            ' string contains "".
            Dim tamanhoCampo = 0

            Dim buscaTamanhoDoc = "CHAVE = 61"
            Dim dvTamanhoDoc As New DataView(dtConfigGeral)
            dvTamanhoDoc.RowFilter = buscaTamanhoDoc

            If dvTamanhoDoc.Count > 0 Then
                tamanhoCampo = dvTamanhoDoc.Item(0).Row.Item("Dados").ToString
            End If

            If Me.txtBuscanoResultado.Text.Trim.Length >= tamanhoCampo Then
                ' Selection is cleared and the grid reformatted before the new match is marked.
                Me.dgMDFe.ClearSelection()
                PFormataGridView()


                For i = 0 To Me.dgMDFe.Rows.Count - 1 Step 1

                    ' The guard tests column 1, but the comparison reads campoFiltroRetorno. If
                    ' that cell is Nothing, ToString throws and the empty Catch quietly ends the
                    ' search.
                    If Not Me.dgMDFe.Rows(i).Cells(1).Value Is Nothing Then

                        ' Matching is case-insensitive, so "abc" matches "XABCY". Only the first
                        ' match is selected, scrolled into view and painted orange on white; Exit
                        ' For stops the loop.
                        If (Me.dgMDFe.Rows(i).Cells(campoFiltroRetorno).Value.ToString.ToUpper.Contains(Me.txtBuscanoResultado.Text.Trim.ToUpper)) Then

                            Me.dgMDFe.Rows(i).Selected = True
                            Me.dgMDFe.FirstDisplayedScrollingRowIndex = i
                            Me.dgMDFe.Rows(i).Cells(campoFiltroRetorno).Style.BackColor = Color.Orange
                            Me.dgMDFe.Rows(i).Cells(campoFiltroRetorno).Style.ForeColor = Color.White

                            Exit For

                        End If

                    End If


                Next

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub tabMDFe_Click(sender As Object, e As EventArgs) Handles tabMDFe.Click

        ' Tab index 2 loads NaoEncerrados and index 0 reloads Relaciona; other tabs trigger
        ' nothing.
        If tabMDFe.SelectedIndex = 2 Then

            NaoEncerrados()

        ElseIf tabMDFe.SelectedIndex = 0 Then

            Relaciona()

        End If

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click

        Me.Close()

    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click

        Me.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click

        ' Prints whatever path is currently held in the form-level xmlPath.
        ImprimirDocumento(xmlPath)

    End Sub

    Private Sub optChave_Click(sender As Object, e As EventArgs) Handles optChave.Click

        ' Selecting all the text lets the next keystroke replace the old parameter after the
        ' search mode changes.
        Me.txtParametro.Focus()
        Me.txtParametro.SelectAll()

    End Sub

    Private Sub optDoc_Click(sender As Object, e As EventArgs) Handles optDoc.Click

        Me.txtParametro.Focus()
        Me.txtParametro.SelectAll()

    End Sub

    ''' <summary>
    ''' The label text is the state. "Homologação" switches to production ("1") and "Produção"
    ''' switches to homologation ("2"); text with neither word changes nothing. AmbienteCodigo is
    ''' written into row 0 of the same table that the status query receives.
    ''' </summary>
    Private Sub lblAmbiente_DoubleClick(sender As Object, e As EventArgs) Handles lblAmbiente.DoubleClick

        If Me.lblAmbiente.Text.Trim.Contains("Homologação") Then

            Me.lblAmbiente.Text = "Ambiente:  1-Produção"

            dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo") = "1"

            _log = New KeyLog

            ' The log header joins user code, user name and the prepared short date. The message
            ' holds the action, code-name, Windows user and a general timestamp separated by
            ' pipes, and is written under _pathApp\LOG\.
            Dim msgHead = usuario.CUsuario & " - " & usuario.NUsuario & " - " & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
            msgLog = "Alterou modo de Transmissão para Produção. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
            ''LOG MEU
            _log.Log(_pathApp & "\LOG\", msgLog, msgHead)
            _log = Nothing
            GC.Collect()

        ElseIf Me.lblAmbiente.Text.Trim.Contains("Produção") Then

            Me.lblAmbiente.Text = "Ambiente:  2-Homologação"

            dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo") = "2"

            _log = New KeyLog

            Dim msgHead = usuario.CUsuario & " - " & usuario.NUsuario & " - " & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
            msgLog = "Alterou modo de Transmissão para Homologação. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
            ''LOG MEU
            _log.Log(_pathApp & "\LOG\", msgLog, msgHead)
            _log = Nothing
            GC.Collect()


        End If

    End Sub

    Private Sub SolarUIButtonRodape5_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape5.Click
        ' The fixed size is overwritten: the panel ends at half the form's size, offset a quarter
        ' from each edge, which centres it. For a 1200x800 form that gives 600x400 at left 300,
        ' top 200. The Double results are rounded when assigned to Integer properties; 1001/2/2 =
        ' 250.25 becomes 250.
        Me.pnZoon.Size = New System.Drawing.Size(883, 584)
        Me.pnZoon.Left = Me.Width / 2 / 2
        Me.pnZoon.Top = Me.Height / 2 / 2
        Me.pnZoon.Height = Me.Height / 2
        Me.pnZoon.Width = Me.Width / 2
        Me.pnZoon.Left = Me.Width / 2 / 2
        Me.pnZoon.Top = Me.Height / 2 / 2
        Me.pnZoon.Height = Me.Height / 2
        Me.pnZoon.Width = Me.Width / 2
        Me.pnZoon.Visible = True
    End Sub

    Private Sub SolarUIButtonRodape4_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape4.Click
        ' Hides the zoom panel again.
        Me.pnZoon.Visible = False
    End Sub

    Private Sub txtRNTRC_Prop_Enter(sender As Object, e As EventArgs) Handles txtRNTRC_Prop.Enter
        Try
            ' When the emitter CNPJ equals the CGC in dtproprietario row 0, the owner RNTRC is
            ' copied from the main RNTRC field. An empty table throws, and the exception is
            ' ignored.
            If Me.txtCNpjEmit.Text.Trim = dtproprietario.Rows(0)("CGC").ToString.Trim Then
                Me.txtRNTRC_Prop.Text = Me.txtRNTRC.Text
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SolarUIButtonRodape6_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape6.Click
        Try
            ' The text is normalised through PegaNUmerodeumaString before validation. A length of
            ' 14 is checked as a CNPJ and any other length as a CPF. An invalid value shows a
            ' message and returns without adding anything.
            Me.txtCpf_CnpjCS.Text = ExtencaoSolar.PegaNUmerodeumaString(Me.txtCpf_CnpjCS.Text.Trim)

            Dim vDoc As String = Me.txtCpf_CnpjCS.Text.Trim

            If vDoc.Length = 14 Then

                If Not ExtencaoSolar.ValidaCNPJ(vDoc) Then
                    frmModalGlobal = New MetroMessageBox("Dados inválidos.", "CNPJ Informado inválido.", 2)
                    frmModalGlobal.ShowDialog()
                    Return
                End If

            Else

                If Not ExtencaoSolar.validaCPF(vDoc) Then
                    frmModalGlobal = New MetroMessageBox("Dados inválidos.", "CPF Informado inválido.", 2)
                    frmModalGlobal.ShowDialog()
                    Return
                End If

            End If

            ' The value is added only if it is not already in the combo's items, so duplicates are
            ' never stored.
            If Not Me.txtCpf_CnpjCS.Items.Contains(Me.txtCpf_CnpjCS.Text.Trim) Then
                Me.txtCpf_CnpjCS.Items.Add(Me.txtCpf_CnpjCS.Text.Trim)
                Me.txtCpf_CnpjCS.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SolarUIButtonRodape7_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape7.Click
        Try
            If Not Me.txtCpf_CnpjCS.Text.Trim = "" Then
                Me.txtCpf_CnpjCS.Items.Remove(Me.txtCpf_CnpjCS.Text.Trim)
                Me.txtCpf_CnpjCS.Focus()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtCpf_CnpjCS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCpf_CnpjCS.KeyPress
        Const BACKSPACE_KEY_VALUE As Short = 8
        Const ENTER_KEY_VALUE As Short = 13
        Const SPACE_KEY_VALUE As Short = 32

        Dim KeyAscii As Short = 0

        ' Only digits, Backspace, Enter and Space get through; anything else, such as "a", is
        ' suppressed by setting Handled. Enter also runs the add handler, so pressing Enter both
        ' keeps the key and adds the typed document.
        KeyAscii = CShort(Asc(e.KeyChar))

        'Organize teclas de controle frequentemente usadas com o inteligência
        'primeiro para maior velocidade:

        If KeyAscii = BACKSPACE_KEY_VALUE Or KeyAscii = ENTER_KEY_VALUE Or KeyAscii = SPACE_KEY_VALUE Then
            GoTo PassUp


        ElseIf InStr("1234567890", Chr(KeyAscii)) = 0 Then
            e.Handled = True
        End If

        'Leva a cabo o KeyAscii (passagem) de serviço

    PassUp:

        If KeyAscii = ENTER_KEY_VALUE Then
            SolarUIButtonRodape6_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub txtRNTRC_Prop_TextChanged(sender As Object, e As EventArgs) Handles txtRNTRC_Prop.TextChanged

    End Sub

    Private Sub lblTipoEmissao_DoubleClick(sender As Object, e As EventArgs) Handles lblTipoEmissao.DoubleClick


        ' Toggles between normal ("1") and SCAN ("3") emission by label text. Label28 and
        ' lblTipoEmissao are updated together, tpEmis is written into row 0 of
        ' dt_uninfeEmpresaSelecionada, and each switch is logged like the environment toggle.
        If Me.lblTipoEmissao.Text.Trim.Contains("1-Normal") Then

            Me.Label28.Text = "Emissão: 3-Contingência SCAN"
            Me.lblTipoEmissao.Text = "Emissão: 3-Contingência SCAN"

            dt_uninfeEmpresaSelecionada.Rows(0).Item("tpEmis") = "3"

            _log = New KeyLog

            Dim msgHead = usuario.CUsuario & " - " & usuario.NUsuario & " - " & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
            msgLog = "Alterou TIPO de Transmissão para SCAN. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
            ''LOG MEU
            _log.Log(_pathApp & "\LOG\", msgLog, msgHead)
            _log = Nothing
            GC.Collect()

        ElseIf Me.lblTipoEmissao.Text.Trim.Contains("SCAN") Then

            Me.Label28.Text = "Emissão: 1-Normal"
            Me.lblTipoEmissao.Text = "Emissão: 1-Normal"

            dt_uninfeEmpresaSelecionada.Rows(0).Item("tpEmis") = "1"

            _log = New KeyLog

            Dim msgHead = usuario.CUsuario & " - " & usuario.NUsuario & " - " & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString, True, True)
            msgLog = "Alterou TIPO de Transmissão para NORMAL. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)
            ''LOG MEU
            _log.Log(_pathApp & "\LOG\", msgLog, msgHead)
            _log = Nothing
            GC.Collect()

        End If


    End Sub

    Private Sub txtRNTRC_Prop_Leave(sender As Object, e As EventArgs) Handles txtRNTRC_Prop.Leave

        ' Any non-empty owner RNTRC sets cbotpProp to index 3; clearing the field leaves the
        ' selection unchanged.
        If Not Me.txtRNTRC_Prop.Text.Trim = "" Then
            Me.cbotpProp.SelectedIndex = 3
        End If

    End Sub

    Private Sub cborespSeg_Leave(sender As Object, e As EventArgs) Handles cborespSeg.Leave

        ' Index 1 fills the insurance CPF/CNPJ with the logged company's CGC.
        If Me.cborespSeg.SelectedIndex = 1 Then
            '' Proprietário
            Me.txtCNPJ_CPF_Seguro.Text = DadosEmpresaLogada.CGC

        ElseIf Me.cborespSeg.SelectedIndex = 1 Then

            Me.txtCpf_CnpjCS.Text = Me.txtCpf_CnpjCS.Text
            ''TRANSPORTADORA

        End If

    End Sub

    Private Sub txtRNTRC_TextChanged(sender As Object, e As EventArgs) Handles txtRNTRC.TextChanged

    End Sub


    Private Sub txtCpf_CnpjCS_Leave(sender As Object, e As EventArgs) Handles txtCpf_CnpjCS.Leave
        ' Leaving the field with text while the list is still empty auto-adds the entry, so a
        ' single typed document is not lost. Once the list has entries, leaving adds nothing.
        If Not Me.txtCpf_CnpjCS.Text.Trim = "" Then
            If Me.txtCpf_CnpjCS.Items.Count = 0 Then
                SolarUIButtonRodape6_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub txtDocumentoDescarrega_TextChanged(sender As Object, e As EventArgs) Handles txtDocumentoDescarrega.TextChanged

    End Sub

    Private Sub Label18_MouseHover(sender As Object, e As EventArgs) Handles Label18.MouseHover
        Try

            ' Hovering shows the owner name from NClifor in dtproprietario row 0. An empty table,
            ' or any error, restores the default caption.
            If dtproprietario.Rows.Count > 0 Then

                Me.Label18.Text = dtproprietario.Rows(0).Item("NClifor").ToString.Trim

            Else

                Me.Label18.Text = "Dados do Proprietário"

            End If

        Catch ex As Exception

            Me.Label18.Text = "Dados do Proprietário"

        End Try
    End Sub

    Private Sub txtxMunIni_TextChanged(sender As Object, e As EventArgs) Handles txtxMunIni.TextChanged

    End Sub

    Private Sub txtDocumentoDescarrega_Leave(sender As Object, e As EventArgs) Handles txtDocumentoDescarrega.Leave
        ' Leaving the unloading-document field with text while the unloading grid is empty adds it
        ' through btnAddMD_Click.
        If Me.gridMDescarrega.Rows.Count = 0 Then

            If Not Me.txtDocumentoDescarrega.Text.Trim = "" Then
                btnAddMD_Click(Nothing, Nothing)
            End If


        End If
    End Sub

    Private Sub txtDocumentoDescarrega_Enter(sender As Object, e As EventArgs) Handles txtDocumentoDescarrega.Enter
        ' Entering this field while the loading grid is empty and a start municipality is typed
        ' adds the loading entry first through btnAddMC_Click.
        If Me.gridMCarrega.Rows.Count = 0 Then

            If Not Me.txtxMunIni.Text.Trim = "" Then
                btnAddMC_Click(Nothing, Nothing)
            End If

        End If
    End Sub

    Private Sub dgMDFe_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgMDFe.CellContentClick

    End Sub

    Private Sub txtCMoto_Enter(sender As Object, e As EventArgs) Handles txtCMoto.Enter

        ' Same auto-add of the pending loading municipality as when entering the
        ' unloading-document field, so moving on to the driver does not drop it.
        If Me.gridMCarrega.Rows.Count = 0 Then

            If Not Me.txtxMunIni.Text.Trim = "" Then
                btnAddMC_Click(Nothing, Nothing)
            End If

        End If

    End Sub

End Class
