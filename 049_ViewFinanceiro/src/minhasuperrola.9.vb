' Runs a payables screen: clearing the entry fields, opening frmRecebimento to build installments
' for one document, renegotiating the titles ticked in the dvDocumentos grid, and preparing a
' payables report. oFormParcelas holds the frmRecebimento instance. dtParcelarOperacao carries the
' installment table into or out of that form. dtSacado holds the person data. The grid is read row
' by row and stops at the first row with a blank ID. Renegotiation runs in a fixed order: one
' supplier check, two confirmations, the installment dialog, deletion of each selected title, then
' GravaAPagar("RENEGOCIADO") and Relaciona to reload.
Imports Key.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.LOG
Imports Solar.Form.Base
Imports Transitions
Imports Financeiro.BLL

Partial Public Class minhasuperrola
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Tag values of these buttons act as mode flags. btnLimpar_Click sets all three to "nao",
    ''' btnDatas_Click reads btnEditar.Tag to pick how frmRecebimento opens, and Button2_Click
    ''' resets btnExcluir.Tag on cancel.
    ''' </summary>
    Private Property btnEditar As System.Windows.Forms.Button
    Private Property btnNovo As System.Windows.Forms.Button
    Private Property btnExcluir As System.Windows.Forms.Button

    ''' <summary>
    ''' Opens a fresh installment dialog seeded with this screen's value, document number and
    ''' movement date. When the dialog reports data, its grid is kept in dtParcelarOperacao. Nothing
    ''' happens while the document field is blank.
    ''' </summary>
    Private Sub btnDatas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatas.Click
        If txtDocumento.Text.Trim = "" Then
            Exit Sub
        End If
        ' The empty Catch absorbs the NullReferenceException raised when oFormParcelas is still
        ' Nothing, so the first click works the same as later ones.
        Try
            oFormParcelas.Dispose()
            oFormParcelas = Nothing
        Catch ex As Exception

        End Try
        GC.Collect()

        oFormParcelas = New frmRecebimento
        oFormParcelas.usuario = usuario
        ' The total goes over as text with two decimal places, formatted by FormatNumber in the
        ' current culture.
        oFormParcelas.txtTotal.Text = FormatNumber(CStr(isNumero(txtValor.Text.Trim)), 2)
        oFormParcelas.oDtPessoa = dtSacado

        oFormParcelas.dtConfigGeral = dtConfigGeral
        oFormParcelas.txtDoc.Text = txtDocumento.Text.Trim
        oFormParcelas.mskDEmis.Text = FormatDateTime(dtMov.Value, DateFormat.ShortDate)

        frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormParcelas.dtConfigGeral = dtConfigGeral
        oFormParcelas._pathApp = _pathApp
        oFormParcelas.executavelUninfe = executavelUninfe
        oFormParcelas.permissaoUsuario = permissaoUsuario
        oFormParcelas.DadosEmpresaLogada = DadosEmpresaLogada
        oFormParcelas.LinhaConexao = LinhaConexao
        oFormParcelas.ShowInTaskbar = True
        ' A "nao" Tag, as left by btnLimpar_Click, opens the dialog with temDados and
        ' toPesquisando both False. Any other Tag opens it with both True.
        If btnEditar.Tag Is "nao" Then
            oFormParcelas.toPesquisando = False
            oFormParcelas.temDados = False
        Else
            oFormParcelas.temDados = True
            oFormParcelas.toPesquisando = True
        End If
        oFormParcelas.ShowDialog()

        ' temDados is read again after the modal dialog closes, so the dialog decides whether its
        ' grid replaces dtParcelarOperacao. Only the last of the three assignments below lasts.
        If oFormParcelas.temDados Then
            'para parcelar a opera
            dtParcelarOperacao = Nothing
            dtParcelarOperacao = New DataTable
            dtParcelarOperacao = oFormParcelas.dgParcelas.GetDataTableFromDataGridView
        End If

    End Sub

    ''' <summary>
    ''' Returns the screen to its initial state: every field emptied, the three button Tags back to
    ''' "nao", only btnNovo enabled, the input panel disabled, and any open installment form
    ''' disposed before Relaciona reloads.
    ''' </summary>
    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        lblID.Text = ""
        btnExcluir.Tag = "nao"
        btnEditar.Tag = "nao"
        btnNovo.Text = "&Novo"
        btnNovo.Tag = "nao"
        txtCClifor.Text = ""
        txtCConta.Text = ""
        txtValor.Text = ""
        txtObs.Text = ""
        dtVenc.Value = Date.Now
        txtDocumento.Text = ""
        cboTipo2.SelectedIndex = 5
        SolarPanel4.Enabled = False
        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnExcluir.Enabled = False
        ' FormatDateTime with ShortDate leaves only the date part, so dtMov holds today with no
        ' time of day.
        dtMov.Value = FormatDateTime(Now, DateFormat.ShortDate)
        Try
            oFormParcelas.Dispose()
            oFormParcelas = Nothing
        Catch ex As Exception

        End Try
        GC.Collect()
        ' Relaciona runs last, after every field and flag above has been reset.
        Relaciona()
    End Sub

    Private Sub txtDocumento_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDocumento.Enter
        ' Entering the document field runs the Button5 click handler, passing Nothing for both
        ' sender and event args.
        Call Button5_Click(Nothing, Nothing)
    End Sub

    Private Sub txtValor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor.Leave
        ' Focus stays on the value field while isNumero gives zero or less for its text, so a
        ' blank or non-positive amount cannot be left behind.
        If isNumero(txtValor.Text) <= 0 Then
            txtValor.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the ticked titles with a new set of installments. It checks the permission and the
    ''' single-supplier rule, asks two questions, runs frmRecebimento in renegotiation mode, deletes
    ''' each selected title, then writes the new ones with GravaAPagar.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The permission is the Permis03 column of the first row of permissaoUsuario. When it is
        ' False, the handler ends before anything is read from the grid.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.",
                        "Usuário sem níveis de permissões para completar a autenticação !!!",
                        6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If
        'verificar se selecionei somente um fornecedor
        Dim sairProcedimentoSelecionarPessoas As Boolean = True
        ' Each ticked row is compared with every ticked row by CCLifor, so mixed suppliers are
        ' caught whatever their order. Meeting a row with a blank ID ends the whole handler, not
        ' just the loop.
        For iAP As Integer = 0 To dvDocumentos.Rows.Count - 1
            If dvDocumentos.Rows(iAP).Cells("ID").Value.ToString.Trim = "" Then
                Exit Sub
            ElseIf CBool(dvDocumentos.Rows(iAP).Cells("Selecionar").Value) = True Then
                Dim cClin As Integer = dvDocumentos.Rows(iAP).Cells("CCLifor").Value
                For iO As Integer = 0 To dvDocumentos.Rows.Count - 1
                    If dvDocumentos.Rows(iO).Cells("ID").Value.ToString.Trim = "" Then
                        Exit Sub
                    ElseIf CBool(dvDocumentos.Rows(iO).Cells("Selecionar").Value) = True Then
                        Dim cClinAnterior1 As Integer = dvDocumentos.Rows(iO).Cells("CCLifor").Value
                        If cClinAnterior1 = cClin Then
                            'DOU OK POSSO CONTINUAR
                        Else
                            'Existe um FORNECEDOR diferente vai dar problema.
                            'Marcado outro FORNECEDOR diferente. 
                            sairProcedimentoSelecionarPessoas = False
                            ' GoTo leaves both loops at once on the first mismatch, with the flag
                            ' already set to False.
                            GoTo sair
                        End If
                    End If
                Next
            End If
        Next
sair:
        ' On a mismatch, every tick is cleared up to the first row whose ID is not a positive
        ' number, and the handler stops. For example, ticked rows with CCLifor 10, 10 and 12
        ' produce the warning and all three are unticked.
        If sairProcedimentoSelecionarPessoas = False Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não será possível prosseguir.",
                    "Você só pode renegociar UM cliente por vez. !!!",
                    6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            'Todas as contas selecionada tem que ser do mesmo fornecedor.
            For iI As Integer = 0 To dvDocumentos.RowCount - 1
                If Val(dvDocumentos.Rows(iI).Cells("ID").Value) > 0 Then
                    If CBool(dvDocumentos.Rows(iI).Cells("Selecionar").Value) = True Then
                        dvDocumentos.Rows(iI).Cells("Selecionar").Value = False
                    End If
                Else
                    Exit For
                End If
            Next
            Exit Sub
        End If

        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?",
                            "Deseja REALMENTE Renegociar o(s) lançamento(s) selecionado(s) ?",
                            5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()

        ' Only an explicit No cancels. Any other result of the confirmation continues to the next
        ' question.
        Select Case frmModalGlobal.DialogResult
            Case System.Windows.Forms.DialogResult.No                 'Cancel
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
            Case Else
        End Select

        'primeiro pergunta se quer manter os mesmos números e parcelas para os itens selecionados
        Dim manter As Boolean = False

        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?",
                                                            "Quer manter os mesmos números e parcelas dos itens selecionados ?",
                                                            5, 0,
                                                            "Quero trocar.",
                                                            "Quero Manter.",
                                                            False, False, "")
        frmModalGlobal.ShowDialog()

        ' manter is True only for DialogResult.Yes. It decides whether the current document and
        ' installment numbers are handed to the dialog below.
        Select Case frmModalGlobal.DialogResult
            Case System.Windows.Forms.DialogResult.Yes
                manter = True
            Case Else
        End Select

        '-----------------------------------------------
        'REABRINDO O FORMULÁRIO DE FECHAMENTO
        'simulando a abertura do formulário para chamar a negociação
        oFormParcelas = New frmRecebimento
        oFormParcelas.usuario = usuario
        ' Unlike btnDatas_Click, the total comes from txtBaixar and the emission date is today.
        ' The three flags below open the dialog empty and in renegotiation mode.
        oFormParcelas.txtTotal.Text = FormatNumber(CStr(isNumero(txtBaixar.Text.Trim)), 2)
        oFormParcelas.oDtPessoa = dtSacado
        oFormParcelas.dtConfigGeral = dtConfigGeral
        oFormParcelas.txtDoc.Text = txtDocumento.Text.Trim
        oFormParcelas.mskDEmis.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)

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
        If manter = True Then
            oFormParcelas.manter = True
            ' With manter set, the dialog gets a prebuilt table with one row per ticked title, in
            ' grid order. txtNParc is set to the number of those rows.
            Dim dtparcelar As New DataTable
            dtparcelar.Columns.Add("Documento", GetType(String))
            dtparcelar.Columns.Add("Parcela", GetType(String))
            dtparcelar.Columns.Add("Dias", GetType(String))
            dtparcelar.Columns.Add("Vencimento", GetType(Date))
            dtparcelar.Columns.Add("Valor", GetType(Double))
            dtParcelarOperacao = dtparcelar
            Dim rvencimento As DataRow
            For iAP As Integer = 0 To dvDocumentos.Rows.Count - 1
                If dvDocumentos.Rows(iAP).Cells("ID").Value.ToString.Trim = "" Then
                    Exit Sub
                ElseIf CBool(dvDocumentos.Rows(iAP).Cells("Selecionar").Value) = True Then
                    rvencimento = dtParcelarOperacao.NewRow
                    ' Doc must contain a hyphen, because part 1 is read without a check. For
                    ' example, "1234-2" gives Documento "1234" and Parcela "2", while a Doc with
                    ' no hyphen throws an IndexOutOfRangeException.
                    Dim texto() As String = dvDocumentos.Rows(iAP).Cells("Doc").Value.ToString.Trim.Split("-"c)
                    rvencimento.Item("Documento") = texto(0)
                    rvencimento.Item("Parcela") = texto(1)
                    ' Dias counts the days from emission to due date, not the days overdue. A
                    ' title due 30 days after it was issued gets "30".
                    Dim atraso As String = DateDiff("d", dvDocumentos.Rows(iAP).Cells("DEmis").Value, dvDocumentos.Rows(iAP).Cells("DVenc").Value)
                    rvencimento.Item("Dias") = atraso
                    rvencimento.Item("Vencimento") = dvDocumentos.Rows(iAP).Cells("DVenc").Value
                    ' The remaining balance (Saldo), not the original value, becomes the
                    ' installment amount, so earlier partial payments are not renegotiated again.
                    rvencimento.Item("Valor") = dvDocumentos.Rows(iAP).Cells("Saldo").Value
                    dtParcelarOperacao.Rows.Add(rvencimento)
                End If
            Next
            oFormParcelas.manter = True
            oFormParcelas.dtParcelas = dtParcelarOperacao
            oFormParcelas.txtNParc.Text = dtParcelarOperacao.Rows.Count
        End If
        oFormParcelas.ShowDialog()

        ' temDados, set inside the dialog, is the only go-ahead. Without it, no title is deleted
        ' and a message is shown instead.
        If oFormParcelas.temDados Then
            _ExcluirAPagar = New ExcluirAPagarBo
            Dim excluiu As Boolean = False
            'para cada doc selecionado
            For iAP As Integer = 0 To dvDocumentos.Rows.Count - 1
                ' Deletion runs over the same ticked rows as the checks above, one ExcluirAPagarBo
                ' call per ID. A failed delete shows an error and moves on to the next row, and
                ' only successful deletes are logged.
                If dvDocumentos.Rows(iAP).Cells("ID").Value.ToString.Trim = "" Then
                    Exit Sub
                ElseIf CBool(dvDocumentos.Rows(iAP).Cells("Selecionar").Value) = True Then
                    _Apagar = New Apagar()
                    _Apagar.ID = dvDocumentos.Rows(iAP).Cells("ID").Value
                    _ExcluirAPagar._APagar = _Apagar

                    excluiu = _ExcluirAPagar.ExcluirAPagar()
                    If excluiu = False Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                                "Não conseguimos excluir o registro selecionado.",
                                2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    Else
                        _log = New KeyLog
                        ' The user code, name and short date joined by hyphens form the third
                        ' argument of the log call. PreparaStringNFe is applied to the date string
                        ' first.
                        Dim usuarioLogado As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                        ' Log line fields are separated by "|": the document, the user code and
                        ' name, the Windows account name, and the full date and time.
                        msgLog = "Excluiu Contas a Pagar (FOI RENEGICIADO) pela " &
                                    "Operação Documento : " & dvDocumentos.Rows(iAP).Cells("Doc").Value.ToString & "|" &
                                    "" & usuario.CUsuario & "-" & usuario.NUsuario & "|" &
                                    "" & Environment.UserName & "|" &
                                    FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\",
                                 msgLog,
                                 usuarioLogado)
                        _log = Nothing
                    End If
                End If
            Next
            'aqui eu tenho que pegar todas as contas e regerar e gravar no banco com os novos parametros
            excluiu = GravaAPagar("RENEGOCIADO")
            ' The result of GravaAPagar reuses the excluiu variable. The grid is reloaded by
            ' Relaciona only when that save returns True, and the deletes above have already run
            ' by then.
            If excluiu = True Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem !!!.",
              "Ótimo o processo de Renegociação foi concluído com êxito !!!.",
              0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

                Relaciona()

            End If

        Else
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não aconteceu NADA.",
                                        "Não existem dados para prosseguir com esta Renegociação.",
                                        6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End If

        '-----------------------------------------------
    End Sub
    Private Sub txtCClifor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCClifor.TextChanged

    End Sub

    ''' <summary>
    ''' Builds two report tables from the grid: one company row and one row per title up to the
    ''' first blank ID. It then passes them in a DataSet to the report parameter form, which is
    ''' opened without blocking this screen.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If dvDocumentos.Rows.Count > 0 Then
            dtEmpresa = New RPT.Financeiro.Apagar_1.dsDadosFinAp1.dtEmpresaDataTable
            dtAPagar_1 = New RPT.Financeiro.Apagar_1.dsDadosFinAp1.dtPagar_1DataTable
            Dim ds As New DataSet
            '------------------------------------------------------------------------------------------
            '1-) COLOCO OS DADOS DA EMPRESA
            'joga os dados da empresa selecionada no DataTable Empresa
            Dim dLinhaEmpresa As DataRow
            dLinhaEmpresa = dtEmpresa.NewRow
            dLinhaEmpresa("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            dLinhaEmpresa("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            dLinhaEmpresa("End") = DadosEmpresaLogada.End.ToString.Trim
            dLinhaEmpresa("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            dLinhaEmpresa("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            dLinhaEmpresa("UF") = DadosEmpresaLogada.UF.ToString.Trim
            dLinhaEmpresa("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            dLinhaEmpresa("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            dLinhaEmpresa("Email") = DadosEmpresaLogada.email.ToString.Trim
            'baseado nas funçoes da nota fiscal.
            If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                ' CGC is formatted as a CNPJ when ValidaCNPJ accepts its stripped value. Otherwise
                ' it is formatted as a CPF, so the same column serves both document types.
                dLinhaEmpresa("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                dLinhaEmpresa("CGC") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            dLinhaEmpresa("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtEmpresa.Rows.Add(dLinhaEmpresa)
            dtEmpresa.AcceptChanges()
            '-------------------------------------
            '2-) COLOCO OS DADOS DA PESSOA
            ' Preciso capturar os dados do cliente do sistema key_clifor
            Wait.BLL.Wait.Show("Aguarde..." + Chr(13) + Chr(10) + "Preparando dados para Impressão.")
            ' DadosDoSacaco(0) loads dtSacado before the view is built. Each title then filters
            ' that view by its own CClifor to pick the person printed on its row.
            DadosDoSacaco(0)
            Dim dvSacado As DataView = ConvertDataTableParaDataView(dtSacado)
            '-----------------------------------------------------------------------------------------------------
            ' JUROS
            For iAP As Integer = 0 To dvDocumentos.Rows.Count - 1
                If dvDocumentos.Rows(iAP).Cells("ID").Value.ToString.Trim = "" Then
                    Exit For
                Else

                    Dim atrasoEmDias As Integer = 0
                    ' Atraso counts the days from the due date to today. It is positive for
                    ' overdue titles and negative for titles not yet due; DateValue drops the time
                    ' so only whole days count.
                    atrasoEmDias = DateDiff("d", DateValue(dvDocumentos.Rows(iAP).Cells("DVenc").Value), DateValue(Date.Now))
                    Dim vValor As Double = dvDocumentos.Rows(iAP).Cells("Saldo").Value.ToString
                    Dim bValor As Double = dvDocumentos.Rows(iAP).Cells("Valor").Value.ToString
                    Dim pagoParcialmente As Double = 0
                    ' Pago is the absolute difference between Valor and Saldo, rounded to two
                    ' places. For example, Valor 100 and Saldo 40 give Pago 60, and the same
                    ' figures swapped also give 60.
                    If bValor > vValor Then
                        pagoParcialmente = FormatNumber(bValor - vValor, 2)
                    Else
                        pagoParcialmente = FormatNumber(vValor - bValor, 2)
                    End If

                    ' juros and corrigido are never changed, so every row prints Juro and
                    ' Corrigido as 0.00.
                    Dim juros As Double = 0
                    Dim corrigido As Double = 0
                    dLinhaEmpresa = dtAPagar_1.NewRow()
                    filtro = "CClifor = " & dvDocumentos.Rows(iAP).Cells("CClifor").Value.ToString
                    dvSacado.RowFilter = filtro
                    ' dtSacado is replaced only when the filter finds a match. With no match,
                    ' Rows(0) below reads whatever table dtSacado held from the previous title, or
                    ' the full table on the first pass.
                    If dvSacado.Count > 0 Then dtSacado = dvSacado.ToTable
                    dLinhaEmpresa("CConta") = dvDocumentos.Rows(iAP).Cells("CConta").Value.ToString
                    dLinhaEmpresa("NCOnta") = dvDocumentos.Rows(iAP).Cells("NCOnta").Value.ToString
                    'aqui pega os dados do Cliente
                    dLinhaEmpresa("CClifor") = dvDocumentos.Rows(iAP).Cells("CClifor").Value.ToString
                    dLinhaEmpresa("NClifor") = dvDocumentos.Rows(iAP).Cells("NClifor").Value.ToString
                    dLinhaEmpresa("Fant") = dtSacado.Rows(0)("Fant").ToString
                    Dim cpj As String = ""
                    ' The CPF column is tried first. A missing column, caught here, or a blank CPF
                    ' falls back to CGC, so a person with either document shows one value in
                    ' CPFCNPJ.
                    Try
                        cpj = dtSacado.Rows(0)("CPF").ToString
                        If cpj.Trim = "" Then
                            cpj = dtSacado.Rows(0)("CGC").ToString
                        End If
                    Catch ex As Exception
                        cpj = dtSacado.Rows(0)("CGC").ToString
                    End Try
                    dLinhaEmpresa("CPFCNPJ") = cpj
                    dLinhaEmpresa("CCLifor") = dtSacado.Rows(0)("CCLifor").ToString
                    dLinhaEmpresa("End") = dtSacado.Rows(0)("End").ToString
                    dLinhaEmpresa("Bair") = dtSacado.Rows(0)("Bair").ToString
                    dLinhaEmpresa("Cid") = dtSacado.Rows(0)("Cid").ToString
                    dLinhaEmpresa("UF") = dtSacado.Rows(0)("UF").ToString
                    dLinhaEmpresa("Cep") = FormataCEP(dtSacado.Rows(0)("Cep").ToString)
                    dLinhaEmpresa("Obs") = dvDocumentos.Rows(iAP).Cells("Obs1").Value.ToString
                    dLinhaEmpresa("Valor") = FormatNumber(bValor, 2)
                    dLinhaEmpresa("Pago") = FormatNumber(pagoParcialmente, 2)
                    dLinhaEmpresa("Saldo") = FormatNumber(vValor, 2)
                    dLinhaEmpresa("Corrigido") = FormatNumber(corrigido, 2)
                    dLinhaEmpresa("DVenc") = FormatDateTime(dvDocumentos.Rows(iAP).Cells("DVenc").Value, DateFormat.ShortDate)
                    dLinhaEmpresa("DEmis") = FormatDateTime(dvDocumentos.Rows(iAP).Cells("DEmis").Value, DateFormat.ShortDate)
                    ' Alongside the formatted text DVenc, the due date is also stored as a real
                    ' Date.
                    dLinhaEmpresa("DATA_VENCIMENTO_SATANAS") = CDate(dvDocumentos.Rows(iAP).Cells("DVenc").Value)

                    dLinhaEmpresa("Atraso") = atrasoEmDias
                    dLinhaEmpresa("Juro") = FormatNumber(juros, 2)
                    dLinhaEmpresa("Doc") = dvDocumentos.Rows(iAP).Cells("Doc").Value.ToString

                    dLinhaEmpresa("NNumero") = dvDocumentos.Rows(iAP).Cells("Origem2").Value.ToString
                    dLinhaEmpresa("fone1") = dtSacado.Rows(0)("Fone1").ToString & " - " & dtSacado.Rows(0)("Fone2").ToString

                    dtAPagar_1.Rows.Add(dLinhaEmpresa)
                    dtAPagar_1.AcceptChanges()
                End If
            Next

            ' The DataSet is rebuilt empty just before both tables are added. The first Wait
            ' window closes here and a second one covers the loading of the parameter form.
            ds = Nothing
            ds = New DataSet
            Wait.BLL.Wait.Close()

            Wait.BLL.Wait.Show("Aguarde..." + Chr(13) + Chr(10) + "Carregando Formulário de parâmetros.")

            '------------------------------------------------------------
            ' 2-) JOGO NO dataset
            ds.Tables.Add(dtAPagar_1)
            ds.Tables.Add(dtEmpresa)
            ds.AcceptChanges()
            '------------------------------------------------------------
            '3-) MOSTRO  O RELATÓRIO COM OS PARÂMETROS
            '------------------------------------------------------------                

            Dim frm As New RPT.Financeiro.Apagar_1.frmParametro
            frm.executavelUninfe = executavelUninfe
            frm._pathApp = _pathApp
            frm.usuario = usuario
            frm.DadosEmpresaLogada = DadosEmpresaLogada
            frm.LinhaConexao = LinhaConexao
            frm.dtConfigGeral = dtConfigGeral
            frm.ds = ds
            ' Both ends of the period pass through ShortDate formatting and CDate, which drops the
            ' time of day from the screen's date pickers.
            frm.dtfim = CDate(FormatDateTime(dtFim.Value, DateFormat.ShortDate))
            frm.dini = CDate(FormatDateTime(dtInicio.Value, DateFormat.ShortDate))
            frm.dtAPagar_1 = dtAPagar_1
            ' parametrosPelaTela is False and the ds, dtAPagar_1 and period are already filled.
            ' Show opens the form without blocking, so this handler returns while it stays open.
            frm.parametrosPelaTela = False

            Wait.BLL.Wait.Close()

            frm.Show()
        Else

            ' This branch closes the Wait window even though none was opened in it, then reports
            ' that the grid has nothing to print.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado",
                                "Não existem dados para sua impressão.",
                                6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End If

    End Sub
End Class
