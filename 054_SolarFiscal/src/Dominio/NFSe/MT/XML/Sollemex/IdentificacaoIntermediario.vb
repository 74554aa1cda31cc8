' Describes the intermediary's identification as XML: a nested CpfCnpj element followed by the
' municipal registration, both read and written by XmlSerializer through the public properties.
Imports System
Imports System.Xml.Serialization

Namespace Dominio.NFSe.MT.XML.Sollemex
    <XmlRoot("IdentificacaoIntermediario")> _
    Public Class IdentificacaoIntermediario

        Private _CpfCnpj As CpfCnpj
        Private _InscricaoMunicipal As String

        ''' <summary>
        ''' The CpfCnpj child is created up front so callers can set its Cpf or Cnpj directly, with
        ''' no null check first.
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
