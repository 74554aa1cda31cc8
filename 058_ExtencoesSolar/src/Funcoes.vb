Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Text
Imports System.Xml

Namespace Solar.Extencao.Funcoes

    ''' <summary>
    ''' Helpers of the fiscal-service folder, of the XML files that the program sends and receives,
    ''' of the network check that the screens run in a BackgroundWorker (an instance is the
    ''' worker's argument) and of scanned images. The shared members are called as funcoes.X(...),
    ''' or as X(...) where the class is imported.
    ''' </summary>
    Public Class funcoes

        ''' <summary>True when the folder of the fiscal service (UniNFe) exists.</summary>
        Public Shared Function VerificaPastaUninfe(ByVal pastaUninfe As String) As Boolean
            If String.IsNullOrWhiteSpace(pastaUninfe) Then Return False
            Return Directory.Exists(pastaUninfe.Trim)
        End Function

        ''' <summary>The XML text as a stream of its UTF-8 bytes, positioned at the start.</summary>
        Public Shared Function StringXmlToStreamUTF8(ByVal conteudo As String) As MemoryStream
            Return New MemoryStream(Encoding.UTF8.GetBytes(If(conteudo, "")))
        End Function

        ''' <summary>
        ''' The XML text as a stream of its ISO-8859-1 bytes (for the services that do not take
        ''' UTF-8), positioned at the start.
        ''' </summary>
        Public Shared Function StringXmlToStream(ByVal conteudo As String) As MemoryStream
            Return New MemoryStream(Encoding.GetEncoding("ISO-8859-1").GetBytes(If(conteudo, "")))
        End Function

        ''' <summary>
        ''' Takes the first element named <paramref name="ExtrairaPartirDaTag"/> (with its children)
        ''' from the XML file <paramref name="xmlOriginal"/>: with
        ''' <paramref name="RetornarStringXML"/> True it is returned as XML text; otherwise it is
        ''' written (UTF-8) to the file <paramref name="GravarComo"/>, which may be the original
        ''' file, and "" is returned. A file without that element gives "". Any failure is raised
        ''' as an exception with the reason.
        ''' </summary>
        Public Shared Function ExtrairParteXML(Optional ByVal ExtrairaPartirDaTag As String = "",
                                        Optional ByVal xmlOriginal As String = "",
                                        Optional ByVal GravarComo As String = "",
                                        Optional ByVal RetornarStringXML As Boolean = False) As String
            Try
                Dim documento As New XmlDocument()
                documento.Load(xmlOriginal)
                Dim elemento As XmlNode = documento.GetElementsByTagName(ExtrairaPartirDaTag).Cast(Of XmlNode)().FirstOrDefault()
                If elemento Is Nothing Then Return ""
                Dim parte As String = elemento.OuterXml
                If RetornarStringXML Then Return parte
                File.WriteAllText(GravarComo, parte, New UTF8Encoding(False))
                Return ""
            Catch ex As Exception
                Throw New Exception("Erro ao extrair a parte " & ExtrairaPartirDaTag & " do XML " & xmlOriginal & ": " & ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' True when <paramref name="site"/> (a host name) answers a ping within three seconds.
        ''' Run from a BackgroundWorker's DoWork: when the worker has been asked to cancel, nothing
        ''' is sent, e.Cancel is set and False is returned. Any failure gives False.
        ''' </summary>
        Public Function Verificar_conexion_a_internet_Ping_2(ByVal site As String, ByVal worker As BackgroundWorker,
                                                             ByVal e As DoWorkEventArgs) As Boolean
            If worker IsNot Nothing AndAlso worker.WorkerSupportsCancellation AndAlso worker.CancellationPending Then
                If e IsNot Nothing Then e.Cancel = True
                Return False
            End If
            Try
                If String.IsNullOrWhiteSpace(site) OrElse Not NetworkInterface.GetIsNetworkAvailable() Then Return False
                Using ping As New Ping()
                    Return ping.Send(site.Trim, 3000).Status = IPStatus.Success
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Turns a scanned image into a one-page PDF of the image's size at
        ''' <paramref name="caminhoPdf"/> (an existing file is replaced) and, when
        ''' <paramref name="deletarImagem"/> is True, deletes the image file afterwards.
        ''' </summary>
        Public Sub DeletarImagemEConverteremPDF(ByVal caminhoImagem As String, ByVal caminhoPdf As String,
                                                Optional ByVal deletarImagem As Boolean = True)
            Dim jpeg As Byte()
            Dim largura, altura As Integer
            Using imagem As Image = Image.FromFile(caminhoImagem)
                largura = imagem.Width
                altura = imagem.Height
                Using ms As New MemoryStream()
                    imagem.Save(ms, ImageFormat.Jpeg)
                    jpeg = ms.ToArray()
                End Using
            End Using
            EscreverPdfComImagem(caminhoPdf, jpeg, largura, altura)
            If deletarImagem Then File.Delete(caminhoImagem)
        End Sub

        ' A PDF 1.4 file of one page (width x height points) that shows the JPEG over the whole page.
        Private Shared Sub EscreverPdfComImagem(ByVal caminhoPdf As String, ByVal jpeg As Byte(), ByVal largura As Integer, ByVal altura As Integer)
            Dim ascii As Encoding = Encoding.ASCII
            Dim conteudo As String = String.Format("q {0} 0 0 {1} 0 0 cm /Im1 Do Q", largura, altura)
            Using fs As New FileStream(caminhoPdf, FileMode.Create, FileAccess.Write)
                Dim posicoes As New List(Of Long)
                Dim escrever = Sub(texto As String)
                                   Dim b As Byte() = ascii.GetBytes(texto)
                                   fs.Write(b, 0, b.Length)
                               End Sub
                escrever("%PDF-1.4" & vbLf)
                posicoes.Add(fs.Position)
                escrever("1 0 obj << /Type /Catalog /Pages 2 0 R >> endobj" & vbLf)
                posicoes.Add(fs.Position)
                escrever("2 0 obj << /Type /Pages /Kids [3 0 R] /Count 1 >> endobj" & vbLf)
                posicoes.Add(fs.Position)
                escrever(String.Format("3 0 obj << /Type /Page /Parent 2 0 R /MediaBox [0 0 {0} {1}] /Resources << /XObject << /Im1 4 0 R >> >> /Contents 5 0 R >> endobj", largura, altura) & vbLf)
                posicoes.Add(fs.Position)
                escrever(String.Format("4 0 obj << /Type /XObject /Subtype /Image /Width {0} /Height {1} /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length {2} >>", largura, altura, jpeg.Length) & vbLf & "stream" & vbLf)
                fs.Write(jpeg, 0, jpeg.Length)
                escrever(vbLf & "endstream" & vbLf & "endobj" & vbLf)
                posicoes.Add(fs.Position)
                escrever(String.Format("5 0 obj << /Length {0} >>", conteudo.Length) & vbLf & "stream" & vbLf & conteudo & vbLf & "endstream" & vbLf & "endobj" & vbLf)
                Dim inicioXref As Long = fs.Position
                Dim xref As New StringBuilder
                xref.Append("xref" & vbLf & "0 " & (posicoes.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each p As Long In posicoes
                    xref.Append(p.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                xref.Append("trailer << /Size " & (posicoes.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & inicioXref & vbLf & "%%EOF" & vbLf)
                escrever(xref.ToString)
            End Using
        End Sub

    End Class

    ''' <summary>
    ''' The choices of printer and of print model that the configuration keys 612 and 613 hold.
    ''' </summary>
    Public Class Enums

        ''' <summary>
        ''' The kind of printer. Matricial, Lazer, Termica and Generic have the values 0 to 3 of the
        ''' printing screen's own ImpressoraPadrao, so a value handed from one to the other keeps its
        ''' meaning; the other names of the same kinds share their values.
        ''' </summary>
        Public Enum ImpressoraPadrao
            Matricial = 0
            Lazer = 1
            Termica = 2
            Generic = 3
            ImpressoraMatricial = Matricial
            Draft = Matricial
            ImpressoraLazer = Lazer
            ModeloLazer = Lazer
            ImpressoraGeneric = Generic
            WINDOWS = 4
            A4 = 5
            Pdf = 6
        End Enum

        ''' <summary>
        ''' The print models of a page printer. Key 613 holds the chosen model's position in the list
        ''' of models and the screens add 1: position 0 is modelo1 (1), position 1 is modelo2, and so
        ''' on; Padrao is 0.
        ''' </summary>
        Public Enum ModeloImpressaoPedidoLazer
            Padrao = 0
            modelo1 = 1
            modelo2 = 2
            modelo3 = 3
            modelo4 = 4
            modelo5 = 5
            modelo6 = 6
            modelo7 = 7
            modelo8 = 8
            modelo9 = 9
            modelo10 = 10
            modelo11 = 11
            AOEstendido
            Drarodor
            FichasControleLote
            Geral
            Inviolavel
            ModeloFITAEI
            ModeloFITAEII
            ModeloFITPAEI
            ModeloInfinit
            ModeloOrdemDeServico
            ModeloOrdemDeServico2
            ModeloOrdemDeServicoPaulinho
            ModeloPaulinho
            ModeloPauloMarcelo
            ModeloProposta
            ModeloProposta2
            ModeloProposta3
            ModeloProposta4
            ModeloRequisicao
            ModeloRetrato
            OSF
            OSF2
            OSFMaxLine
            OSFP
            PRT_Preferencia_Full
            PadraoFelipe
            PadraoHorizontal
            PadraoVertical
            Padrao_nome_razao_social_dividos
            Producao
            Receituario
            RequisicaoPribetor
            Sintetica
            SinteticaSegundaModalidade
            SinteticaTerceiraModalidadeCliente
            SolarLazer4
            SolarLazer_1
            SolarLazer_2
            SolarLazer_3
            Solar_5
            Solar_6
            Solar_7
            Solar_8
            Solar_9
            Solvovel
            Vertical
        End Enum

        ''' <summary>
        ''' The print models of a dot-matrix (draft) printer, numbered as ModeloImpressaoPedidoLazer:
        ''' Padrao is 0 and key 613's position 0 is modelo1 (1).
        ''' </summary>
        Public Enum ModeloImpressaoPedidoDraft
            Padrao = 0
            modelo1 = 1
            ComClose_Line
            Draft
            DraftQuartaModalidade
            DraftSegundaModadalidad
            DraftTerceiraModalidade
            Draft_Antigo
            Draft_Novo
            Generica
            Geral
            ModeloRetrato
            Nativo
            PRT_Preferencia_Draft
            PadraoHorizontalMatricial
            Producao
            ResumidoVcp
            SolarMatricial1
        End Enum

    End Class

End Namespace
