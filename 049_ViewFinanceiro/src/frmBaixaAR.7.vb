' Builds and posts the cash-book side of settling a receivable installment on this form, for three
' payment kinds: card, cheque and plain cash. AddCartao and AddCheque first load the receivable
' and person rows and fill a CX_CARTAO or CX_CHEQUE from them. They then build a matching credit
' CX_CAIXA and post it at once through AdicionarMovimentoCaixa, while the card or cheque record
' itself is only returned. AddCaixa fills and returns a CX_CAIXA without posting it. The Adicionar
' methods hand a record to a business-layer object, show an error box on failure and log on
' success; they share the form fields retorno, _CX_CAIXA, _CX_CARTAO and _CX_CHEQUE, and clear the
' record fields when done.
Imports Key.Entidades
Imports Loguin.Entidades

Partial Public Class frmBaixaAR
    Inherits System.Windows.Forms.Form

    'formulário modal global para exibição da Pergunta de modo genérico.

    ''*******************************************************
    ''Financeiro.
    ''Movimento do Caixa
    ''*******************************************************
    ''*******************************************************
    ''D A T A
    ''*******************************************************

#Region "CXCartao"


    ''' <summary>
    ''' Reads the receivable and the client's person row, fills a card record from them and posts a
    ''' matching credit in the cash book. The card record is returned unsaved;
    ''' AdicionarMovimentoCartao is the method here that inserts one. Any exception, including
    ''' Rows(0) on an empty receivable lookup, shows a message box, and the object comes back filled
    ''' only up to the failing step.
    ''' </summary>
    Public Function AddCartao(id As Integer, Doc As String, CClifor As Integer, Emissao As Date, Receber As Double, CConta As Integer, Optional Compensar As Date? = Nothing) As CX_CARTAO
        Dim oCX_CARTAO As New CX_CARTAO
        Try
            'CARREGA DADOS DO LANCAMENTO
            ObtemDadosDoContasAReceber(id, Doc, CClifor)
            ' DadosPessoa loads dtPessoa for the client; its CGru column decides the cash register
            ' chosen below.
            DadosPessoa(CClifor)
            ''''**************************************
            ''''CX_CARTAO
            ''''**************************************
            oCX_CARTAO.Origem = Me.txtAgrup.Text.Trim
            oCX_CARTAO.DOC = Doc
            ' The card's movement date is the given Emissao, while the cash entry below uses the
            ' form's dtMov for both DEmis and DMOv.
            oCX_CARTAO.DMOv = Strings.FormatDateTime(Emissao, DateFormat.ShortDate)
            ' DVenc comes from the receivable row as text and is turned back into a date using the
            ' current culture before being reformatted as a short date.
            oCX_CARTAO.DVenc = Strings.FormatDateTime(dtContaAReceber.Rows(0).Item("DVenc").ToString, DateFormat.ShortDate)
            ' FormatNumber rounds to two decimals with the culture's digit grouping, e.g. 1234.567
            ' gives 1,234.57 under en-US; the cash entry's Credito and Valor are later derived
            ' from this value, not from Receber.
            oCX_CARTAO.VALOR = Strings.FormatNumber(Receber, 2)
            ' DCompBco stays unset when no compensation date is passed.
            If Compensar IsNot Nothing Then
                oCX_CARTAO.DCompBco = Strings.FormatDateTime(Compensar, DateFormat.ShortDate)
            End If

            oCX_CARTAO.CCLifor = dtContaAReceber.Rows(0).Item("CCLifor").ToString
            oCX_CARTAO.NCLIFOR = dtContaAReceber.Rows(0).Item("NCLifor").ToString
            ' Builds an upper-case description from Doc, the receivable ID and Origem2, e.g. Doc
            ' "nf 10" yields text starting RECEBIMENTO POR MEIO DE BAIXA DO DOCUMENTO : NF 10; the
            ' cash entry copies it as its OBS.
            oCX_CARTAO.OBS = String.Concat("Recebimento por meio de Baixa do Documento : " & Doc.Trim & ", relacionados aos dados do Contas a Receber " & "ID : " & dtContaAReceber.Rows(0).Item("ID").ToString & " , " & "Nosso número : " & dtContaAReceber.Rows(0).Item("Origem2").ToString).ToString.ToUpper
            ''''##################################################################
            ''''Lançamento pelo CARTÃO.
            ''''##################################################################

            _CX_CAIXA = New CX_CAIXA
            ' The cash entry lives in the form field _CX_CAIXA, which AdicionarMovimentoCaixa
            ' overwrites and then sets to Nothing, so the field is empty once this method
            ' finishes.
            _CX_CAIXA.Origem1 = Me.txtAgrup.Text.Trim
            _CX_CAIXA.CCliFor = CClifor
            _CX_CAIXA.Doc = dtContaAReceber.Rows(0).Item("Doc").ToString
            _CX_CAIXA.DEmis = Strings.FormatDateTime(dtMov, DateFormat.ShortDate)
            ' Natu C with Debito 0 and Credito equal to Valor makes this a pure credit; the three
            ' balances are zeroed rather than computed here.
            _CX_CAIXA.Natu = "C"
            _CX_CAIXA.Debito = 0
            _CX_CAIXA.Credito = Strings.FormatNumber(oCX_CARTAO.VALOR, 2)
            _CX_CAIXA.Valor = Strings.FormatNumber(oCX_CARTAO.VALOR, 2)
            _CX_CAIXA.OBS = oCX_CARTAO.OBS
            _CX_CAIXA.Desab = False
            _CX_CAIXA.SaldoDisponivelEncerramento = 0
            _CX_CAIXA.SaldoTotalEncerramento = 0
            _CX_CAIXA.SaldoAbertura = 0
            If Compensar IsNot Nothing Then
                _CX_CAIXA.DComp = Strings.FormatDateTime(Compensar, DateFormat.ShortDate)
            End If

            _CX_CAIXA.CUsuario = usuario.CUsuario
            ' Status, Forma and Tipo are fixed labels marking the entry for reconciliation and as
            ' a debit-card receipt.
            _CX_CAIXA.Status = "CONCILIAÇÃO"
            _CX_CAIXA.Forma = "CARTÃO DE DÉBITO"
            _CX_CAIXA.Tipo = "CARTÃO"
            _CX_CAIXA.CDestino = sngCliforCX

            ' cGru starts at 0. With a person row, a positive CGru is used, a zero, negative or
            ' non-numeric CGru (Val gives 0) falls back to the user's CCLifor, and an empty CGru
            ' leaves 0. With no person row it is the user's CCLifor.
            Dim cGru As Integer

            If dtPessoa.Rows.Count > 0 Then
                If dtPessoa.Rows(0).Item("CGru").ToString <> String.Empty Then

                    If Val(dtPessoa.Rows(0).Item("CGru").ToString) > 0 Then
                        cGru = (Val(dtPessoa.Rows(0).Item("CGru").ToString))
                    Else
                        cGru = usuario.CCLifor
                    End If
                End If
            Else
                cGru = usuario.CCLifor
            End If


            ' The group's register is used only when bytVincularUsuarioAOCaixaVenda is 1 and cGru
            ' is positive; e.g. flag 1 and CGru 12 give CCx 12, while flag 0 or an empty CGru give
            ' the user's CCLifor.
            If bytVincularUsuarioAOCaixaVenda = 1 AndAlso cGru > 0 Then
                _CX_CAIXA.CCx = cGru
            Else
                _CX_CAIXA.CCx = usuario.CCLifor
            End If

            ' A zero register code is replaced by the user's CCLifor once more.
            If Val(_CX_CAIXA.CCx) = 0 Then
                _CX_CAIXA.CCx = usuario.CCLifor
            End If


            ' Time and date both come from dtMov, so the entry is stamped with the form's movement
            ' moment, not the issue date.
            _CX_CAIXA.HMOv = FormatDateTime(dtMov, DateFormat.LongTime)
            _CX_CAIXA.DMOv = Strings.FormatDateTime(dtMov, DateFormat.ShortDate)
            ' DVenc is reparsed from the card record's text date.
            _CX_CAIXA.DVenc = Strings.FormatDateTime(oCX_CARTAO.DVenc, DateFormat.ShortDate)
            _CX_CAIXA.CCOnta = CConta

            ' Posts the cash entry now; the returned card object carries no sign of whether this
            ' insert succeeded.
            AdicionarMovimentoCaixa(_CX_CAIXA, Doc)


        Catch ex As Exception
            ' Shows the exception text modally; execution then continues to return the partially
            ' filled record.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.TipoMensagem.Erro,
                                           Solar.Core.DoButtons.DoOk,
                                           String.Empty, String.Empty, False, False, String.Empty)
            frmModalGlobal.ShowDialog()
        Finally
        End Try
        Return oCX_CARTAO
    End Function

    ''' <summary>
    ''' Inserts a card record through Adicionar_CX_CARTAOBo and returns whether it succeeded. Only
    ''' AdicionarCX_CAIXAExceptions is caught; any other exception leaves the method, though the
    ''' Finally block still runs.
    ''' </summary>
    Public Function AdicionarMovimentoCartao(_mCX_CARTAO As CX_CARTAO, Doc As String) As Boolean
        Try
            'INSERE 
            _AdicionarCX_Cartao = New Global.Financeiro.BLL.Adicionar_CX_CARTAOBo()
            ' The record is held in the form field _CX_CARTAO only for the duration of the call;
            ' Finally resets it to Nothing.
            _CX_CARTAO = _mCX_CARTAO
            _AdicionarCX_Cartao._CX_CArtao = _CX_CARTAO
            ' retorno is a form-level field shared with the cheque and cash methods, and Finally
            ' reads whatever value it holds.
            retorno = _AdicionarCX_Cartao.AdicionarCX_CARTAO()
            If Not retorno Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento em Cartão para o Documento :  " & _mCX_CARTAO.DOC & " para esta operação.", Solar.Core.MetroMessageBox.TipoMensagem.Erro,
                                               Solar.Core.DoButtons.DoOk,
                                               String.Empty, String.Empty, False, False, String.Empty)
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As Global.Financeiro.BLL.AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.TipoMensagem.Erro,
                                          Solar.Core.DoButtons.DoOk,
                                          String.Empty, String.Empty, False, False, String.Empty)
            frmModalGlobal.ShowDialog()
        Finally
            ' A log line is written only on success: the message joins Doc, user code and name,
            ' the Windows user name and the current time with |, and is stored under the LOG
            ' folder of _pathApp.
            If retorno Then
                _log = New Key.LOG.KeyLog
                'Log da operação
                Dim msgUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Me.msgLog = "Incluiu Movimento em Cartões pelo recebimento da parcela da Operação Documento : " & Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now)
                'Gravação do Log
                _log.Log(Me._pathApp & "\LOG\", msgLog, msgUsuario)
                _log = Nothing
            End If
            ' Business object and record are released and a full garbage collection is forced on
            ' every call.
            _AdicionarCX_Cartao = Nothing
            _CX_CARTAO = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function
#End Region
#Region "CXCheque"
    ''' <summary>
    ''' Same flow as AddCartao for a cheque: loads the receivable and the client's person row, fills
    ''' a cheque record, posts a matching credit through AdicionarMovimentoCaixa and returns the
    ''' cheque record unsaved for AdicionarMovimentoCheque. Exceptions show a message box and return
    ''' the record as filled so far.
    ''' </summary>
    Public Function AddCheque(id As Integer, Doc As String, CClifor As Integer, Emissao As Date, Receber As Double, CConta As Integer, Optional Compensar As Date? = Nothing) As CX_CHEQUE
        Dim oCX_CHEQUE As New CX_CHEQUE
        Try
            'CARREGA DADOS DO LANCAMENTO
            ObtemDadosDoContasAReceber(id, Doc, CClifor)
            DadosPessoa(CClifor)

            ''''**************************************
            ''''CX_CHEQUE
            ''''**************************************

            oCX_CHEQUE.Venda = If(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Me.txtAgrup.Text.Trim, 2) <> "CH", "CH" & Me.txtAgrup.Text.Trim, Me.txtAgrup.Text.Trim)
            ' Doc, like Venda above and the cash Origem1 below, gets the CH prefix unless the
            ' grouping text already starts with it, e.g. 123 becomes CH123 while CH123 stays as
            ' is.
            oCX_CHEQUE.Doc = If(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Me.txtAgrup.Text.Trim, 2) <> "CH", "CH" & Me.txtAgrup.Text.Trim, Me.txtAgrup.Text.Trim)
            ' Unlike the card flow, the cheque's DMov is dtMov and DEmis is the passed Emissao.
            oCX_CHEQUE.DMov = Strings.FormatDateTime(dtMov, DateFormat.ShortDate)

            oCX_CHEQUE.DEmis = Strings.FormatDateTime(Emissao, DateFormat.ShortDate)
            ' The receivable's DVenc text is converted with CType, which throws on an empty or
            ' unparsable value and sends control to the Catch.
            oCX_CHEQUE.DVenc = Strings.FormatDateTime(CType(dtContaAReceber.Rows(0).Item("DVenc").ToString, DateTime), DateFormat.ShortDate)
            oCX_CHEQUE.Valor = Strings.FormatNumber(Receber, 2)
            ' DEnv takes the compensation date when one is given.
            If Compensar IsNot Nothing Then
                oCX_CHEQUE.DEnv = Strings.FormatDateTime(Compensar, DateFormat.ShortDate)

            End If

            ' The salesperson is copied from the receivable; bearer and issuer are both the
            ' receivable's client, and the destination is the form's default person from
            ' idCliforPadrao and nomePessoaPadrao.
            oCX_CHEQUE.CVend = dtContaAReceber.Rows(0).Item("CVend").ToString
            oCX_CHEQUE.CPort = dtContaAReceber.Rows(0).Item("CCLifor").ToString
            oCX_CHEQUE.NPort = dtContaAReceber.Rows(0).Item("NCLifor").ToString
            oCX_CHEQUE.CEmit = dtContaAReceber.Rows(0).Item("CCLifor").ToString
            oCX_CHEQUE.NEmit = dtContaAReceber.Rows(0).Item("NCLifor").ToString
            oCX_CHEQUE.CDest = Me.idCliforPadrao
            oCX_CHEQUE.NDest = Me.nomePessoaPadrao
            ''''***
            oCX_CHEQUE.OBS = String.Concat("Recebimento por meio de Baixa do Documento : " & Doc.Trim & ", relacionados aos dados do Contas a Receber " & "ID : " & dtContaAReceber.Rows(0).Item("ID").ToString & " , " & "Nosso número : " & dtContaAReceber.Rows(0).Item("Origem2").ToString).ToString.ToUpper
            oCX_CHEQUE.Desab = False
            ''''*************************************

            ''''##################################################################
            ''''Lançamento pelo CHEQUE.
            ''''##################################################################

            _CX_CAIXA = New CX_CAIXA
            ' Origin uses the same CH-prefixed grouping text as the cheque's Venda and Doc, so the
            ' two records match.
            _CX_CAIXA.Origem1 = If(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Me.txtAgrup.Text.Trim, 2) <> "CH", "CH" & Me.txtAgrup.Text.Trim, Me.txtAgrup.Text.Trim)
            _CX_CAIXA.CCliFor = CClifor
            _CX_CAIXA.Doc = dtContaAReceber.Rows(0).Item("Doc").ToString
            _CX_CAIXA.DEmis = Strings.FormatDateTime(dtMov, DateFormat.ShortDate)
            _CX_CAIXA.Natu = "C"
            _CX_CAIXA.Debito = 0
            ' Credit and value are derived from the cheque's formatted Valor, as in the card flow.
            _CX_CAIXA.Credito = Strings.FormatNumber(oCX_CHEQUE.Valor, 2)
            _CX_CAIXA.Valor = Strings.FormatNumber(oCX_CHEQUE.Valor, 2)
            _CX_CAIXA.OBS = oCX_CHEQUE.OBS
            _CX_CAIXA.Desab = False
            _CX_CAIXA.SaldoDisponivelEncerramento = 0
            _CX_CAIXA.SaldoTotalEncerramento = 0
            _CX_CAIXA.SaldoAbertura = 0
            'Coloca Data de Compensação
            If Compensar IsNot Nothing Then
                _CX_CAIXA.DComp = Strings.FormatDateTime(Compensar, DateFormat.ShortDate)

            End If
            _CX_CAIXA.CUsuario = usuario.CUsuario
            _CX_CAIXA.Status = "CONCILIAÇÃO"
            ' Forma and Tipo mark the entry as a cheque; the register choice below repeats the
            ' card logic.
            _CX_CAIXA.Forma = "CHEQUE"
            _CX_CAIXA.Tipo = "CHEQUE"
            _CX_CAIXA.CDestino = sngCliforCX
            Dim cGru As Integer

            If dtPessoa.Rows.Count > 0 Then
                If dtPessoa.Rows(0).Item("CGru").ToString <> String.Empty Then

                    If Val(dtPessoa.Rows(0).Item("CGru").ToString) > 0 Then
                        cGru = (Val(dtPessoa.Rows(0).Item("CGru").ToString))
                    Else
                        cGru = usuario.CCLifor
                    End If
                End If
            Else
                cGru = usuario.CCLifor
            End If


            ' Register selection as in AddCartao: the group register is used only with the link
            ' flag at 1 and a positive cGru.
            If bytVincularUsuarioAOCaixaVenda = 1 AndAlso cGru > 0 Then
                _CX_CAIXA.CCx = cGru
            Else
                _CX_CAIXA.CCx = usuario.CCLifor
            End If


            If Val(_CX_CAIXA.CCx) = 0 Then
                _CX_CAIXA.CCx = usuario.CCLifor
            End If


            _CX_CAIXA.HMOv = FormatDateTime(dtMov, DateFormat.LongTime)
            _CX_CAIXA.DMOv = Strings.FormatDateTime(dtMov, DateFormat.ShortDate)
            ' DVenc is reparsed from the cheque record's text date.
            _CX_CAIXA.DVenc = Strings.FormatDateTime(oCX_CHEQUE.DVenc, DateFormat.ShortDate)
            _CX_CAIXA.CCOnta = CConta

            AdicionarMovimentoCaixa(_CX_CAIXA, Doc)

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.TipoMensagem.Erro,
                                                    Solar.Core.DoButtons.DoOk,
                                                    String.Empty, String.Empty, False, False, String.Empty)
            frmModalGlobal.ShowDialog()
        Finally

        End Try
        Return oCX_CHEQUE
    End Function

    ''' <summary>
    ''' Inserts a cheque record through AdicionarCX_CHEQUEBo, with the same error display,
    ''' success-only logging and field cleanup as AdicionarMovimentoCartao; it also catches only
    ''' AdicionarCX_CAIXAExceptions.
    ''' </summary>
    Public Function AdicionarMovimentoCheque(_mCX_CHEQUE As CX_CHEQUE, Doc As String) As Boolean
        Try
            'INSERE 
            _AdicionarCX_Cheque = New Global.Financeiro.BLL.AdicionarCX_CHEQUEBo()
            _CX_CHEQUE = _mCX_CHEQUE
            _AdicionarCX_Cheque._CX_CHEQUE = _CX_CHEQUE
            retorno = _AdicionarCX_Cheque.AdicionarCX_CHEQUE()
            If Not retorno Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento em Cheques para o Documento :  " & _mCX_CHEQUE.Doc & " para esta operação.", Solar.Core.MetroMessageBox.TipoMensagem.Erro,
                                               Solar.Core.DoButtons.DoOk,
                                               String.Empty, String.Empty, False, False, String.Empty)
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As Global.Financeiro.BLL.AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.TipoMensagem.Erro,
                                          Solar.Core.DoButtons.DoOk,
                                          String.Empty, String.Empty, False, False, String.Empty)
            frmModalGlobal.ShowDialog()
        Finally
            ' The log text differs from the card method only in its opening phrase.
            If retorno Then
                _log = New Key.LOG.KeyLog
                'Log da operação
                Dim msgUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Me.msgLog = "Incluiu Cheque pelo recebimento da parcela da Operação Documento : " & Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now)
                'Gravação do Log
                _log.Log(Me._pathApp & "\LOG\", msgLog, msgUsuario)
                _log = Nothing
            End If
            _AdicionarCX_Cheque = Nothing
            _CX_CHEQUE = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

#End Region
#Region "Caixa"
    ''' <summary>
    ''' Fills a cash-book credit for a plain receipt and returns it without posting;
    ''' AdicionarMovimentoCaixa does the insert. Unlike the card and cheque methods, it takes DVenc
    ''' as a parameter and does not load the client's person row.
    ''' </summary>
    Public Function AddCaixa(id As Integer, Doc As String, CClifor As Integer, Emissao As Date, Receber As Double, CConta As Integer, DVenc As Date, Optional Compensar As Date? = Nothing) As CX_CAIXA
        Dim oCX_CAIXA As New CX_CAIXA
        Try
            'CARREGA DADOS DO LANCAMENTO
            ObtemDadosDoContasAReceber(id, Doc, CClifor)
            ''''CX_CAIXA.
            ''''**************************************
            oCX_CAIXA.Origem1 = Me.txtAgrup.Text.Trim
            oCX_CAIXA.CCliFor = CClifor
            oCX_CAIXA.Doc = Doc
            ' DEmis and DMOv both use Emissao here, while HMOv still takes its time from dtMov.
            oCX_CAIXA.DEmis = Strings.FormatDateTime(Emissao, DateFormat.ShortDate)
            oCX_CAIXA.Natu = "C"
            oCX_CAIXA.Debito = 0
            ' Receber is rounded to two decimals for both credit and value, e.g. 99.999 gives
            ' 100.00.
            oCX_CAIXA.Credito = Strings.FormatNumber(Receber, 2)
            oCX_CAIXA.Valor = Strings.FormatNumber(Receber, 2)
            oCX_CAIXA.OBS = String.Concat("Recebimento por meio de Baixa do Documento : " & Doc.Trim & ", relacionados aos dados do Contas a Receber " & "ID : " & dtContaAReceber.Rows(0).Item("ID").ToString & " , " & "Nosso número : " & dtContaAReceber.Rows(0).Item("Origem2").ToString).ToString.ToUpper
            oCX_CAIXA.Desab = False
            oCX_CAIXA.SaldoDisponivelEncerramento = 0
            oCX_CAIXA.SaldoTotalEncerramento = 0
            oCX_CAIXA.SaldoAbertura = 0
            'Coloca Data de Compensação
            If Compensar IsNot Nothing Then

                oCX_CAIXA.DComp = Strings.FormatDateTime(Compensar, DateFormat.ShortDate)

            End If
            oCX_CAIXA.Status = "CONCILIAÇÃO"
            oCX_CAIXA.CUsuario = usuario.CUsuario
            oCX_CAIXA.Forma = "CREDIÁRIO EMPRESA"
            oCX_CAIXA.Tipo = "CAIXA"
            ' CDestino is set to 0 here and later overwritten with sngCliforCX.
            oCX_CAIXA.CDestino = 0
            ' The register group is looked up from the logged-in user's person record, not the
            ' client's.
            DadosPessoa(usuario.CCLifor)
            Dim cGru As Integer

            ' Same cGru rules as the card flow: a positive CGru wins, zero or non-numeric falls
            ' back to the user's CCLifor, and empty stays 0.
            If dtPessoa.Rows.Count > 0 Then
                If dtPessoa.Rows(0).Item("CGru").ToString <> String.Empty Then

                    If Val(dtPessoa.Rows(0).Item("CGru").ToString) > 0 Then
                        cGru = (Val(dtPessoa.Rows(0).Item("CGru").ToString))
                    Else
                        cGru = usuario.CCLifor
                    End If
                End If
            Else
                cGru = usuario.CCLifor
            End If

            If bytVincularUsuarioAOCaixaVenda = 1 AndAlso cGru > 0 Then
                oCX_CAIXA.CCx = cGru

            Else
                oCX_CAIXA.CCx = usuario.CCLifor

            End If


            If Val(oCX_CAIXA.CCx) = 0 Then
                oCX_CAIXA.CCx = usuario.CCLifor
            End If


            oCX_CAIXA.HMOv = FormatDateTime(dtMov, DateFormat.LongTime)
            oCX_CAIXA.DMOv = Strings.FormatDateTime(Emissao, DateFormat.ShortDate)
            oCX_CAIXA.DVenc = Strings.FormatDateTime(DVenc, DateFormat.ShortDate)


            ' A non-zero contaPadraoCX_VENDA overrides the passed account, e.g. a default of 15
            ' gives CCOnta 15 whatever CConta is; a default that Val reads as 0, including an
            ' empty value, keeps CConta.
            If Val(contaPadraoCX_VENDA) = 0 Then
                oCX_CAIXA.CCOnta = CType(Val(CConta), Integer)
            Else
                oCX_CAIXA.CCOnta = CType(Val(Me.contaPadraoCX_VENDA), Integer)
            End If

            oCX_CAIXA.CDestino = Me.sngCliforCX

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.TipoMensagem.Erro,
                                                    Solar.Core.DoButtons.DoOk,
                                                    String.Empty, String.Empty, False, False, String.Empty)
            frmModalGlobal.ShowDialog()
        Finally

        End Try
        Return oCX_CAIXA
    End Function

    ''' <summary>
    ''' Inserts a cash-book entry through AdicionarCX_CAIXABo and returns whether it succeeded;
    ''' AddCartao and AddCheque call it directly.
    ''' </summary>
    Public Function AdicionarMovimentoCaixa(_oCX_CAIXA As CX_CAIXA, Doc As String) As Boolean
        ' When FoiLancacoEmCaixa is set, the method reports success without inserting or logging,
        ' and _CX_CAIXA is left as it was.
        If FoiLancacoEmCaixa Then
            retorno = True
            Return retorno
        End If

        Try
            'INSERE 
            _AdicionarCX_CAIXA = New Global.Financeiro.BLL.AdicionarCX_CAIXABo()
            ' The record is held in _CX_CAIXA during the insert; Finally sets it to Nothing, which
            ' also empties the field that AddCartao and AddCheque used to build it.
            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA
            retorno = _AdicionarCX_CAIXA.AdicionarCX_CAIXA()
            If Not retorno Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", Solar.Core.MetroMessageBox.TipoMensagem.Erro,
                                               Solar.Core.DoButtons.DoOk,
                                               String.Empty, String.Empty, False, False, String.Empty)
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As Global.Financeiro.BLL.AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.TipoMensagem.Erro,
                                          Solar.Core.DoButtons.DoOk,
                                          String.Empty, String.Empty, False, False, String.Empty)
            frmModalGlobal.ShowDialog()
        Finally
            ' Logs only after a successful insert, in the same format as the card and cheque
            ' methods.
            If retorno Then
                _log = New Key.LOG.KeyLog
                'Log da operação
                Dim msgUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Me.msgLog = "Incluiu Caixa Venda pela Operação Documento : " & Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now)
                'Gravação do Log
                _log.Log(Me._pathApp & "\LOG\", msgLog, msgUsuario)
                _log = Nothing
            End If
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function


#End Region

    ''' <summary>Limpa a lista de movimentos do caixa.</summary>
    Public Sub LimpaDadosBaixa()
        ' Only dtCaixa is emptied; the receivable and person tables loaded by the methods above
        ' are untouched.
        dtCaixa.Clear()

    End Sub


End Class
