' Handles the events of a person-registration form. Tab changes move focus to the first field of
' the chosen tab or enable timers. Two code fields (internal operation and payment form) read a
' numeric prefix from their text and either load that record or open a search form. Several
' actions are gated by boolean flags in the first row of permissaoUsuario. The name and trade-name
' boxes start a lookup once a minimum length, read from dtConfigGeral, is reached. Labels S1 and
' S2 act as a two-button switch for tabControl1 and share the flags S1ck and S2ck.
Imports System.Text
Imports System.Net.Mail


Imports System.Text.RegularExpressions 'As funções da Regex estão nesse namespace


Imports Solar.Core.SolarDown
Imports NFe.Classes.Informacoes
Imports NFe.Classes

Imports Loguin.Entidades
Imports Key.Entidades
Imports System.IO.Path
Imports Solar.Fiscal.Utilidades
Imports ns1 = Solar.Fiscal
Imports ns2 = Solar.Fiscal.Utilidades
Imports System.Threading
Imports VIew.Cadastros.frmPessoas.Conversoes
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPessoas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index 0 only enables timer tmAT. The other indexes focus the first field of that tab and
    ''' select its text, so typing replaces the old value.
    ''' </summary>
    Private Sub tabControlCad_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tabControlCad.SelectedIndexChanged
        Select Case Me.tabControlCad.SelectedIndex
            Case 0
                Me.tmAT.Enabled = True
            Case 1
                Me.tabOutrasCli.SelectedIndex = 0
                Me.txtEndCob.Focus() : Me.txtEndCob.SelectAll()
            Case 2
                Me.txtPai.Focus() : Me.txtPai.SelectAll()
                Try
                    ' The DEnt column of dtCliente's first row is copied into the picker only when
                    ' IsDate accepts it. If the table is empty, Rows(0) throws, the empty Catch
                    ' swallows the error, and the picker keeps its current value.
                    If IsDate(dtCliente.Rows(0)("DEnt")) Then
                        ' The short-date string returned by FormatDateTime is converted back to a
                        ' Date when it is assigned to Value, so only the date part reaches the
                        ' picker.
                        Me.dtDEnt.Value = FormatDateTime(dtCliente.Rows(0)("DEnt").ToString.Trim, DateFormat.ShortDate)
                        Me.dtDEnt.Refresh()
                    End If
                Catch ex As Exception

                End Try
            Case 3
                Me.txtMarca.Focus() : Me.txtMarca.SelectAll()

        End Select

    End Sub

    ''' <summary>
    ''' Whether txtAluguel accepts typing is decided again on every key press from cboCasaF. Only
    ''' the exact trimmed text "SIM" allows it.
    ''' </summary>
    Private Sub txtAluguel_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtAluguel.KeyPress
        If Me.cboCasaF.Text.Trim = "SIM" Then
            Me.txtAluguel.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Permitido
        Else
            Me.txtAluguel.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoPermitido
        End If
    End Sub

    ''' <summary>
    ''' On Enter, the code is the first five characters of the trimmed text, passed through Val. For
    ''' example, "00012 - VENDA" gives Left "00012", which becomes 12, so DadosDoCoiPadrao(12) runs.
    ''' Text starting with letters gives 0.
    ''' </summary>
    Private Sub txtCCOIPadrao_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCCOIPadrao.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim CCOIPadrao As Integer = 0

            If Me.txtCCOIPadrao.Text.Trim <> "" Then

                Try
                    If (Val(ExtencaoSolar.Left(Me.txtCCOIPadrao.Text.Trim, 5))) > 0 Then
                        CCOIPadrao = (Val(ExtencaoSolar.Left(Me.txtCCOIPadrao.Text.Trim, 5)))
                        DadosDoCoiPadrao(CCOIPadrao)
                        ' After the operation data loads, the click handler of whichever button is
                        ' tagged "sim" (btnNovo first, then btnEditar) runs again to reapply that
                        ' mode.
                        If btnNovo.Tag = "sim" Then
                            btnNovo_Click(Nothing, Nothing)
                        ElseIf btnEditar.Tag = "sim" Then
                            btnEditar_Click(Nothing, Nothing)
                        End If
                    Else
                        If (Val(ExtencaoSolar.Left(Me.txtCCOIPadrao.Text.Trim, 5))) > 0 Then

                            ChamaFormPesquisaCOI()
                        Else
                            ' This alert is reached when the prefix evaluates to 0 or less. For
                            ' example, "VENDA" gives Val 0.
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Operação Interna.", Solar.Core.SolarStyle.MessageBoxIcon.Alerta)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If

                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.SolarStyle.MessageBoxIcon.Error)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' Pressing Enter on an empty field goes straight to the search form instead of
                ' showing an alert.
                ChamaFormPesquisaCOI()
            End If


        End If
    End Sub

    ''' <summary>
    ''' On leaving, non-empty text whose five-character prefix is not a positive number opens the
    ''' operation search. Empty text or a valid code leaves the field without any action.
    ''' </summary>
    Private Sub txtCCOIPadrao_Leave(sender As Object, e As System.EventArgs) Handles txtCCOIPadrao.Leave
        If Me.txtCCOIPadrao.Text.Trim <> "" Then

            Try

                If (Val(ExtencaoSolar.Left(Me.txtCCOIPadrao.Text.Trim, 5))) <= 0 Then
                    If Me.txtCCOIPadrao.Text.Trim <> "" Then
                        ChamaFormPesquisaCOI()

                    End If

                End If

            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.SolarStyle.MessageBoxIcon.Error)
                frmModalGlobal.ShowDialog()
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Works like txtCCOIPadrao_Leave, but for the payment-form field and its search form.
    ''' </summary>
    Private Sub txtParc_Leave(sender As System.Object, e As System.EventArgs) Handles txtParc.Leave
        If Me.txtParc.Text.Trim <> "" Then

            Try
                If (Val(ExtencaoSolar.Left(Me.txtParc.Text.Trim, 5))) <= 0 Then
                    If Me.txtParc.Text.Trim <> "" Then
                        ChamaFormPesquisaParc()

                    End If

                End If
            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.SolarStyle.MessageBoxIcon.Error)
                frmModalGlobal.ShowDialog()
            End Try
        End If

    End Sub

    Private Sub txtCCOIPadrao_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCCOIPadrao.TextChanged

    End Sub

    ''' <summary>
    ''' Follows the same steps as txtCCOIPadrao_KeyDown, but loads DadosDaFDP with the parsed code.
    ''' It does not re-run the btnNovo or btnEditar click handlers afterwards.
    ''' </summary>
    Private Sub txtParc_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtParc.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim CCOIPadrao As Integer = 0

            If Me.txtParc.Text.Trim <> "" Then

                Try
                    If (Val(ExtencaoSolar.Left(Me.txtParc.Text.Trim, 5))) > 0 Then
                        CCOIPadrao = (Val(ExtencaoSolar.Left(Me.txtParc.Text.Trim, 5)))
                        DadosDaFDP(CCOIPadrao)
                    Else
                        If (Val(ExtencaoSolar.Left(Me.txtParc.Text.Trim, 5))) > 0 Then

                            ChamaFormPesquisaParc()
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Forma de Pagamento.", Solar.Core.SolarStyle.MessageBoxIcon.Alerta)
                            frmModalGlobal.ShowDialog()
                        End If
                    End If

                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.SolarStyle.MessageBoxIcon.Error)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaParc()
            End If


        End If
    End Sub

    ''' <summary>
    ''' Each page of tabControl1 only switches on its own timer: tm1 for page 0 and tm2 for page 1.
    ''' </summary>
    Private Sub tabControl1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tabControl1.SelectedIndexChanged

        Select Case Me.tabControl1.SelectedIndex
            Case 0
                Me.tm1.Enabled = True
            Case 1
                Me.tm2.Enabled = True


        End Select
    End Sub

    ''' <summary>
    ''' Clicking S1 makes it bold, makes S2 regular, records S1 as the selected one in S1ck/S2ck,
    ''' and shows page 0.
    ''' </summary>
    Private Sub S1_Click(sender As System.Object, e As System.EventArgs) Handles S1.Click

        S1.Font = New Font("Segoe UI Semibold", 14, FontStyle.Bold)
        S2.Font = New Font("Segoe UI", 14, FontStyle.Regular)
        S1ck = True : S2ck = False

        Me.tabControl1.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Hovering bolds S1 only while S2 is not the selected label. Before either label has been
    ''' clicked, both labels highlight on hover.
    ''' </summary>
    Private Sub S1_MouseHover(sender As System.Object, e As System.EventArgs) Handles S1.MouseHover
        If S2ck <> True Then
            S1.Font = New Font("Segoe UI Semibold", 14, FontStyle.Bold)
        End If
    End Sub

    ''' <summary>
    ''' Leaving restores the regular font unless S1 is the selected label, so the selected label
    ''' stays bold.
    ''' </summary>
    Private Sub S1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles S1.MouseLeave
        If S1ck <> True Then
            S1.Font = New Font("Segoe UI", 14, FontStyle.Regular)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors S1_Click: S2 becomes bold and selected, S1 becomes regular, and page 1 is shown.
    ''' </summary>
    Private Sub S2_Click(sender As System.Object, e As System.EventArgs) Handles S2.Click

        S2.Font = New Font("Segoe UI Semibold", 14, FontStyle.Bold)
        S1.Font = New Font("Segoe UI", 14, FontStyle.Regular)
        S2ck = True : S1ck = False

        Me.tabControl1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' S2 gets hover bolding only while S1 is not selected. This is the mirror of S1_MouseHover.
    ''' </summary>
    Private Sub S2_MouseHover(sender As System.Object, e As System.EventArgs) Handles S2.MouseHover
        If S1ck <> True Then
            S2.Font = New Font("Segoe UI Semibold", 14, FontStyle.Bold)
        End If
    End Sub


    Private Sub txtCidRB1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCidRB1.TextChanged

    End Sub

    Private Sub S2_MouseLeave(sender As System.Object, e As System.EventArgs) Handles S2.MouseLeave
        If S2ck <> True Then
            S2.Font = New Font("Segoe UI", 14, FontStyle.Regular)
        End If

    End Sub

    ''' <summary>
    ''' The reference cities (RB1 to RB3) and the parents' city load their list without passing a
    ''' state box.
    ''' </summary>
    Private Sub txtCidRB1_Enter(sender As System.Object, e As System.EventArgs) Handles txtCidRB1.Enter
        CarregaLIstadeCidades(Me.txtCidRB1, Nothing)
    End Sub
    Private Sub txtCidRB2_Enter(sender As System.Object, e As System.EventArgs) Handles txtCidRB2.Enter
        CarregaLIstadeCidades(Me.txtCidRB2, Nothing)

    End Sub

    Private Sub txtCidAval_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCidAval.TextChanged

    End Sub

    Private Sub txtCidRB3_Enter(sender As System.Object, e As System.EventArgs) Handles txtCidRB3.Enter
        CarregaLIstadeCidades(Me.txtCidRB3, Nothing)

    End Sub

    Private Sub txtCidCob_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCidCob.TextChanged

    End Sub

    ''' <summary>
    ''' The guarantor's city list is loaded, with its own state box passed in, only when that state
    ''' differs from txtUF2. When the two states match, nothing is loaded on entry.
    ''' </summary>
    Private Sub txtCidAval_Enter(sender As System.Object, e As System.EventArgs) Handles txtCidAval.Enter
        If Me.txtUFAval.Text.Trim <> Me.txtUF2.Text.Trim Then
            CarregaLIstadeCidades(Me.txtCidAval, Me.txtUFAval)
        End If
    End Sub

    Private Sub txtCidPais_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCidPais.TextChanged

    End Sub

    ''' <summary>
    ''' The billing city follows the same rule as the guarantor's city, comparing txtUFCob with
    ''' txtUF2.
    ''' </summary>
    Private Sub txtCidCob_Enter(sender As System.Object, e As System.EventArgs) Handles txtCidCob.Enter
        If Me.txtUFCob.Text.Trim <> Me.txtUF2.Text.Trim Then
            CarregaLIstadeCidades(Me.txtCidCob, Me.txtUFCob)
        End If
    End Sub

    ''' <summary>
    ''' After LimparControles, the panel is re-enabled and txtFone is emptied separately, so the
    ''' form is ready for btnNovo.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As System.Object, e As System.EventArgs) Handles btnLimpar.Click

        LimparControles(True, 0)
        Me.pnCadastros.Enabled = True
        Me.txtFone.Text = ""
        Me.btnNovo.Focus()

    End Sub

    Private Sub txtAluguel_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAluguel.TextChanged

    End Sub

    ''' <summary>
    ''' This handler is declared without Handles, so this declaration by itself does not attach it
    ''' to any control. Without Permis07, the alert is shown and e.Handled = True discards the key.
    ''' Otherwise SoNumerosEDecimais filters the key.
    ''' </summary>
    Private Sub txtLimite_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        If Not CBool(permissaoUsuario.Rows(0)("Permis07")) Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", Solar.Core.SolarStyle.MessageBoxIcon.Alerta)
            frmModalGlobal.ShowDialog()
            e.Handled = True
            Exit Sub
        End If
        ExtencaoSolar.SoNumerosEDecimais(e)
    End Sub


    Private Sub txtCidPais_Enter(sender As System.Object, e As System.EventArgs) Handles txtCidPais.Enter
        CarregaLIstadeCidades(Me.txtCidPais, Nothing)

    End Sub

    ''' <summary>
    ''' For CLIENTES, leaving this option without Permis06 shows the access alert and writes back
    ''' the Checked value read at entry. Other registration types pass through with no check.
    ''' </summary>
    Private Sub optBloqN_Leave(sender As System.Object, e As System.EventArgs) Handles optBloqN.Leave
        Dim bloc As Boolean = Me.optBloqN.Checked

        If Me.cboTipoCadastro.Text = "CLIENTES" Then
            If Not CBool(permissaoUsuario.Rows(0)("Permis06")) Then

                frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", Solar.Core.SolarStyle.MessageBoxIcon.Alerta)
                frmModalGlobal.ShowDialog()
                Me.optBloqN.Checked = bloc
                Exit Sub
            End If

        Else
            'bloco para forcene deve somente alterar é modulo FINANCEIRO


        End If

    End Sub

    ''' <summary>
    ''' Applies the same Permis06 rule as optBloqN_Leave to the other blocking option.
    ''' </summary>
    Private Sub optBloqS_Leave(sender As System.Object, e As System.EventArgs) Handles optBloqS.Leave
        Dim bloc As Boolean = Me.optBloqS.Checked

        If Me.cboTipoCadastro.Text = "CLIENTES" Then
            If Not CBool(permissaoUsuario.Rows(0)("Permis06")) Then

                frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", Solar.Core.SolarStyle.MessageBoxIcon.Alerta)
                frmModalGlobal.ShowDialog()
                Me.optBloqS.Checked = bloc
                Exit Sub
            End If

        Else
            'bloco para forcene deve somente alterar é modulo FINANCEIRO


        End If

    End Sub

    ''' <summary>
    ''' Merging registrations requires Permis03. It also needs the form to be in search mode:
    ''' btnPesquisar tagged "sim", btnNovo tagged "nao" and btnNovo disabled. If any of these fails,
    ''' the click does nothing silently.
    ''' </summary>
    Private Sub SolarUIButton2_Click(sender As System.Object, e As System.EventArgs) Handles SolarUIButton2.Click


        If Not CBool(permissaoUsuario.Rows(0)("Permis03")) Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", Solar.Core.SolarStyle.MessageBoxIcon.Alerta)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If btnPesquisar.Tag = "sim" Then
            If btnNovo.Tag = "nao" Then
                If btnNovo.Enabled = False Then
                    ' The kept record's code is Val of the last five characters of lblCCLifor. For
                    ' example, "Código: 00123" gives "00123", which becomes 123.
                    If Val(ExtencaoSolar.Right(Me.lblCCLifor.Text.Trim, 5)) > 0 Then
                        Dim f As New frmJuntarClientes
                        f.usuario = Me.usuario
                        f._pathApp = Me._pathApp
                        f.dtConfigGeral = dtConfigGeral
                        ' The code is assigned through the type name frmJuntarClientes, not
                        ' through the instance f. The user, path, configuration table and name are
                        ' set on f itself.
                        frmJuntarClientes._CCLifor = Val(ExtencaoSolar.Right(Me.lblCCLifor.Text.Trim, 5))
                        f.lblNClifor.Text = Me.txtNClifor.Text.Trim
                        f.ShowDialog()
                    Else
                        ' A code of 0 means no record has been loaded yet, so the merge cannot
                        ' start.
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Deve escolher quem ficará.", "Você precisa primeiro pesquisar o cadastro que FICARÁ para iniciar o processo !!!", Solar.Core.SolarStyle.MessageBoxIcon.Alerta)
                        frmModalGlobal.ShowDialog()
                    End If

                End If
            End If
        End If
    End Sub

    Private Sub txtxNome_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtxNome.TextChanged

    End Sub

    ''' <summary>
    ''' Before the type is tested, the date label is reset to "Nascimento :". FORNECEDORES switches
    ''' the document box to a CNPJ mask and sets the person type to JURÍDICA. Any other type
    ''' switches it to a CPF mask.
    ''' </summary>
    Private Sub cboTipoCadastro_Leave(sender As Object, e As System.EventArgs) Handles cboTipoCadastro.Leave
        Me.lblNascCad.Text = "Nascimento :"
        If Me.cboTipoCadastro.Text = "FORNECEDORES" Then

            Me.txtCPF_CNPJ.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Cnpj
            Me.lblCPF_CNPJ.Text = "CNPJ:"
            Me.cboTipoPessoa.Text = "JURÍDICA"
            If Me.cboTipoCadastro.Text.Trim = "FUNCIONÁRIOS" Then
                Me.cboTipoCadastro.Text = "FORNECEDORES"
                Me.lblNascCad.Text = "Abertura :"
            End If
        Else
            Me.txtCPF_CNPJ.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Cpf
            Me.lblCPF_CNPJ.Text = "CPF:"
            Me.lblNascCad.Text = "Nascimento :"
        End If


    End Sub


    ''' <summary>
    ''' Enter is ignored. Any other key reads the minimum search length from the Dados column of the
    ''' dtConfigGeral row where CHAVE = 61, or uses 0 if that row is missing.
    ''' </summary>
    Private Sub txtxNome_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtxNome.KeyPress
        If Me.txtxNome.Text.Trim <> "" Then

            Select Case e.KeyChar
                Case ControlChars.Cr

                Case Else
                    Dim NumMinLetrasConsulta As Integer = 0
                    Dim StrSelect As String = "CHAVE = 61"
                    Dim dv As New DataView(dtConfigGeral)
                    dv.RowFilter = StrSelect
                    If dv.Count > 0 Then
                        NumMinLetrasConsulta = dv(0).Row.Item("Dados").ToString()
                    End If

                    ' KeyPress fires before the typed character is added to Text, so the length
                    ' checked is the old text. For example, with a minimum of 3 and "AN" already
                    ' typed, the third key is not searched yet. The next key searches with "ANA".
                    If Me.txtxNome.Text.Trim.Length >= NumMinLetrasConsulta Then
                        DadosPadrao(OqueBusco.NCLifor, Me.txtxNome.Text.Trim)

                    End If
            End Select

        Else
            ' Once the box is empty, the lookup result list lstDados is hidden instead of
            ' searching.
            Me.lstDados.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Same search-as-you-type rule as the name box, but it searches by trade name
    ''' (OqueBusco.Fant).
    ''' </summary>
    Private Sub txtxFant_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtxFant.KeyPress
        If Me.txtxFant.Text.Trim <> "" Then


            Select Case e.KeyChar
                Case ControlChars.Cr

                Case Else
                    Dim NumMinLetrasConsulta As Integer = 0
                    Dim StrSelect As String = "CHAVE = 61"
                    Dim dv As New DataView(dtConfigGeral)
                    dv.RowFilter = StrSelect
                    If dv.Count > 0 Then
                        NumMinLetrasConsulta = dv(0).Row.Item("Dados").ToString()
                    End If

                    If Me.txtxFant.Text.Trim.Length >= NumMinLetrasConsulta Then
                        DadosPadrao(OqueBusco.Fant, Me.txtxFant.Text.Trim)

                    End If
            End Select

        Else
            Me.lstDados.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Formatting is stripped by PreparaStringNFe before the characters are counted. Exactly 14
    ''' remaining characters selects the CNPJ mask. Any other length, including 11 or an empty box,
    ''' selects the CPF mask. The label text is the same either way.
    ''' </summary>
    Private Sub txtCPF_CNPJ_Enter(sender As Object, e As System.EventArgs) Handles txtCPF_CNPJ.Enter
        Me.lstDados.Visible = False
        If ExtencaoSolar.PreparaStringNFe(Me.txtCPF_CNPJ.Text.Trim, True, True).Length = 14 Then
            Me.txtCPF_CNPJ.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Cnpj
            Me.lblCPF_CNPJ.Text = "CPF/CNPJ :"

        Else
            Me.lblCPF_CNPJ.Text = "CPF/CNPJ :"
            Me.txtCPF_CNPJ.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Cpf

        End If

    End Sub


    ''' <summary>
    ''' An id of "0" in lblIdFone means the phone is not stored yet, so it is added. Any other id
    ''' edits the existing phone.
    ''' </summary>
    Private Sub btnAddFones_Click(sender As System.Object, e As System.EventArgs) Handles btnAddFones.Click
        If Me.lblIdFone.Text.Trim <> "0" Then
            AlterarTelefone()

        Else
            AdicionaTelefone()

        End If
    End Sub

End Class
