' Declares the XML shapes shared by the Sollemex NFS-e messages, which XmlSerializer writes and
' reads through their XmlRoot and XmlElement names. The cancel and range-query requests nest
' CpfCnpj inside their identification and prestador blocks. EnviarLoteRpsSincronoResposta works
' the other way: it reads a saved answer file back. It loads the whole document, finds ListaNfse
' by local name and deserializes only that node.
Imports System.Xml
Imports System.Xml.Serialization

Namespace Dominio.NFSe.MT.XML.Sollemex
    ''' <summary>
    ''' CPF or CNPJ of a party: only the one that is set is written.
    ''' </summary>
    <XmlRoot("CpfCnpj")>
    Public Class CpfCnpj
        <XmlElement("Cpf")>
        Public Property Cpf As String

        <XmlElement("Cnpj")>
        Public Property Cnpj As String
    End Class

    <XmlRoot("IdentificacaoRps")>
    Public Class IdentificacaoRps
        <XmlElement("Numero")>
        Public Property Numero As String

        <XmlElement("Serie")>
        Public Property Serie As String

        <XmlElement("Tipo")>
        Public Property Tipo As String
    End Class

    ' <Endereco>
    '   <Endereco></Endereco>
    '   <Numero>S/N</Numero>
    '   <Bairro></Bairro>
    '   <CodigoMunicipio></CodigoMunicipio>
    '   <Uf></Uf>
    '   <CodigoPais>1058</CodigoPais>
    '   <Cep></Cep>
    ' </Endereco>
    <XmlRoot("Endereco")>
    Public Class Endereco
        ''' <summary>
        ''' As the sample above shows, the street goes in an element also named Endereco, nested
        ''' inside the outer Endereco element.
        ''' </summary>
        <XmlElement("Endereco")>
        Public Property Logradouro As String

        <XmlElement("Numero")>
        Public Property Numero As String

        <XmlElement("Bairro")>
        Public Property Bairro As String

        <XmlElement("CodigoMunicipio")>
        Public Property CodigoMunicipio As String

        <XmlElement("Uf")>
        Public Property Uf As String

        <XmlElement("CodigoPais")>
        Public Property CodigoPais As String

        <XmlElement("Cep")>
        Public Property Cep As String
    End Class

    <XmlRoot("Contato")>
    Public Class Contato
        <XmlElement("Telefone")>
        Public Property Telefone As String

        <XmlElement("Email")>
        Public Property Email As String
    End Class

    <XmlRoot("DeclaracaoPrestacaoServico")>
    Public Class DeclaracaoPrestacaoServico
        <XmlElement("InfDeclaracaoPrestacaoServico")>
        Public Property InfDeclaracaoPrestacaoServico As New InfDeclaracaoPrestacaoServico
    End Class

    <XmlRoot("CompNfse")>
    Public Class CompNfse
        <XmlElement("Nfse")>
        Public Property Nfse As New Nfse
    End Class

    ''' <summary>
    ''' The prefecture's answer to EnviarLoteRpsSincronoEnvio, kept as a file.
    ''' </summary>
    <XmlRoot("EnviarLoteRpsSincronoResposta", Namespace:="http://www.abrasf.org.br/nfse.xsd")>
    Public Class EnviarLoteRpsSincronoResposta
        Inherits AbstractXML(Of EnviarLoteRpsSincronoResposta)

        ''' <summary>
        ''' Reads the ListaNfse of the answer file at caminho (in whichever namespace the answer
        ''' writes it).
        ''' </summary>
        Public Function DadosparaImpressao(caminho As String) As ListaNfse
            Dim doc As New XmlDocument()
            doc.Load(caminho)
            ' local-name() matches ListaNfse whatever namespace or prefix the answer puts on it,
            ' and // finds it at any depth.
            Dim node As XmlNode = doc.SelectSingleNode("//*[local-name()='ListaNfse']")
            If node Is Nothing Then
                Throw New Exception("O retorno não contém a lista de NFS-e: " & caminho)
            End If
            ' The serializer takes the found node's own namespace as its default. This lets the
            ' element names of ListaNfse match whether the answer writes them in the ABRASF
            ' namespace or in none.
            Dim sr As New XmlSerializer(GetType(ListaNfse), node.NamespaceURI)
            ' XmlNodeReader feeds the serializer only the ListaNfse subtree, so the rest of the
            ' answer is ignored.
            Return DirectCast(sr.Deserialize(New XmlNodeReader(node)), ListaNfse)
        End Function
    End Class
End Namespace
