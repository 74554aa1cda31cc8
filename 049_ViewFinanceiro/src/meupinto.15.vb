' Drives the button actions of a finance screen whose grid, dvDocumentos, lists receivable
' documents. The main handler either raises balances by a typed IGP-M percentage or renegotiates
' the selected documents through frmRecebimento, then deletes the old receivables and writes new
' ones. Other handlers do a quick person registration, open the system calculator and open the
' cash-flow form. They share form-level state: permissaoUsuario gates the actions, DadosPessoa
' fills dtPessoa, and the flag retorno is read after AlrerarSaldo and CadastrarPessoa. Every
' prompt reuses the frmModalGlobal field, and its DialogResult is read right after ShowDialog.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Form
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports Solar.Core
Imports Key.LOG
Imports Key.BLL.Bo
Imports Solar.Form.Base
Imports cadastro.BLL
Imports System.Data.OleDb
Imports Extencoes_Solar
Imports Key.BLL.Bll
Imports ClosedXML
Imports ClosedXML.Extensions
Imports ClosedXML.Excel
Imports PdfSharp
Imports Compras.BLL
Imports Wait.BLL
Imports Transitions
Imports Financeiro.BLL

Partial Public Class meupinto
    Inherits System.Windows.Forms.Form

#Region " BOTÕES "

    ''' <summary>
    ''' Needs the Permis03 flag. When configuration key 521 holds 1, the user first chooses between
    ''' applying an index and renegotiating. Choosing to renegotiate falls through the nested Ifs to
    ''' the same-client check further down. The index path always ends with Exit Sub and never
    ''' reaches renegotiation.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        If CBool(permissaoUsuario.Rows(0)("Permis03")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' The filter stays on dv after this handler returns. If no row matches key 521, or its
        ' Dados is anything but 1, the index question is skipped.
        filtro = "CHAVE = 521"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                Dim escolha As System.Windows.Forms.DialogResult
                Dim i As Integer
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja aplicar índice IGPM nos documentos Selecionados ou quer mesmo Renegociar ?", 5, 0, "Quero Renegociar.", "Quero Aplicar o índice")
                frmModalGlobal.ShowDialog()
                escolha = frmModalGlobal.DialogResult
                ' In the two-caption prompts of this handler, No is handled as the first caption
                ' and Yes as the second. Here No means "Quero Renegociar.", so only btnExcluir.Tag
                ' is marked before control drops to the renegotiation code.
                If escolha = Windows.Forms.DialogResult.No Then
                    btnExcluir.Tag = "nao"
                Else
                    If CBool(permissaoUsuario.Rows(0)("Permis03")) = False Then
                        frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If

                    Dim valorIndice As Decimal = 0.0
                    Dim newinputvalor As Form
                    newinputvalor = New Form
                    ' The input box returns what was typed through its Text property. A blank
                    ' answer leaves valorIndice at 0, which the zero check below rejects.
                    newinputvalor = New MetroImputBox("Informe o Índice do ", " I.G.P.M", "", valorIndice)
                    newinputvalor.ShowDialog()
                    If newinputvalor.Text.Trim <> "" Then
                        valorIndice = newinputvalor.Text.Trim
                    End If
                    If Not IsNumeric(valorIndice) Then
                        frmModalGlobal = New MetroMessageBox("Não aconteceu NADA.", "Você deveria ter digitado um valor para prosseguir!!!.", 6)
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    Else
                        ' A zero index would leave every balance unchanged, so the handler stops
                        ' before any write.
                        If valorIndice = 0.0 Then
                            frmModalGlobal = New MetroMessageBox("Não aconteceu NADA.", "Você deveria ter digitado um valor para prosseguir!!!.", 6)
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If
                        ' aplicaEmQual picks the formula used in the loop: 1 works on Saldo, 2 on
                        ' Saldo plus Juro, and 3 on one balance typed by the user. saldoALterar
                        ' holds that typed balance.
                        Dim outroSaldo As Double = 0.0, saldoALterar As Double = 0.0, jurosAlteraro As Double = 0.0, aplicaEmQual As Byte
                        Dim aplicarNoSaldo As Boolean
' The GoTo Inicio below jumps back here after an invalid manual balance, so the whole confirmation
' sequence is asked again.
Inicio:
                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Este processo adiciona ao Valor corrigido OU ao saldo o índice de IGP-M do período. " & valorIndice & " % " & vbNewLine & "Se você optar em alterar o saldo devedor do cliente utilizando um índice de IGP-M, tenha certeza de que o percentual atribuído está correto e que fez a opção em atribuir o indice ao SALDO ou ao valor CORRIGIDO." & vbNewLine & _
                            "Caso ja tenha essa certeza opte por SIM e então escolha uma das opções que aparecerão a seguir.", 5, 0, "Vou Desistir.", "Quero Aplicar o índice")
                        frmModalGlobal.ShowDialog()
                        escolha = frmModalGlobal.DialogResult
                        If escolha = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        Else
                            saldoALterar = 0.0
                            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Escolha uma das opções antes de Prosseguir.", 5, 0, "No Valor Corrigido.", "Aplicar no Saldo.")
                            frmModalGlobal.ShowDialog()
                            escolha = frmModalGlobal.DialogResult
                            ' Yes is the "Aplicar no Saldo." caption, which selects mode 1. The
                            ' next question can upgrade it to mode 3.
                            If escolha = Windows.Forms.DialogResult.Yes Then
                                aplicaEmQual = 1
                                'SALDO sugerindo-se saldo à Pagar.
                                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja DIGITAR MANUALMENTE o VALOR do SALDO que deseja que o SISTEMA utilize para formar o Cálculo  ???.", 5, 0, "Não, não quero.", "Sim eu quero.")
                                frmModalGlobal.ShowDialog()
                                escolha = frmModalGlobal.DialogResult
                                If escolha = Windows.Forms.DialogResult.Yes Then
                                    ' The manual balance is asked with the same input box as the
                                    ' index, pre-filled with "1,00". Only a value above zero is
                                    ' accepted.
                                    newinputvalor = New MetroImputBox("Informe o Índice do ", " I.G.P.M", "", "1,00")
                                    newinputvalor.ShowDialog()
                                    outroSaldo = isNumero(newinputvalor.Text.Trim)
                                    If outroSaldo > 0.0 Then
                                        aplicaEmQual = 3
                                        'SEGUNDO ES AQUI O SALDo digitado manualmente pelo cliente
                                        saldoALterar = FormatNumber(outroSaldo, 2)
                                    Else
                                        frmModalGlobal = New MetroMessageBox("Erro ao processar.", "Não será possível prosseguir com sua escolha ja que o valor informado está em formato diferente do esperado", 6)
                                        frmModalGlobal.ShowDialog()
                                        GoTo Inicio
                                    End If
                                Else
                                    ' Declining manual entry keeps mode 1 and skips the remaining
                                    ' questions.
                                    GoTo Prosseguir
                                End If
                            Else
                                ' No is the "No Valor Corrigido." caption, so mode 2 adds Juro to
                                ' Saldo before the index is applied.
                                aplicaEmQual = 2
                            End If
                        End If
Prosseguir:
                        Dim TudoouSo As Boolean = False
                        ' "Tudo" (Yes) processes every data row. "Selecionados" (No) processes
                        ' only rows whose Selecionar box is checked.
                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja aplicar índice IGPM nos documentos Selecionados ou quer aplicar em TUDO ?", 5, 0, "Selecionados.", "Tudo")
                        frmModalGlobal.ShowDialog()
                        escolha = frmModalGlobal.DialogResult
                        If escolha = Windows.Forms.DialogResult.No Then
                            TudoouSo = False
                        Else
                            TudoouSo = True
                        End If
                        For i = 0 To dvDocumentos.Rows.Count - 1
                            ' A row with a blank ID counts as the end of the data. It exits the
                            ' whole handler, so the success message and the Relaciona refresh run
                            ' only if no such row is reached.
                            If dvDocumentos.Rows(i).Cells("ID").Value.ToString.Trim = "" Then
                                Exit Sub
                            Else
                                If TudoouSo = False Then
                                    If CBool(dvDocumentos.Rows(i).Cells("Selecionar").Value) = False Then
                                        Continue For
                                    End If
                                End If
                                Dim alteraCorrigido As Decimal = 0.0
                                Dim colocaosaldoIGPM As Decimal = 0.0

                                If aplicaEmQual = 1 Then
                                    ' Mode 1 example: Saldo 1000 with index 2 gives 20, and the
                                    ' new balance is 1020.00.
                                    alteraCorrigido = isNumero(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString) * valorIndice / 100
                                    colocaosaldoIGPM = FormatNumber(CDbl(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString) + alteraCorrigido, 2)
                                ElseIf aplicaEmQual = 2 Then
                                    ' Mode 2 example: Saldo 1000, Juro 50 and index 2.
                                    ' jurosAlteraro is still at its initial 0, so the first
                                    ' product adds 0. The increase is 1050 * 2 / 100 = 21, and the
                                    ' stored value is 1071.00.
                                    alteraCorrigido = (((isNumero(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString) + isNumero(dvDocumentos.Rows(i).Cells("Juro").Value.ToString)) * jurosAlteraro / 100) + (isNumero(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString) + isNumero(dvDocumentos.Rows(i).Cells("Juro").Value.ToString))) * valorIndice / 100
                                    colocaosaldoIGPM = FormatNumber(CDbl(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString) + isNumero(dvDocumentos.Rows(i).Cells("Juro").Value.ToString) + alteraCorrigido, 2)
                                ElseIf aplicaEmQual = 3 Then
                                    ' Mode 3 ignores each row's own balance. A typed 500 with
                                    ' index 2 gives 510.00, and every processed row receives that
                                    ' same 510.00.
                                    alteraCorrigido = saldoALterar * valorIndice / 100 + saldoALterar
                                    colocaosaldoIGPM = FormatNumber(alteraCorrigido, 2)
                                End If
                                ' The row's CClifor code is looked up through DadosPessoa. Only
                                ' rows whose person is found in dtPessoa get their balance
                                ' changed.
                                Dim localID As Integer = dvDocumentos.Rows(i).Cells("CClifor").Value

                                DadosPessoa(localID, "", "")

                                If dtPessoa.Rows.Count > 0 Then
                                    ' Each call overwrites retorno, so the success test after the
                                    ' loop reflects only the last update made. If no row
                                    ' qualified, retorno keeps whatever value it already had.
                                    retorno = AlrerarSaldo(dvDocumentos.Rows(i).Cells("ID").Value.ToString.Trim, FormatNumber(colocaosaldoIGPM, 2), dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim, valorIndice, True)
                                End If
                            End If
                        Next
                        If retorno Then
                            frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Atualizamos o saldo de todos os documentos selecionados.", 0)
                            frmModalGlobal.ShowDialog()
                            Relaciona(False, Nothing, "")
                        End If
                        Exit Sub
                    End If
                End If
            End If
        End If
        ' Renegotiation needs every selected row to belong to one CClifor. Each selected row is
        ' compared with every other selected row, and the first mismatch jumps to Break. A blank
        ' ID met in either loop ends the handler at once.
        Dim mesmoCredor As Boolean = True
        For i As Integer = 0 To dvDocumentos.Rows.Count - 1
            If dvDocumentos.Rows(i).Cells("ID").Value.ToString.Trim = "" Then
                Exit Sub
            Else
                If CBool(dvDocumentos.Rows(i).Cells("Selecionar").Value) = True Then
                    Dim cp As Integer = dvDocumentos.Rows(i).Cells("CCLifor").Value
                    For x As Integer = 0 To dvDocumentos.Rows.Count - 1
                        If dvDocumentos.Rows(x).Cells("ID").Value.ToString.Trim = "" Then
                            Exit Sub
                        Else
                            If CBool(dvDocumentos.Rows(x).Cells("Selecionar").Value) = True Then
                                Dim cp1 As Integer = dvDocumentos.Rows(x).Cells("CCLifor").Value
                                If cp1 <> cp Then
                                    mesmoCredor = False
                                    GoTo Break
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Next
Break:
        ' On a client mismatch, the warning is shown and the checkbox is cleared on each row up to
        ' the first one whose ID is not positive. The user has to select again.
        If mesmoCredor = False Then
            'disparar mensagem de que só podera renegociar um por vez. 
            frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Você só pode renegociar UM cliente por vez. !!!", 6)
            frmModalGlobal.ShowDialog()
            For i As Integer = 0 To dvDocumentos.RowCount - 1
                If Val(dvDocumentos.Rows(i).Cells("ID").Value) > 0.0 Then
                    If CBool(dvDocumentos.Rows(i).Cells("Selecionar").Value) = True Then
                        dvDocumentos.Rows(i).Cells("Selecionar").Value = False
                    End If
                Else
                    Exit For
                End If
            Next
            Exit Sub
        End If
        Dim escolhaCorrigir As System.Windows.Forms.DialogResult
        ' Declining here marks btnExcluir.Tag, returns focus to the form and changes no data.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Renegociar o(s) lançamento(s) selecionado(s) ?", 5)
        frmModalGlobal.ShowDialog()
        escolhaCorrigir = frmModalGlobal.DialogResult
        If escolhaCorrigir = Windows.Forms.DialogResult.No Then
            btnExcluir.Tag = "nao"
            Me.Select()
            Exit Sub
        End If
        'Perguntar se quer manter as parcelas
        Dim imanter As Boolean = False
        ' "Quero Manter." (Yes) keeps the original document numbers and installments. They are
        ' handed to the installment form instead of letting it generate new ones.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer manter os mesmos números e parcelas dos itens selecionados ?", 5, 0, "Quero trocar.", "Quero Manter.")
        frmModalGlobal.ShowDialog()
        escolhaCorrigir = frmModalGlobal.DialogResult
        If escolhaCorrigir = Windows.Forms.DialogResult.Yes Then
            imanter = True
        End If
        ' The installment dialog starts from the txtBaixar total rounded to two decimals, the
        ' current dtSacado, the typed document and today as issue date. temDados starts False, and
        ' only the dialog setting it to True lets the deletion and rewrite below run.
        oFormParcelas = New frmRecebimento
        oFormParcelas.usuario = usuario
        oFormParcelas.txtTotal.Text = FormatNumber(CStr(isNumero(txtBaixar.Text.Trim)), 2)
        oFormParcelas.oDtPessoa = dtSacado
        oFormParcelas.dtConfigGeral = dtConfigGeral
        oFormParcelas.txtDoc.Text = txtDocumento.Text.Trim
        oFormParcelas.mskDEmis.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)

        ' This value is set on frmRecebimento itself, not on the oFormParcelas instance.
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
        oFormParcelas.toRenegiciando = True
        If imanter Then
            oFormParcelas.manter = True
            ' Builds the installment table the dialog receives when the user keeps the original
            ' installments, with one row per selected document.
            Dim tbema As New DataTable
            tbema.Columns.Add("Documento", GetType(String))
            tbema.Columns.Add("Parcela", GetType(String))
            tbema.Columns.Add("Dias", GetType(String))
            tbema.Columns.Add("Vencimento", GetType(Date))
            tbema.Columns.Add("Valor", GetType(Double))
            dtParcelarOperacao = tbema

            Dim drActive As DataRow
            For i As Integer = 0 To dvDocumentos.Rows.Count - 1
                If dvDocumentos.Rows(i).Cells("ID").Value.ToString.Trim = "" Then
                    Exit Sub
                Else
                    If CBool(dvDocumentos.Rows(i).Cells("Selecionar").Value) = True Then
                        drActive = dtParcelarOperacao.NewRow
                        ' Doc must hold a hyphen. For example, "1234-2" gives Documento 1234 and
                        ' Parcela 2. A Doc without a hyphen fails when s(1) is read.
                        Dim s() As String = dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim.Split("-"c)
                        drActive.Item("Documento") = s(0)
                        drActive.Item("Parcela") = s(1)

                        ' Dias is the day count from DEmis to DVenc. A due date 30 days after
                        ' issue stores "30".
                        Dim dias As String = DateDiff("d", dvDocumentos.Rows(i).Cells("DEmis").Value, dvDocumentos.Rows(i).Cells("DVenc").Value)
                        drActive.Item("Dias") = dias
                        drActive.Item("Vencimento") = dvDocumentos.Rows(i).Cells("DVenc").Value
                        drActive.Item("Valor") = dvDocumentos.Rows(i).Cells("Saldo").Value
                        dtParcelarOperacao.Rows.Add(drActive)
                    End If
                End If

            Next
            oFormParcelas.manter = True
            oFormParcelas.dtParcelas = dtParcelarOperacao
            ' The installment count shown in the dialog equals the number of selected documents
            ' copied.
            oFormParcelas.txtNParc.Text = dtParcelarOperacao.Rows.Count
        End If
        oFormParcelas.ShowDialog()
        ' The old receivables are deleted first, one by one, and the new ones are written
        ' afterwards. A failed deletion only shows an error, and the loop and GravaAReceber still
        ' run.
        If oFormParcelas.temDados = True Then
            _ExcluirAReceber = New ExcluirAReceberBo
            Dim excluiu As Boolean = False
            'excuir as parcelas ou apenas o doc em si.
            For i As Integer = 0 To dvDocumentos.Rows.Count - 1
                If dvDocumentos.Rows(i).Cells("ID").Value.ToString.Trim = "" Then
                    Exit Sub
                Else
                    If CBool(dvDocumentos.Rows(i).Cells("Selecionar").Value) = True Then
                        _Areceber = New AReceber
                        _Areceber.ID = dvDocumentos.Rows(i).Cells("ID").Value
                        _ExcluirAReceber._Areceber = _Areceber
                        excluiu = _ExcluirAReceber.ExcluirAReceber
                        If excluiu = False Then
                            frmModalGlobal = New MetroMessageBox("Erro.", "Não conseguimos excluir o registro selecionado.", 2)
                            frmModalGlobal.ShowDialog()
                        Else
                            _log = New KeyLog
                            ' The log header is user code, user name and the short date passed
                            ' through PreparaStringNFe. Entries go to the LOG folder under
                            ' _pathApp.
                            Dim cabecalho As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True)
                            msgLog = "Excluiu Contas a Receber (FOI RENEGICIADO) pela Operação Documento : " & dvDocumentos.Rows(i).Cells("Doc").Value.ToString & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            _log.Log(_pathApp & "\LOG\", msgLog, cabecalho)
                            _log = Nothing
                        End If
                    End If
                End If
            Next
            ' excluiu is reused to hold the result of writing the renegotiated receivables. The
            ' grid is refreshed only when that write reports success.
            excluiu = GravaAReceber("RENEGOCIADO")
            If excluiu Then
                frmModalGlobal = New MetroMessageBox("Tudo parece bem !!!.", "Ótimo o processo de Renegociação foi concluído com êxito !!!.", 0)
                frmModalGlobal.ShowDialog()
                Relaciona(False, Nothing, "")
            End If

        Else
            frmModalGlobal = New MetroMessageBox("Não aconteceu NADA.", "Não existem dados para prosseguir com esta Renegociação.", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Needs the Permis02 flag. After confirmation, the user is asked for a name and warned about
    ''' possible duplicates. The person is then created and logged, and the search form opens.
    ''' </summary>
    Private Sub btnCadastroRapido_Click(sender As System.Object, e As System.EventArgs) Handles btnCadastroRapido.Click
        If CBool(permissaoUsuario.Rows(0)("Permis02")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Dim escolha As System.Windows.Forms.DialogResult
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Fazer este Cadastro Rápido ?", 5)
        frmModalGlobal.ShowDialog()
        escolha = frmModalGlobal.DialogResult
        If escolha = Windows.Forms.DialogResult.No Then
            Me.Select()
            Exit Sub
        End If
        Try
            Dim nome As String
            Dim contagem As Integer = 0
            ' Each blank answer increments contagem. The sixth blank answer makes it 6, which
            ' exceeds 5, and the handler exits without registering anyone.
            Do
                nome = ""
                Dim inputNome As Form
                inputNome = New MetroImputBox("Informe o nome da Pessoa  ", " para novo Cadastro.", "", "")
                inputNome.ShowDialog()
                If inputNome.Text.Trim <> "" Then
                    nome = inputNome.Text.Trim
                End If


                If nome.Trim <> "" Then
                    Exit Do
                End If

                contagem = contagem + 1
                If contagem > 5 Then
                    Exit Sub
                End If

            Loop

            ' The duplicate check searches by the typed name passed as the second argument. Only
            ' when that finds a match does it search again with the name as the third argument, so
            ' a miss on the first search skips the second.
            DadosPessoa(0, nome, "")
            If dtPessoa.Rows.Count > 0 Then
                ' The match is shown as its CClifor code passed through ZeroFill with width 5,
                ' then NClifor and Fant. Answering No cancels the registration.
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Encontramos um cadastro que se parece com o que está prestes a incluir com os seguintes dados..: " + vbNewLine + "" & ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim & " " & dtPessoa.Rows(0).Item("Fant").ToString.Trim & vbNewLine & _
                                                     " Deseja mesmo continuar.?", 5)
                frmModalGlobal.ShowDialog()
                escolha = frmModalGlobal.DialogResult
                If escolha = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                DadosPessoa(0, "", nome)
                If dtPessoa.Rows.Count > 0 Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Encontramos um cadastro que se parece com o que está prestes a incluir com os seguintes dados..: " + vbNewLine + "" & ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim & " " & dtPessoa.Rows(0).Item("Fant").ToString.Trim & vbNewLine & _
                                                         " Deseja mesmo continuar.?", 5)
                    frmModalGlobal.ShowDialog()
                    escolha = frmModalGlobal.DialogResult
                    If escolha = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                Else
                End If

            Else
            End If

            ' retorno is read after CadastrarPessoa. Only when it is True is the inclusion logged,
            ' the message shown and the person search opened, so the user can pick the new record.
            CadastrarPessoa(nome)
            If retorno Then
                _log = New KeyLog
                Dim cabecalho As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True)
                msgLog = "Incluiu nova pessoa " & nome & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, cabecalho)
                _log = Nothing
                GC.Collect()
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos o cadastro rápido." & vbNewLine & "Agora é hora de você prosseguir com seu lançamento." & vbNewLine & "Digite o nome da pessoa que você acabou de cadastrar e prossiga  !!!", 0)
                frmModalGlobal.ShowDialog()
                ChamaFormPesquisaPessoa()
            End If
        Catch ex As Exception
            ' Any exception in the lookup, registration or logging ends in this message without
            ' rethrowing.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 2)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try
    End Sub

#End Region

#Region " ABRE UMA CALCULADORA DA MICROSOFT VINDA DO WINDOWS "

    ''' <summary>
    ''' The two mouse handlers swap the calculator icon between a red image on leave and a green one
    ''' on hover.
    ''' </summary>
    Private Sub picCalc1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles picCalc1.MouseLeave
        picCalc1.Image = My.Resources.calculadora128Vermelho
    End Sub

    Private Sub picCalc1_MouseHover(sender As System.Object, e As System.EventArgs) Handles picCalc1.MouseHover
        picCalc1.Image = My.Resources.calculadora128Verde
    End Sub

    Private Sub picCalc1_Click(sender As System.Object, e As System.EventArgs) Handles picCalc1.Click
        Dim AppPath As String = "calc.exe"
        ' Shell starts calc.exe from the system path in a minimized window that receives focus. It
        ' does not wait for the calculator to close.
        Shell(AppPath, AppWinStyle.MinimizedFocus)
    End Sub

#End Region

#Region " BOTÃO DE FLUXO "

    ''' <summary>
    ''' The two mouse handlers swap the flow icon between a blue image on leave and a red one on
    ''' hover.
    ''' </summary>
    Private Sub picFluxo_MouseLeave(sender As System.Object, e As System.EventArgs) Handles picFluxo.MouseLeave
        picFluxo.Image = My.Resources.fluxxoAzul32
    End Sub

    Private Sub picFluxo_MouseHover(sender As System.Object, e As System.EventArgs) Handles picFluxo.MouseHover
        picFluxo.Image = My.Resources.fluxoVermelho32
    End Sub

    Private Sub picFluxo_Click(sender As System.Object, e As System.EventArgs) Handles picFluxo.Click
        ' The wait notice covers building the form. Show is modeless, so the notice closes as soon
        ' as the cash-flow form appears.
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim oFormXML As frmFluxoFinanceiro = New frmFluxoFinanceiro
        ' The company data goes to frmFluxoFinanceiro itself, while the executable, configuration,
        ' paths, permissions, user, company and connection go to the new instance before it is
        ' shown.
        frmFluxoFinanceiro.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormXML.executavelUninfe = Me.executavelUninfe
        oFormXML.dtConfigGeral = Me.dtConfigGeral
        oFormXML._pathApp = Me._pathApp
        oFormXML.permissaoUsuario = Me.permissaoUsuario
        oFormXML.usuario = usuario
        oFormXML.DadosEmpresaLogada = Me.DadosEmpresaLogada
        oFormXML.LinhaConexao = Me.LinhaConexao
        oFormXML.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        oFormXML.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        oFormXML.Show()
        Wait.BLL.Wait.Close()
    End Sub

#End Region

End Class
