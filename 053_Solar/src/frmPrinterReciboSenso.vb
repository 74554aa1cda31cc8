''' <summary>
''' Shows or prints one of four report layouts filled from tables of a supplied DataSet, and lets
''' the user email the rendered report as a PDF attachment. The full constructor stores its
''' arguments in fields and then calls GerarRelatorio. Depending on the Visualisar flag, that binds
''' the report chosen by modelorpt to the viewer and either shows the form or sends the report to
''' print. When the viewer loads, its toolbar gains a send button, recipient and attachment combo
''' boxes with add and remove buttons, and a link label, all wired to handlers in this class.
''' Sending reads sender, name and subject defaults from the key/value rows of dtConfigGeral,
''' exports the current report to a temp PDF and hands recipients, attachments and settings to the
''' email component. A one-shot timer started on Load fades the form in and sizes it to the screen's
''' working area.
''' </summary>
Public Class frmPrinterReciboSenso
    ''' <summary>
    ''' Report objects are created fresh by Visualizar or Imprimir for the current modelorpt.
    ''' EnviarEmail later exports whichever one matches modelorpt, so a send before either has run
    ''' finds the field Nothing and ends in its error dialog.
    ''' </summary>
    Private rptar1 As rptRecSenso
    Private rptar2 As rptLancamento1
    Private rptar3 As rptLancamento2
    Private rptAldeoes As rptAldeoes
    ''' <summary>
    ''' Reused for every message dialog in the class; each use replaces it with a new
    ''' MetroMessageBox before ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Holds the input box of each obtbtnTrocar prompt; the typed reply is read back from its Text
    ''' after ShowDialog returns.
    ''' </summary>
    Dim frmModalGlobalImput As New Form
    Dim arquivoTemp As String
