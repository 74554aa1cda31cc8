' Closes an employee's payroll month, posts payroll entries into accounts payable, and computes a
' commission value for the selected employee over the period from dtInicio to dtFim. Each routine
' works through a business object created for the call and released in its Finally block. Failures
' are reported in a MetroMessageBox dialog rather than rethrown, except for the upfront checks in
' CalcularComissao. The routines share form state: txtCClifor, read as a five-character code
' followed by a name, the period pickers, txtValor, txtHP, dtHP and aOrigemAp. CalcularComissao
' ends by filling txtValor and txtObsDiversas, posting the entry through btnGravar_Click_1, and
' starting Timer1 to reload the grid.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Loguin.Entidades
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Key.Entidades
Imports Key.LOG

Partial Public Class frmFolhadePagamento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Salary type selector; CalcularComissao accepts only an employee whose entry is at index 2
    ''' here, which is the commissioned type.
    ''' </summary>
    Public WithEvents cboTSal As Solar.Core.SolarComboBox_
    ''' <summary>
    ''' Commission type selector; CalcularComissao rejects index 0, maps 1 to product, 2 to service
    ''' and any higher index to both.
    ''' </summary>
    Public WithEvents cboTComis As Solar.Core.SolarComboBox_

    ''' <summary>
    ''' Marks the payroll month as closed for the employee in txtCClifor, then clears the entry
    ''' fields whatever the outcome.
    ''' </summary>
    Public Sub FechaFolhaFuncionarioMes()
        Try

            _AlterarCX_FOLHA = New AlterarCX_FolhaBo
            ' The employee key is the Val of the first five characters of txtCClifor, and the
            ' month is identified by the first day of the month of dtInicio.
            retorno = _AlterarCX_FOLHA.FechouMes(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), FormatDateTime(PrimeiroDiaMes(dtInicio.Value), DateFormat.ShortDate))

            ' A False result is silent: no log and no dialog, only the cleanup in Finally.
            If retorno Then

                _log = New KeyLog ' chamar LOG AQUI
                Dim usu As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString, True, True)
                Dim msg As String = "Alterou Lançamento Fechando a Folha de Pagamento paga o Funcionário : " & Me.txtCClifor.Text.Trim & ", do Período : " & FormatDateTime(PrimeiroDiaMes(dtMov.Value), DateFormat.ShortDate) & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)

                ' The log is written under a LOG folder below _pathApp, with the user, the
                ' employee and the period in the message.
                _log.Log(_pathApp & "\LOG\", msg, usu)
                _log = Nothing

                frmModalGlobal = New MetroMessageBox("Tudo parece bem !!!.", "Ótimo o Fechamento da Folha deste Funcionário para o período " & FormatDateTime(PrimeiroDiaMes(dtMov.Value), DateFormat.ShortDate) & " foi Fechado com êxito !!!.", 0)
                frmModalGlobal.ShowDialog()

            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally runs on success, on a False result and on an exception alike, so the form is
            ' always left ready for a new entry.
            Me.lblID.Text = ""
            Me.aOrigemAp = ""
            Me.aContaGerencial = Nothing
            Me.txtHP.Text = ""
            ' dtHP is replaced with an empty table so a later CalcularComissao starts with no
            ' leftover HP rows.
            Me.dtHP = New DataTable
            Me.txtValor.Text = "0,00"
            Me.txtObsDiversas.Text = ""
            ' Builds a dd/MM/yyyy string from today's day plus dtFim's month and year, read from
            ' fixed positions of the short date. For example, day 15 today and a dtFim in month 02
            ' give 15/02 and dtFim's year.
            Me.dtMov.Value = FormatDateTime(ExtencaoSolar.Left(FormatDateTime(Date.Now, DateFormat.ShortDate), 2) & "/" & Mid(FormatDateTime(dtFim.Value, DateFormat.ShortDate), 4, 2) & "/" & Year(dtFim.Value), DateFormat.ShortDate)
            ' Refreshes the form data after the reset.
            relacona()
            _AlterarCX_FOLHA = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Creates one accounts-payable record from the current payroll entry and stores its document
    ''' number in aOrigemAp, so the caller can link the entry to the payable.
    ''' </summary>
    Public Sub GravaApagar()
        Try
            _Apagar = New Apagar
            _Apagar.Bco = ""
            ' txtCClifor holds the code in its first five characters, a separator at position 6,
            ' and the name from position 7. For example, "00012-NAME" gives code "00012" and name
            ' "NAME".
            _Apagar.CCliFor = ExtencaoSolar.Left(Me.txtCClifor.Text.Trim, 5)
            _Apagar.NCliFor = Strings.Mid(Me.txtCClifor.Text.Trim, 7, 100)

            ' The managerial account must already be set by the caller in aContaGerencial.
            _Apagar.CConta = aContaGerencial
            _Apagar.CCusto = 1
            _Apagar.COutro = 0

            _Apagar.Doc = GeraCodigoDoc()
            ' Kept on the form so the payroll entry recorded afterwards can point back to this
            ' payable.
            aOrigemAp = _Apagar.Doc
            _Apagar.CMoeda = 0
            _Apagar.COutro = 0

            ' The logged-in user is cast to IntCClifor to take its CCLifor as the seller code.
            ' This throws InvalidCastException, caught below, if usuario is not of that type.
            _Apagar.CVend = CType(usuario, IntCClifor).CCLifor
            _Apagar.DDesc = Nothing
            ' Issue, movement and due dates are all today, so the payable falls due immediately.
            _Apagar.DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
            _Apagar.DMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
            _Apagar.DVenc = FormatDateTime(Date.Now, DateFormat.ShortDate)
            _Apagar.Forma = "160" ' Lançamento em Folha de Pagamento
            _Apagar.iDesc = 0
            _Apagar.Juro = 0
            _Apagar.Multa = 0
            ' isNumero turns the text into a number before rounding to two decimals. For example,
            ' "1.234,5" becomes 1234.50 under the form's comma-decimal format.
            _Apagar.Valor = FormatNumber(isNumero(Me.txtValor.Text.Trim), 2)
            _Apagar.Desab = False
            _Apagar.TDoc = "AP"

            ' The balance starts equal to the full value, which opens the payable as entirely
            ' unpaid.
            _Apagar.Saldo = FormatNumber(_Apagar.Valor, 2)

            ' Both origin fields carry the document's own number, since there is no sale behind a
            ' payroll payable.
            _Apagar.Origem1 = _Apagar.Doc ' Doc de Venda 
            _Apagar.Origem2 = _Apagar.Doc ' Doc de Venda 
            _Apagar.Obs1 = Me.txtObsDiversas.Text.Trim

            _AdicionarPagarBo = New AdicionarPagarBo
            _AdicionarPagarBo._APagar = _Apagar

            ' AdicionarAPagar reports success as a Boolean. A False result shows a dialog but does
            ' not throw, so the caller cannot tell the two outcomes apart.
            retorno = _AdicionarPagarBo.AdicionarAPagar

            If Not retorno Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Pagar :  " & _Apagar.Doc & " para esta operação.", 2)
                frmModalGlobal.ShowDialog()
            Else

                _log = New KeyLog ' chamar LOG AQUI
                Dim usu As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString, True, True)
                Dim msg As String = "Incluiu Contas a Pagar pela Operação Documento : " & _Apagar.Doc & " - Por meio de Lançamento em Folha de Pagamento. " & Me.txtCClifor.Text.Trim & " R$ : " & Me.txtValor.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msg, usu)
                _log = Nothing

            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Only the business object is released; _Apagar stays populated until the next call
            ' overwrites it.
            _AdicionarPagarBo = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Computes the employee's commission for the dtInicio to dtFim period from their sales
    ''' documents and, for service-only commission, from technician services. The result goes into
    ''' txtValor, and the entry is posted automatically when no commission line exists yet in
    ''' dgvFolha.
    ''' </summary>
    Public Sub CalcularComissao()

        ' The wait window opens before validation. These Throws happen outside the Try, so they
        ' propagate to the caller instead of reaching the error dialog below.
        Wait.BLL.Wait.Show("Aguarde... Calculando Comissão...")

        'VALIDACOES----------------------------------------------------------------------
        If Me.txtCClifor.Text.Trim = "" Then Throw New Exception("Você precisa mesmo escolher um funcionário antes de tentar calcular comissão.")
        If Not Me.cboTSal.SelectedIndex = 2 Then Throw New Exception("Você precisa mesmo escolher um funcionário que seja COMISSIONADO antes de tentar calcular comissão.")
        Dim tipoComissao As Byte = 0S
        Select Case Me.cboTComis.SelectedIndex
            Case 0
                Throw New Exception("Você precisa mesmo escolher um funcionário que seja COMISSIONADO antes de tentar calcular comissão.")
            Case 1
                tipoComissao = 1 'produto
            Case 2
                tipoComissao = 2 ' servico
            Case Else
                tipoComissao = 3 ' ambos
        End Select
        ''-------------------------------------------------------------------------------------

        Try

            'Condições para o calculo das comissões
            'venda x e condicao y = a % de comiss
            'venda x e condicao y = b % de desc
            'comis geral do func = c%
            'ver tal func ganha comissões sobre o produto ou serviço vendido ou ambos?
            '--------------------------------------------------------

            _ObterServicos_Tecnico = New ObterServicos_TecnicoBO
            _ObterDadosDocumento = New ObterDadosDocumentoBO

            ' dtPessoa is the employee record already loaded on the form; row 0 supplies the
            ' commission percentages read below.
            If dtPessoa Is Nothing Then Throw New Exception("Você precisa mesmo escolher um funcionário antes de tentar calcular comissão.")

            Dim existeServico As Boolean = False
            If tipoComissao = 2 Then
                ' For service-only commission, technician services for the period and employee are
                ' fetched first. When any exist they replace the sales documents as the source.
                dtServicosTec = _ObterServicos_Tecnico.ObterServicos_Tecnico(FormatDateTime(dtInicio.Value, DateFormat.ShortDate), FormatDateTime(dtFim.Value, DateFormat.ShortDate), Val(ExtencaoSolar.Left(Me.txtCClifor.Text.Trim, 5)))
                If dtServicosTec.Rows.Count > 0 Then
                    existeServico = True
                End If
            End If
            ' Sales documents are loaded for product, both, or service-only commission when no
            ' technician services were found. They are filtered by the employee as seller through
            ' "venda.CVend".
            If tipoComissao <> 2 OrElse Not existeServico Then

                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(FormatDateTime(dtInicio.Value, DateFormat.ShortDate), FormatDateTime(dtFim.Value, DateFormat.ShortDate), , , "VENDA", , True, , False, False, , "DEmis", , , , , , , , , , , , , , , Val(ExtencaoSolar.Left(Me.txtCClifor.Text.Trim, 5)), "venda.CVend", , 3, True, , , 4)

            End If

            ' Three rates come from the employee record: AComisAP for term sales, ADescAV for cash
            ' sales, and AComisG for all documents. A blank value is read through isNumero.
            Dim percentualComissaoVenda As Double = isNumero(dtPessoa.Rows(0).Item("AComisAP").ToString)

            Dim descontoVenda As Double = isNumero(dtPessoa.Rows(0).Item("ADescAV").ToString)

            Dim percentualComissaoGeral As Double = isNumero(dtPessoa.Rows(0).Item("AComisG").ToString)

            Dim totalProduto As Double = 0
            Dim totalServico As Double = 0
            Dim totalGeral As Double = 0

            Dim total As Double = 0
            Dim totDescontoValorGeralCalculado As Double = 0

            Dim totComissaoServicoCalculado As Double = 0
            Dim totComissaoProdutoCalculado As Double = 0
            Dim totComissaoGeralCalculado As Double = 0

            Dim doc As String = ""
            Dim docServ As String = ""

            ' Service-only commission with technician services found skips the sales documents
            ' entirely; the services loop below handles it.
            If tipoComissao = 2 AndAlso existeServico Then
            Else

                ' Only the "Detalhes" table is read; it must exist whenever the DataSet has any
                ' table.
                If dsDadosDocumento.Tables.Count > 0 Then

                    For Each dr As DataRow In dsDadosDocumento.Tables("Detalhes").Rows

                        doc = dr.Item("Doc").ToString.Trim

                        totalProduto += isNumero(dr.Item("VProd").ToString.Trim)
                        totalServico += isNumero(dr.Item("VServ").ToString.Trim)
                        totalGeral += isNumero(dr.Item("VDoc").ToString.Trim)

                        '23-05-2018 -- Calcular Comissao sobre o Campo de Servico quando a flag estiver para Serviço Só ou Prod e Serviço
                        'se flag for só serviço então nao soma a comissão do produto
                        'CALCULO POR ITEM !!!!!!!!!
                        'comissão obtida da ficha do funcionário 
                        If percentualComissaoGeral > 0 OrElse tipoComissao = 3 Then
                            totDescontoValorGeralCalculado += isNumero(dr.Item("VDoc").ToString.Trim) * percentualComissaoGeral / 100
                        Else
                            'Calculo da comissão SOBRE O PRODUTO
                            If tipoComissao = 1 Then

                                If CBool(dr.Item("APrazo")) Then
                                    ' The fallbacks overwrite the rate variables themselves, so a
                                    ' rate substituted on one row stays in effect for every
                                    ' following row. For example, AComisAP 0 and ADescAV 3 make
                                    ' the term rate 3, so VProd 1000 adds 30.
                                    If descontoVenda > 0 AndAlso percentualComissaoVenda = 0 Then percentualComissaoVenda = descontoVenda
                                    If percentualComissaoVenda = 0 AndAlso percentualComissaoGeral > 0 Then percentualComissaoVenda = percentualComissaoGeral
                                    totComissaoProdutoCalculado += (isNumero(dr.Item("VProd").ToString.Trim)) * percentualComissaoVenda / 100
                                ElseIf CBool(dr.Item("AVista")) Then
                                    If descontoVenda = 0 AndAlso percentualComissaoVenda > 0 Then descontoVenda = percentualComissaoVenda
                                    If descontoVenda = 0 AndAlso percentualComissaoGeral > 0 Then descontoVenda = percentualComissaoGeral
                                    totComissaoProdutoCalculado += (isNumero(dr.Item("VProd").ToString.Trim)) * descontoVenda / 100
                                End If

                            End If

                            'Calculo da comissão APENAS SOBRE O SERVIÇO
                            If tipoComissao = 2 Then

                                If CBool(dr.Item("APrazo")) Then
                                    If descontoVenda > 0 AndAlso percentualComissaoVenda = 0 Then percentualComissaoVenda = descontoVenda
                                    If percentualComissaoVenda = 0 AndAlso percentualComissaoGeral > 0 Then percentualComissaoVenda = percentualComissaoGeral
                                    totComissaoServicoCalculado += (isNumero(dr.Item("VServ").ToString.Trim)) * percentualComissaoVenda / 100
                                ElseIf CBool(dr.Item("AVista")) Then
                                    If descontoVenda = 0 AndAlso percentualComissaoVenda > 0 Then descontoVenda = percentualComissaoVenda
                                    If descontoVenda = 0 AndAlso percentualComissaoGeral > 0 Then descontoVenda = percentualComissaoGeral
                                    totComissaoServicoCalculado += (isNumero(dr.Item("VServ").ToString.Trim)) * descontoVenda / 100
                                End If

                            End If

                        End If

                    Next

                End If

            End If

            ''APARTIR AQUI APENAS CALCULO O SERVICO !!!!!!!!!!!!!
            If existeServico Then
                For Each dr As DataRow In dtServicosTec.Rows

                    docServ = dr.Item("Doc").ToString.Trim
                    totalServico += isNumero(dr.Item("VServ").ToString.Trim)
                    totalGeral += isNumero(dr.Item("VServ").ToString.Trim)

                    'CALCULO POR ITEM !!!!!!!!!
                    'comissão obtida da ficha do funcionário 
                    If percentualComissaoGeral > 0 OrElse tipoComissao = 3 Then
                        totDescontoValorGeralCalculado += isNumero(dr.Item("VServ").ToString.Trim) * percentualComissaoGeral / 100
                    Else

                        'Calculo da comissão APENAS SOBRE O SERVIÇO
                        If tipoComissao = 2 Then

                            If CBool(dr.Item("APrazo")) Then
                                If descontoVenda > 0 AndAlso percentualComissaoVenda = 0 Then percentualComissaoVenda = descontoVenda
                                If percentualComissaoVenda = 0 AndAlso percentualComissaoGeral > 0 Then percentualComissaoVenda = percentualComissaoGeral
                                totComissaoServicoCalculado += (isNumero(dr.Item("VServ").ToString.Trim)) * percentualComissaoVenda / 100
                            ElseIf CBool(dr.Item("AVista")) Then
                                If descontoVenda = 0 AndAlso percentualComissaoVenda > 0 Then descontoVenda = percentualComissaoVenda
                                If descontoVenda = 0 AndAlso percentualComissaoGeral > 0 Then descontoVenda = percentualComissaoGeral
                                totComissaoServicoCalculado += (isNumero(dr.Item("VServ").ToString.Trim)) * descontoVenda / 100
                            End If

                        End If

                    End If

                Next
            End If

            'INICIO
            total = 0
            ' Picks the base amount quoted in the observation text: products for type 1, services
            ' for type 2, and general otherwise as initialised.
            If tipoComissao = 1 Then total = totalProduto
            If tipoComissao = 2 Then total = totalServico
            If tipoComissao = 0 Then total = totalGeral

            ' When several totals are positive, the later assignments win: service over product,
            ' and product over general.
            If (totComissaoProdutoCalculado > 0 OrElse totDescontoValorGeralCalculado > 0) OrElse totComissaoServicoCalculado > 0 Then

                If totDescontoValorGeralCalculado > 0 Then
                    Me.txtValor.Text = FormatNumber(totDescontoValorGeralCalculado, 2)
                End If

                If totComissaoProdutoCalculado > 0 Then
                    Me.txtValor.Text = FormatNumber(totComissaoProdutoCalculado, 2)
                End If

                If totComissaoServicoCalculado > 0 Then
                    Me.txtValor.Text = FormatNumber(totComissaoServicoCalculado, 2)
                End If

            End If

            ' When no total was positive, txtValor keeps whatever it held before; only a value of
            ' zero or less raises this message, which the Catch shows.
            If isNumero(Me.txtValor.Text) <= 0 Then
                Throw New Exception("Infelizmente não conseguimos calcular as comissões, pode ser porque ou não há vendas que gerem comissão para o funcionário ou as configurações do COI não apontam a flag COMISSÃO marcada para os COIS utilizados.")
            End If

            Dim achou As Boolean = False
            ' Scans dgvFolha from index 1 and stops at the first row with an empty "nhp". A row
            ' whose NHP or OBS contains "COMISS" means a commission entry exists, and then nothing
            ' is posted.
            For i As Integer = 1 To Me.dgvFolha.RowCount - 1
                If Me.dgvFolha.Rows(i).Cells("nhp").Value Is Nothing Then Exit For

                If Me.dgvFolha.Rows(i).Cells("NHP").Value.ToString.Trim.ToUpper.Contains("COMISS") OrElse Me.dgvFolha.Rows(i).Cells("OBS").Value.ToString.Trim.ToUpper.Contains("COMISS") Then
                    achou = True
                End If
            Next

            ' Obter HP do cadastro do funcionário
            If achou = False Then

                ' Automatic posting also needs a salary HP code on the employee's record.
                If Val(Me.txtHPSalario.Text) > 0 Then

                    ' DadosHP is called with code 0 and the text "COMISS"; whatever it finds is
                    ' read back from dtHP.
                    DadosHP(0, , "COMISS") ' procura a HP

                    If dtHP.Rows.Count > 0 Then
                        Dim dv As New DataView(dtHP)
                        Dim fil As String = ""

                        ' Service-only commission keeps HP rows whose name contains "SERVI"; every
                        ' other type keeps the rest. When the filter matches nothing, dtHP keeps
                        ' the unfiltered rows.
                        If tipoComissao = 2 Then
                            fil = "NHp Like '*SERVI*'"
                            dv.RowFilter = fil
                            If dv.Count > 0 Then
                                dtHP = dv.ToTable
                                Me.txtHP.Text = ZeroFill(dtHP.Rows(0).Item("CHP").ToString, 5) & "-" & dtHP.Rows(0).Item("NHP").ToString
                            End If
                        End If

                        If tipoComissao <> 2 Then
                            fil = "NHp Not Like '*SERVI*'"
                            dv.RowFilter = fil
                            If dv.Count > 0 Then
                                dtHP = dv.ToTable
                                Me.txtHP.Text = ZeroFill(dtHP.Rows(0).Item("CHP").ToString, 5) & "-" & dtHP.Rows(0).Item("NHP").ToString
                            End If
                        End If

                    End If


                    ' With no commission HP found, the employee's salary HP is loaded instead.
                    If dtHP.Rows.Count = 0 Then
                        Me.DadosHP(Val(Me.txtHPSalario.Text))
                    End If


                    If dtHP.Rows.Count > 0 Then
                        ' Only an HP whose Natu is "C" gets posted; any other value leaves the
                        ' calculated value in txtValor with nothing recorded.
                        If dtHP.Rows(0).Item("Natu").ToString = "C" Then

                            Dim refMesAno As String = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
                            ' Mid(refMesAno, 4, 7) takes MM/yyyy out of the dd/MM/yyyy start date.
                            ' The total chosen above is appended as the net operations amount.
                            Dim obs As String = "COMISSÃO SOBRE VENDAS > (" & Me.cboTComis.Text & ") < REFERÊNTE MES/ANO : " & Mid(refMesAno, 4, 7) & vbNewLine & ", OPERAÇÕES LÍQUIDAS R$ : " & total
                            Me.txtObsDiversas.Text = obs

                            ' Same movement date rule as in FechaFolhaFuncionarioMes: today's day
                            ' with dtFim's month and year.
                            Dim dtMovFunc As String = ExtencaoSolar.Left(FormatDateTime(Date.Now, DateFormat.ShortDate), 2) & "/" & Mid(FormatDateTime(dtFim.Value, DateFormat.ShortDate), 4, 2) & "/" & Year(dtFim.Value)

                            dtMov.Value = FormatDateTime(dtMovFunc, DateFormat.ShortDate)

                            'aqui faz o insert
                            btnGravar_Click_1(Nothing, Nothing)

                            'planeja o LOAD DA GRID
                            Timer1.Enabled = True

                        End If
                    End If

                End If

            End If

        Catch ex As Exception
            ' The wait window is closed here so the error dialog is not hidden behind it; Finally
            ' closes it again for the other paths.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
            _ObterServicos_Tecnico = Nothing
            _ObterDadosDocumento = Nothing
        End Try
    End Sub

End Class
