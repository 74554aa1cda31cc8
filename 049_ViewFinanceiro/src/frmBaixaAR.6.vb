' Posts the money movements that settle a receivable installment: a vault entry with a running
' balance, a payment drawn from the customer's stored credit, and a bank receipt by boleto,
' transfer or debit card. Each method fills a Key.Entidades record and hands it to a Financeiro or
' Cadastro BLL object through form-level fields. On failure it shows a MetroMessageBox, and it
' writes a KeyLog line under _pathApp\LOG. AddBoleto builds the bank record and posts the matching
' cash entry, then returns the bank record for the caller to post with AdicionarMovimentoBoleto.
' The methods share the form-level retorno flag, dtPessoa, dtMov, txtAgrup and usuario, so the
' person and receivable lookups must run before their rows are read.
#Region "Option / Imports"
Option Explicit On
Option Strict On

Imports Solar.Core
Imports Solar.Extencao.ExtencaoSolar
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

#End Region

Partial Public Class frmBaixaAR
    Inherits System.Windows.Forms.Form

#Region "Declarações de variáveis e instância de Objetos"

    '========================================================
#End Region

#Region "Controles"
#End Region

    ''' <summary>
    ''' Stamps the vault record with the balance before and after this movement, then inserts it. It
    ''' returns the form-level retorno, which holds the result of AdicionarCX_COFRE.
    ''' </summary>
    Public Function AdicionarMovimentoCofre(_oCX_COFRE As Key.Entidades.CX_COFRE, Doc As String) As Boolean
        Try
            _AdicionarCX_COFRE = New Global.Financeiro.BLL.AdicionarCX_COFREBo
            Dim tSaldo As Double = 0
            _ObtemSaldoAtualCofre = New Global.Financeiro.BLL.ObtemSaldoAtualCofreBo
            Try
                ' Any error while reading the current vault balance is swallowed, so tSaldo stays
                ' 0 and the entry is recorded as if the vault were empty.
                _ObtemSaldoAtualCofre.ObtemSaldoAtualCofre(True)
                tSaldo = _ObtemSaldoAtualCofre.VALORRESOULDADO
                _ObtemSaldoAtualCofre = Nothing
            Catch ex As Exception
            Finally
                _ObtemSaldoAtualCofre = Nothing
                GC.Collect()
            End Try
            '-----------------------------------------------------------------------------------------
            _oCX_COFRE.Saldo_ant = tSaldo
            ' Running balance, for example a current balance of 500 and a Valor of 120 give
            ' Saldo_ant 500 and Saldo_Atu 620; a negative Valor lowers it the same way.
            _oCX_COFRE.Saldo_Atu = tSaldo + _oCX_COFRE.Valor
            _CX_COFRE = _oCX_COFRE
            ' The BLL reads the record from its own _CX_COFRE field, so it must be assigned before
            ' AdicionarCX_COFRE is called.
            _AdicionarCX_COFRE._CX_COFRE = _CX_COFRE

            retorno = _AdicionarCX_COFRE.AdicionarCX_COFRE()

            ' A False result is reported to the user here, and the Finally below also writes the
            ' "not generated" log line.
            If retorno = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Cofre no Documento :  " & _CX_COFRE.Origem2 & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Global.Financeiro.BLL.AdicionarCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The log branch follows retorno as it stands when the Finally runs.
            If retorno = True Then
                _log = New Key.LOG.KeyLog
                Dim strUsuCodSenha As String
                ' The log key joins user code, user name and the short date passed through
                ' PreparaStringNFe(True, True).
                strUsuCodSenha = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                msgLog = "Incluiu Cofre Venda pela Operação Documento : " & Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, strUsuCodSenha)
                _log = Nothing
            Else
                _log = New Key.LOG.KeyLog
                Dim strUsuCodSenha As String
                strUsuCodSenha = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                msgLog = "NÃO FOI GERADO MOVIMENTO no Cofre Venda pela Operação Documento : " & Doc & "| porque já existia dados semelhantes no banco de dados" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, strUsuCodSenha)
                _log = Nothing
            End If
            '-----------------------------------------------------------------------------------------------
            _AdicionarCX_COFRE = Nothing
            _CX_COFRE = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Pays an installment from the customer's credit balance. It records the balance change,
    ''' writes the reduced balance to the person's record, then posts a credit cash entry through
    ''' AdicionarMovimentoCaixa.
    ''' </summary>
    Public Function AdicionarMovimentoBaixaCredito(Doc As String, CClifor As Integer, Receber As Double, CConta As Integer, DVenc As DateTime) As Boolean
        Try
            '----------------------------------------------------------
            DadosPessoa(CClifor)
            '----------------------------------------------------------  
            Dim TolJuroTotal As Nullable(Of Double)
            TolJuroTotal = Nothing
            ' An empty TolJuro leaves TolJuroTotal as Nothing rather than zero.
            If Not String.IsNullOrEmpty(dtPessoa.Rows(0).Item("TolJuro").ToString) Then TolJuroTotal = CDbl(dtPessoa.Rows(0).Item("TolJuro").ToString)
            Dim sngTotalCrdito As Double = 0
            ' The new credit is computed only when the stored credit is positive; with credit 300
            ' and Receber 120 it is 180. A Nothing or zero credit fails the comparison and leaves
            ' 0.
            If TolJuroTotal > 0 Then sngTotalCrdito = (TolJuroTotal - Receber).Value
            _AdicionarAlteracaoParticipante = New Cadastro.BLL.AdicionarAlteracaoParticipanteBo
            ' Records a change entry of kind "99" for the person, carrying the current credit
            ' formatted to two decimals and dated to the movement day of dtMov.
            retorno = _AdicionarAlteracaoParticipante.AdicionarAlteracaoParticipante(CInt(Val(CClifor)), usuario.CUsuario, CDate(FormatDateTime(dtMov, DateFormat.ShortDate)), "99", FormatNumber(TolJuroTotal, 2), usuario.NUsuario, False)
            ' This exception type is not caught below, so it leaves the method after the Finally,
            ' and no credit or cash entry is written.
            If retorno = False Then Throw New Cadastro.BLL.AdicionarAlteracaoParticipanteExceptions("Problemas na tentativa de incluir nova Alteração para o Cadastro.")

            _log = New Key.LOG.KeyLog
            Dim strUsuCodSenha = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
            msgLog = "Incluiu novo Alteração do Saldo de Crédito do Cliente " & CClifor & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, strUsuCodSenha)
            _log = Nothing

            GC.Collect()

            ' Fresh, empty entities are passed so that AlterarDadosSeletivosPessoa receives only
            ' the fields set below: the id, the person type and the new TolJuro.
            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Fornecedor = New Key.Entidades.Fornecedor
            _Funcionario = New Key.Entidades.Funcionario

            Dim _AlterarDadosSeletivosPessoa = New Cadastro.BLL.AlterarDadosSeletivosPessoaBo

            _Pessoa.IdClifor = CInt(Val(CClifor))
            _Cliente.TolJuro = sngTotalCrdito

            _Pessoa.Pessoa = dtPessoa.Rows(0).Item("Pessoa").ToString

            _AlterarDadosSeletivosPessoa._Pessoa = _Pessoa
            _AlterarDadosSeletivosPessoa._Cliente = _Cliente
            _AlterarDadosSeletivosPessoa._Fornecedor = _Fornecedor
            _AlterarDadosSeletivosPessoa._Funcionario = _Funcionario
            retorno = _AlterarDadosSeletivosPessoa.AlterarDadosSeletivosPessoa

            ' A failed balance update only warns with the amount to set by hand; the cash entry
            ' below is still posted.
            If retorno = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos alterar o Saldo de Crédito do Cliente / Fornecedor : " & vbCrLf & CClifor & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim & vbCrLf & "Entre no cadastro desta pessoa e altere o saldo disponível manualmente para R$ : " & sngTotalCrdito & ", e informe relate o problema ao suporte.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

            _Pessoa = Nothing
            _Cliente = Nothing

            _AlterarDadosSeletivosPessoa = Nothing
            '------------------------------------------------------------------

            _CX_CAIXA = New Key.Entidades.CX_CAIXA
            _CX_CAIXA.Origem1 = txtAgrup.Text.Trim
            _CX_CAIXA.CCliFor = CClifor
            _CX_CAIXA.Doc = Doc
            _CX_CAIXA.DEmis = CDate(FormatDateTime(dtMov, DateFormat.ShortDate))
            _CX_CAIXA.Natu = "C"
            _CX_CAIXA.Debito = 0
            ' FormatNumber rounds to two decimals, for example 120.456 becomes 120.46, and CDbl
            ' turns the formatted string back into a number.
            _CX_CAIXA.Credito = CDbl(FormatNumber(Receber, 2))
            _CX_CAIXA.Valor = CDbl(FormatNumber(Receber, 2))
            _CX_CAIXA.OBS = "Recebimento por meio de uso de Crédito do Cliente : " & CClifor & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim
            _CX_CAIXA.Desab = False

            _CX_CAIXA.SaldoDisponivelEncerramento = 0
            _CX_CAIXA.SaldoTotalEncerramento = 0
            _CX_CAIXA.SaldoAbertura = 0

            _CX_CAIXA.DComp = CDate(FormatDateTime(dtMov, DateFormat.ShortDate))
            _CX_CAIXA.CUsuario = usuario.CUsuario
            _CX_CAIXA.Status = "CONCILIAÇÃO"

            _CX_CAIXA.Forma = "OUTRRAS FORMAS"
            _CX_CAIXA.Tipo = "CRÉDITO"

            _CX_CAIXA.CDestino = sngCliforCX

            Dim CGru As Integer = 0

            ' Picks the cash register. The person's CGru is used when it is positive, a
            ' non-positive CGru falls back to the user's CCLifor, and an empty CGru leaves 0. With
            ' bytVincularUsuarioAOCaixaVenda = 1 and CGru 7, CCx becomes 7; with the flag off, or
            ' CGru 0, CCx is the user's CCLifor. The check below also replaces a zero CCx with the
            ' user's CCLifor.
            If dtPessoa.Rows.Count > 0 Then
                If Not String.IsNullOrEmpty(dtPessoa.Rows(0).Item("CGru").ToString) Then
                    If Val(dtPessoa.Rows(0).Item("CGru").ToString) > 0 Then CGru = CType(Val(dtPessoa.Rows(0).Item("CGru").ToString), Integer) Else CGru = usuario.CCLifor
                End If
            Else
                CGru = usuario.CCLifor
            End If

            '-----------------------------------------------------------------------
            If bytVincularUsuarioAOCaixaVenda = 1 AndAlso CGru > 0 Then _CX_CAIXA.CCx = CGru Else _CX_CAIXA.CCx = usuario.CCLifor
            If Val(_CX_CAIXA.CCx) = 0 Then _CX_CAIXA.CCx = usuario.CCLifor
            '-----------------------------------------------------------------------

            _CX_CAIXA.HMOv = FormatDateTime(dtMov, DateFormat.LongTime)
            _CX_CAIXA.DMOv = CDate(FormatDateTime(dtMov, DateFormat.ShortDate))
            _CX_CAIXA.DVenc = CDate(FormatDateTime(DVenc, DateFormat.ShortDate))
            _CX_CAIXA.CCOnta = CConta
            ' The Boolean returned by AdicionarMovimentoCaixa is not read here; the method returns
            ' the form-level retorno as it stands afterward.
            AdicionarMovimentoCaixa(_CX_CAIXA, Doc)
        Catch ex As Global.Financeiro.BLL.AdicionarCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The success log is written only when retorno is True; nothing is logged on failure.
            If retorno = True Then
                _log = New Key.LOG.KeyLog
                Dim strUsuCodSenha As String
                strUsuCodSenha = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                msgLog = "Incluiu Recebimento utilizando Saldo de CRÉDITO pela baixa da parcela da Operação Documento : " & Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, strUsuCodSenha)
                _log = Nothing
            End If
            _AdicionarAlteracaoParticipante = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Builds the bank record for a receivable paid by boleto, transfer or debit card, and posts
    ''' the matching cash entry. It returns the bank record for the caller to post with
    ''' AdicionarMovimentoBoleto.
    ''' </summary>
    Public Function AddBoleto(id As Integer, Doc As String, CClifor As Integer, Emissao As DateTime,
                              Receber As Double, CConta As Integer,
                              Optional Compensar As Nullable(Of DateTime) = Nothing, Optional tpBaixa As String = "", Optional CCD As Boolean = False) As Key.Entidades.CX_BANCO
        Dim _x As New Key.Entidades.CX_BANCO
        Try
            '------------------------------------------------------------------
            ObtemDadosDoContasAReceber(id, Doc, CClifor)
            ' These two lookups fill dtContaAReceber and dtPessoa; every Rows(0) read below
            ' depends on them.
            DadosPessoa(CClifor)
            '------------------------------------------------------------------
            _x.Origem = txtAgrup.Text.Trim
            ' The bank code comes from the receivable's COutro column; an empty or non-numeric
            ' value gives 0 through Val.
            _x.CBco = CInt(Val(dtContaAReceber.Rows(0).Item("COutro").ToString))
            _x.Doc = Doc
            _x.DMov = CDate(FormatDateTime(dtMov, DateFormat.ShortDate))
            _x.DEmis = CDate(FormatDateTime(CDate(dtContaAReceber.Rows(0).Item("DEmis").ToString), DateFormat.ShortDate))
            _x.DVenc = CDate(FormatDateTime(CDate(dtContaAReceber.Rows(0).Item("DVenc").ToString), DateFormat.ShortDate))
            _x.CConta = CConta
            _x.Natu = "C"
            _x.Debito = 0
            _x.Credito = CDbl(FormatNumber(Receber, 2))
            _x.Valor = CDbl(FormatNumber(Receber, 2))
            ' The compensation date is set only when the caller supplies one; otherwise DComp
            ' keeps its default on both records.
            If Compensar.HasValue Then
                _x.DComp = CDate(FormatDateTime(Compensar.Value, DateFormat.ShortDate))
            End If

            _x.COrigem = CInt(dtContaAReceber.Rows(0).Item("CCLifor").ToString)
            _x.NOrigem = dtContaAReceber.Rows(0).Item("NCLifor").ToString

            ' The destination is the form's default person, while the origin is the customer on
            ' the receivable row.
            _x.CDestino = idCliforPadrao
            _x.NDestino = nomePessoaPadrao
            _x.OBS = (("Recebimento por meio de Baixa do Documento : " & Doc.Trim & ", relacionados aos dados do Contas a Receber ID : " & dtContaAReceber.Rows(0).Item("ID").ToString &
                " , Nosso número : " & dtContaAReceber.Rows(0).Item("Origem2").ToString)).ToString.ToUpper
            _x.Desab = False
            ' The sale reference is the grouping text when one is typed, otherwise the
            ' receivable's Origem2 value.
            If txtAgrup.Text.Trim = "" Then
                _x.Venda = dtContaAReceber.Rows(0).Item("Origem2").ToString
            Else
                _x.Venda = txtAgrup.Text.Trim
            End If
            '--------------------------------------------------
            _CX_CAIXA = New Key.Entidades.CX_CAIXA
            _CX_CAIXA.Origem1 = txtAgrup.Text.Trim
            _CX_CAIXA.CCliFor = CClifor
            ' The cash entry takes Doc from the receivable row, not from the Doc parameter, while
            ' the bank record above uses the parameter.
            _CX_CAIXA.Doc = CStr(dtContaAReceber.Rows(0).Item("Doc").ToString)
            _CX_CAIXA.DEmis = CDate(FormatDateTime(dtMov, DateFormat.ShortDate))
            _CX_CAIXA.Natu = "C"
            _CX_CAIXA.Debito = 0
            _CX_CAIXA.Credito = CDbl(FormatNumber(_x.Valor, 2))
            _CX_CAIXA.Valor = CDbl(FormatNumber(_x.Valor, 2))
            _CX_CAIXA.OBS = _x.OBS
            _CX_CAIXA.Desab = False
            _CX_CAIXA.SaldoDisponivelEncerramento = 0
            _CX_CAIXA.SaldoTotalEncerramento = 0
            _CX_CAIXA.SaldoAbertura = 0

            If Compensar.HasValue Then
                _CX_CAIXA.DComp = CDate(FormatDateTime(Compensar.Value, DateFormat.ShortDate))
            End If
            _CX_CAIXA.CUsuario = usuario.CUsuario
            _CX_CAIXA.Status = "CONCILIAÇÃO"
            ' CCD True always means debit card; otherwise a blank tpBaixa means boleto and any
            ' other text means bank transfer, so tpBaixa "TED" gives TRANSFERÊNCIA BANCÁRIA /
            ' BANCO.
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

            _CX_CAIXA.CDestino = sngCliforCX

            Dim CGru As Integer = 0
            ' The same register choice as in AdicionarMovimentoBaixaCredito applies: a positive
            ' CGru, or the user's CCLifor, depending on bytVincularUsuarioAOCaixaVenda.
            If dtPessoa.Rows.Count > 0 Then
                If Not String.IsNullOrEmpty(dtPessoa.Rows(0).Item("CGru").ToString) Then
                    If Val(dtPessoa.Rows(0).Item("CGru").ToString) > 0 Then CGru = CType(Val(dtPessoa.Rows(0).Item("CGru").ToString), Integer) Else CGru = usuario.CCLifor
                End If
            Else
                CGru = usuario.CCLifor
            End If

            '-----------------------------------------------------------------------
            If bytVincularUsuarioAOCaixaVenda = 1 AndAlso CGru > 0 Then _CX_CAIXA.CCx = CGru Else _CX_CAIXA.CCx = usuario.CCLifor
            If Val(_CX_CAIXA.CCx) = 0 Then _CX_CAIXA.CCx = usuario.CCLifor
            '-----------------------------------------------------------------------

            _CX_CAIXA.HMOv = FormatDateTime(dtMov, DateFormat.LongTime)
            _CX_CAIXA.DMOv = CDate(FormatDateTime(dtMov, DateFormat.ShortDate))
            ' DVenc.Value assumes the due date was filled from the receivable row above.
            _CX_CAIXA.DVenc = CDate(FormatDateTime(_x.DVenc.Value, DateFormat.ShortDate))
            _CX_CAIXA.CCOnta = CConta

            '-----------------------------------------------------------------------

            AdicionarMovimentoCaixa(_CX_CAIXA, Doc)
        Catch ex As Exception
            ' Any exception is shown to the user, and the method still returns _x, which may be
            ' only partly filled.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return _x
    End Function

    ''' <summary>
    ''' Inserts the bank record built by AddBoleto and returns the result, logging on success.
    ''' </summary>
    Public Function AdicionarMovimentoBoleto(_mCX_BANCO As Key.Entidades.CX_BANCO, Doc As String) As Boolean
        ' When FoiLancacoEmBancos is already True, the method reports success without inserting or
        ' logging anything.
        If FoiLancacoEmBancos = True Then
            retorno = True
            Return retorno
        End If
        Try
            _AdicionarCX_BancoBO = New Global.Financeiro.BLL.AdicionarCX_BancoBO
            _CX_BANCO = _mCX_BANCO
            _AdicionarCX_BancoBO._CX_BANCO = _CX_BANCO
            ' The BLL reads the record from its _CX_BANCO field, which is set just above.
            retorno = _AdicionarCX_BancoBO.AdicionarCX_BANCO()

            If retorno = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Banco no Documento :  " & _mCX_BANCO.Origem & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Global.Financeiro.BLL.AdicionarCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Only a True retorno writes the log line; the record and BLL fields are cleared
            ' either way.
            If retorno = True Then
                _log = New Key.LOG.KeyLog
                Dim strUsuCodSenha As String
                strUsuCodSenha = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                msgLog = "Incluiu Movimento Bancário pelo recebimento do boleto / cartão da parcela da Operação Documento : " & Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, strUsuCodSenha)
                _log = Nothing
            End If
            _AdicionarCX_BancoBO = Nothing
            _CX_BANCO = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

End Class
