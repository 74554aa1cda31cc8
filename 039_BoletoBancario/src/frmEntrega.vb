' Turns the rows of a shared boleto grid into rows of a typed data table, binds them to a Crystal
' report, and either shows the report in an embedded viewer or prints it. Each run also exports a
' PDF copy to a folder next to the executable. The constructor does all of this at once by calling
' BLLImprimirBoleto after InitializeComponent, so the data set, report and PDF path exist before
' the form loads. When the viewer loads, extra toolbar items are added for recipients, attachments
' and sending, and their handlers keep the visible combos in step with the lists handed to
' emailExt. EnviarEmail makes sure the PDF is on disk and among the attachments before passing
' config, attachments and recipients to the mail helper.
Imports System.IO
Imports System.Threading
Imports EmailUnidanfe.BLL
Imports Solar.Core
Imports Key.Entidades
Imports Loguin.Entidades
Imports System.Windows.Forms
Imports Extencoes_Solar
Imports System.Reflection
Imports CrystalDecisions.Shared

Public Class frmEntrega
    ''' <summary>
    ''' pastaTemp is the BOLETO\PDF folder under the executable and arquivoTemp the full PDF path;
    ''' both are set in BLLImprimirBoleto and read by Visualizar, Imprimir and EnviarEmail, so those
    ''' must run after it.
    ''' </summary>
    Dim pastaTemp As String = ""
    Dim arquivoTemp As String = ""
    ''' <summary>
    ''' Starts as a new instance; Visualizar and Imprimir replace it with a loaded, data-bound one,
    ''' and EnviarEmail exports whichever instance is current.
    ''' </summary>
    Dim rpt As rptBase2 = New rptBase2
    ''' <summary>
    ''' The dtBoleto table is added only once, so rows keep accumulating if BLLImprimirBoleto runs
    ''' again on the same form.
    ''' </summary>
    Dim dsBoleto As New DataSet
    Dim oArquivo As String = ""
    Dim _retValor As Boolean = False
    ''' <summary>
    ''' Reused for every input prompt and message box; obtbtnTrocar reads the user's answer from its
    ''' Text after ShowDialog returns.
    ''' </summary>
    Dim frmModalGlobalImput As New Form
    Dim frmModalGlobal As New Form
    Private emailUD As emailExt
    ''' <summary>
    ''' oListaEmailsdestino and oListaArquivosAnexo are the lists passed to emailExt, while
    ''' txtEmailpara and txtAnexos are the combos placed on the viewer toolbar; the handlers add and
    ''' remove the same text in both.
    ''' </summary>
    Private oListaEmailsdestino As System.Windows.Forms.ToolStripComboBox = New System.Windows.Forms.ToolStripComboBox
    Private oListaArquivosAnexo As System.Windows.Forms.ToolStripComboBox = New System.Windows.Forms.ToolStripComboBox
    Private txtAnexos As System.Windows.Forms.ToolStripComboBox = New System.Windows.Forms.ToolStripComboBox
    Private txtEmailpara As System.Windows.Forms.ToolStripComboBox = New System.Windows.Forms.ToolStripComboBox
    ''' <summary>
    ''' The sender, name, subject and message boxes are filled only by the prompts in obtbtnTrocar.
    ''' </summary>
    Private txtRemetente As System.Windows.Forms.ToolStripTextBox = New System.Windows.Forms.ToolStripTextBox
    Private txtAssunto As System.Windows.Forms.ToolStripTextBox = New System.Windows.Forms.ToolStripTextBox
    Private txtNomeRemetente As System.Windows.Forms.ToolStripTextBox = New System.Windows.Forms.ToolStripTextBox
    Private txtMensagem As System.Windows.Forms.ToolStripTextBox = New System.Windows.Forms.ToolStripTextBox
  
    Private referenteA As String
    Private Visualisar As Boolean

    Private lblRotuloValue1 As String
    Private lblRotuloValue2 As String
    Private rotuloRelatorio As String

    Private DadosEmpresaLogada As Key_Empresa
    Private usuario As Key_Usuario
    ''' <summary>
    ''' Filtered by CHAVE in obtbtnTrocar and passed whole to CriarEmailUnidanfe; it is Nothing when
    ''' the optional argument is omitted.
    ''' </summary>
    Private dtConfigGeral As DataTable = New DataTable
    Public executavelUninfe As String


    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The field assignments come first because BLLImprimirBoleto and the later Load handler read
    ''' them; since BLLImprimirBoleto rethrows any error, a failure there makes construction itself
    ''' throw.
    ''' </summary>
    Public Sub New(ByVal _pathApp As String, _usuario As Key_Usuario, _DadosEmpresaLogada As Key_Empresa, ByVal LinhaConexao As String, _lblRotuloValue1 As String, _lblRotuloValue2 As String, _rotuloRelatorio As String, ByVal _Visualisar As Boolean, _referenteA As String, Optional _oListaEmailsdestino As System.Windows.Forms.ToolStripComboBox = Nothing, Optional _dtConfigGeral As DataTable = Nothing, Optional LOGO As String = "")
        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio
        Visualisar = _Visualisar
        referenteA = _referenteA
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        ' Both fields point to the same caller-owned combo, or Nothing, until
        ' CrystalReportViewer1_Load replaces txtEmailpara with a new toolbar combo and copies the
        ' items over.
        Me.oListaEmailsdestino = _oListaEmailsdestino
        Me.txtEmailpara = _oListaEmailsdestino

        dtConfigGeral = _dtConfigGeral

        ' Este código é exigido pelo Windows Form Designer.
        InitializeComponent()
        ' Runs inside the constructor, so with _Visualisar True the form calls Me.Show before the
        ' caller gets the instance back.
        BLLImprimirBoleto(LOGO)
    End Sub
