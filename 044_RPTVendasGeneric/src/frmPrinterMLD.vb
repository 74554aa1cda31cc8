' Shows or prints a profit-margin Crystal report (rptML1D) for the logged-in company and lets the
' user e-mail it as a PDF. The parameterized constructor stores the company, user, labels, dates
' and data tables, then calls GerarRelatorio. GerarRelatorio copies them into typed DsML tables
' inside a fresh DataSet and passes control to Visualizar or Imprimir, which bind those tables to
' the report. When the viewer loads, recipient and attachment controls are added to its toolbar,
' and DoWork routes the send button to EnviarEmail, which exports crFicha to a temp PDF and hands
' both lists to emailExt. The borderless form is moved by dragging its title controls, and after a
' one-shot timer it fades in and fills the working area.
Imports System.IO
Imports System.Drawing.Imaging
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports EmailUnidanfe.BLL
Imports System.Threading
Imports Loguin.Entidades
Imports Key.Entidades
Imports Solar.Core

Public Class frmPrinterMLD
    ''' <summary>
    ''' Report instance created by Visualizar or Imprimir; EnviarEmail exports it, so it must be set
    ''' before any send.
    ''' </summary>
    Dim crFicha As rptML1D
    ''' <summary>
    ''' Reused for every message box: each use replaces it with a new MetroMessageBox and then calls
    ''' ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Reused for every input prompt in obtbtnTrocar; its Text is read after the dialog closes.
    ''' </summary>
    Dim frmModalGlobalImput As New Form
    ''' <summary>
    ''' Rebuilt by each GerarRelatorio call; Visualizar and Imprimir look up its tables by name.
    ''' </summary>
    Dim ds As New DataSet

    Dim arquivoTemp As String ' Parte Parametrizada por outros arquivos Externos '
    Dim _path As String       ' Parte Parametrizada por outros arquivos Externos '
    Dim emailUD As emailExt
    ''' <summary>
    ''' Recipient and attachment lists passed to emailExt. The visible txtEmailpara and txtAnexos
    ''' combos mirror them, and several handlers recreate them if they are Nothing.
    ''' </summary>
    Dim oListaEmailsdestino As New ToolStripComboBox
    Dim oListaArquivosAnexo As New ToolStripComboBox

    ''' <summary>
    ''' CrystalReportViewer1_Load replaces txtAnexos and txtEmailpara with the combos it adds to the
    ''' viewer toolbar. The four text boxes below are not added to any toolbar; their Text is only
    ''' set in code by obtbtnTrocar and EnviarEmail.
    ''' </summary>
    Dim txtAnexos As New ToolStripComboBox
    Dim txtEmailpara As New ToolStripComboBox
    Dim txtRemetente As New ToolStripTextBox
    Dim txtAssunto As New ToolStripTextBox
    Dim txtNomeRemetente As New ToolStripTextBox
    Dim txtMensagem As New ToolStripTextBox

    Dim referenteA As String
    Dim Visualisar As Boolean
    Dim lblRotuloValue1 As String
    Dim lblRotuloValue2 As String
    Dim rotuloRelatorio As String
    ''' <summary>
    ''' Short-date strings built in the constructor; GerarRelatorio parses and formats them again.
    ''' </summary>
    Dim dini As String
    Dim dtFim As String
    Dim agrupar As Boolean
    Dim Vendedor As String
    ''''' EMPRESA ATIVA '''''
    Dim DadosEmpresaLogada As Key_Empresa
    Dim usuario As Key_Usuario
    Dim dtConfigGeral As New DataTable

    ''' <summary>
    ''' Typed DsML tables that receive the report data. Their table names are what Visualizar and
    ''' Imprimir use to find them in ds, so those names must match the report's table names.
    ''' </summary>
    Dim m_dtEmpresa As New DsML.dtEmpresaDataTable
    Dim m_dtDetalhado As New DsML.dtDetalhadoDataTable
    Dim m_dtAgrupado As New DsML.dtAgrupadoDataTable
    Dim m_dtGrafico As New DsML.dtGraficoDataTable
    Dim dtParametros As New DsML.dtParametrosDataTable

    ''' <summary>
    ''' Untyped tables passed to the constructor; GerarRelatorio merges them into the typed tables
    ''' above.
    ''' </summary>
    Dim dtAgrupado As New DataTable
    Dim dtDetalhado As New DataTable
    Dim dtGrafico As New DataTable

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public executavelUninfe As String
    ''' <summary>
    ''' Stores every input and then builds the report at once. The report is therefore shown or
    ''' printed during construction, and the caller does not need to call GerarRelatorio.
    ''' </summary>
    Public Sub New(ByVal _pathApp As String, ByVal _usuario As Key_Usuario, ByVal _DadosEmpresaLogada As Key_Empresa, ByVal LinhaConexao As String, ByVal _lblRotuloValue1 As String, ByVal _lblRotuloValue2 As String, ByVal _rotuloRelatorio As String, ByVal _Visualisar As Boolean, ByVal _referenteA As String, Optional ByVal _dtDadosRelatorio As DataTable = Nothing, Optional ByVal _dtConfigGeral As DataTable = Nothing, Optional ByVal _dtIni As String = "", Optional ByVal _dtFim As String = "", Optional ByVal _Vendedor As String = "", Optional ByVal _dtDetalhado As DataTable = Nothing, Optional ByVal _dtGrafico As DataTable = Nothing, Optional ByVal _agrupar As Boolean = False)
        _path = _pathApp
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Visualisar = _Visualisar
        referenteA = _referenteA
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        ''''''''''''''''''' DADOS DO RELATIORIO ''''''''''''''''''''''''
        dtAgrupado = _dtDadosRelatorio
        dtDetalhado = _dtDetalhado
        dtGrafico = _dtGrafico
        dtConfigGeral = _dtConfigGeral
        ' CDate parses with the current culture, and FormatDateTime keeps only the short date, so
        ' any time part is dropped.
        dini = FormatDateTime(CDate(_dtIni), DateFormat.ShortDate)
        dtFim = FormatDateTime(CDate(_dtFim), DateFormat.ShortDate)
        agrupar = _agrupar
        Vendedor = _Vendedor
        InitializeComponent()
        GerarRelatorio()
    End Sub
    ''' <summary>
    ''' Designer constructor: no report fields are set, and no report is generated.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Drag state shared by the picture box, title label and menu bar handlers, so a drag that
    ''' starts on one control keeps working while the cursor is over another.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Uses the screen cursor position rather than e.Location, so the stored offset stays valid
    ''' while the form moves under the pointer.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner. For example, a cursor X of 500
    ''' with a form Left of 300 gives mousex 200, and MouseMove then keeps that 200-pixel gap while
    ''' dragging.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Same drag logic as the picture box, applied to the title label.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Same drag logic, applied to the SolarBarraMenu bar.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Builds ds from the company data, the period parameters and the grouped and detailed rows,
    ''' then shows or prints the report. Any exception is swallowed, so a failure leaves the viewer
    ''' without a report and shows no message.
    ''' </summary>
    Public Sub GerarRelatorio()
        Try
            ds = New DataSet

            Dim dr As DataRow = m_dtEmpresa.NewRow

            dr.Item("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            dr.Item("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            dr.Item("End") = DadosEmpresaLogada.End.ToString.Trim
            dr.Item("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            dr.Item("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            dr.Item("UF") = DadosEmpresaLogada.UF.ToString.Trim
            ' FormataCEP receives the trimmed postal code; the other company fields are stored
            ' trimmed but unformatted.
            dr.Item("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            dr.Item("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            dr.Item("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The CGC value is first normalized by PreparaStringNFe and then checked as a CNPJ. If
            ' it fails that check, the raw trimmed value is formatted as a CPF instead.
            If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) Then
                dr.Item("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                dr.Item("CGC") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If

            dr.Item("IE") = DadosEmpresaLogada.IE.ToString.Trim
            m_dtEmpresa.Rows.Add(dr)
            ' AcceptChanges marks the new row as unchanged before the table joins the DataSet.
            m_dtEmpresa.AcceptChanges()

            ds.Tables.Add(m_dtEmpresa)
            ds.AcceptChanges()

            ' A single parameter row that carries the period, the grouping flag and the Vendedor
            ' value for the report.
            dr = dtParametros.NewRow
            dr.Item("dtIni") = FormatDateTime(CDate(dini), DateFormat.ShortDate)
            dr.Item("dtfim") = FormatDateTime(CDate(dtFim), DateFormat.ShortDate)
            dr.Item("agrupar") = agrupar
            dr.Item("Vendedor") = Vendedor

            dtParametros.Rows.Add(dr)
            dtParametros.AcceptChanges()

            ds.Tables.Add(dtParametros)
            ds.AcceptChanges()

            ' Merge copies the rows of the untyped table into the typed one, matching columns by
            ' name, so the report sees the DsML schema.
            m_dtAgrupado.Merge(dtAgrupado)
            m_dtAgrupado.AcceptChanges()

            ds.Tables.Add(m_dtAgrupado)
            ds.AcceptChanges()

            m_dtDetalhado.Merge(dtDetalhado)
            m_dtDetalhado.AcceptChanges()

            ds.Tables.Add(m_dtDetalhado)
            ds.AcceptChanges()

            ' Visualisar picks the path: show the form with the report, or send it straight to the
            ' printer.
            If Visualisar = True Then
                Visualizar()
            Else
                Imprimir()
            End If

        Catch ex As Exception

        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Collects sender, name, subject and message with fallbacks from the config rows, makes sure
    ''' the report PDF is in the attachment list, and hands everything to
    ''' emailExt.CriarEmailUnidanfe. It reports the result in a message box.
    ''' </summary>
    Public Sub EnviarEmail()
        ' Env email --------------------------------------------------------------------------------
        Dim bOk = False
        Try
            Dim ConfigRemetenteEmail As String = ""
            Dim Filtro As String
            Dim dv As New DataView
            dv = New DataView(dtConfigGeral)
            ' Config rows are looked up by their CHAVE value: key 49 gives the sender address, key
            ' 50 must be non-blank for that address to be used, and key 54 gives the sender name.
            Filtro = "CHAVE = " & 49
            dv.RowFilter = Filtro
            If dv.Count > 0 Then
                ConfigRemetenteEmail = dv(0).Row("Dados").ToString()
            End If

            Dim ConfigUserEmail As String = ""
            Filtro = "CHAVE = " & 50
            dv.RowFilter = Filtro
            If dv.Count > 0 Then
                ConfigUserEmail = dv(0).Row("Dados").ToString()
            End If

            ' When key 50 is blank, the key-49 address is discarded, so the sender comes from
            ' typed text or the fixed default.
            If ConfigUserEmail.Trim = "" Then
                ConfigRemetenteEmail = "" 'Retirando por questões de segurança.
            End If

            ' Sender precedence: text already in txtRemetente first, then the key-49 address, then
            ' the fixed default below.
            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = ConfigRemetenteEmail.Trim
            End If
            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = "arquivos@relatorios.example" 'Email Padrão de Reclamações
            End If

            Dim ConfigNomeRemetente As String = ""
            Filtro = "CHAVE = " & 54
            dv.RowFilter = Filtro
            If dv.Count > 0 Then
                ConfigNomeRemetente = dv(0).Row("Dados").ToString()
            End If

            emailUD = New emailExt
            emailUD.DadosEmpresaLogada = DadosEmpresaLogada
            emailUD.executavelUninfe = executavelUninfe

            emailUD.EmailRemetente = txtRemetente.Text
            ' A name typed through obtbtnTrocar wins; otherwise the key-54 value is used, even if
            ' it is blank.
            If txtNomeRemetente.Text.Trim = "" Then
                emailUD.NomeRemetente = ConfigNomeRemetente
            Else
                emailUD.NomeRemetente = txtNomeRemetente.Text.Trim
            End If

            ' ToolStripComboBox is a reference type, so emailUD works on this same list object.
            emailUD.Destinatarios = oListaEmailsdestino

            If txtAssunto.Text.Trim = "" Then
                ' The default subject is built from the normalized report label with a .pdf
                ' suffix.
                emailUD.Assunto = "Email do Documento : " & PreparaStringNFe(rotuloRelatorio, True, False) & ".pdf"
            Else
                emailUD.Assunto = txtAssunto.Text.Trim
            End If

            Dim msgDefPadrao As String = "Este email foi enviado com conteúdo em anexo." & vbNewLine &
                                                    "Favor Conferir o(s) anexo(s) e confirmar o recebimento deste email para que o mesmo sirva de protocolo para esta conversa."
            If txtMensagem.Text.Trim <> "" Then
                msgDefPadrao = txtMensagem.Text.Trim
            End If

            Dim pathPadrao = System.IO.Path.GetTempPath()
            ' The file name is derived from rotuloRelatorio through PreparaStringNFe, so the same
            ' label always maps to the same temp PDF.
            Dim filepath = pathPadrao & PreparaStringNFe(rotuloRelatorio, True, True) & ".pdf"

            If oListaArquivosAnexo Is Nothing Then oListaArquivosAnexo = New ToolStripComboBox 'Reparando Bug 

            ' With no attachments, any leftover file at that path is deleted and the report is
            ' exported fresh. Otherwise the report is exported and listed only if the path is not
            ' already there, so repeated sends reuse the earlier PDF.
            If oListaArquivosAnexo.Items.Count = 0 Then
                If File.Exists(filepath) Then
                    File.Delete(filepath)
                End If
                crFicha.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, filepath)
                oListaArquivosAnexo.Items.Add(filepath)
            Else
                If oListaArquivosAnexo.Items.Contains(filepath) = False Then
                    oListaArquivosAnexo.Items.Add(filepath)
                    crFicha.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, filepath)
                End If
            End If

            emailUD.Anexo = oListaArquivosAnexo
            ''''''''

            bOk = emailUD.CriarEmailUnidanfe(dtConfigGeral, oListaEmailsdestino, oListaArquivosAnexo, "RELATORIO DE MARGEM DE LUCRO.", rotuloRelatorio & ".pdf", ".pdf", False, True)

        Catch ex As Exception
            ' Any failure, including a missing crFicha export or an error inside emailExt, ends
            ' here with the exception message.
            frmModalGlobal = New MetroMessageBox("Erro ao processar o email.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally also runs after the catch, but bOk stays False on any exception, so the
            ' success box appears only when CriarEmailUnidanfe returned True.
            If bOk = True Then
                frmModalGlobal = New MetroMessageBox("Tudo parece estar OK.", "Seu email parece ter sido enviado com Sucesso.", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Decodes image bytes and saves them as img.bmp in the application base directory. It returns
    ''' that path even when decoding or saving failed, so the caller may then read an older file or
    ''' none at all.
    ''' </summary>
    Private Function ImagemdeByte(img As Byte()) As String
        Try
            Dim tempStream As MemoryStream = New MemoryStream(img)
            Dim bmp As Bitmap = Image.FromStream(tempStream)
            bmp.Save(System.AppDomain.CurrentDomain.BaseDirectory & "img.bmp", Imaging.ImageFormat.Bmp)
            bmp.Dispose()
            tempStream.Dispose()
        Catch ex As Exception
        End Try
        Return System.AppDomain.CurrentDomain.BaseDirectory & "img.bmp"
    End Function

    ''' <summary>
    ''' Returns the bytes of filePath when that file exists. Otherwise it returns the image decoded
    ''' from img through ImagemdeByte, or opens the semFotoPreto128 resource value as a path when
    ''' img is Nothing. Any read failure returns Nothing.
    ''' </summary>
    Private Function carregaImagem(Optional ByVal img As Byte() = Nothing, Optional ByVal filePath As String = "") As Byte()
        Dim fileByte As Byte() = Nothing
        ' Left untyped (Object), so it can hold either a string path or the resource value.
        Dim realFilePath
        If System.IO.File.Exists(filePath) Then
            realFilePath = filePath
        Else
            If img Is Nothing Then
                realFilePath = My.Resources.semFotoPreto128
            Else
                realFilePath = ImagemdeByte(img)
            End If
        End If
        Dim fs As FileStream = Nothing
        Try
            fs = New FileStream(realFilePath, FileMode.Open, FileAccess.Read)
            Dim br As New BinaryReader(fs)
            fileByte = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))
        Catch ex As Exception
        Finally
            GC.Collect()
        End Try
        Return fileByte
    End Function


    ''' <summary>
    ''' Steps the opacity through 0, 0.5 and 1.0 with a 2 ms pause between steps; at 1.5 the loop
    ''' test (greater than 1.1) stops it.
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
    ''' Centres the form on the primary screen. For example, a 1920x1080 screen with an 800x600 form
    ''' gives Top 240 and Left 560.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2 'Centralisa na Altura da tela.
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2 'Centralisa na Largura da tela.
    End Sub

    ''' <summary>
    ''' Sizes the form to the working area of the screen that holds its top-left corner, so the
    ''' taskbar stays visible. It then moves the form to (0,0) in virtual screen coordinates.
    ''' </summary>
    Private Sub Maximizar()
        Dim currentScreen As Screen = Screen.FromPoint(Me.Location)
        Me.Size = currentScreen.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    ''' <summary>
    ''' Creates a new report, binds the four ds tables by name, attaches it to the viewer and shows
    ''' the form.
    ''' </summary>
    Private Sub Visualizar()
        crFicha = New rptML1D
        crFicha.Load()

        crFicha.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
        crFicha.Database.Tables("dtAgrupado").SetDataSource(ds.Tables("dtAgrupado"))
        crFicha.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
        crFicha.Database.Tables("dtDetalhado").SetDataSource(ds.Tables("dtDetalhado"))

        Me.CrystalReportViewer1.ReportSource = crFicha
        Me.CrystalReportViewer1.Refresh()
        Me.Show()
        CriarPDF()
    End Sub

    Sub CriarPDF()

    End Sub

    ''' <summary>
    ''' Same binding as Visualizar, but it prints through the viewer's PrintReport instead of
    ''' showing the form.
    ''' </summary>
    Private Sub Imprimir()
        crFicha = New rptML1D
        crFicha.Load()

        crFicha.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
        crFicha.Database.Tables("dtAgrupado").SetDataSource(ds.Tables("dtAgrupado"))
        crFicha.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
        crFicha.Database.Tables("dtDetalhado").SetDataSource(ds.Tables("dtDetalhado"))

        Me.CrystalReportViewer1.ReportSource = crFicha
        Me.CrystalReportViewer1.Refresh()
        Me.CrystalReportViewer1.PrintReport()
        CriarPDF()
    End Sub


    ''' <summary>
    ''' Fills the user and version labels, sets the title text, and starts the timer that triggers
    ''' the fade-in and maximize.
    ''' </summary>
    Private Sub frmPrinterMLD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Turns off WinForms' cross-thread access check for the whole process.
        Control.CheckForIllegalCrossThreadCalls = False
        lblUsuario.Text &= usuario.NUsuario.ToString() 'Exibe o Usuario Autenticado
        Dim v = My.Application.Info.Version
        lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        v = Nothing

        Me.NsLabel1.Text = lblRotuloValue1 & "  " & lblRotuloValue2
        ' The first tm1 tick runs the fade and maximize only after Load has finished.
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Prompts in turn for the sender address, the sender name, the subject and the message. A
    ''' blank answer keeps the current value; if that value is also blank, the key 54, 55 or 56
    ''' config value is used after a notice.
    ''' </summary>
    Private Sub obtbtnTrocar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Filtro As String
        Dim dv As New DataView
        dv = New DataView(dtConfigGeral)
        Filtro = "CHAVE = " & 54
        dv.RowFilter = Filtro
        Dim ConfigNomeRemetente As String
        If dv.Count > 0 Then
            ConfigNomeRemetente = dv(0).Row("Dados").ToString()
        End If
        Filtro = "CHAVE = " & 55
        dv.RowFilter = Filtro
        Dim ConfigAssuntoEmail As String
        If dv.Count > 0 Then
            ConfigAssuntoEmail = dv(0).Row("Dados").ToString()
        End If
        Filtro = "CHAVE = " & 56
        dv.RowFilter = Filtro
        Dim ConfigMSGEmail As String
        If dv.Count > 0 Then
            ConfigMSGEmail = dv(0).Row("Dados").ToString()
        End If

        ' After ShowDialog, MetroImputBox's Text holds what the user typed.
        frmModalGlobalImput = New MetroImputBox("Informe o Email do ", " REMETENTE.", "", "")
        frmModalGlobalImput.ShowDialog()

        If frmModalGlobalImput.Text.Trim <> "" Then
            txtRemetente.Text = frmModalGlobalImput.Text.Trim
            ' An invalid address stays in txtRemetente, and the return skips the name, subject and
            ' message prompts.
            If ValidaEmail(txtRemetente.Text.ToString.Trim) = False Then
                frmModalGlobal = New MetroMessageBox("Dados incorretos !!!.", "Este não é um email Válido.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If

        frmModalGlobalImput = New MetroImputBox("Informe o NOME de ", " QUEM ESTÁ ENVIANDO.", "", "")
        frmModalGlobalImput.ShowDialog()

        If frmModalGlobalImput.Text.Trim <> "" Then
            txtNomeRemetente.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtNomeRemetente.Text.Trim = "" Then
                ' If key 54 was not found, ConfigNomeRemetente is Nothing, so the notice shows no
                ' name and the field stays empty.
                frmModalGlobal = New MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo SEU NOME." & vbNewLine & "O sistema atribuirá o nome : " & ConfigNomeRemetente, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtNomeRemetente.Text = ConfigNomeRemetente
            End If
        End If

        frmModalGlobalImput = New MetroImputBox("Informe o ASSUNTO do ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtAssunto.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtAssunto.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UM ASSUNTO." & vbNewLine & "O sistema atribuirá o valor : " & ConfigAssuntoEmail, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtAssunto.Text = ConfigAssuntoEmail
            End If
        End If

        frmModalGlobalImput = New MetroImputBox("Diga do que se trata este ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtMensagem.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtMensagem.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UMA MENSAGEM para quem vai receber o email." & vbNewLine & "O sistema atribuirá o valor : " & ConfigMSGEmail, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtMensagem.Text = ConfigMSGEmail
            End If
        End If
    End Sub

    ''' <summary>
    ''' The combo shows the raw text, while the list stores it trimmed; only the list blocks
    ''' duplicates.
    ''' </summary>
    Private Sub obtnadd(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If oListaEmailsdestino Is Nothing Then oListaEmailsdestino = New ToolStripComboBox 'Reparando Bug 
        If ValidaEmail(txtEmailpara.Text.Trim) = True Then
            txtEmailpara.Items.Add(txtEmailpara.Text)
            If oListaEmailsdestino.Items.Contains(txtEmailpara.Text.Trim) = False Then
                oListaEmailsdestino.Items.Add(txtEmailpara.Text.Trim)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the chosen file to both the list and the combo unless the path is already listed;
    ''' cancelling changes nothing.
    ''' </summary>
    Private Sub obtnFindAnexos(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim oFileDialog As New OpenFileDialog
        oFileDialog.Title = "Selecione qualquer documento."

        If oFileDialog.ShowDialog() = DialogResult.Cancel Then
            'do nothing
        Else
            txtAnexos.Text = oFileDialog.FileName
            If oListaArquivosAnexo.Items.Contains(txtAnexos.Text) = False Then
                oListaArquivosAnexo.Items.Add(txtAnexos.Text)
                txtAnexos.Items.Add(oFileDialog.FileName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes the current text from both the combo and the list, and clears the list once the
    ''' combo is empty so the two cannot drift apart. Removing an item that is not present does
    ''' nothing.
    ''' </summary>
    Private Sub obttnremove(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            txtEmailpara.Items.Remove(txtEmailpara.Text)
            oListaEmailsdestino.Items.Remove(txtEmailpara.Text)
            If txtEmailpara.Items.Count = 0 Then
                oListaEmailsdestino.Items.Clear()
            End If
        Catch er As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Bound to the form's KeyDown, not the combo's. Enter adds the typed address to both lists
    ''' with no duplicate check, unlike obtnadd.
    ''' </summary>
    Private Sub txtEmailpara_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ValidaEmail(txtEmailpara.Text.Trim) = True Then
                If oListaEmailsdestino Is Nothing Then oListaEmailsdestino = New ToolStripComboBox 'Reparando Bug 
                txtEmailpara.Items.Add(txtEmailpara.Text)
                oListaEmailsdestino.Items.Add(txtEmailpara.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the typed path to the combo and the trimmed path to the list, unless the list already
    ''' holds it.
    ''' </summary>
    Private Sub obttnaddAN(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If oListaArquivosAnexo Is Nothing Then oListaArquivosAnexo = New ToolStripComboBox 'Reparando Bug 
        If oListaArquivosAnexo.Items.Contains(txtAnexos.Text) = False Then
            txtAnexos.Items.Add(txtAnexos.Text)
            oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
        End If
    End Sub
    ''' <summary>
    ''' Removing a path that is not listed does nothing; exceptions are swallowed.
    ''' </summary>
    Private Sub obtnremoveAN(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            txtAnexos.Items.Remove(txtAnexos.Text)
            oListaArquivosAnexo.Items.Remove(txtAnexos.Text)
        Catch er As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Also bound to the form's KeyDown, so a single Enter press runs both this and
    ''' txtEmailpara_KeyDown.
    ''' </summary>
    Private Sub txtAnexos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtAnexos.Text.Trim <> "" Then
                If oListaArquivosAnexo Is Nothing Then oListaArquivosAnexo = New ToolStripComboBox 'Reparando Bug 
                If oListaArquivosAnexo.Items.Contains(txtAnexos.Text) = False Then
                    txtAnexos.Items.Add(txtAnexos.Text)
                    oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shared click handler: a ToolStripButton sender means the send button, and a ToolStripLabel
    ''' sender means the site link.
    ''' </summary>
    Private Sub DoWork(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is ToolStripButton Then
            ' Checks the visible combo, not oListaEmailsdestino, before sending.
            If txtEmailpara.Items.Count = 0 Then
                frmModalGlobal = New MetroMessageBox("Temos um problema.", "Não existem destinatários de email nesta solicitação, logo não será possível prosseguir.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
            EnviarEmail()

        ElseIf TypeOf (sender) Is ToolStripLabel Then
            ' Process.Start with a URL opens it in the default browser.
            System.Diagnostics.Process.Start("https://www.relatorios.example")
        End If
    End Sub

    ''' <summary>
    ''' Adds the e-mail and attachment controls to the viewer's first ToolStrip and wires their
    ''' handlers, then copies any stored recipients into the new combo.
    ''' </summary>
    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
        For Each c As Control In CrystalReportViewer1.Controls

            If TypeOf c Is ToolStrip Then
                Dim ts As ToolStrip = CType(c, ToolStrip)

                Dim btnEmail As New ToolStripButton
                btnEmail.Image = My.Resources.Resources.mail_send
                btnEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                btnEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                btnEmail.Text = "Enviar Email"
                ts.Items.Add(btnEmail)

                ' Replaces the field's earlier combo, so anything added to it before this point is
                ' lost; oListaEmailsdestino is kept.
                txtEmailpara = New ToolStripComboBox
                txtEmailpara.Size = New System.Drawing.Size(198, 20)
                ts.Items.Add(txtEmailpara)

                Dim btnaddEP As New ToolStripButton
                btnaddEP.Image = My.Resources.Resources.add16Preto
                btnaddEP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                btnaddEP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                btnaddEP.ToolTipText = "Adicionar Email"
                ts.Items.Add(btnaddEP)

                Dim btnremoveEP As New ToolStripButton
                btnremoveEP.Image = My.Resources.Resources.lixeira16Preto
                btnremoveEP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                btnremoveEP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                btnremoveEP.ToolTipText = "Remover Email"
                ts.Items.Add(btnremoveEP)

                txtAnexos = New ToolStripComboBox
                txtAnexos.Size = New System.Drawing.Size(198, 20)
                ts.Items.Add(txtAnexos)

                Dim btnfindAN As New ToolStripButton
                btnfindAN.Image = My.Resources.Resources.buscarAnexosPastaPreto16
                btnfindAN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                btnfindAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                btnfindAN.ToolTipText = "Adicionar mais Anexos"
                ts.Items.Add(btnfindAN)

                Dim btnaddAN As New ToolStripButton
                btnaddAN.Image = My.Resources.Resources.anexopreto16
                btnaddAN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                btnaddAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                btnaddAN.ToolTipText = "Adicionar Anexos"
                ts.Items.Add(btnaddAN)

                Dim btnremoveAN As New ToolStripButton
                btnremoveAN.Image = My.Resources.Resources.lixeira16Preto
                btnremoveAN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                btnremoveAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                btnremoveAN.ToolTipText = "Remover Anexos"
                ts.Items.Add(btnremoveAN)

                Dim nameD As New ToolStripLabel
                nameD.Text = "https://www.relatorios.example"
                nameD.IsLink = True
                nameD.Alignment = ToolStripItemAlignment.Right
                ts.Items.Add(nameD)

                AddHandler btnaddEP.Click, AddressOf obtnadd
                AddHandler btnaddAN.Click, AddressOf obttnaddAN
                AddHandler btnremoveAN.Click, AddressOf obtnremoveAN
                AddHandler btnremoveEP.Click, AddressOf obttnremove
                AddHandler btnEmail.Click, AddressOf DoWork
                AddHandler nameD.Click, AddressOf DoWork
                AddHandler btnfindAN.Click, AddressOf obtnFindAnexos

                ' Stops after the first ToolStrip, so the controls are added only once.
                Exit For

            End If

        Next

        ' Copies the stored recipients into the new combo.
        If oListaEmailsdestino IsNot Nothing Then
            If oListaEmailsdestino.Items.Count <> 0 Then
                Dim counts As Integer
                counts = oListaEmailsdestino.Items.Count - 1
                For i As Integer = 0 To counts
                    ' Only index 1 sets the Text. With three stored addresses, all three are
                    ' listed and the second is shown; with one address, none is shown.
                    If i = 1 Then
                        txtEmailpara.Text = CStr(oListaEmailsdestino.Items(i))
                    End If
                    txtEmailpara.Items.Add(oListaEmailsdestino.Items(i))
                Next
            End If
        End If


    End Sub

    ''' <summary>
    ''' Disposes the form and forces a collection; no Handles clause wires it up.
    ''' </summary>
    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' The close button closes the form normally, which raises the usual closing events.
    ''' </summary>
    Private Sub NsControlButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Disables itself first so the fade and maximize run only once.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        fade_in()
        Maximizar()
    End Sub
End Class
