Imports System.Xml.Serialization
Imports Key.Entidades

Namespace Dominio.NFSe.MT.XML.Sollemex
    ''' <summary>
    ''' Query of the NFS-e of the logged company numbered from one number to another (ABRASF 2.01
    ''' ConsultarNfseFaixaEnvio), first page of the answer.
    ''' </summary>
    <XmlRoot("ConsultarNfseFaixaEnvio", Namespace:="http://www.abrasf.org.br/nfse.xsd")>
    Public Class ConsultarNfseFaixaEnvio
        Inherits AbstractXML(Of ConsultarNfseFaixaEnvio)

        <XmlElement("Prestador")>
        Public Property Prestador As New Prestador

        <XmlElement("Faixa")>
        Public Property Faixa As New Faixa

        <XmlElement("Pagina")>
        Public Property Pagina As String

        ''' <summary>
        ''' The prestador is the emitente (an 11-character CGC goes as CPF, any other as CNPJ).
        ''' </summary>
        Public Sub CarregarXMLConsultarNfseFaixaEnvio(emitente As Key_Empresa, numeroInicial As String, numeroFinal As String)
            If emitente.CGC IsNot Nothing AndAlso emitente.CGC.Length = 11 Then
                Prestador.CpfCnpj.Cpf = emitente.CGC
            Else
                Prestador.CpfCnpj.Cnpj = emitente.CGC
            End If
            Prestador.InscricaoMunicipal = emitente.IM
            Faixa.NumeroNfseInicial = numeroInicial
            Faixa.NumeroNfseFinal = numeroFinal
            Pagina = "1"
        End Sub
    End Class

    Public Class Faixa
        <XmlElement("NumeroNfseInicial")>
        Public Property NumeroNfseInicial As String

        <XmlElement("NumeroNfseFinal")>
        Public Property NumeroNfseFinal As String
    End Class
End Namespace
