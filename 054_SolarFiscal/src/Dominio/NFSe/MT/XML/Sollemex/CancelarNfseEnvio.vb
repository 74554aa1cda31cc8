Imports System.Xml.Serialization
Imports Key.Entidades

Namespace Dominio.NFSe.MT.XML.Sollemex
    ''' <summary>
    ''' Request to cancel one NFS-e of the logged company (ABRASF 2.01 CancelarNfseEnvio).
    ''' </summary>
    <XmlRoot("CancelarNfseEnvio", Namespace:="http://www.abrasf.org.br/nfse.xsd")>
    Public Class CancelarNfseEnvio
        Inherits AbstractXML(Of CancelarNfseEnvio)

        <XmlElement("Pedido")>
        Public Property Pedido As New PedidoCancelamento

        ''' <summary>
        ''' Fills the request for the note numbered documento; the prestador is the emitente (an
        ''' 11-character CGC goes as CPF, any other as CNPJ), the reason is 1 (error in the issue).
        ''' </summary>
        Public Sub CarregarXMLGerarNfseCancelamentoEnvio(emitente As Key_Empresa, documento As String)
            With Pedido.InfPedidoCancelamento
                .Id = "CANC" & documento
                .IdentificacaoNfse.Numero = documento
                If emitente.CGC IsNot Nothing AndAlso emitente.CGC.Length = 11 Then
                    .IdentificacaoNfse.CpfCnpj.Cpf = emitente.CGC
                Else
                    .IdentificacaoNfse.CpfCnpj.Cnpj = emitente.CGC
                End If
                .IdentificacaoNfse.InscricaoMunicipal = emitente.IM
                .IdentificacaoNfse.CodigoMunicipio = emitente.CCid
                .CodigoCancelamento = "1"
            End With
        End Sub
    End Class

    Public Class PedidoCancelamento
        <XmlElement("InfPedidoCancelamento")>
        Public Property InfPedidoCancelamento As New InfPedidoCancelamento
    End Class

    Public Class InfPedidoCancelamento
        <XmlAttribute("Id")>
        Public Property Id As String

        <XmlElement("IdentificacaoNfse")>
        Public Property IdentificacaoNfse As New IdentificacaoNfse

        <XmlElement("CodigoCancelamento")>
        Public Property CodigoCancelamento As String
    End Class

    Public Class IdentificacaoNfse
        <XmlElement("Numero")>
        Public Property Numero As String

        <XmlElement("CpfCnpj")>
        Public Property CpfCnpj As New CpfCnpj

        <XmlElement("InscricaoMunicipal")>
        Public Property InscricaoMunicipal As String

        <XmlElement("CodigoMunicipio")>
        Public Property CodigoMunicipio As String
    End Class
End Namespace
