' Shows or prints a person's registration sheet through a Crystal Reports viewer and lets the user
' email it as a PDF. The parameterized constructor stores the caller's person, email and phone
' tables plus company and user data. GerarRelatorio then copies them into typed tables inside one
' DataSet and either shows the viewer or prints straight away. When the viewer loads, recipient
' and attachment controls are appended to its toolbar, and the send button reaches EnviarEmail,
' which exports the report built earlier to a temporary PDF and hands it to the email component.
' The window can be dragged by its picture, label and menu bar, and it fades in and maximizes on a
' one-shot timer.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports Extencoes_Solar.Solar.Extencao

Public Class frmPrintR

    ''' <summary>
    ''' Only builds the designer controls. None of the report fields are filled, so GerarRelatorio
    ''' and EnviarEmail depend on the parameterized constructor below.
    ''' </summary>
    Public Sub New()
        ' Esta chamada é exigida pelo designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Handed unchanged to the email component in EnviarEmail, so a caller must set it before the
    ''' user sends.
    ''' </summary>
    Public executavelUninfe As String


#Region "METODOS DE MOVER A TELA"
    ''' <summary>
    ''' Drag state and the cursor offset captured at mouse-down. All three handler pairs below share
    ''' these fields, so a drag started on one control can be moved over another.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's corner so MouseMove keeps it constant. With Left
    ''' = 100 and cursor X = 150 the offset is 50; when the cursor reaches 300, Left becomes 250.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Same drag logic, driven by the title label.
    ''' </summary>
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
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic, driven by the menu bar panel.
    ''' </summary>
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
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub
#End Region


#Region "DECLARAÇÕES"

    ''' <summary>
    ''' Created by Visualizar or Imprimir. EnviarEmail exports this instance to PDF, so a report
    ''' must have been generated before sending.
    ''' </summary>
    Private crFicha As rptFichaR

    ''' <summary>
    ''' Reused holders for the modal input and message dialogs; each use replaces the previous
    ''' instance.
    ''' </summary>
    Private frmModalGlobalImput As New Form
    Private frmModalGlobal As New Form

    Dim arquivoTemp As String
    Dim emailUD As EmailUnidanfe.BLL.emailExt

    ''' <summary>
    ''' Recipient list passed to the email component. The constructor may set it to Nothing, and the
    ''' add handlers recreate it on demand.
    ''' </summary>
    Dim oListaEmailsdestino As New ToolStripComboBox
    ''' <summary>
    ''' Paths of files to attach. EnviarEmail adds the exported PDF here when it is not already
    ''' listed.
    ''' </summary>
    Dim oListaArquivosAnexo As New ToolStripComboBox
    ''' <summary>
    ''' Both combos are replaced by new toolbar combos when the viewer loads, so the instances
    ''' created here are only placeholders until then.
    ''' </summary>
    Dim txtAnexos As New ToolStripComboBox
    Dim txtEmailpara As New ToolStripComboBox
    ''' <summary>
    ''' Optional overrides that EnviarEmail reads; when a box is empty, configuration values or
    ''' built-in defaults are used instead.
    ''' </summary>
    Dim txtRemetente As New ToolStripTextBox
    Dim txtAssunto As New ToolStripTextBox
    Dim txtNomeRemetente As New ToolStripTextBox
    Dim txtMensagem As New ToolStripTextBox

    ''' <summary>
    ''' Holds the four typed tables bound to the report; rebuilt by GerarRelatorio.
    ''' </summary>
    Private ds As DataSet
    ''' <summary>
    ''' These placeholders are replaced by the caller's tables in the constructor; they are the raw
    ''' input before copying into the typed tables.
    ''' </summary>
    Private _dtEmails As DataTable = New DataTable
    Private _dtFones As DataTable = New DataTable
    Private _dtPessoas As DataTable = New DataTable
    Private _FotoPessoas As DataTable = New DataTable

    Private referenteA As String

    Private Visualisar As Boolean

    Private lblRotuloValue1 As String
    Private lblRotuloValue2 As String
    Private rotuloRelatorio As String
    Private DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Private usuario As Loguin.Entidades.Key_Usuario
    ''' <summary>
    ''' Configuration rows looked up by a CHAVE filter, with the value read from the Dados column.
    ''' </summary>
    Private dtConfigGeral As DataTable = New DataTable

    ''' <summary>
    ''' Typed tables whose schemas the report expects; GerarRelatorio fills them and adds them to
    ''' ds.
    ''' </summary>
    Private dtEmpresa As DSDados.dtEmpresaDataTable = New DSDados.dtEmpresaDataTable
    Private dtEmail As DSDados.dtEmailDataTable = New DSDados.dtEmailDataTable
    Private dtFone As DSDados.dtFoneDataTable = New DSDados.dtFoneDataTable
    Private dtPessoa As DSDados.dtPessoaDataTable = New DSDados.dtPessoaDataTable
    Private dtFotoPessoa As DSDados.fotoPessoaDataTable = New DSDados.fotoPessoaDataTable

