' Code-behind for a person registration form (CPF/CNPJ, address, e-mails, attachments, photo, bank
' account, change history). It reacts to control events and hands the real work to helpers
' declared elsewhere in the partial class. When a 14-digit CNPJ is entered for a new record, it
' polls a remote CNPJ lookup through the shared ConsultarCPNJ field and copies the result into the
' address and status fields. The same fields feed the printed record sheet. A label holding the
' client code drives several decisions: its last five characters prefix attachment keys, and the
' text "Código do Cliente :00000" selects which table gets printed.
Imports Solar.Core
Imports System.Threading
Imports System.IO
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Key.BLL
Imports Key.Entidades
Imports System.Data.SqlClient
Imports Loguin.Entidades
Imports Loguin.BLL
Imports Wait.BLL
Imports Solar.Core.ReportModels.NFeNFCeDelegateAndModels
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports GENERIC.BLL
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPessoas
    Inherits System.Windows.Forms.Form

    Private Sub txtCPF_CNPJ_Leave(sender As Object, e As EventArgs) Handles txtCPF_CNPJ.Leave
        ' The text is reduced to digits, passed through RemoveCe, then re-formatted with
        ' PreparaStringNFe. Every later check in this handler reads that normalized text.
        txtCPF_CNPJ.Text = PreparaStringNFe(RemoveCe(PegaNUmerodeumaString(txtCPF_CNPJ.Text.Trim)), True, True)
        ' A 14-character value is treated as a CNPJ. Any other length switches the field back to
        ' CPF mode and skips the lookup.
        If txtCPF_CNPJ.Text.Trim.Length = 14 Then
            txtCPF_CNPJ.MEUTipodeCampo = SolarTextBox_.TipoCampo.Cnpj
            lblCPF_CNPJ.Text = "CNPJ :"
            'conectar com a web service cnpj receita e preencher o resto
            If temConexaocomInternet = True And btnNovo.Tag Is "sim" Then
                ' The field is reset to a fresh empty result so that a result left over from an
                ' earlier lookup cannot count as found.
                ConsultarCPNJ = Nothing
                ConsultarCPNJ = New Consulta.CNPJ.Models.CNPJResult
                Wait.Show("Aguarde... tentando se comunicar com a receita...")
                Dim dadosCNPJconta
                Dim achou As Boolean
                achou = False
                ' Up to 11 attempts (i = 0 to 10), about one second apart, so at most roughly 11
                ' seconds. Success is judged by the shared ConsultarCPNJ.Cnpj becoming non-Nothing
                ' after ConsultarCPNJAsync is called, not by the value that call returns.
                For i As Integer = 0 To 10
                    Application.DoEvents()
                    dadosCNPJconta = ConsultarCPNJAsync(txtCPF_CNPJ.Text.Trim)
                    Try
                        If Not ConsultarCPNJ.Cnpj Is Nothing Then
                            achou = True
                            ' The populated shared result replaces the call's return value so that
                            ' the copy-out below reads the filled object.
                            dadosCNPJconta = ConsultarCPNJ
                            Exit For
                        End If
                    Catch ex As Exception
                        Wait.Close()
                    Finally
                        Wait.Close()
                    End Try
                    Application.DoEvents()
                    Threading.Thread.Sleep(1000)
                Next
                If achou = True Then
                    txtxNome.Text = dadosCNPJconta.Nome.Trim()
                    txtxFant.Text = dadosCNPJconta.Fantasia.Trim()
                    txtxEnder.Text = dadosCNPJconta.Logradouro.Trim()
                    txtxBairro.Text = dadosCNPJconta.Bairro.Trim()
                    ' The CEP keeps only its digits and is right-padded with spaces to 8
                    ' characters.
                    txtCEP.Text = PegaNUmerodeumaString(dadosCNPJconta.Cep.ToString).PadRight(8)
                    txtxMun.Text = dadosCNPJconta.Municipio.Trim()
                    txtUF2.Text = dadosCNPJconta.Uf.Trim()
                    txtCPF_CNPJ.Text = PegaNUmerodeumaString(dadosCNPJconta.Cnpj.Trim.ToString())
                    ' txtcSit is built up as one text block: situation, then special situation
                    ' with no separator between them, then the main activity, each secondary
                    ' activity and each partner on its own CRLF-terminated line.
                    txtcSit.Text = dadosCNPJconta.Situacao.Trim()
                    dtNasc.Text = dadosCNPJconta.DataSituacao.Trim()
                    txtcSit.Text += dadosCNPJconta.SituacaoEspecial.Trim() & vbCrLf
                    ' Only the first main-activity entry is used, written as "code-text".
                    txtcSit.Text += dadosCNPJconta.AtividadePrincipal.Item(0).Code & "-" & dadosCNPJconta.AtividadePrincipal.Item(0).text & vbCrLf
                    For i As Integer = 0 To dadosCNPJconta.AtividadesSecundarias.count - 1
                        txtcSit.Text += dadosCNPJconta.AtividadesSecundarias.Item(i).Code & "-" & dadosCNPJconta.AtividadesSecundarias.Item(i).text & vbCrLf
                    Next
                    For i As Integer = 0 To dadosCNPJconta.qsa.count - 1
                        txtcSit.Text += dadosCNPJconta.Qsa.Item(i).Nome & "-" & dadosCNPJconta.Qsa.Item(i).Qual & vbCrLf
                    Next
                    txtFone.Text = dadosCNPJconta.Telefone.Trim()
                    ' Municipality data is reloaded from the UF and city just filled, so the
                    ' related fields match the looked-up address.
                    CarregaDadosIBGE(txtUF2.Text, txtxMun.Text, False)
                    Wait.Close()
                Else
                    Wait.Close()
                End If
            Else
                Wait.Close()
            End If
        Else
            Wait.Close()
            lblCPF_CNPJ.Text = "CPF/CNPJ :"
            txtCPF_CNPJ.MEUTipodeCampo = SolarTextBox_.TipoCampo.CPF
        End If
    End Sub

    Private Sub btnAddAnexo_Click(sender As Object, e As EventArgs) Handles btnAddAnexo.Click
        If txtOrigemAnexo.Text.Trim = "" Then
            txtDocAnexo.Text = cboTipoAnexo.Text.Trim
            ' The attachment origin key is the last five characters of the client-code label plus
            ' the document type, e.g. "Código do Cliente :00042" with type "RG" gives "00042RG".
            txtOrigemAnexo.Text = ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5) + txtDocAnexo.Text
        Else
            txtOrigemAnexo.Text = ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5) + txtDocAnexo.Text
        End If
        ' The attachment is added only when RelacaoAnexos reports False for this document type.
        If RelacaoAnexos(txtDocAnexo.Text.Trim) = False Then
            AdicionarAnexo()
        End If
    End Sub


    Private Sub cboTipoAnexo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoAnexo.SelectedIndexChanged
        RelacaoAnexos("")
    End Sub

    Private Sub btnAddEmails_Click(sender As Object, e As EventArgs) Handles btnAddEmails.Click
        ' An e-mail id of "0" means no existing e-mail is selected, so a new one is added instead
        ' of altered.
        If lblIdEmail.Text.Trim <> "0" Then
            AlterarEmail()
        Else
            AdicionaEmail()
        End If
    End Sub

    Private Sub cboNR_CAMPO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNR_CAMPO.SelectedIndexChanged
        ' Index 0 is skipped, so only a real selection reloads the change history.
        If cboNR_CAMPO.SelectedIndex > 0 Then
            ObterRelacaoAlteracoes("")
        End If
    End Sub

    Private Sub cboTipoAnexo_Leave(sender As Object, e As EventArgs) Handles cboTipoAnexo.Leave
        txtDocAnexo.Text = cboTipoAnexo.Text.Trim
        txtOrigemAnexo.Text = ExtencaoSolar.Right(lblCCLifor.Text.Trim, 5) + txtDocAnexo.Text
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        Try

            Wait.Show("Aguarde este processo pode demorar um pouco na primeira vez que usa no dia.")

            Dim imprimir As New RPT.Ficha.Pessoa.frmFichaPessoa
            imprimir._pathApp = _pathApp
            imprimir.usuario = usuario
            imprimir.DadosEmpresaLogada = DadosEmpresaLogada
            imprimir.LinhaConexao = LinhaConexao
            imprimir.ShowInTaskbar = True
            ' The default label text marks an unsaved person, so the general registration table is
            ' printed instead of the searched person's table.
            If lblCCLifor.Text <> "Código do Cliente :00000" Then
                ' The report reads its data from shared fields on the report class, so they must
                ' be set before ShowDialog.
                RPT.Ficha.Pessoa.frmFichaPessoa.dtPessoa = dtPessoaPesquisada
            Else
                RPT.Ficha.Pessoa.frmFichaPessoa.dtPessoa = dtCadastros
            End If

            imprimir.executavelUninfe = executavelUninfe
            RPT.Ficha.Pessoa.frmFichaPessoa.dtEmail = dtEmails
            RPT.Ficha.Pessoa.frmFichaPessoa.dtFones = dtFones


            Wait.Close()

            imprimir.ShowDialog()
        Catch ex As Exception
            Wait.Close()
        Finally
            Wait.Close()
        End Try
    End Sub

    Private Sub lstResultado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstResultado.SelectedIndexChanged

    End Sub

    Private Sub txtADesc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtADesc.KeyPress
        ' Keystrokes in the description are cancelled unless Permis08 is true in the first row of
        ' the user's permissions.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis08")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!" + vbCrLf + "PERMISSÃO 8", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            e.Handled = True
        End If
    End Sub

    Private Sub txtxMun_Enter(sender As Object, e As EventArgs) Handles txtxMun.Enter
        CarregaLIstadeCidades(txtxMun, txtUF2)
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ' Btn tirar a Foto '
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' The capture objects are rebuilt when the button Tag is "t" or no filter container
            ' exists yet. Otherwise the existing capture is reused.
            If Button2.Tag Is "t" OrElse CamContainer Is Nothing Then
                CamContainer = New DirectX.Capture.Filters
                Try
                    ' Cameras are tried in order. The first one that builds a capture, previews
                    ' into picFoto and registers AtualizaImagem for completed frames ends the
                    ' search. A device that fails just shows the placeholder image and the next
                    ' one is tried.
                    For cam As Integer = 0 To CamContainer.VideoInputDevices.Count - 1
                        Try
                            Camera = CamContainer.VideoInputDevices(cam)
                            CaptureInfo = New DirectX.Capture.Capture(Camera, Nothing)
                            CaptureInfo.PreviewWindow = picFoto
                            AddHandler CaptureInfo.FrameCaptureComplete, New DirectX.Capture.Capture.FrameCapHandler(AddressOf AtualizaImagem)
                            CaptureInfo.CaptureFrame()
                            Exit For
                        Catch ex As Exception
                            picFoto.Image = My.Resources.semImagem128
                        End Try
                    Next
                Catch ex As Exception
                    picFoto.Image = My.Resources.semImagem128
                End Try
            End If
            ' A frame is requested again here, so a first click on a fresh capture asks for two
            ' frames. If no device worked, the failure lands in the outer Catch and shows the
            ' placeholder.
            CaptureInfo.CaptureFrame()
        Catch ex As Exception
            picFoto.Image = My.Resources.semImagem128
        End Try
    End Sub

    ' Btn para salvar imagem
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Dim salvar As New Extencoes_Solar.Solar.Extencao.Funcoes.funcoes
            Dim pasta As String = _pathApp
            ' The Imagens folder under the application path is created on first use.
            If Not System.IO.Directory.Exists(pasta & "\Imagens\") Then
                System.IO.Directory.CreateDirectory(pasta & "\Imagens\")
            End If
            pasta = pasta & "\Imagens\"
            ' The file name is the CPF/CNPJ text, "ImagemWebCam", then day, month, year and
            ' millisecond joined with no padding or separators.
            caminhoImagem = (pasta & txtCPF_CNPJ.Text.Trim & "ImagemWebCam" & DateTime.Now.Day.ToString() & DateTime.Now.Month.ToString() & DateTime.Now.Year.ToString() & DateTime.Now.Millisecond.ToString & ".jpg")
            picFotoX.Image.Save(caminhoImagem, Imaging.ImageFormat.Jpeg)
            picFoto.Visible = False
            picFotoX.Visible = True
            ' After saving, picFotoX shows the image reloaded from the saved file rather than the
            ' in-memory one, and the live preview is hidden.
            picFotoX.Image = Image.FromFile(caminhoImagem)
        Catch ex As Exception
            picFoto.Image = My.Resources.semImagem128
        End Try
    End Sub

    Private Sub txtCContaBCO_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCContaBCO.KeyDown

        Try
            If e.KeyCode = Keys.Enter Then
                Dim _retorno As Integer = 0
                If txtCContaBCO.Text.Trim <> "" Then
                    Try
                        ' Val reads the leading number of the first five characters, e.g. "00012 -
                        ' Conta" gives 12. A positive code loads that account directly, while zero
                        ' or non-numeric text opens the account search form.
                        If Val(ExtencaoSolar.Left(txtCContaBCO.Text.Trim, 5)) > 0 Then
                            _retorno = Val(ExtencaoSolar.Left(txtCContaBCO.Text.Trim, 5))
                            RelacaoContas(_retorno)

                        Else
                            If Val(ExtencaoSolar.Left(txtCContaBCO.Text.Trim, 5)) <= 0 Then
                                ChamaFormPesquisaContas()
                            Else
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If

                        End If
                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message(), 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Else
                    ' An empty field on Enter goes straight to the account search.
                    ChamaFormPesquisaContas()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCContaBCO_TextChanged(sender As Object, e As EventArgs) Handles txtCContaBCO.TextChanged

    End Sub

    Private Sub cboTipoPessoa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoPessoa.SelectedIndexChanged

    End Sub

    Private Sub txtxMun_Leave(sender As Object, e As EventArgs) Handles txtxMun.Leave
        ' IBGE data is reloaded only when both municipality and UF are filled.
        If txtxMun.Text.Trim <> "" AndAlso txtUF2.Text.Trim <> "" Then
            CarregaDadosIBGE(txtUF2.Text.Trim, txtxMun.Text.Trim, False)
        End If

    End Sub


    Private Sub cboTipoPessoa_Enter(sender As Object, e As EventArgs) Handles cboTipoPessoa.Enter
        Try
            ' Entering this combo re-normalizes the CPF/CNPJ and IE fields, and any error is
            ' ignored so focus can still move on.
            txtCPF_CNPJ.Text = PreparaStringNFe(PegaNUmerodeumaString(txtCPF_CNPJ.Text), True, True)
            txtxIE.Text = PreparaStringNFe(PegaNUmerodeumaString(txtxIE.Text), True, True)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtxNome_Enter(sender As Object, e As EventArgs) Handles txtxNome.Enter
        Try
            ' Same normalization as on entering the person-type combo, so leaving the document
            ' fields for the name always leaves them formatted.
            txtCPF_CNPJ.Text = PreparaStringNFe(PegaNUmerodeumaString(txtCPF_CNPJ.Text), True, True)
            txtxIE.Text = PreparaStringNFe(PegaNUmerodeumaString(txtxIE.Text), True, True)
        Catch ex As Exception

        End Try
    End Sub
End Class
