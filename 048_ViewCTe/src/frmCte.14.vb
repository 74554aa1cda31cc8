' Handles participant entry and saving on the CT-e form. Remetente, expedidor and recebedor boxes
' turn what the user typed (a code, a CPF/CNPJ or a name) into a row held in a form-level
' DataTable, using RelacaoPessoa or the search form opened by ChamaFormPesquisaPessoa. Any record
' with an empty address is rejected and the table is reset to an empty one, then focus moves to
' the next field. btnNovo is a two-state button: the first click clears and unlocks the panel, and
' the second checks the addresses in the participant tables, saves through AdicionaCTe and
' AdicionoDFE, then tries to print. The remaining handlers chain Enter keys through the cargo
' fields and run one-shot focus timers.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports Solar.Fiscal
Imports View.Cadastros
Imports Key.Entidades
Imports Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Console
Imports Solar.Core
Imports Solar.Fiscal.Validacao
Imports Solar.Fiscal.Documento
Imports Solar.Fiscal.GeradorDFe
Imports Solar.Fiscal.Enumeradores
Imports Solar.GeradorDFe.Modelos
Imports Loguin.Entidades

Partial Public Class frmCte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter resolves the recebedor from the box text in one of three ways. "00012  ACME" gives Val
    ''' of the first five characters = 12, and the full text is not numeric, so it looks up code 12.
    ''' "12345678000199" is numeric and longer than 5, so cCref drops to 0 and the first 14
    ''' characters go in as CPF/CNPJ. "Maria" gives Val = 0, so it looks up by name. Empty text
    ''' opens the search form instead.
    ''' </summary>
    Private Sub txtCReceb_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCReceb.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cCref As Integer = 0

            If txtCReceb.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCReceb.Text.Trim, 5)) > 0 Then
                        cCref = Val(ExtencaoSolar.Left(txtCReceb.Text.Trim, 5))
                        ' The length is kept as a String, and with late binding the > 5 test below
                        ' converts it back to a number, so "12345" (length 5) stays a code lookup.
                        Dim sCpfCnpj As String = CStr(txtCReceb.Text.Trim.Length)
                        Dim cpf_cnpj As String = ""
                        If sCpfCnpj > 5 Then
                            If IsNumeric(txtCReceb.Text) = True Then
                                cpf_cnpj = ExtencaoSolar.Left(txtCReceb.Text.Trim, 14)
                                cCref = 0
                            End If
                        End If
                        ' The result is read from dtRecebedor afterwards, so the lookup has to
                        ' leave its rows in this same form field.
                        RelacaoPessoa(dtRecebedor, cCref, "", "", cpf_cnpj, "")
                        If dtRecebedor.Rows.Count > 0 Then
                            ' Rewrites the box as a five-digit zero-filled code, two spaces and
                            ' the name. Pressing Enter again re-parses the first five characters
                            ' as the same code.
                            txtCReceb.Text = ZeroFill(dtRecebedor.Rows(0)("CClifor").ToString(), 5) + "  " + dtRecebedor.Rows(0)("NClifor").ToString()
                            ' A record with a blank address is refused. The box is cleared and the
                            ' table is replaced by a new empty one, so later Rows.Count checks see
                            ' no recebedor rather than Nothing.
                            If dtRecebedor.Rows(0)("End").ToString().Trim() = "" Then
                                frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", 2)
                                frmModalGlobal.ShowDialog()
                                txtCReceb.Text = ""
                                dtRecebedor.Clear()
                                dtRecebedor = Nothing
                                dtRecebedor = New DataTable
                            End If
                            ' Focus moves on even when the record was just refused, because this
                            ' line sits outside the address check.
                            txtDocumento.Focus()
                        End If
                    Else
                        If txtCReceb.Text.Trim <> "" Then
                            RelacaoPessoa(dtRecebedor, 0, txtCReceb.Text.Trim, "", "", "")
                            If dtRecebedor.Rows.Count > 0 Then
                                txtCReceb.Text = ZeroFill(dtRecebedor.Rows(0)("CClifor").ToString(), 5) + "  " + dtRecebedor.Rows(0)("NClifor").ToString()
                                If dtRecebedor.Rows(0)("End").ToString().Trim() = "" Then
                                    frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", 2)
                                    frmModalGlobal.ShowDialog()
                                    txtCReceb.Text = ""
                                    dtRecebedor.Clear()
                                    dtRecebedor = Nothing
                                    dtRecebedor = New DataTable
                                End If
                                txtDocumento.Focus()
                            End If
                        End If
                    End If
                Catch ex As Exception
                    ' Any lookup error is shown in a modal, and dtRecebedor keeps whatever state
                    ' it had.
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' Index 4 is the value this form pairs with the recebedor search. The chosen
                ' person is expected in dtRecebedor once the dialog returns.
                ChamaFormPesquisaPessoa(4)
                If dtRecebedor.Rows.Count > 0 Then
                    txtCReceb.Text = ZeroFill(dtRecebedor.Rows(0)("CClifor").ToString(), 5) + "  " + dtRecebedor.Rows(0)("NClifor").ToString()
                    If dtRecebedor.Rows(0)("End").ToString().Trim() = "" Then
                        frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", 2)
                        frmModalGlobal.ShowDialog()
                        txtCReceb.Text = ""
                        dtRecebedor.Clear()
                        dtRecebedor = Nothing
                        dtRecebedor = New DataTable
                    End If
                    txtDocumento.Focus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Emptying the box drops the chosen expedidor, so a stale row can't survive into the save.
    ''' This also fires when the KeyDown handler blanks the box itself.
    ''' </summary>
    Private Sub txtCExped_TextChanged(sender As Object, e As EventArgs) Handles txtCExped.TextChanged
        If txtCExped.Text.Trim = "" Then
            dtExpeditor = Nothing
            dtExpeditor = New DataTable
        End If
    End Sub
    ''' <summary>
    ''' If no expedidor was resolved when focus leaves, optIPRemetente is selected and optinipS
    ''' cleared. A missing table is replaced by an empty one, and in that case the options are left
    ''' untouched.
    ''' </summary>
    Private Sub txtCExped_Leave(sender As Object, e As EventArgs) Handles txtCExped.Leave
        If dtExpeditor Is Nothing Then
            dtExpeditor = New DataTable
        Else
            If dtExpeditor.Rows.Count = 0 Then
                optIPRemetente.Checked = True
                optinipS.Checked = False
            End If
        End If
    End Sub
    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
    End Sub
    ''' <summary>
    ''' Works like the recebedor handler but fills dtExpeditor, uses search index 3 and sends focus
    ''' on to txtCReceb.
    ''' </summary>
    Private Sub txtCExped_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCExped.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cCref As Integer = 0
            If txtCExped.Text.Trim <> "" Then
                Try
                    ' A numeric prefix selects the code or CPF/CNPJ path, and anything else falls
                    ' to the name lookup below.
                    If Val(ExtencaoSolar.Left(txtCExped.Text.Trim, 5)) > 0 Then
                        cCref = Val(ExtencaoSolar.Left(txtCExped.Text.Trim, 5))
                        Dim sCpfCnpj As String = CStr(txtCExped.Text.Trim.Length)
                        Dim cpf_cnpj As String = ""
                        If sCpfCnpj > 5 Then
                            If IsNumeric(txtCExped.Text) = True Then
                                cpf_cnpj = ExtencaoSolar.Left(txtCExped.Text.Trim, 14)
                                cCref = 0
                            End If
                        End If
                        ' A cCref of 0 together with a filled cpf_cnpj makes this a document
                        ' lookup, and otherwise it is a code lookup.
                        RelacaoPessoa(dtExpeditor, cCref, "", "", cpf_cnpj, "")
                        If dtExpeditor.Rows.Count > 0 Then
                            txtCExped.Text = ZeroFill(dtExpeditor.Rows(0)("CClifor").ToString(), 5) + "  " + dtExpeditor.Rows(0)("NClifor").ToString()
                            ' A blank address clears both the box and the expedidor table, so the
                            ' Leave handler then sees zero rows.
                            If dtExpeditor.Rows(0)("End").ToString().Trim() = "" Then
                                frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", 2)
                                frmModalGlobal.ShowDialog()
                                txtCExped.Text = ""
                                dtExpeditor.Clear()
                                dtExpeditor = Nothing
                                dtExpeditor = New DataTable
                            End If
                            txtCReceb.Focus()
                        End If
                    Else
                        If txtCExped.Text.Trim <> "" Then
                            RelacaoPessoa(dtExpeditor, 0, txtCExped.Text.Trim, "", "", "")
                            If dtExpeditor.Rows.Count > 0 Then
                                txtCExped.Text = ZeroFill(dtExpeditor.Rows(0)("CClifor").ToString(), 5) + "  " + dtExpeditor.Rows(0)("NClifor").ToString()
                                If dtExpeditor.Rows(0)("End").ToString().Trim() = "" Then
                                    frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", 2)
                                    frmModalGlobal.ShowDialog()
                                    txtCExped.Text = ""
                                    dtExpeditor.Clear()
                                    dtExpeditor = Nothing
                                    dtExpeditor = New DataTable
                                End If
                                txtCReceb.Focus()
                            End If
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' Index 3 opens the search for the expedidor, and the result is read from
                ' dtExpeditor.
                ChamaFormPesquisaPessoa(3)
                If dtExpeditor.Rows.Count > 0 Then
                    txtCExped.Text = ZeroFill(dtExpeditor.Rows(0)("CClifor").ToString(), 5) + "  " + dtExpeditor.Rows(0)("NClifor").ToString()
                    If dtExpeditor.Rows(0)("End").ToString().Trim() = "" Then
                        frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", 2)
                        frmModalGlobal.ShowDialog()
                        txtCExped.Text = ""
                        dtExpeditor.Clear()
                        dtExpeditor = Nothing
                        dtExpeditor = New DataTable
                    End If
                    txtCReceb.Focus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clearing the remetente box discards the resolved remetente row.
    ''' </summary>
    Private Sub txtCRemet_TextChanged(sender As Object, e As EventArgs) Handles txtCRemet.TextChanged
        If txtCRemet.Text.Trim = "" Then
            dtRemetente = Nothing
            dtRemetente = New DataTable
        End If
    End Sub
    ''' <summary>
    ''' Leaving with no resolved remetente sends focus back, so the remetente has to be chosen
    ''' before moving on.
    ''' </summary>
    Private Sub txtCRemet_Leave(sender As Object, e As EventArgs) Handles txtCRemet.Leave
        If dtRemetente Is Nothing Then dtRemetente = New DataTable
        If dtRemetente.Rows.Count = 0 Then
            txtCRemet.Focus()
        End If
    End Sub
    Private Sub picInfoCoi_Click(sender As Object, e As EventArgs) Handles picInfoCoi.Click
    End Sub
    ''' <summary>
    ''' Same parsing as the recebedor handler, but it fills dtRemetente, uses search index 0 and
    ''' moves to txtCDest.
    ''' </summary>
    Private Sub txtCRemet_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCRemet.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cCref As Integer = 0
            If txtCRemet.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCRemet.Text.Trim, 5)) > 0 Then
                        cCref = Val(ExtencaoSolar.Left(txtCRemet.Text.Trim, 5))
                        Dim sCpfCnpj As String = CStr(txtCRemet.Text.Trim.Length)
                        Dim cpf_cnpj As String = ""
                        If sCpfCnpj > 5 Then
                            If IsNumeric(txtCRemet.Text) = True Then
                                cpf_cnpj = ExtencaoSolar.Left(txtCRemet.Text.Trim, 14)
                                cCref = 0
                            End If
                        End If
                        ' Code or CPF/CNPJ lookup. Which one depends on whether the full text was
                        ' numeric and longer than five characters.
                        RelacaoPessoa(dtRemetente, cCref, "", "", cpf_cnpj, "")
                        If dtRemetente.Rows.Count > 0 Then
                            txtCRemet.Text = ZeroFill(dtRemetente.Rows(0)("CClifor").ToString(), 5) + "  " + dtRemetente.Rows(0)("NClifor").ToString()
                            ' A blank address rejects the remetente, and the empty table that
                            ' follows makes txtCRemet_Leave pull focus back.
                            If dtRemetente.Rows(0)("End").ToString().Trim() = "" Then
                                frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", 2)
                                frmModalGlobal.ShowDialog()
                                txtCRemet.Text = ""
                                dtRemetente.Clear()
                                dtRemetente = Nothing
                                dtRemetente = New DataTable
                            End If
                            txtCDest.Focus()
                        End If
                    Else
                        If txtCRemet.Text.Trim <> "" Then
                            RelacaoPessoa(dtRemetente, 0, txtCRemet.Text.Trim, "", "", "")
                            If dtRemetente.Rows.Count > 0 Then
                                txtCRemet.Text = ZeroFill(dtRemetente.Rows(0)("CClifor").ToString(), 5) + "  " + dtRemetente.Rows(0)("NClifor").ToString()
                                If dtRemetente.Rows(0)("End").ToString().Trim() = "" Then
                                    frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", 2)
                                    frmModalGlobal.ShowDialog()
                                    txtCRemet.Text = ""
                                    dtRemetente.Clear()
                                    dtRemetente = Nothing
                                    dtRemetente = New DataTable
                                End If
                                txtCDest.Focus()
                            End If
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' Index 0 opens the remetente search.
                ChamaFormPesquisaPessoa(0)
                If dtRemetente.Rows.Count > 0 Then
                    txtCRemet.Text = ZeroFill(dtRemetente.Rows(0)("CClifor").ToString(), 5) + "  " + dtRemetente.Rows(0)("NClifor").ToString()
                    If dtRemetente.Rows(0)("End").ToString().Trim() = "" Then
                        frmModalGlobal = New MetroMessageBox("Enredeço mau formado..", "O cadastro deste participante está com o campo endereço VAZIO corrija antes de prosseguir.", 2)
                        frmModalGlobal.ShowDialog()
                        txtCRemet.Text = ""
                        dtRemetente.Clear()
                        dtRemetente = Nothing
                        dtRemetente = New DataTable
                    End If
                    txtCDest.Focus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Puts the default image back on the billing-address picture when the pointer leaves it.
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseLeave(sender As Object, e As EventArgs) Handles picEnderecoCobranca.MouseLeave
        picEnderecoCobranca.Image = My.Resources.cobranca128Preto
    End Sub
    ''' <summary>
    ''' One-shot timer that turns itself off first so it runs once. It focuses the remetente only
    ''' while the panel is enabled, and btnNovo starts it right after enabling the panel.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        If pnCadastros.Enabled = True Then txtCRemet.Focus()
    End Sub
    ''' <summary>
    ''' Needs Permis02 in the first permission row. Tag "nao" starts a new CT-e and Tag "sim"
    ''' validates and saves it. Any other Tag value does nothing.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
        Else
            ' The path is reset so that the Finally block cannot reprint the file from a previous
            ' save.
            sCaminProt = ""
            If btnNovo.Tag = "nao" Then
                ' Starting a new document clears the controls, unlocks the panel, defers focus to
                ' the remetente through tm2 and relabels the button as Salvar.
                LimparControles(True, 1, True)
                btnNovo.Tag = "sim"
                pnCadastros.Enabled = True
                tm2.Enabled = True
                btnNovo.Text = "&Salvar"
            Else
                If btnNovo.Tag = "sim" Then
                    ' Every Exit Sub inside this Try still runs the Finally block. On a rejected
                    ' save sCaminProt is still "", so File.Exists fails and Timer2 is started
                    ' unless a UNIDANFE process is found.
                    Try
                        If dtRemetente.Rows.Count > 0 Then
                            ' NCid must parse to a positive number. An empty value gives Val = 0,
                            ' so it is refused.
                            If Val(dtRemetente.Rows(0)("NCid").ToString) <= 0 Then
                                frmModalGlobal = New MetroMessageBox("Problemas com Endereço.", "Você precisa verificar o Cadastro do Remetente pois o mesmo tem inconsistência no endereço !!!", 6)
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                            Else
                                ' DBNull.ToString gives "", so a null End or Cid counts as empty
                                ' here. A table with no rows skips these checks altogether.
                                If String.IsNullOrEmpty(dtRemetente.Rows(0)("End").ToString) Then
                                    frmModalGlobal = New MetroMessageBox("Problemas com Endereço.", "Você precisa verificar o Cadastro do Remetente pois o mesmo tem inconsistência no endereço !!!", 6)
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                Else
                                    If String.IsNullOrEmpty(dtRemetente.Rows(0)("Cid").ToString) Then
                                        frmModalGlobal = New MetroMessageBox("Problemas com Endereço.", "Você precisa verificar o Cadastro do Remetente pois o mesmo tem inconsistência no endereço !!!", 6)
                                        frmModalGlobal.ShowDialog()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                        ' The tomador must pass the same three address checks as the remetente.
                        If dtTomador.Rows.Count > 0 Then
                            If Val(dtTomador.Rows(0)("NCid").ToString) <= 0 Then
                                frmModalGlobal = New MetroMessageBox("Problemas com Endereço.", "Você precisa verificar o Cadastro do Tomador pois o mesmo tem inconsistência no endereço !!!", 6)
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                            Else
                                If String.IsNullOrEmpty(dtTomador.Rows(0)("End").ToString) Then
                                    frmModalGlobal = New MetroMessageBox("Problemas com Endereço.", "Você precisa verificar o Cadastro do Tomador pois o mesmo tem inconsistência no endereço !!!", 6)
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                Else
                                    If String.IsNullOrEmpty(dtTomador.Rows(0)("Cid").ToString) Then
                                        frmModalGlobal = New MetroMessageBox("Problemas com Endereço.", "Você precisa verificar o Cadastro do Tomador pois o mesmo tem inconsistência no endereço !!!", 6)
                                        frmModalGlobal.ShowDialog()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                        ' The same three checks are applied to the destinatário.
                        If dtDestinatario.Rows.Count > 0 Then
                            If Val(dtDestinatario.Rows(0)("NCid").ToString) <= 0 Then
                                frmModalGlobal = New MetroMessageBox("Problemas com Endereço.", "Você precisa verificar o Cadastro do Destinatário pois o mesmo tem inconsistência no endereço !!!", 6)
                                frmModalGlobal.ShowDialog()
                                Exit Sub
                            Else
                                If String.IsNullOrEmpty(dtDestinatario.Rows(0)("End").ToString) Then
                                    frmModalGlobal = New MetroMessageBox("Problemas com Endereço.", "Você precisa verificar o Cadastro do Destinatário pois o mesmo tem inconsistência no endereço !!!", 6)
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                Else
                                    If String.IsNullOrEmpty(dtDestinatario.Rows(0)("Cid").ToString) Then
                                        frmModalGlobal = New MetroMessageBox("Problemas com Endereço.", "Você precisa verificar o Cadastro do Destinatário pois o mesmo tem inconsistência no endereço !!!", 6)
                                        frmModalGlobal.ShowDialog()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                        ' The other restrictions are checked only after all three address checks
                        ' have passed.
                        If VerificaRestricoes_1() = False Then Exit Sub
                        ' Disabling the button blocks a second click while saving. The Finally
                        ' block enables it again whatever the outcome.
                        btnNovo.Enabled = False
                        ' Moving focus to a label raises Leave on the control being edited before
                        ' the save runs.
                        Label38.Focus()
                        AdicionaCTe()
                        ' retorno is read right after AdicionaCTe. Only when it is True does the
                        ' DFe step run and the form clear and lock.
                        If retorno = True Then
                            AdicionoDFE()
                            LimparControles(True, 0, True)
                            pnCadastros.Enabled = False
                            Relaciona()
                        End If
                    Catch ex As Exception

                    Finally
                        ' The fiscal object is released and a collection is forced once each save
                        ' attempt ends.
                        _FiscalCte = Nothing
                        GC.Collect()
                        btnNovo.Enabled = True
                        Dim uninfeRodando As Boolean = False
                        ' Scans every running process for UNIDANFE in its name or main window
                        ' title, ignoring case, and stops at the first match.
                        For Each pro As Process In Process.GetProcesses
                            If pro.ProcessName.ToString.ToUpper.Contains("UNIDANFE") Then
                                uninfeRodando = True
                                Exit For
                            End If
                            If pro.MainWindowTitle.ToString.ToUpper.Contains("UNIDANFE") Then
                                uninfeRodando = True
                                Exit For
                            End If
                        Next
                        ' Printing happens here only when no UNIDANFE process was found. If the
                        ' saved file already exists it is printed, and otherwise Timer2 is
                        ' started.
                        If uninfeRodando = False Then
                            If IO.File.Exists(sCaminProt) Then
                                ImprimirDocumento(sCaminProt)
                            Else
                                Timer2.Start()
                            End If
                        End If
                    End Try
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles the Tag between "f" and "r", swapping the image and tooltip and moving focus. A Tag
    ''' other than "f", including an unset one, goes to the "f" branch.
    ''' </summary>
    Private Sub btnSplit1_Click(sender As Object, e As EventArgs) Handles btnSplit1.Click
        If btnSplit1.Tag = "f" Then
            btnSplit1.Tag = "r"
            btnSplit1.Image = My.Resources.rewind
            ToolTip1.SetToolTip(btnSplit1, "Ver menos.")
            txtOCC.Focus()
        Else
            btnSplit1.Tag = "f"
            btnSplit1.Image = My.Resources.fast_forward
            ToolTip1.SetToolTip(btnSplit1, "Ver mais.")
            txtProdutoP.Focus()
        End If
    End Sub
    ''' <summary>
    ''' One handler serves five footer buttons. Each click opens a fresh person-registration form,
    ''' passing on the connection, user, permissions, configuration and UniNFe paths.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click, SolarUIButtonRodape2.Click, SolarUIButtonRodape3.Click, SolarUIButtonRodape4.Click, SolarUIButtonRodape5.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim pagina As New frmPessoas
        ' This value is assigned through the frmPessoas type name, and the remaining values go on
        ' the new instance.
        frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        pagina.dtConfigGeral = dtConfigGeral
        pagina._pathApp = Me._pathApp
        pagina.executavelUninfe = Me.executavelUninfe
        pagina.permissaoUsuario = Me.permissaoUsuario
        pagina.usuario = Me.usuario
        pagina.DadosEmpresaLogada = Me.DadosEmpresaLogada
        pagina.LinhaConexao = Me.LinhaConexao
        pagina.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        pagina.ShowInTaskbar = True
        ' The form is shown modelessly, so the wait message closes as soon as it appears.
        pagina.Show()
        Wait.BLL.Wait.Close()
    End Sub
    ''' <summary>
    ''' Enter moves through the cargo fields: product, then cargo value, then unit.
    ''' </summary>
    Private Sub txtProdutoP_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProdutoP.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtvCarga.Focus()
        End If
    End Sub
    Private Sub txtvCarga_KeyDown(sender As Object, e As KeyEventArgs) Handles txtvCarga.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbocUnid.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Adds the quantity entry to the grid through AdicionainfQNoGrid.
    ''' </summary>
    Private Sub SolarUIButtonRodape6_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape6.Click
        AdicionainfQNoGrid()
    End Sub
    Private Sub txtOCC_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOCC.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbocUnid.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the quantity box adds the entry directly. The click handler ignores its sender and
    ''' event arguments, so passing Nothing is enough.
    ''' </summary>
    Private Sub txtqCarga_KeyDown(sender As Object, e As KeyEventArgs) Handles txtqCarga.KeyDown
        If e.KeyCode = Keys.Enter Then
            SolarUIButtonRodape6_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' One-shot timer that turns itself off and then focuses txtBase.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        txtBase.Focus()
    End Sub
End Class
