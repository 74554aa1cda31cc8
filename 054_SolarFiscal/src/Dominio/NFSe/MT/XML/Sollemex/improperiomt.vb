' XmlSerializer mappings for the provider, service, recipient, amounts, invoice totals and
' civil-construction blocks of an NFS-e XML layout, each class matching the sample fragment
' written above it. Callers fill the objects and serialize them, or deserialize a received
' fragment into them. Constructors pre-create the nested objects a caller is expected to fill, so
' nested fields can be set without null checks. Every value except MunicipioIncidencia is a
' String, so the text written to the XML is exactly what the caller assigns.
Imports System.Xml.Serialization

Namespace Dominio.NFSe.MT.XML.Sollemex
    ' <?xml version="1.0" encoding="utf-8" ?>
    ' <PrestadorServico>
    '   <IdentificacaoPrestador>
    '   <CpfCnpj></CpfCnpj>
    '   </IdentificacaoPrestador>
    '   <RazaoSocial></RazaoSocial>
    '   <NomeFantasia></NomeFantasia>
    '   <Endereco>
    '      <Endereco></Endereco>
    '      <Numero>S/N</Numero>
    '      <Bairro></Bairro>
    '   		<CodigoMunicipio>60925</CodigoMunicipio>
    '   		<CodigoEstado>11</CodigoEstado>
    '   		<CodigoPais>1058</CodigoPais>
    '   		<Cep></Cep>
    '   </Endereco>
    '   <Contato>
    '     <Telefone></Telefone>
    '     <Email></Email>
    '   </Contato>
    ' </PrestadorServico>
    <XmlRoot("PrestadorServico")>
    Public Class PrestadorServico
        ''' <summary>
        ''' Contato is created here along with the address and identification, so a serialized
        ''' provider always carries those three elements even when their fields are empty.
        ''' </summary>
        Public Sub New()
            Me.IdentificacaoPrestador = New IdentificacaoPrestador
            Me.Endereco = New Endereco
            Me.Contato = New Contato
        End Sub

        ''' <summary>
        ''' XmlSerializer writes these elements in the order the properties are declared, so moving
        ''' a property changes the element order in the output.
        ''' </summary>
        <XmlElement("Contato")>
        Public Property Contato As Contato

        <XmlElement("Endereco")>
        Public Property Endereco As Endereco

        <XmlElement("IdentificacaoPrestador")>
        Public Property IdentificacaoPrestador As IdentificacaoPrestador

        <XmlElement("NomeFantasia")>
        Public Property NomeFantasia As String

        <XmlElement("RazaoSocial")>
        Public Property RazaoSocial As String
    End Class

    ' <Servico>
    '   <Valores>
    '     <ValorServicos>5000</ValorServicos>
    '     <ValorDeducoes>0</ValorDeducoes>
    '     <ValorPis>0</ValorPis>
    '     <ValorCofins>0</ValorCofins>
    '     <ValorInss>0</ValorInss>
    '     <ValorIr>0</ValorIr>
    '     <ValorCsll>0</ValorCsll>
    '     <OutrasRetencoes>0</OutrasRetencoes>
    '     <ValorIss>5000</ValorIss>
    '     <Aliquota>5</Aliquota>
    '     <DescontoIncondicionado>0</DescontoIncondicionado>
    '     <DescontoCondicionado>0</DescontoCondicionado>
    '   </Valores>
    '   <IssRetido>2</IssRetido>
    '   <ResponsavelRetencao />
    '   <ItemListaServico>0709</ItemListaServico>
    '   <CodigoCnae>1011201</CodigoCnae>
    '   <CodigoTributacaoMunicipio>07196</CodigoTributacaoMunicipio>
    '   <Discriminacao></Discriminacao>
    '   <CodigoMunicipio>6205</CodigoMunicipio>
    '   <ExigibilidadeISS>1</ExigibilidadeISS>
    '   <MunicipioIncidencia>6205</MunicipioIncidencia>
    ' </Servico>
    <XmlRoot("Servico")>
    Public Class Servico
        ''' <summary>
        ''' Only Valores is pre-created; the string members start as Nothing, and XmlSerializer
        ''' leaves a Nothing string out, so each of those elements appears only once assigned.
        ''' </summary>
        Public Sub New()

            Me.Valores = New Valores()
        End Sub

        <XmlElement("Valores")>
        Public Property Valores As Valores

        <XmlElement("IssRetido")>
        Public Property IssRetido As String

        <XmlElement("ResponsavelRetencao")>
        Public Property ResponsavelRetencao As String

        <XmlElement("ItemListaServico")>
        Public Property ItemListaServico As String

        <XmlElement("CodigoCnae")>
        Public Property CodigoCnae As String

        <XmlElement("CodigoTributacaoMunicipio")>
        Public Property CodigoTributacaoMunicipio As String

        <XmlElement("Discriminacao")>
        Public Property Discriminacao As String

        <XmlElement("CodigoMunicipio")>
        Public Property CodigoMunicipio As String

        <XmlElement("ExigibilidadeISS")>
        Public Property ExigibilidadeISS As String

        ''' <summary>
        ''' As an Integer this element is never omitted: an unset value serializes as 0, and
        ''' deserializing non-numeric text here fails.
        ''' </summary>
        <XmlElement("MunicipioIncidencia")>
        Public Property MunicipioIncidencia As Integer
    End Class

    '    <TomadorServico>
    '      <IdentificacaoTomador>
    '        <CpfCnpj></CpfCnpj>
    '      </IdentificacaoTomador>
    '      <RazaoSocial />
    '      <Endereco>
    '	    <Endereco/>
    '                    <Numero/>
    '                    <Bairro/>
    '                    <CodigoMunicipio/>
    '                    <CodigoEstado/>
    '                    <CodigoPais/>
    '                    <Cep/>
    '      </Endereco>
    '    </TomadorServico>
    <XmlRoot("TomadorServico")>
    Public Class Tomador
        ''' <summary>
        ''' Contato is not created here, unlike in PrestadorServico, so a recipient has no Contato
        ''' element unless the caller assigns one; the XmlRoot name TomadorServico applies only when
        ''' this class is the document root, while inside another class the enclosing property's
        ''' XmlElement name is used.
        ''' </summary>
        Public Sub New()
            Me.IdentificacaoTomador = New IdentificacaoTomador
            Me.Endereco = New Endereco
        End Sub

        <XmlElement("IdentificacaoTomador")>
        Public Property IdentificacaoTomador As IdentificacaoTomador

        <XmlElement("RazaoSocial")>
        Public Property RazaoSocial As String

        <XmlElement("Endereco")>
        Public Property Endereco As Endereco

        <XmlElement("Contato")>
        Public Property Contato As Contato
    End Class

    ''' <summary>
    ''' Amounts are kept as text, so the decimal separator and number of decimals are decided by
    ''' whoever fills them; nothing here parses the values or relates them to one another.
    ''' </summary>
    <XmlRoot(ElementName:="Valores")>
    Public Class Valores
        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor to create the object when
        ''' deserializing.
        ''' </summary>
        Public Sub New()
        End Sub

        <XmlElement("ValorServicos")>
        Public Property ValorServicos As String

        <XmlElement("ValorDeducoes")>
        Public Property ValorDeducoes As String

        <XmlElement("ValorPis")>
        Public Property ValorPis As String

        <XmlElement("ValorCofins")>
        Public Property ValorCofins As String

        <XmlElement("ValorInss")>
        Public Property ValorInss As String

        <XmlElement("ValorIr")>
        Public Property ValorIr As String

        <XmlElement("ValorCsll")>
        Public Property ValorCsll As String

        <XmlElement("OutrasRetencoes")>
        Public Property OutrasRetencoes As String

        <XmlElement("ValorIss")>
        Public Property ValorIss As String

        <XmlElement("Aliquota")>
        Public Property Aliquota As String

        <XmlElement("DescontoIncondicionado")>
        Public Property DescontoIncondicionado As String

        <XmlElement("DescontoCondicionado")>
        Public Property DescontoCondicionado As String
    End Class

    ''' <summary>
    ''' Totals block with base, rate, ISS and net amount; like Valores, all values are plain strings
    ''' and any left as Nothing are omitted.
    ''' </summary>
    <XmlRoot("ValoresNfse")>
    Public Class ValoresNfse
        Public Sub New()
        End Sub

        <XmlElement("Aliquota")>
        Public Property Aliquota As String

        <XmlElement("BaseCalculo")>
        Public Property BaseCalculo As String

        <XmlElement("ValorIss")>
        Public Property ValorIss As String

        <XmlElement("ValorLiquidoNfse")>
        Public Property ValorLiquidoNfse As String
    End Class

    '	<ConstrucaoCivil>
    '	<Art>112233</Art>
    '	<CodigoObra>123</CodigoObra>
    '	</ConstrucaoCivil>

    <XmlRoot("ConstrucaoCivil")>
    Public Class ConstrucaoCivil
        ''' <summary>
        ''' Both members default to Nothing, so an empty ConstrucaoCivil serializes as an element
        ''' with no children.
        ''' </summary>
        Public Sub New()
        End Sub

        <XmlElement("Art")>
        Public Property Art As String

        <XmlElement("CodigoObra")>
        Public Property CodigoObra As String
    End Class

End Namespace
