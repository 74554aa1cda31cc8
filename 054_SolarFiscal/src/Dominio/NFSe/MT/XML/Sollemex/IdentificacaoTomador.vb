' Carries the service taker's identification for XML: a CpfCnpj element followed by the municipal
' registration, exposed as plain get/set properties.
Imports System
Imports System.Xml.Serialization

Namespace Dominio.NFSe.MT.XML.Sollemex
    <XmlRoot("IdentificacaoTomador")> _
    Public Class IdentificacaoTomador

        Private _CpfCnpj As CpfCnpj
        Private _InscricaoMunicipal As String

        ''' <summary>
        ''' The empty CpfCnpj built here lets the document number be assigned directly;
        ''' InscricaoMunicipal stays Nothing until set and is omitted from the XML until then.
        ''' </summary>
        Public Sub New()
            CpfCnpj = New CpfCnpj
        End Sub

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
    End Class
End Namespace
