' Handles the save button: after a permission check it prepares receivables for bank slips and
' then dispatches slip generation by collection type. Receivables come from one of three sources:
' a standalone receivable built from a typed amount, the selected titles of the origin form (each
' due date can be changed along the way), or new installments entered on a receipt form that
' replace the selected titles. Rows gathered for generation are stored in the form-level table
' dtAreceber, and the new document number is kept in _Doc. Every path ends at the gerarBoleto
' label, either by GoTo or by falling through. There a chosen bank, the permission again and a
' confirmation are required before the generator runs and the form is disposed.
Imports BoletoBancario.Boleto
Imports BoletoBancario.Boleto.Enumeradores
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports Key.BLL
Imports Financeiro.BLL
Imports Financeiro.BLL.AlterarAReceberBLLTableAdapters
Imports Key.LOG
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports System.Collections.Generic
Imports Solar.Form.Base
Imports Cadastro.BLL
Imports Financeiro
Imports Boleto2Net
Partial Public Class frmChamaBoleto
    Inherits System.Windows.Forms.Form

    Private Sub btnGravar_Click(sender As System.Object, e As System.EventArgs) Handles btnGravar.Click

        ' Starts True so the due-date prompt appears for the first selected title. Answering No to
        ' the follow-up question sets it False, and that suppresses the prompt for every later
        ' title in the same click.
        Dim VerificaSeFechaTela As Boolean = True
        ' Collects each processed title's Doc followed by ", ". It is later trimmed and written
        ' to, or combined with, the reference text box.
        Dim msgTituloGerado As String = ""

        ' Only the first row of permissaoUsuario decides access. Without Permis02 the click ends
        ' before anything is written.
        If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        'Verificando se Ha Dados a Serem gravados, Alterados ou Excluidos.

        'Aqui pode ser que o boleto seja gerado de forma AVULSA que é de Contas não inclusas no SISTEMA ainda
        'Então se não hover nenhuma origem do titulo Eu Faço uma rotina para incluir uma conta à receber para em seguida conclui o processo.
        Dim cUMBoleto As Boolean = False
        ' In numeric mode of the account box, a positive typed amount means a standalone slip and
        ' control jumps to generation. Without a positive amount it falls through to the origin
        ' checks. In any other mode, all receivable preparation is skipped.
        If txtCConta.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Numeros Then
            ' isNumero turns the standalone amount text into a number. Blank or zero leaves this
            ' branch and continues with the origin checks below.
            If isNumero(CType(txtAvulso, TextBox).Text.Trim) > 0 Then
                ' GerarContasAReceber creates the receivable and reports success as a Boolean.
                ' False aborts the click before any slip work starts.
                cUMBoleto = GerarContasAReceber()

                If cUMBoleto = False Then
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Tivemos problemas em incluir a contas à receber para gerar seu boleto Avulso. !!!" & vbNewLine & "Não será possível prosseguir." & vbNewLine & "Contacte o Suporte e informe o problema.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End If

                ' RelacaoAreceber runs only after the standalone receivable was created. The GoTo
                ' then skips all origin-title handling.
                RelacaoAreceber()
                GoTo gerarBoleto

            End If
        Else
            ' Outside numeric mode, nothing is created or changed here and the method goes
            ' straight to the bank and confirmation checks.
            GoTo gerarBoleto
        End If

        ' Reaching here means numeric mode with no positive amount. Without an origin form there
        ' is nothing to bill, so the click stops.
        If oForm Is Nothing Then
            If isNumero(CType(txtAvulso, TextBox).Text.Trim) <= 0 Then

                frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você não escolheu uma Origem para gerar este boleto. !!!" & vbNewLine & "Nem tanto digitou um valor para gerar ele de forma AVULSA." & vbNewLine & "Neste caso não teremos como prosseguir..", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If

        ' An origin grid with rows is processed only when _converter is True. With rows but
        ' _converter False, nothing is prepared and control falls through to gerarBoleto. An empty
        ' grid leads to the _Doc check at the end of this block.
        If oForm.dvDocumentos.Rows.Count > 0 Then
            If oForm._converter = True Then
                Dim lst As List(Of AReceber) = New List(Of AReceber)
                Dim dt As DataTable = New DataTable
                ' dtAreceber is replaced by the table built from an empty list, so no rows from an
                ' earlier click remain. The Drow column assignments below need it to carry the
                ' AReceber column names.
                dt = ConverterListParaDataTable(lst)
                dtAreceber = dt
                Dim Iguacontrial As Boolean = False

                ' When the grouped total is positive, the user decides whether the selected titles
                ' become one new receivable. Yes sets Iguacontrial, which skips the per-title
                ' due-date prompts and later opens the installment form.
                If VouAgruparOSaldoSelecionadoqueEemumaContaApenas > 0 Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja Converter a relação de contas à receber selecionada que somou : " & FormatNumber(VouAgruparOSaldoSelecionadoqueEemumaContaApenas, 2) & vbNewLine & "em um novo contas à receber para o cliente selecionados. ?", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.Yes
                            Iguacontrial = True
                        Case Else
                            Iguacontrial = False
                    End Select
                End If

                ' These stay blank until the first title is read successfully. From then on they
                ' hold that title's customer, seller, cost center, account and document, which the
                ' converted installments reuse.
                Dim IDcontrial As String = ""
                Dim CConta As String = ""
                Dim cCusto As String = ""
                Dim CVend As String = ""
                Dim CCliFor As String = ""
                Dim NCliFor As String = ""

                Wait.BLL.Wait.Show("Aguarde..." & vbNewLine & "Preparando ambiente.")

                ' One spare row is prepared ahead and replaced right after each Add, because a
                ' DataRow can belong to its table only once.
                Dim Drow As DataRow = dtAreceber.NewRow
                ' The loop stops at the first grid row whose ID is zero or not numeric (Val gives
                ' 0). Selected rows after such a row are not processed.
                For i As Integer = 0 To oForm.dvDocumentos.RowCount - 1
                    If Val(oForm.dvDocumentos.Rows(i).Cells("ID").Value.ToString) > 0 Then
                        If oForm.dvDocumentos.Rows(i).Cells("Selecionar").Value IsNot Nothing Then
                            ' The cell text "True" or "False" is converted implicitly to Boolean,
                            ' so only ticked rows are processed.
                            If oForm.dvDocumentos.Rows(i).Cells("Selecionar").Value.ToString Then

                                ' For two selected titles with Doc 10 and 11, the text becomes
                                ' "10, 11, ". The trailing separator is removed further down.
                                msgTituloGerado += oForm.dvDocumentos.Rows(i).Cells("Doc").Value.ToString & ", "

                                Try
                                    Dim dtPesquisa As DataTable = New DataTable
                                    _ObterRelacaoContasAReceber = New ObterRelacaoContasAReceberBo
                                    ' The lookup passes the grid ID as the twentieth argument,
                                    ' with the other filters blank or zero, and only the first
                                    ' returned row is used.
                                    dtPesquisa = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(0, "", "", Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "S", "S", "", "", "", 0, "DVenc", Val(oForm.dvDocumentos.Rows(i).Cells("ID").Value.ToString), Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)
                                    ' When no row comes back, the wait window is closed and the
                                    ' exception is caught below. That title is skipped, is not
                                    ' added to dtAreceber, and the loop moves on to the next row.
                                    If dtPesquisa.Rows.Count = 0 Then
                                        Wait.BLL.Wait.Close()
                                        Throw New ObterRelacaoContasAReceberExceptions("Não conseguimos encontrar dados de Contas à Receber para o Título : " & oForm.dvDocumentos.Rows(i).Cells("Doc").Value.ToString & ", que estejam disponíveis para Emissão de Boleto.")
                                    End If

                                    Drow("Bco") = dtPesquisa.Rows(0)("Bco").ToString
                                    Drow("CCliFor") = dtPesquisa.Rows(0)("CCliFor").ToString
                                    Drow("NCliFor") = dtPesquisa.Rows(0)("NCliFor").ToString
                                    Drow("CCob") = dtPesquisa.Rows(0)("CCob").ToString
                                    Drow("CConta") = dtPesquisa.Rows(0)("CConta").ToString
                                    Drow("CCusto") = dtPesquisa.Rows(0)("CCusto").ToString
                                    Drow("CF") = dtPesquisa.Rows(0)("CF").ToString
                                    Drow("CLocal") = dtPesquisa.Rows(0)("CLocal").ToString
                                    Drow("Doc") = dtPesquisa.Rows(0)("Doc").ToString


                                    ' IDcontrial is empty only until the first title is read. The
                                    ' header values are therefore taken from that title alone,
                                    ' even when several customers are selected.
                                    If IDcontrial.Trim = "" Then
                                        CCliFor = dtPesquisa.Rows(0)("CCliFor").ToString
                                        NCliFor = dtPesquisa.Rows(0)("NCliFor").ToString

                                        CVend = dtPesquisa.Rows(0)("CVend").ToString
                                        cCusto = dtPesquisa.Rows(0)("CCusto").ToString
                                        ' Val gives 0 for a blank or non-numeric cost center, and
                                        ' the code replaces it with cost center 1.
                                        If Val(cCusto) = 0 Then
                                            cCusto = 1
                                        End If

                                        CConta = dtPesquisa.Rows(0)("CConta").ToString

                                        Dim vDoc As String = dtPesquisa.Rows(0)("Doc").ToString.Trim

                                        ' Only the digits are checked here. A Doc with digits is
                                        ' padded to nine places by ZeroFill from its original
                                        ' text; a Doc with no digits, such as one of letters only,
                                        ' is kept as typed.
                                        vDoc = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(vDoc)

                                        If Val(vDoc) > 0 Then
                                            vDoc = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtPesquisa.Rows(0)("Doc").ToString.Trim, 9)
                                        Else
                                            vDoc = dtPesquisa.Rows(0)("Doc").ToString.Trim

                                        End If
                                        IDcontrial = vDoc
                                    End If

                                    Drow("CMoeda") = dtPesquisa.Rows(0)("CMoeda").ToString
                                    Drow("COutro") = dtPesquisa.Rows(0)("COutro").ToString
                                    Drow("CPR") = dtPesquisa.Rows(0)("CPR").ToString
                                    Drow("CVend") = dtPesquisa.Rows(0)("CVend").ToString
                                    Drow("DDesc") = dtPesquisa.Rows(0)("DDesc").ToString
                                    Drow("DEmis") = dtPesquisa.Rows(0)("DEmis").ToString
                                    Drow("DMov") = FormatDateTime(Date.Now, DateFormat.ShortDate)
                                    Drow("DVenc") = dtPesquisa.Rows(0)("DVenc").ToString
                                    ' The due-date dialogue runs only when not converting and
                                    ' while the user has not turned the prompt off.
                                    If Iguacontrial = False Then
                                        If VerificaSeFechaTela = True Then
                                            Dim vencimentoinformado As String = ""
                                            ' Yes leads to the new-date input. Any other answer
                                            ' keeps the stored due date, but the follow-up
                                            ' question is still asked.
                                            frmModalGlobal = New MetroMessageBox("Você pode Alterar o Vencimento deste Título?", "Deseja realmente alterar o vencimento para este Título ?" & vbNewLine & "Cliente : " & Drow("NCliFor") & " - Documento : " & Drow("Doc") & " - Vencimento Atual : " & FormatDateTime(Drow("DVenc"), DateFormat.ShortDate), 5, 0, "", "", False, False, "")
                                            frmModalGlobal.ShowDialog()
                                            Select Case frmModalGlobal.DialogResult
                                                Case Windows.Forms.DialogResult.Yes
                                                    ' Answering No here stops the due-date prompt for
                                                    ' the remaining titles. Any other answer keeps it
                                                    ' for the next one.
                                                    frmModalGlobal = New MetroMessageBox("Ainda quer ver esta Mensagem?", "Opte por SIM caso sua intenção seja a de trocar o Vencimento do Próximo Título da lista.", 5, 0, "", "", False, False, "")
                                                    frmModalGlobal.ShowDialog()
                                                    Select Case frmModalGlobal.DialogResult
                                                        Case Windows.Forms.DialogResult.No
                                                            VerificaSeFechaTela = False
                                                    End Select
