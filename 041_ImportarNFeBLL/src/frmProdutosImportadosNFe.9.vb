' Reacts to a finished cell edit in the dgvProdutos grid. A choice in the action column either
' deletes or creates a link between a row's product code and its supplier code, or registers a new
' product. Edits to the packaging, tax, unit and classification columns recalculate the row or
' copy the value to other rows. After that column-specific work, the row's fields are written back
' to the stored product through AlterarProdutoBo and a log line is appended. Helpers report
' through form fields such as retorno, resultGSS, ultimoProduto and dtProdutoPesquisa, which are
' read right after each call, and the Finally block resets the shared row state and refreshes the
' grid.
Imports System.Security.Cryptography.X509Certificates

Imports NFe.Classes
Imports NFe.Classes.Informacoes.Transporte
Imports NFe.Classes.Informacoes.Destinatario
Imports NFe.Classes.Informacoes.Cobranca
Imports DFe.Classes.Entidades
Imports DFe.Classes.Flags

Imports Key = Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Conexao.ConexaoSolar
Imports Solar.Core
Imports System.Math
Imports Key.LOG
Imports Link = Cadastro.BLL

Partial Public Class frmProdutosImportadosNFe
    Inherits System.Windows.Forms.Form

#Region "Eventos"
    ''' <summary>
    ''' One handler serves every column of the grid, and e.ColumnIndex picks the branch. The action
    ''' column (0) and the numbered edit columns then fall through into one shared save step at the
    ''' end, unless they leave early with Exit Sub.
    ''' </summary>
    Private Sub dgvProdutos_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit
        ' Header cells report index -1 and the placeholder new row has no bound data, so both are
        ' skipped before DataBoundItem is cast.
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            Try
                Dim row As DataGridViewRow = dgvProdutos.Rows(e.RowIndex)
                ' A row whose bound item is not a DataRowView makes this or the next line throw,
                ' which the outer Catch reports.
                Dim drv As DataRowView = DirectCast(row.DataBoundItem, DataRowView)
                Dim dataRow As DataRow = drv.Row
                ' Work is done only while lastChangedRowIndex is above -1. Branches reset it to -1
                ' once they finish, and the Finally block resets it on every path, so one edit is
                ' processed at most once.
                If lastChangedRowIndex > -1 Then

                    Dim qcProdVenda As Integer = 0
                    Dim qcProdFornVenda As String = ""

                    ' qRowSelecionada records the edited row for code that reads it during this
                    ' edit, such as the VINCULAR EXISTENTE branch; Finally sets it back to 99999
                    ' afterwards.
                    qRowSelecionada = e.RowIndex
                    qColSelecionada = e.ColumnIndex

                    ' Column 0 holds the action choice, whose text in the deletarvinculo cell
                    ' selects one of four operations below; any other text, such as ESCOLHA, does
                    ' nothing here and goes straight to the save step.
                    If e.ColumnIndex = 0 Then
                        Try
                            ' A cell with no value makes ToString throw, and the Catch turns that
                            ' into code 0, which the link branches treat as no product. Val also
                            ' yields 0 for non-numeric text, e.g. "ABC" gives 0 while "123" gives
                            ' 123.
                            qcProdVenda = Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value.ToString.Trim())
                        Catch ex As Exception
                            qcProdVenda = 0
                        End Try
                        Try
                            ' The supplier's product code stays trimmed text because it is matched
                            ' as a quoted string in the link filter below; a missing value becomes
                            ' an empty string.
                            qcProdFornVenda = dgvProdutos.Rows(e.RowIndex).Cells("CProdForn").Value.ToString.Trim()
                        Catch ex As Exception
                            qcProdFornVenda = ""
                        End Try
                        Dim vaca As String = dgvProdutos.Rows(e.RowIndex).Cells("deletarvinculo").Value.ToString.Trim()
                        Select Case vaca
                            Case "DELETAR VÍNCULO"
                                ' Deleting needs both codes: CProd 0 or a blank supplier code
                                ' stops here with a warning, before any permission check or
                                ' confirmation prompt.
                                If qcProdVenda <= 0 OrElse qcProdFornVenda.Trim = "" Then
                                    frmModalGlobal = New MetroMessageBox("Não será possível prosseguir !!!", "Para excluir um vínculo primeiro você deve escolher um item na lista que tenha um código de produto e um código de produto de Fornecedor.", 6, 0)
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                Else
                                    ' Deleting is gated by the Permis04 flag in the first row of
                                    ' permissaoUsuario, whereas the creating branches below check
                                    ' Permis02.
                                    If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
                                        frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)
                                        frmModalGlobal.ShowDialog()
                                        Exit Sub
                                    Else
                                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0)
                                        frmModalGlobal.ShowDialog()
                                        ' Only an explicit No cancels; Yes or any other dialog
                                        ' result carries on to the delete.
                                        Select Case frmModalGlobal.DialogResult
                                            Case DialogResult.No
                                                ' Focus goes back to the form before leaving;
                                                ' Finally still runs after this Exit Sub.
                                                Me.Select()
                                                Exit Sub
                                            Case Else
                                        End Select
                                        Dim dtExisteProdutoVinculo As New DataTable

                                        ' The existing-link check filters dvProdutosVinculo by the
                                        ' current person, the product code and the supplier code,
                                        ' and copies the matches into a table. With idPessoa 0 or
                                        ' less, or an empty view, the table stays empty and the
                                        ' link counts as absent.
                                        If idPessoa > 0 Then
                                            filtroDVProdutos = "ID= " & idPessoa & " AND  CPRod = " & qcProdVenda & " AND  CPRodForn ='" & qcProdFornVenda & "'"
                                            If dvProdutosVinculo.Count > 0 Then
                                                ' The filter is applied only when the unfiltered
                                                ' view has rows. The second Count then tells whether
                                                ' any link matched, e.g. ID 12, CPRod 345 and
                                                ' CPRodForn 'A-9'.
                                                dvProdutosVinculo.RowFilter = filtroDVProdutos
                                                If dvProdutosVinculo.Count > 0 Then
                                                    dtExisteProdutoVinculo = dvProdutosVinculo.ToTable
                                                End If
                                            End If
                                            ' Clearing the filter restores the full view, so the
                                            ' next check counts every link rather than only the
                                            ' previous match.
                                            dvProdutosVinculo.RowFilter = ""
                                        End If
                                        ' A delete requires an existing link for this person and
                                        ' code pair; otherwise nothing is removed.
                                        If dtExisteProdutoVinculo.Rows.Count = 0 Then
                                            frmModalGlobal = New MetroMessageBox("Não é assim que funciona.", "Você não pode deletar um vínculo que não foi criado.", 6, 0)
                                            frmModalGlobal.ShowDialog()
                                            Exit Sub
                                        End If
                                        ' ExcluirProdutoXML reports success through the retorno
                                        ' field rather than a return value, so retorno must be
                                        ' read right after the call.
                                        ExcluirProdutoXML(qcProdVenda, qcProdFornVenda)
                                        If retorno Then
                                            frmModalGlobal = New MetroMessageBox("Processo Concluído.", "Registro Excluído com Sucesso !!!", 0, 0)
                                            frmModalGlobal.ShowDialog()
                                            ' After a successful delete the action cell returns to
                                            ' ESCOLHA, and the import button handler is run again
                                            ' with no sender, reloading the grid so the removed
                                            ' link shows.
                                            dgvProdutos.Rows(e.RowIndex).Cells("deletarvinculo").Value = "ESCOLHA"
                                            lastChangedRowIndex = -1
                                            btnImportarNFe_Click(Nothing, Nothing)
                                        End If
                                    End If
                                End If
                            Case "VINCULAR NOVO"
                                ' Creating a new link needs the same two codes as deleting one.
                                If qcProdVenda <= 0 OrElse qcProdFornVenda.Trim = "" Then
                                    frmModalGlobal = New MetroMessageBox("Não será possível prosseguir !!!", "Para incluir um vínculo primeiro você deve escolher um item na lista que tenha um código de produto e um código de produto de Fornecedor.", 6, 0)
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                End If
                                ' Creating a link is gated by Permis02 instead of Permis04.
                                If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
                                    frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                Else
                                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Criar este Vínculo ?", 5, 0)
                                    frmModalGlobal.ShowDialog()
                                    Select Case frmModalGlobal.DialogResult
                                        Case DialogResult.No
                                            Me.Select()
                                            Exit Sub
                                        Case Else
                                    End Select

                                    ' This is the same lookup as in the delete branch, but here a
                                    ' match blocks the operation, so one product and supplier code
                                    ' pair holds only one link.
                                    Dim dtExisteProdutoVinculo As New DataTable

                                    If idPessoa > 0 Then
                                        filtroDVProdutos = "ID= " & idPessoa & " AND  CPRod = " & qcProdVenda & " AND  CPRodForn ='" & qcProdFornVenda & "'"
                                        If dvProdutosVinculo.Count > 0 Then
                                            dvProdutosVinculo.RowFilter = filtroDVProdutos
                                            If dvProdutosVinculo.Count > 0 Then
                                                dtExisteProdutoVinculo = dvProdutosVinculo.ToTable
                                            End If
                                        End If
                                        dvProdutosVinculo.RowFilter = ""
                                    End If
                                    If dtExisteProdutoVinculo.Rows.Count > 0 Then
                                        frmModalGlobal = New MetroMessageBox("Não é assim que funciona.", "Este produto já tem um vínculo  !!!" & vbNewLine & "Primeiro você deve DELETAR o vínculo existente e depois VINCULAR NOVO ou VINCULAR EXISTENTE.", 6, 0)
                                        frmModalGlobal.ShowDialog()
                                        Exit Sub
                                    End If
                                    ' VincularProduto stores the link for the two codes and sets
                                    ' retorno; when it fails no message is shown here.
                                    VincularProduto(qcProdVenda, qcProdFornVenda)
                                    If retorno Then
                                        lastChangedRowIndex = -1
                                        frmModalGlobal = New MetroMessageBox("Processo Concluído.", "Registro incluído com Sucesso !!!", 0, 0)
                                        frmModalGlobal.ShowDialog()
                                    End If
                                End If
                            ' VINCULAR EXISTENTE lets the user pick an already registered product
                            ' to link instead of the row's current code, so it does not require
                            ' the row to have codes first.
                            Case "VINCULAR EXISTENTE"
                                If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
                                    frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                Else
                                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Criar este Vínculo ?", 5, 0)
                                    frmModalGlobal.ShowDialog()
                                    Select Case frmModalGlobal.DialogResult
                                        Case DialogResult.No
                                            Me.Select()
                                            Exit Sub
                                        Case Else
                                    End Select

                                    Dim dtExisteProdutoVinculo As New DataTable

                                    ' The duplicate check still uses the codes read from the row
                                    ' before the search, so a row without a product code is looked
                                    ' up as CPRod = 0.
                                    If idPessoa > 0 Then
                                        filtroDVProdutos = "ID= " & idPessoa & " AND  CPRod = " & qcProdVenda & " AND  CPRodForn ='" & qcProdFornVenda & "'"
                                        If dvProdutosVinculo.Count > 0 Then
                                            dvProdutosVinculo.RowFilter = filtroDVProdutos
                                            If dvProdutosVinculo.Count > 0 Then
                                                dtExisteProdutoVinculo = dvProdutosVinculo.ToTable
                                            End If
                                        End If
                                        dvProdutosVinculo.RowFilter = ""
                                    End If
                                    If dtExisteProdutoVinculo.Rows.Count > 0 Then
                                        frmModalGlobal = New MetroMessageBox("Não é assim que funciona.", "Este produto já tem um vínculo  !!!" & vbNewLine & "Primeiro você deve DELETAR o vínculo existente e depois VINCULAR NOVO ou VINCULAR EXISTENTE.", 6, 0)
                                        frmModalGlobal.ShowDialog()
                                        Exit Sub
                                    End If
                                    ' ChamaFormPesquisaProduto fills dtProdutoPesquisa with the
                                    ' chosen product. An empty table means nothing was chosen, and
                                    ' the branch then skips both the copy and the link.
                                    ChamaFormPesquisaProduto()
                                    If dtProdutoPesquisa.Rows.Count > 0 Then
                                        ' The user confirms the chosen product by code and name;
                                        ' answering No resets the row state and cancels with a
                                        ' message.
                                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE usar o produto : " & dtProdutoPesquisa.Rows(0).Item("Cprod").ToString & "-" & dtProdutoPesquisa.Rows(0).Item("NProd").ToString & ", como produto base para este proceddimento. ?", 5, 0)
                                        frmModalGlobal.ShowDialog()
                                        Select Case frmModalGlobal.DialogResult
                                            Case DialogResult.No
                                                Me.Select()
                                                lastChangedRowIndex = -1
                                                frmModalGlobal = New MetroMessageBox("Processo Cancelado.", "Não iremos prosseguir com esta alteração !!!", 6, 0)
                                                frmModalGlobal.ShowDialog()
                                                Exit Sub
                                            Case Else
                                        End Select
                                    End If

                                    ' The first row of the search result overwrites the row's
                                    ' product fields. CST and the group, subgroup and section
                                    ' codes go through ZeroFill with width 3, and the name is
                                    ' upper-cased.
                                    If dtProdutoPesquisa.Rows.Count > 0 Then
                                        dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value = dtProdutoPesquisa.Rows(0).Item("CProd").ToString.Trim
                                        dgvProdutos.Rows(e.RowIndex).Cells("NProd").Value = dtProdutoPesquisa.Rows(0).Item("NProd").ToString.Trim.ToUpper
                                        dgvProdutos.Rows(e.RowIndex).Cells("CST").Value = ZeroFill(dtProdutoPesquisa.Rows(0).Item("CST").ToString.Trim, 3)
                                        dgvProdutos.Rows(e.RowIndex).Cells("Ref").Value = dtProdutoPesquisa.Rows(0).Item("Ref").ToString.Trim
                                        dgvProdutos.Rows(e.RowIndex).Cells("NCM").Value = dtProdutoPesquisa.Rows(0).Item("NCM").ToString.Trim
                                        dgvProdutos.Rows(e.RowIndex).Cells("CGru").Value = ZeroFill(dtProdutoPesquisa.Rows(0).Item("CGru").ToString.Trim, 3)
                                        dgvProdutos.Rows(e.RowIndex).Cells("CSub").Value = ZeroFill(dtProdutoPesquisa.Rows(0).Item("CSub").ToString.Trim, 3)
                                        dgvProdutos.Rows(e.RowIndex).Cells("CSec").Value = ZeroFill(dtProdutoPesquisa.Rows(0).Item("CSec").ToString.Trim, 3)
                                        ' qRowSelecionada equals e.RowIndex here, so the edited
                                        ' row's action cell now shows DELETAR VÍNCULO for the link
                                        ' about to be made.
                                        dgvProdutos.Rows(qRowSelecionada).Cells("deletarvinculo").Value = "DELETAR VÍNCULO"
                                        lastChangedRowIndex = -1
                                        ' The link is made from the cell values just written, so
                                        ' it ties the searched product's code to the row's
                                        ' supplier code.
                                        VincularProduto(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value, dgvProdutos.Rows(e.RowIndex).Cells("CProdForn").Value)
                                        If retorno Then
                                            lastChangedRowIndex = -1
                                            frmModalGlobal = New MetroMessageBox("Processo Concluído.", "Registro incluído com Sucesso !!!", 0, 0)
                                            frmModalGlobal.ShowDialog()
                                        End If
                                    End If
                                End If
                            ' CADASTRAR PRODUTO registers the row as a new product through
                            ' CadastrarProduto and then links it to the row's supplier code.
                            Case "CADASTRAR PRODUTO"
                                If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
                                    frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)
                                    frmModalGlobal.ShowDialog()
                                    Exit Sub
                                Else
                                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Cadastrar este produto e criar seu Vínculo ?", 5, 0)
                                    frmModalGlobal.ShowDialog()
                                    Select Case frmModalGlobal.DialogResult
                                        Case DialogResult.No
                                            Me.Select()
                                            Exit Sub
                                        Case Else
                                    End Select

                                    ' On success CadastrarProduto leaves retorno True and the new
                                    ' product's code in ultimoProduto, which is copied into the
                                    ' row and used for the link.
                                    CadastrarProduto(False)
                                    If retorno Then
                                        dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value = ultimoProduto
                                        qcProdVenda = ultimoProduto
                                        Dim dtExisteProdutoVinculo As New DataTable

                                        If idPessoa > 0 Then
                                            ' This lookup runs with the newly registered code,
                                            ' while qcProdFornVenda is still the supplier code
                                            ' read from the row at the start.
                                            filtroDVProdutos = "ID= " & idPessoa & " AND  CPRod = " & qcProdVenda & " AND  CPRodForn ='" & qcProdFornVenda & "'"
                                            If dvProdutosVinculo.Count > 0 Then
                                                dvProdutosVinculo.RowFilter = filtroDVProdutos
                                                If dvProdutosVinculo.Count > 0 Then
                                                    dtExisteProdutoVinculo = dvProdutosVinculo.ToTable
                                                End If
                                            End If
                                            dvProdutosVinculo.RowFilter = ""
                                        End If
                                        ' The link is created only when none exists yet for the
                                        ' pair, and the link call's own retorno is not checked.
                                        If dtExisteProdutoVinculo.Rows.Count = 0 Then
                                            VincularProduto(qcProdVenda, qcProdFornVenda)
                                        End If
                                        ' ultimoProduto goes back to 0 once its code has been
                                        ' consumed.
                                        ultimoProduto = 0
                                        lastChangedRowIndex = -1
                                    End If
                                End If
                            Case Else
                        End Select
                    End If

                    ' Column 6 is the packaging quantity QEmb, which converts the row from
                    ' packages to single units. Non-numeric input falls back to "1,00", the
                    ' comma-decimal text for one.
                    If e.ColumnIndex = 6 Then
                        Dim qtdEmb As String = dgvProdutos.Rows(e.RowIndex).Cells("QEmb").Value.ToString.Trim
                        If Not IsNumeric(qtdEmb) Then
                            qtdEmb = "1,00"
                        End If
                        ' The quantity is rewritten with two decimals before it feeds the
                        ' arithmetic below.
                        dgvProdutos.Rows(e.RowIndex).Cells("QEmb").Value = FormatNumber(qtdEmb, 2)
                        ' Worked example: qCOM 10 and vUnCom 24 with QEmb 12 give qCOM 120,0000
                        ' and vUnCom 2,0000000000, so the line total of 240 is kept. A QEmb of 0
                        ' skips the scaling, so nothing is divided by zero. Each pass scales the
                        ' values already in the row.
                        If isNumero(dgvProdutos.Rows(e.RowIndex).Cells("QEmb").Value.ToString) > 0 Then
                            dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value = FormatNumber(CDbl(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value) * CDbl(dgvProdutos.Rows(e.RowIndex).Cells("QEmb").Value), 4)
                            ' Qtrib takes the converted commercial quantity, so both quantities
                            ' stay equal after the conversion.
                            dgvProdutos.Rows(e.RowIndex).Cells("Qtrib").Value = FormatNumber(dgvProdutos.Rows(e.RowIndex).Cells("qCOM").Value, 4)
                            ' vUnCom keeps ten decimals so the division loses little precision,
                            ' while VUnTrib is then rounded to four.
                            dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value = FormatNumber(CDbl(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value) / CDbl(dgvProdutos.Rows(e.RowIndex).Cells("QEmb").Value), 10)
                            dgvProdutos.Rows(e.RowIndex).Cells("VUnTrib").Value = FormatNumber(CDbl(dgvProdutos.Rows(e.RowIndex).Cells("vUnCom").Value), 4)
                        End If

                    End If

                    ' Column 11 is CST. After Yes, every row from the top down to the first one
                    ' with a blank NProd gets the edited CST passed through ZeroFill with width 3.
                    If e.ColumnIndex = 11 Then
                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que este valor seja atribuído as demais linhas da Relação ?", 5, 0)
                        frmModalGlobal.ShowDialog()
                        Select Case frmModalGlobal.DialogResult
                            Case DialogResult.Yes
                                For t = 0 To dgvProdutos.RowCount - 1
                                    ' The loop stops at the first blank product name and treats it
                                    ' as the end of the list, so rows below it are not changed.
                                    If dgvProdutos.Rows(t).Cells("NProd").Value.ToString.Trim = "" Then
                                        Exit For
                                    End If
                                    dgvProdutos.Rows(t).Cells("CST").Value = ZeroFill(dgvProdutos.Rows(e.RowIndex).Cells("CST").Value.ToString, 3)
                                Next
                                lastChangedRowIndex = -1
                            ' Any answer but Yes leaves the other rows unchanged and exits, which
                            ' also skips the product save below; Finally still runs.
                            Case Else
                                Exit Sub
                        End Select
                    End If
                    ' Column 13 copies CFOP the same way, with the same stop at the first blank
                    ' product name but without zero filling.
                    If e.ColumnIndex = 13 Then
                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que este valor seja atribuído as demais linhas da Relação ?", 5, 0)
                        frmModalGlobal.ShowDialog()
                        Select Case frmModalGlobal.DialogResult
                            Case DialogResult.Yes
                                For t = 0 To dgvProdutos.RowCount - 1
                                    If dgvProdutos.Rows(t).Cells("NProd").Value.ToString.Trim = "" Then
                                        Exit For
                                    End If
                                    dgvProdutos.Rows(t).Cells("CFOP").Value = dgvProdutos.Rows(e.RowIndex).Cells("CFOP").Value.ToString
                                Next
                                lastChangedRowIndex = -1
                            Case Else
                                Exit Sub
                        End Select
                    End If
                    ' Column 7 copies the unit UN down the listed rows and marks each of them with
                    ' AlterarQQEmb = True.
                    If e.ColumnIndex = 7 Then
                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que este valor seja atribuído as demais linhas da Relação ?", 5, 0)
                        frmModalGlobal.ShowDialog()
                        Select Case frmModalGlobal.DialogResult
                            Case DialogResult.Yes
                                For t = 0 To dgvProdutos.RowCount - 1
                                    If dgvProdutos.Rows(t).Cells("NProd").Value.ToString.Trim = "" Then
                                        Exit For
                                    End If
                                    dgvProdutos.Rows(t).Cells("UN").Value = dgvProdutos.Rows(e.RowIndex).Cells("UN").Value.ToString
                                    dgvProdutos.Rows(t).Cells("AlterarQQEmb").Value = True
                                Next
                                lastChangedRowIndex = -1
                            Case Else
                                Exit Sub
                        End Select
                    End If
                    ' Column 14 is the group code. Only the first three characters are read, so
                    ' "012-BEBIDAS" gives 12; a result of 0 leaves the handler without saving.
                    If e.ColumnIndex = 14 Then
                        If Val(ExtencaoSolar.Left(dgvProdutos.Rows(e.RowIndex).Cells("CGru").Value.ToString, 3)) = 0 Then
                            Exit Sub
                        End If
                        ' DadodoGSS looks up the code and reports through resultGSS. A blank
                        ' resultGSS skips this whole block, and the code continues to the save
                        ' step.
                        DadodoGSS(GSS.GRUPO, Val(ExtencaoSolar.Left(dgvProdutos.Rows(e.RowIndex).Cells("CGru").Value.ToString, 3)))
                        If resultGSS.Trim <> "" Then
                            ' The cell keeps only the first three characters of resultGSS.
                            dgvProdutos.Rows(e.RowIndex).Cells("CGru").Value = ExtencaoSolar.Left(resultGSS, 3)
                            ' The stored product is changed right away, but only when both the
                            ' product code and the new group code are positive.
                            If Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value) > 0 AndAlso Val(dgvProdutos.Rows(e.RowIndex).Cells("CGru").Value) > 0 Then
                                AlterarProduto(Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value), GSS.GRUPO, Val(dgvProdutos.Rows(e.RowIndex).Cells("CGru").Value))
                            End If
                            ' With clientePUTO set, the value is not offered to the other rows and
                            ' the handler leaves.
                            If clientePUTO Then
                                lastChangedRowIndex = -1
                                Exit Sub
                            End If
                            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que este valor seja atribuído as demais linhas da Relação ?", 5, 0)
                            frmModalGlobal.ShowDialog()
                            Select Case frmModalGlobal.DialogResult
                                Case DialogResult.Yes
                                    ' This propagation does not stop at blank product names. Each
                                    ' row sits in its own Try whose empty Catch skips a failing
                                    ' row, so one bad row does not stop the rest.
                                    For t = 0 To dgvProdutos.RowCount - 1
                                        Try
                                            dgvProdutos.Rows(t).Cells("CGru").Value = dgvProdutos.Rows(e.RowIndex).Cells("CGru").Value
                                            ' Rows without a registered product (CProd 0) get the
                                            ' new code on screen only.
                                            If Val(dgvProdutos.Rows(t).Cells("CProd").Value) > 0 AndAlso Val(dgvProdutos.Rows(t).Cells("CGru").Value) > 0 Then
                                                AlterarProduto(Val(dgvProdutos.Rows(t).Cells("CProd").Value), GSS.GRUPO, Val(dgvProdutos.Rows(t).Cells("CGru").Value))
                                            End If
                                        Catch ex As Exception

                                        End Try
                                    Next
                                    lastChangedRowIndex = -1
                                Case Else
                                    Exit Sub
                            End Select
                        End If
                    End If
                    ' Column 15 repeats the column 14 steps for the subgroup code CSub, using
                    ' GSS.SUBGRUPO.
                    If e.ColumnIndex = 15 Then
                        If Val(ExtencaoSolar.Left(dgvProdutos.Rows(e.RowIndex).Cells("CSub").Value.ToString, 3)) = 0 Then
                            Exit Sub
                        End If
                        DadodoGSS(GSS.SUBGRUPO, Val(ExtencaoSolar.Left(dgvProdutos.Rows(e.RowIndex).Cells("CSub").Value.ToString, 3)))
                        If resultGSS.Trim <> "" Then
                            dgvProdutos.Rows(e.RowIndex).Cells("CSub").Value = ExtencaoSolar.Left(resultGSS, 3)
                            If Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value) > 0 AndAlso Val(dgvProdutos.Rows(e.RowIndex).Cells("CSub").Value) > 0 Then
                                AlterarProduto(Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value), GSS.SUBGRUPO, Val(dgvProdutos.Rows(e.RowIndex).Cells("CSub").Value))
                            End If
                            If clientePUTO Then
                                lastChangedRowIndex = -1
                                Exit Sub
                            End If
                            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que este valor seja atribuído as demais linhas da Relação ?", 5, 0)
                            frmModalGlobal.ShowDialog()
                            Select Case frmModalGlobal.DialogResult
                                Case DialogResult.Yes
                                    For t = 0 To dgvProdutos.RowCount - 1
                                        Try
                                            dgvProdutos.Rows(t).Cells("CSub").Value = dgvProdutos.Rows(e.RowIndex).Cells("CSub").Value
                                            If Val(dgvProdutos.Rows(t).Cells("CProd").Value) > 0 AndAlso Val(dgvProdutos.Rows(t).Cells("CSub").Value) > 0 Then
                                                AlterarProduto(Val(dgvProdutos.Rows(t).Cells("CProd").Value), GSS.SUBGRUPO, Val(dgvProdutos.Rows(t).Cells("CSub").Value))
                                            End If
                                        Catch ex As Exception

                                        End Try
                                    Next
                                    lastChangedRowIndex = -1
                                Case Else
                                    Exit Sub
                            End Select
                        End If
                    End If
                    ' Column 16 repeats the same steps for the section code CSec, using GSS.SECAO.
                    If e.ColumnIndex = 16 Then
                        If Val(ExtencaoSolar.Left(dgvProdutos.Rows(e.RowIndex).Cells("CSec").Value.ToString, 3)) = 0 Then
                            Exit Sub
                        End If
                        DadodoGSS(GSS.SECAO, Val(ExtencaoSolar.Left(dgvProdutos.Rows(e.RowIndex).Cells("CSec").Value.ToString, 3)))
                        If resultGSS.Trim <> "" Then
                            dgvProdutos.Rows(e.RowIndex).Cells("CSec").Value = ExtencaoSolar.Left(resultGSS, 3)
                            If Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value) > 0 AndAlso Val(dgvProdutos.Rows(e.RowIndex).Cells("CSec").Value) > 0 Then
                                AlterarProduto(Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value), GSS.SECAO, Val(dgvProdutos.Rows(e.RowIndex).Cells("CSec").Value))
                            End If
                            If clientePUTO Then
                                lastChangedRowIndex = -1
                                Exit Sub
                            End If
                            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que este valor seja atribuído as demais linhas da Relação ?", 5, 0)
                            frmModalGlobal.ShowDialog()
                            Select Case frmModalGlobal.DialogResult
                                Case DialogResult.Yes
                                    For t = 0 To dgvProdutos.RowCount - 1
                                        Try
                                            dgvProdutos.Rows(t).Cells("CSec").Value = dgvProdutos.Rows(e.RowIndex).Cells("CSec").Value
                                            If Val(dgvProdutos.Rows(t).Cells("CProd").Value) > 0 AndAlso Val(dgvProdutos.Rows(t).Cells("CSec").Value) > 0 Then
                                                AlterarProduto(Val(dgvProdutos.Rows(t).Cells("CProd").Value), GSS.SECAO, Val(dgvProdutos.Rows(t).Cells("CSec").Value))
                                            End If
                                        Catch ex As Exception

                                        End Try
                                    Next
                                    lastChangedRowIndex = -1
                                Case Else
                                    Exit Sub
                            End Select
                        End If
                    End If
                    ' Shared save step, reached from every column unless a branch above exited.
                    ' When the row has a product code, its reference, name, classification codes,
                    ' CST and QEmb are written back to the stored product.
                    Try
                        Dim vlrCodigoProduto As Double = Val(dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value.ToString)
                        ' Rows with CProd 0 or non-numeric text are not saved and show no message.
                        If Val(vlrCodigoProduto) > 0 Then
                            Dim alPrBo As New Link.AlterarProdutoBo
                            _produto = New Key.PRODUTO
                            _produto.CProd = vlrCodigoProduto
                            If Val(vlrCodigoProduto) = 0 Then
                                Throw New Link.AlterarProdutoExceptions("Você precisa selecionar antes um PRODUTO CADASTRADO para prosserguir !!!.")
                            End If
                            _produto.Ref = dgvProdutos.Rows(e.RowIndex).Cells("Ref").Value.ToString
                            _produto.NProd = dgvProdutos.Rows(e.RowIndex).Cells("NProd").Value.ToString.ToUpper
                            ' Val turns the classification cells into numbers, so "005" is saved
                            ' as 5.
                            _produto.CGru = Val(dgvProdutos.Rows(e.RowIndex).Cells("CGru").Value.ToString)
                            _produto.CSub = Val(dgvProdutos.Rows(e.RowIndex).Cells("CSub").Value.ToString)
                            _produto.CSec = Val(dgvProdutos.Rows(e.RowIndex).Cells("CSec").Value.ToString)
                            _produto.CST = dgvProdutos.Rows(e.RowIndex).Cells("CST").Value.ToString
                            ' isNumero converts the QEmb text, shown with two decimals, into the
                            ' stored number.
                            _produto.QEmb = isNumero(dgvProdutos.Rows(e.RowIndex).Cells("QEmb").Value.ToString)
                            alPrBo._PRODUTO = _produto
                            ' AlterarProduto returns whether the update succeeded, and only a True
                            ' result writes the log and shows the confirmation.
                            retorno = alPrBo.AlterarProduto()
                            If retorno Then
                                _log = New KeyLog
                                ' The log key joins the user code, the user name and the short
                                ' date passed through PreparaStringNFe. The message holds the
                                ' product, the user, the Windows account and the full timestamp,
                                ' separated by "|".
                                Dim iColuna As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString)
                                Dim iMsg As String = "Alterou dados do Produto : " & dgvProdutos.Rows(e.RowIndex).Cells("CProd").Value.ToString & "-" & dgvProdutos.Rows(e.RowIndex).Cells("NProd").Value.ToString & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                ' Log entries go under the LOG folder of _pathApp, and the KeyLog
                                ' instance is released right after writing.
                                _log.Log(_pathApp & "\LOG\", iMsg, iColuna)
                                _log = Nothing

                                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Arquivo atualização realizada com Sucesso !!!", 0, 0)
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    Catch ex As Exception
                        ' Errors from the save, including AlterarProdutoExceptions, are shown here
                        ' without ending the handler, so Finally still refreshes the grid.
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 6, 0)
                        frmModalGlobal.ShowDialog()
                    End Try
                End If
            Catch ex As Exception
                ' Any other error in the handler, such as a cell with no value whose ToString
                ' fails, is reported here.
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
                frmModalGlobal.ShowDialog()
            Finally
                ' Finally also runs after each Exit Sub above. Every path therefore resets
                ' lastChangedRowIndex, sets qRowSelecionada to 99999, and calls
                ' VerificaDadosDataGridProdutosVenda and AjustaGrid.
                lastChangedRowIndex = -1
                qRowSelecionada = 99999
                VerificaDadosDataGridProdutosVenda()
                AjustaGrid()
            End Try
        End If
    End Sub
#End Region

End Class
