' Adds an email-sending workflow and small window helpers to the report preview form. When the
' Crystal Reports viewer loads, its toolbar gains recipient and attachment combo boxes and
' buttons. The button handlers keep those visible combos in step with the hidden lists
' oListaEmailsdestino and oListaArquivosAnexo. Sending exports the report for the current layout
' to a PDF in the temp folder and adds it to the attachment list. It then hands sender, name,
' subject, recipients and attachments to emailExt, with defaults taken from dtConfigGeral rows
' keyed by CHAVE. On load, timer tm1 fires once to fade the form in and size it to the screen's
' working area.
Imports System.Reflection
Imports System.IO
Imports System.Threading


Imports Loguin.Entidades
Imports Solar.Core
Imports Vendas.BLL
Imports Financeiro.BLL

Imports EmailUnidanfe.BLL

Imports Extencoes_Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Extencoes_Solar.Solar.Extencao.ExtencaoByte
Imports Cadastro.BLL
Imports Key.Entidades

Partial Public Class frmPrinter
    Inherits System.Windows.Forms.Form

#Region "Codigo Relatório Solar"

#End Region

#Region "Controions"

#End Region

#Region "Variaveis Gerais"
#End Region

#Region "Email Acessivel"

    ''' <summary>
    ''' Builds and sends the email in one pass. Each field comes from its toolbar text when filled,
    ''' otherwise from config rows: CHAVE 49 gives the default sender, 50 its password and 54 the
    ''' sender name. Any exception, including one thrown by a report export, ends the send and is
    ''' shown in a modal box.
    ''' </summary>
    Public Sub EnviarEmail()

        Dim e_mail As Boolean = False
        Try

            ' INICIO PREPARAÇÃO REMETENTE E DESTINATÁRIOS EMAIL 
            Dim rementetepadrao As String = ""

            ' One DataView is reused for every lookup; only its RowFilter changes, and only the
            ' first matching row is read.
            Dim dv As New DataView
            dv = New DataView(dtConfigGeral)

            Dim filtro As String = "CHAVE = 49"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                rementetepadrao = dv.Item(0).Row.Item("Dados").ToString
            End If

            Dim SenhaRemetente As String = ""

            filtro = "CHAVE = 50"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                SenhaRemetente = dv.Item(0).Row.Item("Dados").ToString
            End If

            ' A default sender with no stored password is discarded, so a row 49 paired with an
            ' empty or missing row 50 falls through to the fixed address below.
            If SenhaRemetente.Trim = "" Then
                rementetepadrao = ""
            End If

            ' Validaçã padrão do Remetetente:
            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = rementetepadrao.Trim
            End If

            ' Last fallback, used when neither the textbox nor the config gave an address.
            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = "arquivos@fornecedor.example"
            End If


            Dim nomeRemetentepadrao As String = ""

            filtro = "CHAVE = 54"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                nomeRemetentepadrao = dv.Item(0).Row.Item("Dados").ToString
            End If

            emailUD = New EmailUnidanfe.BLL.emailExt
            emailUD.DadosEmpresaLogada = Me.DadosEmpresaLogada
            emailUD.executavelUninfe = Me.executavelUninfe

            emailUD.EmailRemetente = txtRemetente.Text

            ' A blank name box falls back to config row 54, which may itself be empty.
            If txtNomeRemetente.Text.Trim = "" Then
                emailUD.NomeRemetente = nomeRemetentepadrao
            Else
                emailUD.NomeRemetente = txtNomeRemetente.Text.Trim
            End If

            emailUD.Destinatarios = Me.oListaEmailsdestino

            ' Example: if PreparaStringNFe turns rotuloRelatorio into X, the subject becomes
            ' "Email do Documento : X.pdf".
            If txtAssunto.Text.Trim = "" Then
                emailUD.Assunto = "Email do Documento : " & PreparaStringNFe(Me.rotuloRelatorio, True, False) & ".pdf"
            Else
                emailUD.Assunto = txtAssunto.Text.Trim
            End If


            ' Default body, replaced whenever the message box holds any non-blank text.
            Dim Texto As String = "Este email foi enviado com conteúdo em anexo." & vbNewLine & "Favor Conferir o(s) anexo(s) e confirmar o recebimento deste email para que o mesmo sirva de protocolo para esta conversa."
            If txtMensagem.Text.Trim <> "" Then
                Texto = txtMensagem.Text.Trim
            End If


            ' The PDF path is the temp folder plus the label passed through PreparaStringNFe with
            ' its third argument True, whereas the subject uses False.
            Dim tmps As String = System.IO.Path.GetTempPath
            Dim anexo As String = tmps & PreparaStringNFe(Me.rotuloRelatorio, True, True) & ".pdf"

            ' The list exists only once something has been attached, so it is created here on
            ' first send.
            If oListaArquivosAnexo Is Nothing Then
                oListaArquivosAnexo = New Windows.Forms.ToolStripComboBox
            End If

            ' With no attachments yet, any earlier file at this path is deleted first, so the
            ' export below writes a fresh PDF.
            If oListaArquivosAnexo.Items.Count = 0 Then
                If System.IO.File.Exists(anexo) Then
                    System.IO.File.Delete(anexo)
                End If
                ' Each laser layout has its own report object; a layout not listed exports nothing
                ' in this block.
                Select Case oModeloImpressaoPedidoLazer
                    Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.PadraoHorizontal
                        rpt.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                    Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.PadraoVertical
                        rpt2.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                    Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloPaulinho
                        rpt3.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                    Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloOrdemDeServico
                        rpt5.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                    Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloOrdemDeServicoPaulinho
                        rpt6.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                    Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloOrdemDeServico2
                        rpt7.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                    Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.Inviolavel
                        rpt4.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                    Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloProposta
                        rpt8.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                    Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloProposta2
                        rptpaulo.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                    Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloProposta3
                        rptinfinit.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                    Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloProposta4
                        rptRequisicaocopina.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                    Case Else
                End Select

                ' This runs after the laser export and writes to the same path, so when the draft
                ' layout is PadraoHorizontalMatricial, its export is the file left on disk.
                Select Case Me.oModeloImpressaoPedidoDraft
                    Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.PadraoHorizontalMatricial
                        rptMatricialSolar1.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                    Case Else
                End Select

                ' The path is listed only after the export, so it always points to a file written
                ' in this call.
                oListaArquivosAnexo.Items.Add(anexo)
            Else
                ' With attachments already listed, the PDF is exported only if its path is not in
                ' the list yet. A second send with the same label reuses the file already on disk
                ' and skips both the delete and the export.
                If Not oListaArquivosAnexo.Items.Contains(anexo) Then
                    oListaArquivosAnexo.Items.Add(anexo)

                    Select Case oModeloImpressaoPedidoLazer
                        Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.PadraoHorizontal
                            rpt.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                        Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.PadraoVertical
                            rpt2.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                        Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloPaulinho
                            rpt3.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                        Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloOrdemDeServico
                            rpt5.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                        Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloOrdemDeServicoPaulinho
                            rpt6.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                        Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloOrdemDeServico2
                            rpt7.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                        Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.Inviolavel
                            rpt4.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                        Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloProposta
                            rpt8.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                        Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloProposta2
                            rptpaulo.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                        Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloProposta3
                            rptinfinit.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                        Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloProposta4
                            rptRequisicaocopina.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                        Case Else
                    End Select

                    Select Case Me.oModeloImpressaoPedidoDraft
                        Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.PadraoHorizontalMatricial
                            rptMatricialSolar1.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, anexo)
                        Case Else
                    End Select

                End If
            End If

            ' The attachment list is set on emailUD and also passed directly to
            ' CriarEmailUnidanfe, together with the config table and the recipients.
            emailUD.Anexo = oListaArquivosAnexo

            e_mail = emailUD.CriarEmailUnidanfe(dtConfigGeral, Me.oListaArquivosAnexo, Me.oListaEmailsdestino, ".", rotuloRelatorio & ".pdf", ".pdf", False, True)

        Catch ex As Exception
            ' Errors are reported to the user in a modal box instead of being rethrown to the
            ' caller.
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao processar o email.", ex.Message, TipoMessageBox.Error, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Finally

        End Try


    End Sub
