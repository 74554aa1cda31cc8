' Builds a person report from DataTables the caller passes in, together with the logged-in
' company's data, then shows it or prints it through a Crystal Reports viewer and can email it as
' a PDF export. The constructor stores its inputs and calls GerarRelatorio. That method fills a
' DataSet of typed tables and hands off to Visualizar or Imprimir, chosen by the Visualisar flag.
' The viewer's Load handler adds recipient and attachment controls to the viewer's toolbar. Their
' handlers fill oListaEmailsdestino and oListaArquivosAnexo, which EnviarEmail reads when the send
' button is routed through DoWork. A timer enabled in the form's Load fades the form in and
' resizes it once, and three pairs of mouse handlers share one drag state so the borderless form
' can be moved.
Imports System.IO
Imports System.Drawing
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports EmailUnidanfe.BLL
Imports Loguin.Entidades
Imports Loguin.BLL
Imports Key.Entidades
Imports Solar.Core
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmPrint

    ''' <summary>
    ''' Single-person report instance, created in Visualizar or Imprimir when _qual is 0 and later
    ''' exported to PDF by EnviarEmail.
    ''' </summary>
    Dim crFicha As rptFicha
    Dim crLista As rptListaCompleta
    ''' <summary>
    ''' Reused modal holders: each prompt or message creates a new MetroImputBox or MetroMessageBox
    ''' and assigns it here before ShowDialog.
    ''' </summary>
    Dim frmModalGlobalImput As New System.Windows.Forms.Form
    Dim frmModalGlobal As New System.Windows.Forms.Form
    Dim arquivoTemp As String
    ''' <summary>
    ''' Selects the layout: 0 gives rptFicha, which binds company, person, photo and email tables;
    ''' any other value gives rptListaCompleta, which binds only company and person.
    ''' </summary>
    Dim _qual As Integer = 0
    Private emailUD As EmailUnidanfe.BLL.emailExt
    ''' <summary>
    ''' Recipient list handed to the email component. It can be Nothing when the constructor's
    ''' optional argument is omitted, so every handler that adds to it creates it on demand first.
    ''' </summary>
    Dim oListaEmailsdestino As New ToolStripComboBox
    Dim oListaArquivosAnexo As New ToolStripComboBox
    ''' <summary>
    ''' txtAnexos and txtEmailpara are replaced with new combos when the viewer toolbar is built;
    ''' until then txtEmailpara points to the caller's recipient combo.
    ''' </summary>
    Dim txtAnexos As New ToolStripComboBox
    Dim txtEmailpara As New ToolStripComboBox
    ''' <summary>
    ''' Sender, name, subject and message holders. EnviarEmail uses them when they are non-blank and
    ''' falls back to configuration values otherwise.
    ''' </summary>
    Dim txtRemetente As New ToolStripTextBox
    Dim txtAssunto As New ToolStripTextBox
    Dim txtNomeRemetente As New ToolStripTextBox
    Dim txtMensagem As New ToolStripTextBox

    ''' <summary>
    ''' Rebuilt on each GerarRelatorio call; its table names must match the report's database table
    ''' names because Visualizar and Imprimir look them up by name.
    ''' </summary>
    Dim ds As DataSet
    Dim _dtEmails As New DataTable
    Dim _dtFones As New DataTable
    Dim _dtPessoas As New DataTable
    Dim _FotoPessoas As New DataTable
    Dim referenteA, lblRotuloValue1, lblRotuloValue2 As String
    Dim rotuloRelatorio As String
    Dim Visualisar As Boolean
    Dim DadosEmpresaLogada As Key_Empresa
    Dim usuario As Key_Usuario
    Dim dtConfigGeral As New DataTable
    ''' <summary>
    ''' Typed tables whose names ("dtEmpresa", "dtPessoa", "fotoPessoa", "dtEmail") are the keys
    ''' later used with ds.Tables(...) and the report's Database.Tables(...).
    ''' </summary>
    Dim dtEmpresa As New DSDados.dtEmpresaDataTable
    Dim dtEmail As New DSDados.dtEmailDataTable
    Dim dtFone As New DSDados.dtFoneDataTable
    Dim dtPessoa As New DSDados.dtPessoaDataTable
    Dim dtFotoPessoa As New DSDados.fotoPessoaDataTable
    ''' <summary>
    ''' Passed on unchanged to the email component in EnviarEmail; the caller must set it after
    ''' construction and before sending.
    ''' </summary>
    Public executavelUninfe As String

    Sub New()
        ' Chamada obrigatória pelo Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Stores every argument and then generates the report at once, so the form is already shown
    ''' (or the report printed) before the caller receives the instance. dtConfigGeral and the
    ''' recipient combo may be Nothing when the optional arguments are left out.
    ''' </summary>
    Sub New(ByVal _pathApp As String, _
            ByVal _usuario As Key_Usuario, _
            ByVal _DadosEmpresaLogada As Key_Empresa, _
            ByVal LinhaConexao As String, _
            ByVal _lblRotuloValue1 As String, _
            ByVal _lblRotuloValue2 As String, _
            ByVal _rotuloRelatorio As String, _
            ByVal _Visualisar As Boolean, _
            ByVal _referenteA As String, _
            ByVal _odtPessoa As DataTable, _
            ByVal _odtEmail As DataTable, _
            ByVal _odtFones As DataTable, _
            Optional ByVal _oListaEmailsdestino As ToolStripComboBox = Nothing, _
            Optional ByVal _dtConfigGeral As DataTable = Nothing, _
            Optional ByVal qual As Integer = 0)

        ' Chamada obrigatória pelo Windows Form Designer.

        InitializeComponent()
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Visualisar = _Visualisar
        referenteA = _referenteA

        _dtPessoas = _odtPessoa
        _dtFones = _odtFones
        _dtEmails = _odtEmail
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        ' Both fields reference the same combo here; CrystalReportViewer1_Load later points
        ' txtEmailpara at a new combo and copies the recipients into it.
        oListaEmailsdestino = _oListaEmailsdestino
        txtEmailpara = _oListaEmailsdestino
        dtConfigGeral = _dtConfigGeral
        _qual = qual

        ' Must run last because it reads every field assigned above.
        GerarRelatorio()

    End Sub
    ''' <summary>
    ''' Drag state shared by the picture box, the title label and the menu bar handlers, so a drag
    ''' started on one control can continue on another.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records the cursor's offset from the form's top-left corner in screen coordinates. For
    ''' example, with Left = 100 and the cursor at X = 130, mousex = 30; when the cursor moves to X
    ''' = 200, MouseMove sets Left = 170, keeping the grab point under the pointer.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Same drag pattern as the picture box, applied to the title label.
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
    ''' Same drag pattern again, applied to the menu bar.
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
    ''' Each report must be loaded before its tables are bound. The ficha layout binds fotoPessoa
    ''' and dtEmail, which GerarRelatorio adds to ds only when there is at most one person row.
    ''' </summary>
    Private Sub Visualizar()
        If _qual = 0 Then
            crFicha = New rptFicha
            crFicha.Load()
            crFicha.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            crFicha.Database.Tables("dtPessoa").SetDataSource(ds.Tables("dtPessoa"))
            crFicha.Database.Tables("fotoPessoa").SetDataSource(ds.Tables("fotoPessoa"))
            crFicha.Database.Tables("dtEmail").SetDataSource(ds.Tables("dtEmail"))
            CrystalReportViewer1.ReportSource = crFicha
        Else
            crLista = New rptListaCompleta
            crLista.Load()
            crLista.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            crLista.Database.Tables("dtPessoa").SetDataSource(ds.Tables("dtPessoa"))
            CrystalReportViewer1.ReportSource = crLista
        End If

        CrystalReportViewer1.Refresh()
        ' Showing the form here also triggers its Load event, which starts the fade-in timer.
        Me.Show()
    End Sub

    ''' <summary>
    ''' Binds the data exactly as Visualizar does but sends the report straight to the printer
    ''' instead of showing the form.
    ''' </summary>
    Private Sub Imprimir()
        If _qual = 0 Then
            crFicha = New rptFicha
            crFicha.Load()
            crFicha.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            crFicha.Database.Tables("dtPessoa").SetDataSource(ds.Tables("dtPessoa"))
            crFicha.Database.Tables("fotoPessoa").SetDataSource(ds.Tables("fotoPessoa"))
            crFicha.Database.Tables("dtEmail").SetDataSource(ds.Tables("dtEmail"))
            CrystalReportViewer1.ReportSource = crFicha
        Else
            crLista = New rptListaCompleta
            crLista.Load()
            crLista.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
            crLista.Database.Tables("dtPessoa").SetDataSource(ds.Tables("dtPessoa"))
            CrystalReportViewer1.ReportSource = crLista
        End If

        CrystalReportViewer1.Refresh()
        CrystalReportViewer1.PrintReport()
    End Sub

    ''' <summary>
    ''' Builds a one-row company table, copies the caller's person rows, and, for a single person,
    ''' adds photo and contact tables. It then shows or prints the report. The empty Catch means any
    ''' failure ends the method without showing or printing anything.
    ''' </summary>
    Public Sub GerarRelatorio()
        Try
            Me.ds = New DataSet
            Dim _rw As DataRow
            _rw = dtEmpresa.NewRow
            _rw("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            _rw("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            _rw("End") = DadosEmpresaLogada.End.ToString.Trim
            _rw("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            _rw("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            _rw("UF") = DadosEmpresaLogada.UF.ToString.Trim
            _rw("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            _rw("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            _rw("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The document number is formatted as a CNPJ when ValidaCNPJ accepts it; otherwise it
            ' is formatted as a CPF.
            If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) Then
                _rw("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                _rw("CGC") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            _rw("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtEmpresa.Rows.Add(_rw)
            dtEmpresa.AcceptChanges()
            ds.Tables.Add(dtEmpresa)
            ds.AcceptChanges()

            ' Merge copies the caller's rows into the typed table by column name, so the caller's
            ' DataTable must use the typed column names for values to reach the report.
            dtPessoa.Merge(_dtPessoas)
            dtPessoa.AcceptChanges()
            Me.ds.Tables.Add(dtPessoa)
            Me.ds.AcceptChanges()

            ' More than one person means the list layout, which needs no photo or contact tables.
            ' With zero person rows, Rows.Item(0) below throws, and the empty Catch stops report
            ' generation.
            If Me.dtPessoa.Rows.Count > 1 Then

            Else
                ' Merging the empty typed table first gives _FotoPessoas the fotoPessoa schema, so
                ' NewRow below has a Foto column.
                _FotoPessoas.Merge(Me.dtFotoPessoa)
                _rw = _FotoPessoas.NewRow
                'Se existir arquivo da foto
                If File.Exists(Me.dtPessoa.Rows.Item(0).Item("Foto").ToString) Then
                    _rw("Foto") = carregaImagem(Nothing, Me.dtPessoa.Rows.Item(0).Item("Foto").ToString)
                    _FotoPessoas.Rows.Add(_rw)
                    _FotoPessoas.AcceptChanges()
                End If

                dtFotoPessoa.Merge(_FotoPessoas)
                dtFotoPessoa.AcceptChanges()
                Me.ds.Tables.Add(dtFotoPessoa)
                Me.ds.AcceptChanges()

                ' Rows with a blank TipoEmail are skipped. For example, TipoEmail "Comercial" with
                ' Email "x@y" becomes the row ("Email : Comercial", "x@y").
                For Each _linha As DataRow In _dtEmails.Rows
                    If _linha.Item("TipoEmail").ToString <> "" Then

                        _rw = dtEmail.NewRow
                        _rw("TipoEmail") = "Email : " & _linha.Item("TipoEmail").ToString
                        _rw("Email") = _linha.Item("Email").ToString
                        dtEmail.Rows.Add(_rw)
                        dtEmail.AcceptChanges()
                    End If

                Next
                ' Phones go into the same dtEmail table with a "Telefone : " prefix and the number
                ' in the Email column, so the report lists emails and phones in one section.
                For Each _linha As DataRow In _dtFones.Rows
                    If _linha.Item("TipoFone").ToString <> "" Then

                        _rw = dtEmail.NewRow
                        _rw("TipoEmail") = "Telefone : " & _linha.Item("TipoFone").ToString
                        _rw("Email") = _linha.Item("Fone").ToString
                        dtEmail.Rows.Add(_rw)
                        dtEmail.AcceptChanges()


                    End If
                Next
                Me.ds.Tables.Add(dtEmail)
                Me.ds.AcceptChanges()

            End If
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
    ''' Resolves sender, name and subject, exports the ficha report to a temp PDF, adds it to the
    ''' attachment list, and calls the email component. A success message appears only when that
    ''' call returns True; exceptions show their message instead.
    ''' </summary>
    Public Sub EnviarEmail()
        Dim ok As Boolean = False
        Try
            Dim remetente As String = ""
            Dim dataView As DataView = New DataView()
            dataView = New DataView(dtConfigGeral)
            ' Configuration rows are matched by numeric CHAVE, and only the first matching row's
            ' Dados value is used. Key 49 holds the sender address, 50 a user value, and 54 the
            ' sender name.
            dataView.RowFilter = "CHAVE = 49"
            If dataView.Count > 0 Then
                remetente = dataView.Item(0).Row.Item("Dados").ToString
            End If

            Dim user As String = ""
            dataView.RowFilter = "CHAVE = 50"
            If dataView.Count > 0 Then
                user = dataView.Item(0).Row.Item("Dados").ToString
            End If
            ' Without a key-50 value the configured sender is discarded, so the order of
            ' precedence is the typed sender, then the configured sender (only when key 50 is
            ' set), then the fixed default address.
            If user.Trim = "" Then
                remetente = ""
            End If

            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = remetente.Trim
            End If
            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = "arquivos@fornecedor.example"
            End If

            Dim nomeRemetente As String = ""
            dataView.RowFilter = "CHAVE = 54"
            If dataView.Count > 0 Then
                nomeRemetente = dataView.Item(0).Row.Item("Dados").ToString
            End If

            emailUD = New EmailUnidanfe.BLL.emailExt
            emailUD.DadosEmpresaLogada = DadosEmpresaLogada
            emailUD.executavelUninfe = executavelUninfe
            emailUD.EmailRemetente = txtRemetente.Text

            'Informando que é para colocar o nome da empresa no cabeçaho do documento ou ignorar esta etapa caso
            'não seja preenchido os dados new referentes no arquivo XML de configuração. 
            If txtNomeRemetente.Text.Trim = "" Then
                emailUD.NomeRemetente = nomeRemetente
            Else
                emailUD.NomeRemetente = txtNomeRemetente.Text.Trim
            End If

            emailUD.Destinatarios = Me.oListaEmailsdestino
            ' Default subject: the report label passed through PreparaStringNFe, with ".pdf"
            ' appended.
            If txtAssunto.Text.Trim = "" Then
                emailUD.Assunto = "Email do Documento : " & PreparaStringNFe(rotuloRelatorio, True, False) & ".pdf"
            Else
                emailUD.Assunto = txtAssunto.Text.Trim
            End If
            Dim Mensagem As String = "Este email foi enviado com conteúdo em anexo." & vbCrLf & "Favor Conferir o(s) anexo(s) e confirmar o recebimento deste email para que o mesmo sirva de protocolo para esta conversa."
            If txtMensagem.Text.Trim <> "" Then
                Mensagem = txtMensagem.Text.Trim
            End If

            Dim _pathPDF As String = System.IO.Path.GetTempPath
            ' The PDF goes to the user's temp folder under a name derived from rotuloRelatorio, so
            ' identical labels reuse the same path.
            Dim _file As String = _pathPDF & PreparaStringNFe(rotuloRelatorio, True, True) & ".pdf"
            If Me.oListaArquivosAnexo Is Nothing Then
                oListaArquivosAnexo = New System.Windows.Forms.ToolStripComboBox
            End If
            ' With no attachments yet, any old file at the path is deleted and a fresh export is
            ' made. Otherwise the report is exported only if its path is not listed already. For
            ' example, a list holding only "C:\a.doc" gets the PDF appended; a second send reuses
            ' the file exported the first time.
            If oListaArquivosAnexo.Items.Count = 0 Then
                If System.IO.File.Exists(_file) Then
                    System.IO.File.Delete(_file)
                End If
                crFicha.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, _file)
                oListaArquivosAnexo.Items.Add(_file)
            Else
                If Not oListaArquivosAnexo.Items.Contains(_file) Then
                    oListaArquivosAnexo.Items.Add(_file)
                    crFicha.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, _file)
                End If

            End If
            emailUD.Anexo = Me.oListaArquivosAnexo
            ' The recipient and attachment combos are passed both as properties and as arguments.
            ' Its return value decides whether the Finally block shows the success message.
            ok = emailUD.CriarEmailUnidanfe(dtConfigGeral, Me.oListaEmailsdestino, oListaArquivosAnexo, "FICHA DE CADASTRO", rotuloRelatorio & ".pdf", ".pdf", False, True)

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro ao processar o email.", _
                                                 ex.Message, Solar.Core.MetroMessageBoxIcon.Exclamation, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally also runs after the Catch; ok stays False whenever an exception occurred
            ' before the send returned.
            If ok Then
                frmModalGlobal = New MetroMessageBox("Tudo parece estar OK.", _
                                                     "Seu email parece ter sido enviado com Sucesso.", Solar.Core.MetroMessageBoxIcon.Information, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Decodes the bytes into a bitmap and writes it as img.bmp in the application folder. Each
    ''' call overwrites that same file, and the path is returned even when decoding or saving
    ''' failed.
    ''' </summary>
    Private Function ImagemdeByte(ByVal img As Byte()) As String
        Try
            Dim ms As MemoryStream
            Dim bm As Bitmap
            ms = New MemoryStream(img)
            bm = Image.FromStream(ms)
            bm.Save((AppDomain.CurrentDomain.BaseDirectory) & "img.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
            bm.Dispose()
            ms.Dispose()
        Catch ex As Exception

        End Try
        Return (AppDomain.CurrentDomain.BaseDirectory) & "img.bmp"
    End Function
    ''' <summary>
    ''' Resolves a file path — an existing filePath, or otherwise bytes written to disk by
    ''' ImagemdeByte — and reads that whole file back as bytes. repositorio holds bytes and then a
    ''' path, so the FileStream call binds late to its string overload.
    ''' </summary>
    Private Function carregaImagem(Optional ByVal img() As Byte = Nothing, Optional ByVal filePath As String = "") As Byte()
        Dim imagem() As Byte = Nothing
        Dim repositorio As Object

        If File.Exists(filePath) Then
            repositorio = filePath
        Else
            If img Is Nothing Then

                ' With neither a file nor bytes, embedded base64 bytes are decoded and passed to
                ' ImagemdeByte as a default.
                repositorio = System.Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAIAAAACACAQAAABpN6lAAAAABGdBTUEAALGPC/xhBQAAACBjSFJNAAB6JgAAgIQAAPoAAACA6AAAdTAAAOpgAAA6mAAAF3CculE8AAAAAmJLR0QAAKqNIzIAAAAJcEhZcwAADdcAAA3XAUIom3gAAAAHdElNRQfhBQMSAzGuyGb+AAAFQElEQVR42u2df2wURRTHP7cttBGKaGu0RVKFWi3FBhKlQTFQiqiYUGOaqNEoMcZEE39EgySiGP9Qo6mJREyIBkGUxBgC1D/ERGwCbSJFI3+IQgGNoBSsGkNTsc1dr/5RxN71Znf2bm7fXne+89/tzNv3PrezM/N27hYirti4T6ppoZ4qynGknTOoJH/Sy/e0c8KtWj1djEzw0kV95uCLWMOguHtBlEHWUJQefg37xR0LsuynZjTw0XtACQepk+6mAesw8xni/KXwGi3S/gSuyyjhi9ErYCFdE+qOr6ski/gqxiQOUSvti5COMtehKbLhQy1NTgR7/1i1ODRK+yCqRocqaR9EVRUjMX5WBMA2jkt7Z1CzeSDj58Mo50q3S/tsVLep4ozi+J8iC0DaAWlZANIOSCsqAEaiDkApC0DaAWkV58muwzyqqcThNCf5lmHpQNUyPxWuZiOnU2z9zibhrMNyZZzGATxCf0Z753gqw2OYCQZgBrtdk9F7mSUE4NYgAFzDX575+AHmhQuAuVHAYQvTPWtN4QMmiyBQum1Kz3CTVr0G1kkHnSozXaCOf7QfS8W5MfAo894F2ijVrlvMW4EDUMoMgDKW+aq/kCukAzcLoNnnjS0WeMYxz6vBawNokSeZAXBlAC1CDWBKAC1CDaDXd4tT0oGbBXDSd4tfpAM3C2BfAC1yU55HgSMc81X/N7oDBqCUqZngel+131Z/I8HLzFogRof2WuDrvCXi1GrO91pghIcZ0Ko5xEMkAgeglLnl8M88q1VvHT/kdJ4qWllGhTkEJlNiaxlyvfgTvKrYjqGjUtbz0wVbR1juo62yC5hOijZwUGnxMAty+KKqODDO4lbKNFsvDQoATOLlDNdB3FfGYLzmciqjlwcoDxsAgDJaeY899HCUDt7nPo1soZsu5pjSz0NUhg+Aae10vbP8yNXZAyiEZ4PPcZfr8Vl0MSd782G/ApaQ0Jhc/cENrlYK9gqo5GOtgbOcDhZnc4JwAyjmEy7XrFvG59ypPFqgO0ReZ5GP2qXs5F7/JwnvPaBVo++nl2EezWirqfCGwVrFY3bvstoPgLB2gYvYoT3NTdcbvKJfOawA3lX9vFFLz/OO/maMMHaBx7O8+MeWD1PSLksK6R6wwGNRrVt2UeINIHxdoILthrZQtPAZU70qhQ2AwzZmGrO2lD1cUlgAXvKV5/FWI3vdH8WHC8AdvGjc5vV0clVhAKjmo7zsJKyhi+tUB3PJ0MeYSR2D9HDGgJslbOfSPIQPMIMN6oPZDYPNdDJwoe5ZNv33e/ystdHI0Oe/ZAGghvYM9RNsziHz96BQ+FkAWOGySDmhuVcwXQ2cKxQAT3gkqOKs9X1jneaS8w0VgCI2aJn8UitR/b92CIbvA8A0j53gY0sfK7TDXy0avjaAar7zZTbJm1oz+sVaOV9xAI2cycL0N55DY2XaL0tCCuAeHxuhU0s/97uEX8w+8fA1ALxAMqcTbFHuCWwTD94TwGS2GjhFD/MzhH+3eOieACroNHSSQZ5MC7+Ws+KhewB4muNGT/TpmCf5cwzbzqHEUD00GjG+NO1nN7v4m1t4zDtVFZTUACKiMCVELAALwAKwACwAC8ACsAAsAAvAArAALAALwAKwACwAC8ACsAAsAAvAArAALAALwAKwACwACyBvAEL8n88BaNihT9oHUfU5WfwT3ERSrxOef/USUbdDu7QPomq3r9sjziqS0p6IKMkq4kXAr0zlZmlvBNTGZvvS1fMzwSFWRmw06GYlQ6kfRfzFy6OK4Ku37cvXo65/Aeihzz4a334aAAAAJXRFWHRkYXRlOmNyZWF0ZQAyMDE3LTA1LTAzVDE4OjAzOjQ5KzAyOjAwnwJSfQAAACV0RVh0ZGF0ZTptb2RpZnkAMjAxNy0wNS0wM1QxODowMzo0OSswMjowMO5f6sEAAAAZdEVYdFNvZnR3YXJlAHd3dy5pbmtzY2FwZS5vcmeb7jwaAAAAAElFTkSuQmCC")
                repositorio = ImagemdeByte(repositorio)
            Else

                repositorio = ImagemdeByte(img)
            End If
        End If
        Dim fs As FileStream = Nothing
        Try
            fs = New FileStream(repositorio, FileMode.Open, FileAccess.Read)
            Dim br As New BinaryReader(fs)
            ' Converting the stream length to Int32 limits reads to files under 2 GB. Any read
            ' failure is swallowed and the function returns Nothing.
            imagem = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))
        Catch ex As Exception
        Finally
            System.GC.Collect()
        End Try
        Return imagem
    End Function
    ''' <summary>
    ''' Opacity goes 0, 0.5, 1.0; the next step, 1.5, exceeds 1.1, so the loop runs three times with
    ''' a 2 ms pause each.
    ''' </summary>
    Public Sub fade_in()

        Dim opacidade As Double = 0
        Do While opacidade <= 1.1
            Me.Opacity = opacidade
            Me.Refresh()
            Threading.Thread.Sleep(2)
            opacidade += 0.5
        Loop
    End Sub
    ''' <summary>
    ''' Centers on the primary screen's full bounds. For example, a screen 1080 high and a form 600
    ''' high give Top = 240.
    ''' </summary>
    Public Sub CentralizaForm()

        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2


    End Sub
    ''' <summary>
    ''' Sets the size directly rather than WindowState, so the form stays in the Normal state and
    ''' the drag handlers can still move it.
    ''' </summary>
    Private Sub Maximizar()
        Dim objScreen As Screen = Screen.FromPoint(Me.Location)
        'Reajusta o tamanho do Form ao WorkingArea do Monitor atual
        Me.Size = objScreen.WorkingArea.Size
        'Desloca o form para a origem (0, 0)
        Me.Location = Point.Empty
    End Sub
    Private Sub frmPrinter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False

        ' Appends the user number to the label's designer text, so the label must already hold its
        ' prefix.
        lblUsuario.Text = lblUsuario.Text & usuario.NUsuario.ToString
        Try
            Dim vrs As Version = My.Application.Info.Version
            ' Any failure reading the company fields falls back to showing only the assembly
            ' version.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            vrs = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
       
        lblRotulo.Text = lblRotuloValue1 & " " & lblRotuloValue2

        ' Fade-in and resizing are deferred to the first timer tick so they run after Load has
        ' finished.
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' The visible combo receives the address even if it is already there, while the recipient list
    ''' sent to the component skips duplicates. Invalid addresses are ignored silently.
    ''' </summary>
    Private Sub obtnadd(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.oListaEmailsdestino Is Nothing Then
            oListaEmailsdestino = New System.Windows.Forms.ToolStripComboBox
        End If

        If ValidaEmail(txtEmailpara.Text.Trim) Then
            txtEmailpara.Items.Add(txtEmailpara.Text)
            If Not oListaEmailsdestino.Items.Contains(txtEmailpara.Text.Trim) Then
                oListaEmailsdestino.Items.Add(txtEmailpara.Text.Trim)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prompts for sender address, sender name, subject and message in turn. Blank answers keep the
    ''' current value, or, when that is also blank, take configuration keys 54, 55 and 56 after a
    ''' notice. An invalid sender address shows a warning and ends the sequence.
    ''' </summary>
    Private Sub obtbtnTrocar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim nomeRemetente As String
        Dim dataView As DataView = New DataView()
        dataView = New DataView(dtConfigGeral)
        dataView.RowFilter = "CHAVE = 54"
        If dataView.Count > 0 Then
            nomeRemetente = dataView.Item(0).Row.Item("Dados").ToString
        End If
        Dim assuntoEima As String
        dataView.RowFilter = "CHAVE = 55"
        If dataView.Count > 0 Then
            assuntoEima = dataView.Item(0).Row.Item("Dados").ToString
        End If
        Dim _Mensagem As String
        dataView.RowFilter = "CHAVE = 56"
        If dataView.Count > 0 Then
            _Mensagem = dataView.Item(0).Row.Item("Dados").ToString
        End If

        ' MetroImputBox returns the user's entry through its Text property once the dialog closes.
        frmModalGlobalImput = New MetroImputBox("Informe o Email do ", " REMETENTE.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtRemetente.Text = frmModalGlobalImput.Text.Trim
            If Not ValidaEmail(txtRemetente.Text.ToString.Trim) Then
                frmModalGlobal = New MetroMessageBox("Dados incorretos !!!.", "Este não é um email Válido.", Solar.Core.MetroMessageBoxIcon.Exclamation, 0, "", "", False, False, "")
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
                frmModalGlobal = New MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo SEU NOME." & vbNewLine & "O sistema atribuirá o nome : " & nomeRemetente, Solar.Core.MetroMessageBoxIcon.Critical, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtNomeRemetente.Text = nomeRemetente
            End If
        End If

        frmModalGlobalImput = New MetroImputBox("Informe o ASSUNTO do ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtAssunto.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtAssunto.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UM ASSUNTO." & vbNewLine & "O sistema atribuirá o valor : " & assuntoEima, Solar.Core.MetroMessageBoxIcon.Critical, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtAssunto.Text = assuntoEima
            End If
        End If

        frmModalGlobalImput = New MetroImputBox("Diga do que se trata este ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtMensagem.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtMensagem.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UMA MENSAGEM para quem vai receber o email." & vbNewLine & "O sistema atribuirá o valor : " & _Mensagem, Solar.Core.MetroMessageBoxIcon.Critical, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtMensagem.Text = _Mensagem
            End If
        End If

    End Sub
    ''' <summary>
    ''' A chosen file is added to both the visible combo and the attachment list only when the list
    ''' does not already contain it.
    ''' </summary>
    Private Sub obtnFindAnexos(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim _openfile As New OpenFileDialog
        _openfile.Title = "Selecione qualquer documento."
        If _openfile.ShowDialog = Windows.Forms.DialogResult.Cancel Then

        Else
            txtAnexos.Text = _openfile.FileName
            If Not Me.oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
                Me.oListaArquivosAnexo.Items.Add(txtAnexos.Text)
                txtAnexos.Items.Add(_openfile.FileName)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the current text from both lists. When the visible combo becomes empty the recipient
    ''' list is cleared too, keeping them in step. Exceptions, for example from a Nothing list, are
    ''' swallowed.
    ''' </summary>
    Private Sub obttnremove(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            txtEmailpara.Items.Remove(txtEmailpara.Text)
            Me.oListaEmailsdestino.Items.Remove(txtEmailpara.Text)
            If txtEmailpara.Items.Count = 0 Then
                Me.oListaEmailsdestino.Items.Clear()
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Bound to the form's KeyDown rather than the combo's, so it reacts to Enter at form level.
    ''' Unlike obtnadd, it adds to both lists without checking for duplicates.
    ''' </summary>
    Private Sub txtEmailpara_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ValidaEmail(txtEmailpara.Text.Trim) Then

                If Me.oListaEmailsdestino Is Nothing Then
                    oListaEmailsdestino = New System.Windows.Forms.ToolStripComboBox
                End If

                txtEmailpara.Items.Add(txtEmailpara.Text)
                Me.oListaEmailsdestino.Items.Add(txtEmailpara.Text)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds the typed text as an attachment path without checking that the file exists; duplicates
    ''' are skipped by the attachment list's Contains test.
    ''' </summary>
    Private Sub obttnaddAN(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.oListaArquivosAnexo Is Nothing Then
            oListaArquivosAnexo = New System.Windows.Forms.ToolStripComboBox
        End If

        If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
            txtAnexos.Items.Add(txtAnexos.Text)
            Me.oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
        End If

    End Sub

    Private Sub obtnremoveAN(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            txtAnexos.Items.Remove(txtAnexos.Text)
            Me.oListaArquivosAnexo.Items.Remove(txtAnexos.Text)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Also bound to the form's KeyDown, so a single Enter press runs both this handler and
    ''' txtEmailpara_KeyDown.
    ''' </summary>
    Private Sub txtAnexos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtAnexos.Text.Trim <> "" Then
                If Me.oListaArquivosAnexo Is Nothing Then
                    oListaArquivosAnexo = New System.Windows.Forms.ToolStripComboBox
                End If

                If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
                    txtAnexos.Items.Add(txtAnexos.Text)
                    Me.oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on sender type: the send button is the only wired ToolStripButton that reaches
    ''' here, and the site link is the only ToolStripLabel. Sending requires at least one entry in
    ''' the visible recipient combo.
    ''' </summary>
    Private Sub DoWork(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ToolStripButton Then
            If txtEmailpara.Items.Count = 0 Then
                frmModalGlobal = New MetroMessageBox("Temos um problema.", "Não existem destinatários de email nesta solicitação, logo não será possível prosseguir.", Solar.Core.MetroMessageBoxIcon.Exclamation, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            Else
                EnviarEmail()
            End If

        ElseIf TypeOf sender Is ToolStripLabel Then
            ' Opens the site link with the system's default handler.
            System.Diagnostics.Process.Start("https://www.fornecedor.example")
        End If
    End Sub
    ''' <summary>
    ''' Adds the email and attachment controls to the first ToolStrip inside the viewer and wires
    ''' their handlers, then stops searching. It then copies the caller's recipients into the new
    ''' txtEmailpara combo.
    ''' </summary>
    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
        For Each ctrl As Control In CrystalReportViewer1.Controls
            If TypeOf ctrl Is ToolStrip Then
                Dim toolbar As ToolStrip = DirectCast(ctrl, ToolStrip)
                Dim butImprime As New ToolStripButton
                butImprime.Image = My.Resources.mail_send
                butImprime.ImageAlign = ContentAlignment.MiddleLeft
                butImprime.TextAlign = ContentAlignment.MiddleRight
                butImprime.Text = "Enviar Email"
                toolbar.Items.Add(butImprime)

                ' Replacing txtEmailpara ends its sharing with oListaEmailsdestino; from here on
                ' the two are separate lists kept in step by the handlers.
                txtEmailpara = New ToolStripComboBox
                txtEmailpara.Size = New System.Drawing.Size(198, 20)
                toolbar.Items.Add(txtEmailpara)

                Dim buttAddEmail As New ToolStripButton
                buttAddEmail.Image = My.Resources.add16Preto
                buttAddEmail.ImageAlign = ContentAlignment.MiddleLeft
                buttAddEmail.TextAlign = ContentAlignment.MiddleRight
                buttAddEmail.ToolTipText = "Adicionar Email"
                toolbar.Items.Add(buttAddEmail)

                Dim buttremoveEmail As New ToolStripButton
                buttremoveEmail.Image = My.Resources.lixeira16Preto
                buttremoveEmail.ImageAlign = ContentAlignment.MiddleLeft
                buttremoveEmail.TextAlign = ContentAlignment.MiddleRight
                buttremoveEmail.ToolTipText = "Remover Email"
                toolbar.Items.Add(buttremoveEmail)

                txtAnexos = New ToolStripComboBox
                txtAnexos.Size = New System.Drawing.Size(198, 20)
                toolbar.Items.Add(txtAnexos)

                Dim buttbuscarAnexo As New ToolStripButton
                buttbuscarAnexo.Image = My.Resources.buscarAnexosPastaPreto16
                buttbuscarAnexo.ImageAlign = ContentAlignment.MiddleLeft
                buttbuscarAnexo.TextAlign = ContentAlignment.MiddleRight
                buttbuscarAnexo.ToolTipText = "Adicionar mais Anexos"
                toolbar.Items.Add(buttbuscarAnexo)

                Dim buttAddAnexo As New ToolStripButton
                buttAddAnexo.Image = My.Resources.anexopreto16
                buttAddAnexo.ImageAlign = ContentAlignment.MiddleLeft
                buttAddAnexo.TextAlign = ContentAlignment.MiddleRight
                buttAddAnexo.ToolTipText = "Adicionar Anexos"
                toolbar.Items.Add(buttAddAnexo)

                Dim buttremoveAnexo As New ToolStripButton
                buttremoveAnexo.Image = My.Resources.lixeira16Preto
                buttremoveAnexo.ImageAlign = ContentAlignment.MiddleLeft
                buttremoveAnexo.TextAlign = ContentAlignment.MiddleRight
                buttremoveAnexo.ToolTipText = "Remover Anexos"
                toolbar.Items.Add(buttremoveAnexo)

                Dim buttLinkSite As New ToolStripLabel
                buttLinkSite.Text = "https://www.fornecedor.example"
                buttLinkSite.IsLink = True
                buttLinkSite.Alignment = ToolStripItemAlignment.Right
                toolbar.Items.Add(buttLinkSite)

                AddHandler buttAddEmail.Click, AddressOf Me.obtnadd
                AddHandler buttAddAnexo.Click, AddressOf Me.obttnaddAN
                AddHandler buttremoveAnexo.Click, AddressOf Me.obtnremoveAN
                AddHandler buttremoveEmail.Click, AddressOf Me.obttnremove
                AddHandler butImprime.Click, AddressOf Me.DoWork
                AddHandler buttLinkSite.Click, AddressOf Me.DoWork
                AddHandler buttbuscarAnexo.Click, AddressOf Me.obtnFindAnexos
                Exit For
            End If
        Next
        If Me.oListaEmailsdestino IsNot Nothing Then
            If Me.oListaEmailsdestino.Items.Count <> 0 Then
                For z = 0 To Me.oListaEmailsdestino.Items.Count - 1
                    ' The combo text is set to the entry at index 1. For example, recipients ["a",
                    ' "b", "c"] leave "b" shown; a single recipient leaves the text blank.
                    If z = 1 Then
                        txtEmailpara.Text = Me.oListaEmailsdestino.Items(z)
                    End If
                    txtEmailpara.Items.Add(Me.oListaEmailsdestino.Items(z))

                Next
            End If
        End If

    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Closing the form is left to the standard Close, which disposes a non-modal form.
    ''' </summary>
    Private Sub NsControlButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()

    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Disabling the timer first makes fade-in and resizing run exactly once.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        fade_in()
        Maximizar()
    End Sub
End Class