#End Region


    Public Sub New(ByVal _pathApp As String,
                   ByVal _usuario As Loguin.Entidades.Key_Usuario,
                   ByVal _DadosEmpresaLogada As Key.Entidades.Key_Empresa,
                   ByVal LinhaConexao As String,
                   ByVal _lblRotuloValue1 As String,
                   ByVal _lblRotuloValue2 As String,
                   ByVal _rotuloRelatorio As String,
                   ByVal _Visualisar As Boolean,
                   ByVal _referenteA As String,
                   ByVal _odtPessoa As DataTable,
                   ByVal _odtEmail As DataTable,
                   ByVal _odtFones As DataTable,
                   Optional ByVal _oListaEmailsdestino As ToolStripComboBox = Nothing,
                   Optional ByVal _dtConfigGeral As DataTable = Nothing)

        ' The fields are assigned before InitializeComponent and GerarRelatorio because report
        ' generation reads them immediately.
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

        ' The send list and the recipient combo both point at the caller's object. The viewer's
        ' Load later swaps txtEmailpara for a new toolbar combo and copies this list's items into
        ' it.
        oListaEmailsdestino = _oListaEmailsdestino
        txtEmailpara = _oListaEmailsdestino
        dtConfigGeral = _dtConfigGeral

        ' Esta chamada é exigida pelo designer.
        InitializeComponent()

        ' Runs after InitializeComponent because Visualizar and Imprimir use CrystalReportViewer1,
        ' which the designer code creates. In preview mode it also shows the form.
        GerarRelatorio()
    End Sub

    ''' <summary>
    ''' Preview path: binds the DataSet tables to the report, attaches it to the viewer and shows
    ''' the form.
    ''' </summary>
    Private Sub Visualizar()
        crFicha = New rptFichaR()
        crFicha.Load()

        ' Name lookups on both sides must match. The ds tables are the typed tables added in
        ' GerarRelatorio, so their TableName values have to stay as these strings.
        crFicha.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
        crFicha.Database.Tables("dtPessoa").SetDataSource(ds.Tables("dtPessoa"))
        crFicha.Database.Tables("fotoPessoa").SetDataSource(ds.Tables("fotoPessoa"))
        crFicha.Database.Tables("dtEmail").SetDataSource(ds.Tables("dtEmail"))

        Me.CrystalReportViewer1.ReportSource = crFicha
        Me.CrystalReportViewer1.Refresh()
        Me.Show()
    End Sub

    ''' <summary>
    ''' Print path: same binding as Visualizar, but it never calls Show and sends the report
    ''' directly to the printer through the viewer.
    ''' </summary>
    Private Sub Imprimir()
        crFicha = New rptFichaR()
        crFicha.Load()

        crFicha.Database.Tables("dtEmpresa").SetDataSource(ds.Tables("dtEmpresa"))
        crFicha.Database.Tables("dtPessoa").SetDataSource(ds.Tables("dtPessoa"))
        crFicha.Database.Tables("fotoPessoa").SetDataSource(ds.Tables("fotoPessoa"))
        crFicha.Database.Tables("dtEmail").SetDataSource(ds.Tables("dtEmail"))

        Me.CrystalReportViewer1.ReportSource = crFicha
        Me.CrystalReportViewer1.Refresh()

        Me.CrystalReportViewer1.PrintReport()
    End Sub

    ''' <summary>
    ''' Builds the DataSet in a fixed order: one company row, the person rows, an optional photo
    ''' row, and a combined email and phone list. It then chooses preview or print. Any exception is
    ''' caught and the method simply ends, so nothing is shown or printed.
    ''' </summary>
    Public Sub GerarRelatorio()
        Try
            ds = New DataSet

            Dim row As DataRow
            row = dtEmpresa.NewRow
            row("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            row("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            row("End") = DadosEmpresaLogada.End.ToString.Trim
            row("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            row("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            row("UF") = DadosEmpresaLogada.UF.ToString.Trim
            row("Cep") = DadosEmpresaLogada.Cep.ToString.Trim.FormataCEP
            row("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            row("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The trimmed CGC value, prepared by PreparaStringNFe, is checked with ValidaCNPJ. If
            ' it passes, the CNPJ mask is applied; any value that fails the check gets the CPF
            ' mask.
            If DadosEmpresaLogada.CGC.ToString.Trim.PreparaStringNFe(True, True).ValidaCNPJ Then
                row("CGC") = DadosEmpresaLogada.CGC.ToString.Trim.FormataCNPJ
            Else
                row("CGC") = DadosEmpresaLogada.CGC.ToString.Trim.FormataCPF
            End If
            row("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtEmpresa.Rows.Add(row)
            dtEmpresa.AcceptChanges()

            ds.Tables.Add(dtEmpresa)
            ds.AcceptChanges()


            ' Merge copies the caller's person rows into the typed table, keeping the typed schema
            ' the report binds to.
            dtPessoa.Merge(_dtPessoas)
            dtPessoa.AcceptChanges()

            ds.Tables.Add(dtPessoa)
            ds.AcceptChanges()

            ' Merging the still-empty typed table first gives _FotoPessoas the typed schema, so
            ' the new row has the Foto column.
            _FotoPessoas.Merge(dtFotoPessoa)
            row = _FotoPessoas.NewRow
            ' Only the first person row's Foto path is used. An empty person table makes Rows(0)
            ' throw, and the catch ends generation. When the file is missing, the photo table
            ' stays empty.
            If File.Exists(dtPessoa.Rows(0)("Foto").ToString) Then
                row("Foto") = carregaImagem(, dtPessoa.Rows(0)("Foto").ToString)
                _FotoPessoas.Rows.Add(row)
                _FotoPessoas.AcceptChanges()
            End If

            dtFotoPessoa.Merge(_FotoPessoas)
            dtFotoPessoa.AcceptChanges()

            ds.Tables.Add(dtFotoPessoa)
            ds.AcceptChanges()

            ' Rows with an empty TipoEmail are skipped, and each kept row is labelled with an
            ' "Email : " prefix.
            For Each rowEmail As DataRow In _dtEmails.Rows
                If rowEmail("TipoEmail").ToString <> "" Then
                    row = dtEmail.NewRow()
                    row("TipoEmail") = "Email : " & rowEmail("TipoEmail").ToString
                    row("Email") = rowEmail("Email").ToString
                    dtEmail.Rows.Add(row)
                    dtEmail.AcceptChanges()
                End If
            Next

            ' Phones share the email table so the report lists both in one section. For example,
            ' TipoFone "Celular" with Fone "9999" becomes TipoEmail "Telefone : Celular" and Email
            ' "9999".
            For Each Fone As DataRow In _dtFones.Rows
                If Fone("TipoFone").ToString <> "" Then
                    row = dtEmail.NewRow()
                    row("TipoEmail") = "Telefone : " & Fone("TipoFone").ToString
                    row("Email") = Fone("Fone").ToString
                    dtEmail.Rows.Add(row)
                    dtEmail.AcceptChanges()
                End If
            Next

            ds.Tables.Add(dtEmail)
            ds.AcceptChanges()

            ' Visualisar comes from the constructor: True previews the report, False prints it
            ' without showing the form.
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
    ''' Works out sender, sender name and subject from the text boxes, then configuration keys, then
    ''' defaults. It makes sure the current report is in the attachment list as a PDF and calls the
    ''' email component. Errors show an error dialog, and success shows a confirmation only when the
    ''' component returns True.
    ''' </summary>
    Public Sub EnviarEmail()
        Dim sucesso As Boolean = False

        Try
            ' EMAIL DE ENVIO
            Dim EmailEnvio As String = ""

            Dim dv As New DataView()
            dv = New DataView(dtConfigGeral)
            Dim filtro As String

            ' EMAIL DE ENVIO
            filtro = "CHAVE = 49"
            ' One DataView is reused, and only its RowFilter changes between lookups. When no row
            ' matches, the variable keeps its empty default.
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                EmailEnvio = dv.Item(0).Row("Dados").ToString
            End If

            ' ASSUNTO DO EMAIL DE ENVIO
            Dim EmailAssunto As String = ""
            filtro = "CHAVE = 50"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                EmailAssunto = dv.Item(0).Row("Dados").ToString
            End If

            ' The key 49 sender address is kept only when key 50 has a subject; without one, the
            ' sender falls through to the next default.
            If EmailAssunto.Trim = "" Then
                EmailEnvio = ""
            End If

            ' Sender priority: text already typed, then the configuration address, then the fixed
            ' fallback address below.
            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = EmailEnvio.Trim
            End If


            If txtRemetente.Text.Trim = "" Then
                txtRemetente.Text = "arquivos@fornecedor.example"
            End If

            Dim NomeRemetente As String = ""
            filtro = "CHAVE = 54"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                NomeRemetente = dv.Item(0).Row("Dados").ToString
            End If

            emailUD = New EmailUnidanfe.BLL.emailExt()
            emailUD.DadosEmpresaLogada = DadosEmpresaLogada
            emailUD.executavelUninfe = executavelUninfe
            emailUD.EmailRemetente = txtRemetente.Text

            ' A typed sender name wins over the key 54 value.
            If txtNomeRemetente.Text.Trim = "" Then
                emailUD.NomeRemetente = NomeRemetente
            Else
                emailUD.NomeRemetente = txtNomeRemetente.Text.Trim
            End If

            emailUD.Destinatarios = oListaEmailsdestino

            ' Without a typed subject, the default subject is built from the report label run
            ' through PreparaStringNFe, with ".pdf" appended.
            If txtAssunto.Text.Trim = "" Then
                emailUD.Assunto = "Email do Documento : " & rotuloRelatorio.PreparaStringNFe(True, False) & ".pdf"
            Else
                emailUD.Assunto = txtAssunto.Text.Trim

            End If

            Dim MensagemDefault As String = "Este email foi enviado com conteúdo em anexo." & vbCrLf & _
                "Favor Conferir o(s) anexo(s) e confirmar o recebimento deste email para que o mesmo sirva de protocolo para esta conversa."

            If txtMensagem.Text.Trim <> "" Then
                MensagemDefault = txtMensagem.Text.Trim
            End If

            Dim dirTemp As String = System.IO.Path.GetTempPath()
            ' The export path is the system temp folder plus the prepared report label plus
            ' ".pdf". Sending the same report twice therefore targets the same file.
            Dim FileAuxExport As String = dirTemp & rotuloRelatorio.PreparaStringNFe(True, True) & ".pdf"

            '
            ' QUANDO NÃO EXISTE LISTA DE ANEXOS CRIAMOS UMA
            '
            If oListaArquivosAnexo Is Nothing Then
                oListaArquivosAnexo = New ToolStripComboBox
            End If

            '
            ' QUANDO A LISTA DE ANEXOS EXISTE MAS NÃO TEM NENHUM ITEM QUER DIZER QUE QUEREMOS IMPRIMIR O RELATÓRIO ATUAL
            ' ENTÃO A PRIMEIRA COISA QUE ITEMOS A FAZER E CRIAR O RELATÓRIO NOS DADOS DA PESSOA QUE SELECIONOU
            '
            If oListaArquivosAnexo.Items.Count = 0 Then

                '
                ' A LISTA DE ANEXOS TA VAZIA SO VAI CRIAR O ARQUIVO E ADICINALO A LISTA DE ANEXOS
                '

                ' FORÇA A EXCLUSÃO, CASO EXISTA O ARQUIVO NÃO INTERESSA REESCREVE ELE 
                If System.IO.File.Exists(FileAuxExport) Then System.IO.File.Delete(FileAuxExport)

                ' Uses the report built by GerarRelatorio. If crFicha was never created, this
                ' throws and the catch shows the error dialog.
                crFicha.ExportToDisk(ExportFormatType.PortableDocFormat, FileAuxExport)

                ' ADICINALO A LISTA SE ANEXOS 
                oListaArquivosAnexo.Items.Add(FileAuxExport)

            Else
                '
                ' JA TEM ITEMS NA LISTA SE ANEXOS, SE EXISTIR NÃO ADICIONA, SE NÃO EXISTIR ADICIONA
                '
                If Not oListaArquivosAnexo.Items.Contains(FileAuxExport) Then
                    ' ADICINALO A LISTA SE ANEXOS 
                    oListaArquivosAnexo.Items.Add(FileAuxExport)

                    ' Exports only when the path was not already listed. A path already in the
                    ' list keeps the file exported earlier.
                    crFicha.ExportToDisk(ExportFormatType.PortableDocFormat, FileAuxExport)
                End If
            End If

            ' The attachment list is set on the object and also passed again as an argument below.
            emailUD.Anexo = oListaArquivosAnexo

            ' JA TEMOS A LISTA DE ARQUIVOS E O RELATÓRIO NOS FOI PREPARADO ENTÃO VAMOS AO ENVIO DO EMAIL

            sucesso = emailUD.CriarEmailUnidanfe(dtConfigGeral, _
                                                         oListaEmailsdestino, _
                                                         oListaArquivosAnexo, _
                                                         "FICHA DE CADASTRO", _
                                                         rotuloRelatorio & ".pdf", _
                                                         ".pdf", _
                                                         False, True)

        Catch ex As Exception
            ' Any failure during preparation or sending ends here with the exception message in an
            ' error dialog.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao processar o email.", ex.Message, Solar.Core.MESSAGENS_MODAL.M_ERRO, )
            frmModalGlobal.ShowDialog()

        Finally
            ' Placed in Finally so the confirmation appears only after a successful call; after an
            ' error, sucesso stays False.
            If sucesso Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece estar OK.", "Seu email parece ter sido enviado com Sucesso.", Solar.Core.MESSAGENS_MODAL.M_SUCESSO, )
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Decodes the bytes as an image and saves it as a BMP named img.bmp in the application folder.
    ''' Each call overwrites that file. The path is returned even if decoding or saving failed.
    ''' </summary>
    Private Function ImagemdeByte(ByVal img() As Byte) As String
        Try
            Dim memStream As System.IO.MemoryStream
            Dim tempImage As Bitmap

            memStream = New System.IO.MemoryStream(img)
            tempImage = System.Drawing.Bitmap.FromStream(memStream)
            tempImage.Save(System.AppDomain.CurrentDomain.BaseDirectory & "img.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
            tempImage.Dispose()
            memStream.Dispose()
        Catch ex As Exception

        End Try

        ' Returned unconditionally, so callers may get a path to a previous or missing file.
        Return System.AppDomain.CurrentDomain.BaseDirectory & "img.bmp"
    End Function

    ''' <summary>
    ''' Resolves a file path in one of three ways and then reads that file back as bytes. An
    ''' existing filePath is used directly; otherwise img, or a built-in image when img is Nothing,
    ''' is written to disk first. Returns Nothing when reading fails.
    ''' </summary>
    Private Function carregaImagem(Optional ByVal img() As Byte = Nothing, Optional ByVal filePath As String = "") As Byte()
        Dim imgBelo As Byte() = Nothing

        Dim img_convert As Object
        If System.IO.File.Exists(filePath) Then
            img_convert = filePath
        Else
            If img Is Nothing Then
                ' The built-in image is decoded and written through ImagemdeByte so the shared
                ' read step below can open it by path.
                img_convert = Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAIAAAACACAQAAABpN6lAAAAABGdBTUEAALGPC/xhBQAAACBjSFJNAAB6JgAAgIQAAPoAAACA6AAAdTAAAOpgAAA6mAAAF3CculE8AAAAAmJLR0QAAKqNIzIAAAAJcEhZcwAADdcAAA3XAUIom3gAAAAHdElNRQfhBQMSAzGuyGb+AAAFQElEQVR42u2df2wURRTHP7cttBGKaGu0RVKFWi3FBhKlQTFQiqiYUGOaqNEoMcZEE39EgySiGP9Qo6mJREyIBkGUxBgC1D/ERGwCbSJFI3+IQgGNoBSsGkNTsc1dr/5RxN71Znf2bm7fXne+89/tzNv3PrezM/N27hYirti4T6ppoZ4qynGknTOoJH/Sy/e0c8KtWj1djEzw0kV95uCLWMOguHtBlEHWUJQefg37xR0LsuynZjTw0XtACQepk+6mAesw8xni/KXwGi3S/gSuyyjhi9ErYCFdE+qOr6ski/gqxiQOUSvti5COMtehKbLhQy1NTgR7/1i1ODRK+yCqRocqaR9EVRUjMX5WBMA2jkt7Z1CzeSDj58Mo50q3S/tsVLep4ozi+J8iC0DaAWlZANIOSCsqAEaiDkApC0DaAWkV58muwzyqqcThNCf5lmHpQNUyPxWuZiOnU2z9zibhrMNyZZzGATxCf0Z753gqw2OYCQZgBrtdk9F7mSUE4NYgAFzDX575+AHmhQuAuVHAYQvTPWtN4QMmiyBQum1Kz3CTVr0G1kkHnSozXaCOf7QfS8W5MfAo894F2ijVrlvMW4EDUMoMgDKW+aq/kCukAzcLoNnnjS0WeMYxz6vBawNokSeZAXBlAC1CDWBKAC1CDaDXd4tT0oGbBXDSd4tfpAM3C2BfAC1yU55HgSMc81X/N7oDBqCUqZngel+131Z/I8HLzFogRof2WuDrvCXi1GrO91pghIcZ0Ko5xEMkAgeglLnl8M88q1VvHT/kdJ4qWllGhTkEJlNiaxlyvfgTvKrYjqGjUtbz0wVbR1juo62yC5hOijZwUGnxMAty+KKqODDO4lbKNFsvDQoATOLlDNdB3FfGYLzmciqjlwcoDxsAgDJaeY899HCUDt7nPo1soZsu5pjSz0NUhg+Aae10vbP8yNXZAyiEZ4PPcZfr8Vl0MSd782G/ApaQ0Jhc/cENrlYK9gqo5GOtgbOcDhZnc4JwAyjmEy7XrFvG59ypPFqgO0ReZ5GP2qXs5F7/JwnvPaBVo++nl2EezWirqfCGwVrFY3bvstoPgLB2gYvYoT3NTdcbvKJfOawA3lX9vFFLz/OO/maMMHaBx7O8+MeWD1PSLksK6R6wwGNRrVt2UeINIHxdoILthrZQtPAZU70qhQ2AwzZmGrO2lD1cUlgAXvKV5/FWI3vdH8WHC8AdvGjc5vV0clVhAKjmo7zsJKyhi+tUB3PJ0MeYSR2D9HDGgJslbOfSPIQPMIMN6oPZDYPNdDJwoe5ZNv33e/ystdHI0Oe/ZAGghvYM9RNsziHz96BQ+FkAWOGySDmhuVcwXQ2cKxQAT3gkqOKs9X1jneaS8w0VgCI2aJn8UitR/b92CIbvA8A0j53gY0sfK7TDXy0avjaAar7zZTbJm1oz+sVaOV9xAI2cycL0N55DY2XaL0tCCuAeHxuhU0s/97uEX8w+8fA1ALxAMqcTbFHuCWwTD94TwGS2GjhFD/MzhH+3eOieACroNHSSQZ5MC7+Ws+KhewB4muNGT/TpmCf5cwzbzqHEUD00GjG+NO1nN7v4m1t4zDtVFZTUACKiMCVELAALwAKwACwAC8ACsAAsAAvAArAALAALwAKwACwAC8ACsAAsAAvAArAALAALwAKwACwACyBvAEL8n88BaNihT9oHUfU5WfwT3ERSrxOef/USUbdDu7QPomq3r9sjziqS0p6IKMkq4kXAr0zlZmlvBNTGZvvS1fMzwSFWRmw06GYlQ6kfRfzFy6OK4Ku37cvXo65/Aeihzz4a334aAAAAJXRFWHRkYXRlOmNyZWF0ZQAyMDE3LTA1LTAzVDE4OjAzOjQ5KzAyOjAwnwJSfQAAACV0RVh0ZGF0ZTptb2RpZnkAMjAxNy0wNS0wM1QxODowMzo0OSswMjowMO5f6sEAAAAZdEVYdFNvZnR3YXJlAHd3dy5pbmtzY2FwZS5vcmeb7jwaAAAAAElFTkSuQmCC")
                img_convert = ImagemdeByte(img_convert)
            Else
                img_convert = ImagemdeByte(img)
            End If
        End If

        Dim fs As FileStream = Nothing

        ' Se existir um Arquivo então convert para BYTES o mesmo
        Try
            ' img_convert holds a path string in every branch. Any open or read error is
            ' swallowed, leaving imgBelo as Nothing.
            fs = New FileStream(img_convert, FileMode.Open, FileAccess.Read)

            'Read a binary data of the selected image
            Dim br As BinaryReader = New BinaryReader(fs)

            'Assign the binary data to our Byte array and return
            imgBelo = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))
        Catch ex As Exception
        Finally
            GC.Collect()
        End Try

        Return imgBelo
    End Function


    ''' <summary>
    ''' Raises opacity in steps of 0.5: it sets 0, then 0.5, then 1.0. After that X becomes 1.5,
    ''' which exceeds 1.1 and ends the loop, so the form finishes fully opaque.
    ''' </summary>
    Public Sub fade_in()
        Dim X As Double = 0
        Do
            Me.Opacity = X
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            X += 0.5
        Loop Until X > 1.1
    End Sub

    ''' <summary>
    ''' Centers on the primary screen's full bounds. For example, a screen height of 1080 and a form
    ''' height of 600 give Top = 240.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub


    ''' <summary>
    ''' Takes the working area of the screen containing the form's location, so the taskbar stays
    ''' visible, and moves the form to the origin.
    ''' </summary>
    Private Sub Maximizar()
        Dim tela = Screen.FromPoint(Me.Location)
        Me.Size = tela.WorkingArea.Size
        Me.Location = Point.Empty

    End Sub

    Private Sub frmPrinter_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' This is a shared setting, so it turns off cross-thread checks for every control in the
        ' application, not only this form.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Appends the user's number to whatever text the designer gave the label.
        lblUsuario.Text &= usuario.NUsuario.ToString

        Try
            Dim ver = My.Application.Info.Version
            ' If reading the company data fails, the catch falls back to showing only the assembly
            ' version.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & _
                " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            ver = Nothing


        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString

        End Try

        lblRotulo.Text = lblRotuloValue1 & " " & lblRotuloValue2

        ' Starting the timer lets the fade-in and maximize run after Load has finished.
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Adds a valid typed address. The visible combo accepts repeats, but the send list stays free
    ''' of duplicates.
    ''' </summary>
    Private Sub obtnadd(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If oListaEmailsdestino Is Nothing Then
            oListaEmailsdestino = New ToolStripComboBox
        End If

        If txtEmailpara.Text.Trim.ValidaEmail Then
            txtEmailpara.Items.Add(txtEmailpara.Text)
            If Not oListaEmailsdestino.Items.Contains(txtEmailpara.Text.Trim) Then
                oListaEmailsdestino.Items.Add(txtEmailpara.Text.Trim)
            End If
        End If
    End Sub

    Private Sub obtbtnTrocar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim NomeRemetente As String
        Dim AssuntoEmail As String
        Dim MensagemDefault As String

        Dim dv As New DataView()
        dv = New DataView(dtConfigGeral)
        Dim filtro As String

        ' NOME DO REMETENTE
        filtro = "CHAVE = 54"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            NomeRemetente = dv.Item(0).Row("Dados").ToString
        End If

        ' ASSUNTO DO EMAIL
        filtro = "CHAVE = 55"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            AssuntoEmail = dv.Item(0).Row("Dados").ToString
        End If

        ' MENSAGEM PADRÃO DO EMAIL
        filtro = "CHAVE = 56"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            MensagemDefault = dv.Item(0).Row("Dados").ToString
        End If


        frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o Email do ", " REMETENTE.", "", "")

        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtRemetente.Text = frmModalGlobalImput.Text.Trim
            If txtRemetente.Text.ToString.Trim.ValidaEmail = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Dados incorretos !!!.", "Este não é um email Válido.", Solar.Core.MESSAGENS_MODAL.M_ERRO, )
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
                frmModalGlobal = New Solar.Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo SEU NOME." & vbCrLf & _
                                "O sistema atribuirá o nome : " & NomeRemetente, Solar.Core.MESSAGENS_MODAL.M_NOTIFICACAO, )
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
                frmModalGlobal = New Solar.Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UM ASSUNTO." & vbCrLf & _
                                "O sistema atribuirá o valor : " & AssuntoEmail, Solar.Core.MESSAGENS_MODAL.M_NOTIFICACAO, )
                frmModalGlobal.ShowDialog()
                txtAssunto.Text = AssuntoEmail
            End If
        End If

        frmModalGlobalImput = New Solar.Core.MetroImputBox("Diga do que se trata este ", " EMAIL.", "", "")

        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            txtMensagem.Text = frmModalGlobalImput.Text.Trim
        Else
            If txtMensagem.Text.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UMA MENSAGEM para quem vai receber o email." & vbCrLf & _
                                "O sistema atribuirá o valor : " & MensagemDefault, Solar.Core.MESSAGENS_MODAL.M_NOTIFICACAO, )
                frmModalGlobal.ShowDialog()
                txtMensagem.Text = MensagemDefault
            End If
        End If

    End Sub


    ''' <summary>
    ''' Lets the user pick any file and adds its path to both attachment lists unless the send list
    ''' already has it. Cancelling changes nothing.
    ''' </summary>
    Private Sub obtnFindAnexos(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim openFileDialog1 As OpenFileDialog = New OpenFileDialog()
        openFileDialog1.Title = "Selecione qualquer documento."

        If openFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        txtAnexos.Text = openFileDialog1.FileName
        If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
            oListaArquivosAnexo.Items.Add(txtAnexos.Text)
            txtAnexos.Items.Add(openFileDialog1.FileName)
        End If
    End Sub



    ''' <summary>
    ''' Removes the typed address from both lists. oListaEmailsdestino may be Nothing when the
    ''' constructor got no list, and the Try absorbs that case.
    ''' </summary>
    Private Sub obttnremove(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            txtEmailpara.Items.Remove(txtEmailpara.Text)
            oListaEmailsdestino.Items.Remove(txtEmailpara.Text)
            ' When the visible combo is empty, the send list is cleared as well, keeping the two
            ' in step.
            If txtEmailpara.Items.Count = 0 Then
                oListaEmailsdestino.Items.Clear()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Attached to the form's KeyDown, like txtAnexos_KeyDown, so one Enter press runs both
    ''' handlers. Unlike obtnadd, it adds the address without a duplicate check.
    ''' </summary>
    Private Sub txtEmailpara_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtEmailpara.Text.Trim.ValidaEmail Then
                If oListaEmailsdestino Is Nothing Then
                    oListaEmailsdestino = New ToolStripComboBox
                End If
                txtEmailpara.Items.Add(txtEmailpara.Text)
                oListaEmailsdestino.Items.Add(txtEmailpara.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the typed attachment path, creating the list if needed and skipping paths already
    ''' present.
    ''' </summary>
    Private Sub obttnaddAN(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If oListaArquivosAnexo Is Nothing Then
            oListaArquivosAnexo = New ToolStripComboBox
        End If
        If Not oListaArquivosAnexo.Items.Contains(txtAnexos.Text) Then
            txtAnexos.Items.Add(txtAnexos.Text)
            oListaArquivosAnexo.Items.Add(txtAnexos.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Removes the typed path from both attachment lists, ignoring any exception.
    ''' </summary>
    Private Sub obtnremoveAN(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            txtAnexos.Items.Remove(txtAnexos.Text)
            oListaArquivosAnexo.Items.Remove(txtAnexos.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the form's KeyDown. A non-empty typed path is added to both lists unless already
    ''' present.
    ''' </summary>
    Private Sub txtAnexos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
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
    ''' One handler serves two toolbar items, told apart by the sender's type. The button sends the
    ''' email; the link label opens the vendor site in the default browser.
    ''' </summary>
    Private Sub DoWork(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ToolStripButton Then

            ' The check uses the visible combo, not the send list, so at least one address must
            ' appear there.
            If txtEmailpara.Items.Count = 0 Then

                frmModalGlobal = New Solar.Core.MetroMessageBox("Temos um problema.", "Não existem destinatários de email nesta solicitação, logo não será possível prosseguir.", Solar.Core.MESSAGENS_MODAL.M_ERRO, )
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If

            EnviarEmail()
        ElseIf TypeOf sender Is ToolStripLabel Then
            Process.Start("https://fornecedor.example")
        End If
    End Sub
    ''' <summary>
    ''' Adds the email and attachment controls to the first ToolStrip among the viewer's child
    ''' controls, then fills the recipient combo from the send list.
    ''' </summary>
    Private Sub CrystalReportViewer1_Load(sender As Object, e As System.EventArgs) Handles CrystalReportViewer1.Load
        For Each c As Control In CrystalReportViewer1.Controls
            If TypeOf (c) Is ToolStrip Then
                Dim ct As ToolStrip = c
                Dim btn As New ToolStripButton
                btn.Image = My.Resources.mail_send
                btn.ImageAlign = ContentAlignment.MiddleLeft
                btn.TextAlign = ContentAlignment.MiddleRight
                btn.Text = "Enviar Email"
                ct.Items.Add(btn)
                ' Replaces the recipient combo. From here on the handlers read this new control
                ' rather than the one set in the constructor.
                txtEmailpara = New ToolStripComboBox
                txtEmailpara.Size = New Size(198, 20)
                ct.Items.Add(txtEmailpara)
                Dim btnAadd As New ToolStripButton
                btnAadd.Image = My.Resources.add16Preto
                btnAadd.ImageAlign = ContentAlignment.MiddleLeft
                btnAadd.TextAlign = ContentAlignment.MiddleRight
                btnAadd.ToolTipText = "Adicionar Email"
                ct.Items.Add(btnAadd)
                Dim btnremove As New ToolStripButton
                btnremove.Image = My.Resources.lixeira16Preto
                btnremove.ImageAlign = ContentAlignment.MiddleLeft
                btnremove.TextAlign = ContentAlignment.MiddleRight
                btnremove.ToolTipText = "Remover Email"
                ct.Items.Add(btnremove)

                '
                ' AREA PARA PEGAR OS ANEXOS
                '

                txtAnexos = New ToolStripComboBox
                ' Replaces the attachment combo the same way; the send list itself is not
                ' recreated.
                txtAnexos.Size = New Size(198, 20)
                ct.Items.Add(txtAnexos)
                Dim btnBuscaAnexos As New ToolStripButton
                btnBuscaAnexos.Image = My.Resources.buscarAnexosPastaPreto16
                btnBuscaAnexos.ImageAlign = ContentAlignment.MiddleLeft
                btnBuscaAnexos.TextAlign = ContentAlignment.MiddleRight
                btnBuscaAnexos.ToolTipText = "Adicionar mais Anexos"
                ct.Items.Add(btnBuscaAnexos)

                Dim btnAddAN As New ToolStripButton
                btnAddAN.Image = My.Resources.anexopreto16
                btnAddAN.ImageAlign = ContentAlignment.MiddleLeft
                btnAddAN.TextAlign = ContentAlignment.MiddleRight
                btnAddAN.ToolTipText = "Adicionar Anexos"
                ct.Items.Add(btnAddAN)

                Dim btnRemoveAN As New ToolStripButton
                btnRemoveAN.Image = My.Resources.lixeira16Preto
                btnRemoveAN.ImageAlign = ContentAlignment.MiddleLeft
                btnRemoveAN.TextAlign = ContentAlignment.MiddleRight
                btnRemoveAN.ToolTipText = "Remover Anexos"
                ct.Items.Add(btnRemoveAN)

                Dim Rep As New ToolStripLabel
                Rep.Text = "https://fornecedor.example"
                Rep.IsLink = True
                Rep.Alignment = ToolStripItemAlignment.Right

                ct.Items.Add(Rep)

                ' Handlers are wired by hand because these items are created at run time.
                AddHandler btnAadd.Click, AddressOf obtnadd

                AddHandler btnAddAN.Click, AddressOf obttnaddAN
                AddHandler btnRemoveAN.Click, AddressOf obtnremoveAN
                AddHandler btnremove.Click, AddressOf obttnremove
                AddHandler btn.Click, AddressOf DoWork
                AddHandler Rep.Click, AddressOf DoWork

                ' AREA PARA PEGAR OS ANEXOS
                AddHandler btnBuscaAnexos.Click, AddressOf obtnFindAnexos
                ' Stops after the first ToolStrip so the items are added only once.
                Exit For
            End If
        Next

        'Pegando os e-mail que podem estar presentes na lista de email de envio caso não seja recebido pessoas para envio
        If oListaEmailsdestino IsNot Nothing Then
            ' Copies every address from the send list into the visible combo. The combo's text is
            ' set only at index 1, so with items a, b and c it shows b, and with a single item it
            ' stays empty.
            If oListaEmailsdestino.Items.Count <> 0 Then
                For p As Integer = 0 To oListaEmailsdestino.Items.Count - 1
                    If p = 1 Then
                        txtEmailpara.Text = oListaEmailsdestino.Items(p)
                    End If
                    txtEmailpara.Items.Add(oListaEmailsdestino.Items(p))
                Next
            End If
        End If

    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs)
        Me.Dispose()

        GC.Collect()
    End Sub

    ''' <summary>
    ''' Closes the form through the designer button.
    ''' </summary>
    Private Sub NsControlButton1_Click_1(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Minimizes the form through the second designer button.
    ''' </summary>
    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized

    End Sub

    ''' <summary>
    ''' The timer is disabled first so the fade-in and maximize run only once after Load.
    ''' </summary>
    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False

        fade_in()

        Me.Maximizar()

    End Sub

End Class
