' Settles paid bank slips listed in the dvRetorno grid against open receivables, and reads the
' last remittance number for the chosen bank. BaixaConta loads the receivables list once into a
' DataView, then walks the grid rows and matches each checked row to one receivable through up to
' six RowFilter attempts. For each match it writes a bank credit, then a received-account record,
' then deletes the receivable by its IDAR, and only after that delete records a cash movement.
' Each successful bank write or delete is logged under the application's LOG folder. The fields
' _CX_RECEBIDAS, _CX_BANCO, _CX_CAIXA, the shared view and the flag baixou carry state between
' these steps. UltimaRemessabancoSelecionado needs idBanco to be set first and writes its result
' to txtUltimaRemessa.
Imports Solar.Extencao.ExtencaoSolar
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.LOG
Imports Key.Entidades
Imports Loguin.Entidades
Imports Financeiro.BLL
Imports Key.BLL

Partial Public Class frmRemessaBoleto
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Matching works on an in-memory filter of one receivables list, so records written by earlier
    ''' rows are not reflected in the view used for later rows.
    ''' </summary>
    Public Sub BaixaConta()
        Dim tabela As Data.DataTable = New Data.DataTable
        Dim dview As Data.DataView
        Dim expressao As String = String.Empty
        Dim baixou As Boolean
        Dim dtVencimentoBoleto As Date?
        Try

            ' The list is fetched once with fixed arguments, and every grid row filters this same
            ' view; any failure while loading is swallowed here.
            _ObterRelacaoContasAReceber = New ObterRelacaoContasAReceberBo
            tabela = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(0, "", "", Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0.0, "S", "S", "", "", "", 0.0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)

            dview = New Data.DataView(tabela)

        Catch ex As Exception

        End Try


        ' baixou starts False, so the closing success message appears only if some write was
        ' attempted and the last one returned True.
        baixou = False
        Try

            Pb.Minimum = 0
            Pb.Value = 0
            Pb.Step = 1
            Pb.Maximum = dvRetorno.RowCount
            Pb.Visible = True

            Pb.DisplayFormat = "{0}% Efetuando Baixas !!!"

            For linha = 0 To dvRetorno.RowCount - 1
                ' The loop stops at the first row whose Banco is not positive, so rows after it
                ' are never processed even if marked.
                If CInt(dvRetorno.Rows.Item(linha).Cells.Item("Banco").Value) > 0 Then

                    Dim idAr As String = dvRetorno.Rows.Item(linha).Cells.Item("IDAR").Value.ToString
                    Dim baixarConta As Boolean = False

                    Try
                        ' An unreadable or empty Baixar cell leaves baixarConta False, so the row
                        ' is skipped but still advances the bar.
                        baixarConta = CBool(dvRetorno.Rows(linha).Cells.Item("Baixar").Value.ToString)

                    Catch ex As Exception

                    End Try

                    If baixarConta Then

                        ' Without an IDAR the receivable could not be deleted later, so nothing is
                        ' written for such a row.
                        If idAr.Trim <> "" Then

                            'BAIXAR CONTA À RECEBER AQUI
                            _CX_RECEBIDAS = New CX_RECEBIDAS
                            ' nossoNumero becomes Origem1, which is later reused as the bank
                            ' movement's Origem and as its default Venda grouping.
                            _CX_RECEBIDAS.Origem1 = dvRetorno.Rows.Item(linha).Cells.Item("nossoNumero").Value.ToString

                            Dim numeroDoc As String = ""
                            Dim dataVencBaixar As String = ""
                            Dim pessoa As String = ""
                            Dim valor As Double = 0.0


                            ' If the helper returns, for example, "000123", Val is above zero and
                            ' CInt turns it into "123", so leading zeros do not break the Like
                            ' match on Origem1 or Origem2.
                            If Not String.IsNullOrEmpty(dvRetorno.Rows.Item(linha).Cells.Item("SeuNumero").Value.ToString.Trim) Then
                                numeroDoc = PegaNUmerodeumaString(dvRetorno.Rows.Item(linha).Cells.Item("SeuNumero").Value.ToString.Trim)

                                If Val(numeroDoc) > 0 Then
                                    numeroDoc = CInt(numeroDoc)
                                End If
                            End If

                            ' A zero or non-numeric number becomes empty, so the pattern becomes
                            ' '%%' and the Like term stops narrowing by document number.
                            If Val(numeroDoc) = 0 Then
                                numeroDoc = ""
                            End If

                            ' For bank 756 the document number is always dropped, so matching
                            ' relies on name, due date and value, or on nossoNumero in the second
                            ' attempt.
                            If CDbl(dvRetorno.Rows.Item(linha).Cells.Item("Banco").Value.ToString) = 756 Then

                                numeroDoc = ""

                            End If

                            dataVencBaixar = FormatDateTime(dvRetorno.Rows.Item(linha).Cells.Item("Vencimento").Value.ToString.Trim, DateFormat.ShortDate)
                            ' Only the first seven characters of Pessoa are kept and used as a
                            ' contains-match against NCLifor.
                            pessoa = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(dvRetorno.Rows.Item(linha).Cells.Item("Pessoa").Value.ToString.Trim, 7).Trim
                            ' Implicit string-to-Double conversion, so the cell text is read with
                            ' the current culture's decimal separator.
                            valor = dvRetorno.Rows.Item(linha).Cells.Item("Valor").Value.ToString

                            ' Runs at most twice: first with the grid's due date in the filter,
                            ' then, if nothing matched, with dataVencBaixar cleared so the date
                            ' term is omitted.
                            While True

                                ' Because the Dim with an initializer sits inside the loop body,
                                ' the attempt counter is reset to 1 on each outer pass.
                                Dim contadorDeLinhas As Integer = 1
                                Dim dataVencimentoContaString As String


                                While True

                                    dataVencimentoContaString = ""


                                    If dataVencBaixar.Trim <> "" Then

                                        Dim dataVenc As Date = FormatDateTime(dataVencBaixar, DateFormat.ShortDate)
                                        ' DataView filter expressions require date literals as
                                        ' #MM/dd/yyyy#, independent of the current culture.
                                        dataVencimentoContaString = "#" & dataVenc.ToString("MM/dd/yyyy") & "#"

                                    End If

                                    Try
                                        If dataVencBaixar.Trim <> "" Then

                                            ' Attempt 1 requires name, due date, exact value and
                                            ' document number in Origem1; the Else branch is the
                                            ' same test without the date.
                                            expressao = "NCLifor Like '%" & pessoa.Trim & "%' and " & _
                                                                " DVenc = " & dataVencimentoContaString & " and" & _
                                                                " Valor =" & ReverteDecimel(valor.ToString) & " and" & _
                                                                " Origem1 Like '%" & numeroDoc & "%'"
                                        Else
                                            expressao = "NCLifor Like '%" & pessoa.Trim & "%' and " & _
                                                         " Valor =" & ReverteDecimel(valor.ToString) & " and" & _
                                                         " Origem1 Like '%" & numeroDoc & "%'"
                                        End If


                                        ' Attempt 2 replaces the whole expression: name plus
                                        ' nossoNumero found inside Origem2.
                                        If contadorDeLinhas = 2 Then
                                            expressao = "NCLifor Like '%" & pessoa.Trim & "%' and" & _
                                                        " Origem2 Like '%" & dvRetorno.Rows.Item(linha).Cells.Item("nossoNumero").Value.ToString & "%'"
                                        End If

                                        ' Attempt 3 is name plus the document number found inside
                                        ' Origem2.
                                        If contadorDeLinhas = 3 Then
                                            expressao = "NCLifor Like '%" & pessoa.Trim & "%' and" & _
                                                        " Origem2 Like '%" & numeroDoc & "%'"
                                        End If

                                    Catch ex As Exception

                                    End Try


                                    ' Each attempt refilters the same view, and tabela is replaced
                                    ' by the filtered copy, so after this the full list is
                                    ' reachable only through dview.
                                    dview.RowFilter = expressao

                                    tabela = dview.ToTable

                                    ' Trace: attempt 1 empty raises the counter to 2 and retries,
                                    ' attempt 2 empty raises it to 3 and retries, attempt 3 empty
                                    ' raises it to 4 and exits with an empty table.
                                    If tabela.Rows.Count = 0 Then

                                        contadorDeLinhas += 1

                                        If contadorDeLinhas <= 3 Then
                                            Continue While
                                        End If

                                    End If

                                    Exit While


                                End While

                                ' When several receivables match, the first row of the filtered
                                ' table is used.
                                If tabela.Rows.Count > 0 Then
                                    _CX_RECEBIDAS.CCliFor = CInt(tabela.Rows.Item(0).Item("CClifor").ToString)
                                    _CX_RECEBIDAS.NCliFor = tabela.Rows.Item(0).Item("NClifor").ToString
                                    _CX_RECEBIDAS.Doc = tabela.Rows.Item(0).Item("Doc").ToString
                                    _CX_RECEBIDAS.CConta = CInt(tabela.Rows.Item(0).Item("CConta").ToString)
                                    _CX_RECEBIDAS.CLocal = CInt(tabela.Rows.Item(0).Item("CLocal").ToString)
                                    ' The bank code for the receipt comes from the receivable's
                                    ' COutro column.
                                    _CX_RECEBIDAS.Bco = tabela.Rows.Item(0).Item("COutro").ToString
                                    _CX_RECEBIDAS.DEmis = FormatDateTime(CDate(tabela.Rows.Item(0).Item("DEmis").ToString), DateFormat.ShortDate)
                                    _CX_RECEBIDAS.DVenc = FormatDateTime(CDate(tabela.Rows.Item(0).Item("DVenc").ToString), DateFormat.ShortDate)
                                    _CX_RECEBIDAS.Forma = tabela.Rows.Item(0).Item("Forma").ToString
                                    _CX_RECEBIDAS.CVend = tabela.Rows.Item(0).Item("CVend").ToString
                                    ' The cost centre is taken from the grid row, not from the
                                    ' matched receivable.
                                    _CX_RECEBIDAS.CCusto = dvRetorno.Rows.Item(linha).Cells.Item("CCusto").Value.ToString
                                    ' Origem2 ties the receipt back to the receivable's ID,
                                    ' zero-filled to width 7 with a CX prefix.
                                    _CX_RECEBIDAS.Origem2 = "CX" & ZeroFill(tabela.Rows.Item(0).Item("ID").ToString, 7)
                                    Exit While

                                End If

                                ' After the dateless pass has also failed, the outer loop ends
                                ' with an empty tabela.
                                If dataVencBaixar.Trim = "" Then Exit While

                                dataVencBaixar = ""

                            End While

                            ' An unmatched row writes nothing and only advances the progress bar.
                            If tabela.Rows.Count = 0 Then
                                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                                Pb.PerformStep()
                                Continue For
                            End If

                            ' Only the business-object reference is released; dview still holds
                            ' the loaded list for the following rows.
                            _ObterRelacaoContasAReceber = Nothing
                            GC.Collect()

                            _CX_RECEBIDAS.TDoc = "BOL"
                            _CX_RECEBIDAS.DMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
                            _CX_RECEBIDAS.Valor = FormatNumber(isNumero(dvRetorno.Rows.Item(linha).Cells.Item("Valor").Value.ToString), 2)
                            ' Net value is the grid Valor minus Tarifa, for example 100.00 minus
                            ' 2.50 gives 97.50, which is stored as Recebido only when
                            ' chkValorLiquido is checked.
                            Dim valorliquido As Double = isNumero(dvRetorno.Rows.Item(linha).Cells.Item("Valor").Value.ToString) - isNumero(dvRetorno.Rows.Item(linha).Cells.Item("Tarifa").Value.ToString)

                            If chkValorLiquido.Checked Then
                                _CX_RECEBIDAS.Recebido = FormatNumber(valorliquido, 2)
                            Else
                                _CX_RECEBIDAS.Recebido = isNumero(dvRetorno.Rows.Item(linha).Cells.Item("Valor").Value.ToString)
                            End If

                            _CX_RECEBIDAS.Obs1 = "RECEBIMENTO POR BAIXA DE TÍTULO VIA SISTEMA DO NOSSO NÚMERO : " & dvRetorno.Rows.Item(linha).Cells.Item("nossoNumero").Value.ToString & ", REFERENTE AO DOCUMENTO : " & _CX_RECEBIDAS.Doc
                            _CX_RECEBIDAS.CVend = CType(usuario, IntCClifor).CCLifor
                            _CX_RECEBIDAS.TRcbto = "AP"
                            _CX_RECEBIDAS.NF = _CX_RECEBIDAS.Doc


                            'Mandar o incremento para o movimento bancario_____________________________________________________________________
                            _CX_BANCO = New CX_BANCO
                            ' The bank credit mirrors the receipt: same origin, bank, document and
                            ' account, with the credited amount being the gross grid value.
                            _CX_BANCO.Origem = _CX_RECEBIDAS.Origem1
                            _CX_BANCO.CBco = _CX_RECEBIDAS.Bco
                            _CX_BANCO.Doc = _CX_RECEBIDAS.Doc
                            _CX_BANCO.DMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
                            _CX_BANCO.DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
                            _CX_BANCO.DVenc = FormatDateTime(_CX_RECEBIDAS.DVenc.Value, DateFormat.ShortDate)
                            _CX_BANCO.CConta = _CX_RECEBIDAS.CConta
                            _CX_BANCO.Natu = "C"
                            _CX_BANCO.Debito = 0.0
                            _CX_BANCO.Credito = FormatNumber(isNumero(dvRetorno.Rows.Item(linha).Cells.Item("Valor").Value.ToString), 2)
                            _CX_BANCO.Valor = FormatNumber(isNumero(dvRetorno.Rows.Item(linha).Cells.Item("Valor").Value.ToString), 2)
                            ' DMov and DEmis are today, while DComp takes the credit date from the
                            ' grid's Credito column.
                            _CX_BANCO.DComp = FormatDateTime(CDate(dvRetorno.Rows.Item(linha).Cells.Item("Credito").Value.ToString), DateFormat.ShortDate)
                            _CX_BANCO.COrigem = _CX_RECEBIDAS.CCliFor
                            _CX_BANCO.NOrigem = _CX_RECEBIDAS.NCliFor
                            _CX_BANCO.CDestino = idCliforPadrao
                            _CX_BANCO.NDestino = nomePessoaPadrao
                            _CX_BANCO.OBS = _CX_RECEBIDAS.Obs1

                            _CX_BANCO.Desab = False

                            ' A non-empty txtAgrup groups all movements of this run under one
                            ' Venda value; otherwise each uses its own nossoNumero.
                            If txtAgrup.Text.Trim <> "" Then
                                _CX_BANCO.Venda = txtAgrup.Text.Trim
                            Else
                                _CX_BANCO.Venda = _CX_RECEBIDAS.Origem1
                            End If

                            Dim _AdicionarCX_Banco As New AdicionarCX_BancoBO

                            _AdicionarCX_Banco._CX_BANCO = _CX_BANCO

                            baixou = _AdicionarCX_Banco.AdicionarCX_BANCO()

                            ' A failed bank write only shows a message; processing continues and
                            ' the receipt is still attempted below.
                            If Not baixou Then
                                frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos movimento em Bancos para o documento  : " & dvRetorno.Rows.Item(linha).Cells.Item("Doc").Value.ToString & vbCrLf & _
                                                                                    "Contacte o Suporte e relate o problema.", 2, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            Else
                                _log = New KeyLog
                                ' The log key is user code, name and the formatted current date,
                                ' so all entries from one user on one day share a key.
                                Dim _idKey_Log As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, Microsoft.VisualBasic.DateFormat.ShortDate).ToString, True, True)
                                msgLog = "Adicionou Movimento Bancário pela Baixa/Recebimento do Título Documento : " & _CX_BANCO.Doc & " , Nosso Número : " & _CX_BANCO.Origem & "|" &
                                                                       usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, Microsoft.VisualBasic.DateFormat.GeneralDate)
                                _log.Log(_pathApp & "\LOG\", msgLog, _idKey_Log)
                                _log = Nothing
                                GC.Collect()

                            End If

                            'Colocar o baixado no recebido como forma de registro_______________________________________________________________
                            baixou = AdicionoCX_RECEIDAS(_CX_RECEBIDAS)

                            ' The receivable is deleted only when the receipt was stored, and
                            ' baixou now reflects that result instead of the bank write.
                            If baixou Then


                                _ExcluirAReceber = New ExcluirAReceberBo

                                _Areceber = New Key.Entidades.AReceber
                                ' IDAR text must convert to an integer here, or the outer handler
                                ' ends the whole run.
                                _Areceber.ID = CInt(idAr)

                                _ExcluirAReceber._Areceber = _Areceber

                                baixou = _ExcluirAReceber.ExcluirAReceber()

                                ' When the delete fails, no cash movement is recorded for this
                                ' row.
                                If Not baixou Then
                                    frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos concluir com êxito esta operação." & vbCrLf & _
                                                                                        "Excluir movimento de CONTAS À RECEBER do documento  : " & dvRetorno.Rows.Item(linha).Cells.Item("Doc").Value.ToString & vbCrLf & _
                                                                                        "Contacte o Suporte e relate o problema.", 2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                Else
                                    'LOG aqui
                                    _log = New KeyLog
                                    Dim _idKey_Log As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, Microsoft.VisualBasic.DateFormat.ShortDate).ToString, True, True)
                                    msgLog = "Excluiu Contas à Receber pela Baixa/Recebimento do Título Documento : " & _CX_BANCO.Doc & "|" &
                                                                           usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, Microsoft.VisualBasic.DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", msgLog, _idKey_Log)
                                    _log = Nothing
                                    GC.Collect()

                                    ' The cash movement is built only after the receivable is
                                    ' gone; Doc and CConta come from the matched row and CCliFor
                                    ' from the bank movement's origin.
                                    _CX_CAIXA = New CX_CAIXA
                                    _CX_CAIXA.Origem1 = dvRetorno.Rows.Item(linha).Cells.Item("nossoNumero").Value.ToString
                                    _CX_CAIXA.CCliFor = _CX_BANCO.COrigem
                                    _CX_CAIXA.Doc = tabela.Rows.Item(0).Item("Doc").ToString
                                    _CX_CAIXA.DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
                                    _CX_CAIXA.Natu = "C"
                                    _CX_CAIXA.Debito = 0.0
                                    _CX_CAIXA.Credito = FormatNumber(isNumero(dvRetorno.Rows.Item(linha).Cells.Item("Valor").Value.ToString), 2)
                                    _CX_CAIXA.Valor = FormatNumber(isNumero(dvRetorno.Rows.Item(linha).Cells.Item("Valor").Value.ToString), 2)
                                    _CX_CAIXA.OBS = "RECEBIMENTO POR BAIXA DE TÍTULO VIA SISTEMA DO NOSSO NÚMERO : " & dvRetorno.Rows.Item(linha).Cells.Item("nossoNumero").Value.ToString & ", REFERENTE AO DOCUMENTO : " & tabela.Rows.Item(0).Item("Doc").ToString
                                    _CX_CAIXA.Desab = False
                                    _CX_CAIXA.SaldoDisponivelEncerramento = 0.0
                                    _CX_CAIXA.SaldoTotalEncerramento = 0.0
                                    _CX_CAIXA.SaldoAbertura = 0.0
                                    ' Status, Forma and Tipo are fixed values that mark the entry
                                    ' as a slip reconciliation.
                                    _CX_CAIXA.Status = "CONCILIAÇÃO"
                                    _CX_CAIXA.CUsuario = usuario.CUsuario
                                    _CX_CAIXA.Forma = "BOLETO BANCÁRIO"
                                    _CX_CAIXA.Tipo = "BOLETO"
                                    _CX_CAIXA.CDestino = idCliforPadrao
                                    _CX_CAIXA.CCx = CType(usuario, IntCClifor).CCLifor
                                    _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
                                    _CX_CAIXA.DMOv = FormatDateTime(Date.Now, DateFormat.ShortDate)
                                    _CX_CAIXA.DComp = FormatDateTime(CDate(dvRetorno.Rows.Item(linha).Cells.Item("Credito").Value.ToString), DateFormat.ShortDate)
                                    _CX_CAIXA.DVenc = FormatDateTime(CDate(dvRetorno.Rows.Item(linha).Cells.Item("Vencimento").Value.ToString), DateFormat.ShortDate)
                                    _CX_CAIXA.CCOnta = CInt(tabela.Rows.Item(0).Item("CConta").ToString)
                                    ' The result of this call is not checked, so it does not
                                    ' affect baixou.
                                    AdicionarMovimentoCaixa(_CX_CAIXA, _CX_CAIXA.Doc)

                                End If

                            End If

                        End If


                    End If

                    If Pb.Value = Pb.Maximum Then Pb.Value = 0
                    Pb.PerformStep()

                Else
                    ' Reached when Banco is zero or negative.
                    Exit For
                End If

            Next


        Catch ex As Exception
            ' An exception ends the loop; writes already made for earlier rows are kept.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & _
                                                                               "Contacte o Suporte e relate o problema.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally

            Pb.Value = 0
            Pb.Visible = False

            _CX_CAIXA = Nothing
            _CX_RECEBIDAS = Nothing
            _ExcluirAReceber = Nothing
            GC.Collect()


            ' baixou holds only the outcome of the last write attempted, not a total over all
            ' rows.
            If baixou Then
                frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Tudo parece bem.", "Você ja pode prosseguir com seu trabalho." & vbCrLf & _
                                                                               "Lembramos que para garantir que tudo esteja 100% é importante que, verifique seu contas recebidas e movimento bancário para autenticar este procedimento.", 3, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

            ' The settle button is disabled on every exit, successful or not.
            btnLiquidar.Enabled = False


        End Try

    End Sub

    ''' <summary>
    ''' Shows the last remittance number stored for idBanco, or 1 when none is found.
    ''' </summary>
    Public Sub UltimaRemessabancoSelecionado()

        Try
            ' Val gives 0 for an empty or non-numeric idBanco, which raises the specific exception
            ' instead of querying.
            If Val(idBanco) <= 0 Then
                Throw New ObterUltimaRemessaBcoExceptions("Sem escolher um Banco, este procedimento perderá o sentido")
            End If

            _ObterUltimaRemessaBco = New ObterUltimaRemessaBcoBo

            dtUltimaRemessaBanco = _ObterUltimaRemessaBco.ObterUltimaRemessaBco(idBanco)


            ' For example, a stored value of 57 displays "57", while 0 or a negative value
            ' displays "1".
            If dtUltimaRemessaBanco > 0 Then
                txtUltimaRemessa.Text = dtUltimaRemessaBanco
            Else
                txtUltimaRemessa.Text = "1"
            End If


        Catch ex As ObterUltimaRemessaBcoExceptions

            ' The specific exception is shown under an expected-error caption, separate from the
            ' generic handler below.
            frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro ESPERADO.", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception

            frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & _
                                                                               "Contacte o Suporte e relate o problema.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try


    End Sub

End Class
