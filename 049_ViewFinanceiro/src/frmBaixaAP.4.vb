' Settles payable documents listed in the dvDocumentos grid. For each row, a paid entry (CX_PAGAS)
' is built from the payable record fetched from the database and inserted, and then the payable is
' either rewritten with a reduced balance (partial payment) or deleted. ObtemDadosDoContasAPagar
' fills the shared dtContaAPagar table, and addCX_PAGAS and addCofre both call it first and then
' read its first row. Failures are mostly shown in a MetroMessageBox instead of being rethrown, so
' callers see only a False result or a partly filled object. Each successful write is recorded
' through KeyLog under _pathApp\LOG.
Imports View.Cadastros
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Key.Entidades
Imports Key.LOG

Partial Public Class frmBaixaAP
    Inherits Form

    ''' <summary>
    ''' Handles one grid row, qLinha: it inserts the paid entry first and touches the payable only
    ''' if that insert succeeded. Every failure is turned into an exception and shown in the Catch,
    ''' so the caller is never told that the row failed.
    ''' </summary>
    Private Sub AddBaixaGrid(ByVal qLinha As Integer, ByVal tipo As String)

        Dim FoiLancado As Boolean
        ' SerieDoc comes from the "Como" cell and is passed on as the payment-means text written
        ' into the BaixaParcial or BaixaIntegral log message.
        Dim SerieDoc As String = Me.dvDocumentos.Rows(qLinha).Cells("Como").Value.ToString()
        Dim Forma As String = Me.dvDocumentos.Rows(qLinha).Cells("DeForma").Value.ToString()

        Try

            ' Each branch passes "Integral" as formaBaixa, so addCX_PAGAS always takes its final
            ' branch: Valor is the stored Saldo and Pago is the amount passed in plus juro minus
            ' desconto.
            If Forma.Trim = "Parcial" Then

                ' Partial payment: the amount is the "Pagar" cell, with juro and desconto forced
                ' to 0. The paid entry's Pago is therefore exactly the typed amount.
                FoiLancado = AdicionoCX_PAGAS(addCX_PAGAS(CInt(Val(dvDocumentos.Rows(qLinha).Cells("Id").Value.ToString())), dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString(), CInt(Val(dvDocumentos.Rows(qLinha).Cells("CClifor").Value.ToString())), CDate(FormatDateTime(dtMov, DateFormat.ShortDate)), CDbl(dvDocumentos.Rows(qLinha).Cells("Pagar").Value.ToString()), tipo, 0, 0, "Integral", qLinha), dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString())

                If Not FoiLancado Then
                    Throw New Exception("Não foi possível efetuar a Baixa Parcial do Documento : " & dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString() & ", do fornecedor : " & dvDocumentos.Rows(qLinha).Cells("NClifor").Value.ToString() & vbNewLine & "Contacte o Suporte e informe o erro.")
                End If

            ElseIf Forma.Trim = "A Maior" Then

                ' "A Maior" sends the grid "Saldo" as the amount together with the grid interest
                ' and discount. Example: Saldo 100, Juro 5, Desc 0 gives Pago 105.
                FoiLancado = AdicionoCX_PAGAS(addCX_PAGAS(CInt(Val(dvDocumentos.Rows(qLinha).Cells("Id").Value.ToString())), dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString(), CInt(Val(dvDocumentos.Rows(qLinha).Cells("CClifor").Value.ToString())), CDate(FormatDateTime(dtMov, DateFormat.ShortDate)), CDbl(dvDocumentos.Rows(qLinha).Cells("Saldo").Value.ToString()), tipo, CDbl(dvDocumentos.Rows(qLinha).Cells("Juro").Value.ToString()), CDbl(dvDocumentos.Rows(qLinha).Cells("Desc").Value.ToString()), "Integral", qLinha), dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString())

                If Not FoiLancado Then
                    Throw New Exception("Não foi possível efetuar a Baixa Integral do Documento : " & dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString() & ", do fornecedor : " & dvDocumentos.Rows(qLinha).Cells("NClifor").Value.ToString() & vbNewLine & "Contacte o Suporte e informe o erro.")
                End If

            Else

                ' Any other form pays the "Pagar" cell plus interest minus discount. Example:
                ' Pagar 100, Juro 3, Desc 1 gives Pago 102.
                FoiLancado = AdicionoCX_PAGAS(addCX_PAGAS(CInt(Val(dvDocumentos.Rows(qLinha).Cells("Id").Value.ToString())), dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString(), CInt(Val(dvDocumentos.Rows(qLinha).Cells("CClifor").Value.ToString())), CDate(FormatDateTime(dtMov, DateFormat.ShortDate)), CDbl(dvDocumentos.Rows(qLinha).Cells("Pagar").Value.ToString()), tipo, CDbl(dvDocumentos.Rows(qLinha).Cells("Juro").Value.ToString()), CDbl(dvDocumentos.Rows(qLinha).Cells("Desc").Value.ToString()), "Integral", qLinha), dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString())

                If Not FoiLancado Then
                    Throw New Exception("Não foi possível efetuar a Baixa Integral do Documento : " & dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString() & ", do fornecedor : " & dvDocumentos.Rows(qLinha).Cells("NClifor").Value.ToString() & vbNewLine & "Contacte o Suporte e informe o erro.")
                End If
            End If

            ' The payable is only changed after the paid entry exists. This keeps a payable from
            ' being reduced or removed without a matching CX_PAGAS record.
            If FoiLancado Then
                ' For a partial payment the remaining balance is computed here as Saldo - Pagar +
                ' Juro - Desc and passed with zero interest and discount. Example: 100 - 40 + 5 -
                ' 2 leaves 63 as the new Saldo. Every other form deletes the payable outright
                ' through BaixaIntegral.
                If Forma.Trim = "Parcial" Then
                    'Agrora elimina o valor do APAGAR.............................................
                    FoiLancado = BaixaParcial(CInt(Val(dvDocumentos.Rows(qLinha).Cells("Id").Value.ToString())), dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString(), CInt(Val(dvDocumentos.Rows(qLinha).Cells("CClifor").Value.ToString())), CDbl(dvDocumentos.Rows(qLinha).Cells("Saldo").Value.ToString()) - CDbl(dvDocumentos.Rows(qLinha).Cells("Pagar").Value.ToString()) + CDbl(dvDocumentos.Rows(qLinha).Cells("Juro").Value.ToString()) - CDbl(dvDocumentos.Rows(qLinha).Cells("Desc").Value.ToString()), 0, 0, SerieDoc)
                    If Not FoiLancado Then
                        Throw New Exception("Não foi possível efetuar a Baixa Parcial do Documento : " & dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString() & ", do fornecedor : " & dvDocumentos.Rows(qLinha).Cells("NClifor").Value.ToString() & vbNewLine & "Contacte o Suporte e informe o erro.")
                    End If
                Else
                    'Agrora elimina o valor do APAGAR.............................................
                    FoiLancado = BaixaIntegral(CInt(Val(dvDocumentos.Rows(qLinha).Cells("Id").Value.ToString())), dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString(), CInt(Val(dvDocumentos.Rows(qLinha).Cells("CClifor").Value.ToString())), SerieDoc)
                    If Not FoiLancado Then
                        Throw New Exception("Não foi possível efetuar a Baixa Integral do Documento : " & dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString() & ", do fornecedor : " & dvDocumentos.Rows(qLinha).Cells("NClifor").Value.ToString() & vbNewLine & "Contacte o Suporte e informe o erro.")
                    End If
                End If
            Else
                Throw New Exception("Não foi possível Efetuar a inclusão no Movimento de Contas Pagas para o Documento : " & dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString() & ", do fornecedor : " & dvDocumentos.Rows(qLinha).Cells("NClifor").Value.ToString() & vbNewLine & "Contacte o Suporte e informe o erro.")
            End If

        Catch ex As Exception
            ' The message box replaces propagation: after it closes, the method simply returns.
            ' Steps that already completed, such as the paid-entry insert, stay in place.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites the payable identified by id with a new balance of nSaldo + ojur - oDesc. Returns
    ''' True only if AlterarAPagar reports success and the log is written. The cclifor argument is
    ''' not read.
    ''' </summary>
    Public Function BaixaParcial(ByVal id As Integer, ByVal doc As String, ByVal cclifor As Integer, ByVal nSaldo As Double, ByVal ojur As Double, ByVal oDesc As Double, ByVal ocom As String) As Boolean
        Dim sucesso As Boolean = False
        Try
            _AlterarAPagarBo = New Global.Financeiro.BLL.AlterarAPagarBo
            _APagar = New Apagar
            _APagar.ID = id
            ' AddBaixaGrid passes ojur and oDesc as 0 because it has already folded them into
            ' nSaldo. A caller that passes non-zero values gets them applied a second time on top
            ' of nSaldo.
            Dim nvSaldo As Double = (nSaldo + ojur) - oDesc
            _APagar.Saldo = nvSaldo
            _AlterarAPagarBo._Apagar = _APagar
            ' Only ID and Saldo are set on the new Apagar. What the business object does with its
            ' other default fields is decided inside AlterarAPagarBo.
            sucesso = _AlterarAPagarBo.AlterarAPagar

            ' The thrown exception is caught by the generic Catch below. The user sees its message
            ' and the function returns False without writing a log.
            If Not sucesso Then
                Throw New Global.Financeiro.BLL.ExcluirApagarExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine & _
                                                                "Alterar movimento de CONTAS À PAGAR do documento  : " & doc.Trim)
            End If

            _log = New KeyLog
            ' The log key is user code, user name and the short date run through PreparaStringNFe.
            ' Every entry for the same user and day therefore shares one key.
            Dim pMontaKeyLOG As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Alrerou Contas à Pagar da Operação Documento : " & doc & "|, porque a mesma foi alvo de PAGAMENTO PARCIAL por meio de : " & ocom & ". " & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, pMontaKeyLOG)
            _log = Nothing
            GC.Collect()


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The business-object field is released whether the call succeeded or failed. The
            ' _APagar field keeps the last record built.
            _AlterarAPagarBo = Nothing
            GC.Collect()
        End Try
        Return sucesso
    End Function

    ''' <summary>
    ''' Deletes the payable identified by id through ExcluirAPagarBo and logs the deletion with the
    ''' payment-means text in ocom. It follows the same False-on-failure pattern as BaixaParcial,
    ''' and cclifor is not read.
    ''' </summary>
    Public Function BaixaIntegral(ByVal id As Integer, ByVal doc As String, ByVal cclifor As Integer, ByVal ocom As String) As Boolean
        Dim sucesso As Boolean = False
        Try
            _ExcluirAPagarBo = New Global.Financeiro.BLL.ExcluirAPagarBo
            _APagar = New Apagar
            _APagar.ID = id
            _ExcluirAPagarBo._APagar = _APagar
            ' Only the ID is set before deletion, so the record to remove is chosen by id alone.
            sucesso = _ExcluirAPagarBo.ExcluirAPagar

            If Not sucesso Then
                Throw New Global.Financeiro.BLL.ExcluirApagarExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine & _
                                                                "Excluir movimento de CONTAS À PAGAR do documento  : " & doc.Trim)
            End If

            _log = New KeyLog
            ' This uses the same per-user, per-day log key as the other writers in this class.
            Dim pMontaKeyLOG As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Excluiu Contas à Pagar da Operação Documento : " & doc & "|, porque a mesma foi alvo de Pagamento por meio de : " & ocom & ". " & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, pMontaKeyLOG)
            _log = Nothing
            GC.Collect()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirAPagarBo = Nothing
            GC.Collect()
        End Try
        Return sucesso
    End Function

    ''' <summary>
    ''' Loads the payable rows for CClifor and id into the shared dtContaAPagar field, ordered by
    ''' "DVenc". The Doc argument is not used in the query.
    ''' </summary>
    Public Sub ObtemDadosDoContasAPagar(ByVal id As Integer, ByVal Doc As String, ByVal CClifor As Integer)
        Try
            _ObterRelacaoContasAPagarBo = New Global.Financeiro.BLL.ObterRelacaoContasAPagarBo
            ' The field is replaced only when the query returns. If the query throws, the message
            ' is shown and the table from the previous call stays in place for whichever method
            ' reads it next.
            dtContaAPagar = _ObterRelacaoContasAPagarBo.ObterRelacaoContasAPagar(CClifor, _
                                                                                        "", _
                                                                                        "", _
                                                                                        Nothing, _
                                                                                        Nothing, _
                                                                                        0, _
                                                                                        "", _
                                                                                        "", _
                                                                                        Nothing, _
                                                                                        Nothing, _
                                                                                        Nothing, _
                                                                                        0, _
                                                                                        "S", _
                                                                                        "S", _
                                                                                        "", _
                                                                                        "", _
                                                                                        "", _
                                                                                        0, _
                                                                                        "DVenc", _
                                                                                        id, _
                                                                                        Nothing, _
                                                                                        0, _
                                                                                        "", _
                                                                                        False, _
                                                                                        "", _
                                                                                        "", _
                                                                                        True, _
                                                                                        0, _
                                                                                        False)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContasAPagarBo = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Builds, but does not save, a CX_PAGAS paid entry. Most of its data comes from the first row
    ''' of dtContaAPagar, and CConta comes from grid row qLinha. If the lookup has no rows, Rows(0)
    ''' throws, the error is shown, and the partly filled object is still returned.
    ''' </summary>
    Public Function addCX_PAGAS(ByVal id As Integer, ByVal Doc As String, ByVal CClifor As Integer, ByVal Emissao As DateTime, ByVal Pagar As Double, ByVal TDoc As String, ByVal juro As Double, ByVal desconto As Double, Optional ByVal formaBaixa As String = "Integral", Optional ByVal qLinha As Integer = 0) As CX_PAGAS
        Dim _oCX_PAGAS As New CX_PAGAS
        Try
            ' This must run first because every dtContaAPagar read below depends on the table it
            ' refreshes.
            ObtemDadosDoContasAPagar(id, Doc, CClifor)
            _oCX_PAGAS.Origem2 = txtAgrup.Text.Trim
            ' Origem1 keeps only the first 9 characters of the stored document number, while Doc
            ' below keeps the full value.
            _oCX_PAGAS.Origem1 = ExtencaoSolar.Left(dtContaAPagar.Rows(0).Item("Doc").ToString(), 9)
            _oCX_PAGAS.CCliFor = CClifor
            _oCX_PAGAS.NCliFor = dtContaAPagar.Rows(0).Item("NClifor").ToString()
            _oCX_PAGAS.CConta = CInt(Val(dvDocumentos.Rows(qLinha).Cells("CConta").Value.ToString()))
            _oCX_PAGAS.TDoc = TDoc
            _oCX_PAGAS.Bco = dtContaAPagar.Rows(0).Item("Coutro").ToString()
            ' Passing dates through FormatDateTime ShortDate and back through CDate strips the
            ' time part, so only the calendar date is stored.
            _oCX_PAGAS.DMov = CDate(FormatDateTime(Emissao, DateFormat.ShortDate))
            _oCX_PAGAS.DEmis = CDate(FormatDateTime(CDate(dtContaAPagar.Rows(0).Item("DEmis").ToString()), DateFormat.ShortDate))
            _oCX_PAGAS.DVenc = CDate(FormatDateTime(CDate(dtContaAPagar.Rows(0).Item("DVenc").ToString()), DateFormat.ShortDate))
            _oCX_PAGAS.Doc = dtContaAPagar.Rows(0).Item("Doc").ToString()

            ' Parcial records the typed amount as both face value and paid value. Example: Pagar
            ' 40 gives Valor 40 and Pago 40.
            If formaBaixa = "Parcial" Then
                _oCX_PAGAS.Valor = CDbl(FormatNumber(Pagar, 2))
                _oCX_PAGAS.Pago = CDbl(FormatNumber(Pagar, 2))
            ElseIf formaBaixa = "A Maior" Then
                _oCX_PAGAS.Valor = CDbl(FormatNumber(dtContaAPagar.Rows(0).Item("Saldo").ToString(), 2))
                _oCX_PAGAS.Pago = CDbl(FormatNumber(CDbl(dtContaAPagar.Rows(0).Item("Saldo").ToString()) + juro - desconto, 2))
            Else
                _oCX_PAGAS.Valor = CDbl(FormatNumber(dtContaAPagar.Rows(0).Item("Saldo").ToString(), 2))
                _oCX_PAGAS.Pago = CDbl(FormatNumber(Pagar + juro - desconto, 2))
            End If

            ' FormatNumber(…, 2) rounds to two decimals as a culture-formatted string, and CDbl
            ' parses it back using the same culture.
            _oCX_PAGAS.Juro = CDbl(FormatNumber(juro, 2))
            _oCX_PAGAS.Desc = CDbl(FormatNumber(desconto, 2))
            ' The discount is written to both Desc and iDesc with the same rounded value.
            _oCX_PAGAS.iDesc = CDbl(FormatNumber(desconto, 2))
            ' The upper-cased payment note comes first, and the payable's own Obs1 follows on a
            ' new line, trimmed.
            _oCX_PAGAS.Obs1 = ("Pagamewnto por meio de Baixa do Documento : " & Doc.Trim() & ", relacionados aos dados do Contas a Pagar ID : " & dtContaAPagar.Rows(0).Item("ID").ToString()).ToString.ToUpper & vbNewLine & dtContaAPagar.Rows(0).Item("Obs1").ToString.Trim
            _oCX_PAGAS.CVend = CInt(Val(dtContaAPagar.Rows(0).Item("CVend").ToString()))
            _oCX_PAGAS.CCusto = CInt(Val(dtContaAPagar.Rows(0).Item("CCusto").ToString()))
            _oCX_PAGAS.TPgto = "AP"
            _oCX_PAGAS.Forma = dtContaAPagar.Rows(0).Item("Forma").ToString()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        Return _oCX_PAGAS

    End Function


    ''' <summary>
    ''' Inserts a prepared CX_PAGAS and reports success. When FoiLancacoEmPagas is already True, it
    ''' returns True immediately without inserting and without logging.
    ''' </summary>
    Public Function AdicionoCX_PAGAS(ByVal _oCX_PAGAS As CX_PAGAS, ByVal doc As String) As Boolean
        If FoiLancacoEmPagas Then
            retorno = True
            Return retorno
        End If

        Try
            _AdicionarCX_PAGAS = New Global.Financeiro.BLL.AdicionarCX_PAGASBo
            _CX_PAGAS = _oCX_PAGAS
            _AdicionarCX_PAGAS._CX_PAGAS = _CX_PAGAS
            ' retorno is a field, not a local variable. If AdicionarCX_PAGAS throws before this
            ' assignment, the Finally block and the Return read whatever value retorno last held.
            retorno = _AdicionarCX_PAGAS.AdicionarCX_PAGAS

            ' A False result is shown to the user but not thrown. The caller learns of it only
            ' through the returned value.
            If Not retorno Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Recebidas do Documento :  " & doc & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Global.Financeiro.BLL.AdicionarCX_PAGASExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally block writes exactly one log entry per call: an inclusion entry when
            ' retorno is True, and otherwise a "not generated" entry.
            If retorno = True Then
                _log = New KeyLog
                Dim pMontaKeyLOG As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Contas Pagas pela Operação Documento : " & doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, pMontaKeyLOG)
                _log = Nothing
            Else
                _log = New KeyLog
                Dim pMontaKeyLOG As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' This is the entry for every False outcome. Its text always gives an
                ' already-existing similar record as the reason.
                msgLog = "NÃO FOI GERADO MOVIMENTO de Contas Pagas pela Operação Documento : " & doc & "| porque já existia um CONTAS PAGAS com dados semelhantes no banco de dadops" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, pMontaKeyLOG)
                _log = Nothing
            End If
            _AdicionarCX_PAGAS = Nothing
            _CX_PAGAS = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Builds a CX_COFRE debit and a CX_CAIXA movement for the same payment. Only the cash movement
    ''' is passed to AdicionarMovimentoCaixa here; the safe-box object is returned for the caller to
    ''' use.
    ''' </summary>
    Public Function addCofre(ByVal id As Integer, ByVal Doc As String, ByVal CClifor As Integer, ByVal Emissao As DateTime, ByVal Pagar As Double, ByVal CConta As Integer, ByVal DVenc As DateTime, Optional Compensar As Date? = Nothing) As CX_COFRE
        Dim _Cofre As New CX_COFRE

        Try
            ' Both lookups must run first: dtContaAPagar supplies the document and ID, and
            ' dtPessoa supplies the name and group used to pick the cash box.
            ObtemDadosDoContasAPagar(id, Doc, CClifor)
            DadosPessoa(CClifor)
            _Cofre.Origem1 = txtAgrup.Text.Trim
            _Cofre.CCLifor = CClifor
            _Cofre.Origem2 = dtContaAPagar.Rows(0).Item("Doc").ToString()
            _Cofre.DMov = CDate(FormatDateTime(Emissao, DateFormat.ShortDate))
            ' "D" marks the safe-box entry as a debit. The cash movement below uses the same
            ' nature with Credito set to 0.
            _Cofre.DC = "D"
            _Cofre.Valor = CDbl(FormatNumber(Pagar, 2))
            _Cofre.OBS = ("Pagamento por meio de Baixa do Documento : " & Doc.Trim() & ", relacionados aos dados do Contas a Pagar ID : " & dtContaAPagar.Rows(0).Item("ID").ToString()).ToString.ToUpper
            _Cofre.fechado = False
            _Cofre.NClifor = dtPessoa.Rows(0).Item("NClifor").ToString

            ' _CX_CAIXA is a class field, so it still holds this movement after the method
            ' returns.
            _CX_CAIXA = New CX_CAIXA
            _CX_CAIXA.Origem1 = txtAgrup.Text.Trim
            _CX_CAIXA.CCliFor = CClifor
            _CX_CAIXA.Doc = dtContaAPagar.Rows(0).Item("Doc").ToString()
            ' DEmis and DMOv come from the form-level dtMov, while the safe-box DMov uses the
            ' Emissao argument, so the two records can carry different dates.
            _CX_CAIXA.DEmis = CDate(FormatDateTime(dtMov, DateFormat.ShortDate))
            _CX_CAIXA.Natu = "D"
            _CX_CAIXA.Debito = CDbl(FormatNumber(Pagar, 2))
            _CX_CAIXA.Credito = 0
            _CX_CAIXA.Valor = CDbl(FormatNumber(_Cofre.Valor, 2))
            _CX_CAIXA.OBS = _Cofre.OBS
            _CX_CAIXA.Desab = False

            _CX_CAIXA.SaldoDisponivelEncerramento = 0
            _CX_CAIXA.SaldoTotalEncerramento = 0
            _CX_CAIXA.SaldoAbertura = 0

            ' DComp is set only when a compensation date is supplied. Otherwise it keeps whatever
            ' default CX_CAIXA gives it.
            If Compensar.HasValue Then _CX_CAIXA.DComp = CDate(FormatDateTime(Compensar.Value, DateFormat.ShortDate))
            _CX_CAIXA.CUsuario = usuario.CUsuario
            _CX_CAIXA.Status = "CONCILIAÇÃO"
            _CX_CAIXA.Forma = "DINHEIRO"
            _CX_CAIXA.Tipo = "COFRE"
            _CX_CAIXA.CDestino = 0

            ' CDestino is first set to 0 and then overwritten with the supplier code, so the
            ' supplier code is the value stored.
            _CX_CAIXA.CDestino = _CX_CAIXA.CCliFor
            Dim CCx As Integer = 0
            ' CCx choice: a positive numeric CGru on the first person row wins. A zero or negative
            ' CGru, or no person row at all, falls back to the user's CCLifor. An empty CGru
            ' leaves 0.
            If dtPessoa.Rows.Count > 0 Then
                If String.IsNullOrEmpty(dtPessoa.Rows(0).Item("CGru").ToString) = False Then
                    If Val(dtPessoa.Rows(0).Item("CGru").ToString) > 0 Then
                        CCx = CInt(Val(dtPessoa.Rows(0).Item("CGru").ToString))
                    Else
                        CCx = usuario.CCLifor
                    End If
                End If
            Else
                CCx = usuario.CCLifor
            End If

            ' The person's group is used only when bytVincularUsuarioAOCaixaVenda is 1. Example:
            ' CGru "7" with the flag at 1 gives CCx 7; with the flag at 0, the user's CCLifor is
            ' used.
            If bytVincularUsuarioAOCaixaVenda = 1 AndAlso CCx > 0 Then
                _CX_CAIXA.CCx = CCx
            Else
                _CX_CAIXA.CCx = usuario.CCLifor
            End If

            ' This last check guarantees a non-zero box whenever the user's CCLifor is non-zero,
            ' which covers the empty-CGru case above.
            If Val(_CX_CAIXA.CCx) = 0 Then
                _CX_CAIXA.CCx = usuario.CCLifor
            End If

            ' HMOv stores the current time as a long-time string, separate from the date-only
            ' DMOv.
            _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
            _CX_CAIXA.DMOv = CDate(FormatDateTime(dtMov, DateFormat.ShortDate))
            _CX_CAIXA.DVenc = CDate(FormatDateTime(DVenc, DateFormat.ShortDate))
            _CX_CAIXA.CCOnta = CConta

            ' The movement is saved with the original Doc argument, not the stored document number
            ' used in the Doc field.
            AdicionarMovimentoCaixa(_CX_CAIXA, Doc)

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        ' If any step above threw, the caller receives the safe-box object filled only up to the
        ' failing line.
        Return _Cofre
    End Function


End Class
