' This partial class handles the service lines of a service-invoice (NFS-e) form. It copies a
' selected dgvProdutos row back into the edit fields, and it validates the edit fields and appends
' them to the grid as a new row. It also obtains the next RPS number to name the document, deletes
' a registered service, and deletes the stock movement of the current document, writing a log
' entry for each deletion. The methods share form-level state: dtPessoa, dtCOI, dtVendedor,
' ultimoRPS, retorno, _log and frmModalGlobal. ObterUltimoRPS must set ultimoRPS before
' NovoCodigoNFse uses it. Known failures are shown as MetroMessageBox dialogs instead of being
' rethrown.
Imports System.Data.OleDb
Imports System.String
Imports System.IO.TextReader
Imports NFe.Classes
Imports DFe.Classes
Imports System.Security.Cryptography
Imports NFe.Utils
Imports NFe.Danfe
Imports DFe.Danfe
Imports DFe.Utils
Imports Solar.Fiscal
Imports Solar.Core
Imports View.Fiscal.frmTransporte
Imports Extencoes_Solar.MyStrings
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Fiscal.Notas
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Key
Imports Key.Entidades
Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads row linha of dgvProdutos into the edit fields, reading each cell by the same name that
    ''' AdicionarServicoGrid writes, so both methods must change together. Each numeric cell is
    ''' parsed with isNumero and shown by FormatNumber with 2 decimals.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionadaProdutos(linha As Integer)
        Dim itemLeiAux As String

        If dgvProdutos.RowCount > 0 Then
            With dgvProdutos
                ' A negative index, such as -1, returns without touching any field or showing a
                ' message.
                If Val(linha) < 0 Then
                    Return
                End If
                ' The cell at position 1 decides whether the row counts as filled in; if it is
                ' blank, the user gets a message and no field is loaded.
                itemLeiAux = .Rows(linha).Cells(1).Value.ToString()

                If itemLeiAux.Trim() <> "" Then
                    ' The code is padded by ZeroFill to width 5, the same width used when the row
                    ' was created.
                    txtCProd.Text = ZeroFill(.Rows(linha).Cells("CProd").Value.ToString(), 5)
                    txtNProd.Text = .Rows(linha).Cells("NProd").Value.ToString().Trim
                    txtQuant.Text = FormatNumber(isNumero(.Rows(linha).Cells("qCOM").Value.ToString().Trim), 2)
                    txtVTotProd.Text = FormatNumber(isNumero(.Rows(linha).Cells("subTotal").Value.ToString().Trim), 2)
                    txtQuant.Text = FormatNumber(isNumero(.Rows(linha).Cells("qCOM").Value.ToString().Trim), 2)
                    txtValor.Text = FormatNumber(isNumero(.Rows(linha).Cells("vUnCom").Value.ToString().Trim), 2)
                    txtvDesc.Text = FormatNumber(isNumero(.Rows(linha).Cells("DescontoIncondicionado").Value.ToString().Trim), 2)
                    txtDeducoes.Text = FormatNumber(isNumero(.Rows(linha).Cells("ValorDeducoes").Value.ToString().Trim), 2)
                    txtValorPis.Text = FormatNumber(isNumero(.Rows(linha).Cells("ValorPis").Value.ToString().Trim), 2)
                    txtValorCofins.Text = FormatNumber(isNumero(.Rows(linha).Cells("ValorCofins").Value.ToString().Trim), 2)
                    txtValorCsll.Text = FormatNumber(isNumero(.Rows(linha).Cells("ValorCsll").Value.ToString().Trim), 2)
                    txtValorInss.Text = FormatNumber(isNumero(.Rows(linha).Cells("ValorInss").Value.ToString().Trim), 2)
                    txtValorIr.Text = FormatNumber(isNumero(.Rows(linha).Cells("ValorIr").Value.ToString().Trim), 2)
                    txtAliquota.Text = FormatNumber(isNumero(.Rows(linha).Cells("Aliquota").Value.ToString().Trim), 2)

                    'ITEM DA LEI
                    txtItemLei.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(.Rows(linha).Cells("Column1").Value.ToString().Trim, 5)
                    ' Only the first five characters of Column1 are kept, matching what
                    ' AdicionarServicoGrid stores, and that text is passed to RelacionaItemLei.
                    ' Focus then moves to the discount field for editing.
                    Call RelacionaItemLei(txtItemLei.Text)
                    txtvDesc.Focus()
                Else
                    frmModalGlobal = New MetroMessageBox("Pelo menos um registro deve ser selecionado.", "Não existem registros selecionado para sua busca.")
                    frmModalGlobal.ShowDialog()
                End If
            End With
        End If


    End Sub
    ''' <summary>
    ''' Deletes the ES_PRODUTO movement of the document in txtDOC, which must not be blank. Work is
    ''' done only when LancarES_Produtos is True. Otherwise LancaES keeps its initial True and the
    ''' method ends silently. Only Excluir_EX_PRODUTODocExceptions is caught here, so any other
    ''' exception reaches the caller.
    ''' </summary>
    Public Sub Excluir_EX_PRODUTODoc(Optional ByVal LancarES_Produtos As Boolean = False, Optional ByVal AjustarEstoque As Boolean = False)
        Try
            If txtDOC.Text.Trim = "" Then Throw New Excluir_EX_PRODUTODocExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            Dim LancaES As Boolean = True

            If LancarES_Produtos = True Then
                _Excluir_EX_PRODUTODoc = New Excluir_EX_PRODUTODocBo()
                LancaES = _Excluir_EX_PRODUTODoc.ExcluirES_PRODUTo(txtDOC.Text.Trim())

                If LancaES = True Then
                    _log = New LOG.KeyLog
                    ' LocalLog combines the user code, the user name and the date cleaned by
                    ' PreparaStringNFe, and it is passed as the third argument of _log.Log. The
                    ' message fields are pipe-separated: document, user, Windows user name and
                    ' timestamp.
                    Dim LocalLog = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, vbShortDate).ToString, True, True)

                    msgLog = "Excluiu a MOVIMENTAÇÃO de TODOS OS SERVIÇOS pela ALTERAÇÃO da Operação Documento : " & txtDOC.Text & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & _
                                  Environment.UserName & "|" & FormatDateTime(Date.Now, vbGeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, LocalLog)
                    _log = Nothing
                    GC.Collect()
                End If
            End If
            ' This is reached with LancaES False only when the business object reported that the
            ' deletion failed.
            If LancaES = False Then Throw New Excluir_EX_PRODUTODocExceptions("Não conseguimos concluir com êxito esta operação." & vbCrLf & "Excluir movimento da ES_PRODUTO da  : " & txtDOC.Text.Trim())

        Catch ex As Excluir_EX_PRODUTODocExceptions
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, "", erro:=True)
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally block clears the business object whether or not the deletion succeeded.
            _Excluir_EX_PRODUTODoc = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the document code as "NS" plus ultimoRPS padded to 7 digits. The result depends on
    ''' whatever ultimoRPS holds at the moment of the call.
    ''' </summary>
    Public Sub NovoCodigoNFse()
        Try
            txtDOC.Text = "NS" & ZeroFill(ultimoRPS.ToString(), 7)
        Catch eNFS As ObterUltimoNFSeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento de NFSe." & vbCrLf & "Informe o problema ao Suporte." & "!!!", eNFS.Message, "", erro:=True)
            frmModalGlobal.ShowDialog()
            ' On failure the whole form is cleared through btnLimpar_Click so no document is left
            ' with a partial number.
            btnLimpar_Click(Nothing, Nothing)
        Finally
            ' _ObterUltimaNFse is shared with ObterUltimoRPS and is released here as well.
            _ObterUltimaNFse = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Queries the last NFS-e number and writes it into both txtRPS and txtDOC, so the two codes
    ''' share one number and differ only in prefix and padded width (6 and 7).
    ''' </summary>
    Public Sub ObterUltimoRPS()
        ' The value is reset before the query, so a failed query leaves ultimoRPS at 0 rather than
        ' at a stale number.
        ultimoRPS = 0
        Try
            _ObterUltimaNFse = New ObterUltimoNFSeBo()
            ultimoRPS = _ObterUltimaNFse.ObterUltimoNFSe()
            txtRPS.Text = "RPS" & ZeroFill(ultimoRPS.ToString(), 6)
            txtDOC.Text = "NS" & ZeroFill(ultimoRPS.ToString(), 7)

        Catch eNFS As ObterUltimoNFSeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento de NFSe." & vbCrLf & "Informe o problema ao Suporte." & "!!!", eNFS.Message, "", erro:=True)
            frmModalGlobal.ShowDialog()
            ' As in NovoCodigoNFse, a failure clears the form.
            btnLimpar_Click(Nothing, Nothing)
        Finally
            _ObterUltimaNFse = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Validates the edit fields, appends them as a new dgvProdutos row, and assigns the document
    ''' numbers when the RPS field is still empty. It always ends by totalling and clearing the edit
    ''' fields.
    ''' </summary>
    Public Sub AdicionarServicoGrid()
        Try
            ' The withholding warning appears only when all six withholding values are zero, the
            ' taker has a CGC and tTributo is "0". The flag is set after the first pass whether or
            ' not the warning appeared, so later additions skip the check.
            If jaAviseiaAnta = False Then
                If isNumero(txtValorPis.Text.Trim) = 0 Then
                    If isNumero(txtValorCofins.Text.Trim) = 0 Then
                        If isNumero(txtValorInss.Text.Trim) = 0 Then
                            If isNumero(txtValorIr.Text.Trim) = 0 Then
                                If isNumero(txtValorCsll.Text.Trim) = 0 Then
                                    If isNumero(txtValorIss.Text.Trim) = 0 Then
                                        If dtPessoa.Rows(0).Item("CGC").ToString.Trim <> "" Then
                                            If dtPessoa.Rows(0).Item("tTributo").ToString.Trim = "0" Then
                                                'Substituta tributária
                                                frmModalGlobal = New MetroMessageBox("Isto é só um Aviso.", "O cadastro desta pessoa aponta que ela é Substituta tributária." & vbCrLf & "O que indica em alguns casos que é necessário Reter alguns impostos na fonte." & vbCrLf & "Caso não tenha feito as retenções é melhor faze-las." & vbCrLf & "Caso perceba que deve fazer isto, deverá remover este serviço da relação e lança-lo novamente.")
                                                frmModalGlobal.ShowDialog()
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                jaAviseiaAnta = True
            End If
            ' The checks run in order: description, value greater than zero, taker, responsible
            ' person, then internal operation. Each failure exits, but Exit Sub inside Try still
            ' runs the Finally block, so the edit fields are cleared even for rejected input.
            If txtNProd.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("Dados Incompletos.", "Você precisa incluir uma descrição para o serviço." &
                                        " !!!")
                frmModalGlobal.ShowDialog()
                txtNProd.Focus()
                Exit Sub
            End If

            If isNumero(txtVTotProd.Text.Trim) <= 0 Then
                frmModalGlobal = New MetroMessageBox("Dados Incompletos.", "Deve existir um valor para o serviço." &
                                        " !!!")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
            If dtPessoa Is Nothing Then
                frmModalGlobal = New MetroMessageBox("Dados Incompletos.", "Deve existir um valor para o serviço." &
                                        " !!!")
                frmModalGlobal.ShowDialog()

                Exit Sub
            Else
                If CInt(dtPessoa.Rows(0).Item("CClifor")) <= 0 Then
                    frmModalGlobal = New MetroMessageBox("Dados Incompletos.", "Deve existir um tomador para o serviço." &
                                            " !!!")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End If
            End If
            ' A dtVendedor with no rows passes this check; only a first row whose CClifor is zero
            ' or less is rejected.
            If dtVendedor Is Nothing Then
                frmModalGlobal = New MetroMessageBox("Dados Incompletos.", "Deve existir um responsável pelo lançamento do serviço." &
                                        " !!!")
                frmModalGlobal.ShowDialog()

                Exit Sub
            Else
                If dtVendedor IsNot Nothing Then
                    If dtVendedor.Rows.Count > 0 Then
                        If CInt(dtVendedor.Rows(0).Item("CClifor")) <= 0 Then
                            frmModalGlobal = New MetroMessageBox("Dados Incompletos.", "Deve existir um responsável pelo lançamento do serviço." &
                                                    " !!!")
                            frmModalGlobal.ShowDialog()
                            Exit Sub
                        End If
                    End If
                End If
            End If

            If dtCOI Is Nothing Then
                frmModalGlobal = New MetroMessageBox("Dados Incompletos.", "Deve existir uma operação interna selecionada para iniciar o processo." &
                                        " !!!")
                frmModalGlobal.ShowDialog()

                Exit Sub
            Else
                If CInt(dtCOI.Rows(0).Item("CCoi")) <= 0 Then
                    frmModalGlobal = New MetroMessageBox("Dados Incompletos.", "Deve existir uma operação interna selecionada para iniciar o processo." &
                                            " !!!")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End If
            End If
            qRowSelecionada = 99999

            ' An empty operation table or an empty taker table shows guidance and moves focus to
            ' the matching selector before any row is added.
            If dtCOI.Rows.Count = 0 Then
                frmModalGlobal = New MetroMessageBox("Mais atenção !!!", "A Escolha da Operação interna é essencial para iniciar um documento" &
                                           " e deve vir antes da escolha do produto. ", "")
                frmModalGlobal.ShowDialog()
                cboCOi.Focus()
                cboCOi.SelectAll()
                Exit Sub
            End If
            If dtPessoa.Rows.Count = 0 Then
                frmModalGlobal = New MetroMessageBox("Mais atenção !!!", "A Escolha de PARA QUEM a nota fiscal será emitida é essencial para iniciar um documento" &
                                           " e deve vir antes da escolha do produto. ", "")
                frmModalGlobal.ShowDialog()
                txtCClifor.Focus()
                txtCClifor.SelectAll()
                Exit Sub
            End If
            Dim NroProdutos As Integer = 0
            ' The total is reset to zero before the row is added; TotalizaItem runs afterwards in
            ' the Finally block.
            txtVTotal.Text = FormatNumber(0, 2)
            With dgvProdutos
                ' The new row's cells mirror the edit fields cell by cell, using the names that
                ' ObterDadosLinhaSelecionadaProdutos reads back. OutrasRetencoes is always stored
                ' as "0.00".
                Dim n As Integer = .Rows.Add()
                .Rows(n).Cells("CProd").Value = ZeroFill(txtCProd.Text.Trim, 5)
                .Rows(n).Cells("NProd").Value = txtNProd.Text.Trim
                .Rows(n).Cells("qCOM").Value = FormatNumber(isNumero(txtQuant.Text.Trim), 2)
                .Rows(n).Cells("subTotal").Value = FormatNumber(isNumero(txtVTotProd.Text.Trim), 2)
                .Rows(n).Cells("qCOM").Value = FormatNumber(isNumero(txtQuant.Text.Trim), 2)
                .Rows(n).Cells("vUnCom").Value = FormatNumber(isNumero(txtValor.Text.Trim), 2)
                .Rows(n).Cells("DescontoIncondicionado").Value = FormatNumber(isNumero(txtvDesc.Text.Trim), 2)
                .Rows(n).Cells("OutrasRetencoes").Value = "0.00"
                .Rows(n).Cells("ValorDeducoes").Value = FormatNumber(isNumero(txtDeducoes.Text.Trim), 2)
                .Rows(n).Cells("ValorPis").Value = FormatNumber(isNumero(txtValorPis.Text.Trim), 2)
                .Rows(n).Cells("ValorCofins").Value = FormatNumber(isNumero(txtValorCofins.Text.Trim), 2)
                .Rows(n).Cells("ValorCsll").Value = FormatNumber(isNumero(txtValorCsll.Text.Trim), 2)
                .Rows(n).Cells("ValorInss").Value = FormatNumber(isNumero(txtValorInss.Text.Trim), 2)
                .Rows(n).Cells("ValorIr").Value = FormatNumber(isNumero(txtValorIr.Text.Trim), 2)
                .Rows(n).Cells("Aliquota").Value = FormatNumber(isNumero(txtAliquota.Text.Trim), 2)
                'ADICIONAR ITEM DA LEI
                .Rows(n).Cells("Column1").Value = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtItemLei.Text.Trim, 5)
                ' AliquotaISSQN holds only the rate of the last added row, so adding a 2.00 line
                ' and then a 5.00 line leaves it at 5.
                AliquotaISSQN = CDbl(FormatNumber(isNumero(txtAliquota.Text.Trim), 2))
            End With
            ' Scrolls the grid so the newly added row is visible.
            dgvProdutos.FirstDisplayedScrollingRowIndex = dgvProdutos.Rows.Count - 1
            ' Numbering happens only for the first service of a document, while txtRPS is empty.
            ' NovoCodigoNFse writes txtDOC from the ultimoRPS value held at that moment.
            ' ObterUltimoRPS then queries a fresh number and overwrites txtDOC and txtRPS with it.
            If txtRPS.Text.Trim = "" Then
                If dtCOI.Rows.Count > 0 AndAlso dtPessoa.Rows.Count > 0 Then
                    NovoCodigoNFse()
                    ObterUltimoRPS()
                Else
                    If dtCOI.Rows.Count = 0 Then
                        frmModalGlobal = New MetroMessageBox("Mais atenção !!!", "A Escolha da Operação interna é essencial para iniciar um documento" &
                                               " e deve vir antes da escolha do produto. ", "")
                        frmModalGlobal.ShowDialog()
                        cboCOi.Focus()
                        cboCOi.SelectAll()
                        Exit Sub
                    End If
                    If dtPessoa.Rows.Count = 0 Then
                        frmModalGlobal = New MetroMessageBox("Mais atenção !!!", "A Escolha de PARA QUEM a nota fiscal será emitida é essencial para iniciar um documento" &
                                               " e deve vir antes da escolha do produto. ", "")
                        frmModalGlobal.ShowDialog()
                        txtCClifor.Focus()
                        txtCClifor.SelectAll()
                        Exit Sub
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any other exception, including one from the Rows(0) reads above, is shown as an
            ' error dialog.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, erro:=True)
            frmModalGlobal.ShowDialog()
        Finally
            ' This runs on success, on a validation exit and on an error alike.
            TotalizaItem()
            LimpaCamposProduto()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the registered service whose code is in txtCProd and logs the deletion. The
    ''' form-level retorno is set to False first and becomes True only when ExcluirProdutoBo reports
    ''' success, so callers can read the outcome.
    ''' </summary>
    Public Sub ExcluirServico()
        retorno = False
        Dim cSerConvert As String = ""
        Try
            Try
                ' Takes the last five characters and converts them with Val. For example, "00042"
                ' becomes 42 and then "42". Non-numeric text becomes 0 and is rejected on the next
                ' line.
                cSerConvert = CStr(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(txtCProd.Text.Trim(), 5)))
                If Val(cSerConvert) = 0 Then Throw New ExcluirProdutoExceptions("Você precisa selecionar antes um SERVIÇO CADASTRADO para prosserguir !!!.")
                _ExcluirProdutoBo = New ExcluirProdutoBo()
                _PRODUTO = New PRODUTO
                ' The code is passed to the business object through a PRODUTO instance assigned to
                ' its _PRODUTO field before ExcluirProduto is called.
                _PRODUTO.CProd = CInt(cSerConvert)
                _ExcluirProdutoBo._PRODUTO = _PRODUTO
                retorno = _ExcluirProdutoBo.ExcluirProduto()

                If retorno = False Then Throw New ExcluirProdutoExceptions("Não conseguimos completar a operação !!!.")
                _log = New LOG.KeyLog

                Dim LocalLog = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, vbShortDate).ToString, True, True)

                msgLog = "Excluiu SERVIÇO " & cSerConvert & "-" & txtNProd.Text.Trim & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & _
                              Environment.UserName & "|" & FormatDateTime(Date.Now, vbGeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, LocalLog)
                _log = Nothing
                GC.Collect()

            Catch ex As ExcluirProdutoExceptions
                ' Validation and deletion failures are shown as a non-error notice; the outer
                ' Catch handles everything else as an error.
                frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, erro:=False)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, erro:=True)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
End Class
