' Fills and edits a bank-reconciliation form for one cash movement. Relaciona is the main loader:
' it queries the cash movement for the form's idCaixa and copies its first row into the controls.
' It then looks up attachments, the destination name (through DadosDestino) and the linked bank
' movement, whose account summary goes to SolarTextBox_1. ChamaFormPesquisaBancos and
' ChamaFormPesquisaContas open modal search forms and write the chosen bank or account back,
' sharing form-level fields such as dtBancos, dtContas, CConta and contaPadraoCX_VENDA with
' RelacaoBancos and RelacaoContas. The remaining handlers gate the issue-date and origin edits
' behind a permission flag, validate the nature field, refresh the time on leaving date pickers
' and move focus on Enter.
Imports Key.Entidades
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Compras.BLL
Imports Key.BLL
Imports System.Data.OleDb
Imports System.Data
Imports Solar.Core
Imports System.Net.Mail
Imports Key.LOG
Imports Wait.BLL
Imports View.Cadastros
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmConcBanco
    Inherits System.Windows.Forms.Form

#Region "CRIOFORMulários"
    ''' <summary>
    ''' Opens the bank search modally and, when a bank code comes back, reloads dtBancos for it and
    ''' writes a one-line account summary (code, name, agency and digit, account and digit, holder)
    ''' into SolarTextBox_1.
    ''' </summary>
    Public Sub ChamaFormPesquisaBancos()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormBancos = New frmConsultaBancos()
            oFormBancos.dtConfigGeral = dtConfigGeral
            oFormBancos.usuario = usuario
            oFormBancos.DadosEmpresaLogada = DadosEmpresaLogada
            ' The wait indicator is closed before ShowDialog so it does not stay up while the user
            ' works in the modal search; the Finally closes it again for the case where building
            ' the search form throws first.
            Wait.BLL.Wait.Close()
            oFormBancos.ShowDialog()
            ' Val turns a blank or non-numeric code into 0, so a search closed without a choice
            ' leaves the summary as it was.
            If Val(oFormBancos._CBCO) > 0 Then
                RelacaoBancos(CInt(oFormBancos._CBCO))
                ' Rows(0) is read directly: if the lookup returned no rows, the index throws and
                ' the Catch below shows the message instead of a summary.
                Dim sCurso As String = String.Format("{0}-{1} | {2}-{3} | {4}-{5} / {6} ", _
                                                     dtBancos.Rows(0).Item("CBco").ToString.ZeroFill(2),
                                                     dtBancos.Rows(0).Item("NBco").ToString.AlinT(15),
                                                     dtBancos.Rows(0).Item("Agencia").ToString.AlinT(5),
                                                     dtBancos.Rows(0).Item("digAg").ToString,
                                                     dtBancos.Rows(0).Item("CCor").ToString.AlinT(8),
                                                     dtBancos.Rows(0).Item("digCC").ToString,
                                                     dtBancos.Rows(0).Item("Correntista").ToString)
                Me.SolarTextBox_1.Text = sCurso
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the management-account search prefiltered to the credit or debit class given by _DC
    ''' and to the "ANALÍTICA" type, and on return writes the chosen code and name to txtCConta.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas(ByVal _DC As DC)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New frmConsultaContaGerencial()
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            If _DC = DC.C Then
                Me.oFormContas.cboClass.Text = "CRÉDITO"
            Else
                Me.oFormContas.cboClass.Text = "DÉBITO"
            End If
            Me.oFormContas.cboTipo.Text = "ANALÍTICA"
            Me.oFormContas._bancos = False
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()
            If Val(oFormContas.CCOnta) > 0 Then
                ' The code is written through ZeroFill(5), then a space and the name, the layout
                ' txtCConta_KeyDown relies on when it reads back the first five characters.
                Me.txtCConta.Text = oFormContas.CCOnta.ToString.Trim.ZeroFill(5) & " " &
                                                   oFormContas.NCOnta.ToString.Trim
                ' contaPadraoCX_VENDA keeps only the padded code, without the name.
                contaPadraoCX_VENDA = oFormContas.CCOnta.ToString.Trim.ZeroFill(5)
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
#End Region