#Region "Movimentação do Form"

    ''' <summary>
    ''' Shared by the three drag handler groups below; mousex and mousey hold the cursor offset from
    ''' the form's top-left corner.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex, mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Example: with Left 100 and cursor X 150 at mouse-down, mousex is 50; moving the
            ' cursor to X 300 puts Left at 250, keeping the grab point under the cursor.
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' The offset is recorded once at press time, so the move handler only has to subtract it.
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic as the picture box, wired to lblRotulo so the title label also moves the
    ''' window.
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
    ''' Same drag logic again, wired to the menu bar.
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

    Public Property marcaDagua As String
    ''' <summary>
    ''' Reads the whole file into a byte array; FileMode.Open throws when the file is missing, which
    ''' inside BLLImprimirBoleto ends in the rethrown exception. A call with a single String
    ''' argument resolves to this overload rather than the byte-array one below.
    ''' </summary>
    Private Function carregaImagem(ByVal fileName As String) As Byte()
        Dim fs As New FileStream(fileName, FileMode.Open, FileAccess.Read)
        Dim br As New BinaryReader(fs)
        Dim imgByteArray As Byte() = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))
        br = Nothing
        fs = Nothing
        Return imgByteArray
    End Function
     
    ''' <summary>
    ''' Fills dtBoleto with one row per non-empty grid row, choosing per-bank formats for the nosso
    ''' número, bank code, place of payment and cedente code, then sets the PDF path and shows or
    ''' prints. Returns True only when every step completes; any failure is rethrown instead of
    ''' returning False.
    ''' </summary>
    Public Function BLLImprimirBoleto(LOGO As String) As Boolean
        Dim retorno As Boolean = False
        Try
            Dim dtBoleto As New dsBoleto.dtBoletoDataTable
            ' The typed table is added on the first call only; later calls reuse it.
            If dsBoleto.Tables.Count = 0 Then dsBoleto.Tables.Add(dtBoleto)
            Dim dr As DataRow
            With BoletoBancario.Boleto.BoletoSolar.oDataGrid

                ' The loop stops at RowCount - 2, so the grid's last row is never read; with
                ' RowCount 5, rows 0 to 3 are processed.
                For I As Integer = 0 To .RowCount - 2
                    ' Rows whose second cell is an empty string are skipped.
                    If .Rows(I).Cells(1).Value <> "" Then

                        dr = dsBoleto.Tables("dtBoleto").NewRow

                        Dim jpColBar As System.Drawing.Image
                        ' The barcode image is cached in the temp folder with the barcode text as
                        ' its file name; an existing file with that name is reused rather than
                        ' redrawn.
                        jpColBar = BoletoBancario.Boleto.BoletoSolar.GeraImagemCodigoBarras(.Rows(I).Cells("CodBarras_Titulo").Value.ToString())
                        If Not (System.IO.File.Exists(System.IO.Path.GetTempPath() & .Rows(I).Cells("CodBarras_Titulo").Value.ToString() & ".jpg")) Then _
                            jpColBar.Save(System.IO.Path.GetTempPath() & .Rows(I).Cells("CodBarras_Titulo").Value.ToString() & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                        Dim c As String = System.IO.Path.GetTempPath() & .Rows(I).Cells("CodBarras_Titulo").Value.ToString() & ".jpg"

                        ' Registers the temp file in the shared ArquivosBarrasDeletar list kept by
                        ' BoletoSolar.
                        BoletoBancario.Boleto.BoletoSolar.ArquivosBarrasDeletar.Add(c)
                        jpColBar.Dispose()
                        jpColBar = Nothing
                        GC.Collect()

                        ' The report column takes image bytes rather than a path, so the JPEG just
                        ' written is read back in.
                        dr("CodigoBarra") = carregaImagem(c)

                        Dim strPath As String
                        Dim strDirectory As String
                        Dim oAssembly As Assembly
                        oAssembly = Assembly.GetExecutingAssembly
                        strPath = oAssembly.Location.Trim.ToUpper
                        strDirectory = (System.IO.Path.GetDirectoryName(strPath))

                        ' Loaded from Imagens\LogoSolar.bmp beside the running assembly; if that
                        ' file is missing, the whole run aborts.
                        dr("marcaDagua") = carregaImagem(strDirectory & "\Imagens\LogoSolar.bmp")
                        ' LOGO is a path supplied by the caller and must name an existing file, or
                        ' the run aborts.
                        dr("logo") = carregaImagem(LOGO)

                        dr("DataDocumento") = .Rows(I).Cells("DataDocumento_Titulo").Value
                        dr("DataVencimento") = .Rows(I).Cells("Vencimento_Titulo").Value
                        dr("DataProcessamento") = .Rows(I).Cells("DataProcessamento_Titulo").Value


                        ''Quadro 0 -> SACADO
                        dr("Cedente") = .Rows(I).Cells("Nome_cedente").Value

                        dr("SacadoResumido") = .Rows(I).Cells("Nome_Sacado").Value

                        ' Builds a three-line address block: name, street, number and complement
                        ' first, district second, then CEP, city and UF.
                        dr("SacadoCompleto") = .Rows(I).Cells("Nome_Sacado").Value & vbNewLine & .Rows(I).Cells("Logradouro_Sacado").Value & " " & .Rows(I).Cells("Numero_Sacado").Value & " " & .Rows(I).Cells("Complemento_Sacado").Value & vbNewLine & .Rows(I).Cells("Bairro_Sacado").Value & vbNewLine & .Rows(I).Cells("CEP_Sacado").Value & " " & .Rows(I).Cells("Cidade_Sacado").Value & " " & .Rows(I).Cells("UF_Sacado").Value
                        dr("Agencia") = .Rows(I).Cells("Agencia_Cedente").Value

                        dr("CodigoCedente") = .Rows(I).Cells("CodCedente_Titulo").Value
                        dr("NumeroDocumento") = .Rows(I).Cells("NumeroDocumento_Titulo").Value

                        dr("EspecieDocumento") = .Rows(I).Cells("EspecieDoc_Titulo").Value

                        dr("EspecieMod_Titulo") = .Rows(I).Cells("EspecieMod_Titulo").Value

                        dr("Aceite") = .Rows(I).Cells("Aceite_Titulo").Value

                        ' For bank 104 the nosso número is split into its first two characters, a
                        ' slash and the next 17, e.g. "1400000000000000012" (19 characters)
                        ' becomes "14/00000000000000012"; values shorter than 19 characters make
                        ' Substring throw.
                        Select Case BoletoBancario.Boleto.Extencao.ZeroFill_BOL(.Rows(I).Cells("numero_banco").Value.ToString(), 3)
                            Case 104
                                Dim SequenciaNossoNumero As String
                                SequenciaNossoNumero = String.Format("{0}/{1}", .Rows(I).Cells("NossoNum_Titulo").Value.ToString().Substring(0, 2), .Rows(I).Cells("NossoNum_Titulo").Value.ToString().Substring(2, 17))
                                dr("NossoNumero") = SequenciaNossoNumero
                            Case Else
                                dr("NossoNumero") = .Rows(I).Cells("NossoNum_Titulo").Value
                        End Select
                        dr("Carteira") = .Rows(I).Cells("Carteira_Titulo").Value

                        'Especificações de quantidade, valor e desconto, utilizados em boletos de produtos (ex: Mensalidade Escolar)
                        dr("Instrucoes") = ""
                        ' Quantity is always zero, and Valor mirrors ValorDocumento.
                        dr("Quantidade") = 0
                        dr("Valor") = .Rows(I).Cells("ValorDocumento_Titulo").Value

                        dr("ValorDocumento") = .Rows(I).Cells("ValorDocumento_Titulo").Value

                        ' CodigoBaixa keeps the unformatted nosso número, even for bank 104.
                        dr("CodigoBaixa") = .Rows(I).Cells("NossoNum_Titulo").Value

                        dr("LinhaDigitavel") = .Rows(I).Cells("LinhaDigitavel_Tutulo").Value

                        dr("DataProtesto") = .Rows(I).Cells("DataProtesto_Titulo").Value
                        ' Bank 748 is shown as "748-X"; any other bank gets its code, a dash and
                        ' the digit from the grid, e.g. "001-9".
                        Select Case BoletoBancario.Boleto.Extencao.ZeroFill_BOL(.Rows(I).Cells("numero_banco").Value.ToString(), 3)
                            Case "748"
                                dr("numeroBanco") = BoletoBancario.Boleto.Extencao.ZeroFill_BOL(.Rows(I).Cells("numero_banco").Value.ToString(), 3) + "-X"
                            Case Else
                                dr("numeroBanco") = BoletoBancario.Boleto.Extencao.ZeroFill_BOL(.Rows(I).Cells("numero_banco").Value.ToString(), 3) + "-" & .Rows(I).Cells("digito_banco").Value
                        End Select

                        ' Per-bank overrides; banks not listed leave LocalPagamento unset and keep
                        ' the CodigoCedente taken from CodCedente_Titulo.
                        Select Case BoletoBancario.Boleto.Extencao.ZeroFill_BOL(.Rows(I).Cells("numero_banco").Value.ToString(), 3)
                            Case "001"
                                dr("LocalPagamento") = .Rows(I).Cells("LocalPagamento_Titulo").Value & " DO BANCO DO BRASIL"
                        

                            Case "237"
                                dr("LocalPagamento") = .Rows(I).Cells("LocalPagamento_Titulo").Value


                                ' Example: agency 1234, digit 5, account 12345 passed through
                                ' ZeroFill_BOL with width 7, and digit 6 give "1234-5/0012345-6".
                                dr("CodigoCedente") = .Rows(I).Cells("Agencia_Cedente").Value & "-" & .Rows(I).Cells("AgenciaDigito_Cedente").Value & "/" & BoletoBancario.Boleto.Extencao.ZeroFill_BOL(.Rows(I).Cells("Conta_Cedente").Value.ToString(), 7) & "-" & .Rows(I).Cells("ContaDigito_Cedente").Value


                            Case "104"
                                dr("LocalPagamento") = .Rows(I).Cells("LocalPagamento_Titulo").Value & " DA CAIXA ECONÓMICA FEDERAL ou LOTÉRICA"

                                
                            Case "399"
                                dr("LocalPagamento") = .Rows(I).Cells("LocalPagamento_Titulo").Value


                                ' Both branches keep the value already set, so carteira CNR
                                ' changes nothing here.
                                If .Rows(I).Cells("Carteira_Titulo").Value = "CNR" Then
                                    dr("CodigoCedente") = dr("CodigoCedente")
                                Else
                                    dr("CodigoCedente") = dr("CodigoCedente")
                                End If

                                
                            Case "748" 'SICREDI
                                dr("LocalPagamento") = .Rows(I).Cells("LocalPagamento_Titulo").Value & " DO SICREDI"
                                ' Joins agency, posto and cedente code with dots, e.g.
                                ' "0710.02.12345".
                                dr("CodigoCedente") = (.Rows(I).Cells("Agencia_Cedente").Value & "." & .Rows(I).Cells("postocob").Value) & "." & .Rows(I).Cells("CodCedente_Titulo").Value

                        End Select

                        Dim msg As String = ""
                        ' The message cell is enumerated item by item, with a new line after each;
                        ' two items "A" and "B" give "A", new line, "B", new line.
                        For Each LinhaComum As Object In .Rows(I).Cells("Mensagem_Titulo").Value
                            msg = msg & LinhaComum.ToString & vbNewLine
                        Next
                        dr("Mensagem") = msg
                        dr("Parcela_Titulo") = .Rows(I).Cells("Parcela_Titulo").Value


                        ' The instruction lines stay empty; the text reaches the report through
                        ' Mensagem instead.
                        dr("Instrucao1") = ""
                        dr("Instrucao2") = ""

                        dr("ValorDesconto") = .Rows(I).Cells("ValorDesconto_Titulo").Value

                        dr("ValorMoraJuros") = .Rows(I).Cells("ValorMoraJuros_Titulo").Value
                        dr("PercentualMulta") = .Rows(I).Cells("PercentualMulta_Titulo").Value


                        ' Both documents go through FormataCPFCNPJ_BOL before they reach the
                        ' report.
                        dr("CNPJCPF_Cedente") = BoletoBancario.Boleto.Extencao.FormataCPFCNPJ_BOL(.Rows(I).Cells("CNPJCPF_Cedente").Value.ToString)
                        dr("CNPJCPF_Sacado") = BoletoBancario.Boleto.Extencao.FormataCPFCNPJ_BOL(.Rows(I).Cells("CNPJCPF_Sacado").Value.ToString)


                        dr("cedente_logradouro") = .Rows(I).Cells("Logradouro_Cedente").Value & " " & .Rows(I).Cells("NumeroRes_Cedente").Value & " " & .Rows(I).Cells("Complemento_Cedente").Value & vbNewLine & .Rows(I).Cells("Bairro_Cedente").Value & vbNewLine & .Rows(I).Cells("CEP_Cedente").Value & " " & .Rows(I).Cells("Cidade_Cedente").Value & " " & .Rows(I).Cells("UF_Cedente").Value

                        ' AcceptChanges marks the row as unchanged right after it is added.
                        dsBoleto.Tables("dtBoleto").Rows.Add(dr)
                        dsBoleto.AcceptChanges()
                    End If
                Next

                ' The PDF folder lives under the executable's directory and is created when it
                ' does not exist.
                pastaTemp = Path.GetDirectoryName(Application.ExecutablePath) & "\BOLETO\PDF\"

                If Not Directory.Exists(pastaTemp) Then Directory.CreateDirectory(pastaTemp)

                ' The file name comes from rotuloRelatorio after PreparaStringNFe, so the same
                ' label writes to the same path on every run.
                arquivoTemp = pastaTemp & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(Me.rotuloRelatorio, True, True) & ".pdf"

                If Visualisar Then
                    Visualizar()
                Else
                    Imprimir()
                End If

                retorno = True
            End With

        Catch ex As Exception
            ' Callers receive a plain Exception whose message holds the original stack trace
            ' followed by the original message; the original exception type is not kept.
            Throw New Exception(ex.StackTrace & vbNewLine & ex.Message)
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Makes sure the current report is on disk as a PDF and listed as an attachment, then hands
    ''' config, attachments and recipients to CriarEmailUnidanfe. Errors show an error box; the
    ''' success box comes from Finally and appears only when the helper returned True.
    ''' </summary>
    Sub EnviarEmail()
        Dim Sucesso As Boolean = False
        emailUD = New emailExt

        Try
            ' Anexo receives the same list object, so the PDF path added below is part of it as
            ' well.
            emailUD.Anexo = oListaArquivosAnexo
            emailUD.DadosEmpresaLogada = DadosEmpresaLogada
            ' With no attachments, the old PDF is deleted and exported again; otherwise it is
            ' exported only when its path is not yet listed, so an already-listed path keeps the
            ' file already on disk.
            If oListaArquivosAnexo.Items.Count = 0 Then
                If File.Exists(arquivoTemp) Then File.Delete(arquivoTemp)
                rpt.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
                oListaArquivosAnexo.Items.Add(arquivoTemp)
            Else
                If Not oListaArquivosAnexo.Items.Contains(arquivoTemp) Then
                    oListaArquivosAnexo.Items.Add(arquivoTemp)
                    rpt.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)

                End If
            End If

            Sucesso = emailUD.CriarEmailUnidanfe(dtConfigGeral, oListaArquivosAnexo, oListaEmailsdestino, "BOLETO BANCARIO.", Me.rotuloRelatorio + ".pdf", ".pdf", False, True)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro ao processar o email.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If Sucesso Then
                frmModalGlobal = New MetroMessageBox("Tudo parece estar OK.", "Seu email parece ter sido enviado com Sucesso.", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the bytes as an image and saves it as BMP to a fixed img.bmp in the application base
    ''' directory. It returns that path even when decoding or saving failed, and each call
    ''' overwrites the previous file.
    ''' </summary>
    Private Function ImagemdeByte(img As [Byte]()) As String
        Try
            Dim dadosimagem As New MemoryStream(img)
            Dim ImagemdeVol As Bitmap = DirectCast(Image.FromStream(dadosimagem), Bitmap)
            ImagemdeVol.Save(AppDomain.CurrentDomain.BaseDirectory + "img.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
            ImagemdeVol.Dispose()
            dadosimagem.Dispose()
        Catch ex As Exception
        End Try
        Return AppDomain.CurrentDomain.BaseDirectory + "img.bmp"
    End Function

    ''' <summary>
    ''' Returns the bytes of filePath when that file exists. Otherwise it writes img, or the
    ''' built-in Base64 bytes when img is Nothing, to img.bmp through ImagemdeByte and reads that
    ''' file back. Read errors are swallowed, leaving Nothing as the result.
    ''' </summary>
    Private Function carregaImagem(Optional img As [Byte]() = Nothing, Optional filePath As String = "") As Byte()
        Dim retorno As Byte() = Nothing
        Dim ImgFilePath As Object
        If System.IO.File.Exists(filePath) Then
            ImgFilePath = filePath
        Else
            If img Is Nothing Then
                ' Fallback bytes, used when neither an existing file nor an image was given.
                ImgFilePath = System.Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAIAAAACACAQAAABpN6lAAAAABGdBTUEAALGPC/xhBQAAACBjSFJNAAB6JgAAgIQAAPoAAACA6AAAdTAAAOpgAAA6mAAAF3CculE8AAAAAmJLR0QAAKqNIzIAAAAJcEhZcwAADdcAAA3XAUIom3gAAAAHdElNRQfhBQMSAzGuyGb+AAAFQElEQVR42u2df2wURRTHP7cttBGKaGu0RVKFWi3FBhKlQTFQiqiYUGOaqNEoMcZEE39EgySiGP9Qo6mJREyIBkGUxBgC1D/ERGwCbSJFI3+IQgGNoBSsGkNTsc1dr/5RxN71Znf2bm7fXne+89/tzNv3PrezM/N27hYirti4T6ppoZ4qynGknTOoJH/Sy/e0c8KtWj1djEzw0kV95uCLWMOguHtBlEHWUJQefg37xR0LsuynZjTw0XtACQepk+6mAesw8xni/KXwGi3S/gSuyyjhi9ErYCFdE+qOr6ski/gqxiQOUSvti5COMtehKbLhQy1NTgR7/1i1ODRK+yCqRocqaR9EVRUjMX5WBMA2jkt7Z1CzeSDj58Mo50q3S/tsVLep4ozi+J8iC0DaAWlZANIOSCsqAEaiDkApC0DaAWkV58muwzyqqcThNCf5lmHpQNUyPxWuZiOnU2z9zibhrMNyZZzGATxCf0Z753gqw2OYCQZgBrtdk9F7mSUE4NYgAFzDX575+AHmhQuAuVHAYQvTPWtN4QMmiyBQum1Kz3CTVr0G1kkHnSozXaCOf7QfS8W5MfAo894F2ijVrlvMW4EDUMoMgDKW+aq/kCukAzcLoNnnjS0WeMYxz6vBawNokSeZAXBlAC1CDWBKAC1CDaDXd4tT0oGbBXDSd4tfpAM3C2BfAC1yU55HgSMc81X/N7oDBqCUqZngel+131Z/I8HLzFogRof2WuDrvCXi1GrO91pghIcZ0Ko5xEMkAgeglLnl8M88q1VvHT/kdJ4qWllGhTkEJlNiaxlyvfgTvKrYjqGjUtbz0wVbR1juo62yC5hOijZwUGnxMAty+KKqODDO4lbKNFsvDQoATOLlDNdB3FfGYLzmciqjlwcoDxsAgDJaeY899HCUDt7nPo1soZsu5pjSz0NUhg+Aae10vbP8yNXZAyiEZ4PPcZfr8Vl0MSd782G/ApaQ0Jhc/cENrlYK9gqo5GOtgbOcDhZnc4JwAyjmEy7XrFvG59ypPFqgO0ReZ5GP2qXs5F7/JwnvPaBVo++nl2EezWirqfCGwVrFY3bvstoPgLB2gYvYoT3NTdcbvKJfOawA3lX9vFFLz/OO/maMMHaBx7O8+MeWD1PSLksK6R6wwGNRrVt2UeINIHxdoILthrZQtPAZU70qhQ2AwzZmGrO2lD1cUlgAXvKV5/FWI3vdH8WHC8AdvGjc5vV0clVhAKjmo7zsJKyhi+tUB3PJ0MeYSR2D9HDGgJslbOfSPIQPMIMN6oPZDYPNdDJwoe5ZNv33e/ystdHI0Oe/ZAGghvYM9RNsziHz96BQ+FkAWOGySDmhuVcwXQ2cKxQAT3gkqOKs9X1jneaS8w0VgCI2aJn8UitR/b92CIbvA8A0j53gY0sfK7TDXy0avjaAar7zZTbJm1oz+sVaOV9xAI2cycL0N55DY2XaL0tCCuAeHxuhU0s/97uEX8w+8fA1ALxAMqcTbFHuCWwTD94TwGS2GjhFD/MzhH+3eOieACroNHSSQZ5MC7+Ws+KhewB4muNGT/TpmCf5cwzbzqHEUD00GjG+NO1nN7v4m1t4zDtVFZTUACKiMCVELAALwAKwACwAC8ACsAAsAAvAArAALAALwAKwACwAC8ACsAAsAAvAArAALAALwAKwACwACyBvAEL8n88BaNihT9oHUfU5WfwT3ERSrxOef/USUbdDu7QPomq3r9sjziqS0p6IKMkq4kXAr0zlZmlvBNTGZvvS1fMzwSFWRmw06GYlQ6kfRfzFy6OK4Ku37cvXo65/Aeihzz4a334aAAAAJXRFWHRkYXRlOmNyZWF0ZQAyMDE3LTA1LTAzVDE4OjAzOjQ5KzAyOjAwnwJSfQAAACV0RVh0ZGF0ZTptb2RpZnkAMjAxNy0wNS0wM1QxODowMzo0OSswMjowMO5f6sEAAAAZdEVYdFNvZnR3YXJlAHd3dy5pbmtzY2FwZS5vcmeb7jwaAAAAAElFTkSuQmCC")
                ImgFilePath = ImagemdeByte(CType(ImgFilePath, Byte()))
            Else
                ImgFilePath = ImagemdeByte(img)
            End If
        End If
        Dim fs As System.IO.FileStream = Nothing
        Try
            fs = New System.IO.FileStream(ImgFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim br As New System.IO.BinaryReader(fs)
            retorno = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))
        Catch ex As Exception


        Finally
            GC.Collect()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Opacity goes through 0.0, 0.5 and 1.0; the next value, 1.5, exceeds 1.1 and ends the loop,
    ''' so the form reaches full opacity after three redraws about 2 ms apart.
    ''' </summary>
    Sub fade_in()
        Dim iOpacity As Double = 0.0

        Do While iOpacity <= 1.1 'make sure it goes all the way to 100%
            Me.Opacity = iOpacity
            Me.Refresh()

            Threading.Thread.Sleep(2)

            iOpacity += 0.5
        Loop
    End Sub

    ''' <summary>
    ''' Centres the form on the primary screen; e.g. a screen height of 1080 and a form height of
    ''' 600 give Top 240.
    ''' </summary>
    Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Resizes the form to the working area of the screen that holds its current location, then
    ''' moves it to point (0,0).
    ''' </summary>
    Private Sub Maximizar()

        Dim s As Screen = Screen.FromPoint(Location)
        Me.Size = s.WorkingArea.Size

        Location = Point.Empty
    End Sub
    ''' <summary>
    ''' Loads a fresh report, binds dtBoleto and shows the form non-modally, then overwrites the PDF
    ''' at arquivoTemp so EnviarEmail finds a current file.
    ''' </summary>
    Private Sub Visualizar()
        rpt = New rptBase2
        rpt.Load()

        rpt.Database.Tables("dtBoleto").SetDataSource(dsBoleto.Tables("dtBoleto"))

        Me.CrystalReportViewer1.ReportSource = rpt
        Me.CrystalReportViewer1.Refresh()

        Me.Show()

        If File.Exists(arquivoTemp) Then File.Delete(arquivoTemp)
        rpt.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)
    End Sub

    ''' <summary>
    ''' Binds the report the same way as Visualizar but prints it through the viewer instead of
    ''' showing the form; the PDF is still exported afterwards.
    ''' </summary>
    Private Sub Imprimir()
        rpt = New rptBase2
        rpt.Load()

        rpt.Database.Tables("dtBoleto").SetDataSource(dsBoleto.Tables("dtBoleto"))

        Me.CrystalReportViewer1.ReportSource = rpt
        Me.CrystalReportViewer1.Refresh()

        Me.CrystalReportViewer1.PrintReport()

        If File.Exists(arquivoTemp) Then File.Delete(arquivoTemp)
        rpt.ExportToDisk(ExportFormatType.PortableDocFormat, arquivoTemp)

    End Sub

    Private Sub frmPrinter_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Turns off WinForms cross-thread call checks for the whole application, not only for this
        ' form.
        Control.CheckForIllegalCrossThreadCalls = False
        Me.lblUsuario.Text += usuario.NUsuario.ToString()
        ' If building the label with company data fails, for example when DadosEmpresaLogada is
        ' Nothing, only the version is shown.
        Try
            Dim version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & (System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & Me.DadosEmpresaLogada.CGC & "-" & Me.DadosEmpresaLogada.Fant)
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & (System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString)
        End Try


        Me.lblRotulo.Text = Me.lblRotuloValue1 + " " + Me.lblRotuloValue2

        ' The timer defers fade-in and maximizing to its first tick after load.
        Me.tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Adds a valid address to the visible combo untrimmed, with duplicates allowed, and to the
    ''' mail list trimmed and only once. The mail list is created here if the caller passed none.
    ''' </summary>
    Private Sub obtnadd(ByVal sender As Object, ByVal e As System.EventArgs)
        If oListaEmailsdestino Is Nothing Then oListaEmailsdestino = New System.Windows.Forms.ToolStripComboBox

        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(Me.txtEmailpara.Text.Trim) Then
            Me.txtEmailpara.Items.Add(Me.txtEmailpara.Text)

            If Not oListaEmailsdestino.Items.Contains(Me.txtEmailpara.Text.Trim) Then
                oListaEmailsdestino.Items.Add(Me.txtEmailpara.Text.Trim)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads the default sender name, subject and message from config keys 54, 55 and 56, then
    ''' prompts for sender email, name, subject and message in that order. A blank answer keeps the
    ''' current value, or the config default when that value is also blank.
    ''' </summary>
    Private Sub obtbtnTrocar(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim chaveDados As String
        Dim Obscompra As String
        Dim ObsMsgXmlNff As String

        Dim dv As DataView = New DataView
        dv = New DataView(dtConfigGeral)
        chaveDados = "CHAVE = 54"
        dv.RowFilter = chaveDados
        ' The default stays Nothing when the config table has no row for the key.
        If dv.Count > 0 Then Obscompra = dv.Item(0).Row("Dados").ToString

        chaveDados = "CHAVE = 55"
        dv.RowFilter = chaveDados
        If dv.Count > 0 Then ObsMsgXmlNff = dv.Item(0).Row("Dados").ToString

        chaveDados = "CHAVE = 56"
        dv.RowFilter = chaveDados
        Dim mensagemEmail As String
        If dv.Count > 0 Then
            mensagemEmail = dv.Item(0).Row("Dados").ToString
        End If

        frmModalGlobalImput = New MetroImputBox("Informe o Email do ", " REMETENTE.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            Me.txtRemetente.Text = frmModalGlobalImput.Text.Trim

            ' An invalid sender email returns here, so the name, subject and message prompts are
            ' skipped.
            If Not Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(Me.txtRemetente.Text.ToString.Trim) Then
                frmModalGlobal = New MetroMessageBox("Dados incorretos !!!.", "Este não é um email Válido.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Return
            End If
        End If

        frmModalGlobalImput = New MetroImputBox("Informe o NOME de ", " QUEM ESTÁ ENVIANDO.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            Me.txtNomeRemetente.Text = frmModalGlobalImput.Text.Trim
        Else
            If Me.txtNomeRemetente.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo SEU NOME." & vbNewLine & "O sistema atribuirá o nome : " & Obscompra, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Me.txtNomeRemetente.Text = Obscompra
            End If

        End If

        frmModalGlobalImput = New MetroImputBox("Informe o ASSUNTO do ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            Me.txtAssunto.Text = frmModalGlobalImput.Text.Trim
        Else
            If Me.txtAssunto.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UM ASSUNTO." & vbNewLine & "O sistema atribuirá o valor : " & ObsMsgXmlNff, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Me.txtAssunto.Text = ObsMsgXmlNff
            End If

        End If

        frmModalGlobalImput = New MetroImputBox("Diga do que se trata este ", " EMAIL.", "", "")
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            Me.txtMensagem.Text = frmModalGlobalImput.Text.Trim
        Else
            If Me.txtMensagem.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("O sistema decidirá por você !!!.", "Você poderia ter digitado neste campo UMA MENSAGEM para quem vai receber o email." & vbNewLine & "O sistema atribuirá o valor : " & mensagemEmail, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Me.txtMensagem.Text = mensagemEmail
            End If

        End If


    End Sub
    ''' <summary>
    ''' Adds the chosen file to both attachment lists unless its path is already listed; Cancel
    ''' changes nothing.
    ''' </summary>
    Private Sub obtnFindAnexos(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim folderDlg As OpenFileDialog = New OpenFileDialog()

        folderDlg.Title = "Selecione qualquer documento."

        If folderDlg.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then

            Me.txtAnexos.Text = folderDlg.FileName
            If Not Me.oListaArquivosAnexo.Items.Contains(Me.txtAnexos.Text) Then
                Me.oListaArquivosAnexo.Items.Add(Me.txtAnexos.Text)
                Me.txtAnexos.Items.Add(folderDlg.FileName)
            End If


        End If

    End Sub


    ''' <summary>
    ''' Removes the currently typed address from both lists; once the visible list is empty, the
    ''' mail list is cleared too. Any error is ignored.
    ''' </summary>
    Private Sub obttnremove(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.txtEmailpara.Items.Remove(Me.txtEmailpara.Text)
            Me.oListaEmailsdestino.Items.Remove(Me.txtEmailpara.Text)
            If Me.txtEmailpara.Items.Count = 0 Then
                Me.oListaEmailsdestino.Items.Clear()
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Handles the form's KeyDown, as txtAnexos_KeyDown does, so one Enter press runs both; this
    ''' one adds the address without a duplicate check.
    ''' </summary>
    Private Sub txtEmailpara_KeyDown(sender As Object, e As Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaEmail(Me.txtEmailpara.Text.Trim) Then
                If oListaEmailsdestino Is Nothing Then oListaEmailsdestino = New System.Windows.Forms.ToolStripComboBox
                Me.txtEmailpara.Items.Add(Me.txtEmailpara.Text)
                oListaEmailsdestino.Items.Add(Me.txtEmailpara.Text)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the typed attachment text when the mail list does not already contain it; the visible
    ''' combo gets the raw text and the mail list the trimmed one.
    ''' </summary>
    Private Sub obttnaddAN(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.oListaArquivosAnexo Is Nothing Then Me.oListaArquivosAnexo = New System.Windows.Forms.ToolStripComboBox
        If Not Me.oListaArquivosAnexo.Items.Contains(Me.txtAnexos.Text) Then
            Me.txtAnexos.Items.Add(Me.txtAnexos.Text)
            Me.oListaArquivosAnexo.Items.Add(Me.txtAnexos.Text.Trim)
        End If


    End Sub

    ''' <summary>
    ''' Removes the typed text from both attachment lists; errors are ignored.
    ''' </summary>
    Private Sub obtnremoveAN(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.txtAnexos.Items.Remove(Me.txtAnexos.Text)
            Me.oListaArquivosAnexo.Items.Remove(Me.txtAnexos.Text)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' On Enter, adds a non-blank typed attachment using the same rules as obttnaddAN.
    ''' </summary>
    Private Sub txtAnexos_KeyDown(sender As Object, e As Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.txtAnexos.Text.Trim <> "" Then
                If Me.oListaArquivosAnexo Is Nothing Then Me.oListaArquivosAnexo = New System.Windows.Forms.ToolStripComboBox
                If Not Me.oListaArquivosAnexo.Items.Contains(Me.txtAnexos.Text) Then
                    Me.txtAnexos.Items.Add(Me.txtAnexos.Text)
                    Me.oListaArquivosAnexo.Items.Add(Me.txtAnexos.Text.Trim)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Dispatches by sender type. The send button needs at least one item in the visible recipient
    ''' combo before mailing, and the site label opens its address with Process.Start; among the
    ''' buttons, only tsb_Send is wired here.
    ''' </summary>
    Private Sub DoWork(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf sender Is ToolStripButton Then
            If Me.txtEmailpara.Items.Count = 0 Then
                frmModalGlobal = New MetroMessageBox("Temos um problema.", "Não existem destinatários de email nesta solicitação, logo não será possível prosseguir.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Else
                EnviarEmail()
            End If
        ElseIf TypeOf sender Is ToolStripLabel Then
            Dim target As String = "https://www.fornecedor.example"
            System.Diagnostics.Process.Start(target)
        End If

    End Sub


    ''' <summary>
    ''' Finds the viewer's first ToolStrip, appends the mail and attachment controls and wires their
    ''' handlers, then stops searching so the items are added only once.
    ''' </summary>
    Private Sub CrystalReportViewer1_Load(sender As System.Object, e As System.EventArgs) Handles CrystalReportViewer1.Load
        For Each c As Control In Me.CrystalReportViewer1.Controls
            If TypeOf c Is ToolStrip Then

                Dim ts As ToolStrip = DirectCast(c, ToolStrip)

                '' adicionar os botões deste controle de relatório
                Dim tsb_Send As New ToolStripButton()
                tsb_Send.Image = My.Resources.mail_send
                tsb_Send.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                tsb_Send.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                tsb_Send.Text = "Enviar Email"
                ts.Items.Add(tsb_Send)

                ' Replaces the txtEmailpara set by the constructor, so from here on the visible
                ' combo and oListaEmailsdestino are separate objects.
                Me.txtEmailpara = New System.Windows.Forms.ToolStripComboBox()
                Me.txtEmailpara.Size = New System.Drawing.Size(198, 20)
                ts.Items.Add(Me.txtEmailpara)

                Dim tsb_AddEmail As New ToolStripButton()
                tsb_AddEmail.Image = My.Resources.add16Preto
                tsb_AddEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                tsb_AddEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight

                tsb_AddEmail.ToolTipText = "Adicionar Email"
                ts.Items.Add(tsb_AddEmail)

                Dim tsb_RemoverEmail As New ToolStripButton()
                tsb_RemoverEmail.Image = My.Resources.lixeira16Preto
                tsb_RemoverEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                tsb_RemoverEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight

                tsb_RemoverEmail.ToolTipText = "Remover Email"
                ts.Items.Add(tsb_RemoverEmail)


                Me.txtAnexos = New System.Windows.Forms.ToolStripComboBox()
                Me.txtAnexos.Size = New System.Drawing.Size(198, 20)
                ts.Items.Add(Me.txtAnexos)

               

                Dim tsbAddAnexos As New ToolStripButton()
                tsbAddAnexos.Image = My.Resources.buscarAnexosPastaPreto16
                tsbAddAnexos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                tsbAddAnexos.TextAlign = System.Drawing.ContentAlignment.MiddleRight

                tsbAddAnexos.ToolTipText = "Adicionar mais Anexos"
                ts.Items.Add(tsbAddAnexos)

                Dim tsbAnexos As New ToolStripButton()
                tsbAnexos.Image = My.Resources.anexopreto16
                tsbAnexos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                tsbAnexos.TextAlign = System.Drawing.ContentAlignment.MiddleRight

                tsbAnexos.ToolTipText = "Adicionar Anexos"
                ts.Items.Add(tsbAnexos)

                Dim tsbRemoverAnexos As New ToolStripButton()
                tsbRemoverAnexos.Image = My.Resources.lixeira16Preto
                tsbRemoverAnexos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                tsbRemoverAnexos.TextAlign = System.Drawing.ContentAlignment.MiddleRight

                tsbRemoverAnexos.ToolTipText = "Remover Anexos"
                ts.Items.Add(tsbRemoverAnexos)

                Dim tsb_site As New ToolStripLabel
                tsb_site.Text = "https://www.fornecedor.example"
                tsb_site.IsLink = True
                tsb_site.Alignment = ToolStripItemAlignment.Right
                ts.Items.Add(tsb_site)

                AddHandler tsb_AddEmail.Click, AddressOf obtnadd
                ' The button with the "Adicionar Anexos" tooltip adds the typed text, while
                ' tsbAddAnexos opens a file dialog.
                AddHandler tsbAnexos.Click, AddressOf obttnaddAN
                AddHandler tsbRemoverAnexos.Click, AddressOf obtnremoveAN
                AddHandler tsb_RemoverEmail.Click, AddressOf obttnremove
                AddHandler tsb_Send.Click, AddressOf DoWork
                AddHandler tsb_site.Click, AddressOf DoWork
                AddHandler tsbAddAnexos.Click, AddressOf obtnFindAnexos
                Exit For
            End If


        Next
        ' Copies the caller's recipients into the new combo; the box text is taken from index 1,
        ' so with one recipient it stays empty and with three it shows the second.
        If oListaEmailsdestino IsNot Nothing Then
            If oListaEmailsdestino.Items.Count <> 0 Then
                For I As Integer = 0 To oListaEmailsdestino.Items.Count - 1
                    If I = 1 Then Me.txtEmailpara.Text = oListaEmailsdestino.Items(I)
                    Me.txtEmailpara.Items.Add(oListaEmailsdestino.Items(I))
                Next
            End If

        End If
    End Sub


    ''' <summary>
    ''' The timer disables itself first, so fade-in and maximizing run only once.
    ''' </summary>
    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        fade_in()
        Maximizar()
    End Sub


    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Sets the shared IMPRIMIU flag on every close, whether the report was printed or only viewed.
    ''' </summary>
    Private Sub frmCarne_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        BoletoBancario.Boleto.BoletoSolar.IMPRIMIU = True
    End Sub
End Class
