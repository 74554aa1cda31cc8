' Maps the XML of service invoices (NFS-e) and their RPS declarations onto classes that
' XmlSerializer reads and writes, with each property bound to an element or attribute of the same
' name. There are two nesting paths. ListaNfse holds repeated CompNfse items, and Nfse wraps one
' InfNfse carrying the number, values, provider, issuing body and declaration. ListaRps repeats
' Rps, and each Rps wraps an InfDeclaracaoPrestacaoServico holding the RPS identity, service,
' provider and taker. Properties created with New are always written, even when empty, while
' object properties left unset stay Nothing and are omitted from the output.
Namespace Dominio.NFSe.MT.XML.Sollemex

    <System.Xml.Serialization.XmlRoot("InfNfse")> _
    Public Class InfNfse

        <System.Xml.Serialization.XmlElement("Numero")> _
        Public Property Numero As String

        <System.Xml.Serialization.XmlElement("CodigoVerificacao")> _
        Public Property CodigoVerificacao As String

        ''' <summary>
        ''' DateTime is a value type, so this element is always written, in xs:dateTime form, and an
        ''' unset value still emits DateTime's minimum.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("DataEmissao")> _
        Public Property DataEmissao As DateTime

        <System.Xml.Serialization.XmlElement("NfseSubstituida")> _
        Public Property NfseSubstituida As String

        <System.Xml.Serialization.XmlElement("OutrasInformacoes")> _
        Public Property OutrasInformacoes As String

        <System.Xml.Serialization.XmlElement("ValoresNfse")> _
        Public Property ValoresNfse As New ValoresNfse

        <System.Xml.Serialization.XmlElement("ValorCredito")> _
        Public Property ValorCredito As String

        <System.Xml.Serialization.XmlElement("PrestadorServico")> _
        Public Property PrestadorServico As New PrestadorServico

        <System.Xml.Serialization.XmlElement("OrgaoGerador")> _
        Public Property OrgaoGerador As New OrgaoGerador

        <System.Xml.Serialization.XmlElement("DeclaracaoPrestacaoServico")> _
        Public Property DeclaracaoPrestacaoServico As New DeclaracaoPrestacaoServico

    End Class

    <System.Xml.Serialization.XmlRoot("ListaNfse")> _
    Public Class ListaNfse

        ''' <summary>
        ''' With no wrapper attribute, each list item becomes a sibling CompNfse element directly
        ''' under ListaNfse, and an empty list writes no children.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("CompNfse")> _
        Public Property CompNfse As New List(Of CompNfse)

    End Class

    <System.Xml.Serialization.XmlRoot("Nfse")> _
    Public Class Nfse

        <System.Xml.Serialization.XmlElement("InfNfse")> _
        Public Property InfNfse As New InfNfse

    End Class

    <System.Xml.Serialization.XmlRoot("TomadorServico")> _
    Public Class TomadorServico
        ''' <summary>
        ''' Contato, Endereco and IdentificacaoTomador start as Nothing, so they appear only once a
        ''' caller assigns them.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Contato")> _
        Public Property Contato As Contato

        <System.Xml.Serialization.XmlElement("Endereco")> _
        Public Property Endereco As Endereco

        <System.Xml.Serialization.XmlElement("IdentificacaoTomador")> _
        Public Property IdentificacaoTomador As IdentificacaoTomador

        <System.Xml.Serialization.XmlElement("RazaoSocial")> _
        Public Property RazaoSocial As String
    End Class

    <System.Xml.Serialization.XmlRoot("InfDeclaracaoPrestacaoServico")> _
    Public Class InfDeclaracaoPrestacaoServico

        ''' <summary>
        ''' Written as an attribute on this element rather than a child, and left out when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute("Id")> _
        Public Property Id As String

        ''' <summary>
        ''' When nested, the element name comes from this XmlElement, not from InfRps's own XmlRoot,
        ''' which applies only when InfRps is serialized on its own.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Rps")> _
        Public Property Rps As New InfRps

        <System.Xml.Serialization.XmlElement("Competencia")> _
        Public Property Competencia As String

        ''' <summary>
        ''' Servico, Prestador and Tomador start as Nothing and are omitted until set.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Servico")> _
        Public Property Servico As Servico

        <System.Xml.Serialization.XmlElement("Prestador")> _
        Public Property Prestador As Prestador

        <System.Xml.Serialization.XmlElement("Tomador")> _
        Public Property Tomador As Tomador

        <System.Xml.Serialization.XmlElement("RegimeEspecialTributacao")> _
        Public Property RegimeEspecialTributacao As String

        <System.Xml.Serialization.XmlElement("OptanteSimplesNacional")> _
        Public Property OptanteSimplesNacional As String

        <System.Xml.Serialization.XmlElement("IncentivoFiscal")> _
        Public Property IncentivoFiscal As String

    End Class

    ''' <summary>
    ''' InfRps and Rps share the root name Rps, so the type passed to the serializer decides which
    ''' shape a top-level Rps document is read as.
    ''' </summary>
    <System.Xml.Serialization.XmlRoot("Rps")> _
    Public Class InfRps

        <System.Xml.Serialization.XmlAttribute("Id")> _
        Public Property Id As String

        <System.Xml.Serialization.XmlElement("IdentificacaoRps")> _
        Public Property IdentificacaoRps As New IdentificacaoRps

        ''' <summary>
        ''' Kept as String, unlike InfNfse.DataEmissao, so the text passes through unparsed and its
        ''' format is the caller's responsibility.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("DataEmissao")> _
        Public Property DataEmissao As String

        <System.Xml.Serialization.XmlElement("Status")> _
        Public Property Status As String


    End Class

    <System.Xml.Serialization.XmlRoot("ListaRps")> _
Public Class ListaRps

        <System.Xml.Serialization.XmlElement("Rps")> _
        Public Property Rps As New List(Of Rps)

    End Class


    ''' <summary>
    ''' Under ListaRps this gives the path ListaRps/Rps/InfDeclaracaoPrestacaoServico/Rps, since the
    ''' inner Rps is an InfRps.
    ''' </summary>
    <System.Xml.Serialization.XmlRoot("Rps")> _
Public Class Rps

        <System.Xml.Serialization.XmlElement("InfDeclaracaoPrestacaoServico")> _
        Public Property InfDeclaracaoPrestacaoServico As New InfDeclaracaoPrestacaoServico

    End Class


End Namespace
