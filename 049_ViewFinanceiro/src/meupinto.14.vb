' Lists accounts receivable, prints them and starts installment entry, all from event handlers
' that share the form's fields. btnDatas opens a modal installment form filled from the current
' entry and copies its grid into dtParcelarOperacao. btnLimpar resets every field and discards
' that form, so the next btnDatas builds a fresh one. Button1 turns each dvDocumentos row into a
' report row, computing days late, interest and corrected balance against dtBase, joins payer,
' phone, e-mail and forecast tables into one DataSet, and opens the report parameter form.
' Button5, also run whenever txtDocumento gains focus, fills in a random origin number.
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Solar.Extencao.ExtencaoSolar
Imports System.Drawing.Imaging
Imports Cadastro.BLL.clsRotinas
Imports Cadastro.BLL
Imports View.Cadastros.frmPessoa2
Imports System.ComponentModel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Xml.XPath
Imports Microsoft.VisualBasic.PowerPacks
Imports Compras.BLL
Imports DirectX.Capture
Imports Financeiro.BLL
Imports Solar.Core

Partial Public Class meupinto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With no document number there is nothing to split into installments, so the handler stops
    ''' before touching the existing installment form.
    ''' </summary>
    Private Sub btnDatas_Click(sender As System.Object, e As System.EventArgs) Handles btnDatas.Click
        If txtDocumento.Text.Trim = "" Then Exit Sub
        ' The first click finds oFormParcelas still Nothing, so Dispose throws; the empty Catch
        ' lets that case and any already-disposed form fall through to building a new one.
        Try
            oFormParcelas.Dispose()
            oFormParcelas = Nothing
        Catch ex As Exception
        End Try
        GC.Collect()
        oFormParcelas = New Solar.Form.Base.frmRecebimento
        oFormParcelas.usuario = usuario
        ' The total is run through isNumero before formatting, so a blank or non-numeric value
        ' field is passed on as whatever number isNumero returns rather than raising an error.
        oFormParcelas.txtTotal.Text = FormatNumber(CStr(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtValor.Text.Trim)), 2)
        oFormParcelas.oDtPessoa = dtSacado
        oFormParcelas.dtConfigGeral = dtConfigGeral
        oFormParcelas.txtDoc.Text = txtDocumento.Text.Trim
        oFormParcelas.mskDEmis.Text = FormatDateTime(dtMov.Value, DateFormat.ShortDate)
        ' This value is set on the frmRecebimento class, not on the instance, so it is shared by
        ' every instance of that form.
        Solar.Form.Base.frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormParcelas.dtConfigGeral = dtConfigGeral
        oFormParcelas._pathApp = _pathApp
        oFormParcelas.executavelUninfe = executavelUninfe
        oFormParcelas.permissaoUsuario = permissaoUsuario
        oFormParcelas.DadosEmpresaLogada = DadosEmpresaLogada
        oFormParcelas.LinhaConexao = LinhaConexao
        oFormParcelas.ShowInTaskbar = True
        ' A Tag of "nao" on the edit button marks a new entry, so the form opens empty and not in
        ' search mode; any other Tag opens it as holding data for an existing entry.
        If btnEditar.Tag Is "nao" Then
            oFormParcelas.toPesquisando = False
            oFormParcelas.temDados = False
        Else
            oFormParcelas.temDados = True
            oFormParcelas.toPesquisando = True
        End If

        oFormParcelas.ShowDialog()
        ' The grid is copied only when the dialog closes with temDados still True; otherwise
        ' dtParcelarOperacao keeps its previous contents.
        If oFormParcelas.temDados = True Then
            dtParcelarOperacao = Nothing
            dtParcelarOperacao = New DataTable
            dtParcelarOperacao = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.GetDataTableFromDataGridView(oFormParcelas.dgParcelas)

        End If
    End Sub

    ''' <summary>
    ''' Restores the form to its idle state, with Novo enabled and Editar and Excluir disabled, the
    ''' entry panel locked and every Tag set back to "nao".
    ''' </summary>
    Private Sub btnLimpar_Click(sender As System.Object, e As System.EventArgs) Handles btnLimpar.Click
        _oPedido = ""
        _oProduto = 0
        _oNProd = ""
        _oref = ""
        dtEmisDocPesq = ""
        Me.lblID.Text = ""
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
        ' Index 5 assumes cboTipo2 holds at least six items; fewer would raise an
        ' ArgumentOutOfRangeException.
        Me.cboTipo2.SelectedIndex = 5
        SolarPanel4.Enabled = False
        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnExcluir.Enabled = False
        dtMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        dvDocumentos.Columns("Origem2").ReadOnly = True
        anovaOrigem2doDoc = ""
        ' Dropping the installment form here means installments built for the cleared entry cannot
        ' carry over to the next one; the empty Catch covers the case where none was opened.
        Try
            oFormParcelas.Dispose()
            oFormParcelas = Nothing
        Catch ex As Exception
        End Try
        GC.Collect()
        Relaciona(False, Nothing, "")
    End Sub

    ''' <summary>
    ''' Builds the receivables report only when the grid has rows; otherwise it shows a "no data to
    ''' print" message.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        If dvDocumentos.Rows.Count > 0 Then
            ' Each typed report table is created fresh on every click, so none of them already
            ' belongs to another DataSet, which DataSet.Tables.Add would reject.
            dtEmpresa = New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtEmpresaDataTable

            dtAreceber_1 = New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtAreceber_1DataTable
            dtEndereco = New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtEnderecoDataTable
            dtPrevisao = New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtPrevisaoDataTable
            dtEmailCli = New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtEmailCliDataTable
            dtFoneCli = New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtFoneCliDataTable
            dtClientes = New RPT.Financeiro.Areceber_1.dsDadosFinAr2.dtClientesDataTable
            Dim ds As New DataSet

            Dim drAsempresa2areceber As DataRow = dtEmpresa.NewRow()
            drAsempresa2areceber("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            drAsempresa2areceber("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            drAsempresa2areceber("End") = DadosEmpresaLogada.End.ToString.Trim
            drAsempresa2areceber("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            drAsempresa2areceber("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            drAsempresa2areceber("UF") = DadosEmpresaLogada.UF.ToString.Trim
            drAsempresa2areceber("Cep") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            drAsempresa2areceber("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            drAsempresa2areceber("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The company document is stripped by PreparaStringNFe and checked as a CNPJ; if that
            ' check fails it is formatted as a CPF instead.
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaCNPJ(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                drAsempresa2areceber("CGC") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                drAsempresa2areceber("CGC") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            drAsempresa2areceber("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtEmpresa.Rows.Add(drAsempresa2areceber)
            dtEmpresa.AcceptChanges()

            Wait.BLL.Wait.Show("Aguarde..." & vbCrLf & "Preparando dados para Impressão.")
            ' The DataViews built next read dtSacado, dtEmails, dtFones and dtprevisaoR after
            ' these four calls, so they must run first.
            DadosDoSacaco(0)
            RelacionaEmailsPessoa(0)
            RelacionaTelefonesPessoa(0)
            RelacionaPrevisaoRecebimento("", 0)

            ' This view is taken once over the full payer table, so each pass of the loop filters
            ' the complete set even after dtSacado is replaced with a one-client subset.
            Dim dv As DataView = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ConvertDataTableParaDataView(dtSacado)
            Dim demail As DataView = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ConvertDataTableParaDataView(dtEmails)
            Dim dfone As DataView = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ConvertDataTableParaDataView(dtFones)
            Dim dprev As DataView = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ConvertDataTableParaDataView(dtprevisaoR)

            ' isNumero turns the interest rate text into a number; a rate of zero or less leaves
            ' interest at zero for every document.
            Dim lojuro As Double = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtJuros.Text.Trim)
            Dim intContadorDocumentos As Integer
            For intContadorDocumentos = 0 To dvDocumentos.Rows.Count - 1
                ' The loop stops at the first row with a blank ID, such as a grid's empty new-row
                ' line, so rows below it are never printed.
                If dvDocumentos.Rows(intContadorDocumentos).Cells("ID").Value.ToString.Trim = "" Then Exit For
                Dim dat As String = ""
                ' A DDesc value is used only when it is present and differs from the fixed
                ' placeholder date; dat stays empty otherwise, and the due date then drives both
                ' the delay and dPrev.
                If Not String.IsNullOrEmpty(dvDocumentos.Rows(intContadorDocumentos).Cells("DDesc").Value.ToString) Then
                    If DateValue(dvDocumentos.Rows(intContadorDocumentos).Cells("DDesc").Value.ToString) <> DateValue("01/01/1980") Then
                        dat = dvDocumentos.Rows(intContadorDocumentos).Cells("DDesc").Value
                        dvDocumentos.Rows(intContadorDocumentos).Cells("DDesc").Value = FormatDateTime(dvDocumentos.Rows(intContadorDocumentos).Cells("DDesc").Value, DateFormat.ShortDate)
                    End If
                End If

                Dim atraso As Integer
                atraso = 0
                ' The delay is the day count from DVenc to the base date, negative when not yet
                ' due; for example, due on the 10th with base date on the 15th gives 5.
                If dat.Trim = "" Then
                    atraso = DateDiff("d", DateValue(CStr(dvDocumentos.Rows(intContadorDocumentos).Cells("DVenc").Value)), DateValue(FormatDateTime(dtBase.Value, DateFormat.ShortDate)))
                Else
                    ' When the base date is today and the document has a DDesc date, the delay is
                    ' counted up to that date instead of up to today.
                    If DateValue(dtBase.Value) = DateValue(Date.Now) Then
                        atraso = DateDiff("d", DateValue(CStr(dvDocumentos.Rows(intContadorDocumentos).Cells("DVenc").Value)), DateValue(dat))
                    Else
                        atraso = DateDiff("d", DateValue(CStr(dvDocumentos.Rows(intContadorDocumentos).Cells("DVenc").Value)), DateValue(FormatDateTime(dtBase.Value, DateFormat.ShortDate)))
                    End If
                End If
                Dim vsaldo As Double
                Dim vvalor As Double
                Dim vrec As Double
                Dim vjur As Double
                Dim vmo As Double
                vsaldo = dvDocumentos.Rows(intContadorDocumentos).Cells("Saldo").Value.ToString
                vvalor = dvDocumentos.Rows(intContadorDocumentos).Cells("Valor").Value.ToString
                vrec = 0
                vjur = 0
                vmo = 0
                If atraso > 0 Then
                    If lojuro > 0 Then
                        ' Selected index 0 applies simple daily interest: a saldo of 1000 at rate
                        ' 2 gives vjur 20 per day, and 5 days late gives vmo = 1000 + 20 × 5 =
                        ' 1100.
                        If Me.SolarComboBox_1.SelectedIndex = 0 Then
                            vjur = (vsaldo * lojuro) / 100
                            vmo = vsaldo + (vjur * atraso)
                            vmo = FormatNumber(vmo, 2)
                        Else
                            ' Any other selection uses Calcular, with the Atraso cell value as the
                            ' time and the rate converted to a fraction, for example 2 becoming
                            ' 0.02.
                            Dim PV As New Calcular
                            PV.Capital = Convert.ToDouble(vsaldo)
                            PV.Tempo = Convert.ToDouble(dvDocumentos.Rows(intContadorDocumentos).Cells("Atraso").Value)
                            PV.Taxa = (Convert.ToDouble(lojuro) / 100)
                            vmo = Math.Round(Calcular.CalculaMontante(PV), 2)
                            Dim juros As Double = vmo - PV.Capital
                            vmo = String.Format("{0:C}", vmo)
                            juros = String.Format("{0:C}", juros)
                            vmo = vsaldo + juros
                            vmo = FormatNumber(vsaldo, 2)
                            vjur = juros
                        End If
                    End If
                Else
                    vjur = FormatNumber(0, 2)
                End If
                ' The per-day interest is multiplied by the delay for the Juro cell; in the simple
                ' example 20 × 5 gives 100.
                Dim vjuro As Double = FormatNumber(vjur * atraso, 2)
                dvDocumentos.Rows(intContadorDocumentos).Cells("Juro").Value = vjuro
                Try
                    ' A non-positive Juro leaves Corrigido equal to the saldo; errors while
                    ' writing these cells are ignored so the row is still added to the report.
                    If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dvDocumentos.Rows(intContadorDocumentos).Cells("Juro").Value) <= 0 Then
                        dvDocumentos.Rows(intContadorDocumentos).Cells("Corrigido").Value = FormatNumber(vsaldo, 2)
                    Else
                        dvDocumentos.Rows(intContadorDocumentos).Cells("Corrigido").Value = FormatNumber(vmo, 2)
                    End If
                Catch ex As Exception
                End Try

                Dim drAsareceber2areceber As DataRow = dtAreceber_1.NewRow()


                ' Narrows the payer view to this document's client code; dtSacado then holds the
                ' matching rows, and the report reads its first row. When nothing matches, the
                ' previous contents stay.
                filtro = "CClifor = " & dvDocumentos.Rows(intContadorDocumentos).Cells("CClifor").Value.ToString
                dv.RowFilter = filtro
                If dv.Count > 0 Then
                    dtSacado = dv.ToTable
                End If

                drAsareceber2areceber("TolJuro") = "S"
                drAsareceber2areceber("NConta") = dvDocumentos.Rows(intContadorDocumentos).Cells("NConta").Value.ToString
                drAsareceber2areceber("CConta") = dvDocumentos.Rows(intContadorDocumentos).Cells("CConta").Value.ToString

                drAsareceber2areceber("CVend") = dvDocumentos.Rows(intContadorDocumentos).Cells("CVend").Value.ToString
                drAsareceber2areceber("NVend") = dvDocumentos.Rows(intContadorDocumentos).Cells("NVend").Value.ToString

                drAsareceber2areceber("CClifor") = dvDocumentos.Rows(intContadorDocumentos).Cells("CClifor").Value.ToString
                drAsareceber2areceber("NClifor") = dvDocumentos.Rows(intContadorDocumentos).Cells("NClifor").Value.ToString
                drAsareceber2areceber("Fant") = dtSacado.Rows(0).Item("Fant").ToString

                Dim cpfcnpj As String = ""
                ' CPF is preferred; CGC is used when CPF is blank or when reading the CPF column
                ' throws.
                Try
                    cpfcnpj = dtSacado.Rows(0).Item("CPF").ToString
                    If cpfcnpj.Trim = "" Then
                        cpfcnpj = dtSacado.Rows(0).Item("CGC").ToString
                    End If
                Catch ex As Exception
                    cpfcnpj = dtSacado.Rows(0).Item("CGC").ToString
                End Try
                drAsareceber2areceber("CPFCNPJ") = cpfcnpj

                drAsareceber2areceber("CCLifor") = dtSacado.Rows(0).Item("CCLifor").ToString
                drAsareceber2areceber("End") = dtSacado.Rows(0).Item("End").ToString
                drAsareceber2areceber("Bair") = dtSacado.Rows(0).Item("Bair").ToString
                drAsareceber2areceber("Cid") = dtSacado.Rows(0).Item("Cid").ToString
                drAsareceber2areceber("UF") = dtSacado.Rows(0).Item("UF").ToString
                drAsareceber2areceber("Cep") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCEP(dtSacado.Rows(0).Item("Cep").ToString)
                drAsareceber2areceber("Obs") = dvDocumentos.Rows(intContadorDocumentos).Cells("Obs1").Value.ToString
                drAsareceber2areceber("TolJuro") = "S"
                drAsareceber2areceber("Valor") = FormatNumber(vvalor, 2)
                drAsareceber2areceber("Recebido") = FormatNumber(vrec, 2)
                drAsareceber2areceber("Saldo") = FormatNumber(vsaldo, 2)
                drAsareceber2areceber("Corrigido") = FormatNumber(vmo, 2)
                drAsareceber2areceber("DVenc") = FormatDateTime(dvDocumentos.Rows(intContadorDocumentos).Cells("DVenc").Value, DateFormat.ShortDate)
                drAsareceber2areceber("DEmis") = FormatDateTime(dvDocumentos.Rows(intContadorDocumentos).Cells("DEmis").Value, DateFormat.ShortDate)
                drAsareceber2areceber("Atraso") = CInt(atraso)
                Try
                    drAsareceber2areceber("Juro") = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dvDocumentos.Rows(intContadorDocumentos).Cells("Juro").Value), 2)
                Catch ex As Exception
                    drAsareceber2areceber("Juro") = FormatNumber(0, 2)
                End Try

                ' Repeats the rule on the report row: with no positive interest, Corrigido is
                ' reset to the saldo as a two-decimal figure.
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(drAsareceber2areceber("Juro")) <= 0 Then drAsareceber2areceber("Corrigido") = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(drAsareceber2areceber("Saldo")), 2)
                ' The forecast date is the valid DDesc date when one was found, and otherwise the
                ' due date.
                If dat.Trim <> "" Then
                    drAsareceber2areceber("dPrev") = FormatDateTime(dat, DateFormat.ShortDate)
                Else
                    drAsareceber2areceber("dPrev") = FormatDateTime(dvDocumentos.Rows(intContadorDocumentos).Cells("DVenc").Value, DateFormat.ShortDate)
                End If
                drAsareceber2areceber("Doc") = dvDocumentos.Rows(intContadorDocumentos).Cells("Doc").Value.ToString
                drAsareceber2areceber("NNumero") = dvDocumentos.Rows(intContadorDocumentos).Cells("Origem2").Value.ToString
                drAsareceber2areceber("fone1") = dtSacado.Rows(0).Item("Fone1").ToString & " - " & dtSacado.Rows(0).Item("Fone2").ToString
                dtAreceber_1.Rows.Add(drAsareceber2areceber)
                dtAreceber_1.AcceptChanges()
            Next

            ' The forecast rows are read back out of the view, and rows with an empty Doc are
            ' skipped; the source column "Usuaio" feeds the report column Usuario.
            dtprevisaoR = dprev.ToTable
            For Each drow As DataRow In dtprevisaoR.Rows
                If drow.Item("Doc").ToString <> "" Then
                    Dim drPrevisao As DataRow = dtPrevisao.NewRow()
                    drPrevisao("Doc") = drow.Item("Doc").ToString
                    drPrevisao("Usuario") = drow.Item("Usuaio").ToString
                    drPrevisao("Informacoes") = drow.Item("Informacoes").ToString
                    drPrevisao("Previsao") = FormatDateTime(drow.Item("Previsao").ToString, DateFormat.ShortDate)
                    drPrevisao("DataHora") = drow.Item("DataHora").ToString
                    dtPrevisao.Rows.Add(drPrevisao)
                    dtPrevisao.AcceptChanges()
                End If
            Next
            ' A new DataSet is created right before the typed tables are added, so it holds only
            ' the seven report tables.
            ds = Nothing
            ds = New DataSet

            Wait.BLL.Wait.Close()
            ' The first wait message is closed before this second one is shown, and that one
            ' closes just before the parameter form opens.
            Wait.BLL.Wait.Show("Aguarde..." & vbCrLf & "Carregando Formulário de parâmetros.")
            ds.Tables.Add(dtClientes)
            ds.Tables.Add(dtPrevisao)
            ds.Tables.Add(dtFoneCli)
            ds.Tables.Add(dtEmailCli)
            ds.Tables.Add(dtAreceber_1)
            ds.Tables.Add(dtEmpresa)
            ds.Tables.Add(dtEndereco)
            ds.AcceptChanges()
            Dim f As New RPT.Financeiro.Areceber_1.frmParametrosN
            f.executavelUninfe = executavelUninfe
            f._pathApp = _pathApp
            f.usuario = usuario
            f.DadosEmpresaLogada = DadosEmpresaLogada
            f.LinhaConexao = LinhaConexao
            f.dtConfigGeral = dtConfigGeral
            f.ds = ds
            f.dtfim = FormatDateTime(dtFim.Value, DateFormat.ShortDate)
            f.dini = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
            f.dtprevisaoR = dtprevisaoR
            f.dtAreceber_1 = dtAreceber_1
            ' The parameter form is opened modeless with parametrosPelaTela False and is given the
            ' detail and forecast tables directly as well as inside ds.
            f.parametrosPelaTela = False
            Wait.BLL.Wait.Close()
            f.Show()
        Else

            ' Closing the wait window here is harmless when none is open on this path; the modal
            ' message then reports that there is nothing to print.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado", "Não existem dados para sua impressão.", 6, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Asks VerificarSeoNumeroOrigemEstaUsadoBo for a random origin number for the "ARECEBER" kind
    ''' and puts it in the document box; any error is shown in a message box and the box keeps its
    ''' text.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Dim vericarDocumentoJaCadastrado As New VerificarSeoNumeroOrigemEstaUsadoBo
        Try
            Dim _numeroDeOrigemRandonico As String = ""
            _numeroDeOrigemRandonico = vericarDocumentoJaCadastrado.ObterNumeroRandonico("ARECEBER")
            txtDocumento.Text = _numeroDeOrigemRandonico
        Catch ex As Exception

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            vericarDocumentoJaCadastrado = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Every time the document box gains focus it is refilled with a new random number, replacing
    ''' whatever was typed there before.
    ''' </summary>
    Private Sub txtDocumento_Enter(sender As System.Object, e As System.EventArgs) Handles txtDocumento.Enter
        Button5_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' While isNumero gives zero or less for the value text, focus is sent back to the value box,
    ''' so a blank or non-positive amount cannot be left behind by tabbing away.
    ''' </summary>
    Private Sub txtValor_Leave(sender As Object, e As EventArgs) Handles txtValor.Leave
        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtValor.Text) <= 0 Then
            txtValor.Focus()
        End If
    End Sub
End Class
