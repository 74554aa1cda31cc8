' Describes the issuing body of a document as the CodigoMunicipio and Uf elements. With no
' constructor, both strings start as Nothing, and XmlSerializer omits any element whose string is
' still Nothing.
Imports System
Imports System.Xml.Serialization

Namespace Dominio.NFSe.MT.XML.Sollemex
    <XmlRoot("OrgaoGerador")> _
    Public Class OrgaoGerador

        Private _CodigoMunicipio As String
        Private _Uf As String

        <XmlElement("CodigoMunicipio")> _
        Public Property CodigoMunicipio() As String
            Get
                Return _CodigoMunicipio
            End Get
            Set(value As String)
                _CodigoMunicipio = value
            End Set
        End Property

        <XmlElement("Uf")> _
        Public Property Uf() As String
            Get
                Return _Uf
            End Get
            Set(value As String)
                _Uf = value
            End Set
        End Property
    End Class
End Namespace
