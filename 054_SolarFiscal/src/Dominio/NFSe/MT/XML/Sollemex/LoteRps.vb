' Represents a batch of RPS as XML: versao and Id are written as attributes of LoteRps, while the
' batch number, provider CpfCnpj, municipal registration, RPS count and the ListaRps collection
' become child elements. XMLEnviarLoteRpsSincronoEnvio creates one LoteRps in its constructor,
' fills each of these fields in CarregarXMLGerarNfseEnvio and appends its single Rps to ListaRps.
Imports System
Imports System.Xml.Serialization

Namespace Dominio.NFSe.MT.XML.Sollemex
    <XmlRoot("LoteRps")> _
    Public Class LoteRps

        Private _Versao As String
        Private _id As String
        Private _NumeroLote As String
        Private _CpfCnpj As CpfCnpj
        Private _InscricaoMunicipal As String
        Private _QuantidadeRps As String
        Private _ListaRps As ListaRps

        ''' <summary>
        ''' Both children are created here because the builder writes LoteRps.CpfCnpj.Cnpj and calls
        ''' LoteRps.ListaRps.Rps.Add without creating them first.
        ''' </summary>
        Public Sub New()
            CpfCnpj = New CpfCnpj
            ListaRps = New ListaRps
        End Sub

        <XmlAttribute("versao")> _
        Public Property Versao() As String
            Get
                Return _Versao
            End Get
            Set(value As String)
                _Versao = value
            End Set
        End Property

        ''' <summary>
        ''' The property is named id but is written as the Id attribute.
        ''' </summary>
        <XmlAttribute("Id")> _
        Public Property id() As String
            Get
                Return _id
            End Get
            Set(value As String)
                _id = value
            End Set
        End Property

        <XmlElement("NumeroLote")> _
        Public Property NumeroLote() As String
            Get
                Return _NumeroLote
            End Get
            Set(value As String)
                _NumeroLote = value
            End Set
        End Property

        <XmlElement("CpfCnpj")> _
        Public Property CpfCnpj() As CpfCnpj
            Get
                Return _CpfCnpj
            End Get
            Set(value As CpfCnpj)
                _CpfCnpj = value
            End Set
        End Property

        <XmlElement("InscricaoMunicipal")> _
        Public Property InscricaoMunicipal() As String
            Get
                Return _InscricaoMunicipal
            End Get
            Set(value As String)
                _InscricaoMunicipal = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as text; the builder writes "1" because it adds one Rps per call.
        ''' </summary>
        <XmlElement("QuantidadeRps")> _
        Public Property QuantidadeRps() As String
            Get
                Return _QuantidadeRps
            End Get
            Set(value As String)
                _QuantidadeRps = value
            End Set
        End Property

        <XmlElement("ListaRps")>
        Public Property ListaRps() As ListaRps
            Get
                Return _ListaRps
            End Get
            Set(value As ListaRps)
                _ListaRps = value
            End Set
        End Property
    End Class
End Namespace
