' Handles three jobs for the purchase-entry form: resolving an internal operation and its tax
' code, listing scanned attachments, and turning selected freight documents into one payable.
' RelacaoCOI loads an operation into dtCOI and fills the COI, CST, CFOP, account and PIS controls.
' ChamaFormPesquisaCOI opens the search dialog and passes the chosen code to RelacaoCOI.
' DadosDoCST needs dtCOI to have rows and reopens that dialog when it is empty. ConverterFretes
' first marks the checked freight rows with the boleto number, then builds one Apagar record from
' their summed value; several handlers also append a line with user and time to the LOG folder
' under _pathApp.
Imports ImportarNFe.BLL
Imports Compras.BLL
Imports Vendas.BLL
Imports GENERIC.BLL
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Key.Entidades
Imports Solar.Core
Imports Loguin.Entidades
Imports Key.LOG
Imports NFe.Classes
Imports Wait.BLL
Imports Key.NFE.BLL
Imports View.Relatorio.Modulos.Relatorio
Imports Key.NfeDistDFe.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets txtCST from a CST code looked up in dvTodasCST, then refreshes the CFOP text. An
    ''' internal operation must already be loaded in dtCOI.
    ''' </summary>
    Sub DadosDoCST(CST As String)
        Try
            ' Counts failed attempts to pick an operation. The search dialog is offered four times
            ' in all before the form is cleared.
            Dim Cont As Integer = 0
            If dtCOI.Rows.Count = 0 Then
