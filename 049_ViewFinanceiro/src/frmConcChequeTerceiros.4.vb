' Manages image attachments for this form. A grid lists attachment files: double-clicking a row
' opens its file, and each row header shows a padded row number. An image can come from a webcam
' frame or from a chosen file, which is copied into an IMAGENS folder. A scanned page is saved as
' PNG, turned into a one-page PDF and added to the grid. The delete button checks permission and
' fields, asks for confirmation, removes the file and its records, writes an audit log and reloads
' the grid. caminhoImagem is the shared current image path that these handlers set, clear and
' read, and CamContainer/CaptureInfo keep webcam state between clicks.
Imports Key.Log
Imports DirectX
Imports DirectX.Capture
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Key.Entidades
Imports Loguin.Entidades
Imports Solar.Core
Imports Loguin.BLL
Imports View.Cadastros.My
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class frmConcChequeTerceiros
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Document number: it names saved image and scan files and is the main key for attachment
  ''' queries.
  ''' </summary>
  Public WithEvents txtDoc As Solar.Core.SolarTextBox_
  ''' <summary>
  ''' Receives focus when the one-shot timer fires.
  ''' </summary>
  Public WithEvents txtBanco As Solar.Core.SolarTextBox_
  ''' <summary>
  ''' Its first five trimmed characters are passed with the document number when looking up
  ''' attachment records.
  ''' </summary>
  Public WithEvents txtCPort As Solar.Core.SolarTextBox_

  ''' <summary>
  ''' A real data row puts its Caminho value into caminhoImagem and opens the file in the shell's
  ''' default program if it exists. A header click (RowIndex -1) or the new row clears
  ''' caminhoImagem, so a later delete finds no file.
  ''' </summary>
  Private Sub dgvScanner_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvScanner.CellDoubleClick
    If (e.RowIndex < 0 OrElse dgvScanner.Rows(e.RowIndex).IsNewRow) Then
      caminhoImagem = ""
    Else
      caminhoImagem = dgvScanner.Rows(e.RowIndex).Cells("Caminho").Value.ToString()
      If (System.IO.File.Exists(caminhoImagem)) Then
        Process.Start(caminhoImagem)
      End If
    End If
  End Sub
  ''' <summary>
  ''' Row numbers are 1-based and left-padded with zeros to the digit count of RowCount, so row 7 of
  ''' 120 prints "007". The header only ever widens, to text width plus 20. Any exception is
  ''' swallowed so painting never breaks the grid.
  ''' </summary>
  Private Sub dgvScanner_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvScanner.RowPostPaint
    Try
      Dim linha As String = (e.RowIndex + 1).ToString()
      While linha.Length < dgvScanner.RowCount.ToString().Length
        linha = "0" & linha
      End While
      Dim tamanho As SizeF = e.Graphics.MeasureString(linha, Me.Font)
      If dgvScanner.RowHeadersWidth < Val(tamanho.Width + 20) Then dgvScanner.RowHeadersWidth = CInt(Val(tamanho.Width + 20))
      Dim pincel As Brush = SystemBrushes.ControlText
      e.Graphics.DrawString(linha, Me.Font, pincel, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - tamanho.Height) / 2))
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' One-shot timer: it disables itself before moving focus, so it fires only once per enable.
  ''' </summary>
  Private Sub tm1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    tm1.Enabled = False
    txtBanco.Focus()
  End Sub
  Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Close()
  End Sub
  Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.WindowState = FormWindowState.Minimized
  End Sub
  ''' <summary>
  ''' Saves the image shown in picImagemX as a JPEG under _pathApp\Imagens\, creating the folder
  ''' first. The file name joins document, "ImagemWebCam", day, month, year and millisecond with no
  ''' separators. The file is then reloaded from disk, so the visible image is the saved file. Any
  ''' failure shows the placeholder in picImagem instead.
  ''' </summary>
  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      Dim __funcoes As New Extencoes_Solar.Solar.Extencao.Funcoes.funcoes
      Dim PathPadraoParaAnexoDaNota As String = _pathApp
      If Not Directory.Exists(PathPadraoParaAnexoDaNota & "\Imagens\") Then
        Directory.CreateDirectory(PathPadraoParaAnexoDaNota & "\Imagens\")
      End If
      PathPadraoParaAnexoDaNota = PathPadraoParaAnexoDaNota & "\Imagens\"
      caminhoImagem = PathPadraoParaAnexoDaNota & txtDoc.Text.Trim & "ImagemWebCam" & Date.Now.Day.ToString & Date.Now.Month.ToString & Date.Now.Year.ToString & Date.Now.Millisecond.ToString & ".jpg"
      picImagemX.Image.Save(caminhoImagem, System.Drawing.Imaging.ImageFormat.Jpeg)
      picImagem.Visible = False
      picImagemX.Visible = True
      picImagemX.Image = Image.FromFile(caminhoImagem)
    Catch ex As Exception
      picImagem.Image = My.Resources.sem
    End Try
  End Sub
  ''' <summary>
  ''' Resets both picture boxes to the placeholder and clears caminhoImagem. Setting CamContainer to
  ''' Nothing makes the next webcam request rebuild the device list.
  ''' </summary>
  Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    picImagemX.Image = My.Resources.sem
    picImagemX.Visible = False
    picImagem.Image = My.Resources.sem
    picImagem.Visible = True
    caminhoImagem = ""
    CamContainer = Nothing
  End Sub
  ''' <summary>
  ''' FrameCaptureComplete handler: the captured frame goes into capturaImagem and both picture
  ''' boxes, and picImagemX is shown in place of the preview box.
  ''' </summary>
  Public Sub AtualizaImagem(ByVal frame As PictureBox)
    Try
      capturaImagem = frame.Image
      picImagem.Image = capturaImagem
      picImagemX.Image = capturaImagem
      picImagemX.Visible = True
      picImagem.Visible = False
    Catch ex As Exception
      picImagem.Image = My.Resources.sem
    End Try
  End Sub
  ''' <summary>
  ''' Only a Yes answer reaches the webcam code below. Any other result opens a file picker and
  ''' always leaves through Exit Sub, whatever the user picks.
  ''' </summary>
  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      frmModalGlobal = New MetroMessageBox("Você Escolhe", "Você tem uma WEBCAM ?", 5, 0, "Não Tenho", "Sim Tenho", False, False, "")
      frmModalGlobal.ShowDialog()
      Select Case frmModalGlobal.DialogResult
        Case Windows.Forms.DialogResult.Yes

        Case Else
          Dim f As New System.Windows.Forms.OpenFileDialog
          f.Title = "Selecione a imagem."
          If f.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Me.picImagem.Image = Image.FromFile(f.FileName)
            caminhoImagem = f.FileName
            ' The image folder comes from the connection string: the Jet provider prefix and the
            ' text "DADOS" are removed from LinhaConexao, the helper and GetDirectoryName reduce
            ' the result to a folder, and \IMAGENS is appended.
            Dim pastadeImagensAbsoluto_Path As String = Path.GetDirectoryName(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "").Replace("DADOS", "")))
            pastadeImagensAbsoluto_Path += "\IMAGENS"
            If Not Directory.Exists(pastadeImagensAbsoluto_Path) Then Directory.CreateDirectory(pastadeImagensAbsoluto_Path)
            Dim extencao_de_um_arquivo As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarExtencaodeUmArquivoemUmCaminho_FILE(caminhoImagem)
            ' The copy is named after the logged company's CGC plus the original extension, and an
            ' earlier copy is replaced, so there is one file per extension. An empty CGC shows a
            ' message, restores the placeholder and clears the path.
            If DadosEmpresaLogada.CGC.Trim <> "" Then
              If File.Exists(pastadeImagensAbsoluto_Path & "\" & DadosEmpresaLogada.CGC.Trim & extencao_de_um_arquivo) Then File.Delete(pastadeImagensAbsoluto_Path & "\" & DadosEmpresaLogada.CGC.Trim & extencao_de_um_arquivo)
              File.Copy(caminhoImagem, pastadeImagensAbsoluto_Path & "\" & DadosEmpresaLogada.CGC.Trim & extencao_de_um_arquivo)
              caminhoImagem = pastadeImagensAbsoluto_Path & "\" & DadosEmpresaLogada.CGC.Trim & extencao_de_um_arquivo
              picImagem.Text = caminhoImagem
            Else

              frmModalGlobal = New MetroMessageBox("Completar informações.", "Você precisa antes ter pelo menos definido para este cadastro um CPF ou CNPJ válidos para prosseguir.", 6, 0, "", "", False, False, "")
              frmModalGlobal.ShowDialog()
              Me.picImagem.Image = My.Resources.sem
              caminhoImagem = ""
              Exit Sub
            End If
          Else
            Me.picImagem.Image = My.Resources.sem
            caminhoImagem = ""
          End If
          Exit Sub
      End Select
      ' Devices are set up only when the tag is "t" or no container exists yet. Setting the tag to
      ' "d" makes later clicks reuse the existing capture.
      If Button2.Tag Is "t" OrElse CamContainer Is Nothing Then
        CamContainer = New Filters
        Button2.Tag = "d"
        Try
          Dim i As Integer = CamContainer.VideoInputDevices.Count()
          ' Video input devices are tried in order. The first that accepts a Capture with
          ' picImagem as preview and the frame handler wins through Exit For; a failing device
          ' shows the placeholder and the next is tried.
          For x As Integer = 0 To i - 1
            Try
              Camera = CamContainer.VideoInputDevices(x)
              CaptureInfo = New Capture(Camera, Nothing)
              CaptureInfo.PreviewWindow = Me.picImagem
              AddHandler Me.CaptureInfo.FrameCaptureComplete, New Capture.FrameCapHandler(AddressOf AtualizaImagem)
              Me.CaptureInfo.CaptureFrame()
              Exit For
            Catch ex As Exception
              picImagem.Image = My.Resources.sem
            End Try
          Next
        Catch ex As Exception
          picImagem.Image = My.Resources.sem
        End Try
      End If
      ' Each click asks for a new frame, which arrives through AtualizaImagem. Any exception ends
      ' in the placeholder image.
      Me.CaptureInfo.CaptureFrame()
    Catch ex As Exception
      picImagem.Image = My.Resources.sem
    End Try
  End Sub
  ''' <summary>
  ''' Takes one page from a scanner chosen in the WIA dialog, in PNG format. Items(1) is the first
  ''' item because WIA collections start at 1.
  ''' </summary>
  Private Sub btnDigitalizar_Click(ByVal sender As Object, ByVal e As EventArgs)
    Try
      Dim dialog As New WIA.CommonDialogClass()
      Dim device As WIA.Device = dialog.ShowSelectDevice(WIA.WiaDeviceType.ScannerDeviceType, True, False)
      Dim arquivoImagem As WIA.ImageFile = TryCast(dialog.ShowTransfer(device.Items(1), WIA.FormatID.wiaFormatPNG, False), WIA.ImageFile)
      If arquivoImagem IsNot Nothing Then
        imagemScaneada = ""
        Dim PathPadraoParaAnexoDaNota As String = _pathApp
        If Not Directory.Exists(PathPadraoParaAnexoDaNota & "\SCANNERS\") Then
          Directory.CreateDirectory(PathPadraoParaAnexoDaNota & "\SCANNERS\")
        End If
        PathPadraoParaAnexoDaNota = PathPadraoParaAnexoDaNota & "\SCANNERS\" & txtDoc.Text.Trim & "-" & lblOrigem.Text.Trim & ".png"
        If File.Exists(PathPadraoParaAnexoDaNota) Then File.Delete(PathPadraoParaAnexoDaNota)
        arquivoImagem.SaveFile(PathPadraoParaAnexoDaNota)
        imagemScaneada = PathPadraoParaAnexoDaNota
        PathPadraoParaAnexoDaNota = PathPadraoParaAnexoDaNota.Replace(".png", ".pdf")
        Dim doc As New PdfDocument()
        Dim pagina As PdfPage = doc.AddPage()
        Dim graficos As Object
        Using imgPdf As XImage = XImage.FromFile(imagemScaneada)
          ' Page size in points is pixels × 72 / dpi: 2480 pixels at 300 dpi gives 595.2 points.
          ' graficos is declared Object, so its calls are late-bound.
          pagina.Width = CType(((imgPdf.PixelWidth * 72) / imgPdf.HorizontalResolution), XUnit)
          pagina.Height = CType(((imgPdf.PixelHeight * 72) / imgPdf.HorizontalResolution), XUnit)
          graficos = XGraphics.FromPdfPage(pagina)
          graficos.DrawImage(imgPdf, 0, 0, pagina.Width, pagina.Height)
        End Using
        doc.Save(PathPadraoParaAnexoDaNota)
        ' Once the PDF is saved the PNG is removed, leaving only the PDF. The PDF is then added to
        ' the grid with the short date and the tag "MOVBANC" and opened. Errors appear in a
        ' message box.
        If File.Exists(imagemScaneada) Then
          File.Delete(imagemScaneada)
        End If
        graficos = Nothing
        doc.Dispose()
        pagina = Nothing
        GC.Collect()
        AdicionaProdutoNoGrid(txtDoc.Text.Trim, lblOrigem.Text.Trim, PathPadraoParaAnexoDaNota, FormatDateTime(Date.Now, DateFormat.ShortDate), "MOVBANC")
        Process.Start(PathPadraoParaAnexoDaNota)
      End If
    Catch ex As Exception
      frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
      frmModalGlobal.ShowDialog()
    End Try
  End Sub
  ''' <summary>
  ''' Deletion requires Permis04 to be true in the first permission row, plus a document and a
  ''' person. A missing file only warns and goes on, so the records can still be removed.
  ''' </summary>
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
      frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
      frmModalGlobal.ShowDialog()
      Exit Sub
    End If
    If "" = txtDoc.Text.Trim Then
      frmModalGlobal = New MetroMessageBox("Não iremos prosseguir.", "É necessário que um documento exista para prosseguir!!!", 2, 0, "", "", False, False, "")
      frmModalGlobal.ShowDialog()
      txtDoc.Focus()
      Exit Sub
    End If
    If "" = txtCPort.Text.Trim Then
      frmModalGlobal = New MetroMessageBox("Apenas para informar.", "É necessário que exista uma pessoa vinculada ao anexo para prosseguir!!!" & vbNewLine & "Não existe pessoa relacionada ao Anexo para prosseguir." & vbNewLine & "Se existir registros desse anexo no sistema iremos excluir apenas os dados do mesmo.", 6, 2, "", "", False, False, "")
      frmModalGlobal.ShowDialog()
      Exit Sub
    End If
    If IO.File.Exists(caminhoImagem) = False Then
      frmModalGlobal = New MetroMessageBox("Apenas para informar.", "Quer excluir o que mesmo ???" & vbNewLine & "Não existem anexos no caminho informado." & vbNewLine & "Se existir registros desse anexo no sistema iremos excluir apenas os dados do mesmo.", 6, 0, "", "", False, False, "")
      frmModalGlobal.ShowDialog()
    End If
    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
    frmModalGlobal.ShowDialog()
    ' Only an explicit No cancels the deletion; any other dialog result goes on.
    Select Case frmModalGlobal.DialogResult

      Case Windows.Forms.DialogResult.No
        Me.Select()
        Exit Sub
    End Select
    ' The file is deleted before the records are looked up, by document, the first five characters
    ' of txtCPort, the path and a " Like " comparison. ExcluirAnexos runs only when rows are
    ' found, and the success message and audit log only when it returns true.
    If IO.File.Exists(caminhoImagem) Then IO.File.Delete(caminhoImagem)
    _ObterRelacaoAnexoBo = New Cadastro.BLL.ObterRelacaoAnexoBo
    dtAnexos = _ObterRelacaoAnexoBo.ObterRelacaoAnexos(txtDoc.Text.Trim, Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCPort.Text.Trim.ToString, 5), caminhoImagem, Nothing, "", " Like ", Nothing, Nothing)
    If dtAnexos.Rows.Count > 0 Then
      _ExcluirAnexosBo = New Cadastro.BLL.ExcluirAnexosBo
      retorno = _ExcluirAnexosBo.ExcluirAnexos(caminhoImagem, txtDoc.Text.Trim)
      If retorno Then
        frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos a alteração solicitada.", 0, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        _log = New KeyLog
        Dim dadosNota As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
        ' The audit line joins the action, document and path, the application user's code and
        ' name, the Windows user name and the full timestamp, separated by "|", and is written
        ' under _pathApp\LOG\.
        Dim dadosAuditoria As String = "Excluiu Anexos pelo Documento : " & txtDoc.Text.Trim & "/" & caminhoImagem & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
        _log.Log(_pathApp & "\LOG\", dadosAuditoria, dadosNota)
        _log = Nothing
      End If
      _ExcluirAnexosBo = Nothing
      GC.Collect()
    End If
    _ObterRelacaoAnexoBo = Nothing
    ' Reloads every attachment for the document and person, with an empty path filter, into the
    ' grid. The Finally block runs VerificaDados even when the reload fails.
    Try
      _ObterRelacaoAnexoBo = New Cadastro.BLL.ObterRelacaoAnexoBo
      dtAnexos = _ObterRelacaoAnexoBo.ObterRelacaoAnexos(txtDoc.Text.Trim, Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCPort.Text.Trim.ToString, 5), "", Nothing, "", " Like ", Nothing, Nothing)
      dgvScanner.DataSource = dtAnexos
    Catch ex As Exception
    Finally
      VerificaDados()
      _ObterRelacaoAnexoBo = Nothing
      GC.Collect()
    End Try
  End Sub


End Class