#Region "Barra de Título"
    ''' <summary>
    ''' Drag state shared by all three pairs of mouse handlers below; mousex and mousey hold the
    ''' cursor's offset from the form's top-left corner, taken at mouse down.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' Moves only between a MouseDown, which sets drag, and the MouseUp that clears it.
        If drag Then
            ' Keeps the captured offset constant: with Left at 100 and the cursor at 250 on press,
            ' mousex is 150, so moving the cursor to 400 sets Left to 250.
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' The offset is recorded once per press, so the form keeps the same position relative to
        ' the cursor for the whole drag.
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseDown
        ' Same offset capture as the picture box handler, so dragging from the title label behaves
        ' the same way.
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        ' Same offset capture again, for presses on the menu bar panel.
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub
#End Region
    ''' <summary>
    ''' Designer path: it leaves usuario and the report settings unset, so the caller must set
    ''' usuario before the form loads, because Load reads it outside any Try.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Fields must be filled before InitializeComponent and GerarRelatorio run, because report
    ''' binding reads ds and modelorpt, and Load reads usuario, DadosEmpresaLogada and the label
    ''' values.
    ''' </summary>
    Sub New(ByVal _pathApp As String, ByVal _usuario As Loguin.Entidades.Key_Usuario, ByVal _DadosEmpresaLogada As Key.Entidades.Key_Empresa, ByVal LinhaConexao As String, ByVal _lblRotuloValue1 As String, ByVal _lblRotuloValue2 As String, ByVal _rotuloRelatorio As String, ByVal _Visualisar As Boolean, ByVal _referenteA As String, Optional ByVal _oListaEmailsdestino As System.Windows.Forms.ToolStripComboBox = Nothing, Optional ByVal _dtConfigGeral As DataTable = Nothing, Optional ByVal _ds As DataSet = Nothing, Optional ByVal modeloReport As Byte = 0)
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Visualisar = _Visualisar
        referenteA = _referenteA
        ' Replaces the empty DataSet created by the field initializer; when _ds is omitted it
        ' becomes Nothing, and the binding then throws inside GerarRelatorio's handler.
        ds = _ds
        modelorpt = modeloReport
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        ' Both fields start as the same combo box object. The viewer's Load handler gives
        ' txtEmailpara its own new combo box and copies these addresses into it, so from then on
        ' the two lists are separate.
        oListaEmailsdestino = _oListaEmailsdestino
        txtEmailpara = _oListaEmailsdestino
        dtConfigGeral = _dtConfigGeral
        InitializeComponent()
        ' Runs from the constructor. With Visualisar the form is shown before the caller's New
        ' returns; without it, the report goes to PrintReport and this form is not shown.
        GerarRelatorio()

    End Sub
    Dim ds As New DataSet
    Dim referenteA As String
    Dim Visualisar As Boolean
    Dim lblRotuloValue1 As String
    Dim lblRotuloValue2 As String
    Dim rotuloRelatorio As String
    ''' <summary>
    ''' Selects the layout: 0 rptRecSenso, 1 rptLancamento1, 2 rptLancamento2, 3 rptAldeoes. Any
    ''' other value binds nothing to the viewer and exports nothing on send.
    ''' </summary>
    Public modelorpt As Byte
    Sub GerarRelatorio()
        ' Any exception from binding or printing, such as a missing table or ds being Nothing, is
        ' shown in an error dialog instead of leaving the constructor, so the form object is still
        ' created.
        Try
            If Visualisar Then
                Visualizar()
            Else
                Imprimir()
            End If
        Catch ex As Exception
            frmModalGlobal = New Core.MetroMessageBox("Erro Inesperado", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    Public Sub EnviarEmail()

        ''formata e prepara o email para enviar
        Dim blnFoiEnviado As Boolean = False
        ' blnFoiEnviado stays False unless CriarEmailUnidanfe returns True, so the success dialog
        ' in Finally appears only after a completed call and never after an exception.
        Try

            Dim emailRemetentedeFiscal As String = ""
            Dim DataView As New DataView
            Dim RowFilter As String
            ' All settings come from dtConfigGeral rows matched by CHAVE. One DataView is reused
            ' by changing its RowFilter, and the Dados column of the first match is read. A key
            ' with no row leaves its variable as the empty string.
            DataView = New DataView(dtConfigGeral)
            RowFilter = "CHAVE = 49" ''''email fiscal
            DataView.RowFilter = RowFilter
            If DataView.Count > 0 Then
                emailRemetentedeFiscal = DataView(0).Row("Dados").ToString
            End If

            Dim usaEmailFiscal As String = ""
            RowFilter = "CHAVE = 50"
            DataView.RowFilter = RowFilter
            If DataView.Count > 0 Then
                usaEmailFiscal = DataView(0).Row("Dados").ToString
            End If
            ''verifica se o email fiscal deve ser usado como remetente
            If usaEmailFiscal.Trim = "" Then
                emailRemetentedeFiscal = ""
            End If

            ''1. verifica o remente
            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = emailRemetentedeFiscal.Trim
            End If

            ''2. se não achar nenhum email,
            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = "arquivos@remetente.example"
            End If

            Dim EmailMensagemPadrão As String = ""
            RowFilter = "CHAVE = 54"
            DataView.RowFilter = RowFilter
            If DataView.Count > 0 Then
                EmailMensagemPadrão = DataView(0).Row("Dados").ToString
            End If

            ' A new email component is built on every send and receives the company, the
            ' executavelUninfe path set by the caller, and the sender fields set below.
            emailUD = New EmailUnidanfe.BLL.emailExt
            emailUD.DadosEmpresaLogada = Me.DadosEmpresaLogada

            emailUD.executavelUninfe = executavelUninfe


            emailUD.EmailRemetente = txtRemetente.Text

            ''3. pegando no fim dos tempos
            ''primeiro verifica na tela, depois verifica no GC
            If txtNomeRemetente.Text.Trim = "" Then
                ' The text of config row 54 serves as the sender name whenever no name was
                ' entered.
                emailUD.NomeRemetente = EmailMensagemPadrão
            Else
                emailUD.NomeRemetente = txtNomeRemetente.Text.Trim
            End If

            ' The list passed is oListaEmailsdestino, not the visible txtEmailpara box; the add
            ' and remove handlers keep the two in step.
            emailUD.Destinatarios = oListaEmailsdestino

            ''3. pegando no fim dos tempos
            ''primeiro verifica na tela, depois verifica no GC
            If txtAssunto.Text.Trim = "" Then
                ' The default subject is a fixed prefix, plus rotuloRelatorio as processed by
                ' PreparaStringNFe with flags True and False, plus .pdf. The attachment name below
                ' uses flags True and True, so the two names can differ.
                emailUD.Assunto = "Email do Documento : " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(rotuloRelatorio, True, False) & ".pdf"
            Else
                emailUD.Assunto = txtAssunto.Text.Trim
            End If
            If txtMensagem.Text.Trim <> "" Then
                txtMensagem.Text.Trim()
            End If

            ''Se não houver anexos no listview então coloca o documento como anexo
            Dim DescricaoArquivo As String = System.IO.Path.GetTempPath & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(rotuloRelatorio, True, True) & ".pdf"
            If oListaArquivosAnexo Is Nothing Then
                oListaArquivosAnexo = New ToolStripComboBox
            End If
            'anexo
            If oListaArquivosAnexo.Items.Count = 0 Then
                If System.IO.File.Exists(DescricaoArquivo) Then
                    System.IO.File.Delete(DescricaoArquivo)
                End If
                Select Case modelorpt
                    Case 0
                        Me.rptar1.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, DescricaoArquivo)
                    Case 1
                        Me.rptar2.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, DescricaoArquivo)
                    Case 2
                        Me.rptar3.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, DescricaoArquivo)
                    Case 3
                        Me.rptAldeoes.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, DescricaoArquivo)
                End Select
                oListaArquivosAnexo.Items.Add(DescricaoArquivo)
            Else
                ' When other attachments are listed, the report is exported and added only if its
                ' path is not already there. A path listed by an earlier send is attached as the
                ' file already on disk.
                If Not oListaArquivosAnexo.Items.Contains(DescricaoArquivo) Then
                    oListaArquivosAnexo.Items.Add(DescricaoArquivo)
                    Select Case modelorpt
                        Case 0
                            Me.rptar1.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, DescricaoArquivo)
                        Case 1
                            Me.rptar2.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, DescricaoArquivo)
                        Case 2
                            Me.rptar3.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, DescricaoArquivo)
                        Case 3
                            Me.rptAldeoes.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, DescricaoArquivo)
                    End Select

                End If
            End If
            ' The attachment list is set on the component and also passed to CriarEmailUnidanfe
            ' with the config table and recipients. The Boolean it returns decides whether the
            ' success dialog appears.
            emailUD.Anexo = oListaArquivosAnexo
            blnFoiEnviado = emailUD.CriarEmailUnidanfe(dtConfigGeral, oListaArquivosAnexo, oListaEmailsdestino, "Inventário de Estoque .", rotuloRelatorio & ".pdf", ".pdf", False, True)
        Catch ex As Exception
            frmModalGlobal = New Core.MetroMessageBox("Erro ao processar o email.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If blnFoiEnviado Then
                frmModalGlobal = New Core.MetroMessageBox("Tudo parece estar OK.", "Seu email parece ter sido enviado com Sucesso.", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0, with a repaint and a 2 ms pause at each. The loop
    ''' stops once i reaches 1.5, which exceeds 1.1, so the last step applied is fully opaque. It
    ''' runs on the UI thread and blocks it meanwhile.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i += 0.5
        Loop Until i > 1.1
    End Sub

    ''' <summary>
    ''' Centres on the primary screen's full bounds, not its working area. With a 1920x1080 screen
    ''' and an 800x601 form, Top is (1080-601)/2 = 239.5, which the Integer conversion rounds to the
    ''' even 240; Left is 560.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = ((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
        Me.Left = ((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
    End Sub

    ''' <summary>
    ''' Fills the working area of the screen that contains the form's top-left corner, then moves
    ''' the form to point (0,0).
    ''' </summary>
    Private Sub Maximizar()

        With System.Windows.Forms.Screen.FromPoint(Me.Location)
            Me.Size = .WorkingArea.Size
            Me.Location = System.Drawing.Point.Empty
        End With
    End Sub
    ''' <summary>
    ''' Each call builds a new report instance, loads it, binds its tables from ds by name and
    ''' assigns it to the viewer. Table names in ds must match the report's: layout 3 needs only
    ''' dtAldeoes, while layout 0 needs dtCabecalho and dtReciboSenso.
    ''' </summary>
    Private Sub Visualizar()
        Select Case modelorpt
            Case 0
                rptar1 = New rptRecSenso
                rptar1.Load()
                rptar1.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rptar1.Database.Tables("dtReciboSenso").SetDataSource(ds.Tables("dtReciboSenso"))
                CrystalReportViewer1.ReportSource = rptar1
            Case 1
                rptar2 = New rptLancamento1
                rptar2.Load()
                rptar2.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rptar2.Database.Tables("dtDadosImpressao").SetDataSource(ds.Tables("dtDadosImpressao"))
                CrystalReportViewer1.ReportSource = rptar2
            Case 2
                rptar3 = New rptLancamento2
                rptar3.Load()
                rptar3.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rptar3.Database.Tables("dtDadosImpressao").SetDataSource(ds.Tables("dtDadosImpressao"))
                CrystalReportViewer1.ReportSource = rptar3
            Case 3
                rptAldeoes = New rptAldeoes
                rptAldeoes.Load()
                rptAldeoes.Database.Tables("dtAldeoes").SetDataSource(ds.Tables("dtAldeoes"))
                CrystalReportViewer1.ReportSource = rptAldeoes
        End Select

        CrystalReportViewer1.Refresh()
        ' Show is non-modal, so the caller continues once the constructor returns while the form
        ' stays open.
        Show()
    End Sub
    ''' <summary>
    ''' Same binding as Visualizar, but the form is not shown; the viewer's PrintReport runs right
    ''' after Refresh.
    ''' </summary>
    Private Sub Imprimir()
        Select Case modelorpt
            Case 0
                rptar1 = New rptRecSenso
                rptar1.Load()
                rptar1.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rptar1.Database.Tables("dtReciboSenso").SetDataSource(ds.Tables("dtReciboSenso"))
                CrystalReportViewer1.ReportSource = rptar1
            Case 1
                rptar2 = New rptLancamento1
                rptar2.Load()
                rptar2.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rptar2.Database.Tables("dtDadosImpressao").SetDataSource(ds.Tables("dtDadosImpressao"))
                CrystalReportViewer1.ReportSource = rptar2
            Case 2
                rptar3 = New rptLancamento2
                rptar3.Load()
                rptar3.Database.Tables("dtCabecalho").SetDataSource(ds.Tables("dtCabecalho"))
                rptar3.Database.Tables("dtDadosImpressao").SetDataSource(ds.Tables("dtDadosImpressao"))
                CrystalReportViewer1.ReportSource = rptar3
            Case 3
                rptAldeoes = New rptAldeoes
                rptAldeoes.Load()
                rptAldeoes.Database.Tables("dtAldeoes").SetDataSource(ds.Tables("dtAldeoes"))
                CrystalReportViewer1.ReportSource = rptAldeoes
        End Select

        CrystalReportViewer1.Refresh()

        CrystalReportViewer1.PrintReport()
    End Sub
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    Private Sub frmPrinterAR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The property is Shared, so this turns off the cross-thread check for every control in
        ' the process, not just this form.
        Control.CheckForIllegalCrossThreadCalls = False

        ' Appends to the label's designer text; it throws if usuario was never set.
        lblUsuario.Text &= usuario.NUsuario.ToString

        Try
            Dim _versao As System.Version = My.Application.Info.Version
            ' Shows the executing assembly's version plus the company's CGC and Fant. If
            ' DadosEmpresaLogada is Nothing, the Catch writes the version alone.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        lblRotulo.Text = lblRotuloValue1 & "  " & lblRotuloValue2
        ' Starts the timer whose single tick fades in and maximizes the form after Load returns.
        tm1.Enabled = True
    End Sub
    Public executavelUninfe As String
    ''''''''''''''''''complemento do email
    Public _pathApp As String
    Public LinhaConexao As String
    ''' <summary>
    ''' Replaced with a new instance on every EnviarEmail call.
    ''' </summary>
    Dim emailUD As EmailUnidanfe.BLL.emailExt

    ''' <summary>
    ''' The recipient list actually handed to the email component, kept apart from txtEmailpara,
    ''' which is the on-screen editor.
    ''' </summary>
    Dim oListaEmailsdestino As New ToolStripComboBox

    ''' <summary>
    ''' Attachment paths handed to the email component; EnviarEmail adds the exported report to this
    ''' list.
    ''' </summary>
    Dim oListaArquivosAnexo As New ToolStripComboBox
    Dim txtAnexos As New ToolStripComboBox
    Dim txtEmailpara As New ToolStripComboBox

    ''' <summary>
    ''' These text boxes are not placed on a toolbar in this class. They are filled by
    ''' obtbtnTrocar's prompts and read by EnviarEmail, where blank values fall back to config rows.
    ''' </summary>
    Dim txtRemetente As New ToolStripTextBox
    Dim txtAssunto As New ToolStripTextBox
    Dim txtNomeRemetente As New ToolStripTextBox
    Dim txtMensagem As New ToolStripTextBox


    ''' <summary>
    ''' Prompts in turn for sender address, sender name, subject and message. A blank answer keeps
    ''' any existing value or takes a config default: the name from row 54, the subject from row 55
    ''' and the message from row 56.
    ''' </summary>
    Private Sub obtbtnTrocar(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim DataView As New DataView
        Dim RowFilter As String


        DataView = New DataView(dtConfigGeral)
        RowFilter = "CHAVE = 54" ''''email 
        DataView.RowFilter = RowFilter
        Dim EmailMensagemPadrão As String
        If DataView.Count > 0 Then
            EmailMensagemPadrão = DataView(0).Row("Dados").ToString
        End If

        RowFilter = "CHAVE = 55" ''''nome email 
        DataView.RowFilter = RowFilter
        Dim NomePadraoemail As String
        If DataView.Count > 0 Then
            NomePadraoemail = DataView(0).Row("Dados").ToString
        End If

        RowFilter = "CHAVE = 56" ''''assunto email 
        DataView.RowFilter = RowFilter
        Dim AssuntoPadraoemail As String
        If DataView.Count > 0 Then
            AssuntoPadraoemail = DataView(0).Row("Dados").ToString
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''' pede o remetente
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        frmModalGlobalImput = New Core.MetroImputBox("Informe o Email do ", " REMETENTE.", "", "")
        frmModalGlobalImput.ShowDialog()

        ''verifica se foi informado um email
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtRemetente.Text = frmModalGlobalImput.Text.Trim
            If Not Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(txtRemetente.Text.ToString.Trim) Then
                frmModalGlobal = New Core.MetroMessageBox("Dados incorretos !!!.", "Este não é um email Válido.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''' pede o nome
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        frmModalGlobalImput = New Core.MetroImputBox("Informe o NOME de ", " QUEM ESTÁ ENVIANDO.", "", "")
        frmModalGlobalImput.ShowDialog()

        ''verifica se foi informado um nome, senão ele pega o valor padrão
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtNomeRemetente.Text = frmModalGlobalImput.Text.Trim
        Else
            ''verifica no valor padrão
            If txtNomeRemetente.Text.Trim = "" Then
                frmModalGlobal = New Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo SEU NOME." & vbCrLf & "O sistema atribuirá o nome : " & EmailMensagemPadrão, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtNomeRemetente.Text = EmailMensagemPadrão
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''' pede o assunto do email
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        frmModalGlobalImput = New Core.MetroImputBox("Informe o ASSUNTO do ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()

        ''verifica se foi informado um assunto, senão ele pega o valor padrão
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtAssunto.Text = frmModalGlobalImput.Text.Trim
        Else
            ''verifica no valor padrão
            If txtAssunto.Text.Trim = "" Then
                frmModalGlobal = New Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UM ASSUNTO." & vbCrLf & "O sistema atribuirá o valor : " & NomePadraoemail, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtAssunto.Text = NomePadraoemail
            End If
        End If


        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''' pede a mensagem que o email conterá
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        frmModalGlobalImput = New Core.MetroImputBox("Diga do que se trata este ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()

        ''verifica se foi informada uma mensagem, senão ele pega o valor padrão
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtMensagem.Text = frmModalGlobalImput.Text.Trim
        Else
            ''verifica no valor padrão
            If txtMensagem.Text.Trim = "" Then
                frmModalGlobal = New Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UMA MENSAGEM para quem vai receber o email." & vbCrLf & "O sistema atribuirá o valor : " & AssuntoPadraoemail, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtMensagem.Text = AssuntoPadraoemail
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the typed address only when ValidaEmail accepts it. The visible combo gets it every
    ''' time, while oListaEmailsdestino skips an address it already holds.
    ''' </summary>
    Private Sub obtnadd(ByVal sender As Object, ByVal e As EventArgs)
        '''''adicionar email
        If oListaEmailsdestino Is Nothing Then
            oListaEmailsdestino = New ToolStripComboBox
        End If

        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(txtEmailpara.Text.Trim) Then
            txtEmailpara.Items.Add(txtEmailpara.Text)
            If Not oListaEmailsdestino.Items.Contains(txtEmailpara.Text.Trim) Then
                oListaEmailsdestino.Items.Add(txtEmailpara.Text.Trim)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A chosen file is added once; a path already in oListaArquivosAnexo is not added to either
    ''' list again. Cancel leaves both lists unchanged.
    ''' </summary>
    Private Sub obtnFindAnexos(ByVal sender As Object, ByVal e As EventArgs)
        Dim openFileDialog1 As New OpenFileDialog
        ''exibir caixa de dialogo
        openFileDialog1.Title = "Selecione qualquer documento."
        If openFileDialog1.ShowDialog() <> DialogResult.Cancel Then
            ''pegar o caminho e o nome do arquivo selecionado
            txtAnexos.Text = openFileDialog1.FileName
            If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
                ''adicionar na barra de ferramentas
                oListaArquivosAnexo.Items.Add(txtAnexos.Text)
                txtAnexos.Items.Add(openFileDialog1.FileName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes the address shown in the recipient box from both lists. When the visible list is
    ''' then empty, the send list is cleared too, so the two cannot disagree. Exceptions are
    ''' ignored.
    ''' </summary>
    Private Sub obttnremove(ByVal sender As Object, ByVal e As EventArgs)
        Try
            txtEmailpara.Items.Remove(txtEmailpara.Text)
            oListaEmailsdestino.Items.Remove(txtEmailpara.Text)
            If txtEmailpara.Items.Count = 0 Then
                oListaEmailsdestino.Items.Clear()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Bound to the form's KeyDown, not to the combo box. txtAnexos_KeyDown handles the same event,
    ''' so one Enter press runs both and can add a recipient and an attachment together.
    ''' </summary>
    Private Sub txtEmailpara_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(txtEmailpara.Text.Trim) Then
                If oListaEmailsdestino Is Nothing Then
                    oListaEmailsdestino = New ToolStripComboBox
                End If
                txtEmailpara.Items.Add(txtEmailpara.Text)
                oListaEmailsdestino.Items.Add(txtEmailpara.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the typed attachment path to both lists when the send list does not already contain it;
    ''' the stored entry is trimmed.
    ''' </summary>
    Private Sub obttnaddAN(ByVal sender As Object, ByVal e As EventArgs)
        ''adicionar anexos
        If oListaArquivosAnexo Is Nothing Then
            oListaArquivosAnexo = New ToolStripComboBox
        End If
        If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
            txtAnexos.Items.Add(txtAnexos.Text)
            oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
        End If
    End Sub
    ''' <summary>
    ''' Removes the path shown in the attachment box from both lists; errors are ignored.
    ''' </summary>
    Private Sub obtnremoveAN(ByVal sender As Object, ByVal e As EventArgs)
        '''remover anexo
        Try
            txtAnexos.Items.Remove(txtAnexos.Text)
            oListaArquivosAnexo.Items.Remove(txtAnexos.Text)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtAnexos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Blank text is ignored, so Enter with an empty attachment box adds nothing.
            If txtAnexos.Text.Trim <> "" Then
                If oListaArquivosAnexo Is Nothing Then
                    oListaArquivosAnexo = New ToolStripComboBox
                End If
                If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
                    txtAnexos.Items.Add(txtAnexos.Text)
                    oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Shared click handler for the send button and the link label, told apart by the sender's
    ''' type. Sending requires at least one entry in the visible recipient box; otherwise a warning
    ''' is shown and nothing is exported.
    ''' </summary>
    Private Sub DoWork(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is ToolStripButton Then
            If txtEmailpara.Items.Count = 0 Then
                frmModalGlobal = New Core.MetroMessageBox("Temos um problema.", "Não existem destinatários de email nesta solicitação, logo não será possível prosseguir.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
            EnviarEmail()
        ElseIf TypeOf (sender) Is ToolStripLabel Then
            ' Opens the link with the system's default handler for the URL.
            System.Diagnostics.Process.Start("https://www.fornecedor.example")
        End If
    End Sub

    ''' <summary>
    ''' Extends the first ToolStrip found among the viewer's child controls with the email controls
    ''' and wires their Click events. Exit For stops a second ToolStrip from getting copies. The
    ''' recipient and attachment boxes are replaced here, so any items they held before are dropped.
    ''' </summary>
    Private Sub CrystalReportViewer1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load


        For Each ctr As Control In CrystalReportViewer1.Controls
            If TypeOf (ctr) Is ToolStrip Then
                Dim ts As ToolStrip = CType(ctr, ToolStrip)

                Dim btnObtDadosEmitirNotaFiscalSelecionadas As New ToolStripButton
                btnObtDadosEmitirNotaFiscalSelecionadas.Image = My.Resources.mail_send
                btnObtDadosEmitirNotaFiscalSelecionadas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                btnObtDadosEmitirNotaFiscalSelecionadas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                btnObtDadosEmitirNotaFiscalSelecionadas.Text = "Enviar Email"
                ts.Items.Add(btnObtDadosEmitirNotaFiscalSelecionadas)

                '''
                '''
                '''   EMAIL
                ''' 
                txtEmailpara = New ToolStripComboBox
                txtEmailpara.Size = New Size(198, 20)
                ts.Items.Add(txtEmailpara)

                Dim btnadd As New ToolStripButton
                btnadd.Image = My.Resources.add16Preto
                btnadd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                btnadd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                btnadd.ToolTipText = "Adicionar Email"
                ts.Items.Add(btnadd)

                Dim btnremove As New ToolStripButton
                btnremove.Image = My.Resources.lixeira16Preto
                btnremove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                btnremove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                btnremove.ToolTipText = "Remover Email"
                ts.Items.Add(btnremove)

                txtAnexos = New ToolStripComboBox
                txtAnexos.Size = New Size(198, 20)
                ts.Items.Add(txtAnexos)

                Dim btnFindAnexos As New ToolStripButton
                btnFindAnexos.Image = My.Resources.buscarAnexosPastaPreto16
                btnFindAnexos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                btnFindAnexos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                btnFindAnexos.ToolTipText = "Adicionar mais Anexos"
                ts.Items.Add(btnFindAnexos)

                Dim btnaddAN As New ToolStripButton
                btnaddAN.Image = My.Resources.anexopreto16
                btnaddAN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                btnaddAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                btnaddAN.ToolTipText = "Adicionar Anexos"
                ts.Items.Add(btnaddAN)

                Dim btnremoveAN As New ToolStripButton
                btnremoveAN.Image = My.Resources.lixeira16Preto
                btnremoveAN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                btnremoveAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                btnremoveAN.ToolTipText = "Remover Anexos"
                ts.Items.Add(btnremoveAN)

                Dim LabelCopy As New ToolStripLabel
                LabelCopy.Text = "https://www.fornecedor.example"
                LabelCopy.IsLink = True
                LabelCopy.Alignment = ToolStripItemAlignment.Right
                ts.Items.Add(LabelCopy)


                AddHandler btnadd.Click, AddressOf obtnadd
                AddHandler btnaddAN.Click, AddressOf obttnaddAN
                AddHandler btnremoveAN.Click, AddressOf obtnremoveAN
                AddHandler btnremove.Click, AddressOf obttnremove
                ' The send button and the link both go to DoWork, which tells them apart by their
                ' type.
                AddHandler btnObtDadosEmitirNotaFiscalSelecionadas.Click, AddressOf DoWork
                AddHandler LabelCopy.Click, AddressOf DoWork
                AddHandler btnFindAnexos.Click, AddressOf obtnFindAnexos
                Exit For
            End If
        Next

        ' Copies the addresses passed to the constructor into the new visible box, so DoWork's
        ' non-empty check passes when the caller supplied recipients.
        If Not oListaEmailsdestino Is Nothing Then
            If oListaEmailsdestino.Items.Count <> 0 Then
                For i As Integer = 0 To oListaEmailsdestino.Items.Count - 1
                    If i = 1 Then
                        txtEmailpara.Text = oListaEmailsdestino.Items.Item(i)
                    End If
                    txtEmailpara.Items.Add(oListaEmailsdestino.Items.Item(i))
                Next i
            End If
        End If

    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Dispose()
        GC.Collect()
    End Sub

    Private Sub NsControlButton1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        ' Close runs the normal form closing sequence rather than disposing directly.
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' Disabling the timer first makes this body run once, after Load, so the fade and resize
    ''' happen a single time on a created form.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        Me.fade_in()
        Me.Maximizar()
    End Sub
End Class
