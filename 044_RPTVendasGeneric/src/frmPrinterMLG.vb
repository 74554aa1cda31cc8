' Builds a sales-margin report from company data and caller-supplied tables, then shows it in a
' Crystal Reports viewer or sends it to print, and lets the user email it as a PDF. The
' constructor stores its arguments and calls GerarRelatorio. That method fills the DataSet ds and
' hands off to Visualizar or Imprimir, which bind ds to a new report in crFicha. When the viewer
' loads, its toolbar gets recipient and attachment controls. Those controls fill two in-memory
' lists that EnviarEmail passes, with a PDF exported from crFicha, to the emailExt object.
Imports Solar.Core
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmPrinterMLG

    ''' <summary>
    ''' Report instance created by Visualizar or Imprimir; EnviarEmail exports it to PDF, so the
    ''' report must have been generated before an email can be sent.
    ''' </summary>
    Private crFicha As rptML1G
    Private frmModalGlobal As Form = New Form
    Private frmModalGlobalImput As Form = New Form
    ''' <summary>
    ''' Holds the four tables bound to the report; the table names added here are the names
    ''' Visualizar and Imprimir look up.
    ''' </summary>
    Private ds As DataSet = New DataSet
    Private arquivoTemp As String
    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable
    Private _path As String

    Private emailUD As EmailUnidanfe.BLL.emailExt
    ''' <summary>
    ''' Recipient addresses passed to the email object; unlike txtEmailpara, this combo box is never
    ''' put on a toolbar and serves only as a list.
    ''' </summary>
    Private oListaEmailsdestino As ToolStripComboBox = New ToolStripComboBox
    ''' <summary>
    ''' Attachment paths passed to the email object, kept separately from the visible txtAnexos
    ''' combo box.
    ''' </summary>
    Private oListaArquivosAnexo As ToolStripComboBox = New ToolStripComboBox
    ''' <summary>
    ''' Visible combo boxes for attachments and recipients; CrystalReportViewer1_Load replaces both
    ''' with new instances that it puts on the viewer toolbar.
    ''' </summary>
    Private txtAnexos As ToolStripComboBox = New ToolStripComboBox
    Private txtEmailpara As ToolStripComboBox = New ToolStripComboBox
    ''' <summary>
    ''' Sender fields; EnviarEmail falls back to configuration values when they are blank.
    ''' </summary>
    Private txtRemetente As ToolStripTextBox = New ToolStripTextBox
    Private txtAssunto As ToolStripTextBox = New ToolStripTextBox
    Private txtNomeRemetente As ToolStripTextBox = New ToolStripTextBox
    Private txtMensagem As ToolStripTextBox = New ToolStripTextBox
    Dim referenteA As String
    Dim Visualisar As Boolean
    Dim lblRotuloValue1 As String
    Dim lblRotuloValue2 As String
    Dim rotuloRelatorio As String
    ''' <summary>
    ''' Period bounds stored as short-date strings and parsed again with CDate in GerarRelatorio, so
    ''' both conversions use the current culture.
    ''' </summary>
    Dim dini As String
    Dim dtFim As String
    Dim agrupar As Boolean
    Dim Vendedor As String
    Dim DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Dim usuario As Loguin.Entidades.Key_Usuario
    Dim dtConfigGeral As DataTable = New DataTable

    ''' <summary>
    ''' Typed tables from DsML whose table names match the report's tables; the caller's untyped
    ''' tables are merged into them.
    ''' </summary>
    Dim m_dtEmpresa As New DsML.dtEmpresaDataTable
    Dim m_dtDetalhado As New DsML.dtDetalhadoDataTable
    Dim m_dtAgrupado As New DsML.dtAgrupadoDataTable
    Dim m_dtGrafico As New DsML.dtGraficoDataTable
    Dim dtParametros As New DsML.dtParametrosDataTable

    Public executavelUninfe As String

    Dim dtAgrupado As DataTable = New DataTable
    Dim dtDetalhado As DataTable = New DataTable
    Dim dtGrafico As DataTable = New DataTable
    ''' <summary>
    ''' Stores the arguments, then runs InitializeComponent before GerarRelatorio because the report
    ''' is bound to CrystalReportViewer1, which must already exist. Constructing the form therefore
    ''' shows or prints the report at once, depending on _Visualisar.
    ''' </summary>
    Sub New(ByVal _pathApp As String, ByVal _usuario As Loguin.Entidades.Key_Usuario,
            ByVal _DadosEmpresaLogada As Key.Entidades.Key_Empresa, ByVal LinhaConexao As String,
            ByVal _lblRotuloValue1 As String, ByVal _lblRotuloValue2 As String, ByVal _rotuloRelatorio As String, ByVal _Visualisar As Boolean,
            ByVal _referenteA As String,
            Optional _dtDadosRelatorio As DataTable = Nothing, Optional _dtConfigGeral As DataTable = Nothing, Optional _dtIni As String = "",
            Optional _dtFim As String = "", Optional _Vendedor As String = "", Optional _dtDetalhado As DataTable = Nothing,
           Optional _dtGrafico As DataTable = Nothing, Optional _agrupar As Boolean = False)
        _path = _pathApp
        Me.lblRotuloValue1 = _lblRotuloValue1
        Me.lblRotuloValue2 = _lblRotuloValue2
        Me.rotuloRelatorio = _rotuloRelatorio
        Me.Visualisar = _Visualisar
        Me.referenteA = _referenteA
        Me.usuario = _usuario
        Me.DadosEmpresaLogada = _DadosEmpresaLogada

        Me.dtAgrupado = _dtDadosRelatorio
        Me.dtDetalhado = _dtDetalhado
        Me.dtGrafico = _dtGrafico

        Me.dtConfigGeral = _dtConfigGeral

        Me.dini = FormatDateTime(CDate(_dtIni), DateFormat.ShortDate)
        Me.dtFim = FormatDateTime(CDate(_dtFim), DateFormat.ShortDate)
        Me.agrupar = _agrupar
        Me.Vendedor = _Vendedor

        InitializeComponent()
        GerarRelatorio()

    End Sub
    ''' <summary>
    ''' Designer constructor: it builds the controls only and leaves every report field unset.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shared drag state for the picture box, title label and menu bar: mousex and mousey hold the
    ''' cursor's offset from the form's top-left corner.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex, mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records the grab offset. Example: with Left at 100 and the cursor at X 130, mousex is 30; if
    ''' the cursor then moves to 200, MouseMove sets Left to 170, so the point grabbed stays under
    ''' the cursor.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Runs once per form, from the constructor, because the member tables are added to ds here and
    ''' a DataTable can belong to only one DataSet. Any exception is caught without a message.
    ''' </summary>
    Public Sub GerarRelatorio()
        Try
            ds = New DataSet
            ' Monta Datase com dados para o relatório
            '#Region "Datatable Empresa"
            Dim dr44 As DataRow
            ' Exactly one company row is built from the logged-in company, with every value
            ' trimmed.
            dr44 = m_dtEmpresa.NewRow
            dr44("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            dr44("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            dr44("End") = DadosEmpresaLogada.End.ToString.Trim
            dr44("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            dr44("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            dr44("UF") = DadosEmpresaLogada.UF.ToString.Trim
            dr44("Cep") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            dr44("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            dr44("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The document number is tested as a CNPJ after PreparaStringNFe; if the test fails,
            ' it is formatted as a CPF instead.
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaCNPJ(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) Then
                dr44("CGC") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                dr44("CGC") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            dr44("IE") = DadosEmpresaLogada.IE.ToString.Trim

            m_dtEmpresa.Rows.Add(dr44)
            m_dtEmpresa.AcceptChanges()
            ds.Tables.Add(m_dtEmpresa)
            ds.AcceptChanges()
            '#End Region

            '#Region "Datatable Parametros"
            Dim dr11 As DataRow
            ' Single parameter row that the report reads for the period, the grouping flag and the
            ' seller.
            dr11 = dtParametros.NewRow
            dr11("dtIni") = FormatDateTime(CDate(dini), DateFormat.ShortDate)
            dr11("dtfim") = FormatDateTime(CDate(dtFim), DateFormat.ShortDate)
            dr11("agrupar") = agrupar
            dr11("Vendedor") = Vendedor

            dtParametros.Rows.Add(dr11)
            dtParametros.AcceptChanges()

            ds.Tables.Add(dtParametros)
            ds.AcceptChanges()
            '#End Region

            m_dtAgrupado.Merge(dtAgrupado)
            m_dtAgrupado.AcceptChanges()
            ds.Tables.Add(m_dtAgrupado)
            ds.AcceptChanges()

            m_dtDetalhado.Merge(dtDetalhado)
            m_dtDetalhado.AcceptChanges()
            ds.Tables.Add(m_dtDetalhado)
            ds.AcceptChanges()


            ' Visualisar picks the route: on-screen viewing, which shows the form, or printing.
            If Visualisar Then
                Visualizar()
            Else
                Imprimir()
            End If

        Catch ex As Exception

        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Sends the report as a PDF. The sender address is taken from what the user typed, else from
    ''' the CHAVE 49 configuration row, else from a fixed address. The CHAVE 49 value counts only
    ''' when the CHAVE 50 row exists and is not blank. The sender name and subject follow the same
    ''' order: typed value first, then the configuration or built-in default.
    ''' </summary>
    Public Sub EnviarEmail()
        Dim enviado As Boolean = False
        Try
            Dim oString As String = ""
            Dim oStringBool As String
            Dim dvc As DataView = New DataView
            dvc = New DataView(dtConfigGeral)
            oStringBool = "CHAVE = 49"
            dvc.RowFilter = oStringBool
            If dvc.Count > 0 Then
                oString = dvc.Item(0).Row("Dados").ToString
            End If
            Dim isSOLAR As String = ""
            oStringBool = "CHAVE = 50"
            dvc.RowFilter = oStringBool
            If dvc.Count > 0 Then
                isSOLAR = dvc.Item(0).Row("Dados").ToString
            End If
            If isSOLAR.Trim = "" Then oString = ""
            If txtRemetente.Text.Trim = "" Then txtRemetente.Text = oString.Trim
            If txtRemetente.Text.Trim = "" Then txtRemetente.Text = "arquivos@empresa.example"

            Dim _NomeRemetente As String = ""
            oStringBool = "CHAVE = 54"
            dvc.RowFilter = oStringBool
            If dvc.Count > 0 Then
                _NomeRemetente = dvc.Item(0).Row("Dados").ToString
            End If


            emailUD = New EmailUnidanfe.BLL.emailExt
            emailUD.DadosEmpresaLogada = DadosEmpresaLogada
            emailUD.executavelUninfe = executavelUninfe
            emailUD.EmailRemetente = Me.txtRemetente.Text
            If Me.txtNomeRemetente.Text.Trim = "" Then
                emailUD.NomeRemetente = _NomeRemetente
            Else
                emailUD.NomeRemetente = Me.txtNomeRemetente.Text.Trim
            End If

            emailUD.Destinatarios = Me.oListaEmailsdestino
            If Me.txtAssunto.Text.Trim = "" Then
                emailUD.Assunto = "Email do Documento : " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(rotuloRelatorio, True, False) & ".pdf"
            Else
                emailUD.Assunto = Me.txtAssunto.Text.Trim
            End If
            Dim msg As String = "Este email foi enviado com conteúdo em anexo." & ControlChars.CrLf & _
       "Favor Conferir o(s) anexo(s) e confirmar o recebimento deste email para que o mesmo sirva de protocolo para esta conversa."
            If Me.txtMensagem.Text.Trim <> "" Then
                msg = Me.txtMensagem.Text.Trim
            End If
            ' The PDF goes in the user's temp folder, named after rotuloRelatorio as cleaned by
            ' PreparaStringNFe.
            Dim PathTemp As String = System.IO.Path.GetTempPath
            Dim arquivoOrigem As String = PathTemp & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(rotuloRelatorio, True, True) & ".pdf"
            If oListaArquivosAnexo Is Nothing Then oListaArquivosAnexo = New ToolStripComboBox
            ' With no attachments, any old file of that name is deleted and the report is exported
            ' fresh. With attachments already listed, the report is exported and added only if its
            ' path is not yet in the list, so a path already listed is reused without exporting
            ' again.
            If oListaArquivosAnexo.Items.Count = 0 Then
                If System.IO.File.Exists(arquivoOrigem) Then
                    System.IO.File.Delete(arquivoOrigem)
                End If
                crFicha.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoOrigem)

                oListaArquivosAnexo.Items.Add(arquivoOrigem)
            Else
                If Not oListaArquivosAnexo.Items.Contains(arquivoOrigem) Then
                    oListaArquivosAnexo.Items.Add(arquivoOrigem)
                    crFicha.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoOrigem)
                End If
            End If
            emailUD.Anexo = oListaArquivosAnexo
            ' The Boolean result of CriarEmailUnidanfe drives the success message in Finally;
            ' after an exception, enviado stays False, so only the error box appears.
            enviado = emailUD.CriarEmailUnidanfe(dtConfigGeral, oListaEmailsdestino, oListaArquivosAnexo, "RELATORIO DE MARGEM DE LUCRO.", rotuloRelatorio & ".pdf",
                                ".pdf", False, True)

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro ao processar o email.", ex.Message, 2, 0, "", "", False, False, "") : frmModalGlobal.ShowDialog()
        Finally
            If enviado Then
                frmModalGlobal = New MetroMessageBox("Tudo parece estar OK.", "Seu email parece ter sido enviado com Sucesso.", 0, 0, "", "", False, False, "") : frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the image bytes and saves them as img.bmp in the application folder, overwriting any
    ''' earlier file of that name. The path is returned even when decoding fails.
    ''' </summary>
    Private Function ImagemdeByte(img() As Byte) As String
        Try
            Dim ms As New System.IO.MemoryStream(img)
            Dim bm_return As Bitmap = Image.FromStream(ms)
            bm_return.Save(AppDomain.CurrentDomain.BaseDirectory() & "img.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
            bm_return.Dispose()
            ms.Dispose()
        Catch ex As Exception
        End Try
        Return AppDomain.CurrentDomain.BaseDirectory() & "img.bmp"
    End Function
    ''' <summary>
    ''' Picks the image source in this order: an existing file at filePath, then the semFotoPreto128
    ''' resource when no bytes are given, then the bytes written to disk by ImagemdeByte. It reads
    ''' that file whole and returns Nothing if opening or reading fails.
    ''' </summary>
    Private Function carregaImagem(Optional ByVal img() As Byte = Nothing, Optional ByVal filePath As String = "") As Byte()
        Dim imagensBytesUrl As Byte() = Nothing
        Dim stream As System.IO.FileStream
        Dim strImageURL As Object
        If System.IO.File.Exists(filePath) Then
            strImageURL = filePath
        Else
            If img Is Nothing Then
                strImageURL = My.Resources.semFotoPreto128
            Else
                strImageURL = ImagemdeByte(img)
            End If
        End If
        stream = Nothing
        Try
            stream = New System.IO.FileStream(CStr(strImageURL), IO.FileMode.Open, IO.FileAccess.Read)
            Dim reader As System.IO.BinaryReader = New System.IO.BinaryReader(stream)
            imagensBytesUrl = reader.ReadBytes(Convert.ToInt32(reader.BaseStream.Length))
        Catch ex As Exception

        Finally
            GC.Collect()
        End Try
        Return imagensBytesUrl
    End Function
    ''' <summary>
    ''' Sets Opacity to 0, 0.5 and 1.0 with a 2 ms pause after each; the next value, 1.5, exceeds
    ''' 1.1 and ends the loop.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double = 0
        Do
            Opacity = i
            Refresh()
            Threading.Thread.Sleep(2)
            i += 0.5
        Loop While i <= 1.1
    End Sub
    ''' <summary>
    ''' Centres the form on the primary screen; for example, a 1080-pixel-high screen and a
    ''' 600-pixel-high form give Top = 240.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Sizes the form to the working area of the monitor that holds its top-left corner, then moves
    ''' it to the origin (0, 0).
    ''' </summary>
    Private Sub Maximizar()
        Dim monitor As Screen = Screen.FromPoint(Location)


        Size = monitor.WorkingArea.Size
        Location = Point.Empty


    End Sub


    ''' <summary>
    ''' Binds each ds table to the report table of the same name, attaches the report to the viewer
    ''' and shows the form.
    ''' </summary>
    Private Sub Visualizar()
        crFicha = New rptML1G
        crFicha.Load()

        crFicha.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
        crFicha.Database.Tables("dtAgrupado").SetDataSource(ds.Tables("dtAgrupado"))
        crFicha.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
        crFicha.Database.Tables("dtDetalhado").SetDataSource(ds.Tables("dtDetalhado"))

        CrystalReportViewer1.ReportSource = crFicha
        CrystalReportViewer1.Refresh()

        Show()

        CriarPDF()
    End Sub
    Public Sub CriarPDF()
    End Sub
    ''' <summary>
    ''' Same binding as Visualizar, but the viewer prints the report and the form is not shown.
    ''' </summary>
    Private Sub Imprimir()
        crFicha = New rptML1G
        crFicha.Load()
        crFicha.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
        crFicha.Database.Tables("dtAgrupado").SetDataSource(ds.Tables("dtAgrupado"))
        crFicha.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
        crFicha.Database.Tables("dtDetalhado").SetDataSource(ds.Tables("dtDetalhado"))
        CrystalReportViewer1.ReportSource = crFicha
        CrystalReportViewer1.Refresh()
        CrystalReportViewer1.PrintReport()


        CriarPDF()

    End Sub

    ''' <summary>
    ''' Runs when the form loads: it turns off cross-thread control checks, writes the user, version
    ''' and company into the labels, and starts tm1, whose first tick fades the form in and
    ''' maximizes it.
    ''' </summary>
    Private Sub frmPrinterMLG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False
        lblUsuario.Text += usuario.NUsuario.ToString
        Dim appVersion As Version = My.Application.Info.Version
        lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        appVersion = Nothing
        NsLabel1.Text = lblRotuloValue1 & "  " & lblRotuloValue2
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Asks in turn for the sender email, sender name, subject and message. An invalid email shows
    ''' an error and ends the method before the other prompts. If an answer is blank and its field
    ''' is still empty, the field takes the CHAVE 54, 55 or 56 configuration value, and a notice is
    ''' shown first.
    ''' </summary>
    Private Sub obtbtnTrocar(sender As Object, e As EventArgs)
        Dim oString As String
        Dim dvc As DataView = New DataView
        dvc = New DataView(dtConfigGeral)
        oString = "CHAVE = 54"
        dvc.RowFilter = oString
        Dim Rem1 As String
        Dim Rem2 As String
        Dim Rem3 As String
        If dvc.Count > 0 Then
            Rem1 = dvc.Item(0).Row("Dados").ToString
        End If
        oString = "CHAVE = 55"
        dvc.RowFilter = oString
        If dvc.Count > 0 Then
            Rem2 = dvc.Item(0).Row("Dados").ToString
        End If
        oString = "CHAVE = 56"
        dvc.RowFilter = oString
        If dvc.Count > 0 Then
            Rem3 = dvc.Item(0).Row("Dados").ToString
        End If
        frmModalGlobalImput = New MetroImputBox("Informe o Email do ", " REMETENTE.", "", "") : frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtRemetente.Text = frmModalGlobalImput.Text.Trim
            If Not Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(txtRemetente.Text.ToString.Trim) Then
                frmModalGlobal = New MetroMessageBox("Dados incorretos !!!.", "Este não é um email Válido.", 2, 0, "", "", False, False, "") : frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If
        frmModalGlobalImput = New MetroImputBox("Informe o NOME de ", " QUEM ESTÁ ENVIANDO.", "", "") : frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtNomeRemetente.Text = frmModalGlobalImput.Text.Trim
        Else
            If Me.txtNomeRemetente.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo SEU NOME." & ControlChars.CrLf & _
              "O sistema atribuirá o nome : " & Rem1, 6, 0, "", "", False, False, "") : frmModalGlobal.ShowDialog()
                txtNomeRemetente.Text = Rem1
            End If
        End If
        frmModalGlobalImput = New MetroImputBox("Informe o ASSUNTO do ", " EMAIL.", "", "") : frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            Me.txtAssunto.Text = frmModalGlobalImput.Text.Trim
        Else
            If Me.txtAssunto.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UM ASSUNTO." & ControlChars.CrLf & _
              "O sistema atribuirá o valor : " & Rem2, 6, 0, "", "", False, False, "") : frmModalGlobal.ShowDialog()
                txtAssunto.Text = Rem2
            End If
        End If
        frmModalGlobalImput = New MetroImputBox("Diga do que se trata este ", " EMAIL.", "", "") : frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            Me.txtMensagem.Text = frmModalGlobalImput.Text.Trim
        Else
            If Me.txtMensagem.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UMA MENSAGEM para quem vai receber o email." & ControlChars.CrLf & _
              "O sistema atribuirá o valor : " & Rem3, 6, 0, "", "", False, False, "") : frmModalGlobal.ShowDialog()
                Me.txtMensagem.Text = Rem3
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts only a valid address. The raw text is added to the visible list each time; the
    ''' trimmed text joins the hidden recipient list only if it is not already there.
    ''' </summary>
    Private Sub obtnadd(sender As Object, e As EventArgs)
        If oListaEmailsdestino Is Nothing Then oListaEmailsdestino = New ToolStripComboBox
        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(txtEmailpara.Text.Trim) = True Then
            txtEmailpara.Items.Add(txtEmailpara.Text)
            If Not oListaEmailsdestino.Items.Contains(txtEmailpara.Text.Trim) Then
                oListaEmailsdestino.Items.Add(txtEmailpara.Text.Trim)
            End If
        End If
    End Sub

    Private Sub obtnFindAnexos(sender As Object, e As EventArgs)
        Dim OFDsolar As New OpenFileDialog
        OFDsolar.Title = "Selecione qualquer documento."
        If OFDsolar.ShowDialog <> DialogResult.Cancel Then
            txtAnexos.Text = OFDsolar.FileName
            If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
                oListaArquivosAnexo.Items.Add(txtAnexos.Text)
                txtAnexos.Items.Add(OFDsolar.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the current text from both lists. When the visible list is empty, the hidden list is
    ''' cleared too, so the two lists stay in step.
    ''' </summary>
    Private Sub obttnremove(sender As Object, e As EventArgs)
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
    ''' Wired to the form's own KeyDown event (MyBase), not to the combo box. On Enter with a valid
    ''' address, it adds the text to both lists with no duplicate check.
    ''' </summary>
    Private Sub txtEmailpara_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(txtEmailpara.Text.Trim) Then
                If oListaEmailsdestino Is Nothing Then oListaEmailsdestino = New ToolStripComboBox
                txtEmailpara.Items.Add(txtEmailpara.Text)
                oListaEmailsdestino.Items.Add(txtEmailpara.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the typed attachment path. The visible list gets the raw text and the hidden list the
    ''' trimmed text, but only when the raw text is not already in the hidden list.
    ''' </summary>
    Private Sub obttnaddAN(sender As Object, e As EventArgs)
        If oListaArquivosAnexo Is Nothing Then oListaArquivosAnexo = New ToolStripComboBox
        If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
            txtAnexos.Items.Add(txtAnexos.Text)
            oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
        End If
    End Sub

    Private Sub obtnremoveAN(sender As Object, e As EventArgs)
        Try
            txtAnexos.Items.Remove(txtAnexos.Text)
            oListaArquivosAnexo.Items.Remove(txtAnexos.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Also handles the form's KeyDown: on Enter with non-blank text, it adds the attachment path
    ''' as obttnaddAN does.
    ''' </summary>
    Private Sub txtAnexos_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtAnexos.Text.Trim <> "" Then
                If oListaArquivosAnexo Is Nothing Then oListaArquivosAnexo = New ToolStripComboBox
                If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
                    txtAnexos.Items.Add(txtAnexos.Text)
                    oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves two items: the send button, which needs at least one address in the
    ''' visible recipient list, and the link label, which opens its address with the system's
    ''' default handler.
    ''' </summary>
    Private Sub DoWork(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripButton Then
            If txtEmailpara.Items.Count = 0 Then
                frmModalGlobal = New MetroMessageBox("Temos um problema.", "Não existem destinatários de email nesta solicitação, logo não será possível prosseguir.", 2, 0, "", "", False, False, "") : frmModalGlobal.ShowDialog()
            Else
                EnviarEmail()
            End If
        ElseIf TypeOf sender Is ToolStripLabel Then
            Process.Start("https://www.fornecedor.example")
        End If
    End Sub

    ''' <summary>
    ''' Adds the email controls to the first ToolStrip found in the viewer and then stops (Exit
    ''' For), so only one toolbar gets them. The handlers are attached here, because these items
    ''' exist only after the viewer loads.
    ''' </summary>
    Private Sub CrystalReportViewer1_Load(sender As Object, e As EventArgs) Handles CrystalReportViewer1.Load
        For Each ctrl As Control In CrystalReportViewer1.Controls
            If TypeOf ctrl Is ToolStrip Then
                Dim bar As ToolStrip = DirectCast(ctrl, ToolStrip)

                ' CREATE A NEW BUTTON.
                Dim btnmsgSend As New ToolStripButton
                btnmsgSend.Image = My.Resources.mail_send
                btnmsgSend.ImageAlign = ContentAlignment.MiddleLeft
                btnmsgSend.TextAlign = ContentAlignment.MiddleRight
                btnmsgSend.Text = "Enviar Email"

                bar.Items.Add(btnmsgSend)


                ' Replacing the field puts the visible recipient combo box on the toolbar;
                ' recipients already in the hidden list are copied back into it below.
                txtEmailpara = New ToolStripComboBox
                txtEmailpara.Size = New Size(198, 20)
                bar.Items.Add(txtEmailpara)

                ' CREATE A NEW Button.
                Dim btnlinkadd As New ToolStripButton
                btnlinkadd.Image = My.Resources.add16Preto
                btnlinkadd.ImageAlign = ContentAlignment.MiddleLeft
                btnlinkadd.TextAlign = ContentAlignment.MiddleRight
                btnlinkadd.ToolTipText = "Adicionar Email"
                bar.Items.Add(btnlinkadd)

                ' CREATE A NEW Button.
                Dim btnlinkRemove As New ToolStripButton
                btnlinkRemove.Image = My.Resources.lixeira16Preto
                btnlinkRemove.ImageAlign = ContentAlignment.MiddleLeft
                btnlinkRemove.TextAlign = ContentAlignment.MiddleRight
                btnlinkRemove.ToolTipText = "Remover Email"
                bar.Items.Add(btnlinkRemove)

                txtAnexos = New ToolStripComboBox
                txtAnexos.Size = New Size(198, 20)
                bar.Items.Add(txtAnexos)

                ' CREATE A NEW Button.
                Dim btnlinkaddAN As New ToolStripButton
                btnlinkaddAN.Image = My.Resources.buscarAnexosPastaPreto16
                btnlinkaddAN.ImageAlign = ContentAlignment.MiddleLeft
                btnlinkaddAN.TextAlign = ContentAlignment.MiddleRight
                btnlinkaddAN.ToolTipText = "Adicionar mais Anexos"
                bar.Items.Add(btnlinkaddAN)

                ' CREATE A NEW Button.
                Dim btnlinkaddAN2 As New ToolStripButton
                btnlinkaddAN2.Image = My.Resources.anexopreto16
                btnlinkaddAN2.ImageAlign = ContentAlignment.MiddleLeft
                btnlinkaddAN2.TextAlign = ContentAlignment.MiddleRight
                btnlinkaddAN2.ToolTipText = "Adicionar Anexos"
                bar.Items.Add(btnlinkaddAN2)


                ' CREATE A NEW Button.
                Dim btnlinkRemoveAN As New ToolStripButton
                btnlinkRemoveAN.Image = My.Resources.lixeira16Preto
                btnlinkRemoveAN.ImageAlign = ContentAlignment.MiddleLeft
                btnlinkRemoveAN.TextAlign = ContentAlignment.MiddleRight
                btnlinkRemoveAN.ToolTipText = "Remover Anexos"
                bar.Items.Add(btnlinkRemoveAN)

                ' CREATE A NEW LABEL.
                Dim linklbl As New ToolStripLabel
                linklbl.Text = "https://www.fornecedor.example"
                linklbl.IsLink = True
                linklbl.Alignment = ToolStripItemAlignment.Right
                bar.Items.Add(linklbl)

                AddHandler btnlinkadd.Click, AddressOf obtnadd
                AddHandler btnlinkaddAN2.Click, AddressOf obttnaddAN
                AddHandler btnlinkRemoveAN.Click, AddressOf obtnremoveAN
                AddHandler btnlinkRemove.Click, AddressOf obttnremove
                AddHandler btnmsgSend.Click, AddressOf DoWork
                AddHandler linklbl.Click, AddressOf DoWork
                AddHandler btnlinkaddAN.Click, AddressOf obtnFindAnexos
                Exit For
            End If
        Next
        ' Refills the new visible combo box from the hidden list. With items a, b and c, all three
        ' are added, and the text becomes b, the item at index 1.
        If Not oListaEmailsdestino Is Nothing Then
            If oListaEmailsdestino.Items.Count <> 0 Then
                For item As Integer = 0 To oListaEmailsdestino.Items.Count - 1 Step 1
                    If item = 1 Then
                        Me.txtEmailpara.Text = oListaEmailsdestino.Items(item)
                    End If
                    Me.txtEmailpara.Items.Add(oListaEmailsdestino.Items(item))
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Disposes the form and then forces a garbage collection.
    ''' </summary>
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs)
        Dispose()
        GC.Collect()
    End Sub

    Private Sub NsControlButton1_Click_1(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Disables the timer first so the fade and resize run only once.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        fade_in()
        Maximizar()
    End Sub
End Class
