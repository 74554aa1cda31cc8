' Lets the user change the management account (Conta Gerencial) of rows in the payables grid from
' the txtCCOnta box, and prepares the form when it loads. The load routine reads numbered keys
' from the shared dtConfigGeral table through the reused dv view and filtro string. It binds
' dtAPagar to dvDocumentos and formats each row up to the first one without an ID. Keys 589 and
' 380 must hold non-zero values; when they are missing or zero, the user is made to supply them
' and they are saved through the Key.BLL objects. dtConfigGeral is reloaded afterwards, so later
' readers of dv see the new values.
Imports System.Reflection
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL

Partial Public Class frmBaixaAP
    Inherits System.Windows.Forms.Form

#Region "Declarações"

#End Region

#Region "Campos Públicos"

#End Region

    ''' <summary>
    ''' Grid of payable documents; both routines below address its cells by column name (ID, CConta,
    ''' CContaTrocada, Saldo, Valor, Pagar, TDoc, Como, DeForma, Origem1), so the bound source must
    ''' provide those columns.
    ''' </summary>
    Public WithEvents dvDocumentos As DataGridView

#Region "Métodos Gerados e Auxiliares"

    ''' <summary>
    ''' Down moves focus into the grid; Enter takes the account code from the first five characters
    ''' of txtCCOnta and writes it into CConta, either for the current row or for all rows. When the
    ''' box is blank, Enter opens the account search instead.
    ''' </summary>
    Private Sub txtCCOnta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCCOnta.KeyDown
        Try
            If e.KeyCode = Keys.Down Then
                ' Needs at least one row; on an empty grid the index fails and the outer Catch
                ' silently ignores it.
                dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
                dvDocumentos.Focus()
            ElseIf e.KeyCode = Keys.Enter Then
                Dim K As Integer = 0
                If txtCCOnta.Text.Trim <> "" Then
                    Try
                        ' The code is read with Val over the first five trimmed characters, so
                        ' "00123 - Despesas" gives Left "00123" and K = 123, while text starting
                        ' with letters gives 0.
                        If Val(ExtencaoSolar.Left(txtCCOnta.Text.Trim, 5)) > 0 Then
                            K = Val(ExtencaoSolar.Left(txtCCOnta.Text.Trim, 5))
                            RelacaoContas(K)
                        Else
                            If Val(ExtencaoSolar.Left(txtCCOnta.Text.Trim, 5)) > 0 Then
                                ChamaFormPesquisaContas(False)
                            Else
                                ' After this notice, execution still continues to the scope
                                ' question below.
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If

                        ' Answering Yes ("LINHA SELECIONADA") limits the change to the current
                        ' row; any other result leads to a second confirmation that applies it to
                        ' every row.
                        frmModalGlobal = New MetroMessageBox("Preste Atenção ?", "Quer que o sistema aplique esta alteração apenas para a LINHA SELECIONADA ?", 5, 0, "NÃO em TODOS", "LINHA SELECIONADA", False, False, "")
                        frmModalGlobal.ShowDialog()

                        Select Case frmModalGlobal.DialogResult
                            Case DialogResult.Yes
                                ' The previous account is copied into CContaTrocada before CConta
                                ' is overwritten; reversing these two lines would store the new
                                ' code in both cells.
                                dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("CContaTrocada").Value = Val(dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("CConta").Value)
                                dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("CConta").Value = Val(ExtencaoSolar.Left(txtCCOnta.Text.Trim, 5))
                                frmModalGlobal = New MetroMessageBox("Pronto !!.", "Conta Gerencial atualizada no registro selecionado.", 3, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                ' Once the change is applied, Button4 gets the lapisPreto16 image
                                ' back and txtCCOnta.MEUBloqueiaDigitacao is set to 0.
                                Button4.Image = My.Resources.lapisPreto16
                                txtCCOnta.MEUBloqueiaDigitacao = 0
                            Case Else

                                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja prosseguir com a troca da Conta Gerencial no grid para a escolhida neste campo ?", 5, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                Select Case frmModalGlobal.DialogResult
                                    Case DialogResult.Yes
                                        For nLin As Integer = 0 To dvDocumentos.RowCount - 1
                                            ' A row whose ID is zero, negative or non-numeric ends
                                            ' the whole handler at once, so later rows, the
                                            ' "Pronto" message and the button reset are skipped.
                                            If Val(dvDocumentos.Rows(nLin).Cells("ID").Value) <= 0 Then Exit Sub
                                            dvDocumentos.Rows(nLin).Cells("CContaTrocada").Value = Val(dvDocumentos.Rows(nLin).Cells("CConta").Value)
                                            dvDocumentos.Rows(nLin).Cells("CConta").Value = Val(ExtencaoSolar.Left(txtCCOnta.Text.Trim, 5))
                                        Next
                                        frmModalGlobal = New MetroMessageBox("Pronto !!.", "Conta Gerencial atualizada nos registros.", 3, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                        Button4.Image = My.Resources.lapisPreto16
                                        txtCCOnta.MEUBloqueiaDigitacao = 0
                                End Select
                        End Select

                    Catch ex As Exception
                        ' Failures inside the Enter branch are shown to the user; failures
                        ' elsewhere in the handler reach the empty outer Catch and are ignored.
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try

                Else
                    ChamaFormPesquisaContas(False)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Button1 and Button2 both recompute the grid through the same RecalculaGrid routine.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        RecalculaGrid()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        RecalculaGrid()
    End Sub

    ''' <summary>
    ''' Builds the form state in order: permissions, labels, grid formatting, configuration keys,
    ''' grid data, mandatory keys 589 and 380, the hidden date pickers, then a fresh reload of
    ''' dtConfigGeral.
    ''' </summary>
    Private Sub frmBaixaAP_Load(sender As Object, e As EventArgs)


        ChecarPermissaoUsuarioModulo()



        ' dtMov holds today's date as short-date text.
        dtMov = FormatDateTime(Now, DateFormat.ShortDate)
        ' A single-space custom format keeps the picker from showing a date until a value is
        ' chosen elsewhere.
        dtDComp.CustomFormat = " "
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            With My.Application.Info.Version
                ' The label shows the running assembly's version plus the connected company's CGC
                ' and Fant; if reading these throws, the Catch writes the version alone.
                lblVersao.Text = "Versão: " & " " &
             Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            End With

        Catch ex As Exception
            lblVersao.Text = "Versão: " & " " &
             Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        PFormataGridView()
        PFormataGridView()

        cboTipo.SelectedIndex = 0

        fade_in()
        Maximizar()


        tm1.Enabled = True

        ' Key 133 picks the cboTipo entry: "1" selects index 0, anything else selects index 1.
        ' dv(0) assumes the key exists, and this part has no local Catch.
        filtro = "CHAVE = 133"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv(0).Row("Dados").ToString = "1" Then
            cboTipo.SelectedIndex = 0
        Else
            cboTipo.SelectedIndex = 1
        End If

        filtro = "CHAVE = 302"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Without key 302, the literal "0,00" is used as the default interest rate text.
            txtJuros.Text = FormatNumber(dv(0).Row("Dados").ToString, 2)
        Else
            txtJuros.Text = "0,00"
        End If

        filtro = "CHAVE = 382"
        ' dv is reused; setting RowFilter replaces the earlier filter, so no new DataView is
        ' needed for each key.
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 382 gives the default person id. Only IdClifor is set on the Pessoa passed to
            ' the lookup, and nomePessoaPadrao keeps its old value when the lookup returns no
            ' rows.
            idCliforPadrao = Val(dv(0).Row("Dados").ToString)
            _Pessoa = New Key.Entidades.Pessoa()
            _Cliente = New Key.Entidades.Cliente()
            _Funcionario = New Key.Entidades.Funcionario()
            _Fornecedor = New Key.Entidades.Fornecedor()

            _Pessoa.IdClifor = idCliforPadrao

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo()
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            Dim dt As DataTable = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
            If dt.Rows.Count > 0 Then nomePessoaPadrao = dt.Rows(0).Item("NClifor").ToString
        End If
        ' After binding, each row is prepared in place; Saldo and Valor are replaced by
        ' two-decimal text.
        dvDocumentos.DataSource = dtAPagar
        For nLin As Integer = 0 To dvDocumentos.RowCount - 1
            ' The loop stops at the first row whose ID cell is Nothing, such as the grid's empty
            ' new-row line.
            If dvDocumentos.Rows(nLin).Cells("ID").Value Is Nothing Then Exit For
            dvDocumentos.Rows(nLin).Cells("DeForma").Value = "Integral"
            Dim DOC As String
            Dim Saldo, Valor As Double
            DOC = dvDocumentos.Rows(nLin).Cells("TDoc").Value.ToString
            ' CDbl on the cell text throws on a blank or non-numeric Saldo or Valor, and this loop
            ' has no Catch.
            Saldo = CDbl(dvDocumentos.Rows(nLin).Cells("Saldo").Value.ToString)
            Valor = CDbl(dvDocumentos.Rows(nLin).Cells("Valor").Value.ToString)
            dvDocumentos.Rows(nLin).Cells("Saldo").Value = FormatNumber(Saldo, 2)
            dvDocumentos.Rows(nLin).Cells("Valor").Value = FormatNumber(Valor, 2)
            dvDocumentos.Rows(nLin).Cells("Origem1").Value = dvDocumentos.Rows(nLin).Cells("Origem1").Value.ToString
            Dim VlrPagar As Double = 0
            VlrPagar = Saldo
            If VlrPagar = 0 Then VlrPagar = Saldo
            If VlrPagar > Saldo Then VlrPagar = Saldo
            ' The document type chooses the payment channel shown in Como: CAR and DIN map to
            ' Caixa, DUP and OUT to Cofre. Any code not listed leaves Como unchanged.
            Select Case DOC
                Case "BOL"
                    dvDocumentos.Rows(nLin).Cells("Como").Value = "Boleto"
                Case "CAR"
                    dvDocumentos.Rows(nLin).Cells("Como").Value = "Caixa"
                Case "DIN"
                    dvDocumentos.Rows(nLin).Cells("Como").Value = "Caixa"
                Case "DUP"
                    dvDocumentos.Rows(nLin).Cells("Como").Value = "Cofre"
                Case "OUT"
                    dvDocumentos.Rows(nLin).Cells("Como").Value = "Cofre"
                Case "CHQ"
                    dvDocumentos.Rows(nLin).Cells("Como").Value = "Cheque"
                Case "CCD"
                    dvDocumentos.Rows(nLin).Cells("Como").Value = "Cartão"
                Case "BCO"
                    dvDocumentos.Rows(nLin).Cells("Como").Value = "PIX/Transferência"
            End Select
            ' _otxtTT accumulates the amount to pay over all processed rows and is added to, not
            ' reset, here.
            _otxtTT += VlrPagar
            If Not VlrPagar = Saldo Then
                dvDocumentos.Rows(nLin).Cells("DeForma").Value = "Parcial"
                dvDocumentos.Rows(nLin).Cells("Pagar").ReadOnly = False
            End If
            ' Pagar can be edited only on rows marked Parcial; Integral rows are locked to the
            ' full amount.
            If dvDocumentos.Rows(nLin).Cells("DeForma").Value.ToString = "Integral" Then
                dvDocumentos.Rows(nLin).Cells("Pagar").ReadOnly = True
            Else
                dvDocumentos.Rows(nLin).Cells("Pagar").ReadOnly = False
            End If
            dvDocumentos.Rows(nLin).Cells("Pagar").Value = FormatNumber(VlrPagar, 2)

        Next
        filtro = "CHAVE = 589"

        dv.RowFilter = filtro
        ' The flag separates a missing key 589, which must be inserted, from a present but empty
        ' or zero key, which must be updated.
        Dim BoolCriarChaveCONTA_PADRAO_CX_VENDA As Boolean = False
        If dv.Count > 0 Then
            contaPadraoCX_VENDA = Val(dv(0).Row("Dados").ToString)
        Else
            BoolCriarChaveCONTA_PADRAO_CX_VENDA = True
        End If

        '----------------------------------------------------------------------------
        ' CONECTOR DE SEGURANÇA E VALIDAÇÃO
        '----------------------------------------------------------------------------
        If BoolCriarChaveCONTA_PADRAO_CX_VENDA OrElse contaPadraoCX_VENDA.Trim = "" OrElse Val(contaPadraoCX_VENDA) = 0 Then
            frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa informar uma conta Gerencial para prosseguir...", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Try
' Reopens the account search until contaPadraoCX_VENDA holds a positive value, so the load cannot
' continue without an account.
GoTo_ANTI_ANTI_ANTI_HORARIO:
                ChamaFormPesquisaContas(True)
                If Val(contaPadraoCX_VENDA) <= 0 Then
                    frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa mesmo informar uma conta Gerencial para prosseguir...", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    GoTo GoTo_ANTI_ANTI_ANTI_HORARIO
                End If

                If BoolCriarChaveCONTA_PADRAO_CX_VENDA Then
                    _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                    ' Inserts key 589 with its description and the chosen account.
                    retorno = _IncluirKey_SysBo.IncluirKey_SysBo(589, "CONTA GERENCIAL PADRAO VENDA CAIXA", Val(contaPadraoCX_VENDA), False)
                    If retorno = False Then

                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589",
                                                             "CONTA GERENCIAL PADRAO VENDA CAIXA" &
                                                             vbNewLine &
                                                             "INCLUA MANUALMENTE.",
                                                             6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        ' When the save fails, the form continues with "0" as its in-memory
                        ' account after telling the user to set it manually.
                        contaPadraoCX_VENDA = "0"
                    End If
                Else
                    _AlterarChaveKeySys = New Key.BLL.AlterarValorKey_SysBo()
                    retorno = _AlterarChaveKeySys.AlterarValorKey_Sys(contaPadraoCX_VENDA, 589)
                    If retorno = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 589",
                                                             "CONTA GERENCIAL PADRAO VENDA CAIXA" &
                                                             vbNewLine &
                                                             "ALTERE MANUALMENTE.",
                                                             6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        contaPadraoCX_VENDA = "0"
                    End If
                End If

            Catch ex As Key.BLL.IncluirKey_SysExceptions
                ' Only IncluirKey_SysExceptions is handled here; any other exception leaves the
                ' load routine.
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                ' The Finally runs on success and on failure, releasing the insert object either
                ' way.
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        End If

        filtro = "CHAVE = 489" 'AMARRA O CAIXA ABERTO AO USUÁRIO LOGADO
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            bytVincularUsuarioAOCaixaVenda = dv(0).Row("Dados").ToString
        End If

        filtro = "CHAVE = 380"
        dv.RowFilter = filtro

        ' Key 380 follows the same insert-or-update pattern as 589, this time for the default
        ' client/supplier code of the sales cash register.
        Dim BoolCriarChaveCodigoClienteCX As Boolean = False
        If dv.Count > 0 Then
            sngCliforCX = Val(dv(0).Row("Dados").ToString)
        Else
            BoolCriarChaveCodigoClienteCX = True
        End If

        '----------------------------------------------------------------------------
        ' CONECTOR DE SEGURANÇA E VALIDAÇÃO
        '----------------------------------------------------------------------------
        If BoolCriarChaveCodigoClienteCX OrElse Val(sngCliforCX) = 0 Then '0 = NULO POIS É VARCHAR
            frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa informar um Fornecedor Padrão para o Caixa Venda antes de prosseguir...", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Try
GoTo_ANTI_ANTI_HORARIO:
                ' Reopens the person search until sngCliforCX holds a positive value.
                ChamaFormPesquisaPessoa()

                If Val(sngCliforCX) <= 0 Then
                    frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa mesmo informar um Cliente Padrão para o Caixa Venda antes de prosseguir...", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    GoTo GoTo_ANTI_ANTI_HORARIO
                End If

                If BoolCriarChaveCodigoClienteCX Then
                    _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                    ' Inserts key 380 with the chosen code.
                    retorno = _IncluirKey_SysBo.IncluirKey_SysBo(380, "CÓDIGO DO CLIENTE/FORNECEDOR PADRAO", Val(sngCliforCX), False)
                    If retorno = False Then

                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 380",
                                                             "CODIGO DO CLIFOR CAIXA VENDA" &
                                                             vbNewLine &
                                                             "INCLUA MANUALMENTE.",
                                                             6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        sngCliforCX = 0
                    End If
                Else
                    _AlterarChaveKeySys = New Key.BLL.AlterarValorKey_SysBo()
                    retorno = _AlterarChaveKeySys.AlterarValorKey_Sys(sngCliforCX, 380)
                    If retorno = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 380",
                                                             "CODIGO DO CLIFOR CAIXA VENDA" &
                                                             vbNewLine &
                                                             "ALTERE MANUALMENTE.",
                                                             6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        sngCliforCX = "0"
                    End If
                End If

            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        End If

        ' Two hidden short-date pickers, 135 pixels wide, are added as child controls of the grid,
        ' which is where they are drawn when shown.
        dtCompe = New DateTimePicker
        dtCompe.Format = DateTimePickerFormat.Short
        dtCompe.Visible = False
        dtCompe.Width = 135
        dvDocumentos.Controls.Add(dtCompe)
        dtEmis = New DateTimePicker
        dtEmis.Format = DateTimePickerFormat.Short
        dtEmis.Visible = False
        dtEmis.Width = 135
        dvDocumentos.Controls.Add(dtEmis)
        ' Key 551 with value 1 enables chkCaixa and any other value disables it; without the key,
        ' its current state is left as is.
        filtro = "CHAVE = 551"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString) = 1 Then
                chkCaixa.Enabled = True
            Else
                chkCaixa.Enabled = False
            End If
        End If

        ' The configuration table and dv are rebuilt from the database, so later filters see keys
        ' 589 and 380 as just saved. A failure here is ignored and leaves the previous table in
        ' place.
        Try
            Dim ObBo As New Key.BLL.ObterValorChaveConfigBo
            dtConfigGeral = New DataTable
            dtConfigGeral = ObBo.ObterDadosChave("", "")
            ObBo = Nothing
            GC.Collect()
            dv = New DataView(dtConfigGeral)
        Catch ex As Exception

        End Try

        ' Timer2 is started only after all of the setup above has finished.
        Timer2.Enabled = True
    End Sub

#End Region

End Class
