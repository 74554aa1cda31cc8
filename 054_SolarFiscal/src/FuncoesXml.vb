' Static helpers that move objects and XML between object, string, DOM and file forms, using
' XmlSerializer, XmlDocument or LINQ to XML. Serializar binds the portal fiscal namespace as the
' default. ClasseParaXmlString strips the xsi and xsd declarations, and ClasseParaArquivoXml
' builds on it to write files. The reading helpers accept a string, a file path or a node name,
' and ExtrairParteXML hands off to GravarXML when asked to write rather than return. Error
' handling differs per method: some swallow failures, some wrap them and some let them escape. The
' private constructor blocks instances, and chaveNfe is the only shared state.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Linq
Imports System.Xml.Linq

Public NotInheritable Class FuncoesXml

    Private Sub New()
    End Sub

    ''' <summary>
    ''' On any failure this returns the instance built by Activator, which is default-constructed
    ''' and is why T needs New. If that construction itself throws, it returns Nothing. It never
    ''' throws.
    ''' </summary>
    Public Shared Function DeserializarNFe(Of T As {New, Class})(xml As String) As T

        Dim serializador As XmlSerializer = Nothing
        Dim xmlDoc = New XmlDocument()

        Dim cl As T = Nothing
        Try
            cl = Activator.CreateInstance(Of T)()
            Dim sr As TextReader = New StringReader(xml)
            ' The serializer is built from the runtime type of the fresh instance, which is
            ' exactly T here.
            serializador = New XmlSerializer(cl.[GetType]())
            cl = DirectCast(serializador.Deserialize(sr), T)
            Return cl
        Catch ex As Exception
            Return cl
        End Try

    End Function

    Public Shared Function Serializar(objectToSerialize As Object) As XmlDocument

        Dim ns = New XmlSerializerNamespaces()
        Dim ms As Stream = New MemoryStream()
        Dim xmlDoc = New XmlDocument()

        ' Mapping an empty prefix to the portal namespace writes elements without a prefix, and no
        ' xsi or xsd declarations are added.
        ns.Add("", "http://www.portalfiscal.inf.br/nfe")

        Dim w As XmlWriter = XmlWriter.Create(ms)
        Dim x As XmlSerializer = New XmlSerializer(objectToSerialize.[GetType]())

        x.Serialize(w, objectToSerialize, ns)

        ' The writer and then the stream are flushed, and the stream is rewound to 0. Without the
        ' rewind, Load would start reading at the end and find no root element.
        w.Flush()
        ms.Flush()
        ms.Position = 0

        xmlDoc.Load(ms)
        Return xmlDoc

    End Function


	''' <summary>
	''' Gera uma string/xml a partir de um objeto
	''' </summary>
    ''' <param name="objeto"></param>
    ''' <returns></returns>
    Public Shared Function ClasseParaXmlString(Of T)(objeto As T) As String
        Try
            Dim serializador = New XmlSerializer(GetType(T))
            Dim stringXML As String
            Dim _xml As XElement
            Using ms = New MemoryStream()
                Using textReader As TextReader = New StreamReader(ms, System.Text.Encoding.UTF8)

                    ' The reader wraps the same stream, so rewinding lets it parse what the
                    ' serializer just wrote.
                    serializador.Serialize(ms, objeto)
                    ms.Position = 0
                    _xml = XElement.Load(textReader)
                    ' A namespace declaration's local name is its prefix, so this drops xmlns:xsd
                    ' and xmlns:xsi from the root element.
                    _xml.Attributes().Where(Function(x) x.Name.LocalName.Equals("xsd") OrElse x.Name.LocalName.Equals("xsi")).Remove()

                End Using
            End Using

            ' Re-parsing and calling ToString with DisableFormatting yields a single line with no
            ' indentation and no XML declaration.
            stringXML = XElement.Parse(_xml.ToString()).ToString(SaveOptions.DisableFormatting)

            Return stringXML
        Catch ex As Exception
            Throw New Exception(ex.Message & vbCrLf & vbCrLf & "Detalhes : " & ex.StackTrace)
        End Try
    End Function

	''' <summary>
	''' Gera uma classe a partir de uma string/xml
	''' </summary>
	''' <typeparam name="T"></typeparam>
	''' <param name="input"></param>
	''' <returns></returns>
    Public Shared Function XmlStringParaClasse(Of T As Class)(input As String) As T
        ' Using disposes the reader even when Deserialize throws, and errors reach the caller
        ' unwrapped.
        Dim serializador = New XmlSerializer(GetType(T))
        Using sr = New StringReader(input)
            Return DirectCast(serializador.Deserialize(sr), T)
        End Using
    End Function


    ''' <summary>
    ''' xmlOriginal is a path or URI given to XmlDocument.Load, not XML text. The method takes the
    ''' first element whose tag matches. With RetornarStringXML it returns that element's outer XML;
    ''' otherwise it writes the XML to GravarComo and returns "". If no element matches, it returns
    ''' "" and writes nothing.
    ''' </summary>
    Public Shared Function ExtrairParteXML(Optional ExtrairaPartirDaTag As String = "", Optional xmlOriginal As String = "", Optional GravarComo As String = "", Optional RetornarStringXML As Boolean = False) As String
        Try
            ExtrairParteXML = ""
            Dim xmlDocument As XmlDocument
            xmlDocument = New XmlDocument()
            xmlDocument.Load(xmlOriginal)

            Dim nodeList As XmlNodeList = xmlDocument.GetElementsByTagName(ExtrairaPartirDaTag)
            Dim el As XmlNode = nodeList(0)
            If Not el Is Nothing Then
                Dim strXml As String = el.OuterXml
                If RetornarStringXML Then
                    Return strXml
                Else
                    GravarXML(strXml, GravarComo)
                End If
            End If
        Catch ex As Exception
            ' The message is built from Err.Number and Err.Description of the caught error.
            Throw New Exception("Erro no processo Extrair parte do XML nº.: " & Err.Number & " - " & Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' No return type is declared, so the result is an Object holding the text written.
    ''' File.CreateText replaces any existing file.
    ''' </summary>
    Public Shared Function GravarXML(Texto As String, GravarComo As String)
        Try
            Dim ArquivoSaida As System.IO.StreamWriter
            ArquivoSaida = System.IO.File.CreateText(GravarComo)
            ArquivoSaida.Write(Texto)
            ArquivoSaida.Close()
            ArquivoSaida = Nothing
            Return Texto
        Catch ex As Exception
            Throw New Exception("Erro no processo Grava XML nº.: " & Err.Number & " - " & Err.Description)
        End Try
    End Function


	''' <summary>
	''' Gera uma classe a partir de um arquivo/arquivo xml
	''' </summary>
	''' <typeparam name="T"></typeparam>
	''' <param name="arquivo"></param>
	''' <returns></returns>
    Public Shared Function ArquivoXmlParaClasse(Of T As Class)(arquivo As String) As T
        If Not File.Exists(arquivo) Then
            Throw New FileNotFoundException("Arquivo " & arquivo & " não encontrado!")
        End If
        Dim serializador = New XmlSerializer(GetType(T))
        ' FileShare.ReadWrite allows the read while another process has the file open for writing.
        ' Finally closes the stream even when Deserialize fails.
        Dim fs = New FileStream(arquivo, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
        Try
            Return DirectCast(serializador.Deserialize(fs), T)
        Finally
            fs.Close()
        End Try
    End Function

    ''' <summary>
    ''' Grava uma classe em arquivo xml
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="objeto"></param>
    ''' <param name="arquivo"></param>
    Public Shared Sub ClasseParaArquivoXml(Of T)(objeto As T, arquivo As String)
        ' The missing parent folder is created before writing.
        Dim diretorio = Path.GetDirectoryName(arquivo)
        If diretorio IsNot Nothing AndAlso Not Directory.Exists(diretorio) Then
            Directory.CreateDirectory(diretorio)
        End If
        ' Serialization runs before the Try, so its errors keep ClasseParaXmlString's message, and
        ' only write failures get the generic one.
        Dim strXml = ClasseParaXmlString(objeto)
        Try
            ' WriteLine appends a line terminator after the XML.
            Dim sw = New StreamWriter(arquivo)
            sw.WriteLine(strXml)
            sw.Close()
        Catch ex As Exception
            Throw New Exception("Não foi possível criar o arquivo " & arquivo & "!")
        End Try
    End Sub

    ''' <summary>
    ''' Grava uma string xml em arquivo
    ''' </summary>
    ''' <param name="stringXML"></param>
    ''' <param name="arquivo"></param>
    Public Shared Sub StringpagaXML(stringXML As String, arquivo As String)
        ' Works like ClasseParaArquivoXml, but writes the given text as is, without serializing.
        Dim diretorio = Path.GetDirectoryName(arquivo)
        If diretorio IsNot Nothing AndAlso Not Directory.Exists(diretorio) Then
            Directory.CreateDirectory(diretorio)
        End If
        Try
            Dim sw = New StreamWriter(arquivo)
            sw.WriteLine(stringXML)
            sw.Close()
        Catch ex As Exception
            Throw New Exception("Não foi possível criar o arquivo " & arquivo & "!")
        End Try
    End Sub

    Public Shared Function ObterNodeDeArquivoXml(nomeDoNode As String, arquivoXml As String) As String
        Dim xml = XDocument.Load(arquivoXml)
        ' Matching is on local name only, so namespaces are ignored. The first match in document
        ' order is returned with its own tags.
        Dim cteProc = (From XElement In xml.Descendants Where XElement.Name.LocalName = nomeDoNode).FirstOrDefault()

        If cteProc Is Nothing Then
            ' A missing node raises an error instead of returning an empty string.
            Throw New Exception(String.Format("Nenhum objeto {0} encontrado no arquivo {1}!", nomeDoNode, arquivoXml))
        End If

        Return cteProc.ToString()
    End Function

    Public Shared Function ObterNodeDeStringXml(nomeDoNode As String, stringXml As String) As String
        Dim xml = XDocument.Parse(stringXml)
        Dim cteProc = (From XElement In xml.Descendants Where XElement.Name.LocalName = nomeDoNode).FirstOrDefault()

        If cteProc Is Nothing Then
            Throw New Exception(String.Format("Nenhum objeto {0} encontrado no xml!", nomeDoNode))
        End If

        Return cteProc.ToString().Replace("<" & nomeDoNode & " xmlns=""http://www.portalfiscal.inf.br/nfe"">", "").Replace("</" & nomeDoNode & ">", "")
    End Function

    Private Shared Function RemoveCaracteresEdicao(XML__1 As String) As String
        ' Line feeds, tabs and carriage returns are removed first, so the only whitespace left
        ' between tags is spaces, and then one or two spaces between tags are joined. For example,
        ' "<a>\r\n  <b>" becomes "<a>  <b>" and then "<a><b>". Three or more spaces stay, and line
        ' breaks inside text are removed without leaving a space.
        Dim caracters As String() = {vbLf, vbTab, vbCr, "> <", ">  <"}
        Dim caract As String = ""
        For I As Integer = 0 To caracters.Length - 1
            ' The loop repeats each replacement until no occurrence remains.
            While XML__1.Contains(caracters(I))
                If caracters(I) = "> <" Then
                    XML__1 = XML__1.Replace(caracters(I), "><")
                ElseIf caracters(I) = ">  <" Then
                    XML__1 = XML__1.Replace(caracters(I), "><")
                Else
                    XML__1 = XML__1.Replace(caracters(I), caract)
                End If
            End While
        Next
        Return XML__1
    End Function

    ''' <summary>
    ''' Reads the whole file and returns it stripped of formatting by RemoveCaracteresEdicao. Both
    ''' Catch branches raise the same message.
    ''' </summary>
    Public Shared Function XMLtoString(ArquivoXML As String) As String
        Dim documentXML As String = String.Empty
        Dim objReader As StreamReader = Nothing
        Try
            objReader = File.OpenText(ArquivoXML)
            documentXML = objReader.ReadToEnd()
            documentXML = RemoveCaracteresEdicao(documentXML)
        Catch ex As System.IO.IOException
            Throw New Exception("Erro no processo Grava XML nº.: " & Err.Number & " - " & Err.Description)
        Catch ex As Exception
            Throw New Exception("Erro no processo Grava XML nº.: " & Err.Number & " - " & Err.Description)
        Finally
            ' The reader is released even when reading fails.
            If objReader IsNot Nothing Then
                objReader.Dispose()
                objReader.Close()
            End If
        End Try
        Return documentXML
    End Function

    ''' <summary>Variaveis Globais para uso do XML</summary>
    Public Shared Property chaveNfe() As String
End Class