' Target of the retry loop. Each pass repeats the warning and reopens the operation search, which
' fills dtCOI through RelacaoCOI when a code is chosen.
tentenovamente:
                frmModalGlobal = New MetroMessageBox("Vamos fazer o procedimento correto.", "Primeiro você deve selecionar uma operação interna.!!!", Modal_Botoes.Modal_BotaoOk)
                frmModalGlobal.ShowDialog()
                ChamaFormPesquisaCOI()
            End If
            If dtCOI.Rows.Count = 0 Then
                Cont += 1
                ' Trace: Cont becomes 1, 2 and 3 on the first three empty results and jumps back.
                ' On the fourth it is 4, so the form is reset with btnLimpar_Click and the method
                ' leaves.
                If Cont > 3 Then
                    frmModalGlobal = New MetroMessageBox("Está ficando cansativo não ?", "Vamos deixar você tentar novamente mais tarde.", Modal_Botoes.Modal_BotaoOk)
                    frmModalGlobal.ShowDialog()
                    btnLimpar_Click(Nothing, Nothing)
                    Exit Sub
                Else
                    GoTo tentenovamente
                End If
            End If

            Dim filtro As String

            ' Left-pads the code to three digits, so "5" and "005" both give the filter "CST =
            ' 005".
            filtro = "CST = " & Strings.Right("000" & CST.Trim, 3)
            dvTodasCST.RowFilter = filtro

            If dvTodasCST.Count > 0 Then
                dtCST = dvTodasCST.ToTable
            End If
            ' When the filter matches nothing, TodasCST is called and the checks below run against
            ' whatever dtCST then holds.
            If dvTodasCST.Count = 0 Then
                TodasCST()
            End If

            ' A Nothing table goes to the lookup-failure handler. An empty table goes to the
            ' general handler, with the searched code in the message.
            If dtCST Is Nothing Then
                Throw New ObterRelacaoCSTExceptions
            End If

            If dtCST.Rows.Count = 0 Then
                Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & CST)
            End If

            ' Shows the code from the found row, padded the same way as the filter.
            txtCST.Text = Strings.Right("000" & dtCST.Rows(0).Item("CST").ToString.Trim, 3)

            DadosParaOTextoCFOP()

        Catch ex As ObterRelacaoCSTExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            ' General errors are appended to the log folder with user code, user name, Windows
            ' user and time before being shown.
            _log = New KeyLog
            Dim _assembly As String = "Erros View.Compras"
            msgLog = "Erro Origem DadosDoCST" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, _assembly)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCST = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Loads one active internal operation, excluding NFSe operations, into dtCOI and fills the
    ''' form from its first row. mostrarErro set to false suppresses error dialogs, and
    ''' mostrarInformacoesdoCoi set to false skips the CFOP reload.
    ''' </summary>
    Sub RelacaoCOI(idCoi As Integer, Optional mostrarErro As Boolean = True, Optional mostrarInformacoesdoCoi As Boolean = True)
        ' The financial box starts unchecked, so it only ends checked when the operation carries a
        ' debit account.
        chkFinanceiro.Checked = False
        Try
            ' Zero or negative ids leave every control as it was, apart from the unchecked
            ' financial box.
            If Val(idCoi) <= 0 Then
                Exit Sub
            End If
            _ObterRelacaoCoi = New ObterOperacoesInternasBo
            dtCOI = _ObterRelacaoCoi.ObterOperacoesInternas(idCoi, , , , ObterOperacoesInternasBo.Apenas.Ativo, , ObterOperacoesInternasBo.MostrarNFSe.Nao)

            ' A Nothing result with mostrarErro false is ignored silently, leaving the controls
            ' untouched.
            If dtCOI Is Nothing Then
                If mostrarErro = True Then
                    Throw New ObterOperacoesInternasExceptions
                End If
            Else
                If dtCOI.Rows.Count > 0 Then
                    ''carrega no cboCOI CCOi  e NCOI 
                    cboCOi.Text = ZeroFill(dtCOI.Rows(0).Item("CCOi").ToString, 5) & "  " & dtCOI.Rows(0).Item("NCoi").ToString
                    ' The combo shows the code padded to five digits, two spaces, then the name,
                    ' so 12 and "COMPRA" give "00012  COMPRA". The CST comes from the operation's
                    ' CSTTP column, padded to three digits.
                    txtCST.Text = ZeroFill(dtCOI.Rows(0).Item("CSTTP").ToString.Trim, 3)
                    picInfoCoi.Visible = True
                    If mostrarInformacoesdoCoi = True Then
                        ObterRelacaoCOICFOP_TEMP(mostrarErro)
                        DadosParaOTextoCFOP(mostrarErro)
                    End If

                    lblContaGerencial.Text = ""
                    ' A debit account code above zero marks the entry as financial. RelacaoContas
                    ' fills dtContas so the account name can be appended as "code-name".
                    If Val(dtCOI.Rows(0).Item("CContaD1").ToString.Trim) > 0 Then
                        chkFinanceiro.Checked = True
                        lblContaGerencial.Text = dtCOI.Rows(0).Item("CContaD1").ToString.Trim
                        RelacaoContas(lblContaGerencial.Text)
                        If dtContas.Rows(0).Item("NConta").ToString <> "" Then
                            lblContaGerencial.Text = dtCOI.Rows(0).Item("CContaD1").ToString.Trim & "-" & dtContas.Rows(0).Item("NConta").ToString
                        End If
                    Else
                        chkFinanceiro.Checked = False
                        lblContaGerencial.Text = ""
                    End If

                    ' Index 1 is the default PIS entry in cboPIS.
                    Dim IndexPis As Integer = 1

                    ' True for transfers, returns or operations flagged Diverso, which switch to
                    ' the entry starting with "70". If no item starts with "70", FindString gives
                    ' -1 and the selection below is cleared.
                    If Not (CBool(dtCOI.Rows(0).Item("Transf")) = False AndAlso CBool(dtCOI.Rows(0).Item("Devol")) = False) OrElse CBool(dtCOI.Rows(0).Item("Diverso")) = True Then
                        IndexPis = cboPIS.FindString("70")
                        cboPIS.Text = "70 Operação de Aquisição sem Direito a Crédito"
                    End If

                    ' Setting SelectedIndex last replaces the text assigned above with the item at
                    ' that index.
                    cboPIS.SelectedIndex = IndexPis
                Else
                    ' An id with no active operation clears the operation, CST and CFOP fields and
                    ' hides the info icon.
                    picInfoCoi.Visible = False
                    cboCOi.Text = ""
                    txtCST.Text = ""
                    txtCFOP.Text = ""
                End If
            End If
        Catch ex As ObterOperacoesInternasExceptions
            ' Lookup failures are always logged. The dialog appears only when mostrarErro is true,
            ' and both handlers hide the info icon.
            _log = New KeyLog
            Dim _assembly As String = "Erros View.Compras"
            msgLog = "Erro Origem RelacaoCOI" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, _assembly)
            _log = Nothing
            GC.Collect()
            If mostrarErro = True Then
                frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Operaões Internas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.")
                frmModalGlobal.ShowDialog()
            End If
            picInfoCoi.Visible = False
        Catch ex As Exception
            _log = New KeyLog
            Dim _assembly As String = "Erros View.Fiscal_Fatura"
            msgLog = "Erro Origem RelacaoCOI" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, _assembly)
            _log = Nothing
            GC.Collect()
            If mostrarErro = True Then
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
                frmModalGlobal.ShowDialog()
            End If
            picInfoCoi.Visible = False
        Finally
            _ObterRelacaoCoi = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the operation search dialog filtered to entry operations and, when a code is chosen,
    ''' loads it through RelacaoCOI. Setting oRetornoemVariavel to true only skips writing the code
    ''' into cboCOi and focusing it.
    ''' </summary>
    Sub ChamaFormPesquisaCOI(Optional oRetornoemVariavel As Boolean = False)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormCOI = New View.Cadastros.frmCOnsultaCOI
            oFormCOI.dtConfigGeral = dtConfigGeral
            oFormCOI.usuario = usuario


            ' These settings are shared members of the dialog class, so they are set through the
            ' type rather than the instance.
            View.Cadastros.frmCOnsultaCOI._ScboClass = ""
            View.Cadastros.frmCOnsultaCOI._ScboTipo = "ENTRADAS"
            oFormCOI.DadosEmpresaLogada = DadosEmpresaLogada
            ' The wait panel closes before the modal dialog opens. The Finally block closes it
            ' again in case an error occurs while the form is being built.
            Wait.BLL.Wait.Close()

            oFormCOI.ShowDialog()
            ' The result is read back from the dialog's shared _sCCoi and _sNcoi fields after it
            ' closes.
            If Val(View.Cadastros.frmCOnsultaCOI._sCCoi) > 0 Then
                If oRetornoemVariavel = False Then
                    cboCOi.Text = ZeroFill(View.Cadastros.frmCOnsultaCOI._sCCoi.ToString, 5) & "  " & View.Cadastros.frmCOnsultaCOI._sNcoi.ToString
                    cboCOi.SelectAll()
                    cboCOi.Focus()
                End If
            End If
            ' RelacaoCOI runs whatever the flag, so dtCOI and the dependent controls are reloaded
            ' either way.
            If View.Cadastros.frmCOnsultaCOI._sCCoi > 0 Then
                RelacaoCOI(View.Cadastros.frmCOnsultaCOI._sCCoi)
            End If

        Catch ex As Exception
            _log = New KeyLog
            Dim _assembly As String = "Erros View.Compras"
            msgLog = "Erro Origem ChamaFormPesquisaCOI" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, _assembly)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Queries attachment records matching the document, origin, date range and type filters, then
    ''' copies them into dtAnexo, the table bound to dgvScanner.
    ''' </summary>
    Sub VerificaAnexos()
        Try
            ' Both tables are emptied and the empty grid rebound first, so a query with no rows
            ' leaves the grid blank.
            dtAnexos.Clear()
            dtAnexo.Clear()
            dgvScanner.DataSource = dtAnexo
            _ObterRelacaoAnexoBo = New ObterRelacaoAnexoBo
            Dim _DataInicio As Nullable(Of Date) = Nothing
            Dim _DataFinal As Nullable(Of Date) = Nothing
            ' The date fields' text is converted to dates here. Text that is not a date raises an
            ' error handled below.
            _DataInicio = FormatDateTime(dtInicioAnexo.Text.Trim, DateFormat.ShortDate)
            _DataFinal = FormatDateTime(dtFimAnexo.Text.Trim, DateFormat.ShortDate)

            dtAnexos = _ObterRelacaoAnexoBo.ObterRelacaoAnexos(txtDocAnexo.Text.Trim, If((txtCCliforAnexo.Text.Trim) <> "", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCCliforAnexo.Text.Trim, 5) & txtNFAnexo.Text.Trim, txtNFAnexo.Text.Trim), "", _DataInicio, If(cboTipoAnexo.Text.Trim <> "TODOS", cboTipoAnexo.Text.Trim, ""), " Like ", _DataFinal)


            If dtAnexos.Rows.Count > 0 Then
                For Each _Row As DataRow In dtAnexos.Rows
                    rowNew = dtAnexo.NewRow
                    ' Origem is split back: its first five characters become CliforAnexo, and Nota
                    ' is Origem with that text replaced by nothing, so "0001212345" gives "00012"
                    ' and "12345". Replace removes every occurrence of those five characters, not
                    ' only the leading one.
                    rowNew.Item("Nota") = _Row.Item("Origem").ToString.Replace(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_Row.Item("Origem").ToString, 5), "")
                    rowNew.Item("CliforAnexo") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_Row.Item("Origem").ToString, 5)
                    rowNew.Item("Origem") = _Row.Item("Origem").ToString
                    rowNew.Item("DMovAnexos") = FormatDateTime(CDate(_Row.Item("DMov").ToString), DateFormat.ShortDate)
                    rowNew.Item("TipoAnexo") = _Row.Item("TipoAnexo").ToString
                    rowNew.Item("Caminho") = _Row.Item("Caminho").ToString
                    rowNew.Item("DOCAnexos") = _Row.Item("DOC").ToString
                    dtAnexo.Rows.Add(rowNew)
                    ' Each added row is committed at once.
                    dtAnexo.AcceptChanges()
                Next
                dgvScanner.DataSource = dtAnexo
                VerificaDadosGridViewScanner()
            End If


            _ObterRelacaoAnexoBo = Nothing
            GC.Collect()
        Catch ex As Exception
            ' Attachment errors are only shown, not logged.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoAnexoBo = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes one freight record through ExcluirFreteBo and returns its result. An error shows a
    ''' dialog and returns False; retorno is a form-level field that ConverterFretes also writes.
    ''' </summary>
    Function ExcluirFrete(id As Integer) As Boolean
        retorno = False
        Try
            _ExcluirFrete = New ExcluirFreteBo
            retorno = _ExcluirFrete.ExcluirFrete(id)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirFrete = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function
    ''' <summary>
    ''' Marks each checked freight row in dgFretes with the boleto number and today's date, then
    ''' creates one payable for the sum of their values. Returns False when no boleto is given, when
    ''' no row is checked, or when the update step ends False.
    ''' </summary>
    Function ConverterFretes() As Boolean
        retorno = False
        If txtBoleto.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Você precisa mesmo informar um número para o Boleto antes de Prosseguir.")
            frmModalGlobal.ShowDialog()
            txtBoleto.Focus()
            Return False
        End If
        Dim Valor As Double = 0
        Dim SoUmFornecedor As Boolean = True
        Dim CClifor As Integer = 0
        Dim NClifor As String = ""
        Dim ObservacaoFrete As String = "REFERENTE CONVERSÃO DO(s) DOCUMENTO(s) DE CONHECIMENTO DE TRANSPORTES : "
        Dim tentativas As Integer
        Try
            ' Rows are read until the first one with an empty idfrete, so rows after it are never
            ' converted.
            For A = 0 To dgFretes.Rows.Count - 1
                If dgFretes.Rows(A).Cells("idfrete").Value.ToString = "" Then Exit For
                Dim Botao As Boolean = False
                Try
                    ' A cell that cannot be read as Boolean is reset to False and its row is
                    ' skipped.
                    Botao = CBool(dgFretes.Rows(A).Cells("ConverterFrete").Value.ToString)
                Catch ex As Exception
                    dgFretes.Rows(A).Cells("ConverterFrete").Value = False
                End Try
                If Botao Then
                    ' The first checked row fixes the carrier. Any later row with a different
                    ' carrier code marks the batch as multi-supplier, which later makes the user
                    ' choose the payee.
                    If CClifor = 0 Then
                        CClifor = dgFretes.Rows(A).Cells("CTRANSFrete").Value.ToString
                        NClifor = dgFretes.Rows(A).Cells("NTRANSFrete").Value.ToString
                    End If
                    If CInt(dgFretes.Rows(A).Cells("CTRANSFrete").Value.ToString) <> CClifor Then
                        SoUmFornecedor = False
                    End If
                    ' Each row adds ",number da NOTA : origin" and a line break to the note, so
                    ' conhecimento 123 of note 456 adds ",123 da NOTA : 456".
                    ObservacaoFrete += "," & dgFretes.Rows(A).Cells("CONHFrete").Value.ToString & " da NOTA : " & dgFretes.Rows(A).Cells("ORIGEMFrete").Value.ToString & vbNewLine
                    _AlterarFrete = New AlterarFretesBo
                    ' Each row is updated separately, so retorno holds only the result of the last
                    ' update. An error ends the loop with the earlier rows already updated.
                    retorno = _AlterarFrete.AlterarFretes(dgFretes.Rows(A).Cells("idfrete").Value.ToString(),
                                                      , , txtBoleto.Text.Trim(), , 0.0, , , Nothing, FormatDateTime(Date.Now, DateFormat.ShortDate), 1)
                    ' Values are summed as text converted to Double, so rows of 100.50 and 49.50
                    ' give a total of 150.
                    Valor += dgFretes.Rows(A).Cells("VALORFRete").Value.ToString
                    _AlterarFrete = Nothing
                    GC.Collect()
                End If
            Next
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _AlterarFrete = Nothing
            GC.Collect()
        End Try
        tentativas = 0
        If retorno Then
            Try
                _AdicionarPagarBo = New AdicionarPagarBo
                _Apagar = New Apagar
                If SoUmFornecedor Then
                    _Apagar.CCliFor = CClifor
                    _Apagar.NCliFor = NClifor
                Else
' Up to five prompts for a payee. tentativas counts empty choices, and on the fifth the first
' carrier is used instead.
MontaReducaoGraFOR:
                    dtPessoa = Nothing
                    frmModalGlobal = New MetroMessageBox("Defina o PESSOA.", "Informar a pessoa para quem deseja lançar o Contas a Pagar para esta Conversão !!", Modal_Botoes.Modal_BotaoOk)
                    frmModalGlobal.ShowDialog()
                    ChamaFormPesquisaPessoa()
                    If dtPessoa Is Nothing Then
                        tentativas += 1
                        If tentativas = 5 Then
                            frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Fizemos 5 (cinco) tentativas de te solicitar o fornecedor para o irá fazer esta conversão," & vbNewLine & "no entanto vimos que não escolhe um fornecedor para prosseguir." & vbNewLine & "Com o objetivo de minimizar ERROS desnecessários vamos utilizar o :" & vbNewLine & CClifor & "-" & NClifor & ", para continuar esta conversão.", Modal_Botoes.Modal_BotaoOk)
                            frmModalGlobal.ShowDialog()
                            _Apagar.CCliFor = CClifor
                            _Apagar.NCliFor = NClifor
                            GoTo Cont
                        Else
                            GoTo MontaReducaoGraFOR
                        End If
                    End If
                    _Apagar.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                    _Apagar.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString.Trim
                End If
Cont:
                Dim CCONFIGAPAGAR As Integer = 0
                ' Configuration key 8 in the shared view dv gives the default payable account. A
                ' missing or non-positive value leaves it at zero.
                filtro = "CHAVE = 8"
                dv.RowFilter = filtro
                If dv.Count > 0 Then
                    If Val(dv(0).Row.Item("Dados").ToString) > 0 Then
                        CCONFIGAPAGAR = dv(0).Row.Item("Dados").ToString
                    Else
                        CCONFIGAPAGAR = 0
                    End If
                Else
                    CCONFIGAPAGAR = 0
                End If

                If CCONFIGAPAGAR > 0 Then
                    RelacaoContas(CCONFIGAPAGAR)
                End If

                ' When key 8 yields no account, RelacaoContas is skipped and this check reads
                ' whatever dtContas already holds.
                If dtContas.Rows.Count > 0 Then
                    CCONFIGAPAGAR = Val(dtContas.Rows(0).Item("CConta").ToString.Trim)
                Else
                    CCONFIGAPAGAR = 0
                End If
                If CCONFIGAPAGAR > 0 Then
                    _Apagar.CConta = CCONFIGAPAGAR
                Else
                    ' tentativas is reset so the account prompt gets its own five tries. The fifth
                    ' empty choice stores 99999, and the message asks the user to correct it in
                    ' the payables module.
                    tentativas = 0
MontaReducaoGraCONTA:
                    dtContas = Nothing
                    frmModalGlobal = New MetroMessageBox("Defina a Conta Gerencial.", "O proximo passo agora é informar a CONTA GERENCIAL na qual deseja lançar o Contas a Pagar para esta Conversão !!", Modal_Botoes.Modal_BotaoOk)
                    frmModalGlobal.ShowDialog()
                    ChamaFormPesquisaContas()
                    If dtContas Is Nothing Then
                        tentativas += 1
                        If tentativas = 5 Then
                            frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Fizemos 5 (cinco) tentativas de te solicitar a Conta Gerencial para o qual irá fazer esta conversão," & vbNewLine & "no entanto vimos que não escolhe uma Conta Gerencial  para prosseguir." & vbNewLine & "Com o objetivo de minimizar ERROS desnecessários vamos utilizar uma CONTA INVÁLIDA COM O VALOR 99999 para continuar esta conversão." & vbNewLine & "Detalhe ...; você deverá alterar esta conta gerencial em seu módulo de contas a pagar para conta correta após a conversão.", Modal_Botoes.Modal_BotaoOk)
                            frmModalGlobal.ShowDialog()
                            _Apagar.CConta = 99999
                            GoTo contFIn
                        Else
                            GoTo MontaReducaoGraCONTA
                        End If
                    End If
                    _Apagar.CConta = CInt(dtContas.Rows(0).Item("CConta").ToString)
                End If
contFIn:
                Dim CCONFIGCcusto As Integer = 0
                filtro = "CHAVE = 215"
                ' Key 215 gives the cost centre, which defaults to 1 when absent. dv keeps this
                ' filter after the method ends.
                dv.RowFilter = filtro
                If dv.Count > 0 Then
                    CCONFIGCcusto = dv(0).Row.Item("Dados").ToString
                Else
                    CCONFIGCcusto = 1
                End If
                _Apagar.CCusto = CCONFIGCcusto
                _Apagar.Doc = txtBoleto.Text.Trim
                _Apagar.CVend = usuario.CCLifor
                ' Due, movement and issue dates all come from the same picker value.
                _Apagar.DVenc = FormatDateTime(SolarDataPicker_2.Value, DateFormat.ShortDate)
                _Apagar.DMov = FormatDateTime(SolarDataPicker_2.Value, DateFormat.ShortDate)
                _Apagar.DEmis = FormatDateTime(SolarDataPicker_2.Value, DateFormat.ShortDate)
                _Apagar.Valor = FormatNumber(Valor, 2) 'VALOR TOTAL DOS FRETES
                _Apagar.Desab = False
                _Apagar.Forma = "160" 'FORMA PADRÂO PARA BOLETO PAGAMENTO
                _Apagar.TDoc = "BOL"  'TIPO DE DOCUMENTO PADRÂO PARA BOLETO PAGAMENTO
                _Apagar.Saldo = FormatNumber(Valor, 2)   'SALDO IGUAL A VALORAPAGAR PADRÂO PARA BOLETO PAGAMENTO
                _Apagar.Origem1 = txtBoleto.Text.Trim ' GRAVA O DOCUMENTO PARA USAR COMO RASTREAVEL CASO HAJAM DOIS DOCUMENTOS IGUAIS PARA O MESMO FORNECEDOR
                _Apagar.Obs1 = ObservacaoFrete
                _AdicionarPagarBo._APagar = _Apagar
                retorno = _AdicionarPagarBo.AdicionarAPagar()
                ' On success a line is logged under a name built from the user and the date. On
                ' failure only a dialog is shown.
                If retorno = False Then
                    'erro ao salvar 
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos Gerar Contas À Pagar para a conversão do documento :  " & txtBoleto.Text.Trim & " para esta operação." & vbNewLine & "Contacte o Suporte.", 2)
                    frmModalGlobal.ShowDialog()
                Else
                    _log = New KeyLog
                    Dim _assembly As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True)
                    msgLog = "Incluiu Contas a Pagar pela conversão de Conhecimentos de Transportes pelo Documento : " & txtBoleto.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, _assembly)
                    _log = Nothing
                End If
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _AdicionarPagarBo = Nothing
                GC.Collect()
            End Try
        End If
        Return retorno
    End Function


End Class
