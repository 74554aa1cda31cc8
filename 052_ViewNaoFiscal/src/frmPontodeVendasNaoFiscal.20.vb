' Handles the user actions of the non-fiscal point-of-sale form: choosing the client and the
' internal operation by code, removing items, cancelling a loaded document, opening payment
' capture and printing. A code typed into a text box is read from its first five characters and
' passed to a loader routine, and Enter on an empty box opens a search form instead. The
' blPesquisando flag separates a new document from one loaded by search. Removing items needs a
' new document, cancelling and printing need a loaded one, and after payment a new document is
' saved while a loaded one is edited. Each child form is given the session context (connection,
' user, permissions, company data, configuration) before it is shown, and a successful save or
' cancel ends with Padrao followed by CarregaConfiguracoes.
Imports System.Drawing.Drawing2D
Imports Solar
Imports Solar.Core
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports Key.Entidades
Imports Vendas.BLL
Imports GENERIC.BLL
Imports Cadastro.BLL
Imports ChamaBoleto.BLL
Imports Loguin.Entidades
Imports Loguin.BLL
Imports RPT.Vendas.Generic
Imports Key.EmpresaBLL
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Classes
Imports Solar.Estrutura
Imports EmailUnidanfe.BLL
Imports View.Fiscal
Imports System.Data.OleDb
Imports View.Financeiro

Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the tooltip from the first row of dtCoi only, so nothing is set until an operation
    ''' has been loaded. Each flag column is used directly as an If condition, so it must hold a
    ''' value that converts to Boolean.
    ''' </summary>
    Private Sub picInfoCoi_MouseHover(sender As Object, e As EventArgs) Handles picInfoCoi.MouseHover
        If dtCoi.Rows.Count > 0 Then
            Dim msg As String = "A operação interna " & txtCCoi.Text & vbCrLf
            msg &= "Está previamente configurada para movimentar." & vbCrLf
            msg &= "---------------------------------------------------" & vbCrLf
            If dtCoi.Rows(0).Item("Areceber") Then
                msg &= "Contas à Receber" & vbCrLf
            End If

            If dtCoi.Rows(0).Item("Apagar") Then
                msg &= "Contas à Pagar" & vbCrLf
            End If

            If dtCoi.Rows(0).Item("CXV") Then
                msg &= "Movimento de Caixa" & vbCrLf
            End If

            If dtCoi.Rows(0).Item("Comis") Then
                msg &= "Comissão" & vbCrLf
            End If

            If dtCoi.Rows(0).Item("Fisico") Then
                ' A Tipo of "E" gives the stock-entry wording, and any other value, including an
                ' empty one, gives the stock-exit wording.
                msg &= If(dtCoi.Rows(0).Item("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FÍSICO" & vbCrLf
            End If

            If dtCoi.Rows(0).Item("Fiscal") Then
                msg &= If(dtCoi.Rows(0).Item("Tipo").ToString = "E", "Entrada no ", "Saída de") & " Estoque FISCAL" & vbCrLf
            End If

            msg &= "---------------------------------------------------"
            ToolTip1.SetToolTip(picInfoCoi, msg)
        End If

    End Sub
    ''' <summary>
    ''' The wait overlay is shown only for the duration of the synchronous load of the operation
    ''' list.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Wait.BLL.Wait.Show("Por favor Aguarde !!!")
        CarregarRelacaoCOI(True, 0)
        Wait.BLL.Wait.Close()
    End Sub
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Wait.BLL.Wait.Show("Por favor Aguarde !!!")
        CarregarRelacaoClientes()
        Wait.BLL.Wait.Close()
    End Sub
    ''' <summary>
    ''' Opens the people registration form without a dialog, so this sale form stays usable while it
    ''' is open. The form receives the same session context that this form holds.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frna As New VIew.Cadastros.frmPessoas
        frna.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frna.dtConfigGeral = dtConfigGeral
        frna._pathApp = _pathApp
        frna.executavelUninfe = executavelUninfe
        frna.permissaoUsuario = permissaoUsuario
        frna.usuario = usuario
        frna.DadosEmpresaLogada = DadosEmpresaLogada
        frna.LinhaConexao = LinhaConexao
        frna.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frna.ShowInTaskbar = True
        frna.Show()
        Wait.BLL.Wait.Close()
    End Sub
    ''' <summary>
    ''' Clearing the client code drops the loaded client by swapping in an empty table, not Nothing,
    ''' so code that reads dtPessoa still finds a table. Every client indicator icon returns to its
    ''' black default image, and each one's Tag is set back to "p" with it.
    ''' </summary>
    Private Sub txtCClifor_TextChanged(sender As Object, e As EventArgs) Handles txtCClifor.TextChanged
        If txtCClifor.Text.Trim = "" Then
            dtPessoa = Nothing
            dtPessoa = New DataTable

            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
            picEnderecoCobranca.Tag = "p"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            picFazendaCliente.Tag = "p"
            picObsdoCliente.Image = My.Resources.detalhes128Preto
            picObsdoCliente.Tag = "p"
            picVIp.Image = My.Resources.vip128Preto
            picVIp.Tag = "p"
            picFaturarAcima.Image = My.Resources.faturarAcimade128Preto
            picFaturarAcima.Tag = "p"
            picStatus.Image = My.Resources.StatusNaoDefinido128
            picStatus.Tag = "p"
        End If
    End Sub
    ''' <summary>
    ''' Only Enter acts. The code comes from the first five characters, so "123 - CLIENTE" gives
    ''' Left 5 = "123 -", Val = 123, and RelacaoPessoa(123, ""). Focus then moves to the operation
    ''' box.
    ''' </summary>
    Private Sub txtCClifor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCClifor.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Dim qPessoas As Int32 = 0
            If txtCClifor.Text.Trim <> "" Then
                Try
                    ' Text with no leading number, such as "ABC", gives Val 0 and ends in the
                    ' "select a recipient" message instead of a lookup.
                    If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                        qPessoas = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                        RelacaoPessoa(qPessoas, "")
                        txtCCoi.Focus()
                    Else
                        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa()
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Destinatário.", 6, 0)
                            frmModalGlobal.ShowDialog()
                        End If

                    End If

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' Enter on an empty box opens the client search form.
                ChamaFormPesquisaPessoa()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the client box: the first five characters give the operation code, e.g.
    ''' "00045" gives 45 and RelacaoCOI(45, True, True).
    ''' </summary>
    Private Sub txtCCoi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCCoi.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Dim qCOI As Int32 = 0
            If txtCCoi.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCCoi.Text.Trim, 5)) > 0 Then

                        qCOI = Val(ExtencaoSolar.Left(txtCCoi.Text.Trim, 5))
                        RelacaoCOI(qCOI, True, True)
                        ' After the operation loads, the product search text is selected and the
                        ' cursor moves to the product field, so the user can start entering items.
                        txtBuscaProdutos.SelectAll()
                        txtNProd.Focus()
                    Else
                        If Val(ExtencaoSolar.Left(txtCCoi.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaCOI(False)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Operação Interna.", 6, 0)
                            frmModalGlobal.ShowDialog()

                        End If

                    End If

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' Enter on an empty box opens the operation search form, passing False.
                ChamaFormPesquisaCOI(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removing an item needs a selected row (qRowSelecionada not 99999), at least one grid row and
    ''' a new document (blPesquisando False). The grid's uncommitted new row is never removed.
    ''' </summary>
    Private Sub btnCancelarItem_Click(sender As Object, e As EventArgs) Handles btnCancelarItem.Click

        If qRowSelecionada <> 99999 AndAlso dgvProdutos.RowCount > 0 AndAlso Not blPesquisando Then
            If Not dgvProdutos.CurrentRow.IsNewRow Then
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Produto ?", 5, 0)
                frmModalGlobal.ShowDialog()
                If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.No Then : Me.Select() : Exit Sub : End If
                dgvProdutos.Rows.RemoveAt(dgvProdutos.CurrentRow.Index)
                dgvProdutos.Refresh()
                ' The totals are recalculated from the remaining rows. When the total drops to
                ' zero or below, e.g. after the last item is removed, Padrao resets the form to a
                ' blank sale.
                recalculaGrid()
                If isNumero(txtVTotal.Text.Trim) <= 0 Then Padrao()
                ' Timer1 is enabled again on both the removal path and the refusal path.
                Timer1.Enabled = True
            End If
        Else
            frmModalGlobal = New MetroMessageBox("Não vamos prosseguir.", "Só é possível excluir um item de um documento NOVO que contenha produtos.", 6, 0)
            frmModalGlobal.ShowDialog()
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Cancelling a document needs the Permis04 flag in the first permission row, then a Yes in the
    ''' confirmation dialog. Past that point it acts only on a loaded document (blPesquisando). For
    ''' a new document nothing more happens.
    ''' </summary>
    Private Sub SolarUIButton1_Click(sender As Object, e As EventArgs) Handles SolarUIButton1.Click
        If Not permissaoUsuario.Rows(0).Item("Permis04") Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0)
        frmModalGlobal.ShowDialog()
        If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.No Then : Me.Select() : Exit Sub : End If

        ' A loaded document can be cancelled only after a release requested through the blocking
        ' form, described with the document number in txtDoc. Its LIBERADO result decides whether
        ' to go on.
        If blPesquisando Then
            frmModalGlobal = New MetroMessageBox("Temos um problema.", "Para Excluir / Deletar um documento é necessário liberação por senha" & vbCrLf & "Deseja Abrir pedido de Liberação ?", 5, 0)
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes
                    Dim frna As New View.Fiscal.frmBloqueio
                    frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    frna.dtConfigGeral = dtConfigGeral
                    frna._pathApp = _pathApp
                    frna.executavelUninfe = executavelUninfe
                    frna.permissaoUsuario = permissaoUsuario
                    frna.usuario = usuario
                    frna.DadosEmpresaLogada = DadosEmpresaLogada
                    frna.LinhaConexao = LinhaConexao
                    frna.ShowInTaskbar = True
                    frna.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA CANCELAR UM DOCUMENTO : " & vbCrLf & "Documento : " & txtDoc.Text.Trim
                    frna._Doc = txtDoc.Text.Trim
                    frna.ShowDialog()
                    ' The blocking form is disposed on both outcomes. Only a granted release falls
                    ' through to ExcluirRegistro.
                    If frna.LIBERADO Then
                        frna.Dispose()
                        GC.Collect()
                    Else
                        frna.Dispose()
                        GC.Collect()
                        frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbCrLf & "Você deve resolver o problema para que este processo seja liberado.", 6, 0)
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If
                Case Windows.Forms.DialogResult.No
                    frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6, 0)
                    frmModalGlobal.ShowDialog()
                    Exit Sub
            End Select
            ExcluirRegistro()

            ' The retorno field is checked right after ExcluirRegistro. When it is True the
            ' success message is shown and the form is reset and its configuration reloaded.
            If retorno Then
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Documento Cancelado com Sucesso !!!", 0, 0)
                frmModalGlobal.ShowDialog()
                Padrao()
                CarregaConfiguracoes()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Payment capture runs its checks in a fixed order, and each failure closes the wait overlay,
    ''' shows a message and stops: the Permis03 permission (only in the branch where
    ''' btnPesquisar.Tag holds "sim"), then operation, client, restrictions and a positive total.
    ''' </summary>
    Private Sub btnReceber_Click(sender As Object, e As EventArgs) Handles btnReceber.Click

        If btnPesquisar.Tag Is "sim" Then
            If Not permissaoUsuario.Rows(0).Item("Permis03") Then
                frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If
        If txtCCoi.Text.Trim = "" Then
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Temos um problema.", "Por favor escolha uma Operação Interna", 6, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If txtCClifor.Text.Trim = "" Then
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Temos um problema.", "Por favor escolha um Cliente", 6, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' VerificaRestricoes_1 returning False blocks the sale. MotivoBloqueio is shown only when
        ' it has text, so a block with no reason exits without a message.
        If Not VerificaRestricoes_1() Then
            If MotivoBloqueio.Trim <> "" Then
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Temos um problema.", MotivoBloqueio, 6, 0)
                frmModalGlobal.ShowDialog()
            End If
            Wait.BLL.Wait.Close()
            Exit Sub
        End If

        If isNumero(txtVTotal.Text.Trim) <= 0 Then
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Esta certo disso ?", "Seu documento não tem um valor Total !!!", 2, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' A receiving form left from an earlier call that still holds data is disposed. When
        ' oFormRecebimento is still Nothing, the resulting exception is swallowed, so the first
        ' call goes on normally.
        Try
            If oFormRecebimento.temDados Then
                oFormRecebimento.Dispose()
                oFormRecebimento = Nothing
                oFormRecebimento = New frmRecebimentoPDV
            End If
        Catch ex As Exception
        End Try

        ' "Caixa Livre" in the document box means there is no open document, so no payment form is
        ' opened.
        If txtDoc.Text = "Caixa Livre" Then Exit Sub

        ' A fresh receiving form is created on every call, so no payment state carries over.
        ' temDados starts False and becomes the signal that payment was captured.
        oFormRecebimento = New frmRecebimentoPDV
        frmRecebimentoPDV.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormRecebimento.dtConfigGeral = dtConfigGeral
        oFormRecebimento._pathApp = _pathApp
        oFormRecebimento.executavelUninfe = executavelUninfe
        oFormRecebimento.permissaoUsuario = permissaoUsuario
        oFormRecebimento.usuario = usuario
        oFormRecebimento.DadosEmpresaLogada = DadosEmpresaLogada
        oFormRecebimento.LinhaConexao = LinhaConexao
        oFormRecebimento.ShowInTaskbar = True
        oFormRecebimento.temDados = False
        ' The total is passed to two decimal places using the current culture's separators, e.g. a
        ' total of 12.5 becomes "12.50" or "12,50".
        oFormRecebimento.txtValordocumento.Text = (FormatNumber(isNumero(txtVTotal.Text.Trim), 2))
        oFormRecebimento.dtCOI = dtCoi
        oFormRecebimento.dtPessoa = dtPessoa
        oFormRecebimento.txtDoc = txtDoc.Text.Trim
        oFormRecebimento.doNaoFiscal = True
        ' If no issue date was set, today's short date is used, and the chosen date is also kept
        ' in dtEmissao.
        If dtEmissao.Trim = "" Then dtEmissao = FormatDateTime(Now, DateFormat.ShortDate)

        oFormRecebimento.dtEmissao = FormatDateTime(dtEmissao, DateFormat.ShortDate)
        oFormRecebimento.ShowDialog()

        ' After the modal form closes, a new document is saved with IniciaGravacao and a loaded
        ' one is updated with IniciaEdicao. Only a True result resets the form.
        If oFormRecebimento.temDados Then

            Dim rtn As Boolean = False
            If Not blPesquisando Then
                rtn = IniciaGravacao()
            Else
                rtn = IniciaEdicao()
            End If
            If rtn Then
                Padrao()
                CarregaConfiguracoes()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Printing works only for a loaded document. A checked chpPrint1a1 sends it to
    ''' ImprimirDocumento1a1 instead of ImprimirDocumento.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        If blPesquisando Then
            If Not chpPrint1a1.Checked Then
                ImprimirDocumento()
            Else
                ImprimirDocumento1a1()
            End If
        Else
            frmModalGlobal = New MetroMessageBox("Buscar um Documento antes.", "Este recurso só está habilitado para documentos já EMITIDOS e autorizados." & vbCrLf & "Então pesquise um documento para iniciar a impressão dele !!!", 6, 0)
            frmModalGlobal.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' The label runs the same printing logic as the picture box beside it, so any change to one
    ''' should be made to both.
    ''' </summary>
    Private Sub Label27_Click(sender As Object, e As EventArgs) Handles Label27.Click
        If blPesquisando Then
            If Not chpPrint1a1.Checked Then
                ImprimirDocumento()
            Else
                ImprimirDocumento1a1()
            End If
        Else
            frmModalGlobal = New MetroMessageBox("Buscar um Documento antes.", "Este recurso só está habilitado para documentos já EMITIDOS e autorizados." & vbCrLf & "Então pesquise um documento para iniciar a impressão dele !!!", 6, 0)
            frmModalGlobal.ShowDialog()
        End If
    End Sub
End Class