' Input loop: a blank answer keeps the current due date, a text that IsDate rejects shows an error
' and asks again, and a valid date replaces DVenc in the row.
newvencimento:
                                                    frmModalGlobalImput = New MetroImputBox("NOVA data de Vencimento do Título  ", Drow("Doc") & " - Vencimento : " & FormatDateTime(Drow("DVenc"), DateFormat.ShortDate), "", "")
                                                    frmModalGlobalImput.ShowDialog()
                                                    If frmModalGlobalImput.Text.Trim = "" Then
                                                        GoTo SaiDaAlteracaoPeloVencimento
                                                    End If

                                                    vencimentoinformado = frmModalGlobalImput.Text.Trim
                                                    If IsDate(vencimentoinformado) = True Then
                                                        GoTo Prosseguir
                                                    End If
                                                    ' The wait window is closed so the error dialog is
                                                    ' visible. It is not reopened for the remaining
                                                    ' titles of the loop.
                                                    Wait.BLL.Wait.Close()
                                                    frmModalGlobal = New MetroMessageBox("Data Inválida.", "Digite uma data de Vencimento neste Formato dd/mm/yyyy !!!", 6, 0, "", "", False, False, "")
                                                    frmModalGlobal.ShowDialog()
                                                    GoTo newvencimento

