' Event handlers for the service-invoice (NFS-e) entry form. They cover the lookup fields for
' internal operation, salesperson, service and legal item, recalculation of item totals when
' leaving the amount fields, the installments form, and RPS and document numbering for new or
' repeated documents. Lookup fields share one pattern: Enter with text resolves the code in the
' first five characters, and Enter on an empty box opens a search form. Shared state includes the
' tables dtCOI, dtVendedor and dtConfigGeral, the grid row marker qRowSelecionada, and the
' "sim"/"nao" Tag values of btnNovo, btnRepetir and btnPesquisar, which act as mode flags read by
' other handlers. Every message uses the one frmModalGlobal field, and its DialogResult is read
' after ShowDialog returns.
Imports Key.EmpresaBLL
Imports Loguin.Entidades
Imports Key.Entidades
Imports Solar.Core
Imports Key.BLL
Imports Key.LOG
Imports Solar.Fiscal
Imports Solar.Fiscal.Biblioteca
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form

    'Configurações dos Cadastros  
    'VENDAS

#Region "Controle de cEnthata cboCOi"
    'Busca Pela tClass cBusca 
    'RELACAO DE OPERACOES INTERNAS
    Private Sub cboCOi_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboCOi.KeyDown
        ' Only Enter reacts. The code is taken from the first five characters of the trimmed text,
        ' so "00012  NAME" gives Left = "00012" and Val = 12, and RelacaoCOI(12) is called.
        If e.KeyCode = Keys.Enter Then
            Dim iEmp As Integer = 0
            If cboCOi.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5)) > 0 Then
                        iEmp = Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5))
                        RelacaoCOI(iEmp)
                    Else
                        If Val(ExtencaoSolar.Left(cboCOi.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaCOI()
                        Else
                            ' Reached when the first five characters give no positive number, for
                            ' example text starting with letters, where Val returns 0.
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Operação Interna.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    ' Any exception from the lookup is caught and its message is shown, so the key
                    ' press never escapes the handler.
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' Enter on an empty box opens the operation search form instead of a direct
                ' lookup.
                ChamaFormPesquisaCOI()
            End If
        End If
    End Sub

    Private Sub cboCOi_TextChanged(sender As Object, e As EventArgs) Handles cboCOi.TextChanged
        ' Clearing the text discards the loaded operation by hiding its info icon and replacing
        ' dtCOI with an empty table. Later readers such as btnParcelamento then get no rows rather
        ' than the previous operation.
        If cboCOi.Text.Trim = "" Then
            picInfoCoi.Visible = False
            dtCOI = Nothing
            dtCOI = New DataTable
        End If
    End Sub
#End Region

#Region "Controle de cEnthata Funcionários ou Vendedor"
    'RELACAO DE PESSOAS CADASTRADAS

    Private Sub txtCVend_Leave(sender As Object, e As EventArgs) Handles txtCVend.Leave
        ' Focus is pulled back while dtVendedor has no rows, so the user cannot leave the field
        ' without a salesperson loaded. dtVendedor must already be an existing table when this
        ' runs.
        If dtVendedor.Rows.Count = 0 Then
            txtCVend.Focus()
        End If
    End Sub
    Private Sub txtCVend_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCVend.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim iEmp As Integer = 0
            If txtCVend.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCVend.Text.Trim, 5)) > 0 Then
                        iEmp = Val(ExtencaoSolar.Left(txtCVend.Text.Trim, 5))
                        ' RelacaoVendedor is expected to fill dtVendedor. When it has a row, the
                        ' text is rewritten as the zero-filled code, two spaces and the name,
                        ' which a later Enter reads back through the same five-character Left.
                        RelacaoVendedor(iEmp)
                        'relaciona a Pessoa Escolhida
                        If dtVendedor.Rows.Count > 0 Then
                            txtCVend.Text = ZeroFill(dtVendedor.Rows(0)("CClifor").ToString, 5) & "  " & dtVendedor.Rows(0)("NClifor").ToString
                        Else
                            ' No row means the code matched no salesperson. The text is cleared
                            ' and the box re-enabled so a new code can be typed.
                            frmModalGlobal = New MetroMessageBox("Este não é um VENDEDOR.", "Para fazer este procedimento você precisa selecionar um funcionário que tenha vínculos na empresa como vendedor." & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            txtCVend.Text = ""
                            txtCVend.Enabled = True
                        End If
                    Else
                        If Val(ExtencaoSolar.Left(txtCVend.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Vendedor.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' An empty box opens the person search limited to the Funcionario type.
                ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)
            End If
        End If
    End Sub
#End Region

#Region "Controle de cEnthata Produto"
    Private Sub txtNProd_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtNProd.KeyPress
        ' KeyPress fires before the typed character enters the TextBox, so the length test counts
        ' the text as it was. With a limit of 3, typing "c" after "ab" does not search yet; the
        ' next key searches with "abc".
        If txtNProd.Text.Trim <> "" Then
            Select Case e.KeyChar
                ' Enter is ignored here; only other keys feed the name search.
                Case Chr(13)
                Case Else
                    Dim vName As String = ""
                    Dim vLimiteLetraContem As Integer = 0
                    ' The minimum length comes from the dtConfigGeral row with CHAVE 61, column
                    ' Dados. Without that row the limit stays 0 and every key press searches.
                    vName = "CHAVE = " & 61
                    Dim dv As New DataView(dtConfigGeral)
                    dv.RowFilter = vName
                    If dv.Count > 0 Then
                        vLimiteLetraContem = dv.Item(0).Row("Dados").ToString
                    End If

                    If txtNProd.Text.Trim.Length >= vLimiteLetraContem Then
                        DadosProdutosPadrao(txtNProd.Text.Trim)
                    End If
            End Select
        Else
            ' An empty name hides the lstDados list of suggestions.
            lstDados.Visible = False
        End If
    End Sub

    Private Sub txtItemLei_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtItemLei.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty box opens the legal-item search. With text present it only enables
            ' Timer1 and does not resolve the item here.
            If txtItemLei.Text.Trim = "" Then
                Try
                    ChamaFormPesquisaItemLei()
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                Timer1.Enabled = True
            End If
        End If
    End Sub

    Private Sub txtItemLei_Leave(sender As Object, e As EventArgs) Handles txtItemLei.Leave
        If txtItemLei.Text.Trim <> "" Then
            Dim ItemLei As String = ""
            Try
                ' The key is passed as a string of the first five characters, not converted to a
                ' number, so leading zeros are kept.
                ItemLei = ExtencaoSolar.Left(txtItemLei.Text.Trim, 5)
                RelacionaItemLei(ItemLei)
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        End If
    End Sub

    Private Sub txtCProd_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtCProd.KeyPress
        ' KeyPress runs before the character is inserted, so the first key typed into an empty
        ' code box clears the previous service's fields.
        If txtCProd.Text.Trim = "" Then LimpaCamposProduto()
    End Sub

    Private Sub txtCProd_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCProd.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on a filled code only moves focus to the name. The service itself is loaded in
            ' the Leave handler that runs when focus moves.
            If txtCProd.Text.Trim = "" Then
                Try
                    ChamaFormPesquisaServicos()
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                txtNProd.Focus()
            End If
        End If
    End Sub

    Private Sub txtCProd_Leave(sender As Object, e As EventArgs) Handles txtCProd.Leave
        ' Val accepts a leading number, but the assignment to an Integer converts the whole text.
        ' Something like "12a" passes the test and then throws, and the catch shows that error.
        If Val(txtCProd.Text.Trim) > 0 Then
            Dim CProd As Integer = 0
            Try
                CProd = txtCProd.Text.Trim
                DadosDoServico(CProd, "", True)
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Else
            ' A zero or non-numeric code clears all service fields.
            LimpaCamposProduto()
        End If
    End Sub
#End Region

    Private Sub btnParcelamento_Click(sender As Object, e As EventArgs) Handles btnParcelamento.Click
        ' Tag "nao" means a new document is being entered, not an existing one being browsed. If
        ' the installments form already holds data, the user must confirm before it is disposed
        ' and recreated. In browse mode the existing instance is reused as it is.
        If btnPesquisar.Tag = "nao" Then        'se tiver no processo entrada de informações não pode zerar formulário
            If oFormParcelas.temDados = True Then
                'avisando que vão ser perdidos dados
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Escolher SIM irá limpar o Formulário que está querendo abrir. ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        Me.Select()
                        Exit Sub
                    Case Windows.Forms.DialogResult.Yes
                        'Apagando o form anterior bem para limpar a memória dos dados...
                        oFormParcelas.Dispose()
                        GC.Collect()
                        oFormParcelas = New frmRecebimento
                End Select
            Else
                oFormParcelas = New frmRecebimento
            End If

        End If

        ' A document number is required before installments can be built from the total.
        If txtDOC.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Veja bem.", "Percebemos que ainda não incluiu produtos em sua relação de vendas." & vbCrLf & "Logo, não existe um valor de venda, não existe um total, e nem tanto como parcelar seu documento." & vbCrLf & "Vamos deixar você incluir primeiro um produto pelo menos para depois seguir para este passo OK.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            'Passando Dados de Usuário
            oFormParcelas.usuario = usuario
            ' The total is passed through isNumero so the child form gets a numeric value, not the
            ' raw formatted text.
            oFormParcelas.txtTotal.Text = isNumero(txtVTotal.Text.Trim)
            'Passando o DataTable
            oFormParcelas.oDtCoi = dtCOI
            oFormParcelas.oDtPessoa = dtPessoa
            oFormParcelas.dtConfigGeral = dtConfigGeral
            'passando informações padão para a tela
            oFormParcelas.txtDoc.Text = txtDOC.Text.Trim
            oFormParcelas.mskDEmis.Text = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
            frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            oFormParcelas.dtConfigGeral = dtConfigGeral
            oFormParcelas._pathApp = _pathApp
            oFormParcelas.executavelUninfe = executavelUninfe
            oFormParcelas.permissaoUsuario = permissaoUsuario
            oFormParcelas.DadosEmpresaLogada = DadosEmpresaLogada
            oFormParcelas.LinhaConexao = LinhaConexao

            oFormParcelas.ShowInTaskbar = True
            ' These flags tell the child form whether it is showing a searched document (both
            ' True) or a new entry (both False).
            If btnPesquisar.Tag = "nao" Then
                oFormParcelas.toPesquisando = False
                oFormParcelas.temDados = False
            Else
                oFormParcelas.temDados = True
                oFormParcelas.toPesquisando = True
            End If

            oFormParcelas.ShowDialog()
            'FOI FEITO ASSIM O CARRREGAMENTO DIRETO DO DATACRID() PORQUE OS PROGRAMADORES EUA NÃO TRATOU O DATACRID() COMO DataSource porque ele não é....
            If oFormParcelas.temDados = True Then
                dtParcelarOperacao = Nothing
                dtParcelarOperacao = New DataTable

                dtParcelarOperacao = GetDataTableFromDataGridView(oFormParcelas.dgParcelas)
            End If
        End If
    End Sub

    Private Sub SolarUIButtonRodape4_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape4.Click
        ' Deletion is offered only for a positive numeric service code. Any answer other than No,
        ' including closing the dialog, runs ExcluirServico.
        If Val(txtCProd.Text.Trim) > 0 Then
            frmModalGlobal = New MetroMessageBox("Você tem Opção.", "Deseja mesmo EXCLUIR o serviço do Banco de dados ?" & vbCrLf & "Lembrando que esta exclusão está condicionada ao fato de o serviço não ter sido ainda movimentado.", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    Tm2.Enabled = True
                    Me.Select()
                    Exit Sub
                Case Else
                    ExcluirServico()
            End Select
        End If
    End Sub

    Private Sub SolarUIButtonRodape3_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape3.Click
        frmModalGlobal = New MetroMessageBox("Você tem Opção.", "Deseja limpar os dados do serviço excluido da tela ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        ' Any result other than No clears the service fields. TotalizaItem then recomputes the
        ' totals and focus returns to the code box.
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.No
                Tm2.Enabled = True
                Me.Select()
                Exit Sub
            Case Else
                LimpaCamposProduto()
                TotalizaItem()
                txtCProd.Focus()
        End Select
    End Sub

#Region "Controle de cEnthata Produto"
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Every path requires a legal item before anything reaches the grid. A new service with a
        ' name is also offered for saving to the database, and only Yes saves it and goes on to
        ' add it to the grid. Any other answer returns without adding it to the grid.
        If txtCProd.Text.Trim = "" Then     'não buscou nenhum serviço
            If txtNProd.Text.Trim <> "" Then
                If txtItemLei.Text.Trim = "" Then
                    frmModalGlobal = New MetroMessageBox("Dados Incompletos.", "Você precisa inclui neste novo produto o Item LEI. !!!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    txtItemLei.Focus()
                Else
                    If txtNProd.Text.Trim = "" Then
                        frmModalGlobal = New MetroMessageBox("Dados Incompletos.", "Você precisa inclui neste novo produto o Item LEI. !!!", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        txtNProd.Focus()
                    Else
                        frmModalGlobal = New MetroMessageBox("Você tem Opção.", "Deseja adicionar este serviço em sua base de dados ?", 5, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Select Case frmModalGlobal.DialogResult
                            Case Windows.Forms.DialogResult.Yes
                                AdicionarServico()
                            Case Else
                                Me.Select()
                                Exit Sub
                        End Select
                        ' Reached only after the user accepted saving the new service.
                        AdicionarServicoGrid()
                        txtCProd.Focus()
                    End If
                End If
            Else
                ' With neither code nor name, the entry still goes to the grid without being saved
                ' as a service.
                If txtItemLei.Text.Trim = "" Then
                    frmModalGlobal = New MetroMessageBox("Dados Incompletos.", "Você precisa inclui neste novo produto o Item LEI. !!!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    txtItemLei.Focus()
                Else
                    AdicionarServicoGrid()
                    txtCProd.Focus()
                End If
            End If
        Else
            ' A service loaded by code goes straight to the grid once the legal item is filled.
            If txtItemLei.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("Dados Incompletos.", "Você precisa inclui neste novo produto o Item LEI. !!!", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtItemLei.Focus()
            Else
                AdicionarServicoGrid()
                txtCProd.Focus()
            End If
        End If
    End Sub
#End Region

#Region "Calculando Produtos"

    Private Sub txtDeducoes_Leave(sender As Object, e As EventArgs) Handles txtDeducoes.Leave
        ' Line total = quantity × unit value − discount, formatted to two decimals. For example,
        ' quantity 3, value 10.50 and discount 1.50 give 30.00. Deductions are only reformatted
        ' and are not subtracted.
        If isNumero(txtValor.Text.Trim) > 0 AndAlso isNumero(txtQuant.Text.Trim) > 0 Then
            Dim nTotal As Double = isNumero(txtQuant.Text.Trim) * isNumero(txtValor.Text.Trim)
            nTotal -= isNumero(txtvDesc.Text.Trim)
            txtVTotProd.Text = FormatNumber(nTotal, 2)
            'formatando
            txtDeducoes.Text = FormatNumber(txtDeducoes.Text, 2)

        End If
        'Só vai fazer alteração do valor do item caso tenha acabado de buscar um item no datable        
        If qRowSelecionada < 99999 Then
            AlteraValorDoGrid()
        End If
    End Sub

    ''' <summary>
    ''' Same calculation as the other amount fields, so the total is up to date whichever of them is
    ''' left last.
    ''' </summary>
    Private Sub txtvDesc_Leave(sender As Object, e As EventArgs) Handles txtvDesc.Leave
        If isNumero(txtValor.Text.Trim) > 0 AndAlso isNumero(txtQuant.Text.Trim) > 0 Then
            Dim nTotal As Double = isNumero(txtQuant.Text.Trim) * isNumero(txtValor.Text.Trim)
            nTotal -= isNumero(txtvDesc.Text.Trim)
            txtVTotProd.Text = FormatNumber(nTotal, 2)
            'formatando
            txtvDesc.Text = FormatNumber(txtvDesc.Text, 2)
        End If
        'Só vai fazer alteração do valor do item caso tenha acabado de buscar um item no datable        
        If qRowSelecionada < 99999 Then
            AlteraValorDoGrid()
        End If
    End Sub

    ''' <summary>
    ''' Quantity is reformatted to two decimals as well, so fractional quantities are kept in the
    ''' display.
    ''' </summary>
    Private Sub txtQuant_Leave(sender As Object, e As EventArgs) Handles txtQuant.Leave
        If isNumero(txtValor.Text.Trim) > 0 AndAlso isNumero(txtQuant.Text.Trim) > 0 Then
            Dim nTotal As Double = isNumero(txtQuant.Text.Trim) * isNumero(txtValor.Text.Trim)
            nTotal -= isNumero(txtvDesc.Text.Trim)
            txtVTotProd.Text = FormatNumber(nTotal, 2)
            'formatando
            txtQuant.Text = FormatNumber(txtQuant.Text, 2)

        End If
        'Só vai fazer alteração do valor do item caso tenha acabado de buscar um item no datable        
        If qRowSelecionada < 99999 Then
            AlteraValorDoGrid()
        End If
    End Sub

    Private Sub txtValor_Leave(sender As Object, e As EventArgs) Handles txtValor.Leave
        If isNumero(txtValor.Text.Trim) > 0 AndAlso isNumero(txtQuant.Text.Trim) > 0 Then
            Dim nTotal As Double = isNumero(txtQuant.Text.Trim) * isNumero(txtValor.Text.Trim)
            nTotal -= isNumero(txtvDesc.Text.Trim)
            txtVTotProd.Text = FormatNumber(nTotal, 2)
            'formatando
            txtValor.Text = FormatNumber(txtValor.Text, 2)

            'Só vai fazer alteração do valor do item caso tenha acabado de buscar um item no datable        
            If qRowSelecionada < 99999 Then
                AlteraValorDoGrid()
            End If
        End If
    End Sub

    Private Sub txtDeducoes_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDeducoes.KeyDown
        If e.KeyCode = Keys.Enter Then
            'VERIFICAR SE É SIMPLES NACIONAL...SENÃO ENCENRA AKI O KEYDOWN...VAI DE BUAXO PRA BAIXO
            If ChromeCheckbox1.Checked = True Then
                If txtItemLei.Text.Trim <> "" Then
                    txtDeducoes.MEUPassaFoco = SimNao.Sim
                    txtDeducoes.PassaFoco = Button6
                    Button6.Focus()
                Else
                    txtItemLei.Focus()
                End If
            End If
        End If
    End Sub
#End Region

    Private Sub txtRPS_Leave(sender As Object, e As EventArgs) Handles txtRPS.Leave
        ' RPS handling runs only in new or repeat mode. Any answer other than No continues to the
        ' numbering steps.
        If btnNovo.Tag = "sim" OrElse btnRepetir.Tag = "sim" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Este processo irá manipular numeradores de RPS de NFS-e ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    btnExcluir.Tag = "nao" 'Para não dar refresh no dtEmissão
                    Me.Select()
                    Exit Sub
                Case Else
            End Select

            ' An RPS number that is already used is discarded and replaced by the one
            ' ObterUltimoRPS provides. Otherwise the typed number is normalized to "RPS" plus
            ' zero-filled digits, and its numeric part becomes ultimoRPS, so "45" yields 45.
            If VerificaSeoRPSjanaoFoiUsado() Then
                txtRPS.Text = ""
                ObterUltimoRPS()
            Else
                txtRPS.Text = "RPS" & ZeroFill(txtRPS.Text.Trim.ToString, 6)
                ultimoRPS = PegaNUmerodeumaString(txtRPS.Text.Trim)
            End If
            ' The document number is always built from ultimoRPS, for example 45 gives "NS"
            ' followed by 45 zero-filled to seven places. The ObterUltimoRPS path therefore
            ' depends on that call setting ultimoRPS.
            txtDOC.Text = "NS" & ZeroFill(ultimoRPS.ToString, 7)
        End If
    End Sub

    Private Sub btnRepetir_Click(sender As Object, e As EventArgs) Handles btnRepetir.Click
        frmModalGlobal = New MetroMessageBox("A Escolha é sua !!!", "Deseja Repetir este Documento.?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        ' Only Yes continues; any other result leaves the current document untouched.
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes
            Case Else
                Exit Sub
        End Select

        ' RPS, document and invoice numbers are cleared before NovoCodigoNFse fills the new
        ' document number, which the next step reads.
        txtRPS.Text = "" : txtDOC.Text = "" : txtNF.Text = ""
        NovoCodigoNFse()
        'VAI MANIPULAR RPS ANTES DO DOC que retorna o numero RPS
        txtRPS.Text = "RPS" & ZeroFill(CInt(PegaNUmerodeumaString(txtDOC.Text.Trim)).ToString, 6)

        ' The Tags switch the form into new-entry mode, which txtRPS_Leave and btnParcelamento
        ' read through btnNovo and btnPesquisar. btnNovo becomes the save button.
        btnRepetir.Tag = "nao" : btnRepetir.Enabled = False
        btnPesquisar.Tag = "nao" : btnPesquisar.Enabled = False
        btnNovo.Tag = "sim" : btnNovo.Enabled = True
        btnNovo.Text = "&Salvar"
        btnParcelamento.Enabled = True
        btnPbs.Enabled = True
        Button6.Enabled = True

        Tm2.Enabled = True
    End Sub

End Class
