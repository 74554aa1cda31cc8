' Identifies the service provider inside the declaration as a CpfCnpj element plus the municipal
' registration; the builder sets Cnpj or Cpf from the emitter's CGC and copies the emitter's IM
' here.
Imports System
Imports System.Xml.Serialization
Imports Key.Entidades

Namespace Dominio.NFSe.MT.XML.Sollemex
    <XmlRoot("Prestador")> _
    Public Class Prestador
        Private _CpfCnpj As CpfCnpj
        Private _InscricaoMunicipal As String

        ''' <summary>
        ''' CpfCnpj exists as soon as the object is built, so Prestador.CpfCnpj.Cnpj can be assigned
        ''' right after New Prestador.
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
