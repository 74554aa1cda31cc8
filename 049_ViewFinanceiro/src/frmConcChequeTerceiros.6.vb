' Drives a form for entering or viewing a cheque linked to a cash-box entry. Load checks
' permissions, shows version and company data, and sets up the grid and the bank autocomplete
' list. It then queries the cash movements for the origin and date to prefill the value and
' observation. Enter-key handlers move focus or resolve a code typed in a field's first five
' characters, looking the record up or opening a search form. One footer button copies a cheque
' chosen in a consultation form and locks the fields through Habilitado(False); another unlocks
' and clears them.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Financeiro.BLL
Imports System.IO
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core

Partial Public Class frmConcChequeTerceiros
    Inherits System.Windows.Forms.Form

    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents picEditDEmis As System.Windows.Forms.PictureBox
    Public WithEvents txtValor As Solar.Core.SolarTextBox_
    Public WithEvents txtCEmit As Solar.Core.SolarTextBox_
    Public WithEvents txtCCor As Solar.Core.SolarTextBox_
    Public WithEvents txtAgencia As Solar.Core.SolarTextBox_
    Public WithEvents txtObs As Solar.Core.SolarTextBox_
    Public WithEvents txtCConta As Solar.Core.SolarTextBox_

    ''' <summary>
    ''' Its members are chosen from oAPeRC in txtCConta_KeyDown and passed to RelacaoContas or
    ''' ChamaFormPesquisaContas.
    ''' </summary>
    Enum DC
        D
        C
    End Enum