Prosseguir:
                                                    Drow("DVenc") = vencimentoinformado
SaiDaAlteracaoPeloVencimento:
                                                ' Declining the change still offers to turn off the
                                                ' prompt, so the user can stop being asked for the
                                                ' rest of the list.
                                                Case Else
                                                    frmModalGlobal = New MetroMessageBox("Ainda quer ver esta Mensagem?", "Opte por SIM caso sua intenção seja a de trocar o Vencimento do Próximo Título da lista.", 5, 0, "", "", False, False, "")
                                                    frmModalGlobal.ShowDialog()
                                                    Select Case frmModalGlobal.DialogResult
                                                        Case Windows.Forms.DialogResult.No
                                                            VerificaSeFechaTela = False
                                                    End Select

                                            End Select

                                        End If
                                    End If
                                    Drow("Forma") = dtPesquisa.Rows(0)("Forma").ToString

                                    Drow("iDesc") = dtPesquisa.Rows(0)("iDesc").ToString
                                    Drow("Juro") = dtPesquisa.Rows(0)("Juro").ToString
                                    Drow("multa") = dtPesquisa.Rows(0)("multa").ToString
                                    Drow("Valor") = dtPesquisa.Rows(0)("Valor").ToString
                                    Drow("Desab") = dtPesquisa.Rows(0)("Desab").ToString
                                    Drow("TDoc") = dtPesquisa.Rows(0)("TDoc").ToString
                                    Drow("Saldo") = dtPesquisa.Rows(0)("Saldo").ToString
                                    Drow("Origem1") = dtPesquisa.Rows(0)("Origem1").ToString
                                    Drow("Origem2") = dtPesquisa.Rows(0)("Origem2").ToString
                                    Drow("Obs1") = dtPesquisa.Rows(0)("Obs1").ToString
                                    Drow("NNumero") = dtPesquisa.Rows(0)("NNumero").ToString
                                    Drow("NF") = dtPesquisa.Rows(0)("NF").ToString()
                                    Drow("ID") = dtPesquisa.Rows(0)("ID").ToString()

                                    ' The stored receivable is updated by ID with today's movement
                                    ' date and the row's due date, which is either the new one or
                                    ' the unchanged one. The chosen date is therefore persisted
                                    ' before any slip is generated.
                                    _AlterarAReceberBo = New AlterarAReceberBo
                                    _AReceber = New Key.Entidades.AReceber

                                    _AReceber.ID = Val(oForm.dvDocumentos.Rows(i).Cells("ID").Value.ToString)
                                    _AReceber.DMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
                                    _AReceber.DVenc = FormatDateTime(Drow("DVenc").ToString, DateFormat.ShortDate)
                                    _AlterarAReceberBo._AReceber = _AReceber
                                    Dim executou As Boolean = _AlterarAReceberBo.AlterarAReceber()
                                    ' A failed update is only reported. The row is still added
                                    ' below and used for generation with the due date shown in the
                                    ' row.
                                    If executou = False Then

                                        Wait.BLL.Wait.Close()
                                        frmModalGlobal = New MetroMessageBox("Ops Isto não era para acontecer!!!.", "Não conseguimos alterar o Vencimento da Parcela : " & Drow("Doc"), 6, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                    End If

                                    ' Only titles that were found reach this Add. After it, a
                                    ' fresh row is prepared for the next title.
                                    dtAreceber.Rows.Add(Drow)
                                    Drow = dtAreceber.NewRow
                                Catch ex As ObterRelacaoContasAReceberExceptions
                                    Wait.BLL.Wait.Close()
                                    frmModalGlobal = New MetroMessageBox("Erro ESPERADO MESMO !!!.", ex.Message, 2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                End Try


                            End If
                        End If
                    Else
                        Exit For
                    End If
                Next

                ' Closes the wait window even if an error dialog already closed it earlier in the
                ' loop.
                Wait.BLL.Wait.Close()


                ' Outside conversion, the title list feeds the reference box. With "10, 11, " the
                ' trimmed text "10, 11," ends in a comma, and Substring keeps its first four
                ' characters, "10, 11". That is then appended after a space to the empty box.
                If Iguacontrial = False Then
                    If txtReferente.Text.Trim = "" Then

                        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(msgTituloGerado.Trim, 1) = "," Then
                            msgTituloGerado = msgTituloGerado.Substring(0, msgTituloGerado.Trim.Length - 1)
                        End If

                        If txtReferente.Text.Trim.Contains(msgTituloGerado) = False Then
                            txtReferente.Text &= " " & msgTituloGerado
                        End If
                    Else
                        ' When the box already has text, the box is left as it is and its text is
                        ' appended to the list instead. With "10, 11, " and "Obs", the result is
                        ' "10, 11, Obs".
                        msgTituloGerado &= txtReferente.Text
                    End If

                End If

                'Nao Agrupar Saldo Dos Títulos.

                Dim Referentecontrial As String = msgTituloGerado

                If Iguacontrial = True Then


                    ' The receipt form is opened with the grouped total, the first title's
                    ' document as number and today as issue date. Its temDados flag tells whether
                    ' installments were entered.
                    oFormParcelas = New frmRecebimento

                    oFormParcelas.usuario = usuario
                    oFormParcelas.OcultarColunaEscolha = True
                    oFormParcelas.txtTotal.Text = VouAgruparOSaldoSelecionadoqueEemumaContaApenas



                    oFormParcelas.oDtPessoa = dtPessoa
                    oFormParcelas.dtConfigGeral = dtConfigGeral
                    oFormParcelas.txtDoc.Text = IDcontrial

                    oFormParcelas.mskDEmis.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)

                    ' This value is assigned through the type name frmRecebimento, not through the
                    ' oFormParcelas instance.
                    frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

                    oFormParcelas.dtConfigGeral = dtConfigGeral
                    oFormParcelas._pathApp = _pathApp
                    oFormParcelas.executavelUninfe = executavelUninfe
                    oFormParcelas.permissaoUsuario = permissaoUsuario
                    oFormParcelas.DadosEmpresaLogada = DadosEmpresaLogada
                    oFormParcelas.LinhaConexao = LinhaConexao

                    oFormParcelas.ShowInTaskbar = True
                    oFormParcelas.toPesquisando = False
                    oFormParcelas.temDados = False
                    ' Blocks until the installment form closes. Only after that is anything
                    ' deleted or created.
                    oFormParcelas.ShowDialog()
                    'Pupular a Tabela com os Dados das parcelas
                    If oFormParcelas.temDados = True Then

                        ' Holds the last receivable number, compared against the first
                        ' installment's document. If the lookup fails, the message is shown and
                        ' the value stays blank; the comparison then fails, so the grid document
                        ' is used.
                        Dim DocRecuperadoDo_ObterUltimoIDContasAReceber As String = ""
                        Try

                            _ObterUltimoIDContasAReceber = New ObterUltimoIDContasAReceberBo
                            DocRecuperadoDo_ObterUltimoIDContasAReceber = _ObterUltimoIDContasAReceber.ObterUltimoIDContasAReceber()
                        Catch ex As Exception
                            frmModalGlobal = New MetroMessageBox("Não esperavamos um erro aqui.", ex.Message, 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End Try

                        'Se Fui um conversor então excluir o registro de contas a receber para substituir por um novo registro
                        For Each rowDaVez As DataRow In dtAreceber.Rows
                            ' Each converted title with a positive ID is deleted before new
                            ' installments are created. A failed delete throws
                            ' ExcluirAreceberExceptions, which this method does not catch, and
                            ' deletions already done remain.
                            If CInt(rowDaVez("ID").ToString) > 0 Then
                                _ExcluirAReceber = New ExcluirAReceberBo
                                _AReceber = New AReceber()
                                _AReceber.ID = rowDaVez("ID").ToString

                                _ExcluirAReceber._Areceber = _AReceber

                                Dim validou As Boolean = _ExcluirAReceber.ExcluirAReceber()
                                If validou = False Then
                                    Throw New ExcluirAreceberExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine & "Excluir movimento de CONTAS À RECEBER do documento  : " & rowDaVez("Doc").ToString)
                                End If
                                _log = New KeyLog
                                ' The log entry is written under _pathApp\LOG\. The login key is
                                ' user code, name and the date prepared by PreparaStringNFe; the
                                ' message holds pipe-separated document, user, Windows user and
                                ' timestamp.
                                Dim lgin As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                msgLog = "Excluiu Contas à Receber da Operação Documento : " & rowDaVez("Doc").ToString & " para converter os lançamentos em um novo documento de contas à receber|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                _log.Log(_pathApp & "\LOG\", msgLog, lgin)
                                _log = Nothing
                                GC.Collect()
                            End If
                        Next

                        ' The original titles are removed from the table, so it ends up holding
                        ' only the new installments that were read back successfully.
                        dtAreceber.Clear()
                        Drow = dtAreceber.NewRow

                        For q As Integer = 0 To oFormParcelas.dgParcelas.RowCount - 1
                            'Precisamos saber doc que foi recuperado.
                            If oFormParcelas.dgParcelas.Rows(q).Cells("Documento").Value.ToString <> "" Then
                                Try
                                    _AReceber = New Key.Entidades.AReceber
                                    _AReceber.Bco = ""
                                    _AReceber.CCliFor = CCliFor
                                    _AReceber.NCliFor = NCliFor
                                    _AReceber.CCob = ""
                                    _AReceber.CConta = CConta
                                    ' The first installment uses the number read before the
                                    ' deletions. Later ones fetch it again here, in addition to
                                    ' the fetch done after each insert.
                                    If q = 0 Then

                                    Else

                                        Try

                                            _ObterUltimoIDContasAReceber = New ObterUltimoIDContasAReceberBo
                                            DocRecuperadoDo_ObterUltimoIDContasAReceber = _ObterUltimoIDContasAReceber.ObterUltimoIDContasAReceber()
                                        Catch ex As ObterUltimoIDContasAReceberExceptions
                                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos obter o ULTIMO registro de Contas à Receber em sua base de dados e neste caso você precisará informar um número para o documento." & vbCrLf & "Você precisará informar o problema ao suporte.", 6, 0, "", "", False, False, "")
                                            frmModalGlobal.ShowDialog()

' The user must type a document number. A blank answer offers to quit; Yes leaves the whole click
' after the deletions were already done, and any other answer asks again.
informarNovaNumeracao:
                                            frmModalGlobalImput = New MetroImputBox("Informe o NÚMERO para ", " O DOCUMENTO.", "", "")
                                            frmModalGlobalImput.ShowDialog()

                                            If frmModalGlobalImput.Text.Trim <> "" Then
                                                DocRecuperadoDo_ObterUltimoIDContasAReceber = frmModalGlobalImput.Text.Trim
                                            Else
                                                frmModalGlobal = New MetroMessageBox("Realmente é isso que quer Fazer?.", "Se não informar um NÚMERO para o documento não teremos como prosseguir.", 6, 0, "", "", False, False, "")
                                                frmModalGlobal.ShowDialog()

                                                frmModalGlobal = New MetroMessageBox("Está querendo Desistir ?", "Se deseja interromper o processo Confirme ?", 5, 0, "", "", False, False, "")
                                                frmModalGlobal.ShowDialog()
                                                Select Case frmModalGlobal.DialogResult
                                                    Case Windows.Forms.DialogResult.Yes

                                                        Exit Sub
                                                    Case Else
                                                        GoTo informarNovaNumeracao
                                                End Select

                                            End If

                                        End Try
                                    End If
                                    ' Val drops leading zeros. A grid document 0000123 becomes
                                    ' "123" and is compared as text with the last number read.
                                    Dim buscaDocumentoAparcela As String = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(oFormParcelas.dgParcelas.Rows(q).Cells("Documento").Value.ToString))
                                    Dim resetar As Boolean = False
                                    ' On a match, the next number is taken as digits plus one,
                                    ' padded to seven places by ZeroFill and prefixed "RN". For
                                    ' 123 the number becomes RN followed by 124 padded. Otherwise
                                    ' the grid document is used unchanged.
                                    If buscaDocumentoAparcela = DocRecuperadoDo_ObterUltimoIDContasAReceber Then
                                        DocRecuperadoDo_ObterUltimoIDContasAReceber = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(DocRecuperadoDo_ObterUltimoIDContasAReceber)) + 1
                                        DocRecuperadoDo_ObterUltimoIDContasAReceber = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(DocRecuperadoDo_ObterUltimoIDContasAReceber.ToString, 7)
                                        DocRecuperadoDo_ObterUltimoIDContasAReceber = "RN" & DocRecuperadoDo_ObterUltimoIDContasAReceber
                                    Else
                                        resetar = True
                                        DocRecuperadoDo_ObterUltimoIDContasAReceber = oFormParcelas.dgParcelas.Rows(q).Cells("Documento").Value.ToString
                                    End If

                                    _AReceber.CCusto = cCusto
                                    _AReceber.CF = ""
                                    _AReceber.CLocal = 0
                                    ' Each installment's Doc is the base number, a hyphen and the
                                    ' parcel number padded to three places by ZeroFill.
                                    _AReceber.Doc = DocRecuperadoDo_ObterUltimoIDContasAReceber & "-" & ZeroFill(oFormParcelas.dgParcelas.Rows(q).Cells("Parcela").Value.ToString, 3)
                                    _AReceber.CMoeda = 0
                                    _AReceber.COutro = 0
                                    _AReceber.CPR = ""
                                    ' A blank seller from the first title falls back to the
                                    ' logged-in user's CCLifor.
                                    If CVend.Trim = "" Then
                                        _AReceber.CVend = usuario.CCLifor.ToString
                                    Else
                                        _AReceber.CVend = CVend
                                    End If
                                    _AReceber.DDesc = Nothing
                                    _AReceber.DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
                                    _AReceber.DMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
                                    _AReceber.DVenc = FormatDateTime(oFormParcelas.dgParcelas.Rows(q).Cells("Vencimento").Value.ToString, DateFormat.ShortDate)
                                    ' Forma keeps only the first five characters of the
                                    ' installment form's payment code.
                                    _AReceber.Forma = ExtencaoSolar.Left(oFormParcelas.txtCParc.Text.Trim, 5)
                                    _AReceber.iDesc = 0
                                    _AReceber.Juro = 0
                                    _AReceber.multa = 0
                                    ' Valor and Saldo get the same grid amount, so each new
                                    ' installment starts fully open.
                                    _AReceber.Valor = FormatNumber(isNumero(oFormParcelas.dgParcelas.Rows(q).Cells("Valor").Value.ToString.Trim), 2)
                                    _AReceber.Desab = False
                                    _AReceber.TDoc = "BOL"
                                    _AReceber.Saldo = FormatNumber(isNumero(oFormParcelas.dgParcelas.Rows(q).Cells("Valor").Value.ToString.Trim), 2)
                                    _AReceber.Origem1 = DocRecuperadoDo_ObterUltimoIDContasAReceber
                                    _AReceber.Origem2 = ""
                                    _AReceber.Obs1 = "DOCUMENTO GERADO A PARTIR DA CONVERSÃO DO(s) DOCUMENTO(s) " & Referentecontrial
                                    _AReceber.NNumero = ""
                                    _AReceber.NF = DocRecuperadoDo_ObterUltimoIDContasAReceber

                                    _AdicionarAReceberBo = New AdicionarAReceberBo

                                    _AdicionarAReceberBo._AReceber = _AReceber
                                    ' The insert result is checked only after the last number is
                                    ' read again. That makes
                                    ' DocRecuperadoDo_ObterUltimoIDContasAReceber hold the newest
                                    ' stored number for the lookup below and for the next
                                    ' installment.
                                    Dim rc2 As Boolean = _AdicionarAReceberBo.AdicionarAReceber()
                                    Try
                                        _ObterUltimoIDContasAReceber = New ObterUltimoIDContasAReceberBo
                                        DocRecuperadoDo_ObterUltimoIDContasAReceber = _ObterUltimoIDContasAReceber.ObterUltimoIDContasAReceber()
                                    Catch ex As ObterUltimoIDContasAReceberExceptions
                                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos obter o ULTIMO registro de Contas à Receber em sua base de dados e neste caso você precisará informar um número para o documento." & vbCrLf & "Você precisará informar o problema ao suporte.", 6, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                    End Try
                                    If rc2 = False Then
                                        ' The exception goes to the handler below, which reports
                                        ' the parcel and continues with the next installment.
                                        ' Finally clears the business object in every case.
                                        Throw New AdicionarAReceberExceptions
                                    End If
                                    rc2 = True
                                    ' _Doc is kept as a form-level field. When the origin grid is
                                    ' empty, this method uses _Doc to tell whether a document
                                    ' already exists.
                                    _Doc = DocRecuperadoDo_ObterUltimoIDContasAReceber
                                    _log = New KeyLog
                                    Dim lgin As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                    msgLog = "Incluiu Contas à Receber derivada de uma CONVERSÃO através do Documento : " & _Doc.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                    _log.Log(_pathApp & "\LOG\", msgLog, lgin)
                                    _log = Nothing
                                    GC.Collect()

                                    Try
                                        Dim dtPesquisa As DataTable = New DataTable
                                        _ObterRelacaoContasAReceber = New ObterRelacaoContasAReceberBo
                                        ' The new record is read back by the numeric part of the
                                        ' newest number. If that read fails, the installment
                                        ' exists in the database but is not added to dtAreceber.
                                        dtPesquisa = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(0, "", "", Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "S", "S", "", "", "", 0, "DVenc", Val(PegaNUmerodeumaString(DocRecuperadoDo_ObterUltimoIDContasAReceber.ToString)), Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)

                                        If dtPesquisa.Rows.Count = 0 Then
                                            Throw New ObterRelacaoContasAReceberExceptions("Não conseguimos encontrar dados de Contas à Receber para o Título : " & DocRecuperadoDo_ObterUltimoIDContasAReceber & ", que estejam disponíveis para Emissão de Boleto.")
                                        End If

                                        Drow("Bco") = dtPesquisa.Rows(0)("Bco").ToString
                                        Drow("CCliFor") = dtPesquisa.Rows(0)("CCliFor").ToString
                                        Drow("NCliFor") = dtPesquisa.Rows(0)("NCliFor").ToString
                                        Drow("CCob") = dtPesquisa.Rows(0)("CCob").ToString
                                        Drow("CConta") = dtPesquisa.Rows(0)("CConta").ToString
                                        Drow("CCusto") = dtPesquisa.Rows(0)("CCusto").ToString
                                        Drow("CF") = dtPesquisa.Rows(0)("CF").ToString
                                        Drow("CLocal") = dtPesquisa.Rows(0)("CLocal").ToString
                                        Drow("Doc") = dtPesquisa.Rows(0)("Doc").ToString
                                        Drow("CMoeda") = dtPesquisa.Rows(0)("CMoeda").ToString
                                        Drow("COutro") = dtPesquisa.Rows(0)("COutro").ToString
                                        Drow("CPR") = dtPesquisa.Rows(0)("CPR").ToString
                                        Drow("CVend") = dtPesquisa.Rows(0)("CVend").ToString
                                        Drow("DDesc") = dtPesquisa.Rows(0)("DDesc").ToString
                                        Drow("DEmis") = dtPesquisa.Rows(0)("DEmis").ToString
                                        Drow("DMov") = FormatDateTime(Date.Now, DateFormat.ShortDate)
                                        Drow("DVenc") = dtPesquisa.Rows(0)("DVenc").ToString
                                        Drow("Forma") = dtPesquisa.Rows(0)("Forma").ToString

                                        Drow("iDesc") = dtPesquisa.Rows(0)("iDesc").ToString
                                        Drow("Juro") = dtPesquisa.Rows(0)("Juro").ToString
                                        Drow("multa") = dtPesquisa.Rows(0)("multa").ToString
                                        Drow("Valor") = dtPesquisa.Rows(0)("Valor").ToString
                                        Drow("Desab") = dtPesquisa.Rows(0)("Desab").ToString
                                        Drow("TDoc") = dtPesquisa.Rows(0)("TDoc").ToString
                                        Drow("Saldo") = dtPesquisa.Rows(0)("Saldo").ToString
                                        Drow("Origem1") = dtPesquisa.Rows(0)("Origem1").ToString
                                        Drow("Origem2") = dtPesquisa.Rows(0)("Origem2").ToString
                                        Drow("Obs1") = dtPesquisa.Rows(0)("Obs1").ToString
                                        Drow("NNumero") = dtPesquisa.Rows(0)("NNumero").ToString
                                        Drow("NF") = dtPesquisa.Rows(0)("NF").ToString()

                                        Drow("ID") = dtPesquisa.Rows(0)("ID").ToString()
                                        dtAreceber.Rows.Add(Drow)
                                        Drow = dtAreceber.NewRow

                                    Catch ex As Exception
                                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                    End Try


                                Catch ex As AdicionarAReceberExceptions
                                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela no Contas À Receber :  " & DocRecuperadoDo_ObterUltimoIDContasAReceber & " para esta operação.", 2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                Finally

                                    _AdicionarAReceberBo = Nothing
                                    GC.Collect()

                                End Try

                            End If
                        Next


                        ' The same reference handling as in the non-converting path, now applied
                        ' after the installments were created.
                        If txtReferente.Text.Trim = "" Then

                            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(msgTituloGerado.Trim, 1) = "," Then
                                msgTituloGerado = msgTituloGerado.Substring(0, msgTituloGerado.Trim.Length - 1)
                            End If

                            If txtReferente.Text.Trim.Contains(msgTituloGerado) = False Then
                                txtReferente.Text &= " " & msgTituloGerado
                            End If
                        Else
                            msgTituloGerado &= txtReferente.Text.Trim
                        End If

                    Else    'Aqui não teremos o valor pretendido referente ao faturamento com uma ou mais origens de contas a receber
                        ' No installments were entered, so the click ends. The deletions happen
                        ' only when temDados is True, so the selected titles are left untouched.
                        frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Parece que não está sabendo ao certo como fazer este procedimento." & vbNewLine & "Vamos dar um tempo para procurar informações de como fazer corretamente este procedimento.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If
                End If
            End If
        Else
            ' With an empty origin grid, _Doc must already hold a document. A blank value sends
            ' focus to the standalone amount box and stops.
            If _Doc.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Se você não DIGITAR um valor para o seu Boleto AVULSO o sistema não poderá concluir a operação.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtAvulso.Focus()
                Exit Sub
            End If

        End If

        'pELO q VI ATE AQUI Já temos uma ou varias situações de contas a receber lançadas
        'Agora a respectiva quantidade de boletos tem de ser gerada para cada duplicata.

gerarBoleto:

        'Verificar se existe no minimo um banco Escolhido
        Dim BancodeEmissao As Boolean = False

        ' One ticked Escolha cell in the bank grid is enough. The scan stops at the first one
        ' found.
        For cr As Integer = 0 To dgbancos.RowCount - 1
            If CBool(dgbancos.Rows(cr).Cells("Escolha").Value) Then
                BancodeEmissao = True
                Exit For
            End If
        Next
        ' Without a bank the method only shows a message. The form stays open and is not disposed,
        ' so the user can choose a bank and save again.
        If BancodeEmissao = False Then
            frmModalGlobal = New MetroMessageBox("Selecionr um Banco.", "Sem selecionar um Banco não tem como gerar um boleto. !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Else

            ' Every path of this method meets here, so the permission is checked once more right
            ' before the confirmation.
            If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
                frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja realmente gerar Boletos desta para esta Operação ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Only an explicit No cancels, and receivables already created or changed in this
            ' click are kept. Any other result proceeds to generation.
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    frmModalGlobal = New MetroMessageBox("Processo Cancelado.", "Se não pretende gerar boletos clique no botão ao lado para desistir do processo.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Me.Select()
                    Exit Sub
            End Select

            ' A new generator object is created per click, and its apppath is set to the folder of
            ' the running executable.
            _oBoleto = New BoletoBancario.Boleto.BoletoSolar()
            Dim myDirectoryName As String = IO.Path.GetDirectoryName(Application.ExecutablePath)
            _oBoleto.apppath = myDirectoryName

            ' Closes any wait window left open by the preparation steps before showing the
            ' generation message.
            Wait.BLL.Wait.Close()
            Wait.BLL.Wait.Show("Aguarde..." & vbNewLine & "Preparando seu boleto.")
            ' The generator is chosen by _tipCobranca. A value not listed here produces no slip,
            ' but the form is still disposed afterwards.
            Select Case _tipCobranca
                Case TipoCobranca.Sicredi
                    GerarBoletoSicredi()
                Case TipoCobranca.BancoDoBrasil
                    GerarBoletoBancoDoBrasil()
                Case TipoCobranca.Caixa
                    GerarBoletoCaixa()
                Case TipoCobranca.Bradesco
                    GerarBoletoBradesco()
                Case TipoCobranca.Sicoobi
                    GerarBoletoSicoobi()
            End Select

            ' The form is disposed once the generator returns, so no further actions run on this
            ' form after a completed generation.
            Me.Dispose()
            GC.Collect()
        End If
    End Sub
End Class
