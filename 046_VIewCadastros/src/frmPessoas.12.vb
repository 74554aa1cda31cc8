' Handles the user events of the person registration form. The form runs an incremental search
' over existing records and loads the chosen one, and it switches the document field between CPF
' and CNPJ modes. It also attaches a photo, asks whether to save when the user leaves certain
' tabs, and opens child forms for delivery locations, vehicles and cost centres. Text typed in
' txtParametro calls Relaciona, and items picked in lstResultado are loaded by
' ObterDadosLinhaSelecionadaPessoa: True on double-click or Enter, False on click or key-up.
' picStatus.Tag holds the connection state, which both the hover images and the reconnect timer
' read.
Imports Solar.Core.SolarTextBox_
Imports Key.BLL
Imports Loguin.Entidades
Imports Solar.Core.SolarTextBox
Imports Cadastro.BLL

Partial Public Class frmPessoas
    Inherits System.Windows.Forms.Form

#Region "EVENTOS / COLETA DE DADOS"



    ''' <summary>
    ''' Reads the minimum search length from the "Dados" column of the dtConfigGeral row whose CHAVE
    ''' is 61. If that row is missing, qd stays 0 and every change searches. Example: with qd = 3,
    ''' typing "AB" does not search, "ABC" does, and clearing the box also searches because length 0
    ''' is accepted. Only ObterRelacaoClientesExceptions is caught here, so any other exception goes
    ''' up to the caller.
    ''' </summary>
    Private Sub txtParametro_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtParametro.TextChanged
        Try
            Dim qd As Integer = 0
            Dim str As String = "CHAVE = 61"
            Dim dt As New DataView(dtConfigGeral)
            dt.RowFilter = str
            If dt.Count > 0 Then
                qd = CInt(dt.Item(0).Row("Dados").ToString)
            End If

            'verifica alteração e faz a pesquisa se o parametro de busca for mudado e for valido.
            If txtParametro.Text.Trim.Length >= qd OrElse txtParametro.Text.Trim.Length = 0 Then
                ' Relaciona refills lstResultado from the current parameter text.
                Relaciona()
            End If

            'se tiver resultado selecione sempre o primeiro item, já que de
            'forma automática
            If lstResultado.Items.Count > 0 Then
                ' Preselects the first result so that Enter or a key-up on the list has a record
                ' to load right away.
                lstResultado.SetSelected(0, True)
            End If
        Catch ex As ObterRelacaoClientesExceptions
            ' The message echoes the trimmed parameter so the user can see which search failed.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", _
            "Ocorreu um problema ao tentar coletar informações Do cadastro pelo parâmetro : " & vbNewLine & _
            txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & _
            "Informe ao Suporte.", 6, 0)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' An empty Text means no item is selected, so nothing is loaded. SelectedValue must convert to
    ''' Integer through CInt. Passing True marks this as the confirming selection. Enter in the list
    ''' and Enter in txtParametro both call this handler directly with Nothing arguments, so it must
    ''' never use sender or e.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstResultado.DoubleClick
        'verifica se existe itens
        If lstResultado.Items.Count > 0 Then
            'verifica se e usuario selecionado.
            If lstResultado.Text.Trim = "" Then
                'usuario não selecionado.
                Exit Sub
            End If
            'fez o doble click então traga o regstro selecionado e só feche o form
            'que chamou esse form.
            Dim ide As Integer = CInt(lstResultado.SelectedValue)
            ObterDadosLinhaSelecionadaPessoa(ide, True)
        End If
    End Sub

    ''' <summary>
    ''' A single click only previews the record (flag False). The same empty-text guard as the
    ''' double-click applies.
    ''' </summary>
    Private Sub lstResultado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResultado.Click
        'verifica se existe itens
        If lstResultado.Items.Count > 0 Then
            'verifica se e usuario selecionado.
            If lstResultado.Text.Trim = "" Then
                'usuario não selecionado.
                Exit Sub
            End If
            'clickou então traga os dados selecionados.
            Dim ide As Integer = CInt(lstResultado.SelectedValue)
            ObterDadosLinhaSelecionadaPessoa(ide, False)
        End If
    End Sub

    ''' <summary>
    ''' KeyUp fires for every key released while the list has focus, so arrow navigation reloads the
    ''' newly highlighted record as a preview (flag False).
    ''' </summary>
    Private Sub lstResultado_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyUp
        'verifica se existe itens
        If lstResultado.Items.Count > 0 Then
            'verifica se e usuario selecionado.
            If lstResultado.Text.Trim = "" Then
                'usuario não selecionado.
                Exit Sub
            End If
            'clickou então traga os dados selecionados.
            Dim ide As Integer = CInt(lstResultado.SelectedValue)
            ObterDadosLinhaSelecionadaPessoa(ide, False)
        End If
    End Sub

    ''' <summary>
    ''' Enter confirms like a double-click. Up on the first item sends focus back to the search box
    ''' and selects its text, so the next keystroke replaces the old parameter. Together with
    ''' txtParametro_KeyDown this lets the user move between box and list with the keyboard alone.
    ''' </summary>
    Private Sub lstResultado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            'não caia nessa func caso o lst não tenha intens.
            'pois se for teclado para cimae o cursor estiver no primeiro intem
            'o programa iria cair em um bug.
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        Else
            If e.KeyCode = Windows.Forms.Keys.Up Then
                If lstResultado.SelectedIndex = 0 Then
                    txtParametro.Focus()
                    txtParametro.SelectAll()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Down moves into the results. Enter confirms straight from the search box, and the
    ''' double-click handler's own checks skip the call when the list is empty or nothing is
    ''' selected.
    ''' </summary>
    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown

        If e.KeyCode = Windows.Forms.Keys.Down Then
            lstResultado.Focus()
        Else
            If e.KeyCode = Windows.Forms.Keys.Enter Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The hover image is the opposite of the resting image that picStatus_MouseLeave sets for the
    ''' same Tag, which gives visual feedback while the pointer is over the icon.
    ''' </summary>
    Private Sub picStatus_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles picStatus.MouseHover
        If picStatus.Tag = "CONECTADO" Then
            picStatus.Image = My.Resources.coletarDadosOnline
        Else
            picStatus.Image = My.Resources.coletarDadosOnlineVerde
        End If
    End Sub

    ''' <summary>
    ''' CancelAsync only asks bkgInternet to stop. StartThreadInternet is then called at once to
    ''' restart the connection check whenever the tag still reads "DESCONECTADO".
    ''' </summary>
    Private Sub tmControleThread_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmControleThread.Tick
        If picStatus.Tag = "DESCONECTADO" Then
            'cancela o thread.
            bkgInternet.CancelAsync()
            'reinicia o thread.
            StartThreadInternet()
        End If
    End Sub

