' Runs the point-of-sale screen's actions for reprinting a searched document, taking an optional
' consumer CPF/CNPJ for an NFC-e, opening the cash-closing form, confirming the form close, and
' looking up products typed into txtNProd. Product lookup goes from txtNProd's TextChanged or
' KeyPress, which fill or read lstDados through RelacaoViewProdutosSemCamadas, into
' lstDados_DoubleClick, which queries ObterRelacaoProdutos and hands a match to
' AdicionaProdutoNoGrid. picBusca.Tag selects the lookup mode ("d", "b" or other) and changes both
' how the list is filled and how its text is read. The handlers share form state: blPesquisando,
' aPicCPF/aPicIE, the dialog held in frmModalGlobal, and the DataView dv with its filter string
' filtro over dtConfigGeral.
Imports Cadastro.BLL
Imports Compras.BLL
Imports Financeiro.BLL
Imports System.Threading
Imports System.Data.DataTableExtensions
Imports Vendas.BLL
Imports View.Financeiro
Imports Extencoes_Solar.Solar.Extencao
Imports NFe.Classes
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Informacoes.Detalhe
Imports Loguin.Entidades
Imports Key.Entidades
Imports Solar.Core

Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Declarações"

#End Region

    ''' <summary>
    ''' Tells the product lookup which field to search by: lstDados_DoubleClick passes Cprod in "d"
    ''' mode and Ref otherwise, and txtNProd_TextChanged passes NProd.
    ''' </summary>
    Enum OqueBusco
        Ref
        NProd
        Cprod
    End Enum

#Region "botoes direita 2"
    ''' <summary>
    ''' Reprints only while blPesquisando is set, meaning a document has been searched; otherwise it
    ''' explains that a document must be searched first and does nothing else.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        If blPesquisando Then
            ImprimirDocumento(True)
        Else
            frmModalGlobal = New MetroMessageBox("Buscar um Documento antes.", "Este recurso só está habilitado para documentos já EMITIDOS e autorizados." & vbCrLf &
                                                "Então pesquise um documento para iniciar a impressão dele !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Any click turns Timer1 on, whether the box ends up checked or not.
    ''' </summary>
    Private Sub chkImpedirImpressao_Click(sender As Object, e As EventArgs) Handles chkImpedirImpressao.Click
        Me.Timer1.Enabled = True
    End Sub
#End Region

