' Lets the user attach an image, either copied from a chosen file into an IMAGENS folder under the
' company's CGC or captured from the first working webcam and saved as a JPEG, and turns list or
' grid selections into a call to ObterDadosLinhaSelecionada with bank, colour and sheet values.
' The image handlers share caminhoImagem, CamContainer, CaptureInfo and the
' PictureBox3/PictureBox3X pair. Button4 clears this state so the next webcam request rebuilds the
' capture.
Imports System.IO
Imports System.Windows.Forms
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Partial Public Class frmTaloes
    Inherits System.Windows.Forms.Form


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Only a Yes result jumps to the webcam section. Any other result falls through to the
            ' file dialog.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você Escolhe", "Você tem uma WEBCAM ?",
                                            Solar.Core.MsgBoxStyle_.IconQuestion, Solar.Core.MsgBoxStyle_.BtnSimNao, "Não Tenho", "Sim Tenho", False, False, "")

            frmModalGlobal.ShowDialog()
            If frmModalGlobal.DialogResult = Windows.Forms.DialogResult.Yes Then
                GoTo iniciarcam
            End If
            Dim dlgAbrir As New OpenFileDialog
            dlgAbrir.Title = "Selecione a imagem."
            If dlgAbrir.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                PictureBox3.Image = Image.FromFile(dlgAbrir.FileName)
                caminhoImagem = dlgAbrir.FileName
                txtPathFolha.Text = caminhoImagem

                ' Replace is case-sensitive, so the provider prefix and "DADOS" are stripped only
                ' when written in upper case. The rest goes through the helper and
                ' GetDirectoryName to give the folder that receives IMAGENS.
                Dim local As String = Path.GetDirectoryName(PegarPastadeumArquivo_PATH(LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", "").Replace("DADOS", "")))
                local &= "\IMAGENS"
                If Not Directory.Exists(local) Then
                    Directory.CreateDirectory(local)
                End If

                Dim extFile As String = PegarExtencaodeUmArquivoemUmCaminho_FILE(caminhoImagem)
                ' The copy is named after the trimmed CGC, so an empty CGC cannot name a file. The
                ' user is warned and the image is reset instead.
                If DadosEmpresaLogada.CGC.Trim <> "" Then
                    ' File.Copy without overwrite throws when the target exists, so an older image
                    ' with the same CGC and extension is deleted first.
                    If File.Exists(local & "\" & DadosEmpresaLogada.CGC.Trim & extFile) Then
                        File.Delete(local & "\" & DadosEmpresaLogada.CGC.Trim & extFile)
                    End If
                    File.Copy(caminhoImagem, local & "\" & DadosEmpresaLogada.CGC.Trim & extFile)
                    ' From here caminhoImagem points at the copy inside IMAGENS, not at the file
                    ' the user picked.
                    caminhoImagem = local & "\" & DadosEmpresaLogada.CGC.Trim & extFile
                    PictureBox3.Text = caminhoImagem
                    txtPathFolha.Text = caminhoImagem
                Else
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Completar informações.", "Você precisa antes ter pelo menos definido para este cadastro um CPF ou CNPJ válidos para prosseguir.",
                                                Solar.Core.MsgBoxStyle_.IconExclamation, Solar.Core.MsgBoxStyle_.BtnSimNao, "", "", False, False, "")

                    frmModalGlobal.ShowDialog()
                    PictureBox3.Image = My.Resources.sem
                    caminhoImagem = ""
                End If

            Else
                PictureBox3.Image = My.Resources.sem
                caminhoImagem = ""
            End If
            ' Stops the file path from falling through into the webcam label.
            Exit Sub
iniciarcam:
            ' The capture is rebuilt only when the Tag is "t" or CamContainer was cleared by
            ' Button4. Setting the Tag to "d" lets later clicks reuse the current capture.
            If Button2.Tag Is "t" OrElse CamContainer Is Nothing Then
                CamContainer = New DirectX.Capture.Filters
                Button2.Tag = "d"
                Try
                    ' Devices are tried in order and Exit For keeps the first one that starts. A
                    ' device that throws shows the black placeholder and the loop moves to the
                    ' next.
                    For ii As Integer = 0 To CamContainer.VideoInputDevices.Count - 1
                        Try

                            Camera = CamContainer.VideoInputDevices(ii)
                            CaptureInfo = New DirectX.Capture.Capture(Camera, Nothing)
                            CaptureInfo.PreviewWindow = PictureBox3

                            ' AtualizaImagem receives each completed frame.
                            AddHandler CaptureInfo.FrameCaptureComplete, AddressOf AtualizaImagem

                            CaptureInfo.CaptureFrame()
                            Exit For
                        Catch ex As Exception
                            PictureBox3.Image = My.Resources.semFotoPreto128
                        End Try
                    Next


                Catch ex As Exception
                    PictureBox3.Image = My.Resources.semFotoPreto128
                End Try

            End If
            ' Runs on every webcam click, including reused captures. If no device started, the
            ' exception lands in the outer Catch and the placeholder is shown.
            CaptureInfo.CaptureFrame()
        Catch ex As Exception
            PictureBox3.Image = My.Resources.semFotoPreto128
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim f As New Extencoes_Solar.Solar.Extencao.Funcoes.funcoes
            Dim localImagem As String = _pathApp
            If Not Directory.Exists(localImagem & "\Imagens\") Then
                Directory.CreateDirectory(localImagem & "\Imagens\")
            End If
            localImagem &= "\Imagens\"
            ' Day, month, year and millisecond are joined without padding, so day 1 with month 12
            ' and day 11 with month 2 both give "112". The millisecond part alone keeps names
            ' apart.
            caminhoImagem = localImagem & txtFolha.Text.Trim & "ImagemWebCam" & Date.Now.Day.ToString & Date.Now.Month.ToString & Date.Now.Year.ToString & Date.Now.Millisecond.ToString & ".jpg"
            txtPathFolha.Text = ""

            ' Whatever PictureBox3 shows is saved. The saved file is then shown in PictureBox3X,
            ' which replaces the live preview box.
            PictureBox3.Image.Save(caminhoImagem, Drawing.Imaging.ImageFormat.Jpeg)
            PictureBox3.Visible = False
            PictureBox3X.Visible = True
            PictureBox3X.Image = Image.FromFile(caminhoImagem)
        Catch ex As Exception
            PictureBox3X.Image = My.Resources.semImagem128
            PictureBox3.Image = My.Resources.semImagem128
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PictureBox3X.Image = My.Resources.sem
        PictureBox3X.Visible = False
        PictureBox3.Image = My.Resources.sem
        PictureBox3.Visible = True
        caminhoImagem = ""
        txtPathFolha.Text = ""
        ' Clearing CamContainer makes the next webcam request in Button2 build a new capture.
        CamContainer = Nothing
    End Sub

    Private Sub lstResultado_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then Exit Sub
            Dim datalinha As String = lstResultado.Text.ToString
            ' The line is read as fixed width. Characters 12–13 give the bank, the last six the
            ' sheet and the first six the colour; Val yields 0 for text that is not numeric.
            Dim banco_ As Double = Val(Mid(datalinha, 12, 2))
            Dim folha_ As Integer = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(datalinha, 6))
            Dim cor_ As Integer = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(datalinha, 6))
            ObterDadosLinhaSelecionada(banco_, cor_, folha_)


        End If
    End Sub

    Private Sub dgvFolhas_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs)
        Try
            ' The row number is zero-padded to the digit count of RowCount. With 150 rows, row
            ' index 4 is drawn as "005".
            Dim rowIdx As String = (e.RowIndex + 1).ToString()

            While rowIdx.Length < dgvFolhas.RowCount.ToString().Length
                rowIdx = "0" & rowIdx
            End While

            Dim textSize As SizeF = e.Graphics.MeasureString(rowIdx, Me.Font)

            ' The header is only ever widened, to text width plus 20, so it fits the longest
            ' number and never shrinks.
            If dgvFolhas.RowHeadersWidth < CInt(textSize.Width + 20) Then
                dgvFolhas.RowHeadersWidth = CInt(textSize.Width + 20)
            End If

            Dim brush As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(rowIdx, Me.Font, brush, CSng(e.RowBounds.Location.X + 15), CSng(e.RowBounds.Location.Y + ((e.RowBounds.Height - textSize.Height) / 2)))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgvFolhas_CellClick(sender As Object, e As DataGridViewCellEventArgs)

        ' Row index -1 marks header clicks, and the new-row placeholder holds no data, so both are
        ' ignored.
        If (e.RowIndex >= 0 AndAlso Not dgvFolhas.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex >= 0 Then
            Dim banco_ As String = dgvFolhas.Rows(e.RowIndex).Cells("CBanco").Value.ToString()
            Dim folha_ As Integer = Val(dgvFolhas.Rows(e.RowIndex).Cells("Folha").Value.ToString())
            Dim cor_ As Integer = Val(dgvFolhas.Rows(e.RowIndex).Cells("CCor").Value.ToString())
            ObterDadosLinhaSelecionada(banco_, cor_, folha_)
        End If
    End Sub

    Private Sub btnEditar_ChangeUICues(sender As Object, e As UICuesEventArgs) Handles btnEditar.ChangeUICues
    End Sub

End Class