#End Region

#Region "EVENTOS / TROCA DE TIPO DE CONTROLE DE ACORDO AO CONTEUDO"
    ''' <summary>
    ''' A value of exactly 14 characters is treated as a CNPJ. The label changes, the person type
    ''' becomes JURÍDICA, and a FUNCIONÁRIOS record is switched to FORNECEDORES with the date label
    ''' reading "Abertura". Any other non-empty length, such as 11, selects CPF mode and the
    ''' "Nascimento" label, but cboTipoPessoa is left as it was. Empty text changes nothing.
    ''' </summary>
    Private Sub txtCPF_CNPJ_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCPF_CNPJ.TextChanged
        If txtCPF_CNPJ.Text.Trim <> "" Then
            If txtCPF_CNPJ.Text.Trim.Length = 14 Then
                txtCPF_CNPJ.MEUTipodeCampo = Global.Solar.Core.SolarTextBox_.TipoCampo.CNPJ
                lblCPF_CNPJ.Text = "CNPJ:"
                cboTipoPessoa.Text = "JURÍDICA"
                If cboTipoCadastro.Text.Trim = "FUNCIONÁRIOS" Then
                    cboTipoCadastro.Text = "FORNECEDORES"
                    lblNascCad.Text = "Abertura :"
                End If
            Else
                txtCPF_CNPJ.MEUTipodeCampo = Global.Solar.Core.SolarTextBox_.TipoCampo.CPF
                lblCPF_CNPJ.Text = "CPF:"
                lblNascCad.Text = "Nascimento :"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any non-empty state registration marks the person as JURÍDICA, with the same FUNCIONÁRIOS to
    ''' FORNECEDORES switch as the CPF/CNPJ handler.
    ''' </summary>
    Private Sub txtxIE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtxIE.TextChanged
        If txtxIE.Text.Trim <> "" Then
            cboTipoPessoa.Text = "JURÍDICA"
            If cboTipoCadastro.Text.Trim = "FUNCIONÁRIOS" Then
                cboTipoCadastro.Text = "FORNECEDORES"
                lblNascCad.Text = "Abertura :"
            End If
        End If
    End Sub