#Region "Cards Inferiores"
    ''' <summary>
    ''' Does the same as PictureBox6_Click, so the card label and the picture give the same reprint
    ''' action.
    ''' </summary>
    Private Sub Label27_Click(sender As Object, e As EventArgs) Handles Label27.Click
        If blPesquisando Then
            ImprimirDocumento(True)
        Else
            frmModalGlobal = New MetroMessageBox("Buscar um Documento antes.", "Este recurso só está habilitado para documentos já EMITIDOS e autorizados." & vbCrLf &
                                                "Então pesquise um documento para iniciar a impressão dele !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Asks for a consumer CPF/CNPJ only when the document number in txtDoc starts with "NC"; for
    ''' any other prefix the click does nothing.
    ''' </summary>
    Private Sub Label29_Click(sender As Object, e As EventArgs) Handles Label29.Click

        If ExtencaoSolar.Left(Me.txtDoc.Text.Trim, 2) = "NC" Then

' Jump target for the retry loop: an invalid CPF or CNPJ returns here and the Yes/No question is
' asked again, until the user answers No or gives a value that passes its check.
RefazerPergunta:
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja informar o CPF/CNPJ do consumidor para emissão de NFC-e ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Answering No clears both aPicCPF and aPicIE, so an earlier entry is not carried into
            ' the next note.
            If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.No Then
                aPicCPF = ""
                aPicIE = ""
                Exit Sub
            End If

            frmModalGlobalImput = New MetroImputBox("Informe o CPF/CNPJ ", " que sairá em sua NFC-e.", "", "")
            frmModalGlobalImput.ShowDialog()

            ' A blank answer leaves aPicCPF at its previous value, so on a retry the rejected
            ' number would be checked again unless a new one is typed.
            If frmModalGlobalImput.Text.Trim <> "" Then aPicCPF = frmModalGlobalImput.Text.Trim()

            If aPicCPF.Trim <> "" Then
                ' An 11-character entry is treated as a CPF, e.g. "12345678901" goes to validaCPF
                ' and, if rejected, loops back.
                If aPicCPF.Trim.Length = 11 Then

                    If Not validaCPF(aPicCPF.Trim) Then
                        frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Informe um CPF Válido.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        GoTo RefazerPergunta
                    End If
                End If
            End If

            If aPicCPF.Trim <> "" Then
                ' A 14-character entry is treated as a CNPJ; entries of any other length pass both
                ' checks and are kept as typed.
                If aPicCPF.Trim.Length = 14 Then


                    If Not ValidaCNPJ(aPicCPF.Trim) Then
                        frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Informe um CNPJ Válido.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        GoTo RefazerPergunta
                    End If

                End If
            End If

            ' Focus moves to the receive button so the sale can continue once the identifier is
            ' settled.
            Me.btnReceber.Focus()
            Exit Sub
        End If

    End Sub

    Private Sub cboVersaoNFe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVersaoNFe.SelectedIndexChanged

    End Sub

    Private Sub Label28_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the cash-closing form after two Yes/No confirmations and a permission check; a No at
    ''' either prompt just reselects the form.
    ''' </summary>
    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click

        frmModalGlobal = New MetroMessageBox(usuario.NUsuario & vbCrLf &
                                             "Preste Atenção !!!", "Deseja REALMENTE fazer SANGRIA OU SUPRIMENTO no CAIXA  ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.No Then
            Me.Select()
            Exit Sub
        End If


        ' Permission is read from column Permis02 of the first row of permissaoUsuario, so that
        ' table must hold at least one row.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' The second confirmation comes only after the permission check, so an unauthorized user
        ' never sees it.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Confirma mesmo o Encerramento para o CAIXA ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.No Then
            Me.Select()
            Exit Sub
        End If

        ' A zero or negative codigoCaixa means no operator with a cash register is selected, so
        ' the closing form is not opened.
        If codigoCaixa > 0 Then
            Try
                ' The closing form gets the connection, company, configuration, user and
                ' permission data from this form, plus the register code, and is shown modally so
                ' this form waits until it closes.
                Dim frmFecharCaixas As New View.Financeiro.frmFecharCaixas

                frmFecharCaixas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada '01/06/2022 //  03/06/2022
                frmFecharCaixas.dtConfigGeral = dtConfigGeral   '02/06/2022
                frmFecharCaixas._pathApp = _pathApp '02/06/2022
                frmFecharCaixas.executavelUninfe = executavelUninfe
                frmFecharCaixas.permissaoUsuario = permissaoUsuario
                frmFecharCaixas.usuario = usuario
                frmFecharCaixas.DadosEmpresaLogada = DadosEmpresaLogada
                frmFecharCaixas.LinhaConexao = LinhaConexao
                frmFecharCaixas.ShowInTaskbar = True
                frmFecharCaixas.deHoje = True
                frmFecharCaixas.codigoCaixa = codigoCaixa
                frmFecharCaixas.ShowDialog()

            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Finally
                ' Runs whether the closing form succeeded or raised an error, clearing
                ' _VerificarSeCaixadoUsuarioEstaAberto so it is not reused as is.
                _VerificarSeCaixadoUsuarioEstaAberto = Nothing
                GC.Collect()

            End Try
        Else
            frmModalGlobal = New MetroMessageBox("Escolha um Caixa.", "Antes de Abrir ou Fechar um caixa você primeiro tem que escolher um OPERADOR vinculado a um caixa para prosseguir.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Same flow as Label16_Click: two confirmations, the Permis02 check, then the cash-closing
    ''' form for codigoCaixa.
    ''' </summary>
    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click

        frmModalGlobal = New MetroMessageBox(usuario.NUsuario & vbCrLf &
                                             "Preste Atenção !!!", "Deseja REALMENTE fazer SANGRIA OU SUPRIMENTO no CAIXA  ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.No Then
            Me.Select()
            Exit Sub
        End If


        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Confirma mesmo o Encerramento para o CAIXA ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.No Then
            Me.Select()
            Exit Sub
        End If

        If codigoCaixa > 0 Then
            Try
                Dim frmFecharCaixas As New View.Financeiro.frmFecharCaixas

                frmFecharCaixas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada '01/06/2022 //  03/06/2022
                frmFecharCaixas.dtConfigGeral = dtConfigGeral   '02/06/2022
                frmFecharCaixas._pathApp = _pathApp '02/06/2022
                frmFecharCaixas.executavelUninfe = executavelUninfe
                frmFecharCaixas.permissaoUsuario = permissaoUsuario
                frmFecharCaixas.usuario = usuario
                frmFecharCaixas.DadosEmpresaLogada = DadosEmpresaLogada
                frmFecharCaixas.LinhaConexao = LinhaConexao
                frmFecharCaixas.ShowInTaskbar = True
                frmFecharCaixas.deHoje = True
                frmFecharCaixas.codigoCaixa = codigoCaixa
                frmFecharCaixas.ShowDialog()

            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Finally
                _VerificarSeCaixadoUsuarioEstaAberto = Nothing
                GC.Collect()

            End Try
        Else
            frmModalGlobal = New MetroMessageBox("Escolha um Caixa.", "Antes de Abrir ou Fechar um caixa você primeiro tem que escolher um OPERADOR vinculado a um caixa para prosseguir.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
    End Sub

    Private Sub Label17_Click(sender As Object, e As EventArgs) Handles Label17.Click

    End Sub

    Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click
    End Sub

    ''' <summary>
    ''' A No answer cancels the close. After a Yes, an empty txtDoc disposes at once. A document
    ''' other than "Caixa Livre" that is not a searched one gets a second warning before its number
    ''' is released. In any other case the form just closes.
    ''' </summary>
    Private Sub frmPontoDeVendas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Vai mesmo fechar este módulo ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.No Then
            e.Cancel = True
            Me.Select()
            Exit Sub
        End If


        ' With no document in progress there is nothing to release, so the form is disposed
        ' straight away.
        If Me.txtDoc.Text.Trim = "" Then
            Me.Dispose()
            GC.Collect()
        End If

        ' A non-empty txtDoc other than "Caixa Livre" while blPesquisando is False means a note
        ' was being issued and its number is still held.
        If Not Me.txtDoc.Text.Trim = "" Then
            If Not Me.txtDoc.Text.Trim = "Caixa Livre" Then

                If Not blPesquisando Then
                    frmModalGlobal = New MetroMessageBox("Preste muita ATENÇÃO !!!", "Percebemos que existe um processo de Emissão de nota em andamento NÃO ENCERRADO." & vbCrLf &
                                     "Vai finalizar este módulo mesmo assim ? " & vbCrLf &
                                     "A Decisão é sua, mais gostariamos de lembrar que você irá possivelmente perder a sequência " & Me.txtDoc.Text.Trim & vbCrLf &
                                     "Clique em SIM para continuar." &
                                     "(Nota...: é você quem estará tomando esta decisão, e não o Sistema.)" & vbCrLf &
                                     "Ou clique em NÃO para abortar.", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.No Then
                        e.Cancel = True
                        Me.Select()
                        Exit Sub
                    End If

                    ' Releases the held number before disposing, so the sequence shown in the
                    ' warning is handed back and not lost.
                    LIBERANUMERO()

                    Me.Dispose()
                    GC.Collect()
                End If

            End If
        End If

    End Sub

    Private Sub Label21_Click(sender As Object, e As EventArgs) Handles Label21.Click

    End Sub

#End Region

#Region "Cards Inferiores Equivalentes Atuais Grid Principal"

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        ' Sets the shared qRowSelecionada to 99999; this handler does nothing else.
        qRowSelecionada = 99999
    End Sub

    Private Sub Label20_DoubleClick(sender As Object, e As EventArgs) Handles Label20.DoubleClick

    End Sub

#End Region

#Region "código do produto e rel das pesquisas"

    ''' <summary>
    ''' Filters as the user types: once the text reaches the minimum length stored in dtConfigGeral,
    ''' "d" mode fills lstDados and shows it as a dropdown under the box.
    ''' </summary>
    Private Sub txtNProd_TextChanged(sender As Object, e As EventArgs) Handles txtNProd.TextChanged
        'quando é digitado o codigo manualmente
        Try
            Dim qMinimo As Int32 = 0
            lstDados.Visible = False
            filtro = "CHAVE = " & 61
            ' Builds dv over dtConfigGeral here; lstDados_DoubleClick later changes the filter on
            ' this same view and relies on it already existing.
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                ' The "Dados" text is converted implicitly to Int32; with no row for key 61 the
                ' minimum stays 0 and every keystroke searches.
                qMinimo = dv.Item(0).Row("Dados").ToString
            End If

            ' Example: with a minimum of 3, typing "ab" (length 2) leaves without searching, while
            ' "abc" goes on.
            If Me.txtNProd.Text.Trim.Length < qMinimo Then Exit Sub

            ' Only "d" mode searches while typing; other modes wait for Enter in
            ' txtNProd_KeyPress.
            If picBusca.Tag Is "d" Then
                RelacaoViewProdutosSemCamadas(OqueBusco.NProd)

                If lstDados.Items.Count > 0 Then
                    lstDados.Visible = True
                    ' The list sits 1 pixel below the text box, as wide as it and five box-heights
                    ' tall, e.g. a 20-pixel box gives a 100-pixel list; the first item is
                    ' preselected so Enter can take it directly.
                    lstDados.Location = New Point(Me.txtNProd.Left, Me.txtNProd.Top + Me.txtNProd.Height + 1)
                    lstDados.Size = New Size(Me.txtNProd.Width, Me.txtNProd.Height * 5)
                    lstDados.SelectedIndex = 0
                Else
                    ' With no match the list is hidden and the product label reverts to
                    ' txtBuscaProdutos.ValorSelecionado.
                    lstDados.Visible = False
                    lblNProd.Text = txtBuscaProdutos.ValorSelecionado
                End If
            End If
        Catch ex As ObterRelacaoProdutosExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf &
                                        Me.txtNProd.Text.Trim & vbCrLf &
                                        "Se o problema persistir." & vbCrLf &
                                        "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try
    End Sub

    ''' <summary>
    ''' Clearing the box hides the list and resets the label; Enter then checks the same minimum
    ''' length as TextChanged before picking a product.
    ''' </summary>
    Private Sub txtNProd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNProd.KeyPress
        Dim qMinimo As Int32 = 0
        If Me.txtNProd.Text.Trim = "" Then
            Me.lstDados.Visible = False
            Me.lblNProd.Text = txtBuscaProdutos.ValorSelecionado
        End If

        If e.KeyChar = ChrW(Keys.Enter) Then
            Try

                lstDados.Visible = False
                filtro = "CHAVE = " & 61
                dv = New DataView(dtConfigGeral)
                dv.RowFilter = filtro
                If dv.Count > 0 Then
                    qMinimo = dv.Item(0).Row("Dados").ToString
                End If
                If Me.txtNProd.Text.Trim.Length < qMinimo Then Exit Sub   'minino de caracteres antes da busca.

                ' Outside "d" mode the search by Ref runs only now, and if anything is found the
                ' first entry is taken at once through lstDados_DoubleClick.
                If picBusca.Tag IsNot "d" Then
                    'procura na base.
                    Dim mOq As OqueBusco = OqueBusco.Ref
                    RelacaoViewProdutosSemCamadas(mOq)
                    If lstDados.Items.Count > 0 Then
                        lstDados_DoubleClick(Nothing, Nothing)
                        lstDados.Visible = False
                    End If
                Else
                    ' In "d" mode the list was already filled while typing, so Enter takes the
                    ' list's current entry.
                    lstDados.Focus()
                    lstDados_DoubleClick(Nothing, Nothing)
                    lstDados.Visible = False

                End If
            Catch ex As ObterRelacaoProdutosExceptions
                frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf &
                         Me.txtNProd.Text.Trim & vbCrLf &
                         "Se o problema persistir." & vbCrLf &
                         "Informe ao Suporte.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Down or Enter moves focus into the list so arrow keys and Enter act on its items.
    ''' </summary>
    Private Sub txtNProd_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNProd.KeyDown
        If e.KeyCode = Keys.Down Then
            lstDados.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstDados.Focus()
            'READANDO O LISTDADOS CAPTURADO.
        End If
    End Sub

    ''' <summary>
    ''' Reads a product code from lstDados, queries the product by it and adds it to the grid, then
    ''' clears txtNProd for the next entry. Callers such as the Enter handlers pass Nothing for
    ''' sender and e.
    ''' </summary>
    Private Sub lstDados_DoubleClick(sender As Object, e As EventArgs) Handles lstDados.DoubleClick

        If lstDados.Items.Count > 0 Then
            'Aqui recebe o cProd da linha posicionada e busca o item na base.

            Dim blAchou As Boolean = False

            Dim mOq As OqueBusco
            Dim rt As String = ""

            ' In "d" mode the code is the first 5 characters of the selected entry, e.g. "00123
            ' ARROZ" gives "00123".
            If picBusca.Tag Is "d" Then
                If lstDados.Text.Trim = "" Then Exit Sub
                rt = ExtencaoSolar.Left(lstDados.Text, 5).Trim
                mOq = OqueBusco.Cprod
            Else
                ' In other modes the first list item is always used, taking 15 characters from
                ' position 9, i.e. characters 9 to 23, trimmed.
                rt = Mid(lstDados.Items(0).ToString, 9, 15).Trim
                If rt.Trim = "" Then Exit Sub
                mOq = OqueBusco.Ref
            End If

            '==
            Dim tt As Int32 = 0
            Dim tr As String = ""

            ' In "b" mode with text typed, the config row with key 607 decides: "Dados" equal to
            ' "1" sends the value as the numeric tt, and anything else or no row sends it as the
            ' text tr.
            If picBusca.Tag Is "b" Then
                If Me.txtNProd.Text.Trim <> "" Then

                    '==
                    filtro = "CHAVE = " & 607
                    ' Only the filter is changed here, so dv must already have been built by a
                    ' txtNProd handler.
                    dv.RowFilter = filtro
                    If dv.Count > 0 Then
                        'Aqui o cadastro pede para ir para o NCM
                        If dv.Item(0).Row("Dados").ToString = "1" Then
                            'Aqui o cadastro pede para ir para o NCM
                            tt = rt
                        Else
                            tr = rt
                        End If
                    Else
                        tr = rt
                    End If
                    '==
                Else
                    ' In every case other than the key-607 text case, the value goes into the
                    ' numeric tt.
                    tt = rt
                End If

            Else
                tt = rt
            End If

            ' With tt at 0 and tr empty there is nothing to query, so the method stops before
            ' calling the data layer.
            If tt = 0 Then
                If tr.Trim = "" Then
                    Exit Sub
                End If
            End If

            Dim cProd As New ObterRelacaoProdutos_2Bo
            ' Passes tt as the numeric code and tr as the text code to ObterRelacaoProdutos;
            ' blAchou is passed by reference but its value is not used afterwards here.
            dtProduto = cProd.ObterRelacaoProdutos(LinhaConexao, "", Val(tt), "", tr, "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, blAchou, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            cProd = Nothing
            GC.Collect()

            ' Any returned row is added to the grid, and the entry box is cleared and refocused
            ' for the next product.
            If dtProduto.Rows.Count > 0 Then
                AdicionaProdutoNoGrid()

                Me.txtNProd.Text = ""
                Me.txtNProd.Focus()
            Else
                ' The warning appears only when lblNProd is blank; either way the entry box is
                ' cleared so a failed lookup leaves no stale text.
                If Me.lblNProd.Text.Trim = "" Then
                    frmModalGlobal = New MetroMessageBox("Não vamos prosseguir.", "Só é possível incluir um produto depois de buscar ele em sua base de dados.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
                Me.txtNProd.Text = ""
                Me.txtNProd.Focus()
            End If
        End If
    End Sub

    Private Sub Label53_Click(sender As Object, e As EventArgs) Handles Label53.Click
        ChamaFormPesquisaProduto(True, False)
    End Sub

    ''' <summary>
    ''' Enter picks the current entry as a double-click would; Up on the first item hands focus back
    ''' to txtNProd with its text selected so it can be retyped.
    ''' </summary>
    Private Sub lstDados_KeyDown(sender As Object, e As KeyEventArgs) Handles lstDados.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstDados.Items.Count > 0 Then
                lstDados_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If lstDados.SelectedIndex = 0 Then
                Me.txtNProd.Focus()
                Me.txtNProd.SelectAll()
            End If
        End If
    End Sub

#End Region

End Class
