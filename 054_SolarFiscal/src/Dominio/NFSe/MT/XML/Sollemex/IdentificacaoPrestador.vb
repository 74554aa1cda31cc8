' Holds the provider's identification for XML serialization: a CpfCnpj child plus the state and
' municipal registrations as plain strings. Values pass unchanged between the properties and their
' backing fields, with no validation.
Imports System
Imports System.Xml.Serialization

Namespace Dominio.NFSe.MT.XML.Sollemex
    <XmlRoot("IdentificacaoPrestador")> _
    Public Class IdentificacaoPrestador

        Private _CpfCnpj As CpfCnpj
        Private _InscricaoEstadual As String
        Private _InscricaoMunicipal As String

        ''' <summary>
        ''' Creating CpfCnpj here lets code fill the document number in one assignment;
        ''' XmlSerializer also needs this public parameterless constructor.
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

        ''' <summary>
        ''' A registration left as Nothing is omitted from the serialized XML rather than written as
        ''' an empty element.
        ''' </summary>
        <XmlElement("InscricaoEstadual")> _
        Public Property InscricaoEstadual() As String
            Get
                Return _InscricaoEstadual
            End Get
            Set(value As String)
                _InscricaoEstadual = value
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
