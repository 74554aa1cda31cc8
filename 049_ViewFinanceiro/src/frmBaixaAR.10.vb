' Loads a grid of open receivable documents, prepares each row for settlement and applies
' configuration keys read from the shared dtConfigGeral table. On load, the form filters dv by
' CHAVE to read defaults. When the default account (589) or default client (380) is missing or
' zero, it keeps the user in a search form until one is chosen, then inserts or updates that key.
' Later handlers let the user swap the account code on one row or all rows, and spread a discount
' over the rows. Each of those paths ends in RecalculaGrid. Shared fields such as dv, filtro,
' frmModalGlobal, contaPadraoCX_VENDA and sngCliforCX are reused across these steps, so each read
' must set filtro and RowFilter again first.
Imports System.Data.SqlClient
Imports System.Math
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Loguin.Entidades
Imports CrystalDecisions.CrystalReports.Engine
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmBaixaAR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Down moves focus into the grid. Enter turns the typed text into an account code and writes
    ''' it into the grid's CConta cells, either on the current row or on every row.
    ''' </summary>
    Private Sub txtCCOnta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCCOnta.KeyDown
        Try

            ' With an empty grid, Rows(0) throws, and the outer catch swallows that silently.
            If e.KeyCode = Keys.Down Then
                dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
                dvDocumentos.Focus()
            ElseIf e.KeyCode = Keys.Enter Then
                Dim lngContaEscolhida As Integer = 0
                'verifica se digitou algo
                If txtCCOnta.Text.Trim <> "" Then
                    Try
                        'verifica se é um número
                        If Val(txtCCOnta.Text.Trim.Left(5)) > 0 Then
                            lngContaEscolhida = Val(txtCCOnta.Text.Trim.Left(5))
                            ' começa a montar a dv com os dados do cliente no grid
                            RelacaoContas(lngContaEscolhida)
                        Else
                            'verifica se é um número
                            If Val(txtCCOnta.Text.Trim.Left(5)) > 0 Then
                                ChamaFormPesquisaContas(False)
                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6)
                                frmModalGlobal.ShowDialog()
                            End If
                        End If

                        'se for o registro que esta em foco
                        frmModalGlobal = New MetroMessageBox("Preste Atenção ?", "Quer que o sistema aplique esta alteração apenas para a LINHA SELECIONADA ?", 5, 0, "NÃO em TODOS", "LINHA SELECIONADA")
                        frmModalGlobal.ShowDialog()
                        Select Case frmModalGlobal.DialogResult
                            Case Windows.Forms.DialogResult.Yes
                                'trata dados para exibicao
                                dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("CContaTrocada").Value = Val(dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("CConta").Value)
                                dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("CConta").Value = Val(txtCCOnta.Text.Trim.Left(5))

                                frmModalGlobal = New MetroMessageBox("Pronto !!.", "Conta Gerencial atualizada no registro selecionado.", 3)
                                frmModalGlobal.ShowDialog()

                                ' After a change, the button shows the pencil image and the field
                                ' is set to block typing.
                                Button4.Image = My.Resources.Resources.lapisPreto16
                                txtCCOnta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
                            Case Else
                                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja prosseguir com a troca da Conta Gerencial no grid para a escolhida neste campo ?", 5)
                                frmModalGlobal.ShowDialog()
                                Select Case frmModalGlobal.DialogResult
                                    Case Windows.Forms.DialogResult.Yes
                                        'atualiza os dados que ja estão em tela
                                        For x As Integer = 0 To dvDocumentos.RowCount - 1
                                            ' The loop stops at the first row whose ID is 0 or
                                            ' empty. Exit Sub then leaves the whole handler, so
                                            ' the message and field lock below run only when no
                                            ' such row is reached.
                                            If Val(dvDocumentos.Rows(x).Cells("ID").Value) > 0 Then
                                                dvDocumentos.Rows(x).Cells("CContaTrocada").Value = Val(dvDocumentos.Rows(x).Cells("CConta").Value)
                                                dvDocumentos.Rows(x).Cells("CConta").Value = Val(txtCCOnta.Text.Trim.Left(5))
                                            Else
                                                Exit Sub
                                            End If
                                        Next

                                        frmModalGlobal = New MetroMessageBox("Pronto !!.", "Conta Gerencial atualizada nos registros.", 3)
                                        frmModalGlobal.ShowDialog()
                                        Button4.Image = My.Resources.Resources.lapisPreto16
                                        txtCCOnta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
                                End Select


                        End Select


                    Catch ex As Exception
                        ' Errors in the Enter path are shown to the user. Anything thrown
                        ' elsewhere in the handler reaches the outer catch and is dropped without
                        ' a message.
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                        frmModalGlobal.ShowDialog()
                    End Try
                Else
                    ' Empty text opens the account search instead of changing the grid.
                    ChamaFormPesquisaContas(False)

                End If


            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only recalculates the grid totals from the current cell values.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        RecalculaGrid()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        RecalculaGrid()
    End Sub
    ''' <summary>
    ''' Order matters here: dtConfigGeral must already hold the configuration rows when the first
    ''' view over it is built. The table is read again near the end, so the keys after the reload
    ''' see any rows inserted above.
    ''' </summary>
    Private Sub frmBaixaAR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'verifica o acesso em rotinas pertmissao
        ChecarPermissaoUsuarioModulo()

        'vamos informar qual é o usuário logado no sistema
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            ' Pega a versao atual e exibe no label
            Dim version = My.Application.Info.Version
            ' If reading the logged company data throws, the catch writes the label again with the
            ' assembly version only.
            lblVersao.Text = "Versão:" & "  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - " & "CONECTADO" & " : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

            version = Nothing
        Catch ex1 As Exception
            lblVersao.Text = "Versão:" & "  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        dtMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
        ' A single space as custom format leaves the picker looking blank whenever it uses the
        ' custom format.
        dtDComp.CustomFormat = " "

        PFormataGridView()


        PFormataGridView()
        cboTipo.SelectedIndex = 0
        fade_in()
        Maximizar()
        'para a exibição logo na inicialização do sistema
        tm1.Enabled = True
        filtro = "CHAVE = 133"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        ' Key 133 picks the type box entry: the value "1" selects the first entry and any other
        ' value selects the second. This read takes row 0 without checking dv.Count.
        If dv(0).Row("Dados").ToString = "1" Then
            cboTipo.SelectedIndex = 0
        Else
            cboTipo.SelectedIndex = 1
        End If


        filtro = "CHAVE = 302"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 302 fills the interest field with two decimals. The fallback "0,00" uses a comma
            ' as the decimal separator.
            txtJuros.Text = FormatNumber(dv(0).Row("Dados").ToString, 2)
        Else
            txtJuros.Text = "0,00"
        End If

        ' The same view is reused with a new filter, so it still reads the table it was built on.
        filtro = "CHAVE = 382"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 382 holds a default person id. Its name is looked up through
            ' ObterRelacaoClientesBo with only IdClifor set on the Pessoa object, and
            ' nomePessoaPadrao keeps the first row's NClifor.
            idCliforPadrao = Val(dv(0).Row("Dados").ToString)

            _Pessoa = New Pessoa()
            _Cliente = New Cliente()
            _Funcionario = New Funcionario()
            _Fornecedor = New Fornecedor()

            _Pessoa.IdClifor = idCliforPadrao

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo()
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            Dim dtRetorno As DataTable = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")


            If dtRetorno.Rows.Count > 0 Then
                nomePessoaPadrao = dtRetorno.Rows(0)("NClifor").ToString
            End If

        End If

        ' Binding dtAreceber creates the rows that the loop below formats one by one.
        dvDocumentos.DataSource = dtAreceber

        'aqui vamos mudar a cobertura de cada linha para Integral / Parcial e somente na Sbumissao de valores pra soma
        For K1 = 0 To dvDocumentos.RowCount - 1
            ' A row with no ID, such as the grid's blank entry row, ends the formatting loop.
            If dvDocumentos.Rows(K1).Cells("ID").Value Is Nothing Then
                Exit For
            End If
            dvDocumentos.Rows(K1).Cells("DeForma").Value = "Integral"

            Dim SSaldo As Double
            Dim SValor As Double
            Dim tdoc As String = dvDocumentos.Rows(K1).Cells("TDoc").Value.ToString
            ' The cell text is converted to Double with the current culture. Saldo and Valor are
            ' then written back with two decimals.
            SSaldo = dvDocumentos.Rows(K1).Cells("Saldo").Value.ToString
            SValor = dvDocumentos.Rows(K1).Cells("Valor").Value.ToString

            dvDocumentos.Rows(K1).Cells("Saldo").Value = FormatNumber(SSaldo, 2)
            dvDocumentos.Rows(K1).Cells("Valor").Value = FormatNumber(SValor, 2)

            dvDocumentos.Rows(K1).Cells("Origem1").Value = dvDocumentos.Rows(K1).Cells("Origem1").Value.ToString

            ' The amount to receive starts at the row's balance and is capped at it. Each amount
            ' is added to _otxtTT, so that field accumulates the total over all formatted rows.
            Dim DInt As Double = 0
            DInt = SSaldo
            If DInt = 0 Then
                DInt = SSaldo
            End If
            If DInt > SSaldo Then
                DInt = SSaldo
            End If
            ' Document type codes map to a display method, for example BOL to Boleto and both CAR
            ' and DIN to Caixa. A code not listed leaves Como untouched.
            Select Case tdoc
                Case "BOL"
                    dvDocumentos.Rows(K1).Cells("Como").Value = "Boleto"
                Case "CAR"
                    dvDocumentos.Rows(K1).Cells("Como").Value = "Caixa"
                Case "DIN"
                    dvDocumentos.Rows(K1).Cells("Como").Value = "Caixa"
                Case "DUP"
                    dvDocumentos.Rows(K1).Cells("Como").Value = "Cofre"
                Case "OUT"
                    dvDocumentos.Rows(K1).Cells("Como").Value = "Cofre"
                Case "CHQ"
                    dvDocumentos.Rows(K1).Cells("Como").Value = "Cheque"
                Case "CCD"
                    dvDocumentos.Rows(K1).Cells("Como").Value = "Cartão"
                Case "BCO"
                    dvDocumentos.Rows(K1).Cells("Como").Value = "PIX/Transferência"
            End Select

            Me._otxtTT += DInt
            ' An amount that differs from the balance marks the row Parcial. Integral rows get a
            ' read-only Receber cell; Parcial rows can be edited.
            If Not DInt = SSaldo Then
                dvDocumentos.Rows(K1).Cells("DeForma").Value = "Parcial"
                dvDocumentos.Rows(K1).Cells("Receber").ReadOnly = False
            End If

            If dvDocumentos.Rows(K1).Cells("DeForma").Value.ToString = "Integral" Then
                dvDocumentos.Rows(K1).Cells("Receber").ReadOnly = True

            Else
                dvDocumentos.Rows(K1).Cells("Receber").ReadOnly = False
            End If
            ' Receber holds the amount to receive, formatted with two decimals. Button3 later uses
            ' it as the base for each row's share of a discount.
            dvDocumentos.Rows(K1).Cells("Receber").Value = FormatNumber(DInt, 2)
        Next


        filtro = "CHAVE = 589"
        dv.RowFilter = filtro

        Dim novaChave As Boolean = False
        ' Key 589 holds the default cash sale account. A missing row sets novaChave, so the chosen
        ' value is inserted later instead of updated.
        If dv.Count > 0 Then
            contaPadraoCX_VENDA = Val(dv(0).Row("Dados").ToString)
        Else
            novaChave = True
        End If
        If novaChave = True OrElse contaPadraoCX_VENDA.Trim = "" OrElse Val(contaPadraoCX_VENDA) = 0 Then

            frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa informar uma conta Gerencial para prosseguir...", 6)
            frmModalGlobal.ShowDialog()
            Try
                ' The loop ends only when contaPadraoCX_VENDA is above 0, so it relies on
                ' ChamaFormPesquisaContas(True) to set that field. The user cannot leave this step
                ' without choosing an account.
                Do
                    ChamaFormPesquisaContas(True)


                    If Val(contaPadraoCX_VENDA) <= 0 Then
                        frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa mesmo informar uma conta Gerencial para prosseguir...", 6)
                        frmModalGlobal.ShowDialog()
                    End If

                Loop Until Val(contaPadraoCX_VENDA) > 0
                If novaChave = True Then
                    ' When the key is new, it is inserted with its description and the chosen
                    ' account. Otherwise only its value is changed. On failure the user is told to
                    ' do it by hand, and the account falls back to "0".
                    _IncluirKey_SysBo = New IncluirKey_SysBo()
                    'aqui passamos o registro de parametro do formulario para execução se é novo registro ou ediçao
                    retorno = _IncluirKey_SysBo.IncluirKey_SysBo(589, "CONTA GERENCIAL PADRAO VENDA CAIXA", Val(contaPadraoCX_VENDA), False)

                    If Not retorno Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbNewLine & "INCLUA MANUALMENTE.", 6)
                        frmModalGlobal.ShowDialog()
                        contaPadraoCX_VENDA = "0"
                    End If
                Else

                    _AlterarChaveKeySys = New AlterarValorKey_SysBo()
                    'aqui passamos o registro de parametro do formulario para execução se é novo registro ou ediçao
                    retorno = _AlterarChaveKeySys.AlterarValorKey_Sys(contaPadraoCX_VENDA, 589)

                    If Not retorno Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbNewLine & "ALTERE MANUALMENTE.", 6)
                        frmModalGlobal.ShowDialog()
                        contaPadraoCX_VENDA = "0"
                    End If
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If 'fim das opçoes de conta gerencial

        '***********************'
        'pegamos o usuario que podera acessar apenas a baixa de dias anteriores  se já tiver sido fechado o caixa
        filtro = "CHAVE = 489"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 489 is read when present; otherwise bytVincularUsuarioAOCaixaVenda keeps its
            ' previous value.
            bytVincularUsuarioAOCaixaVenda = dv(0).Row("Dados").ToString
        End If

        '***************************
        filtro = "CHAVE = 380"
        dv.RowFilter = filtro

        Dim novaChaveCliente As Boolean = False
        ' Key 380 holds the default client for cash sales. It follows the same pattern as key 589:
        ' the search repeats until sngCliforCX is above 0, then the key is inserted or updated.
        If dv.Count > 0 Then
            sngCliforCX = Val(dv(0).Row("Dados").ToString)
        Else
            novaChaveCliente = True
        End If

        If novaChaveCliente = True OrElse Val(sngCliforCX) = 0 Then
            frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa informar um Cliente Padrão para o Caixa Venda antes de prosseguir...", 6)
            frmModalGlobal.ShowDialog()
            Try
                ' The loop ends only when sngCliforCX is above 0, so it relies on
                ' ChamaFormPesquisaPessoa to set that field.
                Do
                    ChamaFormPesquisaPessoa()


                    If Val(sngCliforCX) <= 0 Then
                        frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa mesmo informar um Cliente Padrão para o Caixa Venda antes de prosseguir...", 6)
                        frmModalGlobal.ShowDialog()
                    End If

                Loop Until Val(sngCliforCX) > 0
                If novaChaveCliente = True Then
                    _IncluirKey_SysBo = New IncluirKey_SysBo()
                    'aqui passamos o registro de parametro do formulario para execução se é novo registro ou ediçao
                    retorno = _IncluirKey_SysBo.IncluirKey_SysBo(380, "CÓDIGO DO CLIENTE/FORNECEDOR PADRAO", Val(sngCliforCX), False)

                    If Not retorno Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 380", "CODIGO DO CLIFOR CAIXA VENDA" & vbNewLine & "INCLUA MANUALMENTE.", 6)
                        frmModalGlobal.ShowDialog()
                        sngCliforCX = 0
                    End If
                Else

                    _AlterarChaveKeySys = New AlterarValorKey_SysBo()
                    'aqui passamos o registro de parametro do formulario para execução se é novo registro ou ediçao
                    retorno = _AlterarChaveKeySys.AlterarValorKey_Sys(sngCliforCX, 380)

                    If Not retorno Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 380", "CODIGO DO CLIFOR CAIXA VENDA" & vbNewLine & "ALTERE MANUALMENTE.", 6)
                        frmModalGlobal.ShowDialog()
                        sngCliforCX = "0"
                    End If
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        End If


        'definindo alguns paramentros para o DatagridComAzul
        dtCompe = New System.Windows.Forms.DateTimePicker()
        dtCompe.Format = DateTimePickerFormat.Short
        dtCompe.Visible = False
        dtCompe.Width = 135
        dtCompe.Height = 48
        dvDocumentos.Controls.Add(dtCompe)

        dtEmis = New System.Windows.Forms.DateTimePicker()
        dtEmis.Format = DateTimePickerFormat.Short
        dtEmis.Visible = False
        dtEmis.Width = 135
        dtEmis.Height = 48
        dvDocumentos.Controls.Add(dtEmis)


        '****************
        'verifica se será possível fazer a alteração de data de emissão nos recebimentos
        'controle o chkCaixa


        filtro = "CHAVE = 551"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 551 equal to 1 enables chkCaixa and any other value disables it. A missing key
            ' leaves the checkbox as designed.
            If Val(dv(0).Row("Dados").ToString) = 1 Then
                chkCaixa.Enabled = True
            Else
                chkCaixa.Enabled = False
            End If
        End If

        '*******************
        'optamos em fazer uma consulta unica e centralizada dos dados da Key_Sys
        'desta forma acabaremos com o excesso de consultas simultaneas
        Try
            Dim _ObterValorChaveConfig As ObterValorChaveConfigBo = New ObterValorChaveConfigBo()
            dtConfigGeral = New DataTable()
            ' The configuration table is read again and dv is rebuilt over the new data. Keys 622
            ' and 624 below therefore see rows inserted earlier in this handler. If the read
            ' fails, the error is dropped and dv keeps its last state.
            dtConfigGeral = _ObterValorChaveConfig.ObterDadosChave("", "")
            _ObterValorChaveConfig = Nothing
            GC.Collect()
            dv = New DataView(dtConfigGeral)
        Catch ex As Exception
        End Try

        'em 20/04/2018- vamos agora verificar se havera emissão de recibo
        filtro = "CHAVE = 622"
        dv.RowFilter = filtro
        ' A missing key 622 is inserted with "0", and the receipt box is left unchecked. An
        ' existing value of 1 checks it.
        If dv.Count = 0 Then
            Try
                'incluir
                _IncluirKey_SysBo = New IncluirKey_SysBo()
                'aqui passamos o registro de parametro do formulario para execução se é novo registro ou ediçao
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(622, "GERAR RECIBO AUTOMATICAMENTE EM BAIXA DE CONTAS RECEBIDAS", "0", False)

                If Not retorno Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 622", "GERAR RECIBO AUTOMATICAMENTE EM BAIXA DE CONTAS RECEBIDAS" & vbNewLine & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                End If
                chkRecibo.Checked = False
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            If Val(dv(0).Row("Dados").ToString) = 1 Then
                chkRecibo.Checked = True
            Else
                chkRecibo.Checked = False
            End If
        End If


        filtro = "CHAVE = 624"
        dv.RowFilter = filtro
        ' A missing key 624 is inserted with "2", and viasRecibo is set to 2 directly. Otherwise
        ' viasRecibo takes the stored value.
        If dv.Count = 0 Then
            Try
                'incluir
                _IncluirKey_SysBo = New IncluirKey_SysBo()
                'aqui passamos o registro de parametro do formulario para execução se é novo registro ou ediçao
                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(624, "VIAS PARA RECIBO EM CASO DE IMPRESSÃO FORÇADA PELA CHAVE 622", "2", False)

                If Not retorno Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 624", "VIAS PARA RECIBO EM CASO DE IMPRESSÃO FORÇADA PELA CHAVE 622" & vbNewLine & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                End If
                viasRecibo = 2
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        Else
            viasRecibo = Val(dv(0).Row("Dados").ToString)
        End If


        ' The timer starts only after every configuration step above has run.
        Timer2.Enabled = True
    End Sub
    ''' <summary>
    ''' Either puts the whole amount from txtDE into the current row's Desc cell, or spreads it over
    ''' all rows in proportion to each row's Receber. Both paths then recalculate.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If optInd.Checked = True Then
            'CARRREGAR O DESPESAS C/ O DESCONTO 
            If dvDocumentos.CurrentRow.Index < 0 Then Exit Sub

            ' The grid's blank entry row is skipped, so no discount is written there.
            If dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).IsNewRow = True Then Exit Sub

            dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("Desc").Value = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtDE.Text.Trim), 2)
        Else
            Dim dDespesas As Double
            Dim dTTProp As Double
            Dim dPercent As Double
            Dim SSaldo As Double

            dDespesas = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtDE.Text.Trim), 2)
            dTTProp = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtTT.Text.Trim), 2)

            ' The share is the discount as a percentage of the total in txtTT. For example, 10
            ' over 200 gives 5, so a row with Receber 50 gets Desc 2.50.
            dPercent = ((dDespesas / dTTProp) * 100)

            For K1 = 0 To dvDocumentos.RowCount - 1
                ' Rows are processed until the first row whose ID is 0 or empty.
                If Val(dvDocumentos.Rows(K1).Cells("ID").Value) = 0 Then
                    Exit For
                End If
                SSaldo = FormatNumber(dvDocumentos.Rows(K1).Cells("Receber").Value.ToString, 2)
                SSaldo = SSaldo * dPercent / 100
                dvDocumentos.Rows(K1).Cells("Desc").Value = FormatNumber(SSaldo, 2)
            Next
        End If

        'chama a pagina de apresentação e pagação
        RecalculaGrid()

    End Sub

    ''' <summary>
    ''' Sets Desc to 0.00 on every row up to the first row without an ID, then recalculates so the
    ''' totals drop the removed discounts.
    ''' </summary>
    Private Sub SolarUIButtonRodape3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape3.Click
        For K1 As Integer = 0 To dvDocumentos.RowCount - 1
            If Val(dvDocumentos.Rows(K1).Cells("ID").Value) = 0 Then
                Exit For
            End If
            dvDocumentos.Rows(K1).Cells("Desc").Value = FormatNumber(0, 2)

        Next
        'chama a pagina de apresentação e pagação
        RecalculaGrid()

    End Sub
End Class