#Region "BUSCARLISTADOS"
    ''' <summary>
    ''' Fills dtBancos with the bank whose code is CBanco. Only the BLL's own exception type is
    ''' caught here, so any other error reaches the caller, which in ChamaFormPesquisaBancos shows
    ''' it in its own Catch. If the query throws, dtBancos keeps whatever it held before.
    ''' </summary>
    Public Sub RelacaoBancos(ByVal CBanco As Integer)
        Try
            _ObterRelacaobancos = New Global.Financeiro.BLL.ObterRelacaobancosBo()
            dtBancos = _ObterRelacaobancos.ObterRelacaobancos(CBanco, "", "", "", "", Nothing, 0, Nothing)
        Catch _ObterRelacaobancosExceptions As ObterRelacaobancosExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _ObterRelacaobancosExceptions.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The BLL object is dropped and a collection forced after every lookup, success or
            ' not, the same cleanup pattern used throughout the form.
            GC.Collect()
            _ObterRelacaobancos = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the person whose IdClifor is idDestino, leaving the customer, employee and supplier
    ''' filters as empty objects, and writes code, hyphen and name into txtCDestino when a row comes
    ''' back. With no row, or on any error, txtCDestino keeps its current text; errors are swallowed
    ''' without a message.
    ''' </summary>
    Public Sub DadosDestino(ByVal idDestino As Integer)
        Dim _Pessoa As New Pessoa
        Dim _Cliente As New Cliente
        Dim _Funcionario As New Funcionario
        Dim _Fornecedor As New Fornecedor
        Dim uRelacaoClientes As New ObterRelacaoClientesBo()
        Dim dtRelacaoUS As DataTable
        Try
            _Pessoa.IdClifor = idDestino
            uRelacaoClientes._Pessoa = _Pessoa
            uRelacaoClientes._Cliente = _Cliente
            uRelacaoClientes._Funcionario = _Funcionario
            uRelacaoClientes._Fornecedor = _Fornecedor
            dtRelacaoUS = uRelacaoClientes.ObterRelacaoClientes("", Nothing, "")
            If dtRelacaoUS.Rows.Count > 0 Then
                Me.txtCDestino.Text = idDestino.ToString.ZeroFill(5) & "-" & dtRelacaoUS.Rows(0).Item("NClifor").ToString
            End If
            uRelacaoClientes = Nothing
        Catch ex As Exception
            GC.Collect()
            uRelacaoClientes = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Loads one cash movement into the form. Most query arguments are the empty defaults declared
    ''' below; the real inputs are Natu, dtMOVCX, idCaixa, DEMONIOCCLIFOR and tipo_, so the caller
    ''' must set those form fields before calling.
    ''' </summary>
    Public Sub Relaciona()
        'Verifico o tipo de lançamento, AP ou RC , assumindo as devidas Naturezas
        dv = New DataView(dtConfigGeral)
        _ObterRelacaoCX_Caixa = New Global.Financeiro.BLL.ObterRelacaoCX_CaixaBo()
        Try
            Dim Natu As String = ""
            ' Only "D" and "C" pass through as the nature filter; any other oAPeRC value leaves
            ' Natu empty.
            Select Case oAPeRC
                Case "D"
                    Natu = "D"
                Case "C"
                    Natu = "C"
            End Select

            Dim cLifor As Integer = DEMONIOCCLIFOR
            Dim gCodPG As Integer = 0
            Dim cPlano As Integer = Nothing

            Dim dvenc As String = ""
            Dim Recof As String = ""
            Dim doc As Integer = 0
            Dim Valor As Double = Nothing
            Dim ccclifor As String = ""
            Dim hra As String = ""
            Dim Obs As String = ""
            Dim CC As String = ""
            Dim varBinBancoCaixa As Boolean = False

            ' Boleto, card and bank movements are flagged through varBinBancoCaixa for the query;
            ' any other tipo_ leaves the flag False.
            If tipo_.Trim = "BOLETO" OrElse tipo_.Trim = "CARTÃO" OrElse tipo_.Trim = "BANCO" Then
                varBinBancoCaixa = True
            End If

            ' The origin field becomes editable only for card movements, so the pencil icon that
            ' opens it is shown just in that case.
            If tipo_.Trim = "CARTÃO" Then
                Me.picEditOrigem.Visible = True
            End If

            ' A porem_ of "CHEQUE" overrides the flag above: the query runs with varBinBancoCaixa
            ' False and tipo_ rewritten to "CHEQUE", and that rewrite stays in the form field
            ' after this call.
            If porem_ IsNot Nothing Then
                If porem_.Trim = "CHEQUE" Then
                    varBinBancoCaixa = False
                    tipo_ = "CHEQUE"
                End If
            End If
            dtRelacaoFluxo = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(Recof, dvenc, dtMOVCX, dtMOVCX,
                                                                        doc, CC, Natu,
                                                                        Valor, cLifor, ccclifor, Obs,
                                                                        idCaixa, hra, gCodPG, 0, "", cPlano, False,
                                                                        False, tipo_, Nothing, False,
                                                                        varBinBancoCaixa, Nothing, "DEmis", "", "", True, True)

            ' Only the first row is used, because the Exit For at the end of the body stops after
            ' it; an empty result leaves the controls untouched.
            For Each Linha As DataRow In dtRelacaoFluxo.Rows
                Me.txtDoc.Text = Linha.Item("Doc").ToString
                ' lblDTEmis holds the short-date text that picEditDEmis_Click later parses back
                ' with CDate, so it must stay a valid date string.
                Me.lblDTEmis.Text = FormatDateTime(Linha.Item("DEmis").ToString, DateFormat.ShortDate)
                Me.dtDTEmis.Value = CDate(Me.lblDTEmis.Text)
                Me.txtCClifor.Text = Linha.Item("CClifor").ToString.ZeroFill(5) & "-" & Linha.Item("NClifor").ToString
                Me.txtNatu.Text = Linha.Item("Natu").ToString
                Me.txtValor.Text = FormatNumber(Linha.Item("Valor").ToString, 2)

                ' A missing VENDA column makes Item throw; the inner Catch then falls back to
                ' Origem1, the same value used when VENDA is blank.
                Try
                    If Linha.Item("VENDA").ToString.Trim <> "" Then
                        Me.txtOrigem.Text = Linha.Item("venda").ToString
                        Me.lblOrigem.Text = Linha.Item("venda").ToString
                    Else
                        Me.txtOrigem.Text = Linha.Item("Origem1").ToString
                        Me.lblOrigem.Text = Linha.Item("Origem1").ToString
                    End If
                Catch ex As Exception
                    Me.txtOrigem.Text = Linha.Item("Origem1").ToString
                    Me.lblOrigem.Text = Linha.Item("Origem1").ToString
                End Try
                ' txtCDestino first gets the raw code, then DadosDestino replaces it with code and
                ' name when the person is found.
                Me.txtCDestino.Text = Linha.Item("CDestino").ToString
                DadosDestino(Val(Linha.Item("CDestino").ToString))
                ' Maps the stored status to the combo's wording: "CONCILIAÇÃO" shows as
                ' "CONCILIAR", and any other value, blank included, shows as "CONCILIADO".
                Me.cboStatus.Text = If(Linha.Item("Status").ToString = "CONCILIAÇÃO", "CONCILIAR", "CONCILIADO")
                Me.txtForma.Text = Linha.Item("Forma").ToString
                Me.dtMov.Value = CDate(FormatDateTime(Linha.Item("DMOv").ToString, DateFormat.ShortDate))
                Me.dtVenc.Value = CDate(FormatDateTime(Linha.Item("DVenc").ToString, DateFormat.ShortDate))
                Me.dtDComp.CustomFormat = "dd/MM/yyyy"
                ' An empty or unparseable compensation date falls back to today's date.
                If IsDate(Linha.Item("DComp").ToString) Then
                    Me.dtDComp.Value = CDate(FormatDateTime(Linha.Item("DComp").ToString, DateFormat.ShortDate))
                Else
                    Me.dtDComp.Value = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))
                End If

                Me.mskHora.Text = Linha.Item("HMOv").ToString
                Me.txtObs.Text = Linha.Item("Obs").ToString

                _ObterRelacaoAnexoBo = New ObterRelacaoAnexoBo()
                ' Attachments are matched on the document number and the first five characters of
                ' txtCDestino, the zero-filled destination code. The grid is only rebound when
                ' something is found, so an earlier binding stays otherwise.
                dtAnexos = _ObterRelacaoAnexoBo.ObterRelacaoAnexos(Me.txtDoc.Text.Trim(), Me.txtCDestino.Text.Trim.ToString.Left(5), "", Nothing, "", " Like ", Nothing)
                If dtAnexos.Rows.Count > 0 Then
                    Me.dgvScanner.DataSource = dtAnexos
                    VerificaDadosGridAnexops()
                End If
                _ObterRelacaoAnexoBo = Nothing
                GC.Collect()

                Dim CliforLinha As Integer = 0
                Dim Vivia As Integer = 0
                If Me.txtNatu.Text.Trim = "C" Then
                    CliforLinha = Linha.Item("CClifor").ToString
                End If

                ' Looks for the bank movement matching this document, nature, value and origin;
                ' txtOrigem is read here, so the origin choice above must run first.
                _ObterRelacaoCX_BancoBo = New Global.Financeiro.BLL.ObterRelacaoCX_BancoBo()
                dtMovBanco = _ObterRelacaoCX_BancoBo.ObterRelacaoCX_Banco("", 0, Me.txtDoc.Text.Trim, Nothing,
                                                                          Nothing, "DVenc", 0, "", Linha.Item("Natu").ToString,
                                                                          Linha.Item("Valor").ToString, If(Linha.Item("Natu").ToString.Trim <> "C", CliforLinha, 0), "", 0, "", "", 0, False, "", 0, 0, "", "",
                                                                          Me.txtOrigem.Text.Trim, False, "", "")
                If dtMovBanco.Rows.Count > 0 Then
                    ' A bank code of 0 or blank means no bank is linked, and the destination and
                    ' compensation date taken from the cash row are kept.
                    If Val(dtMovBanco.Rows(0).Item("CBco").ToString.Trim) > 0 Then

                        Dim sCurso As String = String.Format("{0}-{1} | {2}-{3} | {4}-{5} / {6} ", _
                                                             dtMovBanco.Rows(0).Item("CBco").ToString.ZeroFill(2),
                                                             dtMovBanco.Rows(0).Item("NBco").ToString.AlinT(15),
                                                             dtMovBanco.Rows(0).Item("Agencia").ToString.AlinT(5),
                                                             dtMovBanco.Rows(0).Item("digAg").ToString,
                                                             dtMovBanco.Rows(0).Item("CCor").ToString.AlinT(8),
                                                             dtMovBanco.Rows(0).Item("digCC").ToString,
                                                             dtMovBanco.Rows(0).Item("Correntista").ToString)
                        ' A linked bank movement overrides the destination and compensation date
                        ' taken from the cash row.
                        Me.txtCDestino.Text = dtMovBanco.Rows(0).Item("CdESTINO").ToString.Trim.ZeroFill(5) & "-" & dtMovBanco.Rows(0).Item("NDestino").ToString.Trim
                        If String.IsNullOrEmpty(dtMovBanco.Rows(0).Item("DComp").ToString) = False Then
                            Me.dtDComp.Value = CDate(FormatDateTime(dtMovBanco.Rows(0).Item("DComp").ToString, DateFormat.ShortDate))
                            Me.dtDComp.CustomFormat = "dd/MM/yyyy"
                        Else
                            ' A single-space custom format makes the date picker display blank,
                            ' marking the compensation date as unset.
                            Me.dtDComp.CustomFormat = " "
                        End If
                        Me.SolarTextBox_1.Text = sCurso
                    End If
                End If

                _ObterRelacaoCX_BancoBo = Nothing
                GC.Collect()
                Exit For
            Next



        Catch ex As Exception
            ' Any failure, including CDate on a bad movement or due date, stops filling mid-row
            ' and shows the message; controls already set keep their values.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCX_Caixa = Nothing
            GC.Collect()
            ' Focus returns to the document field whether or not loading succeeded.
            Me.txtDoc.Focus()
        End Try
    End Sub

    Public Sub VerificaDisponibilidadeTalaoCheques(ByVal cBanco As String, ByVal folha As String, ByVal cdestino As String)
        Try
            If Val(Me.CConta) <= 0 Then
                Exit Sub
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Fills dtContas with the management account coded CConta; a non-positive code returns without
    ''' touching dtContas. The BLL's own exception shows a generic support message instead of its
    ''' text, while any other error shows its message.
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Integer)
        Try
            If Val(CConta) <= 0 Then
                Exit Sub
            End If
            _ObterRelacaoContas = New Cadastro.BLL.ObterRelacaoContaGerencialBo()
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "", "A", "", Nothing, "")
        Catch uRelacaoContaExceptions As ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The first tick stops the timer and disposes the form, so the timer acts as a one-shot
    ''' delayed close.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        MyBase.Dispose()
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggles the origin field between display (Tag "a", label visible) and edit (Tag "e", textbox
    ''' visible). Only users whose first permission row has Permis07 set may toggle; others get an
    ''' access-denied message.
    ''' </summary>
    Private Sub picEditOrigem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEditOrigem.Click
        If CBool(permissaoUsuario.Rows(0).Item("Permis07")) Then
            If Me.picEditOrigem.Tag Is "a" Then
                Me.picEditOrigem.Tag = "e"
                lblOrigem.Visible = False
                ' Entering edit copies the label into the textbox, and confirming copies it back,
                ' so lblOrigem shows the last confirmed value.
                Me.txtOrigem.Text = Me.lblOrigem.Text
                Me.txtOrigem.Visible = True
                Me.txtOrigem.Focus()
                ' The green check icon marks edit mode; clicking it again confirms and restores
                ' the pencil.
                Me.picEditOrigem.Image = My.Resources.check16Verde
            Else
                If Me.picEditOrigem.Tag Is "e" Then
                    Me.picEditOrigem.Image = My.Resources.lapisPreto16
                    Me.picEditOrigem.Tag = "a"
                    Me.txtOrigem.Visible = False
                    Me.lblOrigem.Text = Me.txtOrigem.Text
                    Me.lblOrigem.Visible = True
                End If
            End If
        Else
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Hover and leave only swap the pencil colour in display mode, so the check icon stays visible
    ''' while editing.
    ''' </summary>
    Private Sub picEditOrigem_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEditOrigem.MouseHover
        If Me.picEditOrigem.Tag Is "a" Then
            Me.picEditOrigem.Image = My.Resources.lapisVermelho16
        End If
    End Sub

    Private Sub picEditOrigem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEditOrigem.MouseLeave
        If Me.picEditOrigem.Tag Is "a" Then
            Me.picEditOrigem.Image = My.Resources.lapisPreto16
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as picEditOrigem_Click for the issue date, using the dtDTEmis picker instead of
    ''' a textbox and the same Permis07 gate.
    ''' </summary>
    Private Sub picEditDEmis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEditDEmis.Click
        If CBool(permissaoUsuario.Rows(0).Item("Permis07")) Then
            If Me.picEditDEmis.Tag Is "a" Then
                Me.picEditDEmis.Tag = "e"
                Me.lblDTEmis.Visible = False
                ' CDate needs lblDTEmis to hold a date; Relaciona and the confirm branch below
                ' both write one there.
                Me.dtDTEmis.Value = CDate(Me.lblDTEmis.Text)
                Me.dtDTEmis.Visible = True
                Me.dtDTEmis.Focus()
                Me.picEditDEmis.Image = My.Resources.check16Verde
            Else
                If Me.picEditDEmis.Tag Is "e" Then
                    Me.picEditDEmis.Image = My.Resources.lapisPreto16
                    Me.picEditDEmis.Tag = "a"
                    Me.dtDTEmis.Visible = False
                    ' The picker's displayed text, not its Value, is copied back, so the label
                    ' follows the picker's display format.
                    Me.lblDTEmis.Text = Me.dtDTEmis.Text
                    Me.lblDTEmis.Visible = True
                End If
            End If
        Else
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If
    End Sub

    Private Sub picEditDEmis_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEditDEmis.MouseHover
        If Me.picEditDEmis.Tag Is "a" Then
            Me.picEditDEmis.Image = My.Resources.lapisVermelho16
        End If
    End Sub

    Private Sub picEditDEmis_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEditDEmis.MouseLeave
        If Me.picEditDEmis.Tag Is "a" Then
            Me.picEditDEmis.Image = My.Resources.lapisPreto16
        End If
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Only "C" or "D" is accepted, after trimming; any other value shows a warning and sends focus
    ''' to txtDoc.
    ''' </summary>
    Private Sub txtNatu_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNatu.Leave
        If Me.txtNatu.Text.Trim <> "D" AndAlso Me.txtNatu.Text.Trim <> "C" Then
            frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Os valores aceitos neste campo serão somente 'C' ou 'D'.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Me.txtDoc.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Handles Enter in the account field. Nothing happens while MEUBloqueiaDigitacao is vazio. A
    ''' blank field opens the account search; otherwise the first five characters are read as the
    ''' account code. An oAPeRC of "AP" picks the debit class, and any other value picks credit.
    ''' Errors outside the inner Try are swallowed.
    ''' </summary>
    Private Sub txtCConta_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCConta.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If Me.txtCConta.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.vazio Then
                    Return
                Else
                    If Me.txtCConta.Text.Trim <> "" Then
                        Try

                            ' Example: text "00012 X" gives Val("00012") = 12, which becomes
                            ' CConta and is looked up.
                            If Val(Me.txtCConta.Text.Trim.Left(5)) > 0 Then
                                Me.CConta = Val(Me.txtCConta.Text.Trim.Left(5))
                                If Me.oAPeRC = "AP" Then
                                    RelacaoContas(Me.CConta, DC.D)
                                Else
                                    RelacaoContas(Me.CConta, DC.C)
                                End If
                            Else
                                ' Reached when those five characters read as zero or non-numeric,
                                ' for example "ABCDE"; Val gives 0 again here, so this branch ends
                                ' in the request to select an account.
                                If Val(Me.txtCConta.Text.Trim.Left(5)) > 0 Then
                                    If Me.oAPeRC = "AP" Then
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
                        If Me.oAPeRC = "AP" Then
                            ChamaFormPesquisaContas(DC.D)
                        Else
                            ChamaFormPesquisaContas(DC.C)
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

