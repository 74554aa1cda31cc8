' Builds a Crystal Reports report from data tables handed in by the caller, shows or prints it,
' and lets the user email it as a PDF through controls added to the viewer's own toolbar. The full
' constructor stores the company, user, period, seller and the grouped and detailed tables, then
' calls GerarRelatorio. GerarRelatorio copies them into typed tables of one DataSet and hands off
' to Visualizar or Imprimir, which bind those tables to crFicha; EnviarEmail later exports
' crFicha. The toolbar handlers fill two shared lists, oListaEmailsdestino for recipients and
' oListaArquivosAnexo for attachment paths, which EnviarEmail passes to the mail component. The
' load event starts tm1, whose single tick fades the form in and sizes it to the screen.
Imports System.Threading
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Public Class frmPrinterML

    ''' <summary>
    ''' Report instance created by Visualizar or Imprimir; EnviarEmail exports it to PDF, so one of
    ''' those must have run before an email is sent.
    ''' </summary>
    Dim crFicha As rptML1

    ''' <summary>
    ''' Reused slots for every message box and input box the form opens; each dialog replaces the
    ''' previous instance.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim frmModalGlobalImput As New Form

    Dim ds As New DataSet

    Dim arquivoTemp As String
    Dim _path As String
    ''' <summary>
    ''' Created anew on each EnviarEmail call and filled there before the send.
    ''' </summary>
    Dim emailUD As EmailUnidanfe.BLL.emailExt
    ''' <summary>
    ''' Recipient and attachment lists handed to the mail component; the visible combos txtEmailpara
    ''' and txtAnexos mirror them but are not what gets sent.
    ''' </summary>
    Dim oListaEmailsdestino As New ToolStripComboBox
    Dim oListaArquivosAnexo As New ToolStripComboBox
    ''' <summary>
    ''' txtAnexos and txtEmailpara are replaced by new combos in CrystalReportViewer1_Load, so the
    ''' instances created here only serve until the viewer loads.
    ''' </summary>
    Dim txtAnexos As New ToolStripComboBox
    Dim txtEmailpara As New ToolStripComboBox
    ''' <summary>
    ''' These text fields are never placed on a toolbar; obtbtnTrocar fills them and EnviarEmail
    ''' reads them, treating an empty value as "use the default".
    ''' </summary>
    Dim txtRemetente As New ToolStripTextBox
    Dim txtAssunto As New ToolStripTextBox
    Dim txtNomeRemetente As New ToolStripTextBox
    Dim txtMensagem As New ToolStripTextBox
    ''' <summary>
    ''' Shared, so every instance of the form sees the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Dim referenteA As String
    Dim Visualisar As Boolean
    Dim lblRotuloValue1, lblRotuloValue2, rotuloRelatorio As String
    ''' <summary>
    ''' dini and dtFim hold dates already formatted as short-date strings by the constructor;
    ''' GerarRelatorio parses them back with CDate.
    ''' </summary>
    Dim dini, dtFim, Vendedor As String
    Dim agrupar As Boolean
    Dim DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Dim usuario As Loguin.Entidades.Key_Usuario
    Dim dtConfigGeral As New DataTable

    ''' <summary>
    ''' Typed tables from DsML; Visualizar and Imprimir look them up in ds by the names dtEmpresa,
    ''' dtDetalhado, dtAgrupado and dtParametros, so those table names must match the report's
    ''' tables.
    ''' </summary>
    Dim m_dtEmpresa As New DsML.dtEmpresaDataTable
    Dim m_dtDetalhado As New DsML.dtDetalhadoDataTable
    Dim m_dtAgrupado As New DsML.dtAgrupadoDataTable
    Dim m_dtGrafico As New DsML.dtGraficoDataTable
    Dim dtParametros As New DsML.dtParametrosDataTable

    ''' <summary>
    ''' Untyped tables received from the caller; GerarRelatorio merges their rows into the typed
    ''' tables above.
    ''' </summary>
    Dim dtAgrupado As New DataTable
    Dim dtDetalhado As New DataTable
    Dim dtGrafico As New DataTable

    ''' <summary>
    ''' Not set by any constructor; the caller assigns it, and EnviarEmail copies it into the mail
    ''' component.
    ''' </summary>
    Public executavelUninfe As String

    ''' <summary>
    ''' Stores every argument, then builds the report at once. _dtIni and _dtFim must be strings
    ''' CDate can parse under the current culture. InitializeComponent has to run before
    ''' GerarRelatorio because Visualizar and Imprimir use CrystalReportViewer1.
    ''' </summary>
    Public Sub New(ByVal _pathApp As String, _usuario As Loguin.Entidades.Key_Usuario, _DadosEmpresaLogada As Key.Entidades.Key_Empresa, LinhaConexao As String, _lblRotuloValue1 As String, _lblRotuloValue2 As String, _rotuloRelatorio As String, _Visualisar As Boolean, _referenteA As String, Optional _dtDadosRelatorio As DataTable = Nothing, Optional _dtConfigGeral As DataTable = Nothing, Optional _dtIni As String = "", Optional _dtFim As String = "", Optional _Vendedor As String = "", Optional _dtDetalhado As DataTable = Nothing, Optional _dtGrafico As DataTable = Nothing, Optional _agrupar As Boolean = False)
        _path = _pathApp

        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Visualisar = _Visualisar
        referenteA = _referenteA
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada


        ' _dtDadosRelatorio is the grouped data; the detailed and chart tables arrive in their own
        ' arguments.
        dtAgrupado = _dtDadosRelatorio
        dtDetalhado = _dtDetalhado
        dtGrafico = _dtGrafico
        dtConfigGeral = _dtConfigGeral

        ' Parsing and reformatting drops any time part, so a value with a date and a time keeps
        ' only the date in the culture's short format.
        dini = FormatDateTime(CDate(_dtIni), vbShortDate)
        dtFim = FormatDateTime(CDate(_dtFim), vbShortDate)
        agrupar = _agrupar

        Vendedor = _Vendedor

        InitializeComponent()

        ' Running this from the constructor means a caller asking for display gets the form shown
        ' by Visualizar before the constructor returns.
        GerarRelatorio()

    End Sub

    ''' <summary>
    ''' Leaves every report field empty and builds nothing; only the designer setup runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub


