' Drives the payroll entry form. On load it fetches the user's rights for the FOLHA module into
' permissaoUsuario, fades in and maximizes the window, and proposes the previous month as the
' period. It then reads configuration keys 84, 633, 634 and 635 from the cached dtConfigGeral
' through the shared DataView dv, creating any of 633, 634 and 635 that is missing and writing
' defaults for 633 and 635. Enter keys move focus from field to field; an employee code loads the
' person and starts tm2, whose tick posts a monthly salary entry through btnGravar_Click_1 unless
' one is already recorded for the period. The timers tm1, tm2 and tm3 are one-shot, and the option
' handlers that save key 84 replace dtConfigGeral, so dv is rebuilt after every reload.
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.BLL
Imports Loguin.Entidades
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.Runtime.InteropServices

Imports System.Windows.Forms
Imports System.Drawing
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Fiscal.SolarFiscal.DadosFiscais
Imports Solar.Core
Imports Vendas.BLL
Imports Vendas.Entidades
Imports Rpt.Ficha.Pessoa
Imports NFe.Classes
Imports EmailUnidanfe.BLL
Imports EmailUnidanfe.Entidades
Imports GENERIC.BLL
Imports GENERIC.Entidades
Imports Financeiro.BLL
Imports Financeiro.Entidades

