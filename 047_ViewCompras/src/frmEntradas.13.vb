' Builds a purchase entry (Entrada) from the form and saves it as a new record or as an update.
' DetalhesEntrada reads the header fields, the freight, notes and installment child forms, the
' operation row in dtCOI and the GNRE guide list into a fresh _Entrada. AdicionarENTRADA and
' AlterarEntrada first validate the form, then call DetalhesEntrada, then run the business objects
' in a fixed order: header, products, then installments and payables when the entry goes to
' finance. Success between steps travels in the shared retorno field, so each step is checked
' right after its call, and a False stops the chain by throwing. The "sim"/"nao" tags on btnNovo
' and btnEditar decide which path runs.
Imports System.Data.SqlClient
Imports System.Net.Dns
Imports System.Drawing.Image


Imports ColorSpace
Imports System.Net.Mail

Imports Solar.Core
Imports Solar.Fiscal
Imports Solar.Form.Base


Imports NFe.Classes

Imports Cadastro.BLL
Imports Compras.BLL
Imports Financeiro.BLL
Imports Wait.BLL
Imports ImportarNFe.BLL
Imports EmailUnidanfe.BLL
Imports Vendas.BLL

Imports Extencoes_Solar.Solar.Extencao
Imports NFe.Classes.produtos

Imports Key.LOG
Imports Key.Entidades


Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

