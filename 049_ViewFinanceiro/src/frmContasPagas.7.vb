' Event handlers for the paid-accounts form act on the rows listed in the dvDocumentos grid.
' Button1 copies the visible rows, the logged company data and the date range into new report
' tables, then passes them in a fresh DataSet to a report parameters form. btnCancelarItem deletes
' the rows ticked in the "estornar" column and writes a log entry for each one. Button13 matches
' each paid row against purchases and bank movements and saves the result as an Excel workbook.
' The key, button and combo handlers reload the list through Relaciona, RelacaoContas or
' ChamaFormPesquisaContas.
Imports View.Cadastros.frmFornecedor_Old
Imports Cadastro.BLL
Imports GENERIC.BLL
Imports Financeiro.BLL.RelacaoCX_PagasBo
Imports Financeiro.BLL
Imports Financeiro.BLL.Estornar_PagasBo
Imports Key.LOG
Imports Key.Entidades
Imports View.Cadastros
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports View.Cadastros.Tipos
Imports Solar.Core
Imports Solar.Core.MetroMessageBox
Imports Wait.BLL
Imports <xmlns:ns="http://www.portalfiscal.inf.br/nfe">
Imports Loguin.BLL.Permissao.PermissaoBo.frmControlAcesso

Partial Public Class frmContasPagas
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prints the listed paid documents. Answering No sets i to 0, and any other answer sets i to 1
    ''' (grouping by bank). Later, i = 1 becomes report number 13 and leaves out the chart tables,
    ''' while i = 0 keeps report 0 and adds the three chart tables.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            Dim i As Integer = 0
            frmModalGlobal = New MetroMessageBox("A Escolha é sua !!!", "Deseja agrupar as baixas por BANCO ?", 5, 1, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    i = 0
                    ' The jump lands just after the Select, the same place the Case Else branch
                    ' reaches, so both answers continue with i already set.
                    GoTo naoEhDeEntrar

                Case Else
                    i = 1
            End Select
naoEhDeEntrar:

            If dvDocumentos.Rows.Count > 0 Then

                ' All report tables are created fresh on each click. A DataTable can belong to
                ' only one DataSet, and the new ds built below adds these instances.
                dtEmpresa = New RPT.Financeiro.Pagas_1.dsPagas.dtEmpresaDataTable
                dtPagas = New RPT.Financeiro.Pagas_1.dsPagas.dtPagasGeralDataTable
                dtParametros = New RPT.Financeiro.Pagas_1.dsPagas.dtParametrosDataTable
                dtsGrafico1 = New RPT.Financeiro.Pagas_1.dsPagas.dtPagasGrafico1DataTable
                dtsGrafico2 = New RPT.Financeiro.Pagas_1.dsPagas.dtPagasGrafico2DataTable
                dtsGrafico3 = New RPT.Financeiro.Pagas_1.dsPagas.dtPagasGrafico3DataTable

                Try
                    ' Disposes any parameters form left from an earlier print. Errors are ignored,
                    ' for example when no earlier form exists.
                    oFormPrinter.Dispose()
                Catch ex As Exception

                End Try

                oFormPrinter = New RPT.Financeiro.Pagas_1.frmParametros


                Dim ldr As DataRow
                ldr = dtEmpresa.NewRow
                ldr("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
                ldr("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
                ldr("End") = DadosEmpresaLogada.End.ToString.Trim
                ldr("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
                ldr("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
                ldr("UF") = DadosEmpresaLogada.UF.ToString.Trim
                ldr("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
                ldr("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
                ldr("Email") = DadosEmpresaLogada.email.ToString.Trim
                ' The document is cleaned with PreparaStringNFe and checked with ValidaCNPJ. If it
                ' passes, it is formatted as a CNPJ; otherwise it is formatted as a CPF.
                If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then ldr("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim) Else ldr("CGC") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
                ldr("IE") = DadosEmpresaLogada.IE.ToString.Trim
                dtEmpresa.Rows.Add(ldr)
                dtEmpresa.AcceptChanges()

                Wait.Show("Aguarde..." & vbCrLf & "Preparando dados para Impressão.")


                ' Runs before the views are built from dtSacado and dtRecebidas on the next lines.
                DadosDoSacaco(0)


                ' The supplier view is built once, before the loop, so each RowFilter below works
                ' on this view and not on the dtSacado variable reassigned inside the loop.
                Dim oDVSacados As DataView = ConvertDataTableParaDataView(dtSacado)

                Dim oDVRecebidas As DataView = ConvertDataTableParaDataView(dtRecebidas)

                Dim dtTempAplicacoes As New DataTable

                For i2 As Integer = 0 To dvDocumentos.Rows.Count - 1


                    ' A row with an empty ID ends the copy, so rows after a blank one are never
                    ' printed.
                    If dvDocumentos.Rows(i2).Cells("ID").Value.ToString.Trim = "" Then Exit For


                    Dim atraso As Integer = 0
                    ' Atraso is the day count from DVenc to DEmis. For example, an emission five
                    ' days after the due date gives 5, and an emission before the due date gives a
                    ' negative number.
                    atraso = Val(DateDiff("d", DateValue(dvDocumentos.Rows(i2).Cells("DVenc").Value.ToString), DateValue(dvDocumentos.Rows(i2).Cells("DEmis").Value.ToString)))

                    Dim pg As Double = CDbl(dvDocumentos.Rows(i2).Cells("Pago").Value.ToString)
                    Dim vc As Double = CDbl(dvDocumentos.Rows(i2).Cells("Valor").Value.ToString)
                    Dim sa As Double = 0
                    Dim juro As Double = isNumero(dvDocumentos.Rows(i2).Cells("Juro").Value.ToString)
                    Dim multa As Double = 0

                    ldr = dtPagas.NewRow

                    Dim filter As String = ""


                    filter = "CClifor = " & dvDocumentos.Rows(i2).Cells("CCLifor").Value.ToString

                    oDVSacados.RowFilter = filter
                    ' dtSacado is replaced by the filtered rows only when the supplier code is
                    ' found. Row 0 of dtSacado then supplies Fant and the CPF/CNPJ below.
                    If oDVSacados.Count > 0 Then dtSacado = oDVSacados.ToTable

                    ldr("CClifor") = dvDocumentos.Rows(i2).Cells("CClifor").Value.ToString
                    ldr("NClifor") = dvDocumentos.Rows(i2).Cells("NClifor").Value.ToString
                    ldr("Fant") = dtSacado.Rows(0).Item("Fant").ToString

                    Dim doc As String = ""
                    ' The CPF is tried first. If it is blank, or reading it throws, the CGC of the
                    ' same supplier row is used instead.
                    Try
                        doc = dtSacado.Rows(0).Item("CPF").Value.ToString

                        If doc.Trim = "" Then doc = dtSacado.Rows(0).Item("CGC").ToString
                    Catch ex As Exception
                        doc = dtSacado.Rows(0).Item("CGC").ToString
                    End Try


                    ldr("CPFCNPJ") = doc

                    ldr("Valor") = FormatNumber(vc, 2)
                    ldr("Pago") = FormatNumber(pg, 2)
                    ' For paid documents the printed balance is always 0.00, whatever Valor and
                    ' Pago hold.
                    ldr("Saldo") = FormatNumber(0, 2)

                    ldr("DVenc") = FormatDateTime(dvDocumentos.Rows(i2).Cells("DVenc").Value.ToString, DateFormat.ShortDate)
                    ' The report's DEmis is taken from the grid's DMov column, while the delay
                    ' above was computed from the grid's DEmis column.
                    ldr("DEmis") = FormatDateTime(dvDocumentos.Rows(i2).Cells("DMov").Value.ToString, DateFormat.ShortDate)
                    ldr("Atraso") = Val(atraso)
                    ldr("Juro") = FormatNumber(juro, 2)


                    ldr("Doc") = dvDocumentos.Rows(i2).Cells("Doc").Value.ToString
                    ' If any of the bank columns cannot be read, all three bank fields fall back
                    ' to code 0 and empty name and account.
                    Try
                        ldr("CBCo") = dvDocumentos.Rows(i2).Cells("CBCo").Value.ToString
                        ldr("NBCo") = dvDocumentos.Rows(i2).Cells("NBCo").Value.ToString
                        ldr("CCor") = dvDocumentos.Rows(i2).Cells("CCor").Value.ToString
                    Catch ex As Exception
                        ldr("CBCo") = 0
                        ldr("NBCo") = ""
                        ldr("CCor") = ""
                    End Try

                    dtPagas.Rows.Add(ldr)
                    dtPagas.AcceptChanges()

                Next

                ldr = dtParametros.NewRow
                ldr = dtParametros.NewRow
                ' Only one parameters row exists. It carries the start and end dates of the
                ' pickers as short dates.
                ldr("dtIni") = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
                ldr("dtfim") = FormatDateTime(dtFim.Value, DateFormat.ShortDate)
                dtParametros.Rows.Add(ldr)
                dtParametros.AcceptChanges()

                ds.AcceptChanges()
                ' The previous DataSet is disposed and replaced, so tables from an earlier print
                ' never stay in the one handed to the report form.
                ds.Dispose()
                ds = New DataSet

                Wait.Close()
                Wait.Show("Aguarde..." & vbCrLf & "Carregando Formulário de parâmetros.")

                ds.Tables.Add(dtPagas)

                ds.Tables.Add(dtEmpresa)
                ds.Tables.Add(dtParametros)

                If i = 1 Then
                    i = 13
                Else
                    ds.Tables.Add(dtsGrafico1)
                    ds.Tables.Add(dtsGrafico2)
                    ds.Tables.Add(dtsGrafico3)
                End If

                ds.AcceptChanges()

                oFormPrinter.parametrosPelaTela = True
                oFormPrinter.executavelUninfe = executavelUninfe
                oFormPrinter._pathApp = _pathApp
                oFormPrinter.usuario = usuario
                oFormPrinter.DadosEmpresaLogada = DadosEmpresaLogada
                oFormPrinter.LinhaConexao = LinhaConexao
                oFormPrinter.dtConfigGeral = dtConfigGeral
                ' qRpt receives the final i: 13 for the bank-grouped report or 0 for the version
                ' with charts.
                oFormPrinter.qRpt = i
                oFormPrinter.ds = ds
                oFormPrinter.dtfim = FormatDateTime(dtFim.Value, DateFormat.ShortDate)
                oFormPrinter.dini = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)


                oFormPrinter.parametrosPelaTela = False
                Wait.Close()

                oFormPrinter.Show()


            Else
                Wait.Close()
                frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Não existem informações para serem impressas.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Exception
            Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub


    ''' <summary>
    ''' Down moves focus to the first grid cell. Enter acts according to the selected filter: an
    ''' account lookup, a jump to the grid for the Saldo/Valor filters, or a reload through
    ''' Relaciona(0).
    ''' </summary>
    Private Sub txtParametro_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown

        If e.KeyCode = Keys.Down Then
            dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
            dvDocumentos.Focus()
        ElseIf e.KeyCode = Keys.Enter Then

            ' With filter index 4 the first five characters of the text are read as an account
            ' number. For example, "123 - Caixa" gives Left = "123 -", and Val stops at the space,
            ' returning 123.
            If cboFiltrar.SelectedIndex = 4 Then 'se for conta contabil data DOC

                Dim NumCX As Integer = 0
                If txtParametro.Text.Trim <> "" Then

                    '0 = pesquisar pelo parametro na funcao ChamaFormPesquisaContas

                    Try

                        If Val((ExtencaoSolar.Left(txtParametro.Text.Trim, 5))) > 0 Then


                            NumCX = Val(ExtencaoSolar.Left(txtParametro.Text.Trim, 5))


                            ' A positive number lists that account directly, and focus then moves
                            ' to the first grid cell.
                            RelacaoContas(NumCX)

                            dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
                            dvDocumentos.Focus()

                        Else


                            If Val((ExtencaoSolar.Left(txtParametro.Text.Trim, 5))) > 0 Then
                                ChamaFormPesquisaContas(0)
                            Else

                                ' When the first five characters do not give a positive number,
                                ' the user is asked to choose a managerial account first.
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If

                        End If

                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try

                Else
                    ' Empty text opens the account search form with 0 as its parameter.
                    ChamaFormPesquisaContas(0)
                End If
            ElseIf cboFiltrar.Text.Trim = "Saldo" OrElse cboFiltrar.Text.Trim = "Valor" Then
                dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
                dvDocumentos.Focus()
            Else
                Relaciona(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deleting requires the Permis04 flag of the user's first permission row, and the user must
    ''' confirm. Each grid row ticked in "estornar" is then deleted by ID through Excluircx_PagasBo.
    ''' </summary>
    Private Sub btnCancelarItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelarItem.Click

        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then

            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub


        End If

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                Me.Select()
                Exit Sub
            Case Else
        End Select

        Dim caixaExcluido As Boolean = False
        Wait.Show("Aguarde enquanto processamos seu pedido.")

        For i5 As Integer = 0 To dvDocumentos.Rows.Count - 1

            ' As in printing, the first row with an empty ID ends the scan.
            If dvDocumentos.Rows(i5).Cells("ID").Value.ToString = "" Then Exit For

            If CBool(dvDocumentos.Rows(i5).Cells("estornar").Value) Then
                _ExcluirPAGAS = New Excluircx_PagasBo
                _CX_PAGAS = New CX_PAGAS
                _CX_PAGAS.ID = Val(dvDocumentos.Rows(i5).Cells("ID").Value.ToString)
                _ExcluirPAGAS._CX_Pagas = _CX_PAGAS
                caixaExcluido = _ExcluirPAGAS.ExcluirCX_Pagas
                ' A failed deletion throws at once, so rows after it are not processed. Reaching
                ' the end with caixaExcluido True therefore means every ticked row was deleted.
                If Not caixaExcluido Then
                    Wait.Close()
                    Throw New ExcluirCX_RecebidasExceptions("Não conseguimos concluir com êxito esta operação." & vbCrLf & "Excluir movimento de CONTAS PAGAS do documento  : " & dtContaRecebida.Rows(0)("DOc").ToString)
                End If

                _log = New KeyLog
                ' The log ID joins user code, user name and the current short date passed through
                ' PreparaStringNFe. The message joins document, user, Windows login and timestamp,
                ' separated by "|".
                Dim ID As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Contas PAGAS relacionado ao documento : " & dvDocumentos.Rows(i5).Cells("DOc").Value.ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, ID)
                _log = Nothing


                GC.Collect()
                Wait.Close()

            End If

        Next
        _ExcluirPAGAS = Nothing
        _CX_PAGAS = Nothing


        ' caixaExcluido stays False when no row was ticked, so in that case no success message
        ' appears.
        If caixaExcluido Then
            frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "O(s) Registro(s) selecionado(s) fo(i)(ram) Excluído(s) com Sucesso." & vbCrLf & "isto não implicará na movimentação do Fluxo Financeiro.", 0, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If

    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Relaciona(0)
    End Sub

    ''' <summary>
    ''' Shows the given form modally above a borderless black overlay at 45% opacity that covers the
    ''' screen holding the dialog's location. The overlay is the owner, and Using disposes it once
    ''' the dialog closes. If an exception occurs, the function returns DialogResult.None.
    ''' </summary>
    Public Function Plexiglass(ByVal dialog As Windows.Forms.Form) As DialogResult
        Try
            Using overlay As New Windows.Forms.Form
                overlay.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                overlay.Bounds = Windows.Forms.Screen.FromPoint(dialog.Location).Bounds
                overlay.StartPosition = FormStartPosition.Manual
                overlay.AutoScaleMode = Windows.Forms.AutoScaleMode.None
                overlay.ShowInTaskbar = False
                overlay.BackColor = Color.Black
                overlay.Opacity = 0.45
                overlay.TopMost = True
                overlay.Show()
                dialog.StartPosition = FormStartPosition.CenterParent
                Return dialog.ShowDialog(overlay)
            End Using

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Builds a ten-column sheet from dtRecebidas. Serie comes from a purchase lookup that starts
    ''' three months before dtInicio, and Local comes from a bank-movement lookup over the same date
    ''' range. The user then chooses a file, the sheet is saved as .xlsx and opened.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

        Try

            RelacionaDominio()

            Dim dtExcel As New DataTable


            dtExcel.Columns.Add("Documento", GetType(String))
            dtExcel.Columns.Add("Pagamento", GetType(Date))
            dtExcel.Columns.Add("Vencimento", GetType(Date))
            dtExcel.Columns.Add("Valor", GetType(Double))
            dtExcel.Columns.Add("CNPJ", GetType(String))
            dtExcel.Columns.Add("Serie", GetType(String))
            dtExcel.Columns.Add("Juros", GetType(Double))
            dtExcel.Columns.Add("Multa", GetType(Double))
            dtExcel.Columns.Add("Desconto", GetType(Double))
            dtExcel.Columns.Add("Local", GetType(String))

            _ObterEntradas = New Compras.BLL.ObterRelacaoComprasBo
            ' Purchases are fetched from three months before the start date, presumably so that
            ' invoices issued before the payment period can still supply a series.
            Dim dt As DataTable = _ObterEntradas.ObterRelacaoCompras(FormatDateTime(DateAdd("m", -3, dtInicio.Value), DateFormat.ShortDate), FormatDateTime(dtFim.Value, DateFormat.ShortDate), 0, "", 0, True, 0, "", 0, "", "", "", 0, "", "", "DEmis", "")
            Dim dv As DataView = New DataView(dt)

            _ObterRelacaoCX_Banco = New Global.Financeiro.BLL.ObterRelacaoCX_BancoBo
            Dim dt2 As DataTable = _ObterRelacaoCX_Banco.ObterRelacaoCX_Banco("", 0, "", FormatDateTime(dtInicio.Value, DateFormat.ShortDate), FormatDateTime(dtFim.Value, DateFormat.ShortDate), "DVenc", 0, "", "", 0, 0, "", 0, "", "", 0, False, "", 0, 0, "", "", "", False, "", "")

            Dim dv2 As DataView = New DataView(dt2)

            Dim predoc As String = ""

            Dim campo1 As String = ""
            Dim campo2 As String = ""
            Dim campo3 As String = ""

            If dtRecebidas.Rows.Count > 0 Then

                For Each dr As DataRow In dtRecebidas.Rows

                    Dim drExcel As DataRow = dtExcel.NewRow

                    drExcel("Documento") = dr.Item("Doc").ToString
                    drExcel("Pagamento") = FormatDateTime(CDate(dr.Item("DEmis").ToString), DateFormat.ShortDate)
                    drExcel("Vencimento") = FormatDateTime(CDate(dr.Item("DVenc").ToString), DateFormat.ShortDate)
                    ' Pagamento is filled from the row's DEmis and Valor from its Pago amount, not
                    ' from the document's face value.
                    drExcel("Valor") = FormatNumber(dr.Item("Pago").ToString, 2)
                    drExcel("CNPJ") = dr.Item("CPFCNPJ").ToString.Trim
                    drExcel("Serie") = "1"

                    ' The lookup key is Doc with the piece that PegarParteDeUmaString returns for
                    ' "-" removed. If nothing remains, the full Doc is used.
                    predoc = PegarParteDeUmaString(dr.Item("Doc").ToString, "-")
                    predoc = dr.Item("Doc").ToString.Replace(predoc, "")

                    If predoc.Trim = "" Then predoc = dr.Item("Doc").ToString

                    ' The key is matched as a LIKE prefix, and only the first matching purchase is
                    ' consulted. Serie stays "1" unless that purchase has a non-empty Serie.
                    campo1 = "DOC Like '" & predoc & "%'"


                    dv.RowFilter = campo1

                    If dv.Count > 0 Then
                        If dv.Item(0).Row.Item("Serie").ToString <> "" Then drExcel("Serie") = dv.Item(0).Row.Item("Serie").ToString
                    End If

                    ' The filter is cleared after each lookup so the view does not keep the
                    ' previous row's filter.
                    dv.RowFilter = ""


                    ' The "multa" column name resolves to the Multa column, because DataRow column
                    ' lookup ignores case when the name is unique. The fine is always 0.
                    drExcel("multa") = 0
                    drExcel("Juros") = FormatNumber(isNumero(dr.Item("Juro").ToString), 2)
                    drExcel("Desconto") = FormatNumber(isNumero(dr.Item("Desc").ToString), 2)
                    drExcel("Local") = "CAIXA"

                    ' Local starts as CAIXA. Bank document types take the bank name of the first
                    ' bank movement whose DOC starts with the same key, CAR marks a credit
                    ' installment, and any other type stays CAIXA.
                    Select Case dr.Item("TDoc").ToString
                        Case "BOL", "BCO", "CCD", "CHQ"

                            campo2 = "DOC Like '" & predoc & "%'"

                            dv2.RowFilter = campo2
                            If dv2.Count > 0 Then

                                drExcel("Local") = "BANCO : " & dv2.Item(0).Row.Item("NBCo").ToString

                            End If

                            dv2.RowFilter = ""

                        Case "CAR"
                            drExcel("Local") = "PARCELA CRÉDIÁRIO"
                        Case "DIN"
                            drExcel("Local") = "CAIXA"

                    End Select

                    dtExcel.Rows.Add(drExcel)
                    dtExcel.AcceptChanges()

                Next

            End If


            _ObterRelacaoCX_Banco = Nothing
            dv2 = Nothing
            dt2 = Nothing
            _ObterRelacaoCX_Banco = Nothing
            dv = Nothing
            dt = Nothing


            Dim Salvar As New SaveFileDialog

            Salvar.InitialDirectory = CStr(0)

            Salvar.Filter = "Arquivo Excel|*.xlsx"
            Salvar.Title = "Salvar Como Arquivo do Excel"
            Salvar.ShowDialog()

            ' A cancelled dialog leaves FileName empty, so nothing is written.
            If Salvar.FileName.Equals("") Then
                Exit Sub

            End If

            ' ClosedXML names the worksheet after the table name when a DataTable is added.
            dtExcel.TableName = "CONTAS PAGAS"

            Dim libro As New ClosedXML.Excel.XLWorkbook

            libro.Worksheets.Add(dtExcel)


            libro.SaveAs(Salvar.FileName)

            libro.Dispose()

            ' Opens the saved file with the program associated with .xlsx.
            System.Diagnostics.Process.Start(Salvar.FileName)

        Catch ex As Exception

            ' Any failure while querying, building or saving shows this generic export message.
            frmModalGlobal = New MetroMessageBox("Erro ao Exportar .", "Ocorreu um erro inesperado na tentativa de Gravar os dados de Sua planilha.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    Private Sub dtInicio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtInicio.ValueChanged

    End Sub

    Private Sub dtFim_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtFim.ValueChanged

    End Sub

    ''' <summary>
    ''' Leaving the type combo with index 1 selected resets both date pickers to today. In every
    ''' case the list is then reloaded and the parameter text is selected for typing.
    ''' </summary>
    Private Sub cboFiltrarTipo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFiltrarTipo.Leave
        If cboFiltrarTipo.SelectedIndex = 1 Then

            dtInicio.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
            dtFim.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)


        End If

        Relaciona(0)

        txtParametro.SelectAll()
        txtParametro.Focus()

    End Sub

End Class