#Region "Variaveis Publicas"
#End Region

    ''' <summary>
    ''' Toggles txtBanco between free typing and suggestion mode, with the state kept in Tag. A Tag
    ''' of anything other than "s", Nothing included, takes the Else branch and turns suggestions
    ''' on.
    ''' </summary>
    Private Sub SolarUIButtonRodape9_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape9.Click
        If txtBanco.Tag Is "s" Then
            ' Free-typing mode drops the autocomplete source and clears the text, so a stale
            ' suggestion is not kept.
            txtBanco.Tag = "p"
            txtBanco.AutoCompleteMode = AutoCompleteMode.None
            txtBanco.AutoCompleteSource = AutoCompleteSource.None
            txtBanco.Text = ""
            txtBanco.Focus()
        Else
            txtBanco.Tag = "s"
            txtBanco.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            txtBanco.AutoCompleteSource = AutoCompleteSource.CustomSource
            ' Suggestion mode refills the list with the same RelacionaBancos(False, 0) call used
            ' in Load.
            RelacionaBancos(False, 0)
            txtBanco.Focus()
        End If

    End Sub

    Private Sub frmChequesdeTerceiros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This shared setting turns off WinForms cross-thread access checks for every control in
        ' the process, not just this form.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ChecarPermissaoUsuarioModulo()
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim _Vercao As Version = My.Application.Info.Version
            ' If building the company part throws, for example when DadosEmpresaLogada is Nothing,
            ' the Catch writes the version alone.
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            _Vercao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        dv = New DataView(dtConfigGeral)

        ' txtOrigem takes the trimmed origin because the cash query below filters on
        ' txtOrigem.Text.
        lblID.Text = idCaixa
        lblOrigem.Text = mOrigem1.Trim
        txtOrigem.Text = lblOrigem.Text

        PFormataGridView()
        VerificaDados()
        txtBanco.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtBanco.AutoCompleteSource = AutoCompleteSource.CustomSource
        RelacionaBancos(False, 0)

        fade_in()
        RelacaoVendedor(DirectCast(usuario, IntCClifor).CCLifor)
        ' The flag is set only after the fade-in and the salesperson list have run, late in Load.
        totalmenteCarregado = True
        ' A CustomFormat of a single space shows the picker blank while it still holds a date.
        ' "dd/MM/yyyy" is restored on Enter or when a loaded cheque has a DEnv.
        dtEnv.CustomFormat = " "
        Relaciona()
        Try
            _ObterRelacaoCX_Caixa = New ObterRelacaoCX_CaixaBo()
            ' The date in lblDTEmis is parsed with CDate and used as both start and end of the
            ' range. If it is not a valid date, CDate throws and the outer Catch shows the message
            ' box.
            Dim _dt As DataTable = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(txtOrigem.Text.Trim, "", CDate(lblDTEmis.Text.Trim), CDate(lblDTEmis.Text.Trim), 0, "", "C", 0, 0, "", "", 0, "", 0, 0, "", 0, False, False, tipo_, Nothing, False, Nothing, Nothing, "DMov", "", "", True, True)

            Dim Obs As String = ""
            Dim Documentos As String = ""

            Try
                ' With several rows, Valor is summed and the DOC values are joined with no
                ' separator. For example, rows 100.50/"123" and 49.50/"456" give 150 shown with
                ' two decimals and "...NOTAS : 123456".
                If _dt.Rows.Count > 1 Then
                    txtValor.Text = FormatNumber(_dt.Compute("SUM(Valor)", Nothing).ToString, 2)
                    For Each _drow As DataRow In _dt.Rows
                        Documentos += _drow("DOC").ToString
                    Next
                    Obs = "RECEBIMENTO COM CHEQUE DE CLIENTE PARA QUITAR AS SEGUINTES NOTAS : " + Documentos
                    txtObs.Text = Obs
                Else
                    ' With exactly one row, its Obs is copied. With zero rows, Rows(0) throws, the
                    ' empty inner Catch swallows it, and the fields keep their values.
                    txtObs.Text = _dt.Rows(0)("Obs").ToString
                End If
            Catch ex As Exception

            End Try
            _ObterRelacaoCX_Caixa = Nothing
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir..", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The reference is cleared in Finally on both paths, then a full collection is forced.
            _ObterRelacaoCX_Caixa = Nothing
            GC.Collect()
        End Try

        ' View-only mode hides the status combo and its label and makes btnGravar 95 pixels tall
        ' instead of 64.
        If apenasVer = True Then
            cboStatus.Visible = False
            Label16.Visible = False
            btnGravar.Size = New System.Drawing.Size(211, 95)
        Else
            cboStatus.Visible = True
            Label16.Visible = True
            btnGravar.Size = New System.Drawing.Size(211, 64)

        End If
        ' The timer starts last, after every field has been filled.
        tm1.Enabled = True

    End Sub

    Private Sub txtCConta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter does nothing further when the box reports NaoBloqueiaDigitacao.
                If txtCConta.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.NaoBloqueiaDigitacao Then Exit Sub
                If txtCConta.Text.Trim <> "" Then
                    Try
                        ' The code is the first five characters parsed with Val. For example,
                        ' "00012-CAIXA" gives 12, and oAPeRC "D" sends DC.D, anything else DC.C.
                        If Val(txtCConta.Text.Trim.Left(5)) > 0 Then
                            Dim _Codigo As Integer = Val(txtCConta.Text.Trim.Left(5))
                            If oAPeRC = "D" Then
                                RelacaoContas(_Codigo, DC.D)
                            Else
                                RelacaoContas(_Codigo, DC.C)
                            End If
                        Else
                            ' This branch is reached only when the first five characters parse to
                            ' zero or less, so the message asking for an account is shown.
                            If Val(txtCConta.Text.Trim.Left(5)) > 0 Then
                                If oAPeRC = "D" Then
                                    ChamaFormPesquisaContas(DC.D)
                                Else
                                    ChamaFormPesquisaContas(DC.C)
                                End If

                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If

                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Else
                    ' An empty field opens the account search. Here "AP" selects DC.D, whereas the
                    ' filled-field path tests oAPeRC for "D".
                    If oAPeRC = "AP" Then
                        ChamaFormPesquisaContas(DC.D)
                    Else
                        ChamaFormPesquisaContas(DC.C)
                    End If
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Enter on the observation jumps straight to the save button.
    ''' </summary>
    Private Sub txtObs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then btnGravar.Focus()
    End Sub

    ''' <summary>
    ''' Enter moves from the movement date to the due date.
    ''' </summary>
    Private Sub mskDMov_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then mskDVenc.Focus()
    End Sub
    Private Sub txtCEmit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.Enter Then
                Dim _Codigo As Integer = 0
                If txtCEmit.Text.Trim <> "" Then
                    Try
                        ' Role 2 is passed to DadosPessoa and the search form. For example,
                        ' "00345-ABC" loads person 345, while "ABC" parses to 0 and opens the
                        ' search.
                        If Val(txtCEmit.Text.Trim.Left(5)) > 0 Then
                            _Codigo = Val(txtCEmit.Text.Trim.Left(5))
                            DadosPessoa(_Codigo, True, 2)
                        Else
                            If Val(txtCEmit.Text.Trim.Left(5)) <= 0 Then
                                ChamaFormPesquisaPessoa(2)
                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Pessoa.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If

                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Else

                    ChamaFormPesquisaPessoa(2)

                End If

            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub txtCPort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.Enter Then
                Dim _Codigo As Integer = 0
                If txtCPort.Text.Trim <> "" Then
                    Try
                        ' Same flow as the issuer field but with role 1. The "00000-name" text
                        ' written by the cheque copy parses back to its code here.
                        If Val(txtCPort.Text.Trim.Left(5)) > 0 Then
                            _Codigo = Val(txtCPort.Text.Trim.Left(5))
                            DadosPessoa(_Codigo, True, 1)
                        Else
                            If Val(txtCPort.Text.Trim.Left(5)) <= 0 Then
                                ChamaFormPesquisaPessoa(1)
                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Pessoa.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If

                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Else

                    ChamaFormPesquisaPessoa(1)

                End If

            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub txtEnv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnv.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim _Codigo As Integer = 0
                If txtEnv.Text.Trim <> "" Then
                    Try
                        ' Same flow with role 3; an empty field opens the person search directly.
                        If Val(txtEnv.Text.Trim.Left(5)) > 0 Then
                            _Codigo = Val(txtEnv.Text.Trim.Left(5))
                            DadosPessoa(_Codigo, True, 3)
                        Else
                            If Val(txtEnv.Text.Trim.Left(5)) <= 0 Then
                                ChamaFormPesquisaPessoa(3)
                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Pessoa.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If

                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Else
                    ChamaFormPesquisaPessoa(3)
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click

        ' The consultation opens only when tipo_ trimmed is "BANCO" or "CHEQUE"; otherwise the
        ' click does nothing.
        If tipo_.Trim = "BANCO" OrElse tipo_.Trim = "CHEQUE" Then
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            Dim frm As New VIew.Cadastros.frmConsultaChequesTerceiros
            ' This assignment goes to a member accessed through the type name, not the instance;
            ' the other values go to the new form.
            VIew.Cadastros.frmConsultaChequesTerceiros.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            frm.dtConfigGeral = dtConfigGeral
            frm._pathApp = _pathApp
            frm.executavelUninfe = executavelUninfe
            frm.permissaoUsuario = permissaoUsuario
            frm.usuario = usuario
            frm.DadosEmpresaLogada = DadosEmpresaLogada
            frm.LinhaConexao = LinhaConexao
            frm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
            frm.ShowInTaskbar = True
            ' The wait message is closed before ShowDialog so it does not sit over the modal form.
            Wait.BLL.Wait.Close()
            frm.ShowDialog()
            ' Only the first returned row is copied into the fields, though dtChequeS keeps the
            ' whole table.
            If frm.dtCheque.Rows.Count > 0 Then
                dtChequeS = frm.dtCheque

                txtDoc.Text = dtChequeS.Rows(0)("Doc").ToString.Trim
                mskDVenc.Value = FormatDateTime(CDate(dtChequeS.Rows(0)("DVenc").ToString), DateFormat.ShortDate)
                txtBanco.Text = dtChequeS.Rows(0)("Banco").ToString
                ' isNumero turns the Valor text into a number before FormatNumber applies two
                ' decimals.
                txtValor.Text = FormatNumber(dtChequeS.Rows(0)("Valor").ToString.isNumero, 2)
                txtAgencia.Text = dtChequeS.Rows(0)("Agencia").ToString
                txtCCor.Text = dtChequeS.Rows(0)("CCor").ToString
                ' Each person is written as the code zero-filled to five digits, a hyphen and the
                ' name. For example, 12 and "ABC" give "00012-ABC", which matches the Left(5)
                ' parsing in the KeyDown handlers.
                txtCPort.Text = dtChequeS.Rows(0)("CPort").ToString.ZeroFill(5) + "-" + dtChequeS.Rows(0)("NPort").ToString.Trim
                txtEnv.Text = dtChequeS.Rows(0)("CDest").ToString.ZeroFill(5) + "-" + dtChequeS.Rows(0)("NDest").ToString.Trim
                txtCEmit.Text = dtChequeS.Rows(0)("CEmit").ToString.ZeroFill(5) + "-" + dtChequeS.Rows(0)("NEmit").ToString.Trim
                txtObs.Text = dtChequeS.Rows(0)("Obs").ToString
                ' A missing or invalid DEnv leaves the send-date picker blank.
                If IsDate(dtChequeS.Rows(0)("DEnv").ToString) Then
                    dtEnv.CustomFormat = "dd/MM/yyyy"
                    dtEnv.Value = FormatDateTime(CDate(dtChequeS.Rows(0)("DEnv").ToString), DateFormat.ShortDate)
                Else
                    dtEnv.CustomFormat = " "
                End If
                ' The placeholder image is set first so a picture from an earlier cheque does not
                ' remain when FOTO points to no file.
                caminhoImagem = ""
                picImagem.Image = My.Resources.sem
                If File.Exists(dtChequeS.Rows(0)("FOTO").ToString) Then
                    caminhoImagem = dtChequeS.Rows(0)("FOTO").ToString
                    If File.Exists(caminhoImagem) Then
                        picImagem.Image = Image.FromFile(caminhoImagem)
                    Else
                        caminhoImagem = ""
                    End If
                End If
                ' Fields copied from an existing cheque are locked, and focus moves to the
                ' account, which is still editable.
                Habilitado(False)
                txtCConta.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switches the cheque fields and their buttons on or off together. Enabling also resets the
    ''' fields to blank, with today's due date and "0,00", while disabling leaves the contents
    ''' visible.
    ''' </summary>
    Sub Habilitado(mHabilitado As Boolean)
        picEditDEmis.Enabled = mHabilitado
        txtDoc.Enabled = mHabilitado
        mskDVenc.Enabled = mHabilitado
        txtBanco.Enabled = mHabilitado
        txtValor.Enabled = mHabilitado
        txtAgencia.Enabled = mHabilitado
        txtCCor.Enabled = mHabilitado
        txtCPort.Enabled = mHabilitado
        txtCDest.Enabled = mHabilitado
        txtCEmit.Enabled = mHabilitado
        txtObs.Enabled = mHabilitado
        If Not mHabilitado Then
            Button2.Enabled = False
            Button4.Enabled = False
            Button3.Enabled = False
            SolarUIButtonRodape9.Enabled = False
        Else
            Button4.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            SolarUIButtonRodape9.Enabled = True
        End If
        If mHabilitado Then
            txtDoc.Text = ""
            mskDVenc.Value = FormatDateTime(Now, DateFormat.ShortDate)
            txtBanco.Text = ""
            txtValor.Text = "0,00"
            txtAgencia.Text = ""
            txtCCor.Text = ""
            txtCPort.Text = ""
            txtCDest.Text = ""
            txtCEmit.Text = ""
            txtObs.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Starts a fresh entry by unlocking and clearing the fields, then focusing the document
    ''' number.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click
        Habilitado(True)
        txtDoc.Focus()

    End Sub

    ''' <summary>
    ''' Enter moves from the due date to the bank.
    ''' </summary>
    Private Sub mskDVenc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then txtBanco.Focus()
    End Sub

    ''' <summary>
    ''' Entering the picker always replaces its value with today's date, including a DEnv loaded
    ''' from a cheque.
    ''' </summary>
    Private Sub dtEnv_Enter(sender As Object, e As EventArgs) Handles dtEnv.Enter
        Try
            dtEnv.CustomFormat = "dd/MM/yyyy"
            dtEnv.Value = FormatDateTime(Now, DateFormat.ShortDate)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Delete only blanks the display; Value still holds a date.
    ''' </summary>
    Private Sub dtEnv_KeyDown(sender As Object, e As KeyEventArgs) Handles dtEnv.KeyDown
        If e.KeyCode = Keys.Delete Then
            dtEnv.CustomFormat = " "
        End If
    End Sub

End Class