Partial Public Class frmFolhadePagamento
    Inherits System.Windows.Forms.Form

    'OBJETO DE ACESSA A CAMADA BLL EXBIBIR       
    'VARIAVEIS PUBLICAS 

    Public WithEvents txtSalNor As Solar.Core.SolarTextBox_

    'MÉTODO - LIMPAR CONTROLES DO FORMULÁRIO 
    Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)
        'LIMPA OS CADAMPOS DO FORMULÁRIO
        If Limpar = True Then
            ' Only direct children of pnBusca are visited, so text boxes or check boxes nested
            ' inside another container on that panel keep their values. Nothing happens when
            ' Limpar is False, which is the default.
            For Each c As Control In Me.pnBusca.Controls
                If TypeOf c Is SolarTextBox_ Then
                    Dim c2 As SolarTextBox_ = DirectCast(c, SolarTextBox_)
                    If Limpar = True Then c2.Text = ""
                End If
            Next

            ' A second pass over the same direct children of pnBusca unchecks every CheckBox.
            For Each c As Control In Me.pnBusca.Controls
                If TypeOf c Is CheckBox Then
                    Dim c2 As CheckBox = DirectCast(c, CheckBox)
                    If Limpar = True Then c2.Checked = False
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Loads the current user's permission rows for the FOLHA module into the shared
    ''' permissaoUsuario field and also returns it. The field is reset to Nothing first, so after
    ''' any failure both the field and the return value are Nothing. txtCClifor_KeyDown reads
    ''' Rows(0) of this table, so it depends on a successful load.
    ''' </summary>
    Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            'INSTÂNCIA DA CAMADA BLL ATRIBUINDO A UMA VARIÁVEL GLOBAL 'OBJETO'
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "FOLHA", 0)
        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            ' A failure of the permission lookup itself gets a fixed warning text; any other
            ' exception shows its own message in a critical box instead.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.",
                                                            Solar.Core.MetroMessageBox.tipo_MsgBox.Exclamation, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message,
                                                            Solar.Core.MetroMessageBox.tipo_MsgBox.Critical, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The business object is released and a collection is forced whether or not the query
            ' succeeded.
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
    ''' <summary>
    ''' Steps Opacity through 0, 0.5 and 1.0. After the third pass d becomes 1.5, which fails the
    ''' 1.1 test, so the form always ends fully opaque. Refresh makes each step paint, and the 2 ms
    ''' sleep blocks the UI thread between steps.
    ''' </summary>
    Sub fade_in()
        Dim d As Double = 0
        Do
            Me.Opacity = d
            Me.Refresh()
            Threading.Thread.Sleep(2)
            d += 0.5
        Loop While d <= 1.1
    End Sub
    ''' <summary>
    ''' Sizes the form to the working area (the screen minus taskbar and docked bars) of the screen
    ''' that holds its top-left corner, then moves it to coordinate 0,0.
    ''' </summary>
    Private Sub Maximizar()
        Dim d As Screen = Screen.FromPoint(Me.Location)
        Me.Size = d.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    ''' <summary>
    ''' Order matters here: permissions are loaded before any key handler can read permissaoUsuario,
    ''' the default dates are set before the movement date is derived from dtFim, and dv is created
    ''' before the configuration lookups filter it.
    ''' </summary>
    Private Sub frmFolhaDePagamento_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'PASSAR A PERMISSÃO DO USUÁRIO PARA O FORMULARIO DE CADASTRO DE PESSOA 
        Control.CheckForIllegalCrossThreadCalls = False
        ChecarPermissaoUsuarioModulo()
        LimparControles(True)
        ' Appends to the existing text, so the label's design-time text acts as a prefix.
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim vers As Version
            vers = My.Application.Info.Version
            ' If reading DadosEmpresaLogada fails, the catch writes the label again with only the
            ' assembly version.
            Me.lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            vers = Nothing
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        ChecarPermissaoUsuarioModulo()
        fade_in()
        Me.Maximizar()
        ' tm1 moves focus to dtInicio on its first tick and then disables itself.
        tm1.Enabled = True
        ' The default period is the whole previous month: dtInicio is the first day of the month
        ' before today and dtFim the last day of that same month, so in January the period falls
        ' in the previous year.
        dtInicio.Value = FormatDateTime(PrimeiroDiaMes(DateAdd("m", -1, Date.Now)), DateFormat.ShortDate)
        dtFim.Value = FormatDateTime(UltimoDiaMes(dtInicio.Value), DateFormat.ShortDate)
        ' The movement date takes today's day number and combines it with dtFim's month and year.
        ' This assumes a dd/MM/yyyy short date, where the first two characters are the day and
        ' characters 4 and 5 the month. When today is day 31 and dtFim's month has 30 days, the
        ' string is not a valid date, and the catch below falls back to the last day of dtFim's
        ' month.
        Dim data As String = ExtencaoSolar.Left(FormatDateTime(Date.Now, DateFormat.ShortDate), 2) & "/" & Mid(FormatDateTime(dtFim.Value, DateFormat.ShortDate), 4, 2) & "/" & Year(dtFim.Value)

        Try
            dtMov.Value = FormatDateTime(data, DateFormat.ShortDate)
        Catch ex As Exception
            dtMov.Value = FormatDateTime(UltimoDiaMes(dtFim.Value), DateFormat.ShortDate)
        End Try

        ' dv is a filtered view over the cached configuration table; each block below changes
        ' RowFilter to look up one key.
        dv = New DataView(dtConfigGeral)
        'FILTRA PARAMETROS PARA GERAR VALE OU EXIBIR AO FINALIZAR 
        filtro = "CHAVE = 84"
        dv.RowFilter = filtro
        ' Key 84 chooses which option is checked. A stored 1 checks optGerar, any other value
        ' checks optNGerar, and a missing key leaves both as designed. op_Click and
        ' optNGerar_Click write the same 1/2 values back.
        If dv.Count > 0 Then
            Dim dec As Double = Val(dv(0).Row("Dados").ToString)
            If dec = "1" Then
                optGerar.Checked = True
            Else
                optNGerar.Checked = True
            End If
        End If
        'HP SALÁRIO
        filtro = "CHAVE = 633"
        dv.RowFilter = filtro
        ' Key 633 holds the default history code for salary credits. A positive stored value fills
        ' txtHPSalario. A missing key is created with value 0, after which the check below applies
        ' the default.
        If dv.Count > 0 Then
            If dv(0).Row("Dados").ToString > 0 Then
                txtHPSalario.Text = dv(0).Row("Dados").ToString
            End If
        Else
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim alterou As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(633, "CONTA HP PADRÃO PARA CREDITOS DE SALARIO", "0", False)
                If alterou = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de " & "Incluir" & " a Chave de Configuração 633", "CONTA HP PADRÃO PARA CREDITOS DE SALARIO" & vbNewLine & "INCLUA MANUALMENTE.",
                                                                    Solar.Core.MetroMessageBox.tipo_MsgBox.Exclamation, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message,
                                                                Solar.Core.MetroMessageBox.tipo_MsgBox.Critical, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        Dim tmp As Integer = 0

        ' When key 633 gave no positive code (missing, zero or blank), code 1 is assumed. DadosHP
        ' loads it, key 633 is saved as 1, and the whole configuration table is reloaded. For
        ' example, a stored 0 leaves txtHPSalario empty, so the field becomes 1 and the key is
        ' updated to 1.
        If txtHPSalario.Text.Trim = "" OrElse Val(txtHPSalario.Text.Trim) <= 0 Then
            txtHPSalario.Text = "1"
            tmp = CInt(Val(txtHPSalario.Text))
            DadosHP(tmp, 1, "")
            Try
                Dim dadoshistorico As New AlterarValorKey_SysBo ' Instância da camada BLL
                Dim mud As Boolean = dadoshistorico.AlterarValorKey_Sys(txtHPSalario.Text.Trim, "633")
                If mud = False Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")

                Dim obtAlt As New ObterValorChaveConfigBo ' Instância da camada BLL para consultar Config com Apeneas a chave 
                dtConfigGeral = New DataTable : dtConfigGeral = obtAlt.ObterDadosChave("", "")
                obtAlt = Nothing
                dadoshistorico = Nothing
                GC.Collect()

            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro inesperado", ex.Message,
                                                                Solar.Core.MetroMessageBox.tipo_MsgBox.Exclamation, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
            ' dtConfigGeral now refers to a new table, so the view is rebuilt over it; the old dv
            ' would still filter the table loaded before the update.
            dv = New DataView(dtConfigGeral)
        End If
        'HP 13 SALÁRIO
        filtro = "CHAVE = 634"
        dv.RowFilter = filtro
        ' Key 634 (13th salary credit code) is read, or created with 0, the same way. No default
        ' is applied, so txt13Salario stays empty until a positive value is configured.
        If dv.Count > 0 Then
            If dv(0).Row("Dados").ToString > 0 Then
                txt13Salario.Text = dv(0).Row("Dados").ToString
            End If
        Else
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim alterou As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(634, "CONTA HP PADRÃO PARA CREDITOS DE 13 SALARIO", "0", False)
                If alterou = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de " & "Incluir" & " a Chave de Configuração 634", "CONTA HP PADRÃO PARA CREDITOS DE 13 SALARIO" & vbNewLine & "INCLUA MANUALMENTE.",
                                                                    Solar.Core.MetroMessageBox.tipo_MsgBox.Exclamation, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message,
                                                                Solar.Core.MetroMessageBox.tipo_MsgBox.Critical, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If
        'HP Pagamento
        filtro = "CHAVE = 635"
        dv.RowFilter = filtro
        ' Key 635 (payment debit code) follows the same pattern as key 633, with its default
        ' applied below.
        If dv.Count > 0 Then
            If dv(0).Row("Dados").ToString > 0 Then
                txtHPPagamento.Text = dv(0).Row("Dados").ToString
            End If
        Else
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim alterou As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(635, "CONTA HP PADRÃO PARA DÉBITOS PARA PAGAMENTO EM CONTAS A PAGAR / FOLHA", "0", False)
                If alterou = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de " & "Incluir" & " a Chave de Configuração 635", "CONTA HP PADRÃO PARA DÉBITOS PARA PAGAMENTO EM CONTAS A PAGAR / FOLHA" & vbNewLine & "INCLUA MANUALMENTE.",
                                                                    Solar.Core.MetroMessageBox.tipo_MsgBox.Exclamation, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message,
                                                                Solar.Core.MetroMessageBox.tipo_MsgBox.Critical, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        ' Same defaulting as for key 633, but with code 35 and DadosHP mode 3. The second DadosHP
        ' argument differs by caller: 1 for salary, 3 for payment, 0 for manual entry.
        If txtHPPagamento.Text.Trim = "" OrElse Val(txtHPPagamento.Text.Trim) <= 0 Then
            txtHPPagamento.Text = "35"
            tmp = CInt(Val(txtHPPagamento.Text))
            DadosHP(tmp, 3, "")
            Try
                Dim dadoshistorico As New AlterarValorKey_SysBo ' Instância da camada BLL
                Dim mud As Boolean = dadoshistorico.AlterarValorKey_Sys(txtHPPagamento.Text.Trim, "635")
                If mud = False Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")

                Dim obtAlt As New ObterValorChaveConfigBo ' Instância da camada BLL para consultar Config com Apeneas a chave 
                dtConfigGeral = New DataTable : dtConfigGeral = obtAlt.ObterDadosChave("", "")
                obtAlt = Nothing
                dadoshistorico = Nothing
                GC.Collect()

            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro inesperado", ex.Message,
                                                                Solar.Core.MetroMessageBox.tipo_MsgBox.Exclamation, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
            dv = New DataView(dtConfigGeral)
        End If

        ' After the grid columns are formatted, the grid contents are copied into dtMonta, dgvTMP
        ' is pointed at the same grid object, and VerificaDadosGridView runs.
        PFormataGridView() ''FORMATAÇÃO DAS COLUNAS 

        'PROCEDIMENTO JÁ EXISTENTE PARA BUSCAR DADOS
        dtMonta = GetDataTableFromDataGridView(dgvFolha)
        dgvTMP = dgvFolha
        VerificaDadosGridView() 'CONTROLA SE EXISTE ITENS NO GRID 
    End Sub

    'FECHAR E MINIMIZAR 
    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' On Enter, only the first five characters of txtHP are parsed with Val, so an entry such as
    ''' "12 - X" yields code 12, and DadosHP loads that history. A blank field opens the history
    ''' search instead, and a non-positive code shows a warning. In every Enter case tm3 is started,
    ''' so focus moves to txtValor after the handler returns.
    ''' </summary>
    Private Sub txtHP_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtHP.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim tmp As Integer = 0
            If Not txtHP.Text.Trim = "" Then
                Try
                    If Not Val(ExtencaoSolar.Left(txtHP.Text.Trim, 5)) <= 0 Then
                        'EDITANDO OU INSERINDO 
                        tmp = CInt(Val(ExtencaoSolar.Left(txtHP.Text.Trim, 5)))
                        DadosHP(tmp, 0, "")
                        'funciona para gerar o mov baixando sozinho mesmo sem sair do campos
                        tm3.Enabled = True
                    Else
                        If Val(ExtencaoSolar.Left(txtHP.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaHP(0)
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes um Histórico Padrão.",
                                                            Solar.Core.MetroMessageBox.tipo_MsgBox.Exclamation, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message,
                                                                    Solar.Core.MetroMessageBox.tipo_MsgBox.Critical, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                'chama grid para pesquisa 
                ChamaFormPesquisaHP(0)

            End If
            'funciona para gerar o mov baixando sozinho mesmo sem sair do campos
            tm3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter on the employee code first requires the Permis04 flag in the first permission row;
    ''' without it, a warning is shown and nothing else happens. A positive code (first five
    ''' characters, parsed as in txtHP_KeyDown) loads the person through DadosPessoa, and a blank
    ''' field opens the person search. In both cases tm2 is then started, so the salary check runs
    ''' on its next tick.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCClifor.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!",
                                                                    Solar.Core.MetroMessageBox.tipo_MsgBox.Exclamation, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
            Dim tmp As Integer = 0
            If Not txtCClifor.Text.Trim = "" Then
                Try
                    If Not Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) <= 0 Then
                        'EDITANDO OU INSERINDO 
                        tmp = CInt(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)))
                        DadosPessoa(tmp)
                        tm2.Enabled = True

                    Else
                        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa()
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes um Funcionário.",
                                                            Solar.Core.MetroMessageBox.tipo_MsgBox.Exclamation, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message,
                                                                    Solar.Core.MetroMessageBox.tipo_MsgBox.Critical, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                'chama grid para pesquisa 
                ChamaFormPesquisaPessoa()

            End If
            tm2.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Disabling the timer first means focus is set only once.
    ''' </summary>
    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        Me.dtInicio.Focus()
    End Sub

    ''' <summary>
    ''' Enter walks the fields in order: dtInicio to dtFim to txtCClifor, then to txtHP and txtValor
    ''' through the timers. Separately, dtMov leads to txtObsDiversas, where Enter calls
    ''' btnGravar_Click_1.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.dtFim.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Automatic monthly salary posting for the selected employee. It runs only when
    ''' temSalarionoGrid is False, the salary history code is positive, txtSalNor holds a positive
    ''' number, and the history that DadosHP loads has nature C.
    ''' </summary>
    Private Sub tm2_Tick(sender As System.Object, e As System.EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        Try

            If temSalarionoGrid = False Then 'VERIFICA SE JÁ TEM SALÁRIO NO MOVIMENTO DO MES SELECIONADO 
                If Val(txtHPSalario.Text) > 0 Then
                    If isNumero(txtSalNor.Text.Trim) > 0 Then
                        'EDITANDO OU INSERINDO 
                        DadosHP(CInt(Val(txtHPSalario.Text)), 0, "")
                        If dtHP.Rows.Count > 0 Then
                            If dtHP.Rows(0).Item("Natu").ToString = "C" Then
                                _ObterRelacaoCX_FOLHA = New ObterRelacaoCX_FolhaBo
                                'DADOS COM MOVIMENTOS 
                                Dim obterDadosSalario As Boolean = False
                                ' Fetches the cash/payroll relation rows for this person from the
                                ' first day of dtInicio's month to dtFim. The person code is read
                                ' from txtCClifor the same way as in txtCClifor_KeyDown.
                                dtRelacao = _ObterRelacaoCX_FOLHA.ObterRelacaoCX_Folha("", "", "",
                                                                                "", 0, CInt(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))), 0, FormatDateTime(PrimeiroDiaMes(dtInicio.Value), DateFormat.ShortDate),
                                                                                FormatDateTime(dtFim.Value, DateFormat.ShortDate), 0, False)
                                If dtRelacao.Rows.Count > 0 Then
                                    ' A row whose obs contains the salary marker text means a
                                    ' salary was already posted in the period, which blocks a
                                    ' second posting. The match ignores the month suffix, so any
                                    ' marker row inside the date range counts.
                                    For Each dr As DataRow In dtRelacao.Rows
                                        Dim obs As String = dr("obs").ToString.Trim
                                        If obs.Trim.Contains("LANÇAMENTO DE SALÁRIO NORMAL REFERÊNTE MES/ANO") Then
                                            obterDadosSalario = True
                                            Exit For
                                        End If
                                    Next
                                End If
                                _ObterRelacaoCX_FOLHA = Nothing
                                ' When no marker is found, the note is the marker plus
                                ' Mid(date,4,7), which is the MM/yyyy part of a dd/MM/yyyy start
                                ' date, so the scan above finds it on a later run. The value, the
                                ' movement date (built as in the Load handler) and the note are
                                ' filled in before btnGravar_Click_1 is called with Nothing as
                                ' sender and arguments.
                                If Not obterDadosSalario Then
                                    Dim formata As String = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
                                    Dim obs As String = "LANÇAMENTO DE SALÁRIO NORMAL REFERÊNTE MES/ANO : " & Mid(formata, 4, 7)
                                    txtObsDiversas.Text = obs
                                    txtValor.Text = txtSalNor.Text.Trim
                                    Dim data As String = ExtencaoSolar.Left(FormatDateTime(Date.Now, DateFormat.ShortDate), 2) & "/" & Mid(FormatDateTime(dtFim.Value, DateFormat.ShortDate), 4, 2) & "/" & Year(dtFim.Value)
                                    dtMov.Value = FormatDateTime(data, DateFormat.ShortDate)
                                    btnGravar_Click_1(Nothing, Nothing)
                                End If
                            End If
                        End If
                    End If
                End If
            End If


        Catch ex As Exception

        End Try
        ' Any exception raised in the block above is discarded without a message, and focus moves
        ' to txtHP whether or not a posting happened.
        txtHP.Focus()
    End Sub

    ''' <summary>
    ''' One-shot handler started from txtHP_KeyDown; it moves focus to the value field.
    ''' </summary>
    Private Sub tm3_Tick(sender As System.Object, e As System.EventArgs) Handles tm3.Tick
        tm3.Enabled = False
        txtValor.Focus()
    End Sub

    ''' <summary>
    ''' Enter on the period end moves to the employee code.
    ''' </summary>
    Private Sub dtFim_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCClifor.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the movement date moves to the note field.
    ''' </summary>
    Private Sub dtMov_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtMov.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtObsDiversas.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the note calls btnGravar_Click_1 directly, with Nothing as sender and arguments.
    ''' </summary>
    Private Sub txtObsDiversas_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtObsDiversas.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnGravar_Click_1(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Persists key 84: 1 when optGerar is checked, otherwise 2, matching the Load handler, which
    ''' maps 1 to optGerar. The configuration table is then reloaded and dv rebuilt over it so later
    ''' filters see the new value. dv is rebuilt even when the update fails.
    ''' </summary>
    Private Sub op_Click(sender As System.Object, e As System.EventArgs) Handles optGerar.Click
        Try
            Dim dadoshistorico As New AlterarValorKey_SysBo ' Instância da camada BLL
            Dim a As String = "1"
            If optGerar.Checked = False Then
                a = "2"
            End If
            'atualiza valor para parametro GERAR VALE 
            Dim mud As Boolean = dadoshistorico.AlterarValorKey_Sys(a, "84")
            If mud = False Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")

            Dim obtAlt As New ObterValorChaveConfigBo ' Instância da camada BLL para consultar Config com Apeneas a chave 
            dtConfigGeral = New DataTable : dtConfigGeral = obtAlt.ObterDadosChave("", "")
            obtAlt = Nothing
            dadoshistorico = Nothing
            GC.Collect()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro inesperado", ex.Message,
                                                            Solar.Core.MetroMessageBox.tipo_MsgBox.Exclamation, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        dv = New DataView(dtConfigGeral)
    End Sub

    Private Sub txtHPSalario_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtHPSalario.TextChanged

    End Sub

    ''' <summary>
    ''' Mirror of op_Click for optNGerar: checked writes 2 and unchecked writes 1, then the
    ''' configuration is reloaded and dv rebuilt the same way.
    ''' </summary>
    Private Sub optNGerar_Click(sender As System.Object, e As System.EventArgs) Handles optNGerar.Click
        Try
            Dim dadoshistorico As New AlterarValorKey_SysBo ' Instância da camada BLL
            Dim a As String = "1"
            If optNGerar.Checked = True Then
                a = "2"
            End If
            'atualiza valor para parametro GERAR VALE 
            Dim mud As Boolean = dadoshistorico.AlterarValorKey_Sys(a, "84")
            If mud = False Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")

            Dim obtAlt As New ObterValorChaveConfigBo ' Instância da camada BLL para consultar Config com Apeneas a chave 
            dtConfigGeral = New DataTable : dtConfigGeral = obtAlt.ObterDadosChave("", "")
            obtAlt = Nothing
            dadoshistorico = Nothing
            GC.Collect()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro inesperado", ex.Message,
                                                            Solar.Core.MetroMessageBox.tipo_MsgBox.Exclamation, Solar.Core.MetroMessageBox.EnumDefaultBoxes._Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        dv = New DataView(dtConfigGeral)
    End Sub
End Class