#Region "DetalhesEntrada"
    ''' <summary>
    ''' Always returns a newly created _Entrada. retorno is True only if every step finishes without
    ''' an exception. On an exception the error is logged and shown, and the partly filled object is
    ''' still returned, so callers must not treat the return value as proof of success.
    ''' </summary>
    Function DetalhesEntrada() As Entrada

        retorno = False

        _Entrada = New Entrada

        Try
            _Entrada.Doc = txtDoc.Text.Trim
            _Entrada.DEmis = dtEmis.Text.Trim
            _Entrada.CCliFor = dtPessoa.Rows(0).Item("CCLifor").ToString
            _Entrada.DMov = dtMov.Text.Trim

            ' Keeps reopening the operation search until dtCOI holds a row. Every later read of
            ' dtCOI.Rows(0) depends on that row existing.
            While dtCOI.Rows.Count = 0
                ChamaFormPesquisaCOI(False)
            End While

            ' Looks up a configuration row through the shared DataView. If no row matches, the
            ' cost centre falls back to 1.
            filtro = "CHAVE = 215"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                _Entrada.CCusto = dv.Item(0).Row.Item("Dados").ToString
            Else
                _Entrada.CCusto = 1
            End If

            _Entrada.Doc = txtDoc.Text.Trim
            ' CFOP is set only for a new entry. When editing, the property keeps whatever value a
            ' new Entrada starts with.
            If btnNovo.Tag Is "sim" Then
                _Entrada.CFOP = "9"
            End If

            _Entrada.Serie = txtSerie.Text.Trim
            ' The operation code is the numeric prefix of the combo text. For example, "00012 -
            ' Compra" gives Left(...,5) = "00012", and Val turns that into 12.
            _Entrada.CCOI = Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5))


            ' Freight details are filled in only when the freight form exists, has data and holds
            ' exactly one row. In every other case the four freight fields get the "SEM" marker.
            If Not oFormFrete Is Nothing Then

                If oFormFrete.temDados Then
                    If oFormFrete.dgEntradas.Rows.Count = 1 Then
                        _Entrada.CTrans = oFormFrete.dgEntradas.Rows(0).Cells("CTRANS").Value.ToString.Trim
                        _Entrada.VFrete = isNumero(txtvFreteT.Text.Trim)

                        _Entrada.FDoc = "OUTROS"
                        _Entrada.FDEmis = oFormFrete.dgEntradas.Rows(0).Cells("DEmis").Value.ToString.Trim
                        _Entrada.FDVenc = oFormFrete.dgEntradas.Rows(0).Cells("DEmis").Value.ToString.Trim
                        _Entrada.FVDoc = isNumero(txtvFreteT.Text.Trim)

                        _Entrada.FTipo = "OUTROS"

                        _Entrada.FForma = "OUTROS"

                        _Entrada.Placa = "AAA0000"

                        ' Saves the freight grid while the header is being built. This happens
                        ' before the grid rows receive the new origin further down.
                        oFormFrete.GravaFrfetes()
                    Else
                        _Entrada.FDoc = "SEM"
                        _Entrada.FTipo = "SEM"
                        _Entrada.FForma = "SEM"
                        _Entrada.Placa = "SEM"
                    End If

                Else
                    _Entrada.FDoc = "SEM"
                    _Entrada.FTipo = "SEM"
                    _Entrada.FForma = "SEM"
                    _Entrada.Placa = "SEM"
                End If
            Else
                _Entrada.FDoc = "SEM"
                _Entrada.FTipo = "SEM"
                _Entrada.FForma = "SEM"
                _Entrada.Placa = "SEM"
            End If

            _Entrada.NResp = usuario.NUsuario.Trim
            _Entrada.VDoc = isNumero(txtVTotal.Text.Trim)
            _Entrada.VProd = isNumero(txtTprod.Text.Trim)
            _Entrada.BICMS = isNumero(txtvBCT.Text.Trim)
            _Entrada.AICMS = 0

            _Entrada.VICMS = isNumero(txtvICMST.Text.Trim)
            _Entrada.AIPI = 0
            _Entrada.VIPI = isNumero(txtvIPIT.Text.Trim)
            _Entrada.AFrete = 0
            ' VFrete is assigned again here from the same textbox, so it holds the freight total
            ' on every path, not only on the single-freight path.
            _Entrada.VFrete = isNumero(txtvFreteT.Text.Trim)
            _Entrada.AOutro = 0
            _Entrada.VOutro = isNumero(txtvOutroT.Text.Trim)
            _Entrada.BStrib = isNumero(txtvBCSTT.Text.Trim)

            _Entrada.VStrib = isNumero(txtvICMSSTT.Text.Trim)
            _Entrada.ADesc = 0
            _Entrada.VDesc = isNumero(txtvDescT.Text.Trim)

            ' OBS ends up as an empty string unless the notes form exists, reports data and
            ' contains non-blank text.
            If Not oFormOBS Is Nothing Then
                If oFormOBS.temDados Then
                    If Not oFormOBS.txtObsDiversas.Text.Trim = "" Then
                        _Entrada.OBS = oFormOBS.txtObsDiversas.Text.Trim
                    Else
                        _Entrada.OBS = ""
                    End If
                Else
                    _Entrada.OBS = ""
                End If
            Else
                _Entrada.OBS = ""
            End If

            _Entrada.Fim = True

            Dim sOrigem As String
            sOrigem = ""

            ' A new entry gets the next origin number from the business object. Any failure there
            ' is swallowed, which leaves sOrigem as "". An edit keeps the loaded idEntrada
            ' instead.
            If btnNovo.Tag Is "sim" Then
                Try
                    _ObtemUltimaOrigemEntradaBo = New ObtemUltimaOrigemEntradaBo

                    sOrigem = _ObtemUltimaOrigemEntradaBo.ObtemUltimaOrigemEntrada()

                Catch ex As Exception
                Finally
                    _ObtemUltimaOrigemEntradaBo = Nothing
                    GC.Collect()
                End Try
                _Entrada.Origem = sOrigem

                '############################################################### grava Conhecimento de Transporte com o mesmo numero de ORIGEM
                If Not oFormFrete Is Nothing Then

                    If oFormFrete.temDados Then
                        ' Stamps each freight row with the new origin so the transport documents
                        ' link to this entry. The loop stops at the first row whose CONH cell is
                        ' empty, which skips the grid's trailing blank row.
                        For i As Integer = 0 To oFormFrete.dgEntradas.RowCount - 1
                            If oFormFrete.dgEntradas.Rows(i).Cells("CONH").Value Is Nothing Then
                                Exit For
                            End If
                            oFormFrete.dgEntradas.Rows(i).Cells("Entrada").Value = _Entrada.Origem
                        Next
                    End If
                End If
                '############################################################### grava Conhecimento de Transporte com o mesmo numero de ORIGEM

            Else
                _Entrada.ID = idEntrada
            End If

            ' origemEntrada is "" on the edit path, because sOrigem is set only for new entries.
            origemEntrada = sOrigem
            '################ INCLUIR NO PPE
            If Val(dtCOI.Rows(0).Item("CContaD1").ToString) > 0 Then
                If CBool(dtCOI.Rows(0).Item("Apagar")) OrElse CBool(dtCOI.Rows(0).Item("AVista")) Then
                    _Entrada.Contas = True
                Else
                    _Entrada.Contas = False
                End If
            Else
                _Entrada.Contas = False
            End If

            _Entrada.TPgto = "AP" 'SAÍDA DE PRODUTO para lançar no PPE

            ' Payment type starts as "AP". When the installment form has data, a single row with 0
            ' days and type "Dinheiro" makes it "AV", while several rows or any other single row
            ' keep "AP".
            If Not oFormParcelas Is Nothing Then
                If oFormParcelas.temDados Then
                    If oFormParcelas.temDados = False Then
                        If CBool(dtCOI.Rows(0).Item("Apagar")) Then
                            _Entrada.TPgto = "AP"
                        ElseIf CBool(dtCOI.Rows(0).Item("AVista")) Then
                            _Entrada.TPgto = "AV"
                        Else
                            _Entrada.TPgto = "NT"
                        End If

                    Else
                        If oFormParcelas.dgParcelas.Rows.Count > 0 Then

                            If oFormParcelas.dgParcelas.Rows.Count = 1 Then
                                If Val(oFormParcelas.dgParcelas.Rows(0).Cells("Dias").Value.ToString) = 0 AndAlso oFormParcelas.dgParcelas.Rows(0).Cells("Tipo").Value.ToString = "Dinheiro" Then
                                    _Entrada.TPgto = "AV"
                                Else
                                    _Entrada.TPgto = "AP"
                                End If
                            Else
                                _Entrada.TPgto = "AP"
                            End If

                        End If


                    End If

                End If

            End If

            ' Finance overrides the choice above. If the entry is not flagged for finance, or the
            ' finance box is unchecked, the type becomes "NT". For example, a single cash
            ' installment with chkFinanceiro unchecked ends as "NT", not "AV".
            If _Entrada.Contas = False OrElse chkFinanceiro.Checked = False Then
                _Entrada.TPgto = "NT"
            End If
            'PARTE FISCAL
            _Entrada.Status = "NORMAL"
            ' These checks run in order, and a later true flag overwrites an earlier one. An
            ' operation marked both Devol and Transf ends as "EN_TRANSF".
            If CBool(dtCOI.Rows(0).Item("Diverso")) Then
                _Entrada.Status = "EN_DIV" 'ENTRADA DIVERSAS
            End If

            If CBool(dtCOI.Rows(0).Item("Devol")) Then
                _Entrada.Status = "EN_DEVOL" 'ENTRADA DEVOLUÇÃO
            End If

            If CBool(dtCOI.Rows(0).Item("Transf")) Then
                _Entrada.Status = "EN_TRANSF" 'ENTRADA TRANSFERENCIA
            End If

            _Entrada.ORIGEM1 = ""
            _Entrada.Plano = "160" 'Compra de Mercadoria (Custo Produto Vendido)
            _Entrada.Desab = False
            _Entrada.Conferido = 0

            _Entrada.DAR = sCaminProt

            ' GNRE data is recorded only when at least one guide is listed. Base and value use the
            ' ST totals when those are above zero, and otherwise fall back to txtvICMSSTT2.
            If txtGuiaGNRE.Items.Count > 0 Then
                _Entrada.BCDar = If((isNumero(txtvBCSTT.Text.Trim) > 0), isNumero(txtvBCSTT.Text.Trim), isNumero(txtvICMSSTT2.Text.Trim))
                _Entrada.VDar = If((isNumero(txtvICMSSTT.Text.Trim) > 0), isNumero(txtvICMSSTT.Text.Trim), isNumero(txtvICMSSTT2.Text.Trim))
                _Entrada.COD_DA = cbtTpGNRE.Text.Trim
                _Entrada.UF_DA = cboUFGNRE.Text.Trim

                ' Joins the non-blank guides with "|" and then removes the trailing separator. For
                ' example, "123", "", "456" builds "123|456|", which becomes "123|456".
                For Each oGuia As String In txtGuiaGNRE.Items
                    If Not oGuia.Trim = "" Then
                        _Entrada.NUM_DA += oGuia + "|"
                    End If
                Next
                If ExtencaoSolar.Right(_Entrada.NUM_DA.Trim, 1) = "|" Then
                    Dim x As Integer = _Entrada.NUM_DA.Trim.Length - 1
                    _Entrada.NUM_DA = ExtencaoSolar.Left(_Entrada.NUM_DA, x)
                End If

                _Entrada.COD_AUT = ""
                _Entrada.DT_VCTO = FormatDateTime(dtVenciGNRE.Value, DateFormat.ShortDate)
                _Entrada.DT_PGTO = FormatDateTime(dtPagGNRE.Value, DateFormat.ShortDate)

            Else
                _Entrada.BCDar = 0
                _Entrada.VDar = 0
                _Entrada.COD_DA = ""
                _Entrada.UF_DA = ""
                _Entrada.NUM_DA = ""
                _Entrada.COD_AUT = ""
                _Entrada.DT_VCTO = Nothing
                _Entrada.DT_PGTO = Nothing
            End If

            _Entrada.TDarOrig = 0
            _Entrada.Quitou = 0
            _Entrada.Pend = 0
            ' The document model is the first two characters of cboTipo. Models 55 and 57 are
            ' electronic documents and need a 44-character access key.
            _Entrada.TipoNF = ExtencaoSolar.Left(cboTipo.Text.Trim, 2)
            If Val(_Entrada.TipoNF) = 57 Or Val(_Entrada.TipoNF) = 55 Then
                ' A 44-character key typed in txtChaveEditar takes priority. If there is none, the
                ' user is asked for the key, and a non-blank answer is copied back into the
                ' textbox.
                If txtChaveEditar.Text.Trim.Length = 44 Then
                    sChaveNfe = txtChaveEditar.Text.Trim
                End If
                If LTrim(RTrim(sChaveNfe.Trim)).Length <> 44 And Not txtChaveEditar.Text.Trim.Length = 44 Then
                    frmModalGlobalImput = New MetroImputBox("Informe a ", " CHAVE DO DOCUMENTO FISCAL.", "", "")
                    frmModalGlobalImput.ShowDialog()
                    If Not frmModalGlobalImput.Text.Trim = "" Then
                        sChaveNfe = frmModalGlobalImput.Text.Trim
                        txtChaveEditar.Text = sChaveNfe.Trim
                    End If
                End If
                ' A key is stored only if it has exactly 44 characters after trimming. Otherwise
                ' CHVNFE is "", and the user is warned but the entry still proceeds.
                _Entrada.CHVNFE = If(Not LTrim(RTrim(sChaveNfe.Trim)).Length = 44, "", LTrim(RTrim(sChaveNfe.Trim)))

                If Not _Entrada.CHVNFE.Length = 44 Then
                    frmModalGlobal = New MetroMessageBox("Isto pode causar problemas.", "Oi... Só pra avisar..." + vbNewLine + "Um documento Fiscal Eletrônico tem que ter uma chave de acesso de 44 caracteres e seu documento não possui ela, o que pode levar seu SPED FISCAL ou COntribuições (caso o faça) apresentar erros de inconsistência", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            Else
                _Entrada.CHVNFE = ""
            End If

            _Entrada.CCFOPP = ""
            _Entrada.CSTTP = ""

            retorno = True
        Catch ex As Exception

            ' Writes the message, stack trace, application user, Windows user and timestamp to the
            ' LOG folder under _pathApp before showing the error.
            _log = New KeyLog
            Dim origemLog As String = "Erros View.COMPRAS"
            msgLog = "Erro Origem DetalhesDaVeda" + vbNewLine + ex.Message + vbNewLine + ex.StackTrace + "|" & usuario.CUsuario & "-" + usuario.NUsuario + "|" + Environment.UserName & "|" + FormatDateTime(DateTime.Now(), DateFormat.GeneralDate)
            _log.Log(_pathApp + "\LOG\", msgLog, origemLog)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try
        Return _Entrada


    End Function
#End Region

#Region "Adicionar Entrada"
    ''' <summary>
    ''' Saves a new entry. It refuses a document number/series that already exists, validates the
    ''' form, builds the header and then saves the header, products, installments and payables in
    ''' that order. Returns retorno.
    ''' </summary>
    Function AdicionarENTRADA() As Boolean
        ' Looks for an existing entry with the same document and series. If dtEntradas gets any
        ' row, the user sees the first match's movement date, the form is cleared and False is
        ' returned before anything is written.
        CarregarEntradas(0, True, txtDoc.Text.Trim, txtSerie.Text.Trim, 0, False, "")

        If dtEntradas.Rows.Count > 0 Then
            frmModalGlobal = New MetroMessageBox("Temos um Problema !!!.", "A Nota Fiscal com número/série : " + txtDoc.Text.Trim + "/" + txtSerie.Text.Trim + vbNewLine + "Parece ter sido lançada no dia : " + dtEntradas.Rows(0).Item("Dmov").ToString + ", por favor; verifique!!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Call btnLimpar_Click(Nothing, Nothing)
            retorno = False
            Return retorno
        End If

        retorno = False

        Dim mensagem As String = "Erro Inesperado."

        Try

            '=== parte 1 - Cabeçalho da entrada
            'Validações 
            For Each c As Control In TabDados.Controls

                ' Only textboxes placed directly in TabDados are checked, because Controls lists
                ' direct children only. A box whose MEUObrigatorio is 0 must not be blank.
                If TypeOf c Is SolarTextBox_ Then
                    Dim text_box As SolarTextBox_ = DirectCast(c, SolarTextBox_)
                    If text_box.MEUObrigatorio = 0 Then
                        If text_box.Text.Trim = "" Then
                            Throw New AdicionarMonofasicosExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If
                End If
            Next c

            If Not oFormParcelas Is Nothing Then
                If oFormParcelas.temDados Then
                    ' When installments exist, their total must equal the note total. CDbl throws
                    ' if either text is not numeric, and that also ends in the catch block.
                    If Not CDbl(txtVTotal.Text.Trim) = CDbl(oFormParcelas.txtTotal.Text.Trim) Then
                        mensagem = "Os valores conflitam."
                        Throw New AdicionarMonofasicosExceptions("Se MODIFICOU o valor total da sua NOTA, e existia um PARCELAMENTO para esta operação." + vbNewLine + _
                        "então neste caso você precisa reformular as parcelas de sua negociação." + vbNewLine + _
                        "Vamos lá!!!.")

                    End If
                End If
            End If
            'Fim de validações

            '### DetalhesEntrada
            _Entrada = DetalhesEntrada()

            'Gravações
            If btnEditar.Tag Is "nao" Then

                ' Saving runs only in new mode, meaning Editar is tagged "nao" and Novo "sim". In
                ' any other state retorno stays as DetalhesEntrada left it.
                If btnNovo.Tag Is "sim" Then
                    _AdicionarDetalhesEntrada = New AdicionarDetalhesEntradaBo

                    _AdicionarDetalhesEntrada._Entrada = _Entrada

                    retorno = _AdicionarDetalhesEntrada.AdicionarDetalhesEntrada()

                    If retorno = True Then

                        ' After this call the shared retorno is the only success signal checked.
                        ' The same pattern holds for ParcelasDaCompra and AdicionarAPagar below.
                        ProdutosDaVenda()

                        If retorno = False Then
                            Throw New AdicionarMonofasicosExceptions("Tivemos problemas na tentativa de ADICIONAR PRODUTOS EM SUA ENTRADA! ." + vbNewLine + "CONTACTE imediatamente o suporte e mostre o problema.")
                        End If

                        ' Installments and payables are written only when the entry goes to
                        ' finance and the finance box is checked. This matches the condition that
                        ' made TPgto "NT" in DetalhesEntrada.
                        If _AdicionarDetalhesEntrada._Entrada.Contas = True AndAlso chkFinanceiro.Checked = True Then
                            ParcelasDaCompra()

                            If retorno = False Then
                                Throw New AdicionarMonofasicosExceptions("Tivemos problemas na tentativa de ADICIONAR PARCELAS EM SUA ENTRADA! ." + vbNewLine + "CONTACTE imediatamente o suporte e mostre o problema.")
                            End If

                            AdicionarAPagar()

                            If retorno = False Then
                                Throw New AdicionarMonofasicosExceptions("Tivemos problemas na tentativa de ADICIONAR FINANCEIRO EM SUA ENTRADA! ." + vbNewLine + "CONTACTE imediatamente o suporte e mostre o problema.")
                            End If
                        End If

                    Else
                        retorno = False
                        Throw New AdicionarMonofasicosExceptions("Tivemos problemas na tentativa de ADICIONAR DETALHES DE SUA ENTRADA! ." + vbNewLine + "CONTACTE imediatamente o suporte e mostre o problema.")
                    End If
                End If
            End If


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The business object is released on every path, including failures.
            _AdicionarDetalhesEntrada = Nothing
            GC.Collect()
        End Try

        Return retorno
    End Function
#End Region

#Region "Alterar Entrada"
    ''' <summary>
    ''' Updates an existing entry. It validates the form like the add path, rewrites the header,
    ''' optionally replaces the freight records, deletes and rewrites the products and, when the
    ''' entry goes to finance, deletes and rewrites installments and payables. A successful update
    ''' is logged.
    ''' </summary>
    Function AlterarEntrada() As Boolean

        retorno = False

        Dim mensagem As String = "Erro Inesperado."

        Try
            '=== parte 1 - Cabeçalho da entrada
            'Validações 
            For Each c As Control In TabDados.Controls

                If TypeOf c Is SolarTextBox_ Then
                    Dim text_box As SolarTextBox_ = DirectCast(c, SolarTextBox_)
                    If text_box.MEUObrigatorio = 0 Then
                        If text_box.Text.Trim = "" Then
                            Throw New AdicionarMonofasicosExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If
                End If
            Next c


            ' Creates an empty receipt form when none exists so that temDados can be read below.
            ' Unlike the add path, this one never skips the total check because of a missing form.
            If oFormParcelas Is Nothing Then
                oFormParcelas = New frmRecebimento()
            End If

            If oFormParcelas.temDados Then
                If Not CDbl(txtVTotal.Text.Trim) = CDbl(oFormParcelas.txtTotal.Text.Trim) Then
                    mensagem = "Os valores conflitam."
                    Throw New AdicionarMonofasicosExceptions("Se MODIFICOU o valor total da sua NOTA, e existia um PARCELAMENTO para esta operação." + vbNewLine + _
                    "então neste caso você precisa reformular as parcelas de sua negociação." + vbNewLine + _
                    "Vamos lá!!!.")

                End If
            End If
            'Fim de validações


            '### DetalhesEntrada
            _Entrada = DetalhesEntrada()

            'Gravações
            If btnEditar.Tag Is "sim" Then

                ' Updating runs only in edit mode, meaning Editar is tagged "sim" and Novo "nao".
                If btnNovo.Tag Is "nao" Then
                    _AlterarDetalhesEntrada = New AlterarDetalhesEntradaBo

                    _AlterarDetalhesEntrada._Entrada = _Entrada

                    retorno = _AlterarDetalhesEntrada.AlterarDetalhesEntrada()

                    If retorno = True Then
                        'PERGUNTA SE É PARA EXCLUIR OS FRETES E EXCLUI 
                        If Me.oFormFrete.dgEntradas.Rows.Count > 0 Then
                            frmModalGlobal = New MetroMessageBox("Preste Atenção ?", "Deseja que o sistema EXCLUA os FRETES desta Operação para que o mesmo seja LANÇADO NOVAMENTE ?" + vbNewLine + "Em  ", 5, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.Yes Then
                                Call ExcluirFretes()
                                Call Me.oFormFrete.GravaFrfetes()
                            End If
                        End If

                        ' Runs Excluir_EX_PRODUTODoc before ProdutosDaVenda writes the current
                        ' items again. Only the result of the exclusion is checked through
                        ' retorno.
                        Excluir_EX_PRODUTODoc(True, True)

                        If retorno = False Then
                            Throw New AdicionarMonofasicosExceptions("Tivemos problemas na tentativa de EXCLUIR PRODUTOS EM SUA DE ENTRADAS E SAIDAS DE PRODUTOS! ." + vbNewLine + "CONTACTE imediatamente o suporte e mostre o problema.")
                        End If

                        '20110505 regravar itens
                        ProdutosDaVenda()

                        ' The existing installments and financial records are removed before new
                        ' ones are generated, so the payables reflect the current installment
                        ' grid.
                        If _AlterarDetalhesEntrada._Entrada.Contas = True AndAlso chkFinanceiro.Checked = True Then

                            'acrescentar os ajustes de financeiro apagando apenas o que foi informado
                            ExcluirParcelas()

                            'antes de Lançar os financeiros exclui se existir

                            '20110706 tarefa quinzenal
                            ExcluirFinanceiro()

                            If retorno = False Then
                                Throw New AdicionarMonofasicosExceptions("Tivemos problemas na tentativa de ADICIONAR PRODUTOS EM SUA ENTRADA! ." + vbNewLine + "CONTACTE imediatamente o suporte e mostre o problema.")
                            End If

                            ParcelasDaCompra()

                            If retorno = False Then
                                Throw New AdicionarMonofasicosExceptions("Tivemos problemas na tentativa de ADICIONAR PARCELAS EM SUA ENTRADA! ." + vbNewLine + "CONTACTE imediatamente o suporte e mostre o problema.")
                            End If

                            AdicionarAPagar()

                            If retorno = False Then
                                Throw New AdicionarMonofasicosExceptions("Tivemos problemas na tentativa de ADICIONAR FINANCEIRO EM SUA ENTRADA! ." + vbNewLine + "CONTACTE imediatamente o suporte e mostre o problema.")
                            End If
                        End If
                    End If
                End If
            End If

            ' Any other retorno that reaches this point counts as success and is logged with the
            ' note number and supplier. The log origin combines the user code, user name and a
            ' formatted date.
            If retorno = False Then
                If btnEditar.Tag Is "nao" Then
                    If btnNovo.Tag Is "sim" Then
                        Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
                    End If
                End If
            Else
                _log = New KeyLog

                Dim origemLog As String = usuario.CUsuario & "-" + usuario.NUsuario + "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                msgLog = "Alterou Nota Fiscal : " + txtDoc.Text.Trim + " da pessoa : " + dtPessoa.Rows(0).Item("CCLifor").ToString + "-" + dtPessoa.Rows(0).Item("NCLifor").ToString + "|" & usuario.CUsuario & "-" + usuario.NUsuario + "|" + Environment.UserName & "|" + FormatDateTime(DateTime.Now(), DateFormat.GeneralDate)

                _log.Log(_pathApp + "\LOG\", msgLog, origemLog)

                _log = Nothing
                GC.Collect()
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox(mensagem, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            ' If the failure was a mismatch between the total and the installments, the
            ' installment screen opens so the user can redo them.
            If mensagem = "Os valores conflitam." Then
                btnParcelamento_Click(Nothing, Nothing)
            End If
        Finally
            _AlterarDetalhesEntrada = Nothing
            GC.Collect()
        End Try

        Return retorno
    End Function
#End Region

End Class