#Region "Métodos do Painel de Cabeçalho"

    ''' <summary>
    ''' Drag state shared by the picture, label and menu bar handlers, so the window can be dragged
    ''' from any of the three.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's corner; with cursor X 500 and Left 200, mousex is
    ''' 300, so moving the cursor to 650 puts Left at 350.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub


#End Region

    ''' <summary>
    ''' Rebuilds ds from the company, the parameters and the caller's tables, then displays or
    ''' prints. On any exception the remaining steps are skipped and no message is shown.
    ''' </summary>
    Public Sub GerarRelatorio()

        Try
            ds = New DataSet
            Dim datarow As DataRow


            ' Exactly one company row is added, with each field trimmed.
            datarow = m_dtEmpresa.NewRow()
            datarow.Item("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            datarow.Item("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            datarow.Item("End") = DadosEmpresaLogada.End.ToString.Trim
            datarow.Item("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            datarow.Item("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            datarow.Item("UF") = DadosEmpresaLogada.UF.ToString.Trim
            datarow.Item("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            datarow.Item("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            datarow.Item("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The value after PreparaStringNFe is checked with ValidaCNPJ; if that fails, the raw
            ' value is formatted as a CPF, so every value that is not a valid CNPJ is treated as a
            ' CPF.
            If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) Then
                datarow.Item("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                datarow.Item("CGC") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            datarow.Item("IE") = DadosEmpresaLogada.IE.ToString.Trim

            m_dtEmpresa.Rows.Add(datarow)
            m_dtEmpresa.AcceptChanges()

            ds.Tables.Add(m_dtEmpresa)
            ds.AcceptChanges()


            ' Single parameters row; the stored short-date strings go through CDate again, so they
            ' must still parse under the same culture.
            datarow = dtParametros.NewRow()
            datarow.Item("dtIni") = FormatDateTime(CDate(dini), vbShortDate)
            datarow.Item("dtfim") = FormatDateTime(CDate(dtFim), vbShortDate)
            datarow.Item("agrupar") = agrupar
            datarow.Item("Vendedor") = Vendedor

            dtParametros.Rows.Add(datarow)
            dtParametros.AcceptChanges()

            ds.Tables.Add(dtParametros)
            ds.AcceptChanges()

            ' Merge brings the caller's rows into the typed schema, matching columns by name;
            ' AcceptChanges then marks them unchanged before the table joins ds.
            m_dtAgrupado.Merge(dtAgrupado)

            m_dtAgrupado.AcceptChanges()

            ds.Tables.Add(m_dtAgrupado)
            ds.AcceptChanges()

            m_dtDetalhado.Merge(dtDetalhado)
            m_dtDetalhado.AcceptChanges()

            ds.Tables.Add(m_dtDetalhado)
            ds.AcceptChanges()

            ' Visualisar picks between showing the report in the viewer and sending it straight to
            ' print.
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
    ''' Resolves sender address, sender name and subject from the typed fields, the configuration
    ''' rows or fixed defaults, exports the report to a PDF in the temp folder, and hands both lists
    ''' to the mail component. The success box in Finally appears only when that component returns
    ''' True.
    ''' </summary>
    Public Sub EnviarEmail()
        Dim TudoOK = False
        Try
            Dim remetente As String = ""
            Dim dvConfiGeral As New DataView
            dvConfiGeral = New DataView(dtConfigGeral)
            Dim filtro As String

            ' The Dados value of the row with CHAVE 49 goes into remetente and that of CHAVE 50
            ' into NomeRemetente; a missing row leaves the value empty.
            filtro = "CHAVE = 49"
            dvConfiGeral.RowFilter = filtro

            If dvConfiGeral.Count > 0 Then
                remetente = dvConfiGeral.Item(0).Row("Dados").ToString
            End If
            Dim NomeRemetente As String = ""
            filtro = "CHAVE = 50"
            dvConfiGeral.RowFilter = filtro

            If dvConfiGeral.Count > 0 Then
                NomeRemetente = dvConfiGeral.Item(0).Row("Dados").ToString
            End If

            ' When the configured name is blank, the configured address is dropped too, so the
            ' fallback address below is used.
            If NomeRemetente.Trim = "" Then remetente = ""


            ' Precedence for the sender address: text already typed, then the configured address,
            ' then a fixed fallback address.
            If txtRemetente.Text.Trim = "" Then txtRemetente.Text = remetente.Trim
            If txtRemetente.Text.Trim = "" Then txtRemetente.Text = "arquivos@fornecedor.example"

            ' The row with CHAVE 54 supplies the sender name used when txtNomeRemetente is blank.
            Dim Msgpadrao As String = ""
            filtro = "CHAVE = 54"
            dvConfiGeral.RowFilter = filtro

            If dvConfiGeral.Count > 0 Then
                Msgpadrao = dvConfiGeral.Item(0).Row("Dados").ToString
            End If

            emailUD = New EmailUnidanfe.BLL.emailExt
            emailUD.DadosEmpresaLogada = DadosEmpresaLogada
            emailUD.executavelUninfe = executavelUninfe

            emailUD.EmailRemetente = txtRemetente.Text

            If txtNomeRemetente.Text.Trim = "" Then
                emailUD.NomeRemetente = Msgpadrao
            Else
                emailUD.NomeRemetente = txtNomeRemetente.Text.Trim
            End If

            emailUD.Destinatarios = oListaEmailsdestino

            ' The default subject is derived from rotuloRelatorio and ends in ".pdf".
            If txtAssunto.Text.Trim = "" Then
                emailUD.Assunto = "Email do Documento : " & PreparaStringNFe(rotuloRelatorio, True, False) & ".pdf"
            Else
                emailUD.Assunto = txtAssunto.Text.Trim
            End If

            Dim msg As String = "Este email foi enviado com conteúdo em anexo." & vbNewLine & _
                                "Favor Conferir o(s) anexo(s) e confirmar o recebimento deste email para que o mesmo sirva de protocolo para esta conversa."

            If txtMensagem.Text.Trim <> "" Then
                msg = txtMensagem.Text.Trim
            End If

            Dim pasta As String
            Dim Arquivo As String
            pasta = System.IO.Path.GetTempPath
            ' The PDF path is the temp folder plus rotuloRelatorio passed through
            ' PreparaStringNFe, so repeated sends of the same report reuse one path.
            Arquivo = pasta & PreparaStringNFe(rotuloRelatorio, True, True) & ".pdf"

            If oListaArquivosAnexo Is Nothing Then
                oListaArquivosAnexo = New ToolStripComboBox
            End If

            ' With no attachments yet, any old file at the path is deleted and the report exported
            ' fresh. Otherwise the report is exported only if its path is not already listed, so a
            ' second send reuses the PDF exported by the first.
            If oListaArquivosAnexo.Items.Count = 0 Then
                If System.IO.File.Exists(Arquivo) = True Then
                    System.IO.File.Delete(Arquivo)
                End If
                crFicha.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, Arquivo)
                oListaArquivosAnexo.Items.Add(Arquivo)
            Else
                If Not oListaArquivosAnexo.Items.Contains(Arquivo) Then
                    oListaArquivosAnexo.Items.Add(Arquivo)
                    crFicha.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, Arquivo)
                End If
            End If
            emailUD.Anexo = oListaArquivosAnexo

            ' The component gets the configuration table, both lists, a fixed title and the file
            ' name; its Boolean result becomes TudoOK.
            TudoOK = emailUD.CriarEmailUnidanfe(dtConfigGeral, oListaArquivosAnexo, oListaEmailsdestino, "RELATORIO DE MARGEM DE LUCRO.", rotuloRelatorio & ".pdf", ".pdf", False, True)

        Catch ex As Exception
            ' On failure the exception text is shown; Finally still runs but TudoOK stays False,
            ' so no success box follows.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao processar o email.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If TudoOK = True Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece estar OK.", "Seu email parece ter sido enviado com Sucesso.", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Decodes the bytes as an image, saves it as img.bmp in the application's base directory and
    ''' returns that path. Each call overwrites the same file, and the same path is returned even
    ''' when decoding fails.
    ''' </summary>
    Private Function ImagemdeByte(img As [Byte]()) As String
        Try
            Dim ms As New IO.MemoryStream(img)
            Dim bm As Bitmap
            Dim i As Image = Image.FromStream(ms)

            bm = i
            bm.Save(AppDomain.CurrentDomain.BaseDirectory & "img.bmp", Imaging.ImageFormat.Bmp)

            bm.Dispose()
            ms.Dispose()

            Return AppDomain.CurrentDomain.BaseDirectory & "img.bmp"
        Catch ex As Exception

        End Try

        Return AppDomain.CurrentDomain.BaseDirectory & "img.bmp"
    End Function

    ''' <summary>
    ''' Chooses an image source: an existing filePath first, then the bundled resource when no bytes
    ''' are given, otherwise the bytes written to disk by ImagemdeByte. It then reads that file
    ''' fully into a byte array.
    ''' </summary>
    Private Function carregaImagem(Optional img As [Byte]() = Nothing, Optional filePath As String = "") As Byte()
        Dim byteImage As Byte()
        byteImage = Nothing
        Dim imagem
        If IO.File.Exists(filePath) = True Then
            imagem = filePath
        Else
            If img Is Nothing Then
                imagem = My.Resources.semFotoPreto128
            Else
                imagem = ImagemdeByte(img)
            End If
        End If

        ' If opening or reading fails, the exception is swallowed and Nothing is returned.
        Dim ofs As IO.FileStream = Nothing
        Try
            ofs = New IO.FileStream(CStr(imagem), IO.FileMode.Open, IO.FileAccess.Read)
            Dim br As New IO.BinaryReader(ofs)
            byteImage = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))
            Return byteImage
        Catch ex As Exception

        Finally
            GC.Collect()
        End Try
        Return byteImage
    End Function

    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0 with 2 ms pauses; the next step makes n 1.5, which
    ''' exceeds 1.1 and ends the loop.
    ''' </summary>
    Public Sub fade_in()
        Dim n As Double = 0
        Do
            Me.Opacity = n
            Me.Refresh()
            Thread.Sleep(2)
            n += 0.5
        Loop While n <= 1.1
    End Sub
    ''' <summary>
    ''' Centres on the primary screen; the Double results are rounded when assigned to Top and Left.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub


    ''' <summary>
    ''' Gives the form the size of the working area of the screen under its top-left corner and
    ''' moves it to point 0,0.
    ''' </summary>
    Private Sub Maximizar()
        Dim r As Rectangle
        Dim mc As Screen = Screen.FromPoint(Me.Location)

        r = mc.WorkingArea
        Me.Size = r.Size
        Me.Location = Drawing.Point.Empty
    End Sub

    ''' <summary>
    ''' Binds the four DataSet tables to the report by name, puts it in the viewer and shows the
    ''' form.
    ''' </summary>
    Private Sub Visualizar()

        crFicha = New rptML1


        crFicha.Load()


        crFicha.Database.Tables.Item("dtParametros").SetDataSource(ds.Tables("dtParametros"))
        crFicha.Database.Tables.Item("dtAgrupado").SetDataSource(ds.Tables("dtAgrupado"))
        crFicha.Database.Tables.Item("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
        crFicha.Database.Tables.Item("dtDetalhado").SetDataSource(ds.Tables("dtDetalhado"))

        CrystalReportViewer1.ReportSource = crFicha


        CrystalReportViewer1.Refresh()

        Me.Show()

        CriarPDF()
    End Sub

    Public Sub CriarPDF()

    End Sub

    ''' <summary>
    ''' Same binding as Visualizar, then prints from the viewer without calling Show.
    ''' </summary>
    Private Sub Imprimir()

        crFicha = New rptML1


        crFicha.Load()


        crFicha.Database.Tables.Item("dtParametros").SetDataSource(ds.Tables("dtParametros"))
        crFicha.Database.Tables.Item("dtAgrupado").SetDataSource(ds.Tables("dtAgrupado"))
        crFicha.Database.Tables.Item("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
        crFicha.Database.Tables.Item("dtDetalhado").SetDataSource(ds.Tables("dtDetalhado"))


        CrystalReportViewer1.ReportSource = crFicha
        CrystalReportViewer1.Refresh()
        CrystalReportViewer1.PrintReport()

        CriarPDF()
    End Sub

    ''' <summary>
    ''' Fills the header labels and enables tm1, so the fade and resize happen on the timer's tick
    ''' rather than during Load.
    ''' </summary>
    Private Sub frmPrinterML_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' This static setting turns off cross-thread access checks for every control in the
        ' process, not just this form.
        Control.CheckForIllegalCrossThreadCalls = False

        ' Appends the user number to whatever text the label already holds from the designer.
        lblUsuario.Text += usuario.NUsuario.ToString

        Dim v As System.Version
        v = My.Application.Info.Version
        ' The version shown comes from the executing assembly and is followed by the logged-in
        ' company's CGC and trade name.
        lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        v = Nothing

        NsLabel1.Text = lblRotuloValue1 & "  " & lblRotuloValue2

        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Prompts in turn for sender address, sender name, subject and message. An empty answer keeps
    ''' the current value, or, when that is also empty, warns and uses the Dados of the rows with
    ''' CHAVE 54, 55 and 56.
    ''' </summary>
    Private Sub obtbtnTrocar(sender As Object, e As EventArgs)

        Dim dvConfiGeral As New DataView
        dvConfiGeral = New DataView(dtConfigGeral)
        Dim filtro As String
        Dim NomeRemetente As String
        filtro = "CHAVE = 54"
        dvConfiGeral.RowFilter = filtro
        If dvConfiGeral.Count > 0 Then
            NomeRemetente = dvConfiGeral.Item(0).Row("Dados").ToString
        End If
        filtro = "CHAVE = 55"
        dvConfiGeral.RowFilter = filtro
        Dim Assunto As String
        If dvConfiGeral.Count > 0 Then
            Assunto = dvConfiGeral.Item(0).Row("Dados").ToString
        End If
        filtro = "CHAVE = 56"
        dvConfiGeral.RowFilter = filtro
        Dim Msgpadrao As String
        If dvConfiGeral.Count > 0 Then
            Msgpadrao = dvConfiGeral.Item(0).Row("Dados").ToString
        End If

        frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o Email do ", " REMETENTE.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtRemetente.Text = frmModalGlobalImput.Text.Trim
            ' An address rejected by ValidaEmail ends the method at once, with the rejected text
            ' already in txtRemetente and the later prompts skipped.
            If Not ValidaEmail(txtRemetente.Text.ToString.Trim) Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Dados incorretos !!!.", "Este não é um email Válido.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If

        frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o NOME de ", " QUEM ESTÁ ENVIANDO.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtNomeRemetente.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtNomeRemetente.Text.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo SEU NOME." & vbNewLine & "O sistema atribuirá o nome : " & NomeRemetente, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtNomeRemetente.Text = NomeRemetente
            End If
        End If

        frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o ASSUNTO do ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtAssunto.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtAssunto.Text.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UM ASSUNTO." & vbNewLine & "O sistema atribuirá o valor : " & Assunto, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtAssunto.Text = Assunto
            End If
        End If

        frmModalGlobalImput = New Solar.Core.MetroImputBox("Diga do que se trata este ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtMensagem.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtMensagem.Text.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UMA MENSAGEM para quem vai receber o email." & vbNewLine & "O sistema atribuirá o valor : " & Msgpadrao, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtMensagem.Text = Msgpadrao
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a valid address to the visible combo every time, but to the recipient list only once;
    ''' adding the same address twice leaves two entries in the combo and one in the list.
    ''' </summary>
    Private Sub obtnadd(sender As Object, e As EventArgs)
        If oListaEmailsdestino Is Nothing Then
            oListaEmailsdestino = New ToolStripComboBox
        End If

        If ValidaEmail(txtEmailpara.Text.Trim) = True Then
            txtEmailpara.Items.Add(txtEmailpara.Text)
            If Not oListaEmailsdestino.Items.Contains(txtEmailpara.Text.Trim) Then
                oListaEmailsdestino.Items.Add(txtEmailpara.Text.Trim)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a file; its path is added to the combo and the attachment list only when
    ''' the list does not already hold it.
    ''' </summary>
    Private Sub obtnFindAnexos(sender As Object, e As EventArgs)

        Dim openFile As New OpenFileDialog
        openFile.Title = "Selecione qualquer documento."
        If openFile.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        End If
        txtAnexos.Text = openFile.FileName
        If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
            oListaArquivosAnexo.Items.Add(txtAnexos.Text)
            txtAnexos.Items.Add(openFile.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Removes the current text from both lists; when the visible combo becomes empty the recipient
    ''' list is cleared too, so no hidden recipients remain.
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
    ''' Attached to the form's KeyDown, so it runs only when the form receives the key. Enter adds a
    ''' valid address to both lists without a duplicate check.
    ''' </summary>
    Private Sub txtEmailpara_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ValidaEmail(txtEmailpara.Text.Trim) = True Then
                If oListaEmailsdestino Is Nothing Then
                    oListaEmailsdestino = New ToolStripComboBox
                End If
                txtEmailpara.Items.Add(txtEmailpara.Text)
                oListaEmailsdestino.Items.Add(txtEmailpara.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the typed path to both lists if it is not already listed; the file's existence is not
    ''' checked here.
    ''' </summary>
    Private Sub obttnaddAN(sender As Object, e As EventArgs)
        If oListaArquivosAnexo Is Nothing Then
            oListaArquivosAnexo = New ToolStripComboBox
        End If
        If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
            txtAnexos.Items.Add(txtAnexos.Text)
            oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Removes the current text from both attachment lists; text not present is ignored.
    ''' </summary>
    Private Sub obtnremoveAN(sender As Object, e As EventArgs)
        Try
            txtAnexos.Items.Remove(txtAnexos.Text)
            oListaArquivosAnexo.Items.Remove(txtAnexos.Text)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Also attached to the form's KeyDown, so one Enter runs both this and txtEmailpara_KeyDown,
    ''' adding an address and an attachment in the same keypress.
    ''' </summary>
    Private Sub txtAnexos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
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
    ''' Dispatches on the sender: the send button requires at least one entry in the visible
    ''' recipient combo before calling EnviarEmail, and the link label opens its address in the
    ''' default browser.
    ''' </summary>
    Private Sub DoWork(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripButton Then
            If txtEmailpara.Items.Count = 0 Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.", "Não existem destinatários de email nesta solicitação, logo não será possível prosseguir.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
            EnviarEmail()
        Else
            If TypeOf sender Is ToolStripLabel Then
                Process.Start("https://www.fornecedor.example")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finds the first ToolStrip among the viewer's child controls and appends the email and
    ''' attachment controls, replacing txtEmailpara and txtAnexos so the handlers read these new
    ''' combos. Exit For stops after that first toolbar.
    ''' </summary>
    Private Sub CrystalReportViewer1_Load(sender As Object, e As EventArgs) Handles CrystalReportViewer1.Load


        For Each c As Control In CrystalReportViewer1.Controls
            If TypeOf c Is ToolStrip Then

                Dim ts As ToolStrip = c

                Dim button As New ToolStripButton
                button.Image = My.Resources.mail_send
                button.ImageAlign = ContentAlignment.MiddleLeft
                button.TextAlign = ContentAlignment.MiddleRight
                button.Text = "Enviar Email"

                ts.Items.Add(button)
                txtEmailpara = New ToolStripComboBox
                txtEmailpara.Size = New Size(198, 20)
                ts.Items.Add(txtEmailpara)

                Dim buttonadd As New ToolStripButton
                buttonadd.Image = My.Resources.add16Preto
                buttonadd.ImageAlign = ContentAlignment.MiddleLeft
                buttonadd.TextAlign = ContentAlignment.MiddleRight
                buttonadd.ToolTipText = "Adicionar Email"
                ts.Items.Add(buttonadd)

                Dim buttonremove As New ToolStripButton
                buttonremove.Image = My.Resources.lixeira16Preto
                buttonremove.ImageAlign = ContentAlignment.MiddleLeft
                buttonremove.TextAlign = ContentAlignment.MiddleRight
                buttonremove.ToolTipText = "Remover Email"
                ts.Items.Add(buttonremove)

                txtAnexos = New ToolStripComboBox
                txtAnexos.Size = New Size(198, 20)
                ts.Items.Add(txtAnexos)

                Dim buttonaddAnexos As New ToolStripButton
                buttonaddAnexos.Image = My.Resources.buscarAnexosPastaPreto16
                buttonaddAnexos.ImageAlign = ContentAlignment.MiddleLeft
                buttonaddAnexos.TextAlign = ContentAlignment.MiddleRight
                buttonaddAnexos.ToolTipText = "Adicionar mais Anexos"
                ts.Items.Add(buttonaddAnexos)

                Dim buttonaddAN As New ToolStripButton
                buttonaddAN.Image = My.Resources.anexopreto16
                buttonaddAN.ImageAlign = ContentAlignment.MiddleLeft
                buttonaddAN.TextAlign = ContentAlignment.MiddleRight
                buttonaddAN.ToolTipText = "Adicionar Anexos"
                ts.Items.Add(buttonaddAN)
                Dim buttonremoveAN As New ToolStripButton
                buttonremoveAN.Image = My.Resources.lixeira16Preto
                buttonremoveAN.ImageAlign = ContentAlignment.MiddleLeft
                buttonremoveAN.TextAlign = ContentAlignment.MiddleRight
                buttonremoveAN.ToolTipText = "Remover Anexos"
                ts.Items.Add(buttonremoveAN)
                Dim labelS As New ToolStripLabel

                labelS.Text = "https://www.fornecedor.example"
                labelS.IsLink = True
                labelS.Alignment = ToolStripItemAlignment.Right
                ts.Items.Add(labelS)

                AddHandler buttonadd.Click, AddressOf obtnadd
                AddHandler buttonaddAN.Click, AddressOf obttnaddAN
                AddHandler buttonremoveAN.Click, AddressOf obtnremoveAN
                AddHandler buttonremove.Click, AddressOf obttnremove
                AddHandler button.Click, AddressOf DoWork
                AddHandler labelS.Click, AddressOf DoWork
                AddHandler buttonaddAnexos.Click, AddressOf obtnFindAnexos
                Exit For
            End If
        Next

        ' Copies recipients gathered before the viewer loaded into the new combo; its text is set
        ' only from the item at index 1, so it needs at least two recipients.
        If Not oListaEmailsdestino Is Nothing Then
            If oListaEmailsdestino.Items.Count <> 0 Then
                For i = 0 To oListaEmailsdestino.Items.Count - 1
                    If i = 1 Then
                        txtEmailpara.Text = oListaEmailsdestino.Items(i)
                    End If
                    txtEmailpara.Items.Add(oListaEmailsdestino.Items(i))
                Next
            End If
        End If

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs)
        Me.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Closes the form; the handler above this one, which disposes it, is not attached through
    ''' Handles.
    ''' </summary>
    Private Sub NsControlButton1_Click_1(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Disabling the timer first makes the fade and resize run once.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        fade_in()
        Maximizar()
    End Sub
End Class
