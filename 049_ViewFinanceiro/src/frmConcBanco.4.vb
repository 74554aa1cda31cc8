' Turns scanner pages and webcam frames into PDF attachments stored under the SCANNERS folder of
' _pathApp, lists them in dgvScanner, and deletes them after a permission check and a
' confirmation, writing an audit log line. It also fills the bank description box from dtBancos,
' either from a typed code or from a chosen cheque book, and on load sizes the form and sums the
' cash movements for the current origin. The field imagemScaneada is the shared "current file":
' scanning, webcam saving and grid clicks set it, and deleting and zooming read it. Zoom always
' scales from imgOriginal, which Load and the webcam save set.
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Key.Entidades
Imports Solar
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Imports System.IO
Imports System.Data.OleDb
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports System.Drawing.Printing
Imports Key.LOG
Imports CrystalDecisions.Shared

Partial Public Class frmConcBanco
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans the first item of the chosen scanner as PNG and wraps it in a one-page PDF with the
    ''' same base name. It then deletes the PNG, adds the PDF to the grid and opens it. Errors from
    ''' the device dialogs, from saving or from converting all end in the warning box in the Catch.
    ''' </summary>
    Private Sub btnDigitalizar_Click(sender As Object, e As EventArgs)
        Try
            Dim scanner As New WIA.CommonDialogClass
            Dim device As WIA.Device = scanner.ShowSelectDevice(WIA.WiaDeviceType.ScannerDeviceType, True, False)
            ' WIA item collections are 1-based, so Items(1) is the device's first scan source.
            Dim scannedImage As WIA.ImageFile = TryCast(scanner.ShowTransfer(device.Items(1), WIA.FormatID.wiaFormatPNG, False), WIA.ImageFile)

            If scannedImage IsNot Nothing Then
                ' save the image

                imagemScaneada = ""

                Dim pathNovo As String = _pathApp
                If Not Directory.Exists(pathNovo + "\SCANNERS\") Then
                    Directory.CreateDirectory(pathNovo + "\SCANNERS\")
                End If
                ' A document "123" with origin "A1" gives _pathApp\SCANNERS\123-A1.png. The same
                ' document and origin always map to the same name, which is why an existing file
                ' is deleted first.
                pathNovo = pathNovo + "\SCANNERS\" + txtDoc.Text.Trim + "-" + lblOrigem.Text.Trim + ".png"


                If File.Exists(pathNovo) Then
                    File.Delete(pathNovo)
                End If

                scannedImage.SaveFile(pathNovo)

                imagemScaneada = pathNovo ' imaagem
                ' Swaps the extension for the PDF path, so 123-A1.png becomes 123-A1.pdf.
                ' imagemScaneada keeps the PNG path.
                pathNovo = pathNovo.Replace(".png", ".pdf")


                Dim doc As New PdfSharp.Pdf.PdfDocument()
                Dim page As PdfSharp.Pdf.PdfPage = doc.AddPage()
                Dim gfx As Object
                Using img As PdfSharp.Drawing.XImage = PdfSharp.Drawing.XImage.FromFile(imagemScaneada)
                    ' Converts pixels to PDF points at 72 per inch. A 2480-pixel width at 300 dpi
                    ' gives 595.2 points. The height also divides by the horizontal resolution, so
                    ' the aspect ratio is exact only when both resolutions match.
                    page.Width = img.PixelWidth * 72 / img.HorizontalResolution
                    page.Height = img.PixelHeight * 72 / img.HorizontalResolution
                    ' gfx is typed Object, so the DrawImage call below is late-bound.
                    gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
                    'Drawing pictures with height, width and location
                    gfx.DrawImage(img, 0, 0, page.Width, page.Height)

                End Using 'End the image object
                ' Saving and deleting the PNG happen after the Using block has disposed the XImage
                ' that read it.
                doc.Save(pathNovo) 'Saving the pdf 
                'os passos s para apagar a imagem
                If File.Exists(imagemScaneada) Then
                    File.Delete(imagemScaneada)
                End If
                gfx = Nothing
                doc.Dispose()
                page = Nothing

                GC.Collect()


                ' Registers the PDF, not the deleted PNG, with today's short date and the
                ' "MOVBANC" tag.
                AdicionaProdutoNoGrid(txtDoc.Text.Trim, lblOrigem.Text.Trim, pathNovo, FormatDateTime(DateTime.Now, DateFormat.ShortDate), "MOVBANC")

                ' Opens the PDF with the shell's default viewer for .pdf.
                Process.Start(pathNovo)
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.TipoMessagem.Cuidado)
            frmModalGlobal.ShowDialog()

        End Try
    End Sub


    ''' <summary>
    ''' Deletes the current attachment. The user needs Permis04 on the first permissaoUsuario row, a
    ''' document and a destination. After a Yes confirmation the file is deleted. If
    ''' ObterRelacaoAnexos finds records for the document, destination prefix and path,
    ''' ExcluirAnexos removes them and a success audit line is logged. The grid is reloaded in every
    ''' case.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)

        ' Reads row 0 outside any Try, so an empty permission table or a non-boolean value raises
        ' here.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBox.TipoMessagem.Erro)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        'precisa do documento e da pessoa par deletar os dados posteriormente
        If txtDoc.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir.", "É necessário que um documento exista para prosseguir!!!", MetroMessageBox.TipoMessagem.Cuidado)
            frmModalGlobal.ShowDialog()
            txtDoc.Focus()
            Exit Sub
        End If
        If txtCDestino.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Apenas para informar.", "É necessário que exista uma pessoa vinculada ao anexo para prosseguir!!!" + vbCrLf +
                                                 "Não existe pessoa relacionada ao Anexo para prosseguir." + vbCrLf +
                                                 "Se existir registros desse anexo no sistema iremos excluir apenas os dados do mesmo.", MetroMessageBox.TipoMessagem.Erro, 2)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' Only informs the user: there is no Exit Sub, so a missing file still reaches the
        ' confirmation and the database cleanup.
        If Not File.Exists(imagemScaneada) Then
            frmModalGlobal = New MetroMessageBox("Apenas para informar.", "Quer excluir o que mesmo ???" + vbCrLf +
                                                 "Não existem anexos no caminho informado." + vbCrLf +
                                                 "Se existir registros desse anexo no sistema iremos excluir apenas os dados do mesmo.", MetroMessageBox.TipoMessagem.Erro)
            frmModalGlobal.ShowDialog()

        End If


        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", MetroMessageBox.TipoMessagem.Sim_Nao)
        frmModalGlobal.ShowDialog()

        ' Only No aborts; any other result of the dialog continues to the deletion.
        If frmModalGlobal.DialogResult = System.Windows.Forms.DialogResult.No Then
            Me.Select()
            Exit Sub
        End If

        If File.Exists(imagemScaneada) Then
            File.Delete(imagemScaneada)
        End If

        _ObterRelacaoAnexoBo = New ObterRelacaoAnexoBo

        ' Only the first five characters of the destination are sent, so "00042-XYZ" is queried as
        ' "00042".
        dtAnexos = _ObterRelacaoAnexoBo.ObterRelacaoAnexos(txtDoc.Text.Trim, ExtencaoSolar.Left(txtCDestino.Text.Trim.ToString, 5), imagemScaneada)
        If dtAnexos.Rows.Count > 0 Then

            _ExcluirAnexosBo = New ExcluirAnexosBo
            retorno = _ExcluirAnexosBo.ExcluirAnexos(imagemScaneada, txtDoc.Text.Trim)

            If retorno Then
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos a alteração solicitada.", MetroMessageBox.TipoMessagem.Sucesso)
                frmModalGlobal.ShowDialog()

                _log = New KeyLog
                ' The complement is user code, user name and today's short date, passed through
                ' PreparaStringNFe. The message below joins document/path, user, Windows login and
                ' full timestamp with "|".
                Dim _Complemento As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString)
                Dim _msgAuditoria As String = "Excluiu Anexos pelo Documento : " & txtDoc.Text.Trim & "/" & imagemScaneada & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp + "\LOG\", _msgAuditoria, _Complemento)
                _log = Nothing

            End If

            _ExcluirAnexosBo = Nothing
            GC.Collect()
        End If

        _ObterRelacaoAnexoBo = Nothing

        Try
            _ObterRelacaoAnexoBo = New ObterRelacaoAnexoBo
            ' Queries again with an empty path to refresh the grid. Errors are swallowed, but
            ' VerificaDadosGridAnexops still runs from Finally.
            dtAnexos = _ObterRelacaoAnexoBo.ObterRelacaoAnexos(txtDoc.Text.Trim, ExtencaoSolar.Left(txtCDestino.Text.Trim.ToString, 5), "")
            dgvScanner.DataSource = dtAnexos

        Catch ex As Exception

        Finally
            VerificaDadosGridAnexops()

            _ObterRelacaoAnexoBo = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Enter moves to the save button, except in view-only mode, where the key is marked handled
    ''' and nothing happens.
    ''' </summary>
    Private Sub txtObs_KeyDown(sender As Object, e As KeyEventArgs) Handles txtObs.KeyDown
        If e.KeyCode = Keys.Enter Then

            If apenasVer Then
                e.Handled = True
                Exit Sub
            End If
            btnGravar.Focus()

        End If
    End Sub

    ''' <summary>
    ''' With Enter and MEUBloqueiaDigitacao not 0, the box is resolved to a bank. A numeric
    ''' two-character prefix loads that bank; "03" sets CConta to 3. If the first five characters
    ''' are numeric, the search form opens; "00123" has prefix value 0 but 123 overall. Otherwise an
    ''' error is shown. Empty text always opens the search.
    ''' </summary>
    Private Sub SolarTextBox_1_KeyDown(sender As Object, e As KeyEventArgs) Handles SolarTextBox_1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then

                If SolarTextBox_1.MEUBloqueiaDigitacao = 0 Then

                    Exit Sub
                End If

                If SolarTextBox_1.Text.Trim <> "" Then
                    'aqui vou verificar se digitou ou apenas enter pediu como parmetro do objeto
                    Try

                        'So digitar, sem comprimento de texto e chamar o systext
                        If Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 2)) > 0 Then
                            ' Val reads leading digits only, so "7a..." gives 7 and "ab..." gives
                            ' 0.
                            CConta = Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 2))
                            RelacaoBancos(CConta)
                            ' Builds "CBco-NBco | Agencia-digAg | CCor-digCC / Correntista" from
                            ' dtBancos row 0, with ExtencaoSolar helpers at widths 2, 15, 5 and 8.
                            ' If RelacaoBancos returns no row, Rows(0) raises into the inner Catch
                            ' message.
                            Dim msg As String = String.Format("{0}-{1} | {2}-{3} | {4}-{5} / {6} ", ExtencaoSolar.ZeroFill(dtBancos.Rows(0).Item("CBco").ToString, 2),
                                                              ExtencaoSolar.AlinT(dtBancos.Rows(0).Item("NBco").ToString, 15),
                                                              ExtencaoSolar.AlinT(dtBancos.Rows(0).Item("Agencia").ToString, 5),
                                                              dtBancos.Rows(0).Item("digAg").ToString,
                                                              ExtencaoSolar.AlinT(dtBancos.Rows(0).Item("CCor").ToString, 8),
                                                              dtBancos.Rows(0).Item("digCC").ToString,
                                                              dtBancos.Rows(0).Item("Correntista").ToString)
                            SolarTextBox_1.Text = msg

                        Else
                            If Val(ExtencaoSolar.Left(SolarTextBox_1.Text.Trim, 5)) > 0 Then

                                ChamaFormPesquisaBancos()

                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes um Banco.", MetroMessageBox.TipoMessagem.Erro)
                                frmModalGlobal.ShowDialog()

                            End If
                        End If

                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.TipoMessagem.Cuidado)
                        frmModalGlobal.ShowDialog()

                    End Try

                Else
                    ChamaFormPesquisaBancos()
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Paints a 1-based, zero-padded row number in each row header. In a 12-row grid, row index 4
    ''' is drawn as "05". The header is widened to the text width plus 20 when narrower, and the
    ''' text is drawn 15 pixels in and centred vertically. Errors are ignored.
    ''' </summary>
    Private Sub dgvScanner_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)
        'Definimos uma string para receber o número da linha
        Try
            Dim rownum As String = (e.RowIndex + 1).ToString()

            'Incrementamos a string com zeros à esquerda até que ela tenha o 
            'comprimento da string que representa o número de linhas no grid

            While rownum.Length < dgvScanner.RowCount.ToString().Length
                rownum = "0" & rownum

            End While

            'Definimos um objeto SizeF para medir o comprimento da string de número de linha
            Dim sizef As SizeF = e.Graphics.MeasureString(rownum, DirectCast(Me.Font, Font))

            'Redefinimos a largura do cabeçalho de linha caso ele não tenha espaço suficiente para
            'escrever qualquer número naquele grid

            If dgvScanner.RowHeadersWidth < CInt((sizef.Width + 20)) Then
                dgvScanner.RowHeadersWidth = CInt((sizef.Width + 20))

            End If

            'Definimos um pincel da cor do texto do cabeçalho de linha
            Dim headerBrush As Brush = SystemBrushes.ControlText

            'Desenhamos a string como texto do cabeçalho da linha
            'vamos ajustar o posicionamento
            e.Graphics.DrawString(rownum, Me.Font, headerBrush, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - sizef.Height) / 2))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the user label, today's date and a zoom range of 1 to 5. The form is shorter in
    ''' view-only mode (692 against 752). Permissions, grid formatting and the data load run in that
    ''' order. The movements of the current type are then summed into txtValor, and imgOriginal
    ''' starts as the "sem" resource image.
    ''' </summary>
    Private Sub frmConcBanco_Load(sender As Object, e As EventArgs)

        lblUsuario.Text += usuario.NUsuario.ToString
        dataHoradeHj = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))


        zoomSlider.Minimum = 1
        zoomSlider.Maximum = 5
        zoomSlider.SmallChange = 1
        zoomSlider.LargeChange = 1
        zoomSlider.UseWaitCursor = False

        Me.DoubleBuffered = True

        Try

            Dim Versao = My.Application.Info.Version

            ' If reading DadosEmpresaLogada fails, the Catch writes the label with the version
            ' only.
            lblVersao.Text = "Versão:  " + Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant

            Versao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString
        End Try
        Me.fade_in()

        lblID.Text = idCaixa
        If apenasVer Then
            Me.Size = New Drawing.Size(833, 692)

        Else
            Me.Size = New Drawing.Size(833, 752)

        End If

        ChecarPermissaoUsuarioModulo()
        PFormataGridView()
        Relaciona()
        VerificaDadosGridAnexops()


        Try
            Dim alterar As Boolean = False
            ' alterar is true for BOLETO, CARTÃO and BANCO. The porem_ check below runs
            ' afterwards, so CHEQUE there overrides it to false and rewrites tipo_.
            If tipo_.Trim = "BOLETO" OrElse tipo_.Trim = "CARTÃO" OrElse tipo_.Trim = "BANCO" Then
                alterar = True

            End If

            If tipo_.Trim = "CARTÃO" Then
                picEditOrigem.Visible = True
            End If
            If porem_ IsNot Nothing Then
                If porem_.Trim = "CHEQUE" Then
                    alterar = False
                    tipo_ = "CHEQUE"
                End If

            End If


            _ObterRelacaoCX_Caixa = New ObterRelacaoCX_CaixaBo

            ' The origin goes in the first argument only for CHEQUE and in the later argument only
            ' when alterar is set. Both date arguments use lblDTEmis, which gives a single-day
            ' range. Non-date text in that label makes CDate raise into the Catch.
            Dim dtt As DataTable = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(If(tipo_.Trim = "CHEQUE", txtOrigem.Text.Trim, ""), "",
                                                                              CDate(lblDTEmis.Text.Trim), CDate(lblDTEmis.Text.Trim), 0, "", txtNatu.Text.Trim, 0.0, 0, "", "",
                                                                              0, "", 0, 0, "", 0, False, False, tipo_, Nothing, False, alterar, Nothing, "DMov",
                                                                              If(alterar, txtOrigem.Text.Trim, ""), "", True, True)


            ' The sum is written only when more than one row returns. Rows of 10.5 and 4.5 give
            ' 15.00. With zero or one row, txtValor keeps its value.
            If dtt.Rows.Count > 1 Then
                txtValor.Text = FormatNumber(dtt.Compute("SUM(Valor)", Nothing).ToString, 2)

            End If
            _ObterRelacaoCX_Caixa = Nothing
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir..", ex.Message, MetroMessageBox.TipoMessagem.Cuidado)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCX_Caixa = Nothing
            GC.Collect()

        End Try

        imgOriginal = My.Resources.sem
    End Sub

    ''' <summary>
    ''' Selects the file in the Caminho column. Header clicks and the new-row placeholder clear the
    ''' selection.
    ''' </summary>
    Private Sub dgvScanner_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 OrElse dgvScanner.Rows(e.RowIndex).IsNewRow Then
            imagemScaneada = ""
        Else
            imagemScaneada = dgvScanner.Rows(e.RowIndex).Cells("Caminho").Value.ToString ' '
        End If

    End Sub

    ''' <summary>
    ''' Opens the bank registration form without blocking, passing it this form's configuration,
    ''' user, company and connection. The wait message closes as soon as Show returns.
    ''' </summary>
    Private Sub SolarUIButtonRodape7_Click(sender As Object, e As EventArgs)
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim form As New VIew.Cadastros.frmCadBancos

        Cadastros.frmCadBancos.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        form.dtConfigGeral = dtConfigGeral
        form._pathApp = _pathApp
        form.executavelUninfe = executavelUninfe
        form.permissaoUsuario = permissaoUsuario
        form.usuario = usuario
        form.DadosEmpresaLogada = DadosEmpresaLogada
        form.LinhaConexao = LinhaConexao
        form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        form.ShowInTaskbar = True
        form.Show()

        Wait.BLL.Wait.Close()

    End Sub

    ''' <summary>
    ''' Only for BANCO or CHEQUE types. dtTalao is reset before the modal cheque-book search. If
    ''' that search returns rows, its first CBanco loads the bank, and SolarTextBox_1 gets the same
    ''' description format as the Enter handler.
    ''' </summary>
    Private Sub btnEscolhaCheque_Click(sender As Object, e As EventArgs)

        If tipo_.Trim = "BANCO" OrElse tipo_.Trim = "CHEQUE" Then
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            Dim form As New VIew.Cadastros.frmConsultaTaloes

            Cadastros.frmConsultaTaloes.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            form.dtConfigGeral = dtConfigGeral
            form._pathApp = _pathApp
            form.executavelUninfe = executavelUninfe
            form.permissaoUsuario = permissaoUsuario
            form.usuario = usuario
            form.DadosEmpresaLogada = DadosEmpresaLogada
            form.LinhaConexao = LinhaConexao
            form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
            form.mOrigem1 = mOrigem1
            form.ShowInTaskbar = True
            Wait.BLL.Wait.Close()
            dtTalao = Nothing
            dtTalao = New DataTable
            form.ShowDialog()


            If form.dtTalao.Rows.Count > 0 Then
                dtTalao = form.dtTalao
                RelacaoBancos(CInt(dtTalao.Rows(0).Item("CBanco").ToString.Trim))
                Dim msg As String = String.Format("{0}-{1} | {2}-{3} | {4}-{5} / {6} ", ExtencaoSolar.ZeroFill(dtBancos.Rows(0).Item("CBco").ToString, 2),
                                                  ExtencaoSolar.AlinT(dtBancos.Rows(0).Item("NBco").ToString, 15),
                                                  ExtencaoSolar.AlinT(dtBancos.Rows(0).Item("Agencia").ToString, 5),
                                                  dtBancos.Rows(0).Item("digAg").ToString,
                                                  ExtencaoSolar.AlinT(dtBancos.Rows(0).Item("CCor").ToString, 8),
                                                  dtBancos.Rows(0).Item("digCC").ToString,
                                                  dtBancos.Rows(0).Item("Correntista").ToString)
                SolarTextBox_1.Text = msg


            End If
        End If

    End Sub


#Region "Web CAM"
    ''' <summary>
    ''' Handler for FrameCaptureComplete. It stores the captured frame, shows it in picImagemX and
    ''' hides the live preview. On error the "sem" image replaces the preview.
    ''' </summary>
    Public Sub AtualizaImagem(ByVal frame As PictureBox)
        Try
            capturaImagem = frame.Image
            picImagem.Image = capturaImagem
            picImagemX.Image = capturaImagem
            picImagemX.Visible = True
            picImagem.Visible = False
        Catch
            picImagem.Image = My.Resources.sem
        End Try
    End Sub

    ''' <summary>
    ''' The first time (Tag "t") or after Button4 clears CamContainer, each video input is tried in
    ''' order until one builds a capture with preview and handler. Exit For stops at the first
    ''' success, and a failing device shows "sem" before the next is tried. Every click then
    ''' requests a frame.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Try
            'If not clicked yet or if there are no cameras

            If Button2.Tag Is "t" OrElse CamContainer Is Nothing Then
                Button2.Tag = "f"

                CamContainer = New DirectX.Capture.Filters
                Try
                    'Set the capture device
                    For f = 0 To CamContainer.VideoInputDevices.Count - 1
                        Try
                            Camera = CamContainer.VideoInputDevices(f)
                            'Create a new Capture variables
                            'INPUT: Selected Camera, NULL to indicate that we will not use an audio device with this capture variable
                            CaptureInfo = New DirectX.Capture.Capture(Camera, Nothing)
                            'Set the capture window to the previously created window so we can view the
                            'webcam feed
                            CaptureInfo.PreviewWindow = picImagem
                            ' The handler is attached to each new Capture object, so frames always
                            ' reach AtualizaImagem.
                            AddHandler CaptureInfo.FrameCaptureComplete, AddressOf AtualizaImagem
                            'Capture an image and send it to the SendFrame event.
                            CaptureInfo.CaptureFrame()
                            Exit For
                        Catch
                            picImagem.Image = My.Resources.sem
                        End Try


                    Next

                Catch
                    picImagem.Image = My.Resources.sem
                End Try
            End If
            CaptureInfo.CaptureFrame()

        Catch
            picImagem.Image = My.Resources.sem
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Saves the frame in picImagemX as a JPEG in SCANNERS and converts it to a PDF through
    ''' DeletarImagemEConverteremPDF. It then registers the PDF and reloads imgOriginal from the
    ''' JPEG for zoom. On failure both images fall back to "sem". A JPEG still present at the end is
    ''' queued in listaArquivosDeletar.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        Try
            Dim _funcoes As New Funcoes.funcoes

            'SALVA ARQUIVO
            Dim pathNovo As String = _pathApp
            If Not Directory.Exists(pathNovo + "\SCANNERS\") Then
                Directory.CreateDirectory(pathNovo + "\SCANNERS\")
            End If

            pathNovo = pathNovo + "\SCANNERS\"

            ' Day, month, year and milliseconds are joined without separators. Day 1 of month 12
            ' and day 11 of month 2 both give "112", so names differ mainly by the millisecond
            ' part.
            imagemScaneada = pathNovo & "ImagemWebCam" & DateTime.Now.Day.ToString() + DateTime.Now.Month.ToString() + DateTime.Now.Year.ToString + DateTime.Now.Millisecond.ToString + ".jpg"
            Dim pathPDF = pathNovo & "PDFImagemWebCam" & DateTime.Now.Day.ToString() + DateTime.Now.Month.ToString() + DateTime.Now.Year.ToString + DateTime.Now.Millisecond.ToString + ".pdf"

            picImagemX.Image.Save(imagemScaneada, System.Drawing.Imaging.ImageFormat.Jpeg)

            _funcoes.DeletarImagemEConverteremPDF(imagemScaneada, pathPDF, True)

            _funcoes = Nothing
            GC.Collect()

            AdicionaProdutoNoGrid(txtDoc.Text.Trim, lblOrigem.Text.Trim, pathPDF, FormatDateTime(DateTime.Now, DateFormat.ShortDate), "MOVBANC")

            imgOriginal = Image.FromFile(imagemScaneada.Trim)

        Catch
            imgOriginal = My.Resources.sem
            picImagem.Image = My.Resources.sem

        Finally
            If File.Exists(imagemScaneada) Then
                listaArquivosDeletar.Add(imagemScaneada)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' size is a multiplier, not a pixel size: factor 3 on a 200x100 image gives a 600x300 bitmap.
    ''' The Bitmap constructor does the scaling.
    ''' </summary>
    Public Function PictureBoxZoom(img As Image, size As Size) As Image
        Dim bmp As New Bitmap(img, Convert.ToInt32(img.Width * size.Width), Convert.ToInt32(img.Height * size.Height))

        Dim g As Graphics = Graphics.FromImage(bmp)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        Return bmp
    End Function


    ''' <summary>
    ''' Without an existing current file, the slider snaps back to 1. Each step rescales
    ''' imgOriginal, so factors never compound: going to 3 and then 4 gives four times the original.
    ''' </summary>
    Private Sub zoomSlider_Scroll(sender As Object, e As EventArgs)
        If Not File.Exists(imagemScaneada) Then
            zoomSlider.Value = 1
            Exit Sub

        End If
        If zoomSlider.Value > 0 Then
            Me.picImagemX.Image = Nothing
            picImagemX.Image = PictureBoxZoom(imgOriginal, New Size(zoomSlider.Value, zoomSlider.Value))

        End If
    End Sub

    ''' <summary>
    ''' Hides the captured frame and drops CamContainer, so the next Button2 click rebuilds the
    ''' device list.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs)
        picImagemX.Image = My.Resources.sem
        picImagemX.Visible = False
        CamContainer = Nothing
    End Sub

    Private Sub txtCDestino_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Clears the bank box and dtBancos, so the next Enter has to resolve a bank again.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs)
        SolarTextBox_1.Text = ""
        SolarTextBox_1.Focus()
        dtBancos = Nothing

    End Sub

    ''' <summary>
    ''' Clears the account field, re-enables it, sets MEUBloqueiaDigitacao to 1 and discards
    ''' dtContas.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs)
        txtCConta.Text = ""
        txtCConta.Focus()
        txtCConta.Enabled = True
        txtCConta.MEUBloqueiaDigitacao = 1
        dtContas = Nothing

    End Sub

    ''' <summary>
    ''' Clears and re-enables the destination field with MEUBloqueiaDigitacao set to 1. Button1
    ''' refuses to delete while this field is empty.
    ''' </summary>
    Private Sub SolarUIButtonRodape3_Click(sender As Object, e As EventArgs)
        txtCDestino.Text = ""
        txtCDestino.Focus()
        txtCDestino.Enabled = True
        txtCDestino.MEUBloqueiaDigitacao = 1

    End Sub

    ''' <summary>
    ''' Like the single click, but it also opens an existing file with its default application.
    ''' </summary>
    Private Sub dgvScanner_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 OrElse dgvScanner.Rows(e.RowIndex).IsNewRow Then
            imagemScaneada = ""
        Else
            imagemScaneada = dgvScanner.Rows(e.RowIndex).Cells("Caminho").Value.ToString ' '

            If File.Exists(imagemScaneada) Then
                Process.Start(imagemScaneada)

            End If
        End If
    End Sub

    ''' <summary>
    ''' A single-space CustomFormat shows the picker blank when its Format is Custom. Its Value does
    ''' not change.
    ''' </summary>
    Private Sub SolarUIButtonRodape9_Click(sender As Object, e As EventArgs)
        dtDComp.CustomFormat = " "

    End Sub
End Class
