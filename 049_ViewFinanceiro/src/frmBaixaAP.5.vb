' Records the money movements that go with settling an accounts-payable item on this form: a
' withdrawal from the safe, a payment taken from a person's credit balance, and a bank or boleto
' payment. Each method first loads what it needs into the form-level tables dtPessoa,
' dtContaAPagar and dtCorrentista. It then fills an entity, hands it to a business object, writes
' a log line and clears the business-object fields. The credit and bank paths both finish by
' posting a cash-register (CX_CAIXA) entry through AdicionarMovimentoCaixa; AddBoleto also returns
' a filled CX_BANCO entity without saving it here. The shared field retorno carries success
' between steps and into the Finally blocks, so the logging there follows whichever step set it
' last.
Imports System.Data.SqlClient
Imports Cadastro.BLL

Imports Compras.BLL

Partial Public Class frmBaixaAP
    Inherits System.Windows.Forms.Form

#Region "DECLARAÇÕES"

#End Region

#Region "METODOS"

    ''' <summary>
    ''' Inserts the given safe movement after stamping it with the balance before and after it, and
    ''' returns retorno. Example: current balance 500 and Valor 120 give Saldo_ant 500 and Saldo_Atu
    ''' 380. Doc is used only in the log text.
    ''' </summary>
    Function AdicionarMovimentoCofre(_oCX_COFRE As Key.Entidades.CX_COFRE, Doc As String) As Boolean

        Try

            _AdicionarCX_COFRE = New Global.Financeiro.BLL.AdicionarCX_COFREBo

            'COFRE
            'OBTENDO O PRIMEIRO SALDO DISPONIVEL DE COFRE
            Dim SaldoAtualCofre As Double = 0
            _ObtemSaldoAtualCofre = New Global.Financeiro.BLL.ObtemSaldoAtualCofreBo
            ' Any error from the balance lookup is ignored and SaldoAtualCofre stays 0. In that
            ' case Valor 120 is stored as Saldo_ant 0 and Saldo_Atu -120.
            Try

                _ObtemSaldoAtualCofre.ObtemSaldoAtualCofre(True)
                ' The balance is read from the business object's result property after the lookup
                ' call, so these two lines must stay in this order.
                SaldoAtualCofre = _ObtemSaldoAtualCofre.VALORRESOULDADO
                _ObtemSaldoAtualCofre = Nothing

            Catch ex As Exception
            Finally
                _ObtemSaldoAtualCofre = Nothing
                GC.Collect()
            End Try
            _oCX_COFRE.Saldo_ant = SaldoAtualCofre
            ' The movement is treated as an outflow, so its Valor is subtracted from the balance
            ' found.
            _oCX_COFRE.Saldo_Atu = SaldoAtualCofre - _oCX_COFRE.Valor

            ' The caller's entity is also kept in the form field _CX_COFRE. The Finally block
            ' clears that field, but not the caller's own reference.
            _CX_COFRE = _oCX_COFRE


            _AdicionarCX_COFRE._CX_COFRE = _CX_COFRE
            ' retorno is a form-level field. This method does not reset it before starting, so if
            ' an earlier step throws, the Finally branch follows the value left by previous code.
            retorno = _AdicionarCX_COFRE.AdicionarCX_COFRE()
            If retorno = False Then
                'MENSAGEM PARA O USUÁRIO
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Cofre no Documento :  " & _CX_COFRE.Origem2 & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                'MENSAGEM PARA O USUÁRIO
            End If
        Catch ex As Global.Financeiro.BLL.AdicionarCX_CAIXAExceptions

            'MENSAGEM PARA O USUÁRIO
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            ' Only AdicionarCX_CAIXAExceptions is caught here. Any other exception leaves the
            ' method after the Finally block has logged and cleared the fields.
            frmModalGlobal.ShowDialog()
            'MENSAGEM PARA O USUÁRIO
        Finally

            If retorno = True Then
                'LOG
                _log = New Key.LOG.KeyLog
                Dim msg As String
                ' The log key combines the user code, the user name and today's short date as
                ' processed by PreparaStringNFe. Both log branches build it the same way.
                Dim _ID As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Cofre Venda pela Operação Documento : " & Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                msg = _log.Log(_pathApp & "\LOG\", msgLog, _ID)
                _log = Nothing
                'LOG
            Else
                'LOG
                _log = New Key.LOG.KeyLog
                Dim msg As String
                Dim _ID As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString, True, True)
                ' This text is written whenever retorno is false, whatever the actual cause of the
                ' failure was.
                msgLog = "NÃO FOI GERADO MOVIMENTO no Cofre Venda pela Operação Documento : " & Doc & "| porque já existia dados semelhantes no banco de dados" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                msg = _log.Log(_pathApp & "\LOG\", msgLog, _ID)
                _log = Nothing
                'LOG
            End If
            ' The business object and entity fields are cleared and a collection is forced, as the
            ' other methods here also do.
            _AdicionarCX_COFRE = Nothing
            _CX_COFRE = Nothing
            GC.Collect()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Pays Pagar out of the person's credit balance, which is kept in the TolJuro column. It
    ''' records a balance-change history entry, writes the reduced balance back, then posts a debit
    ''' cash entry. It returns retorno.
    ''' </summary>
    Function AdicionarMovimentoBaixaCredito(Doc As String, CClifor As Integer, Pagar As Double, CConta As Integer, DVenc As Date) As Boolean

        ' retorno is reset first, so the success log in Finally runs only if the later steps set
        ' it to true.
        retorno = False
        Try


            ' DadosPessoa fills dtPessoa. The code below reads Rows(0) with no count check, so it
            ' relies on that table holding the person's row.
            Call DadosPessoa(CClifor)

            Dim oSaldo As Double?
            oSaldo = Nothing
            ' An empty or null TolJuro leaves oSaldo as Nothing. Otherwise the text is converted
            ' implicitly to Double.
            If String.IsNullOrEmpty(dtPessoa.Rows(0)("TolJuro").ToString) = False Then
                oSaldo = dtPessoa.Rows(0)("TolJuro").ToString
            End If
            Dim oSaldoAtualizado As Double = 0
            ' A comparison with a Nothing oSaldo is not true, so a missing or non-positive balance
            ' leaves oSaldoAtualizado at 0. Example: TolJuro 300 and Pagar 120 give 180, while a
            ' null TolJuro gives 0.
            If oSaldo > 0 Then
                oSaldoAtualizado = oSaldo - Pagar
            End If
            _AdicionarAlteracaoParticipante = New AdicionarAlteracaoParticipanteBo
            ' The history entry is written with code "99" and the balance from before the payment,
            ' formatted to two decimals, under the movement date dtMov.
            retorno = _AdicionarAlteracaoParticipante.AdicionarAlteracaoParticipante(Val(CClifor), usuario.CUsuario, FormatDateTime(dtMov, DateFormat.ShortDate), "99", FormatNumber(oSaldo, 2), usuario.NUsuario, False)

            If retorno = False Then
                ' This exception type is not handled by this method's Catch. It reaches the caller
                ' after Finally, and since retorno is false no success log is written.
                Throw New AdicionarAlteracaoParticipanteExceptions("Problemas na tentativa de incluir nova Alteração para o Cadastro.")
            Else
                'LOG
                _log = New Key.LOG.KeyLog
                Dim msg As String
                Dim _ID As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu novo Alteração do Saldo de Crédito do Fornecedor " & CClifor & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                msg = _log.Log(_pathApp & "\LOG\", msgLog, _ID)
                _log = Nothing
                'LOG
            End If

            GC.Collect()

            ' Fresh entities are built for the selective update. Only IdClifor, TolJuro and the
            ' Pessoa column are set; Funcionario and Fornecedor are passed empty.
            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor

            Dim _AlterarDadosSeletivosPessoaBo As New AlterarDadosSeletivosPessoaBo
            _Pessoa.IdClifor = Val(CClifor)
            ' The same new balance goes to both the Cliente and the Pessoa entities.
            _Cliente.TolJuro = oSaldoAtualizado
            _Pessoa.TolJuro = oSaldoAtualizado

            _Pessoa.Pessoa = dtPessoa.Rows(0)("Pessoa").ToString
            _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
            _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
            _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario
            _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
            retorno = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa

            ' A failed balance update only shows a message asking the user to set oSaldoAtualizado
            ' by hand. Processing still goes on to post the cash entry.
            If retorno = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos alterar o Saldo de Crédito do Cliente / Fornecedor : " & vbNewLine & CClifor & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & vbNewLine & "Entre no cadastro desta pessoa e altere o saldo disponível manualmente para R$ : " & oSaldoAtualizado & ", e informe relate o problema ao suporte.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

            _Pessoa = Nothing
            _Cliente = Nothing
            _AlterarDadosSeletivosPessoaBo = Nothing


            ' The cash entry is a debit ("D") of Pagar formatted to two decimals, typed CRÉDITO.
            ' Its compensation date DComp is set to dtMov right away.
            _CX_CAIXA = New Key.Entidades.CX_CAIXA
            _CX_CAIXA.Origem1 = Me.txtAgrup.Text.Trim
            _CX_CAIXA.CCliFor = CClifor
            _CX_CAIXA.Doc = Doc
            _CX_CAIXA.DEmis = FormatDateTime(dtMov, DateFormat.ShortDate)
            _CX_CAIXA.Natu = "D"
            _CX_CAIXA.Debito = FormatNumber(Pagar, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            _CX_CAIXA.Credito = 0
            _CX_CAIXA.Valor = FormatNumber(Pagar, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            _CX_CAIXA.OBS = "Pagamento por meio de uso de Crédito do Cliente : " & CClifor & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim
            _CX_CAIXA.Desab = False
            _CX_CAIXA.SaldoDisponivelEncerramento = 0
            _CX_CAIXA.SaldoTotalEncerramento = 0
            _CX_CAIXA.SaldoAbertura = 0
            _CX_CAIXA.DComp = FormatDateTime(dtMov, DateFormat.ShortDate)
            _CX_CAIXA.CUsuario = usuario.CUsuario
            _CX_CAIXA.Status = "CONCILIAÇÃO"
            _CX_CAIXA.Forma = "OUTRRAS FORMAS"
            _CX_CAIXA.Tipo = "CRÉDITO"
            _CX_CAIXA.CDestino = _CX_CAIXA.CCliFor
            ' Picks the cash register CCx. A positive CGru from the person row is used, or the
            ' user's CCLifor when CGru is not positive. An empty CGru leaves vb3 at 0.
            Dim vb3 As Integer = 0
            If dtPessoa.Rows.Count > 0 Then
                If String.IsNullOrEmpty(dtPessoa.Rows(0)("CGru").ToString) = False Then
                    If Val(dtPessoa.Rows(0)("CGru").ToString) > 0 Then
                        vb3 = Val(dtPessoa.Rows(0)("CGru").ToString)
                    Else
                        vb3 = usuario.CCLifor
                    End If
                End If
            Else
                vb3 = usuario.CCLifor
            End If
            ' The group register is used only when bytVincularUsuarioAOCaixaVenda is 1. Example:
            ' CGru "7" with the flag at 1 gives CCx 7. The flag at 0, or CGru empty, gives the
            ' user's CCLifor.
            If bytVincularUsuarioAOCaixaVenda = 1 AndAlso vb3 > 0 Then
                _CX_CAIXA.CCx = vb3
            Else
                _CX_CAIXA.CCx = usuario.CCLifor
            End If
            ' Final fallback, so the entry is never posted with register 0 as long as the user has
            ' a non-zero CCLifor.
            If Val(_CX_CAIXA.CCx) = 0 Then
                _CX_CAIXA.CCx = usuario.CCLifor
            End If
            _CX_CAIXA.HMOv = FormatDateTime(Now, DateFormat.LongTime)
            _CX_CAIXA.DMOv = FormatDateTime(dtMov, DateFormat.ShortDate)
            _CX_CAIXA.DVenc = FormatDateTime(DVenc, DateFormat.ShortDate)
            _CX_CAIXA.CCOnta = CConta

            ' The result of AdicionarMovimentoCaixa is not checked here.
            Call AdicionarMovimentoCaixa(_CX_CAIXA, Doc)

        Catch ex As Global.Financeiro.BLL.AdicionarCX_CAIXAExceptions
            'MENSAGEM PARA O USUÁRIO
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            'MENSAGEM PARA O USUÁRIO
        Finally
            ' Only success is logged here. A failure leaves no log entry from this method.
            If retorno = True Then
                'LOG
                _log = New Key.LOG.KeyLog
                Dim msg As String
                Dim _ID As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Pagamento utilizando Saldo de CRÉDITO pela baixa da parcela da Operação Documento : " & Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                msg = _log.Log(_pathApp & "\LOG\", msgLog, _ID)
                _log = Nothing
                'LOG
            End If
            _AdicionarAlteracaoParticipante = Nothing

            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Loads into dtCorrentista the relation for the given code. The table is replaced with an
    ''' empty one first, so callers see zero rows when the code is 0 or negative or when loading
    ''' fails.
    ''' </summary>
    Sub DadosCorrentista(ByVal CClifor As Integer)
        Try


            dtCorrentista = New DataTable

            If CClifor <= 0 Then
                ' Exit Sub inside Try still runs the Finally block, which clears the fields and
                ' forces a collection.
                Exit Sub
            End If
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor

            _Pessoa.IdClifor = Val(CClifor)
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtCorrentista = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "") 'CORRENTISTA


        Catch ex As Global.Financeiro.BLL.ObterRelacaoContasAReceberExceptions
            ' This catch covers only the named exception type. Any other error is shown by the
            ' general handler below, and both leave the empty table in place.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao carregar Emitente", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a bank movement for contas-a-pagar item id and also posts a matching cash entry. It
    ''' returns the bank entity without saving it. Compensar sets DComp only when it is given. CCD
    ''' and tpBaixa choose the payment form.
    ''' </summary>
    Function AddBoleto(id As Integer, Doc As String, ByVal CClifor As Integer, Emissao As Date, Pagar As Double, CConta As Integer, Optional Compensar As DateTime? = Nothing, Optional tpBaixa As String = "", Optional CCD As Boolean = False) As Key.Entidades.CX_BANCO

        ' The entity is created before Try, so a partly filled object is returned even when a step
        ' fails.
        Dim _oCX_BANCO As Key.Entidades.CX_BANCO
        _oCX_BANCO = New Key.Entidades.CX_BANCO

        Try

            ' Both loaders fill form tables that are then read at Rows(0) with no count check.
            Call ObtemDadosDoContasAPagar(id, Doc, CClifor)
            Call DadosPessoa(CClifor)

            _oCX_BANCO.Origem = Me.txtAgrup.Text.Trim
            ' The bank code comes from the payable row's COutro column. If that is non-numeric,
            ' Val gives 0 and DadosCorrentista returns an empty table, which selects the default
            ' origin below.
            _oCX_BANCO.CBco = Val(dtContaAPagar.Rows(0)("COutro").ToString)
            Call DadosCorrentista(_oCX_BANCO.CBco)
            _oCX_BANCO.Doc = Doc
            _oCX_BANCO.DMov = FormatDateTime(dtMov, DateFormat.ShortDate)
            _oCX_BANCO.DEmis = FormatDateTime(CDate(dtContaAPagar.Rows(0)("DEmis").ToString), DateFormat.ShortDate)
            _oCX_BANCO.DVenc = FormatDateTime(CDate(dtContaAPagar.Rows(0)("DVenc").ToString), DateFormat.ShortDate)
            _oCX_BANCO.CConta = CConta
            _oCX_BANCO.Natu = "D"
            _oCX_BANCO.Debito = FormatNumber(Pagar, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            _oCX_BANCO.Credito = 0
            _oCX_BANCO.Valor = FormatNumber(Pagar, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            If Compensar.HasValue Then
                _oCX_BANCO.DComp = FormatDateTime(Compensar.Value, DateFormat.ShortDate)
            End If
            ' With no account-holder row, the origin falls back to idCliforPadrao and
            ' nomePessoaPadrao.
            If dtCorrentista.Rows.Count = 0 Then
                _oCX_BANCO.COrigem = idCliforPadrao
                _oCX_BANCO.NOrigem = nomePessoaPadrao
            Else
                _oCX_BANCO.COrigem = Val(dtCorrentista.Rows(0)("CCorrentista").ToString)
                _oCX_BANCO.NOrigem = dtCorrentista.Rows(0)("Correntista").ToString
            End If

            ' The destination is taken from the payable row's CCLifor, while the cash entry below
            ' uses the CClifor parameter.
            _oCX_BANCO.CDestino = Val(dtContaAPagar.Rows(0)("CCLifor").ToString)
            _oCX_BANCO.NDestino = dtContaAPagar.Rows(0)("NCLifor").ToString
            _oCX_BANCO.OBS = ("Pagamos por meio de Baixa do Documento : " & Doc.Trim & ", relacionados aos dados do Contas a Pagar ID : " & dtContaAPagar.Rows(0)("ID").ToString).ToString.ToUpper
            _oCX_BANCO.Desab = False
            ' Venda is the txtAgrup grouping text when filled, otherwise the payable row's
            ' Origem2.
            If Me.txtAgrup.Text.Trim = "" Then
                _oCX_BANCO.Venda = dtContaAPagar.Rows(0)("Origem2").ToString
            Else
                _oCX_BANCO.Venda = Me.txtAgrup.Text.Trim
            End If

            _CX_CAIXA = New Key.Entidades.CX_CAIXA
            _CX_CAIXA.Origem1 = Me.txtAgrup.Text.Trim
            _CX_CAIXA.CCliFor = CClifor
            ' The cash entry's Doc comes from the payable row, while AdicionarMovimentoCaixa still
            ' receives the Doc parameter.
            _CX_CAIXA.Doc = dtContaAPagar.Rows(0)("Doc").ToString
            _CX_CAIXA.DEmis = FormatDateTime(dtMov, DateFormat.ShortDate)
            _CX_CAIXA.Natu = "D"
            _CX_CAIXA.Debito = FormatNumber(Pagar, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            _CX_CAIXA.Credito = 0
            _CX_CAIXA.Valor = FormatNumber(Pagar, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            _CX_CAIXA.OBS = ("Pagamos por meio de Baixa do Documento : " & Doc.Trim & ", relacionados aos dados do Contas a Pagar ID : " & dtContaAPagar.Rows(0)("ID").ToString).ToString.ToUpper
            _CX_CAIXA.Desab = False
            _CX_CAIXA.SaldoDisponivelEncerramento = 0
            _CX_CAIXA.SaldoTotalEncerramento = 0
            _CX_CAIXA.SaldoAbertura = 0
            If Compensar.HasValue Then
                _CX_CAIXA.DComp = FormatDateTime(Compensar.Value, DateFormat.ShortDate)
            End If
            _CX_CAIXA.CUsuario = usuario.CUsuario
            _CX_CAIXA.Status = "CONCILIAÇÃO"
            ' CCD True always means debit card, whatever tpBaixa holds. Otherwise a blank tpBaixa
            ' means boleto, and any non-blank value means bank transfer.
            If CCD = False Then
                If tpBaixa.Trim = "" Then
                    _CX_CAIXA.Forma = "BOLETO BANCÁRIO"
                    _CX_CAIXA.Tipo = "BOLETO"
                Else
                    _CX_CAIXA.Forma = "TRANSFERÊNCIA BANCÁRIA"
                    _CX_CAIXA.Tipo = "BANCO"
                End If
            Else
                _CX_CAIXA.Forma = "CARTÃO DE DÉBITO"
                _CX_CAIXA.Tipo = "CARTÃO"
            End If

            _CX_CAIXA.CDestino = _CX_CAIXA.CCliFor
            ' Same register choice as in the credit payment: a positive CGru when the link flag is
            ' 1, otherwise the user's CCLifor, with a final fallback when the result is 0.
            Dim vb As Integer = 0
            If dtPessoa.Rows.Count > 0 Then
                If String.IsNullOrEmpty(dtPessoa.Rows(0)("CGru").ToString) = False Then
                    If Val(dtPessoa.Rows(0)("CGru").ToString) > 0 Then
                        vb = Val(dtPessoa.Rows(0)("CGru").ToString)
                    Else
                        vb = usuario.CCLifor
                    End If
                End If
            Else
                vb = usuario.CCLifor
            End If
            If bytVincularUsuarioAOCaixaVenda = 1 AndAlso vb > 0 Then
                _CX_CAIXA.CCx = vb
            Else
                _CX_CAIXA.CCx = usuario.CCLifor
            End If
            If Val(_CX_CAIXA.CCx) = 0 Then
                _CX_CAIXA.CCx = usuario.CCLifor
            End If
            _CX_CAIXA.HMOv = FormatDateTime(Now, DateFormat.LongTime)
            _CX_CAIXA.DMOv = FormatDateTime(dtMov, DateFormat.ShortDate)
            ' The due date is copied from the bank entity, which took it from the payable row.
            _CX_CAIXA.DVenc = FormatDateTime(_oCX_BANCO.DVenc.Value, DateFormat.ShortDate)
            _CX_CAIXA.CCOnta = CConta

            ' The cash entry is posted here, and its result is not checked.
            Call AdicionarMovimentoCaixa(_CX_CAIXA, Doc)

        Catch ex As Exception
            'MENSAGEM PARA O USUÁRIO
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            'MENSAGEM PARA O USUÁRIO
        End Try


        ' Returned even after an error message has been shown. In that case, fields after the
        ' failing step keep their default values.
        Return _oCX_BANCO
    End Function

#End Region

End Class
