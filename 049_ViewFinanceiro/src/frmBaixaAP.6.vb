' Posts the payment side of settling a payable: card and cheque settlements become cash-movement
' records that are inserted right away, while AddCaixa only builds such a record and hands it
' back. AddCartao and AddCheque first call ObtemDadosDoContasAPagar and DadosPessoa, because they
' read row 0 of dtContaAPagar and dtPessoa, which those calls fill. They pass the record to
' AdicionarMovimentoCaixa, which shares the form fields retorno and _CX_CAIXA with it and clears
' _CX_CAIXA when done. AdicionarMovimentoBoleto does the same for bank movements, and each insert
' attempt writes a success or failure line to the LOG folder.
Imports Key.LOG
Imports Key.Entidades

Imports Cadastro.BLL
Imports Financeiro.BLL


Partial Public Class frmBaixaAP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the bank movement was inserted or when FoiLancacoEmBancos marks it as
    ''' already posted, and False otherwise; it sets the shared field retorno as it goes.
    ''' </summary>
    Public Function AdicionarMovimentoBoleto(_mCX_BANCO As Key.Entidades.CX_BANCO, Doc As String) As Boolean

        retorno = False

        ' This early return comes before the Try, so an already posted movement skips the insert,
        ' the error dialog and the log entry.
        If FoiLancacoEmBancos = True Then
            'Se já tiver sido lançado em Bancos não inclui novamente !
            retorno = True
            Return retorno
        End If

        Try

            ' A new business object is made for each call and released in Finally, so no state
            ' carries over between calls.
            _AdicionarCX_BancoBO = New AdicionarCX_BancoBO

            _CX_BANCO = _mCX_BANCO
            _AdicionarCX_BancoBO._CX_BANCO = _CX_BANCO
            ' The dialog below only reports a False result from the business object; it does not
            ' block the Finally logging.
            retorno = _AdicionarCX_BancoBO.AdicionarCX_BANCO()

            If retorno = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Banco no Documento :  " & _mCX_BANCO.Origem & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally


            ' The Else branch runs whenever retorno is False, whether the business object refused
            ' the insert or an exception left retorno at False.
            If retorno = True Then

                _log = New KeyLog

                Dim nivelMsg As String

                ' The level string joins the user code, the user name and today's short date after
                ' PreparaStringNFe with both flags True; the message itself is pipe-delimited as
                ' document, user, OS login and timestamp.
                nivelMsg = "" & usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Movimento Bancário pelo pagamento do boleto / cartão da parcela da Operação Documento : " & Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, nivelMsg)
                _log = Nothing

            Else

                _log = New KeyLog
                Dim nivelMsg As String

                nivelMsg = "" & usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "NÃO FOI GERADO Movimento Bancário pelo pagamento do boleto / cartão da parcela da Operação Documento : " & Doc & "| porque já existia um REGISTROS com dados semelhantes no banco de dados" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, nivelMsg)
                _log = Nothing

            End If

            _AdicionarCX_BancoBO = Nothing

            ' Clearing _CX_CAIXA here also clears any record that AddCartao or AddCheque left in
            ' the same field.
            _CX_BANCO = Nothing

            ' Forces a full garbage collection after every attempt, successful or not.
            System.GC.Collect()

        End Try

        Return retorno

    End Function

    ''' <summary>
    ''' Builds a debit movement of type "CARTÃO" for the payable line and inserts it through
    ''' AdicionarMovimentoCaixa; the returned CX_CARTAO is the one constructed at the start, with no
    ''' fields set here.
    ''' </summary>
    Public Function AddCartao(id As Integer, Doc As String, CClifor As Integer, Emissao As Date, Pagar As Double, CConta As Integer, Optional Compensar As Date? = Nothing) As CX_CARTAO

        Dim objFechamento As New CX_CARTAO

        Try


            ' This step must run first: it fills dtContaAPagar, and Rows(0) is read below; an
            ' empty table makes that read throw, which the Catch shows as a dialog.
            ObtemDadosDoContasAPagar(id, Doc, CClifor)
            ' Loads the supplier's record into dtPessoa, so the cost-centre choice below uses the
            ' supplier's group.
            DadosPessoa(CClifor)

            _CX_CAIXA = New CX_CAIXA
            _CX_CAIXA.Origem1 = txtAgrup.Text.Trim
            _CX_CAIXA.CCliFor = CClifor
            _CX_CAIXA.Doc = dtContaAPagar.Rows(0).Item("Doc").ToString
            ' The emission and movement dates come from dtMov, not from the Emissao parameter.
            _CX_CAIXA.DEmis = FormatDateTime(dtMov, DateFormat.ShortDate)
            _CX_CAIXA.Natu = "D"
            ' FormatNumber rounds to two decimals in the current culture's format, so a value of
            ' 10.456 becomes "10.46" for both Debito and Valor.
            _CX_CAIXA.Debito = FormatNumber(Pagar, 2)
            _CX_CAIXA.Credito = 0
            _CX_CAIXA.Valor = FormatNumber(Pagar, 2)
            _CX_CAIXA.OBS = ("Pagamento por meio de Baixa do Documento : " & Doc.Trim() & ", relacionados aos dados do Contas a Pagar ID : " & dtContaAPagar.Rows(0).Item("ID").ToString()).ToString().ToUpper()
            _CX_CAIXA.Desab = False
            _CX_CAIXA.SaldoDisponivelEncerramento = 0.0
            _CX_CAIXA.SaldoTotalEncerramento = 0.0
            _CX_CAIXA.SaldoAbertura = 0.0


            If Compensar.HasValue Then
                _CX_CAIXA.DComp = FormatDateTime(Compensar, DateFormat.ShortDate)
            End If

            _CX_CAIXA.CUsuario = usuario.CUsuario
            _CX_CAIXA.Status = "CONCILIAÇÃO"
            _CX_CAIXA.Forma = "CARTÃO DE DÉBITO"
            _CX_CAIXA.Tipo = "CARTÃO"
            _CX_CAIXA.CDestino = _CX_CAIXA.CCliFor




            ' Worked cases: CGru "15" gives 15; CGru "0" gives the user's CCLifor; an empty CGru
            ' leaves 0; no person row gives the user's CCLifor.
            Dim CentroDeCusto As Integer = 0
            If dtPessoa.Rows.Count > 0 Then
                If Not String.IsNullOrEmpty(dtPessoa.Rows(0).Item("CGru").ToString) Then
                    If Val(dtPessoa.Rows(0).Item("CGru").ToString) > 0 Then
                        CentroDeCusto = Val(dtPessoa.Rows(0).Item("CGru").ToString)
                    Else
                        CentroDeCusto = usuario.CCLifor
                    End If
                End If
            Else
                CentroDeCusto = usuario.CCLifor
            End If


            ' The group is used only when bytVincularUsuarioAOCaixaVenda is 1 and the value is
            ' positive; otherwise the user's own CCLifor is used, so an empty CGru (left at 0)
            ' also falls back here.
            If Me.bytVincularUsuarioAOCaixaVenda = 1 AndAlso CentroDeCusto > 0 Then
                _CX_CAIXA.CCx = CentroDeCusto
            Else
                _CX_CAIXA.CCx = usuario.CCLifor
            End If


            ' Makes CCx the user's CCLifor whenever the chosen value is zero.
            If Val(_CX_CAIXA.CCx) = 0 Then
                _CX_CAIXA.CCx = usuario.CCLifor
            End If

            _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
            _CX_CAIXA.DMOv = FormatDateTime(dtMov, DateFormat.ShortDate)

            ' The due date is the compensation date when one is given, otherwise the movement date
            ' dtMov.
            If Compensar.HasValue Then
                _CX_CAIXA.DVenc = FormatDateTime(Compensar, DateFormat.ShortDate)
            Else
                _CX_CAIXA.DVenc = FormatDateTime(dtMov, DateFormat.ShortDate)
            End If

            _CX_CAIXA.CCOnta = CConta

            ' The Boolean result is not checked here; failures surface only through that method's
            ' dialog and log entry.
            AdicionarMovimentoCaixa(_CX_CAIXA, Doc)


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        Return objFechamento

    End Function

    ''' <summary>
    ''' Same flow as AddCartao but with Forma and Tipo set to "CHEQUE"; the returned CX_CHEQUE is
    ''' the one constructed at the start, with no fields set here.
    ''' </summary>
    Public Function AddCheque(id As Integer, Doc As String, CClifor As Integer, Emissao As Date, Pagar As Double, CConta As Integer, Optional Compensar As Date? = Nothing) As CX_CHEQUE

        Dim objFechamento As New CX_CHEQUE

        Try

            ' Must run before the dtContaAPagar.Rows(0) reads below.
            ObtemDadosDoContasAPagar(id, Doc, CClifor)

            DadosPessoa(CClifor)

            _CX_CAIXA = New CX_CAIXA
            _CX_CAIXA.Origem1 = txtAgrup.Text.Trim
            _CX_CAIXA.CCliFor = CClifor
            _CX_CAIXA.Doc = dtContaAPagar.Rows(0).Item("Doc").ToString
            _CX_CAIXA.DEmis = FormatDateTime(dtMov, DateFormat.ShortDate)
            _CX_CAIXA.Natu = "D"
            _CX_CAIXA.Debito = FormatNumber(Pagar, 2)
            _CX_CAIXA.Credito = 0
            _CX_CAIXA.Valor = FormatNumber(Pagar, 2)

            _CX_CAIXA.OBS = ("Pagamento por meio de Baixa do Documento : " & Doc.Trim() & ", relacionados aos dados do Contas a Pagar ID : " & dtContaAPagar.Rows(0).Item("ID").ToString()).ToString().ToUpper()
            _CX_CAIXA.Desab = False
            _CX_CAIXA.SaldoDisponivelEncerramento = 0.0
            _CX_CAIXA.SaldoTotalEncerramento = 0.0
            _CX_CAIXA.SaldoAbertura = 0.0

            If Compensar.HasValue Then
                _CX_CAIXA.DComp = FormatDateTime(Compensar, DateFormat.ShortDate)
            End If

            _CX_CAIXA.CUsuario = usuario.CUsuario
            _CX_CAIXA.Status = "CONCILIAÇÃO"
            _CX_CAIXA.Forma = "CHEQUE"
            _CX_CAIXA.Tipo = "CHEQUE"
            _CX_CAIXA.CDestino = _CX_CAIXA.CCliFor


            Dim CentroDeCusto As Integer = 0
            If dtPessoa.Rows.Count > 0 Then
                If Not String.IsNullOrEmpty(dtPessoa.Rows(0).Item("CGru").ToString) Then
                    If Val(dtPessoa.Rows(0).Item("CGru").ToString) > 0 Then
                        CentroDeCusto = Val(dtPessoa.Rows(0).Item("CGru").ToString)
                    Else
                        CentroDeCusto = usuario.CCLifor
                    End If
                End If
            Else
                CentroDeCusto = usuario.CCLifor
            End If


            ' Same rule as in AddCartao: the supplier's group applies only with the flag at 1 and
            ' a positive value.
            If Me.bytVincularUsuarioAOCaixaVenda = 1 AndAlso CentroDeCusto > 0 Then
                _CX_CAIXA.CCx = CentroDeCusto
            Else
                _CX_CAIXA.CCx = usuario.CCLifor
            End If


            If Val(_CX_CAIXA.CCx) = 0 Then
                _CX_CAIXA.CCx = usuario.CCLifor
            End If

            _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
            _CX_CAIXA.DMOv = FormatDateTime(dtMov, DateFormat.ShortDate)

            If Compensar.HasValue Then
                _CX_CAIXA.DVenc = FormatDateTime(Compensar, DateFormat.ShortDate)
            Else
                _CX_CAIXA.DVenc = FormatDateTime(dtMov, DateFormat.ShortDate)
            End If

            _CX_CAIXA.CCOnta = CConta

            ' The record goes through the shared insert method, which honours FoiLancacoEmCaixa
            ' and logs the result.
            AdicionarMovimentoCaixa(_CX_CAIXA, Doc)


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        Return objFechamento

    End Function

    ''' <summary>
    ''' Builds a "CREDIÁRIO EMPRESA" movement of type "CAIXA" without inserting it, so the caller
    ''' decides what to do with the returned record; if an exception occurs, the partly filled
    ''' object is still returned after the dialog.
    ''' </summary>
    Public Function AddCaixa(id As Integer, Doc As String, CClifor As Integer, Emissao As Date, Pagar As Double, CConta As Integer, DVenc As Date, Optional Compensar As Date? = Nothing) As CX_CAIXA

        Dim objFechamentoCaixa As New CX_CAIXA

        Try


            ' Called for dtContaAPagar, whose row 0 supplies the ID in OBS; Doc itself comes from
            ' the parameter here, not from the table.
            ObtemDadosDoContasAPagar(id, Doc, CClifor)

            objFechamentoCaixa.Origem1 = txtAgrup.Text.Trim
            objFechamentoCaixa.CCliFor = CClifor
            objFechamentoCaixa.Doc = Doc
            ' Unlike the card and cheque paths, the emission and movement dates use the Emissao
            ' parameter, and the due date uses DVenc.
            objFechamentoCaixa.DEmis = FormatDateTime(Emissao, DateFormat.ShortDate)
            objFechamentoCaixa.Natu = "D"
            objFechamentoCaixa.Debito = FormatNumber(Pagar, 2)
            objFechamentoCaixa.Credito = 0
            objFechamentoCaixa.Valor = FormatNumber(Pagar, 2)
            objFechamentoCaixa.OBS = ("Pagamento por meio de Baixa do Documento : " & Doc.Trim() & ", relacionados aos dados do Contas a Pagar ID : " & dtContaAPagar.Rows(0).Item("ID").ToString()).ToString().ToUpper()
            objFechamentoCaixa.Desab = False
            objFechamentoCaixa.SaldoDisponivelEncerramento = 0.0
            objFechamentoCaixa.SaldoTotalEncerramento = 0.0
            objFechamentoCaixa.SaldoAbertura = 0.0
            If Compensar.HasValue Then
                objFechamentoCaixa.DComp = FormatDateTime(Compensar, DateFormat.ShortDate)
            End If

            objFechamentoCaixa.Status = "CONCILIAÇÃO"
            objFechamentoCaixa.CUsuario = usuario.CUsuario

            objFechamentoCaixa.Forma = "CREDIÁRIO EMPRESA"
            objFechamentoCaixa.Tipo = "CAIXA"
            objFechamentoCaixa.CDestino = 0

            ' The cost centre is taken from the logged-in user's own person record, not the
            ' supplier's.
            DadosPessoa(usuario.CCLifor)

            Dim CentroDeCusto As Integer = 0
            If dtPessoa.Rows.Count > 0 Then
                If Not String.IsNullOrEmpty(dtPessoa.Rows(0).Item("CGru").ToString) Then
                    If Val(dtPessoa.Rows(0).Item("CGru").ToString) > 0 Then
                        CentroDeCusto = Val(dtPessoa.Rows(0).Item("CGru").ToString)
                    Else
                        CentroDeCusto = usuario.CCLifor
                    End If
                End If
            Else
                CentroDeCusto = usuario.CCLifor
            End If


            If Me.bytVincularUsuarioAOCaixaVenda = 1 AndAlso CentroDeCusto > 0 Then
                objFechamentoCaixa.CCx = CentroDeCusto
            Else
                objFechamentoCaixa.CCx = usuario.CCLifor
            End If


            If Val(objFechamentoCaixa.CCx) = 0 Then
                objFechamentoCaixa.CCx = usuario.CCLifor
            End If

            objFechamentoCaixa.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
            objFechamentoCaixa.DMOv = FormatDateTime(Emissao, DateFormat.ShortDate)
            objFechamentoCaixa.DVenc = FormatDateTime(DVenc, DateFormat.ShortDate)

            ' A nonzero default account in contaPadraoCX_VENDA overrides CConta: a default of "7"
            ' with CConta 3 gives 7, while "0" or an empty value gives 3, because Val of an empty
            ' string is 0.
            If Val(contaPadraoCX_VENDA) = 0 Then
                objFechamentoCaixa.CCOnta = Val(CConta)
            Else
                objFechamentoCaixa.CCOnta = Val(contaPadraoCX_VENDA)
            End If

            ' This overwrites the 0 set earlier, so the destination ends up as the supplier code.
            objFechamentoCaixa.CDestino = objFechamentoCaixa.CCliFor

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        Return objFechamentoCaixa

    End Function

    ''' <summary>
    ''' Returns True when the cash movement was inserted or FoiLancacoEmCaixa marks it as already
    ''' posted; it writes retorno and _CX_CAIXA, which the card and cheque paths also use.
    ''' </summary>
    Public Function AdicionarMovimentoCaixa(_oCX_CAIXA As Key.Entidades.CX_CAIXA, Doc As String) As Boolean

        retorno = False

        ' The return comes before the Try, so an already posted movement produces no insert, no
        ' dialog and no log entry.
        If FoiLancacoEmCaixa = True Then
            'Se já tiver sido lançado em Caixa não inclui novamente !
            retorno = True
            Return retorno
        End If

        Try

            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo

            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA
            retorno = _AdicionarCX_CAIXA.AdicionarCX_CAIXA()

            If retorno = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally


            ' The Else branch covers both a False result and a caught exception.
            If retorno = True Then

                _log = New KeyLog

                Dim nivelMsg As String

                nivelMsg = "" & usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Caixa Venda pela Operação Documento : " & Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, nivelMsg)
                _log = Nothing

            Else

                _log = New KeyLog
                Dim nivelMsg As String

                nivelMsg = "" & usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "NÃO FOI GERADO Movimento de Caixa Venda pela Operação Documento : " & Doc & "| porque já existia dados semelhantes no banco de dados" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, nivelMsg)
                _log = Nothing

            End If

            _AdicionarCX_CAIXA = Nothing

            ' Releasing the shared field here means callers cannot read the inserted record from
            ' _CX_CAIXA after this returns.
            _CX_CAIXA = Nothing

            System.GC.Collect()

        End Try

        Return retorno

    End Function

    ''' <summary>
    ''' Removes all rows from dtCaixa while keeping its columns, so the table can be filled again
    ''' for the next settlement.
    ''' </summary>
    Public Sub LimpaDadosBaixa()

        Me.dtCaixa.Clear()

    End Sub

End Class