#End Region

#Region "EVENTOS /ABA CENTRO DE RESULTADO / AVALISTAS / OUTROS EMAILS  / CODIGO E MENSAGEM DO MANIFESTO"

    ''' <summary>
    ''' Reloads the cost centre list, passing 0 to RelacaoCentroDecustos.
    ''' </summary>
    Private Sub MetroButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MetroButton4.Click
        RelacaoCentroDecustos(0)
    End Sub

    ''' <summary>
    ''' Resets both picture boxes to the placeholder and clears the stored path and CamContainer. A
    ''' copy already placed in the IMAGENS folder is not deleted here.
    ''' </summary>
    Private Sub btnRemoveImagem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveImagem.Click
        caminhoImagem = ""
        picFoto.Image = My.Resources.semImagem128
        picFotoX.Image = My.Resources.semImagem128
        picFotoX.Visible = False
        picFoto.Visible = True
        caminhoImagem = ""

        CamContainer = Nothing
    End Sub

    ''' <summary>
    ''' The chosen file is shown and then copied into an IMAGENS folder placed beside the database.
    ''' That folder comes from LinhaConexao after the Jet provider prefix and the text "DADOS" are
    ''' removed; String.Replace is case-sensitive, so only those exact spellings are stripped. The
    ''' copy is named after the trimmed CPF/CNPJ plus the original extension, so each document
    ''' number keeps at most one photo per extension.
    ''' </summary>
    Private Sub btnBuscarFoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscarFoto.Click
        Dim [of] As New OpenFileDialog()
        [of].Title = "Selecione a imagem."
        Dim r As DialogResult = [of].ShowDialog
        ' Any result other than Cancel is taken as a confirmed selection.
        If r <> Windows.Forms.DialogResult.Cancel Then
            ' Image.FromFile keeps the source file open for as long as the image is in use.
            ' Reading it for the copy below still works.
            picFoto.Image = Image.FromFile([of].FileName)
            'copiar imagem para a pasta imagens DO SISTEMA.
            'pegar caminho de um arquvo sem o nome do arquivo. 
            caminhoImagem = [of].FileName

            'criar no sistema uma pasta iamgens para manter as fotos dos cadastros para backup das informações
            'pois existe eventualidade que o cliente queira exluir as imagens.
            'veja se pasta ja existe senao tenha que criar uma.
            Dim pas As String = IO.Path.GetDirectoryName(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "").Replace("DADOS", "")))
            ' The folder is created on first use by the check that follows.
            pas = pas & "\IMAGENS"

            If IO.Directory.Exists(pas) = False Then
                'cirar esta pasta para guadar as imagens
                IO.Directory.CreateDirectory(pas)
            End If

            'pego a extenção da imagem selecionada.
            Dim exte = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarExtencaodeUmArquivoemUmCaminho_FILE(caminhoImagem)

            'copie a imagem para a pasta IMAGENS
            If txtCPF_CNPJ.Text.Trim <> "" Then

                'se o arquivo já existir seja antes de cria-lo exclui-lo.
                If IO.File.Exists(pas & "\" & txtCPF_CNPJ.Text.Trim & exte) Then
                    ' The old file is deleted first because File.Copy without an overwrite flag
                    ' throws when the target already exists.
                    IO.File.Delete(pas & "\" & txtCPF_CNPJ.Text.Trim & exte)
                End If

                'coloque a foto para
                IO.File.Copy(caminhoImagem, pas & "\" & txtCPF_CNPJ.Text.Trim & exte)

                ' From this point caminhoImagem points to the copy in IMAGENS rather than to the
                ' user's original file.
                caminhoImagem = pas & "\" & txtCPF_CNPJ.Text.Trim & exte
            Else
                'vazio avise ao usuario do problema.
                frmModalGlobal = New Solar.Core.MetroMessageBox("Completar informações.", "Você precisa antes ter pelo menos definido para este cadastro um CPF ou CNPJ válidos para prosseguir.", 6, 0)
                ' Without a CPF/CNPJ there is no file name for the copy, so the selection is
                ' discarded. The IMAGENS folder may already have been created by this point.
                frmModalGlobal.ShowDialog()

                picFoto.Image = My.Resources.semImagem128
                caminhoImagem = ""
            End If

        Else 'nao selecionado
            picFoto.Image = My.Resources.semImagem128
            caminhoImagem = ""
        End If
        ' Focus moves on to the next field whatever the outcome.
        optHabilS.Focus()
    End Sub

#End Region

    ''' <summary>
    ''' Restores the resting icon: the green image means connected.
    ''' </summary>
    Private Sub picStatus_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles picStatus.MouseLeave
        If picStatus.Tag = "CONECTADO" Then
            picStatus.Image = My.Resources.coletarDadosOnlineVerde
        Else
            picStatus.Image = My.Resources.coletarDadosOnline
        End If
    End Sub


    ''' <summary>
    ''' Hides the suggestion list and resolves the municipality data through CarregaDadosIBGE when
    ''' both city and UF are filled. When btnPesquisar.Tag is "nao", it checks by name for a
    ''' duplicate record through the NClifor field.
    ''' </summary>
    Private Sub txtxNome_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtxNome.Leave
        lstDados.Visible = False
        'tenta coletar o id do municipio só para os melhorem estarem acertado para 
        'caso tenha erros de idobrigatório.

        'traz uflist
        If txtxMun.Text.Trim <> "" Then
            If txtUF2.Text.Trim <> "" Then
                CarregaDadosIBGE(txtUF2.Text.Trim, txtxMun.Text.Trim, False)
            End If
        End If

        'se estiver adicionando uma nova pessoa e não estiver clicado no botao pesquisa de nome,
        'esta rotina só deve funcionar se o tag for nao.
        If btnPesquisar.Tag = "nao" Then
            'verifica se cliente ou fornecedor já existe, pelo 
            'nome nclilfor.
            VerificaClienteCadastrado("NClifor", txtxNome.Text.Trim)
        End If


        'autopreencher fantasia. caso esteja em branco.
        If txtxNome.Text.Trim <> "" Then
            If txtFant.Text.Trim = "" Then
                ' The trade name is filled only when it is empty, so a name the user typed is
                ' never overwritten.
                txtFant.Text = txtxNome.Text.Trim
            End If
        End If
    End Sub
#Region "Controle de Render Aba"
#Region "Avaliadores de saida de Aba"

    ''' <summary>
    ''' Enter on this field offers to save. If the user answers No and the type is CLIENTES, focus
    ''' goes to the first tab of tabOutrasCli and timer tmAT starts. For FORNECEDORES or
    ''' FUNCIONÁRIOS only Me.Select runs. Any other answer saves through btnEditar when its Tag is
    ''' "sim", otherwise through btnNovo when its Tag is "sim". Edit takes priority, and nothing
    ''' happens if neither tag is "sim".
    ''' </summary>
    Private Sub txtCidRB3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCidRB3.KeyDown

        If e.KeyCode = Keys.Enter Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção!!!", "Prefere já guardar estas informações ?", 5, 0)
            frmModalGlobal.ShowDialog()
            ' The answer is read from the message form's DialogResult after the modal dialog
            ' closes.
            Dim r As DialogResult = frmModalGlobal.DialogResult
            If r = Windows.Forms.DialogResult.No Then
                If cboTipoCadastro.Text = "CLIENTES" Then
                    tabOutrasCli.SelectedIndex = 0
                    txtNAval.Focus()
                    txtNAval.SelectAll()

                    'qd preencha as informações em centro de resultado comece a contagem
                    'para aparecer o botao de salvar da aba centro de resultado.
                    tmAT.Enabled = True
                ElseIf cboTipoCadastro.Text = "FORNECEDORES" Then

                ElseIf cboTipoCadastro.Text = "FUNCIONÁRIOS" Then

                End If
                Me.Select()
                Exit Sub
            End If


            'escolheu gravar estas informações agora.
            If CStr(btnEditar.Tag) = "sim" Then
                ' The button handlers are called directly with Nothing arguments, so they must not
                ' depend on sender or e.
                btnEditar_Click(Nothing, Nothing)
            ElseIf CStr(btnNovo.Tag) = "sim" Then
                btnNovo_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same save prompt. Answering No moves to tab index 3 and the billing address field instead.
    ''' </summary>
    Private Sub txtFaturarAcimade_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFaturarAcimade.KeyDown

        If e.KeyCode = Keys.Enter Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção!!!", "Prefere já guardar estas informações ?", 5, 0)
            frmModalGlobal.ShowDialog()
            Dim r As DialogResult = frmModalGlobal.DialogResult
            If r = Windows.Forms.DialogResult.No Then
                tabOutrasCli.SelectedIndex = 3
                txtEndCob.Focus()
                txtEndCob.SelectAll()
                Me.Select()
                Exit Sub
            End If

            'escolheu gravar estas informações agora.
            If CStr(btnEditar.Tag) = "sim" Then
                btnEditar_Click(Nothing, Nothing)
            ElseIf CStr(btnNovo.Tag) = "sim" Then
                btnNovo_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same save prompt. Answering No moves to tab index 1 and the guarantor name field.
    ''' </summary>
    Private Sub dtDNascCon2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDNascCon2.KeyDown

        If e.KeyCode = Keys.Enter Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção!!!", "Prefere já guardar estas informações ?", 5, 0)
            frmModalGlobal.ShowDialog()
            Dim r As DialogResult = frmModalGlobal.DialogResult
            If r = Windows.Forms.DialogResult.No Then
                tabOutrasCli.SelectedIndex = 1
                txtNAval.Focus()
                txtNAval.SelectAll()
                Me.Select()
                Exit Sub
            End If

            'escolheu gravar estas informações agora.
            If CStr(btnEditar.Tag) = "sim" Then
                btnEditar_Click(Nothing, Nothing)
            ElseIf CStr(btnNovo.Tag) = "sim" Then
                btnNovo_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the municipality lookup from txtxNome_Leave, so changing the UF after the city
    ''' refreshes the data.
    ''' </summary>
    Private Sub txtUF2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUF2.Leave
        'traz uflist
        If txtxMun.Text.Trim <> "" Then
            If txtUF2.Text.Trim <> "" Then
                CarregaDadosIBGE(txtUF2.Text.Trim, txtxMun.Text.Trim, False)
            End If
        End If
    End Sub

#End Region

#Region "SAIDA DE ABA DADOS PESSOAIS"
    Private Sub txtxIE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtxIE.Leave
        ' Keeps only the digits, then passes them through RemoveCe and PreparaStringNFe. A
        ' non-empty result sets cbotTributo to index 1, while an empty one leaves it unchanged.
        txtxIE.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.RemoveCe(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(txtxIE.Text.Trim)), True, True)
        If txtxIE.Text.Trim <> "" Then
            cbotTributo.SelectedIndex = 1
        End If

        If txtxIE.Text.Trim <> "" Then
            If txtUF2.Text.Trim <> "TO" Then
                'MT
                If txtUF2.Text.Trim = "MT" Then
                    'A inscrição estadual no mato grosso precisa receber Zeros a esquerda até completar 11 dígitos.
                    txtxIE.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(txtxIE.Text.Trim), 11)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the document date field to txtNatu.
    ''' </summary>
    Private Sub dtDRG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDRG.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNatu.Focus()
        End If
    End Sub

#End Region

#Region "SAIDA DE ABA CENTRO DE RESULTADO"

    ''' <summary>
    ''' Enter on the last field of the results tab offers to save. Answering No returns to tabDados
    ''' index 1 at txtRC1. Otherwise the record is saved through edit or new, in that order of
    ''' priority, chosen by their Tag values.
    ''' </summary>
    Private Sub txtcSit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcSit.KeyDown
        If e.KeyCode = Keys.Enter Then
            'to no ultimo controle da aba Centro de RESULTADOS.
            'deselecionar e saia as coisas.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Prefere já guardar estas informações ?", 5, 0)
            frmModalGlobal.ShowDialog()
            Dim r As DialogResult = frmModalGlobal.DialogResult
            If r = Windows.Forms.DialogResult.No Then
                tabDados.SelectedIndex = 1
                txtRC1.Focus()
                txtRC1.SelectAll()
                Me.Select()
                Exit Sub
            End If
            'escolheu gravar estas informações agora.
            If CStr(btnEditar.Tag) = "sim" Then
                btnEditar_Click(Nothing, Nothing)
            ElseIf CStr(btnNovo.Tag) = "sim" Then
                btnNovo_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same save prompt as txtcSit_KeyDown, so Enter on either of the two last fields behaves the
    ''' same.
    ''' </summary>
    Private Sub cboCCusto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCCusto.KeyDown
        If e.KeyCode = Keys.Enter Then
            'to no ultimo controle da aba Centro de RESULTADOS.
            'deselecionar e saia as coisas.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Prefere já guardar estas informações ?", 5, 0)
            frmModalGlobal.ShowDialog()
            Dim r As DialogResult = frmModalGlobal.DialogResult
            If r = Windows.Forms.DialogResult.No Then
                tabDados.SelectedIndex = 1
                txtRC1.Focus()
                txtRC1.SelectAll()
                Me.Select()
                Exit Sub
            End If
            'escolheu gravar estas informações agora.
            If CStr(btnEditar.Tag) = "sim" Then
                btnEditar_Click(Nothing, Nothing)
            ElseIf CStr(btnNovo.Tag) = "sim" Then
                btnNovo_Click(Nothing, Nothing)
            End If
        End If
    End Sub

#End Region

#Region "SAIDA DE ABA AVALISTAS"

    ''' <summary>
    ''' Enter moves from the guarantor's birth date to the guarantor's phone.
    ''' </summary>
    Private Sub dtDNascAval_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDNascAval.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtFoneAval.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Exactly 14 characters selects CNPJ mode and exactly 11 selects CPF mode. Any other length
    ''' keeps the current mode.
    ''' </summary>
    Private Sub txtCPFAval_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCPFAval.Leave

        If txtCPFAval.Text.Trim.Length = 14 Then
            'cnpj
            txtCPFAval.MEUTipodeCampo = Global.Solar.Core.SolarTextBox_.TipoCampo.CNPJ
        Else
            If txtCPFAval.Text.Trim.Length = 11 Then
                'cpf
                txtCPFAval.MEUTipodeCampo = Global.Solar.Core.SolarTextBox_.TipoCampo.CPF
            End If
        End If

    End Sub

#End Region

#End Region

#Region "EVENTOS DA ABA COBRANÇA"
    ''' <summary>
    ''' Fills the billing city list for the entered UF, and only when a UF is present.
    ''' </summary>
    Private Sub txtUFCob_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUFCob.Leave
        If (txtUFCob.Text.Trim <> "") Then
            CarregaLIstadeCidades(txtCidCob, txtUFCob)
        End If
    End Sub

#End Region

#Region "GRID LOCAL ENTREGA"

    ''' <summary>
    ''' Restores the normal pencil icon in column 0. Header cells (index -1) and the new-row
    ''' placeholder are skipped.
    ''' </summary>
    Private Sub gridLocal_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridLocal.CellMouseLeave
        If e.RowIndex >= 0 AndAlso Not gridLocal.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 0 Then
                gridLocal.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.pencil_on_a_notes_paper_16
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the red pencil while the pointer is over column 0 of a data row, which marks that cell
    ''' as the edit action.
    ''' </summary>
    Private Sub gridLocal_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridLocal.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not gridLocal.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 0 Then
                gridLocal.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.pencil_on_a_notes_paper_16_vermelho
            End If
        End If
    End Sub

    ''' <summary>
    ''' A header click (row -1) is ignored. The record id is read from column 1, and only a click on
    ''' column 0 of a row with a positive id opens frmLocalCliente, filled with the same context as
    ''' this form. _CClifor takes the last five characters of lblCCLifor, so a label ending in
    ''' "00042" gives 42. An empty grid clears the controls and warns the user instead.
    ''' </summary>
    Private Sub gridLocal_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridLocal.CellClick
        If gridLocal.RowCount > 0 Then
            If Val(e.RowIndex) < 0 Then Exit Sub
            Dim idSelecionado As Integer = CInt(gridLocal.Rows(e.RowIndex).Cells(1).Value)


            If Val(idSelecionado) > 0 Then
                Try
                    If e.ColumnIndex = gridLocal.Columns(0).Index Then
                        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
                        Dim FormB As New frmLocalCliente()
                        frmLocalCliente.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                        FormB.dtConfigGeral = dtConfigGeral
                        FormB._pathApp = _pathApp
                        FormB.executavelUninfe = executavelUninfe
                        FormB.permissaoUsuario = permissaoUsuario
                        FormB.usuario = usuario
                        FormB.DadosEmpresaLogada = DadosEmpresaLogada
                        FormB.LinhaConexao = LinhaConexao
                        FormB.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

                        frmLocalCliente._NClifor = txtxNome.Text.Trim
                        frmLocalCliente._CClifor = CInt(Microsoft.VisualBasic.Right(lblCCLifor.Text.Trim, 5))

                        'pesquise o id do cliente selecionado para atualizar o seu cadastro
                        frmLocalCliente._sCLocal = CStr(idSelecionado)
                        FormB.ShowInTaskbar = True

                        FormB.Show()
                        Wait.BLL.Wait.Close()
                    End If

                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações do cadastro selecionado.", 2, 0)
                    frmModalGlobal.ShowDialog()
                End Try
            End If
        Else
            LimparControles(True, 1)
            frmModalGlobal = New Solar.Core.MetroMessageBox("Pelo menos um registro deve ser selecionado.", "Não existem registros selecionado para sua busca.", 6, 0)
            frmModalGlobal.ShowDialog()
        End If
    End Sub

#End Region


#Region "GRID VEICULOS"

    ''' <summary>
    ''' Same flow as gridLocal_CellClick, but opens frmVeiculoCliente with the id from column 1 as
    ''' idCVeic.
    ''' </summary>
    Private Sub gridVeiculosCliente_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridVeiculosCliente.CellClick
        If gridVeiculosCliente.RowCount > 0 Then

            If Val(e.RowIndex) < 0 Then Exit Sub
            Dim idSelecionado As Integer = CInt(gridVeiculosCliente.Rows(e.RowIndex).Cells(1).Value)


            If Val(idSelecionado) > 0 Then
                Try
                    If e.ColumnIndex = gridVeiculosCliente.Columns(0).Index Then
                        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
                        Dim FormB As New frmVeiculoCliente()
                        frmVeiculoCliente.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                        FormB.dtConfigGeral = dtConfigGeral
                        FormB._pathApp = _pathApp
                        FormB.executavelUninfe = executavelUninfe
                        FormB.permissaoUsuario = permissaoUsuario
                        FormB.usuario = usuario
                        FormB.DadosEmpresaLogada = DadosEmpresaLogada
                        FormB.LinhaConexao = LinhaConexao
                        FormB.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

                        frmVeiculoCliente._NClifor = txtxNome.Text.Trim
                        frmVeiculoCliente._CClifor = CInt(Microsoft.VisualBasic.Right(lblCCLifor.Text.Trim, 5))

                        'pesquise o id do cliente selecionado para atualizar o seu cadastro
                        frmVeiculoCliente.idCVeic = idSelecionado
                        FormB.ShowInTaskbar = True

                        FormB.Show()
                        Wait.BLL.Wait.Close()
                    End If

                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações do cadastro selecionado.", 2, 0)
                    frmModalGlobal.ShowDialog()
                End Try
            End If
        Else
            LimparControles(True, 1)
            frmModalGlobal = New Solar.Core.MetroMessageBox("Pelo menos um registro deve ser selecionado.", "Não existem registros selecionado para sua busca.", 6, 0)
            frmModalGlobal.ShowDialog()
        End If
    End Sub

#End Region

#Region "GRID ROW POST PAINT"

    ''' <summary>
    ''' Draws 1-based row numbers in the row header, zero-padded to the number of digits in
    ''' RowCount. Example: with 120 rows, row index 4 is drawn as "005". The header width only
    ''' grows, to the text width plus 20, and never shrinks. The text sits 15 pixels in from the
    ''' left and is centred vertically. Drawing errors are swallowed so that painting never stops.
    ''' </summary>
    Private Sub gridLocal_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles gridLocal.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString
            While strRowNumber.Length < gridLocal.RowCount.ToString.Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If gridLocal.RowHeadersWidth < CInt((size.Width + 20)) Then
                gridLocal.RowHeadersWidth = CInt((size.Width + 20))
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Same row-number painting as gridLocal_RowPostPaint, applied to the vehicles grid.
    ''' </summary>
    Private Sub gridVeiculosCliente_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles gridVeiculosCliente.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString
            While strRowNumber.Length < gridVeiculosCliente.RowCount.ToString.Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If gridVeiculosCliente.RowHeadersWidth < CInt((size.Width + 20)) Then
                gridVeiculosCliente.RowHeadersWidth = CInt((size.Width + 20))
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try
    End Sub

#Region "Abas Diversas"

#Region "centro de custos"
    ''' <summary>
    ''' Opens the cost centre form without blocking, with the same connection, user, permissions and
    ''' company context as this form. The wait message covers only the time the form takes to build.
    ''' </summary>
    Private Sub btnNovoCentroDeCustos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNovoCentroDeCustos.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim FormB As New frmCentroDeCustos
        frmCentroDeCustos.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        FormB.dtConfigGeral = dtConfigGeral
        FormB._pathApp = _pathApp
        FormB.executavelUninfe = executavelUninfe
        FormB.permissaoUsuario = permissaoUsuario
        FormB.usuario = usuario
        FormB.DadosEmpresaLogada = DadosEmpresaLogada
        FormB.LinhaConexao = LinhaConexao
        FormB.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        FormB.ShowInTaskbar = True
        FormB.Show()
        Wait.BLL.Wait.Close()
    End Sub
#End Region
#End Region

End Class
