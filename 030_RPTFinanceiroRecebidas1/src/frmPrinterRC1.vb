' Builds a received-accounts report from a dataset supplied by the caller and either shows it in
' an embedded report viewer or prints it, then lets the user email the same report as a PDF. The
' constructor stores the period, four filter flags, a model number and the caller's data, then
' calls GerarRelatorio, which merges a one-row parameter table with the caller's company and
' receipts tables into ds. Visualizar or Imprimir then chooses one report layout from modeloRpt
' and the flags, binds it to ds and keeps it in the matching crFicha field. When the viewer loads,
' its toolbar gains controls for recipients and attachments, and EnviarEmail exports that same
' stored layout to a temp PDF before passing everything to the mailer, so sending depends on a
' layout having been built first.
Imports CrystalDecisions.Shared
Imports Cadastro.BLL
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports System.Data
Imports CrystalDecisions.Windows
Imports Solar.Core

Public Class frmPrinterRC1

    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable
    ''' <summary>
    ''' One field per report layout. Visualizar or Imprimir creates only the layout the current
    ''' flags select, and EnviarEmail later exports that same instance, so each field stays Nothing
    ''' until its combination has been built.
    ''' </summary>
    Dim crFicha As rptRC1
    Dim crFicha2 As rptRC2
    Dim crFicha3 As rptRC3_
    Dim crFicha4 As rptRC4_
    Dim crFicha5 As rptRC5_
    Dim crFicha6 As rptRC6_
    Dim crFicha7 As rptRC7_
    Dim crFicha8 As rptRC8_
    Dim crFicha9 As rptRC9
    ''' <summary>
    ''' Layout used when modeloRpt is 13; its receipts table has a different name inside the report
    ''' but is still fed from dtRecebidas1.
    ''' </summary>
    Dim crFicha13 As rptCRB
    ''' <summary>
    ''' Reused for every message box the form shows; each new dialog replaces the reference to the
    ''' previous one.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form
    ''' <summary>
    ''' Reused for each input prompt in obtbtnTrocar; the typed answer is read back from its Text
    ''' property.
    ''' </summary>
    Dim frmModalGlobalImput As Form = New Form
    Dim arquivoTemp As String
    ''' <summary>
    ''' Created anew on every send, so no mailer settings carry over between sends.
    ''' </summary>
    Dim emailUD As EmailUnidanfe.BLL.emailExt
    ''' <summary>
    ''' Recipient addresses handed to the mailer. The constructor may replace this with the caller's
    ''' list, which can be Nothing, so the handlers that add addresses re-create it when needed.
    ''' </summary>
    Dim oListaEmailsdestino As New ToolStripComboBox
    ''' <summary>
    ''' Full paths of the files to attach; the exported report PDF is added here the first time a
    ''' send builds it, alongside any files the user picked.
    ''' </summary>
    Dim oListaArquivosAnexo As New ToolStripComboBox
    ''' <summary>
    ''' Placeholder combos; CrystalReportViewer1_Load swaps both for new instances placed on the
    ''' viewer toolbar, and the handlers work with those.
    ''' </summary>
    Dim txtAnexos As New ToolStripComboBox
    Dim txtEmailpara As New ToolStripComboBox
    ''' <summary>
    ''' Sender details that, when filled, win over the configuration values in EnviarEmail; an empty
    ''' box falls back to configuration.
    ''' </summary>
    Dim txtRemetente As New ToolStripTextBox
    Dim txtAssunto As New ToolStripTextBox
    Dim txtNomeRemetente As New ToolStripTextBox
    Dim txtMensagem As New ToolStripTextBox
    ''' <summary>
    ''' Dataset actually bound to the reports: the parameter table plus copies of the caller's
    ''' company and receipts tables.
    ''' </summary>
    Dim ds As DataSet
    ''' <summary>
    ''' Caller-supplied dataset; GerarRelatorio expects it to hold tables named dtEmpresa and
    ''' dtRecebidas1.
    ''' </summary>
    Dim dsVeio As DataSet
    Dim dini, dtfim As Date
    ''' <summary>
    ''' Filter flags passed by the caller; together with modeloRpt they decide which layout is
    ''' built, bound and later exported.
    ''' </summary>
    Dim chkcli, chkcon, chkmov, grafico, chkven As Boolean
    ''' <summary>
    ''' 1 selects rptRC9 regardless of the flags; 13 selects rptCRB; any other value leaves the
    ''' choice to the flags alone.
    ''' </summary>
    Dim modeloRpt As Integer = 0
    Dim referenteA As String
    ''' <summary>
    ''' True shows the report in the viewer, False prints it without showing the form.
    ''' </summary>
    Dim Visualisar As Boolean
    Dim lblRotuloValue1 As String
    Dim lblRotuloValue2 As String
    Dim rotuloRelatorio As String
    ''' <summary>
    ''' Typed parameter table; GerarRelatorio adds one row with the period and flags and places this
    ''' table inside ds so every layout can read it.
    ''' </summary>
    Dim dtParametros As dsRecebidas1.dtParametrosDataTable = New dsRecebidas1.dtParametrosDataTable
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Drag state shared by the picture box, caption label and menu bar handlers, so a drag can
    ''' start on one and continue over another.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    ''' <summary>
    ''' While dragging, the form follows the cursor keeping the offset captured on MouseDown.
    ''' Example: cursor at x 500 with Left 300 gives mousex 200; moving the cursor to x 550 sets
    ''' Left to 350.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' Records the cursor position relative to the form's top-left corner, in screen
        ' coordinates, so the form does not jump when the drag starts.
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag behaviour for the caption label, using the same flag and offsets.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same again for the menu bar, so the window can be moved from any of these three areas.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Only builds the controls; without the data arguments no report is generated and fields such
    ''' as usuario stay empty.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Stores the caller's data, builds the controls and immediately generates the report, so
    ''' constructing the form is what shows or prints it. Optional Boolean flags left out arrive as
    ''' False.
    ''' </summary>
    Public Sub New(ByVal _pathApp As String, _
                   ByVal _usuario As Loguin.Entidades.Key_Usuario, _
                   ByVal _DadosEmpresaLogada As Key.Entidades.Key_Empresa, _
                   ByVal LinhaConexao As String, _
                   ByVal _lblRotuloValue1 As String, _
                   ByVal _lblRotuloValue2 As String, _
                   ByVal _rotuloRelatorio As String, _
                   ByVal _Visualisar As Boolean, _
                   ByVal _referenteA As String, _
                   Optional ByVal _oListaEmailsdestino As ToolStripComboBox = Nothing, _
                   Optional ByVal _dtConfigGeral As DataTable = Nothing, _
                   Optional ByVal _dini As Date? = Nothing, _
                   Optional ByVal _dtfim As Date? = Nothing, _
                   Optional ByVal _chkcli As Boolean = Nothing, _
                   Optional ByVal _chkcon As Boolean = Nothing, _
                   Optional ByVal _chkmov As Boolean = Nothing, _
                   Optional ByVal _chkven As Boolean = Nothing, _
                   Optional ByVal _ds As DataSet = Nothing, _
                   Optional ByVal _grafico As Boolean = Nothing, _
                   Optional ByVal _modeloRpt As Integer = 0)

        ' On a newly constructed form dsVeio is still Nothing, so Dispose raises; the empty Catch
        ' discards that exception.
        Try
            dsVeio.Dispose()
        Catch ex As Exception

        End Try
        dsVeio = New DataSet

        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Visualisar = _Visualisar
        referenteA = _referenteA
        chkcli = _chkcli
        chkcon = _chkcon
        chkmov = _chkmov
        chkven = _chkven
        ' Replaces the fresh dataset with the caller's one; if the caller passes Nothing, the
        ' merge in GerarRelatorio raises and its error box is shown instead of the report.
        dsVeio = _ds
        grafico = _grafico
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        ' Both fields point at the same combo until CrystalReportViewer1_Load gives txtEmailpara
        ' its own instance.
        oListaEmailsdestino = _oListaEmailsdestino
        txtEmailpara = _oListaEmailsdestino
        dtConfigGeral = _dtConfigGeral
        modeloRpt = _modeloRpt
        ' Both dates are required in practice: Value raises on an empty Nullable. Converting to
        ' short-date text and back drops the time of day, so 14:30 on a date becomes midnight of
        ' that date.
        dini = FormatDateTime(_dini.Value, DateFormat.ShortDate)
        dtfim = FormatDateTime(_dtfim.Value, DateFormat.ShortDate)

        InitializeComponent()
        GerarRelatorio()
    End Sub

#Region "Form Funções"
    Sub fade_in()
        Dim i As Double

        ' i takes 0, 0.5 and 1.0; the next value 1.5 is past the 1.1 limit, so the form reaches
        ' full opacity after three refreshes with a 2 ms pause between them.
        For i = 0 To 1.1 Step 0.5

            Me.Opacity = i
            Me.Refresh()
            Threading.Thread.Sleep(2)
        Next
    End Sub
    Sub CentralizaForm()
        ' Centres on the primary screen. Example: a 1080-pixel-high screen and a 600-pixel-high
        ' form give Top 240.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    Private Sub Maximizar()
        ' Picks the monitor containing the form's top-left corner and takes its working area,
        ' which leaves out the taskbar.
        Dim TelaAt As Screen = Screen.FromPoint(Me.Location)
        Me.Size = TelaAt.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub
#End Region
    Sub GerarRelatorio()
        Try
            Try
                ' Frees a dataset from an earlier run; on the first call ds is Nothing and the
                ' exception is swallowed.
                ds.Dispose()
            Catch ex As Exception
            End Try
            ds = New DataSet

            Dim drParametros As DataRow
            drParametros = dtParametros.NewRow
            ' Dates go into the parameter row as short-date text, formatted with the current
            ' culture.
            drParametros.Item("dtIni") = FormatDateTime(Me.dini, DateFormat.ShortDate)
            drParametros.Item("dtfim") = FormatDateTime(Me.dtfim, DateFormat.ShortDate)
            drParametros.Item("chkcli") = Me.chkcli
            drParametros.Item("chkcon") = Me.chkcon
            drParametros.Item("chkmov") = Me.chkmov
            drParametros.Item("chkven") = Me.chkven
            drParametros.Item("grafico") = Me.grafico
            ' AcceptChanges commits the new row so it is treated as unchanged data when the table
            ' is placed in ds.
            dtParametros.Rows.Add(drParametros)
            dtParametros.AcceptChanges()
            ' The parameter table itself, not a copy, is added; a DataTable can belong to only one
            ' DataSet at a time.
            Me.ds.Tables.Add(dtParametros)
            Me.ds.AcceptChanges()
            ' Merge copies schema and rows of the company and receipts tables into ds under the
            ' same names, which are the names the layouts bind to; a missing table in dsVeio ends
            ' in the Catch below.
            ds.Merge(dsVeio.Tables("dtEmpresa"))
            ds.AcceptChanges()
            ds.Merge(dsVeio.Tables("dtRecebidas1"))
            ds.AcceptChanges()

            ' Both paths build and bind the layout; only the final step differs between showing
            ' the form and printing.
            If Me.Visualisar = True Then
                Visualizar()
            Else
                Imprimir()
            End If
        Catch ex As Exception
            ' Any failure while building, binding, showing or printing ends here with the
            ' exception text in a modal box.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message + vbNewLine + "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Exports the selected layout to a PDF in the temp folder, adds it to the attachment list and
    ''' hands recipients, attachments and sender details to the mailer. A success box appears only
    ''' when the mailer returns True.
    ''' </summary>
    Sub EnviarEmail()
        Dim rtm_ As Boolean = False
        Try
            '--------------------------------------------------------EMAIL---------------------------------------------------

            Dim valor As String = ""
            Dim CFiltro As String
            Dim m_dataView As DataView = New DataView()
            '49	Assunto Padrão UD
            '50	Email de Envio UD
            '51	Email de Envio UD 2
            '52	Email de Envio UD 3
            '53	Email de Envio UD 4
            '54	Nome do Remetente Padrão UD
            '55	Assunto do Email Padrão UD
            '56	Mensagem no Corpo do Email Padrão UD
            m_dataView = New DataView(dtConfigGeral)
            ' Configuration rows are looked up by key in the CHAVE column and read from the Dados
            ' column; a missing key leaves the value empty. Key 49 supplies the default sender
            ' address.
            CFiltro = "CHAVE = 49"
            m_dataView.RowFilter = CFiltro
            If m_dataView.Count > 0 Then
                valor = m_dataView(0).Row.Item("Dados").ToString
            End If
            Dim valor1 As String = ""
            CFiltro = "CHAVE = 50"
            m_dataView.RowFilter = CFiltro
            If m_dataView.Count > 0 Then
                valor1 = m_dataView(0).Row.Item("Dados").ToString
            End If

            ' The key 49 address is kept only when key 50 also holds a value; otherwise it is
            ' cleared before use.
            If valor1.Trim = "" Then
                valor = ""
            End If
            ' Order of precedence for the sender address: text already in txtRemetente, then the
            ' configured default, then a fixed fallback address.
            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = valor.Trim
            End If
            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = "arquivos@empresa.example"
            End If
            Dim valor2 As String = ""
            CFiltro = "CHAVE = 54"
            m_dataView.RowFilter = CFiltro
            If m_dataView.Count > 0 Then
                valor2 = m_dataView(0).Row.Item("Dados").ToString
            End If

            emailUD = New EmailUnidanfe.BLL.emailExt
            emailUD.DadosEmpresaLogada = DadosEmpresaLogada
            emailUD.executavelUninfe = executavelUninfe
            emailUD.EmailRemetente = txtRemetente.Text
            ' A typed sender name wins; otherwise the key 54 value is used, which may be empty
            ' when that key is missing.
            If txtNomeRemetente.Text.Trim = "" Then
                emailUD.NomeRemetente = valor2
            Else
                emailUD.NomeRemetente = txtNomeRemetente.Text.Trim
            End If

            emailUD.Destinatarios = oListaEmailsdestino
            If txtAssunto.Text.Trim = "" Then
                ' The default subject is built from the report caption passed through
                ' PreparaStringNFe, followed by .pdf.
                emailUD.Assunto = "Email do Documento : " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(rotuloRelatorio, True, False) & ".pdf"
            Else
                emailUD.Assunto = txtAssunto.Text.Trim
            End If
            Dim msg As String = "Este email foi enviado com conteúdo em anexo." & vbNewLine & _
            "Favor Conferir o(s) anexo(s) e confirmar o recebimento deste email para que o mesmo sirva de protocolo para esta conversa."
            If txtMensagem.Text.Trim <> "" Then
                msg = txtMensagem.Text.Trim
            End If

            Dim localLogo As String = System.IO.Path.GetTempPath
            ' The PDF path is the temp folder plus the caption prepared with different flags than
            ' the subject, plus .pdf, so the same caption always maps to the same file and a
            ' resend reuses it.
            Dim namefile As String = localLogo & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(rotuloRelatorio, True, True) & ".pdf"

            If oListaArquivosAnexo Is Nothing Then oListaArquivosAnexo = New ToolStripComboBox

            ' First send with no attachments yet: any file left at that path is deleted and the
            ' layout exported fresh. Later sends export only when this path is not already listed,
            ' so a PDF listed once is attached as it is.
            If oListaArquivosAnexo.Items.Count = 0 Then
                If IO.File.Exists(namefile) Then
                    IO.File.Delete(namefile)
                End If

                ' Mirrors the selection in Visualizar and Imprimir and uses the instance they
                ' created; modeloRpt 1 takes precedence over the flags.
                If modeloRpt = 1 Then
                    crFicha9.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                Else
                    ' The flag conditions exclude one another, so at most one export runs for a
                    ' given combination.
                    If chkcli = False And chkcon = False And chkmov = False And chkven = False Then
                        crFicha.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                    End If
                    If chkcli = False And chkcon = False And chkmov = True And chkven = False Then
                        crFicha2.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                    End If
                    If chkcli = True And chkcon = False And chkmov = True And chkven = False Then
                        crFicha3.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                    End If
                    If chkcli = False And chkcon = False And chkmov = False And chkven = True Then
                        crFicha4.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                    End If
                    If chkcli = True And chkcon = False And chkmov = False And chkven = True Then
                        crFicha5.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                    End If
                    If chkcli = True And chkcon = False And chkmov = False And chkven = False Then
                        crFicha6.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                    End If
                    If chkcli = False And chkcon = True And chkmov = False And chkven = False Then
                        crFicha7.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                    End If
                    If chkcli = True And chkcon = True And chkmov = False And chkven = False Then
                        crFicha8.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                    End If
                End If
                ' Listing the path is what makes CriarEmailUnidanfe attach the exported report.
                oListaArquivosAnexo.Items.Add(namefile)
            Else
                If Not oListaArquivosAnexo.Items.Contains(namefile) Then
                    oListaArquivosAnexo.Items.Add(namefile)


                    If modeloRpt = 1 Then
                        crFicha9.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                    Else
                        If chkcli = False And chkcon = False And chkmov = False And chkven = False Then
                            crFicha.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                        End If
                        If chkcli = False And chkcon = False And chkmov = True And chkven = False Then
                            crFicha2.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                        End If
                        If chkcli = True And chkcon = False And chkmov = True And chkven = False Then
                            crFicha3.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                        End If
                        If chkcli = False And chkcon = False And chkmov = False And chkven = True Then
                            crFicha4.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                        End If
                        If chkcli = True And chkcon = False And chkmov = False And chkven = True Then
                            crFicha5.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                        End If
                        If chkcli = True And chkcon = False And chkmov = False And chkven = False Then
                            crFicha6.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                        End If
                        If chkcli = False And chkcon = True And chkmov = False And chkven = False Then
                            crFicha7.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                        End If
                        If chkcli = True And chkcon = True And chkmov = False And chkven = False Then
                            crFicha8.ExportToDisk(ExportFormatType.PortableDocFormat, namefile)
                        End If
                    End If

                End If
            End If

            ' The attachment and recipient combos are handed over as objects, together with the
            ' configuration table, a fixed title text and the caption-based file name.
            emailUD.Anexo = oListaArquivosAnexo
            rtm_ = emailUD.CriarEmailUnidanfe(dtConfigGeral, oListaArquivosAnexo, oListaEmailsdestino, "DEMONSTRATIVO DE CONTAS RECEBIDAS MODELO 1.", rotuloRelatorio & ".pdf", ".pdf", False, True)
            '--------------------------------------------------------EMAIL---------------------------------------------------
        Catch ex As Exception
            ' On failure the error text is shown; rtm_ stays False, so the success box in Finally
            ' is skipped.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao processar o email.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If rtm_ = True Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece estar OK.", "Seu email parece ter sido enviado com Sucesso.", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Builds the layout chosen by modeloRpt and the flags, binds it to the three tables of ds and
    ''' shows the form with it in the viewer.
    ''' </summary>
    Private Sub Visualizar()
        If modeloRpt = 1 Then
            ' Load prepares the report definition before its tables are bound; each Database table
            ' name must match a table in ds or SetDataSource raises.
            crFicha9 = New rptRC9
            crFicha9.Load()
            crFicha9.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            crFicha9.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
            crFicha9.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            Me.CrystalReportViewer1.ReportSource = crFicha9
        Else
            ' The conditions exclude one another, so at most one of these eight layouts is created
            ' and assigned to the viewer.
            If chkcli = False And chkcon = False And chkmov = False And chkven = False Then
                crFicha = New rptRC1
                crFicha.Load()
                crFicha.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha
            End If
            If chkcli = False And chkcon = False And chkmov = True And chkven = False Then
                crFicha2 = New rptRC2
                crFicha2.Load()
                crFicha2.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha2.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha2.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha2
            End If
            If chkcli = True And chkcon = False And chkmov = True And chkven = False Then
                crFicha3 = New rptRC3_
                crFicha3.Load()
                crFicha3.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha3.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha3.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha3
            End If
            If chkcli = False And chkcon = False And chkmov = False And chkven = True Then
                crFicha4 = New rptRC4_
                crFicha4.Load()
                crFicha4.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha4.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha4.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha4
            End If
            If chkcli = True And chkcon = False And chkmov = False And chkven = True Then
                crFicha5 = New rptRC5_
                crFicha5.Load()
                crFicha5.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha5.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha5.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha5
            End If
            If chkcli = True And chkcon = False And chkmov = False And chkven = False Then
                crFicha6 = New rptRC6_
                crFicha6.Load()
                crFicha6.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha6.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha6.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha6
            End If
            If chkcli = False And chkcon = True And chkmov = False And chkven = False Then
                crFicha7 = New rptRC7_
                crFicha7.Load()
                crFicha7.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha7.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha7.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha7
            End If
            If chkcli = True And chkcon = True And chkmov = False And chkven = False Then
                crFicha8 = New rptRC8_
                crFicha8.Load()
                crFicha8.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha8.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha8.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha8
            End If

            ' Checked after the flag blocks, so with modeloRpt 13 this layout replaces whatever
            ' the flags selected. Its receipts table is named dtPagasGeral in the report but
            ' receives dtRecebidas1.
            If Me.modeloRpt = 13 Then
                crFicha13 = New rptCRB
                crFicha13.Load()
                crFicha13.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha13.Database.Tables("dtPagasGeral").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha13.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha13
            End If
        End If

        Me.CrystalReportViewer1.Refresh()
        ' Reached from the constructor through GerarRelatorio, so constructing the form with
        ' Visualisar True is what displays it.
        Me.Show()
    End Sub

    ''' <summary>
    ''' Same selection and binding as Visualizar, but the report is printed through the viewer and
    ''' the form is not shown by this method.
    ''' </summary>
    Private Sub Imprimir()
        If modeloRpt = 1 Then
            crFicha9 = New rptRC9
            crFicha9.Load()
            crFicha9.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
            crFicha9.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
            crFicha9.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            CrystalReportViewer1.ReportSource = crFicha9
        Else
            If chkcli = False And chkcon = False And chkmov = False And chkven = False Then
                crFicha = New rptRC1
                crFicha.Load()
                crFicha.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha
            End If
            If chkcli = False And chkcon = False And chkmov = True And chkven = False Then
                crFicha2 = New rptRC2
                crFicha2.Load()
                crFicha2.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha2.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha2.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha2
            End If
            If chkcli = True And chkcon = False And chkmov = True And chkven = False Then
                crFicha3 = New rptRC3_
                crFicha3.Load()
                crFicha3.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha3.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha3.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha3
            End If
            If chkcli = False And chkcon = False And chkmov = False And chkven = True Then
                crFicha4 = New rptRC4_
                crFicha4.Load()
                crFicha4.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha4.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha4.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha4
            End If
            If chkcli = True And chkcon = False And chkmov = False And chkven = True Then
                crFicha5 = New rptRC5_
                crFicha5.Load()
                crFicha5.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha5.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha5.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha5
            End If
            If chkcli = True And chkcon = False And chkmov = False And chkven = False Then
                crFicha6 = New rptRC6_
                crFicha6.Load()
                crFicha6.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha6.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha6.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha6
            End If
            If chkcli = False And chkcon = True And chkmov = False And chkven = False Then
                crFicha7 = New rptRC7_
                crFicha7.Load()
                crFicha7.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha7.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha7.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha7
            End If
            If chkcli = True And chkcon = True And chkmov = False And chkven = False Then
                crFicha8 = New rptRC8_
                crFicha8.Load()
                crFicha8.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha8.Database.Tables("dtRecebidas1").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha8.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha8
            End If

            If Me.modeloRpt = 13 Then
                crFicha13 = New rptCRB
                crFicha13.Load()
                crFicha13.Database.Tables("dtParametros").SetDataSource(ds.Tables("dtParametros"))
                crFicha13.Database.Tables("dtPagasGeral").SetDataSource(ds.Tables("dtRecebidas1"))
                crFicha13.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
                Me.CrystalReportViewer1.ReportSource = crFicha13
            End If
        End If

        Me.CrystalReportViewer1.Refresh()
        ' PrintReport prints whatever layout was assigned to ReportSource above.
        CrystalReportViewer1.PrintReport()
    End Sub

    Private Sub frmPrinterRC1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Switches off the cross-thread access check, which is a shared setting for all controls.
        Control.CheckForIllegalCrossThreadCalls = False
        ' usuario and DadosEmpresaLogada come from the full constructor; with the parameterless
        ' one they are Nothing and these lines raise.
        lblUsuario.Text += usuario.NUsuario.ToString
        Dim versao As System.Version = My.Application.Info.Version
        ' Shows the executing assembly's version plus the logged company's identification.
        Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        versao = Nothing

        ' Caption combines the two label texts passed to the constructor.
        lblRotulo.Text = lblRotuloValue1 + "  " + lblRotuloValue2
        ' The fade and maximize wait for the first timer tick, after loading has finished.
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Prompts in turn for sender address, sender name, subject and message. An empty answer keeps
    ''' the current value or, when that is empty too, explains and uses configuration keys 54, 55 or
    ''' 56 in that order.
    ''' </summary>
    Private Sub obtbtnTrocar(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CFiltro As String
        Dim m_dataView As DataView = New DataView()
        m_dataView = New DataView(dtConfigGeral)
        '54	Nome do Remetente Padrão UD
        '55	Assunto do Email Padrão UD
        '56	Mensagem no Corpo do Email Padrão UD
        CFiltro = "CHAVE = 54"
        m_dataView.RowFilter = CFiltro
        Dim valor2 As String
        ' When a key is missing its value stays Nothing, and that Nothing is what the fallback
        ' below would assign.
        If m_dataView.Count > 0 Then
            valor2 = m_dataView(0).Row.Item("Dados").ToString
        End If
        CFiltro = "CHAVE = 55"
        m_dataView.RowFilter = CFiltro
        Dim valor3 As String
        If m_dataView.Count > 0 Then
            valor3 = m_dataView(0).Row.Item("Dados").ToString
        End If
        CFiltro = "CHAVE = 56"
        m_dataView.RowFilter = CFiltro
        Dim valor4 As String
        If m_dataView.Count > 0 Then
            valor4 = m_dataView(0).Row.Item("Dados").ToString
        End If

        frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o Email do ", " REMETENTE.", "", "")
        frmModalGlobalImput.ShowDialog()
        ' The typed address is stored first and then validated; an invalid one shows an error and
        ' skips the remaining prompts.
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtRemetente.Text = frmModalGlobalImput.Text.Trim
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(txtRemetente.Text.ToString.Trim) = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Dados incorretos !!!.", "Este não é um email Válido.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If
        frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o NOME de ", " QUEM ESTÁ ENVIANDO.", "", "")
        frmModalGlobalImput.ShowDialog()
        ' A typed name replaces the current one; with no answer, an existing name is kept.
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtNomeRemetente.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtNomeRemetente.Text.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo SEU NOME." & vbNewLine & "O sistema atribuirá o nome : " & valor2, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtNomeRemetente.Text = valor2
            End If
        End If
        frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o ASSUNTO do ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtAssunto.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtAssunto.Text.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UM ASSUNTO." & vbNewLine & "O sistema atribuirá o valor : " & valor3, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtAssunto.Text = valor3
            End If
        End If
        frmModalGlobalImput = New Solar.Core.MetroImputBox("Diga do que se trata este ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtMensagem.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtMensagem.Text.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UMA MENSAGEM para quem vai receber o email." & vbNewLine & "O sistema atribuirá o valor : " & valor4, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtMensagem.Text = valor4
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the typed address only after validation. The visible combo may collect duplicates,
    ''' while the recipient list stays distinct; DoWork checks the visible combo's count before
    ''' sending.
    ''' </summary>
    Private Sub obtnadd(ByVal sender As Object, ByVal e As System.EventArgs)
        If oListaEmailsdestino Is Nothing Then oListaEmailsdestino = New ToolStripComboBox
        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(txtEmailpara.Text.Trim) = True Then
            txtEmailpara.Items.Add(txtEmailpara.Text)
            If Not oListaEmailsdestino.Items.Contains(txtEmailpara.Text.Trim) Then oListaEmailsdestino.Items.Add(txtEmailpara.Text.Trim)
        End If
    End Sub
    Private Sub obtnFindAnexos(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ofile As New OpenFileDialog
        ofile.Title = "Selecione qualquer documento."
        ' Any dialog result other than Cancel adds the chosen path to both lists, unless it is
        ' already an attachment.
        If ofile.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            txtAnexos.Text = ofile.FileName
            If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
                oListaArquivosAnexo.Items.Add(txtAnexos.Text)
                txtAnexos.Items.Add(ofile.FileName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes the current text from both lists; once the visible combo is empty the recipient list
    ''' is cleared too, keeping the two in step. Errors are ignored.
    ''' </summary>
    Private Sub obttnremove(ByVal sender As Object, ByVal e As System.EventArgs)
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
    ''' Bound to the form's KeyDown rather than the combo's, so Enter reaches it only through the
    ''' form. txtAnexos_KeyDown handles the same event, so one Enter runs both. Here the address is
    ''' added without a duplicate check.
    ''' </summary>
    Private Sub txtEmailpara_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(txtEmailpara.Text.Trim) = True Then
                If oListaEmailsdestino Is Nothing Then oListaEmailsdestino = New ToolStripComboBox
                txtEmailpara.Items.Add(txtEmailpara.Text)
                oListaEmailsdestino.Items.Add(txtEmailpara.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds whatever path is typed in the attachment combo; the text is not checked for existence
    ''' here.
    ''' </summary>
    Private Sub obttnaddAN(ByVal sender As Object, ByVal e As System.EventArgs)
        If oListaArquivosAnexo Is Nothing Then oListaArquivosAnexo = New ToolStripComboBox
        If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
            txtAnexos.Items.Add(txtAnexos.Text)
            oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
        End If
    End Sub
    ''' <summary>
    ''' Removes the current attachment text from both lists; errors are ignored.
    ''' </summary>
    Private Sub obtnremoveAN(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            txtAnexos.Items.Remove(txtAnexos.Text)
            oListaArquivosAnexo.Items.Remove(txtAnexos.Text)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtAnexos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Empty text is ignored; otherwise the path is added to both lists once.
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
    ''' Shared handler for the send button and the link label, told apart by the sender's type.
    ''' Sending is refused while the visible recipient combo has no entries.
    ''' </summary>
    Private Sub DoWork(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf sender Is ToolStripButton Then
            If txtEmailpara.Items.Count = 0 Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.", "Não existem destinatários de email nesta solicitação, logo não será possível prosseguir.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                EnviarEmail()
            End If
        ElseIf TypeOf sender Is ToolStripLabel Then
            ' Opens the link label's address with the system's default handler.
            Process.Start("https://www.empresa.example")
        End If
    End Sub
    ''' <summary>
    ''' Extends the viewer's first ToolStrip with email and attachment controls and wires their
    ''' handlers; Exit For keeps them off any later toolbar.
    ''' </summary>
    Private Sub CrystalReportViewer1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load

        For Each ctl As Control In CrystalReportViewer1.Controls
            'find the first toolstrip and add a button to it
            If TypeOf ctl Is ToolStrip Then
                Dim ts As ToolStrip = CType(ctl, ToolStrip)

                Dim BtnToPdf As New ToolStripButton
                BtnToPdf.Image = My.Resources.mail_send
                BtnToPdf.ImageAlign = ContentAlignment.MiddleLeft
                BtnToPdf.TextAlign = ContentAlignment.MiddleRight
                BtnToPdf.Text = "Enviar Email"
                ts.Items.Add(BtnToPdf)

                ' The new combo replaces the field, so from here on txtEmailpara no longer shares
                ' its instance with oListaEmailsdestino.
                txtEmailpara = New ToolStripComboBox
                txtEmailpara.Size = New System.Drawing.Size(198, 20)
                ts.Items.Add(txtEmailpara)

                Dim Btnadd As New ToolStripButton
                Btnadd.Image = My.Resources.add16Preto
                Btnadd.ImageAlign = ContentAlignment.MiddleLeft
                Btnadd.TextAlign = ContentAlignment.MiddleRight
                Btnadd.ToolTipText = "Adicionar Email"
                ts.Items.Add(Btnadd)

                Dim Btnremove As New ToolStripButton
                Btnremove.Image = My.Resources.lixeira16Preto
                Btnremove.ImageAlign = ContentAlignment.MiddleLeft
                Btnremove.TextAlign = ContentAlignment.MiddleRight
                Btnremove.ToolTipText = "Remover Email"
                ts.Items.Add(Btnremove)

                txtAnexos = New ToolStripComboBox
                txtAnexos.Size = New System.Drawing.Size(198, 20)
                ts.Items.Add(txtAnexos)

                Dim btnfind As New ToolStripButton
                btnfind.Image = My.Resources.buscarAnexosPastaPreto16
                btnfind.ImageAlign = ContentAlignment.MiddleLeft
                btnfind.TextAlign = ContentAlignment.MiddleRight
                btnfind.ToolTipText = "Adicionar mais Anexos"
                ts.Items.Add(btnfind)

                Dim btnaddAN As New ToolStripButton
                btnaddAN.Image = My.Resources.anexopreto16
                btnaddAN.ImageAlign = ContentAlignment.MiddleLeft
                btnaddAN.TextAlign = ContentAlignment.MiddleRight
                btnaddAN.ToolTipText = "Adicionar Anexos"
                ts.Items.Add(btnaddAN)

                Dim btnremoveAN As New ToolStripButton
                btnremoveAN.Image = My.Resources.lixeira16Preto
                btnremoveAN.ImageAlign = ContentAlignment.MiddleLeft
                btnremoveAN.TextAlign = ContentAlignment.MiddleRight
                btnremoveAN.ToolTipText = "Remover Anexos"
                ts.Items.Add(btnremoveAN)

                ' Right-aligned link label; its Click goes to DoWork, which identifies it by type.
                Dim Link As New ToolStripLabel
                Link.Text = "https://www.empresa.example"
                Link.IsLink = True
                Link.Alignment = ToolStripItemAlignment.Right
                ts.Items.Add(Link)

                ' Handlers are attached only here, so the toolbar controls work only after the
                ' viewer has loaded.
                AddHandler Btnadd.Click, AddressOf obtnadd
                AddHandler btnaddAN.Click, AddressOf obttnaddAN
                AddHandler btnremoveAN.Click, AddressOf obtnremoveAN
                AddHandler Btnremove.Click, AddressOf obttnremove
                AddHandler BtnToPdf.Click, AddressOf DoWork
                AddHandler Link.Click, AddressOf DoWork
                AddHandler btnfind.Click, AddressOf obtnFindAnexos

                Exit For
            End If
        Next

        ' Copies preset recipients into the new combo so DoWork sees them; the combo's text is set
        ' only when there are at least two, and then to the second entry, at index 1.
        If oListaEmailsdestino IsNot Nothing Then
            If oListaEmailsdestino.Items.Count <> 0 Then
                For _qtdItems As Integer = 0 To oListaEmailsdestino.Items.Count - 1
                    If _qtdItems = 1 Then
                        txtEmailpara.Text = oListaEmailsdestino.Items.Item(_qtdItems)
                    End If
                    txtEmailpara.Items.Add(oListaEmailsdestino.Items.Item(_qtdItems))
                Next
            End If
        End If

    End Sub
    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
        GC.Collect()
    End Sub
    Private Sub NsControlButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        ' Close raises the normal closing events for the form.
        Me.Close()
    End Sub
    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        ' Minimizes the window from its own control button.
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        ' Disables itself first so the fade and maximize run only once.
        tm1.Enabled = False
        fade_in()
        Maximizar()
    End Sub

End Class
