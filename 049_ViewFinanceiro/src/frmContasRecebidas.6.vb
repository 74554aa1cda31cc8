' Implements the printing, filtering and reversal actions of the received-accounts form, all
' driven by the rows of the dvDocumentos grid. Printing copies the visible grid rows, the client
' data and the logged-in company's data into typed report tables, then hands them to a
' frmParametro window. Filtering and refresh handlers run Relaciona or RelacaoContas according to
' the filter combo. The reversal handler deletes each ticked record through ExcluirCX_RecebidasBo
' and writes a log entry for each one. Every grid loop stops at the first row whose ID cell is
' blank.
Imports System.Data
Imports Loguin.Entidades
Imports Loguin.BLL
Imports Financeiro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Microsoft.VisualBasic
Imports Solar.Core
Imports System
Imports RPT.Financeiro.Recebidas_1


Partial Public Class frmContasRecebidas
    Inherits System.Windows.Forms.Form

#Region "Atributos Privados"

#End Region

#Region "Atributos Publicos "

#End Region

#Region "Metodos"
    ''' <summary>
    ''' Builds the report data set from the grid and opens the parameter form. Any answer other than
    ''' No to the bank grouping question counts as yes, so closing the box also selects grouping.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            If dvDocumentos.Rows.Count > 0 Then
                Dim ConfirmaDesmembramento As Integer = 0
                frmModalGlobal = New MetroMessageBox("A Escolha é sua !!!", "Deseja agrupar as baixas por BANCO ?", 5, 1, "", "", False, False, "")
                Call frmModalGlobal.ShowDialog()
                Dim va As DialogResult = frmModalGlobal.DialogResult
                Select Case va
                    Case Windows.Forms.DialogResult.No
                        ConfirmaDesmembramento = 0
                    Case Else
                        ConfirmaDesmembramento = 1
                End Select

                ' Fresh typed tables on each click, so rows from an earlier print are not carried
                ' over.
                dtEmpresa = New dsRecebidas1.dtEmpresaDataTable
                dtRecebidas1 = New dsRecebidas1.dtRecebidas1DataTable
                dtGrafico = New dsRecebidas1.dtGraficoDataTable

                Dim dr As DataRow
                ' The previous parameter form is disposed if one exists; the empty Catch absorbs
                ' the failure when none was created yet.
                Try
                    oFormPrinter.Dispose()
                Catch ex As Exception

                End Try
                oFormPrinter = New frmParametro
                ' A single company header row. The report reads its issuer data from this table.
                dr = dtEmpresa.NewRow
                dr("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim()
                dr("Fant") = DadosEmpresaLogada.Fant.ToString.Trim()
                dr("End") = DadosEmpresaLogada.End.ToString.Trim()
                dr("Bair") = DadosEmpresaLogada.Bair.ToString.Trim()
                dr("Cid") = DadosEmpresaLogada.Cid.ToString.Trim()
                dr("UF") = DadosEmpresaLogada.UF.ToString.Trim()
                dr("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim())
                dr("Fone") = DadosEmpresaLogada.Fone.ToString.Trim()
                dr("Email") = DadosEmpresaLogada.email.ToString.Trim()
                ' The document number is shown as a CNPJ when it validates as one after stripping
                ' formatting, otherwise it is formatted as a CPF.
                If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim(), True, True)) Then
                    dr("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim())
                Else
                    dr("CGC") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim())
                End If
                dr("IE") = DadosEmpresaLogada.IE.ToString.Trim()
                dtEmpresa.Rows.Add(dr)
                dtEmpresa.AcceptChanges()

                Call Wait.BLL.Wait.Show("Aguarde..." & vbCrLf & "Preparando dados para Impressão.")
                Call DadosDoSacaco(0)
                ' dvSacado is built from dtSacado before the loop, so each RowFilter below applies
                ' to that view and not to the table that dtSacado is later reassigned to.
                Dim dvSacado As DataView = ConvertDataTableParaDataView(dtSacado)
                Dim dvRecebidas As DataView = ConvertDataTableParaDataView(dtRecebidas)
                Dim dtRESULTADO As DataTable = New DataTable
                For i = 0 To dvDocumentos.Rows.Count - 1
                    ' A blank ID marks the end of the real rows, so nothing after it is printed.
                    If dvDocumentos.Rows(i).Cells("ID").Value.ToString.Trim() = "" Then
                        Exit For
                    End If
                    dr = dtRecebidas1.NewRow
                    filtro = "CClifor = " + dvDocumentos.Rows(i).Cells("CClifor").Value.ToString()
                    dvSacado.RowFilter = filtro
                    ' When the client code matches, dtSacado becomes just that client's rows. The
                    ' row 0 read below then holds that client's data.
                    If dvSacado.Count > 0 Then
                        dtSacado = dvSacado.ToTable
                    End If
                    dr("CClifor") = ZeroFill(dtSacado.Rows(0)("CClifor").ToString, 5)
                    dr("NClifor") = dtSacado.Rows(0)("NClifor").ToString
                    Dim DEStino As String
                    ' CPF is preferred and CGC is the fallback when CPF is blank. If reading CPF
                    ' throws, CGC is used as well.
                    Try
                        DEStino = dtSacado.Rows(0)("CPF").ToString
                        If DEStino.Trim = "" Then
                            DEStino = dtSacado.Rows(0)("CGC").ToString
                        End If
                    Catch ex As Exception
                        DEStino = dtSacado.Rows(0)("CGC").ToString
                    End Try
                    dr("Origem1") = dvDocumentos.Rows(i).Cells("Origem1").Value
                    dr("CPFCNPJ") = DEStino
                    ' Money values are stored as text with two decimals, so the report receives
                    ' them already formatted.
                    dr("Valor") = FormatNumber(dvDocumentos.Rows(i).Cells("Valor").Value, 2)
                    dr("Recebido") = FormatNumber(dvDocumentos.Rows(i).Cells("Recebido").Value, 2)
                    dr("Juro") = FormatNumber(dvDocumentos.Rows(i).Cells("Juro").Value, 2)
                    dr("Desc") = FormatNumber(dvDocumentos.Rows(i).Cells("Desc").Value, 2)
                    dr("Doc") = dvDocumentos.Rows(i).Cells("Doc").Value
                    dr("CCOnta") = ZeroFill(dvDocumentos.Rows(i).Cells("CCOnta").Value.ToString, 5)
                    dr("NConta") = dvDocumentos.Rows(i).Cells("NConta").Value
                    dr("Atraso") = dvDocumentos.Rows(i).Cells("atraso").Value
                    ' A bad or empty date leaves all date fields after it unset without stopping
                    ' the row. mesAno takes the last seven characters of the short date, which
                    ' with a dd/MM/yyyy format is the MM/yyyy part.
                    Try
                        dr("DVenc") = FormatDateTime(dvDocumentos.Rows(i).Cells("DVenc").Value, DateFormat.ShortDate)
                        dr("DEmis") = FormatDateTime(dvDocumentos.Rows(i).Cells("DEmis").Value, DateFormat.ShortDate)
                        dr("DMov") = FormatDateTime(dvDocumentos.Rows(i).Cells("DMov").Value, DateFormat.ShortDate)
                        Dim mesano As String = FormatDateTime(dvDocumentos.Rows(i).Cells("DMov").Value, DateFormat.ShortDate)
                        mesano = Microsoft.VisualBasic.Right(mesano, 7)
                        dr("mesAno") = mesano
                    Catch ex As Exception

                    End Try
                    ' Rows without bank columns or values get bank code 0 and empty names, so
                    ' grouping by bank still has a key.
                    Try
                        dr("CBCo") = dvDocumentos.Rows(i).Cells("CBCo").Value.ToString
                        dr("NBCo") = dvDocumentos.Rows(i).Cells("NBCo").Value.ToString
                        dr("CCor") = dvDocumentos.Rows(i).Cells("CCor").Value.ToString
                    Catch ex As Exception
                        dr("CBCo") = 0
                        dr("NBCo") = ""
                        dr("CCor") = ""
                    End Try
                    dtRecebidas1.Rows.Add(dr)
                    dtRecebidas1.AcceptChanges()
                Next
                ' The shared data set is replaced and holds only the receipts table and the
                ' company table.
                ds.Dispose()
                ds = New DataSet
                Call Wait.BLL.Wait.Close()
                Call Wait.BLL.Wait.Show("Aguarde..." & vbCrLf & "Carregando Formulário de parâmetros.")
                ds.Tables.Add(dtRecebidas1)
                ds.Tables.Add(dtEmpresa)
                ds.AcceptChanges()
                ' The yes answer is turned into report selector 13. No keeps 0, so the parameter
                ' form picks the layout from qRpt.
                If ConfirmaDesmembramento = 1 Then ConfirmaDesmembramento = 13
                oFormPrinter.executavelUninfe = executavelUninfe
                oFormPrinter._pathApp = _pathApp
                oFormPrinter.usuario = usuario
                oFormPrinter.DadosEmpresaLogada = DadosEmpresaLogada
                oFormPrinter.LinhaConexao = LinhaConexao
                oFormPrinter.dtConfigGeral = dtConfigGeral
                oFormPrinter.ds = ds
                oFormPrinter.qRpt = ConfirmaDesmembramento
                ' The period shown on the report comes from the form's date pickers, not from the
                ' printed rows.
                oFormPrinter.dtfim = FormatDateTime(dtFim.Value, DateFormat.ShortDate)
                oFormPrinter.dini = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
                ' Tells the parameter form that its parameters were filled in by code, not entered
                ' on screen.
                oFormPrinter.parametrosPelaTela = False
                Call Wait.BLL.Wait.Close()
                ' Shown non-modally, so this form stays usable while the parameter window is open.
                oFormPrinter.Show()
            Else
                Call Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Não existem informações para serem impressas.", 6, 0, "", "", False, False, "")
                Call frmModalGlobal.ShowDialog()
            End If

        Catch ex As Exception
            Call Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            Call frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Down moves focus into the grid. Enter runs the search that fits the selected filter.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            ' Rows(0) is assumed to exist when moving into the grid.
            dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
            dvDocumentos.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Index 4 is the account filter. Up to the first five characters of the text are read
            ' as a numeric account code, so "00123 - Name" gives account 123.
            If cboFiltrar.SelectedIndex = 4 Then
                Dim conta As Integer = 0
                If txtParametro.Text.Trim <> "" Then
                    Try
                        If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtParametro.Text.Trim, 5)) > 0 Then
                            conta = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtParametro.Text.Trim, 5)))
                            Call RelacaoContas(conta)
                            dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
                            dvDocumentos.Focus()
                        Else
                            If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtParametro.Text.Trim, 5)) > 0 Then
                                ChamaFormPesquisaContas(0)
                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6, 0, "", "", False, False, "")
                                Call frmModalGlobal.ShowDialog()
                            End If
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                        Call frmModalGlobal.ShowDialog()
                    End Try
                Else
                    ' An empty parameter opens the account search instead of filtering.
                    Call ChamaFormPesquisaContas(0)
                End If
            Else
                ' For Saldo and Valor, Enter only moves into the grid and does not reload.
                If cboFiltrar.Text.Trim() <> "Saldo" And cboFiltrar.Text.Trim() <> "Valor" Then
                    Call Relaciona(0)
                Else
                    dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
                    dvDocumentos.Focus()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes every receipt whose estornar box is ticked. It first checks the Permis04 flag of the
    ''' user's first permission row and asks for confirmation.
    ''' </summary>
    Private Sub btnCancelarItem_Click(sender As Object, e As System.EventArgs) Handles btnCancelarItem.Click
        If CBool(permissaoUsuario.Rows(0)("Permis04")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            Call frmModalGlobal.ShowDialog()
        Else
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
            Call frmModalGlobal.ShowDialog()
            Dim va As DialogResult = frmModalGlobal.DialogResult
            Select Case va
                Case Windows.Forms.DialogResult.No
                    ' Only an explicit No cancels. Any other result of the confirmation box goes
                    ' ahead with the deletion.
                    Call Me.Select()
                    Exit Sub
            End Select
            Dim executado As Boolean = False
            Call Wait.BLL.Wait.Show("Aguarde enquanto processamos seu pedido.")
            ' Rows are processed in grid order up to the first blank ID. Unticked rows are
            ' skipped.
            For i = 0 To dvDocumentos.Rows.Count - 1
                If dvDocumentos.Rows(i).Cells("ID").Value.ToString = "" Then
                    Exit For
                End If
                If CBool(dvDocumentos.Rows(i).Cells("estornar").Value) = True Then
                    ' A new business object and entity are made for each row, carrying only the
                    ' record ID to delete.
                    _ExcluirRecebidas = New ExcluirCX_RecebidasBo()
                    _CX_RECEBIDAS = New CX_RECEBIDAS
                    _CX_RECEBIDAS.ID = CInt(Val(dvDocumentos.Rows(i).Cells("ID").Value.ToString))
                    _ExcluirRecebidas._CX_Recebidas = _CX_RECEBIDAS
                    executado = _ExcluirRecebidas.ExcluirCX_Recebidas()
                    ' A failed deletion stops the loop with an exception. Rows already deleted
                    ' before it are not restored.
                    If Not executado Then
                        Call Wait.BLL.Wait.Close()
                        Throw New ExcluirCX_RecebidasExceptions("Não conseguimos concluir com êxito esta operação." & _
                                                                vbCrLf & _
                                                            "Excluir movimento de CONTAS PAGAS do documento  : " & _
                                                                dtContaRecebida.Rows(0)("DOc").ToString())
                    End If
                    _log = New KeyLog
                    ' The log key combines the user code, the user name and today's short date
                    ' with its formatting stripped. Entries are written under the application
                    ' path's LOG folder.
                    Dim StrLOG As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
                    msgLog = "Excluiu Contas RECEBIDAS relacionado ao documento : " & dvDocumentos.Rows(i).Cells("DOc").Value.ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp + "\LOG\", msgLog, StrLOG)
                    _log = Nothing
                    GC.Collect()
                    Call Wait.BLL.Wait.Close()
                End If
            Next
            Call Wait.BLL.Wait.Close()
            _ExcluirRecebidas = Nothing
            _CX_RECEBIDAS = Nothing
            ' executado holds only the last deletion result. If no row was ticked it stays False,
            ' and no success message is shown.
            If executado Then
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "O(s) Registro(s) selecionado(s) fo(i)(ram) Excluído(s) com Sucesso." & vbCrLf & _
                                               "isto não implicará na movimentação do Fluxo Financeiro.", 0, 0, "", "", False, False, "")
                Call frmModalGlobal.ShowDialog()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the grid with the current filter settings.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        Call Relaciona(0)
    End Sub

    ''' <summary>
    ''' Leaving the type combo with index 1 selected sets both date pickers to today before
    ''' reloading. Focus then returns to the parameter box with its text selected, ready for new
    ''' input.
    ''' </summary>
    Private Sub cboFiltrarTipo_Leave(sender As Object, e As System.EventArgs) Handles cboFiltrarTipo.Leave
        If cboFiltrarTipo.SelectedIndex = 1 Then
            dtInicio.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
            dtFim.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        End If
        Call Relaciona(0)
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

#End Region
End Class