#Region "TRATATAMENTOSDEDatas"

    ''' <summary>
    ''' Leaving any of the date pickers refreshes mskHora with the current time in long-time format,
    ''' so the stored hour follows the last date edit.
    ''' </summary>
    Private Sub dtDComp_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtDComp.Leave
        Me.mskHora.Text = FormatDateTime(Date.Now, DateFormat.LongTime)
    End Sub

    Private Sub dtDTEmis_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtDTEmis.Leave
        Me.mskHora.Text = FormatDateTime(Date.Now, DateFormat.LongTime)
    End Sub

    Private Sub dtMov_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtMov.Leave
        Me.mskHora.Text = FormatDateTime(Date.Now, DateFormat.LongTime)
        Try
            ' mecheucomData is set when the movement date's day differs from dataHoradeHj. It is
            ' never cleared here, and text that fails to parse as a date is ignored.
            If DateValue(dataHoradeHj) <> DateValue(dtMov.Text) Then
                mecheucomData = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dtVenc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtVenc.Leave
        Me.mskHora.Text = FormatDateTime(Date.Now, DateFormat.LongTime)
    End Sub

    ''' <summary>
    ''' Enter walks the fields in order: dtMov, dtVenc, dtDComp, mskHora, cboStatus, then txtObs.
    ''' </summary>
    Private Sub dtMov_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtMov.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.dtVenc.Focus()
        End If
    End Sub

    Private Sub dtVenc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtVenc.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.dtDComp.Focus()
        End If
    End Sub

    Private Sub dtDComp_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDComp.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.mskHora.Focus()
        End If
    End Sub

    Private Sub mskHora_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskHora.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cboStatus.Focus()
        End If
    End Sub
    Private Sub cboStatus_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStatus.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtObs.Focus()
        End If
    End Sub

#End Region

End Class