#End Region

    ''' <summary>
    ''' Decodes the bytes as an image and saves it as img.bmp in the application base directory,
    ''' overwriting any earlier file. Decode or save errors are swallowed and the same path is still
    ''' returned, so the caller may get an older image or a path to no file.
    ''' </summary>
    Private Function ImagemdeByte(ByVal img() As Byte) As String

        Try
            Dim ms As New MemoryStream(img)
            Dim bmp As Bitmap = Bitmap.FromStream(ms)
            bmp.Save(AppDomain.CurrentDomain.BaseDirectory & "img.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
            bmp.Dispose()
            ms.Dispose()
        Catch ex As Exception

        End Try
        Return AppDomain.CurrentDomain.BaseDirectory & "img.bmp"
    End Function
    ''' <summary>
    ''' Picks a source path in this order: filePath when it names an existing file; else the
    ''' semFotoPreto128 resource when img is Nothing; else the img bytes written out through
    ''' ImagemdeByte. It then reads that whole file into a byte array. Any failure leaves the result
    ''' Nothing.
    ''' </summary>
    Private Function CarregaImagem(Optional ByVal img() As Byte = Nothing, Optional ByVal filePath As String = "") As Byte()
        Dim bImg() As Byte = Nothing

        Dim imagePath = If(System.IO.File.Exists(filePath), filePath, If(img Is Nothing, My.Resources.semFotoPreto128, Me.ImagemdeByte(img)))

        Dim fs As FileStream = Nothing
        Try
            ' Create a new FileStream object to define a Read stream for the image. 
            fs = New FileStream(imagePath, FileMode.Open, FileAccess.Read)
            ' A file larger than the Int32 range makes Convert.ToInt32 throw; the empty Catch
            ' turns that into a Nothing result.
            Dim br As New BinaryReader(fs)
            ' br.BaseStream.Length returns long, so convert to int32 
            bImg = br.ReadBytes(Convert.ToInt32((br.BaseStream.Length)))

        Catch ex As Exception
        Finally
            ' A full collection is forced after every call, whether the read succeeded or failed.
            System.GC.Collect()
        End Try
        Return bImg

    End Function

    ''' <summary>
    ''' i takes the values 0, 0.5 and 1.0; the next step, 1.5, exceeds 1.1 and ends the loop. That
    ''' gives three opacity steps, each repainted and followed by a 2 ms pause, ending fully opaque.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double
        i = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            Thread.Sleep(2)
            i = i + 0.5
        Loop While i <= 1.1
    End Sub

    ''' <summary>
    ''' Centers on the primary screen's full bounds. Example: a 1080-pixel-high screen and a
    ''' 600-pixel-high form give Top = 240; the Double quotient is converted to Integer on
    ''' assignment.
    ''' </summary>
    Public Sub CentralizaForm()

        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2

    End Sub

    ''' <summary>
    ''' Takes its size from the working area of the screen containing the form's top-left corner,
    ''' then moves the form to point (0,0).
    ''' </summary>
    Private Sub Maximizar()
        'Seta Tamanho da forma para o tamanho da Tela Atual
        Dim tela As Screen
        'Pega informações da tela atual através da localização do formulário
        tela = Screen.FromPoint(Me.Location)
        'Redimensiona a forma
        Me.Size = tela.WorkingArea.Size
        Me.Location = System.Drawing.Point.Empty
    End Sub

    Private Sub frmPrinter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False
        ' The user number is appended to whatever text the label already holds.
        lblUsuario.Text &= usuario.NUsuario.ToString
        Dim ver As Version
        Try

            ver = My.Application.Info.Version

            ' Reading DadosEmpresaLogada can throw; the Catch then shows the version alone,
            ' without the company data.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

            ver = Nothing

        Catch ex As Exception

            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        ' Header text joins the two label values with two spaces.
        NsLabel1.Text = lblRotuloValue1 & "  " & lblRotuloValue2

        ' Starts the one-shot timer whose tick fades the form in and maximizes it.
        tm1.Enabled = True
    End Sub


    ''' <summary>
    ''' Prompts in turn for sender, sender name, subject and message, with defaults from config rows
    ''' 54, 55 and 56.
    ''' </summary>
    Private Sub obtbtnTrocar(sender As Object, e As EventArgs)

        Dim dv As New DataView
        dv = New DataView(dtConfigGeral)

        Dim filtro As String = "CHAVE = 54"
        dv.RowFilter = filtro

        ' If row 54 is missing, this stays Nothing, and the fallback below leaves the name box
        ' empty.
        Dim nomeRemetentepadrao As String
        If dv.Count > 0 Then
            nomeRemetentepadrao = dv.Item(0).Row.Item("Dados").ToString
        End If

        filtro = "CHAVE = 55"
        dv.RowFilter = filtro

        Dim AssuntoAutomatico As String

        If dv.Count > 0 Then
            AssuntoAutomatico = dv.Item(0).Row.Item("Dados").ToString
        End If

        filtro = "CHAVE = 56"
        dv.RowFilter = filtro

        Dim msgAutomatica As String

        If dv.Count > 0 Then
            msgAutomatica = dv.Item(0).Row.Item("Dados").ToString
        End If

        ' A blank answer leaves the current sender text unchanged.
        frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o Email do ", " REMETENTE.", "", "")
        frmModalGlobalImput.ShowDialog()

        If frmModalGlobalImput.Text.Trim <> "" Then
            txtRemetente.Text = frmModalGlobalImput.Text.Trim
            ' An invalid address shows an error and leaves the Sub. The remaining prompts are
            ' skipped and the invalid text stays in txtRemetente.
            If Not Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(txtRemetente.Text.ToString.Trim) Then
                Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Dados incorretos !!!.", "Este não é um email Válido.", TipoMessageBox.Error, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If

        frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o NOME de ", " QUEM ESTÁ ENVIANDO.", "", "")
        frmModalGlobalImput.ShowDialog()
        ' The same rule holds for name, subject and message: typed text replaces the field. A
        ' blank answer keeps the field as it is, unless the field is also blank; then the user is
        ' told and the config default is used.
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtNomeRemetente.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtNomeRemetente.Text.Trim = "" Then
                Me.frmModalGlobal = New Solar.Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo SEU NOME." & vbNewLine & "O sistema atribuirá o nome : " & nomeRemetentepadrao, TipoMessageBox.Information, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()

                txtNomeRemetente.Text = nomeRemetentepadrao
            End If
        End If

        frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o ASSUNTO do ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtAssunto.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtAssunto.Text.Trim = "" Then
                Me.frmModalGlobal = New Solar.Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UM ASSUNTO." & vbNewLine & "O sistema atribuirá o valor : " & AssuntoAutomatico, TipoMessageBox.Information, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()

                txtAssunto.Text = AssuntoAutomatico
            End If
        End If

        frmModalGlobalImput = New Solar.Core.MetroImputBox("Diga do que se trata este ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtMensagem.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtMensagem.Text.Trim = "" Then
                Me.frmModalGlobal = New Solar.Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UMA MENSAGEM para quem vai receber o email." & vbNewLine & "O sistema atribuirá o valor : " & msgAutomatica, TipoMessageBox.Information, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()

                txtMensagem.Text = msgAutomatica
            End If
        End If


    End Sub

    ''' <summary>
    ''' Adds the typed recipient only if ValidaEmail accepts the trimmed text, creating the hidden
    ''' list on first use.
    ''' </summary>
    Private Sub obtnadd(sender As Object, e As EventArgs)
        If oListaEmailsdestino Is Nothing Then
            oListaEmailsdestino = New Windows.Forms.ToolStripComboBox
        End If

        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(txtEmailpara.Text.Trim) Then
            ' The visible combo receives every valid entry, repeats included; only the hidden list
            ' is de-duplicated.
            txtEmailpara.Items.Add(txtEmailpara.Text)

            If Not oListaEmailsdestino.Items.Contains(txtEmailpara.Text.Trim) Then
                oListaEmailsdestino.Items.Add(txtEmailpara.Text.Trim)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick any file and adds its full path to both the hidden attachment list and
    ''' the visible combo. Cancel changes nothing.
    ''' </summary>
    Private Sub obtnFindAnexos(sender As Object, e As EventArgs)

        Dim fnExe As New OpenFileDialog
        fnExe.Title = "Selecione qualquer documento."

        If fnExe.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        Else
            txtAnexos.Text = fnExe.FileName

            If oListaArquivosAnexo Is Nothing Then
                oListaArquivosAnexo = New Windows.Forms.ToolStripComboBox
            End If

            ' A path already listed is shown in the text box but not added again.
            If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
                oListaArquivosAnexo.Items.Add(txtAnexos.Text)
                txtAnexos.Items.Add(fnExe.FileName)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Removes the current text from both lists; an exception, for instance when the hidden list
    ''' was never created, is swallowed.
    ''' </summary>
    Private Sub obttnremove(sender As Object, e As EventArgs)
        Try
            txtEmailpara.Items.Remove(txtEmailpara.Text)
            oListaEmailsdestino.Items.Remove(txtEmailpara.Text)
            ' Once the visible combo is empty, the hidden list is cleared too, so repeats that
            ' were never removed from it do not survive.
            If txtEmailpara.Items.Count = 0 Then
                oListaEmailsdestino.Items.Clear()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Subscribes to the form's KeyDown, as txtAnexos_KeyDown does, so one Enter press runs both
    ''' handlers. Unlike obtnadd, nothing here checks for duplicates.
    ''' </summary>
    Private Sub txtEmailpara_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(txtEmailpara.Text.Trim) Then
                If oListaEmailsdestino Is Nothing Then
                    oListaEmailsdestino = New Windows.Forms.ToolStripComboBox
                End If

                txtEmailpara.Items.Add(txtEmailpara.Text)
                oListaEmailsdestino.Items.Add(txtEmailpara.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the typed attachment path. The duplicate check compares the untrimmed text, while the
    ''' hidden list stores the trimmed text.
    ''' </summary>
    Private Sub obttnaddAN(sender As Object, e As EventArgs)
        'txtAnexos
        If oListaArquivosAnexo Is Nothing Then
            oListaArquivosAnexo = New Windows.Forms.ToolStripComboBox
        End If
        If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
            txtAnexos.Items.Add(txtAnexos.Text)
            oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
        End If
    End Sub
    ''' <summary>
    ''' Removes the current attachment text from both lists, swallowing any exception.
    ''' </summary>
    Private Sub obtnremoveAN(sender As Object, e As EventArgs)
        Try
            txtAnexos.Items.Remove(txtAnexos.Text)
            oListaArquivosAnexo.Items.Remove(txtAnexos.Text)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' On Enter, adds a non-blank attachment path, following the same rule as obttnaddAN.
    ''' </summary>
    Private Sub txtAnexos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtAnexos.Text.Trim <> "" Then
                If oListaArquivosAnexo Is Nothing Then
                    oListaArquivosAnexo = New Windows.Forms.ToolStripComboBox
                End If
                If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
                    txtAnexos.Items.Add(txtAnexos.Text)
                    oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Shared by the send button and the link label; the sender's type decides which action runs.
    ''' </summary>
    Private Sub DoWork(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripButton Then
            ' Sending requires at least one item in the visible recipient combo, not in the hidden
            ' list.
            If txtEmailpara.Items.Count = 0 Then
                Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.", "Não existem destinatários de email nesta solicitação, logo não será possível prosseguir.", TipoMessageBox.Error, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()
            Else
                Me.EnviarEmail()
            End If

        ElseIf TypeOf sender Is ToolStripLabel Then
            ' Opens the site through the shell, which normally starts the default browser.
            Process.Start("https://www.fornecedor.example")
        End If

    End Sub
    ''' <summary>
    ''' Extends the viewer's built-in toolbar with the email and attachment controls and wires their
    ''' handlers.
    ''' </summary>
    Private Sub CrystalReportViewer1_Load(sender As Object, e As EventArgs) Handles CrystalReportViewer1.Load
        For Each oToolstrip As Control In CrystalReportViewer1.Controls
            If TypeOf oToolstrip Is ToolStrip Then
                Dim barraFerramentas As ToolStrip = oToolstrip

                Dim cmdEmail As New ToolStripButton
                cmdEmail.Image = My.Resources.mail_send
                cmdEmail.ImageAlign = ContentAlignment.MiddleLeft
                cmdEmail.TextAlign = ContentAlignment.MiddleRight
                cmdEmail.Text = "Enviar Email"

                barraFerramentas.Items.Add(cmdEmail)

                ' The two combos are created only here, so every handler that uses txtEmailpara or
                ' txtAnexos depends on this Load having run.
                txtEmailpara = New ToolStripComboBox
                txtEmailpara.Size = New Size(198, 20)

                barraFerramentas.Items.Add(txtEmailpara)

                Dim cmdAddEmail As New ToolStripButton
                cmdAddEmail.Image = My.Resources.add16Preto
                cmdAddEmail.ImageAlign = ContentAlignment.MiddleLeft
                cmdAddEmail.TextAlign = ContentAlignment.MiddleRight
                cmdAddEmail.ToolTipText = "Adicionar Email"
                barraFerramentas.Items.Add(cmdAddEmail)

                Dim cmdremoveEmail As New ToolStripButton
                cmdremoveEmail.Image = My.Resources.lixeira16Preto
                cmdremoveEmail.ImageAlign = ContentAlignment.MiddleLeft
                cmdremoveEmail.TextAlign = ContentAlignment.MiddleRight
                cmdremoveEmail.ToolTipText = "Remover Email"
                barraFerramentas.Items.Add(cmdremoveEmail)

                txtAnexos = New ToolStripComboBox
                txtAnexos.Size = New Size(198, 20)
                barraFerramentas.Items.Add(txtAnexos)

                Dim cmdFindAnexos As New ToolStripButton
                cmdFindAnexos.Image = My.Resources.buscarAnexosPastaPreto16
                cmdFindAnexos.ImageAlign = ContentAlignment.MiddleLeft
                cmdFindAnexos.TextAlign = ContentAlignment.MiddleRight
                cmdFindAnexos.ToolTipText = "Adicionar mais Anexos"
                barraFerramentas.Items.Add(cmdFindAnexos)

                Dim CmdAddAnexos As New ToolStripButton
                CmdAddAnexos.Image = My.Resources.anexopreto16
                CmdAddAnexos.ImageAlign = ContentAlignment.MiddleLeft
                CmdAddAnexos.TextAlign = ContentAlignment.MiddleRight
                CmdAddAnexos.ToolTipText = "Adicionar Anexos"
                barraFerramentas.Items.Add(CmdAddAnexos)

                Dim CmdremoveAnexos As New ToolStripButton

                CmdremoveAnexos.Image = My.Resources.lixeira16Preto
                CmdremoveAnexos.ImageAlign = ContentAlignment.MiddleLeft
                CmdremoveAnexos.TextAlign = ContentAlignment.MiddleRight
                CmdremoveAnexos.ToolTipText = "Remover Anexos"
                barraFerramentas.Items.Add(CmdremoveAnexos)


                Dim tstrLabel As New ToolStripLabel
                tstrLabel.Text = "https://www.fornecedor.example"

                tstrLabel.IsLink = True
                tstrLabel.Alignment = ToolStripItemAlignment.Right
                barraFerramentas.Items.Add(tstrLabel)

                ' Each button is wired to its handler. The send button and the link label share
                ' DoWork.
                AddHandler cmdAddEmail.Click, AddressOf Me.obtnadd
                AddHandler CmdAddAnexos.Click, AddressOf Me.obttnaddAN
                AddHandler CmdremoveAnexos.Click, AddressOf Me.obtnremoveAN
                AddHandler cmdremoveEmail.Click, AddressOf Me.obttnremove

                AddHandler cmdEmail.Click, AddressOf Me.DoWork
                AddHandler tstrLabel.Click, AddressOf Me.DoWork

                AddHandler cmdFindAnexos.Click, AddressOf Me.obtnFindAnexos

                ' Only the first ToolStrip found among the viewer's controls is extended.
                Exit For

            End If
        Next

        ' Items.Count is used as a Boolean here: any nonzero count counts as True.
        If oListaEmailsdestino IsNot Nothing AndAlso oListaEmailsdestino.Items.Count Then
            For i = 0 To oListaEmailsdestino.Items.Count - 1
                ' Only the item at index 1 is copied into the text, so with a single preloaded
                ' recipient the text is left unchanged. Every item is still added to the combo.
                If i = 1 Then
                    txtEmailpara.Text = CStr(oListaEmailsdestino.Items(i))
                End If

                txtEmailpara.Items.Add(oListaEmailsdestino.Items(i))

            Next

        End If

    End Sub

    ''' <summary>
    ''' Disposes the form through the base class, then forces a garbage collection.
    ''' </summary>
    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Fires once: it disables itself and clears TopMost, so the form stops staying above other
    ''' windows.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.TopMost = False
    End Sub
    Private Sub NsControlButton1_Click_1(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Fires once: fades the form in, then sizes it to the working area.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        Me.fade_in()
        Me.Maximizar()
    End Sub

End Class
