' Applies a monthly IGPM percentage to the receivable balances in dtAreceber, driven by a timer
' handler that reads and maintains configuration keys 638 (the control date) and 621 (the index).
' DispararTimer checks key 638 through the shared view dv, asks the user for the date and the
' index with input boxes, saves them, reloads dtConfigGeral and rebuilds dv, then calls Relaciona
' and AplicarIGPM_MENSAL. AplicarIGPM_MENSAL looks up each receivable's client in dtPessoa and
' passes the raised balance to AlrerarSaldo, which saves it and writes a log line. The routines
' share the fields dv, filtro, indiceIGPM, igpmMesAno, dtConfigGeral and the progress bar pbG.
Imports System.Timers.Timer
Imports VIew.Cadastros
Imports Solar.Core
Imports System.Data.SqlClient
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Partial Public Class meupinto
    Inherits System.Windows.Forms.Form

#Region " Interface "

#End Region

    Public Sub AplicarIGPM_MENSAL()
        Wait.BLL.Wait.Close()
        'Aplica o Indice deste mês as contas à receber
        Try
            ' Progress bar setup errors are swallowed, so a bar problem never stops the update
            ' run; Maximum equals the row count and each row advances one step.
            pbG.Minimum = 0
            pbG.Value = 0
            pbG.Step = 1
            pbG.Maximum = dtAreceber.Rows.Count
            pbG.Visible = True
            pbG.DisplayFormat = dtAreceber.Rows.Count.ToString & ", contas para analisar > {0}% Aguarde e, NÃO ACESSEM CONTAS A RECEBER AINDA."
        Catch ex As Exception
        End Try


        Dim dvPessoa As New DataView ' Dataview
        ' The view is built after DadosPessoa runs, so it reflects dtPessoa as that call leaves
        ' it.
        DadosPessoa(0, "", "")
        dvPessoa = New DataView(dtPessoa)
        Dim filtro As String = ""
        Try
            ' Nothing is changed when the index is zero or negative.
            If indiceIGPM > 0 Then 'Se o IGPM é maior que 0
                For Each dr As DataRow In dtAreceber.Rows
                    Dim codCli As Integer = dr("CCLifor")
                    filtro = "CCLifor = " & codCli
                    dvPessoa.RowFilter = filtro
                    If dvPessoa.Count > 0 Then
                        ' Clients whose Suframa value evaluates to 9 are skipped; Val gives 0 for
                        ' non-numeric text, so those clients are still processed.
                        If Val(dvPessoa(0).Row("Suframa").ToString()) <> 9 Then
                            Dim valorAIGPM As Double = 0
                            If Not String.IsNullOrEmpty(dr("AIGPM").ToString()) Then
                                ' A blank or non-numeric AIGPM counts as 0.
                                valorAIGPM = If(IsNumeric(dr("AIGPM").ToString()), CDbl(dr("AIGPM").ToString()), 0)
                            End If
                            ' AlrerarSaldo stores the applied index in AIGPM, so a row already
                            ' raised by the current index matches here and is not raised twice.
                            If indiceIGPM <> valorAIGPM Then
                                'Se o valor do IGPM são diferentes."
                                Dim valor As Double = 0.0
                                ' New balance is Saldo plus Saldo times the index percentage; e.g.
                                ' Saldo 1000 with index 0.5 gives 1000 * 0.5 / 100 + 1000 = 1005.
                                ' A non-numeric Saldo yields 0.
                                valor = If(IsNumeric(dr("Saldo").ToString()), (CDbl(dr("Saldo").ToString()) * indiceIGPM / 100) + CDbl(dr("Saldo").ToString()), 0)
                                ' Zero results, and negative balances under a positive index, are
                                ' not saved.
                                If valor > 0.0 Then
                                    AlrerarSaldo(dr("id"), valor, dr("DOC").ToString(), indiceIGPM, True)
                                End If
                            End If
                        End If
                    End If
                    ' Wraps the bar back to 0 when it is already full, so PerformStep never runs
                    ' past Maximum.
                    If pbG.Value = pbG.Maximum Then
                        pbG.Value = 0
                    End If
                    pbG.PerformStep()
                Next
            End If
        Catch ex As Exception
            pbG.Value = 0
            pbG.Visible = False
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            pbG.Value = 0
            pbG.Visible = False
            Wait.BLL.Wait.Close()
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Saves a new balance, and optionally the applied index and IGPM flag, for one receivable by
    ''' id, returning the business object's result. On success it appends a log line; on failure or
    ''' an exception it shows a message and returns False, since retorno is reset first.
    ''' </summary>
    Public Function AlrerarSaldo(id As Integer, novovalor As Double, documento As String,
                               Optional _AIGPM As Double? = Nothing, Optional _IGPM As Boolean? = Nothing) As Boolean
        'SUB para ALTERAR o saldo do Contas a receber.
        retorno = False
        Try
            _AlterarAReceber = New AlterarAReceberBo()
            _Areceber = New Key.Entidades.AReceber
            ' The balance is formatted to two decimals before it is stored.
            _Areceber.Saldo = FormatNumber(novovalor, 2)
            _Areceber.IGPM = _IGPM
            _Areceber.AIGPM = _AIGPM
            _Areceber.ID = id

            _AlterarAReceber._AReceber = _Areceber
            retorno = _AlterarAReceber.AlterarAReceber()

            If Not retorno Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos Alterar a parcela no Contas À Receber :  " & Me.txtDocumento.Text.Trim.ToString & " para esta operação.")
                frmModalGlobal.ShowDialog()
            Else
                Me._log = New Key.LOG.KeyLog
                ' Log file name is the user code, user name and today's short date passed through
                ' PreparaStringNFe, so each user gets one file per day.
                Dim _nomeArquivoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
                ' Log fields are separated by "|": action with document, application user, Windows
                ' user, timestamp.
                Me.msgLog = "Alterou " & "Contas a Receber pela Atualização do Saldo do Documento : " & documento.Trim.ToString() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                Me._log.Log(Me._pathApp & "\LOG\", Me.msgLog, _nomeArquivoLog)
                Me._log = Nothing
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _AlterarAReceber = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function
    ''' <summary>
    ''' Opens the account search dialog preset to CRÉDITO and ANALÍTICA accounts. With bytOP 0 the
    ''' chosen account fills txtParametro; any other value fills txtCConta, keeps the code as the
    ''' cash-sale default account and moves focus to txtValor.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas(Optional bytOP As Byte = 0)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New frmConsultaContaGerencial
            oFormContas.dtConfigGeral = Me.dtConfigGeral
            oFormContas.usuario = Me.usuario
            oFormContas.DadosEmpresaLogada = Me.DadosEmpresaLogada
            oFormContas.cboClass.Text = "CRÉDITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            ' The wait window is closed before the modal dialog opens so it does not sit over it.
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()
            ' A code of 0 or a non-numeric code means nothing was chosen, and the fields are left
            ' unchanged.
            If Val(oFormContas.CCOnta) > 0 Then
                If bytOP = 0 Then
                    Me.txtParametro.Text = ZeroFill(oFormContas.CCOnta.ToString.Trim, 5) & " " & oFormContas.NCOnta.ToString().Trim
                Else
                    Me.txtCConta.Text = ZeroFill(oFormContas.CCOnta.ToString.Trim, 5) & " " & oFormContas.NCOnta.ToString().Trim
                    Me.contaPadraoCX_VENDA = ZeroFill(oFormContas.CCOnta.ToString.Trim, 5)
                    Me.txtValor.Focus()
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the user's permissions for the ARECEBER module, or Nothing when the lookup fails,
    ''' since permissaoUsuario is cleared first. The module's own exception type gets a warning; any
    ''' other error shows its message.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "ARECEBER", 0)
            Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New MetroMessageBox(
                    "Falha na consulta",
                    "Encontramos problemas ao retornar As permissões Do usuário para o módulo selecionado.", MetroMessageBoxIcon.Warning
                )
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
    Public Sub DispararTimer(ByVal seder As Object, ByVal e As System.Timers.ElapsedEventArgs)
        ' tempopg is disabled before any prompt, so another elapsed event cannot start a second
        ' run while dialogs are open.
        tempopg.Enabled = False
        Dim buscou As Boolean = False
        Wait.BLL.Wait.Close()
        filtro = "CHAVE = 638"

        dv.RowFilter = filtro
        If dv.Count > 0 Then
            igpmMesAno = dv(0).Row("Dados").ToString().Trim
            ' Both dates are compared from the third character on; with a day-first short date
            ' this skips the day, so a stored date in the current month and year matches and the
            ' flow later leaves through Saida without applying anything.
            If Mid(igpmMesAno, 3, 10) = Mid(FormatDateTime(Date.Now, DateFormat.ShortDate), 3, 10) Then
                GoTo BuscarM_IGPM
            End If
        Else
            ' When key 638 is missing it is created empty; if that fails the date prompt is
            ' skipped and buscou stays False.
            Me._IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
            Dim incluir As Boolean = Me._IncluirKey_SysBo.IncluirKey_SysBo(638, "CONTROLE DIA/MES/ANO IGPM", "", False)
            If Not incluir Then
                frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 638", "CONTROLE DIA/MES/ANO IGPM" & vbCrLf & "INCLUA MANUALMENTE.", MetroMessageBoxIcon.Warning)
                frmModalGlobal.ShowDialog()
                indiceIGPM = Nothing
                GoTo BuscarM_IGPM
            Else
                frmModalGlobal = New MetroMessageBox("Controle de IGPM.", "Informar dia/mês/ano", MetroMessageBoxIcon.Information)
                frmModalGlobal.ShowDialog()
            End If
        End If

Novamente:

        Dim mtxt As String = FormatDateTime(Date.Now(), DateFormat.ShortDate)
        mtxt = mtxt
        Dim frmDateBaixa As New Form
        frmDateBaixa.TopMost = True
        frmDateBaixa = New MetroImputBox("Controle de IGPM ", " Informe o DIA/MÊS/ANO", "", mtxt)
        frmDateBaixa.ShowDialog()

        Dim sData As String = frmDateBaixa.Text.Trim
        ' The date prompt repeats until ValidaData accepts the text.
        If Not ValidaData(sData) Then
            GoTo Novamente
        Else
            Me._AlterarChaveKeySys = New Key.BLL.AlterarValorKey_SysBo
            Dim alterar As Boolean = Me._AlterarChaveKeySys.AlterarValorKey_Sys(sData, 638)
            If Not alterar Then
                frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 638", "CONTROLE DIA/MES/ANO IGPM" & vbCrLf & "ALTERE MANUALMENTE.", MetroMessageBoxIcon.Warning)
                frmModalGlobal.ShowDialog()
            End If
            Dim controlDatas As New Key.BLL.ObterValorChaveConfigBo
            dtConfigGeral = New DataTable
            ' Config is reloaded after the save so dv, which the later lookups filter, sees the
            ' stored value.
            dtConfigGeral = controlDatas.ObterDadosChave("", "")
            controlDatas = Nothing
            _AlterarChaveKeySys = Nothing
            dv = New DataView(dtConfigGeral)
            GC.Collect()
            igpmMesAno = sData
            buscou = True
        End If

BuscarM_IGPM:
        filtro = "CHAVE = 621"

        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' An existing key 621 supplies the index.
            indiceIGPM = isNumero(dv(0).Row("Dados").ToString())
        Else
            Dim frmIndice As New Form
            frmIndice = New MetroImputBox("Informe o Índice do ", " I.G.P.M", "", "0,00")
            frmIndice.ShowDialog()
            Me._IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
            ' A missing key 621 is created with the typed index and, if that succeeds, the flow
            ' jumps straight to reloading config and applying it; if creation fails the method
            ' exits with no application.
            Dim incluir As Boolean = Me._IncluirKey_SysBo.IncluirKey_SysBo(621, "ÍNDICE DO IGPM", isNumero(frmIndice.Text), False)
            If Not incluir Then
                frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbCrLf & "INCLUA MANUALMENTE.", MetroMessageBoxIcon.Warning)
                frmModalGlobal.ShowDialog()
                indiceIGPM = Nothing
            Else
                indiceIGPM = isNumero(frmIndice.Text)
                GoTo AtualizarIndice
            End If
            Exit Sub
        End If

        ' Only a run that just stored a new date goes on to ask for and apply the index; otherwise
        ' Saida only refreshes indiceIGPM.
        If buscou Then
            indiceIGPM = isNumero(dv(0).Row("Dados").ToString())
        Else
            GoTo Saida
        End If
Informarigpm:
        Dim frmInformaIGPM As Form = New Form
        ' The prompt is prefilled with the current index so the user can confirm or change it.
        frmInformaIGPM = New MetroImputBox("Informe o Índice do ", " I.G.P.M", "", indiceIGPM)
        frmInformaIGPM.ShowDialog()
        'Tenho que alterar o valor do indice do IGPM no Banco,.
        indiceIGPM = isNumero(frmInformaIGPM.Text)
        ' The prompt is shown again until the value is numeric.
        If Not IsNumeric(indiceIGPM) Then
            GoTo Informarigpm
        End If
        Dim alterarDados_03 As Key.BLL.AlterarValorKey_SysBo = New Key.BLL.AlterarValorKey_SysBo
        Dim alterardado_03_ok As Boolean = alterarDados_03.AlterarValorKey_Sys(indiceIGPM, 621)
        If Not alterardado_03_ok Then
            ' This block has no Try, so a failed save leaves the method with this exception.
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        Else
            GoTo AplicarIndice
        End If
AtualizarIndice:
        indiceIGPM = isNumero(frmInformaIGPM.Text)
        Dim controlDatasIndice As New Key.BLL.ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        ' Config is reloaded so dv reflects the newly created key 621.
        dtConfigGeral = controlDatasIndice.ObterDadosChave("", "")
        controlDatasIndice = Nothing
        alterarDados_03 = Nothing
        dv = New DataView(dtConfigGeral)
        GC.Collect()
AplicarIndice:
        ' Relaciona runs before the application pass, and neither runs unless the index is
        ' positive.
        If Me.indiceIGPM > 0 Then
            Relaciona(True, True, "")
            AplicarIGPM_MENSAL()
        End If
        Exit Sub
Saida:
        indiceIGPM = isNumero(dv(0).Row("Dados").ToString())
    End Sub

End Class
