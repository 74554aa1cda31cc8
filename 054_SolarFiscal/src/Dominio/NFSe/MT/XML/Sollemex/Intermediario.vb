' Models the intermediary block: a nested IdentificacaoIntermediario element, which in turn holds
' CpfCnpj and the municipal registration, followed by RazaoSocial.
Imports System
Imports System.Xml.Serialization

Namespace Dominio.NFSe.MT.XML.Sollemex
    <XmlRoot("Intermediario")> _
    Public Class Intermediario

        Private _IdentificacaoIntermediario As IdentificacaoIntermediario
        Private _RazaoSocial As String

        ''' <summary>
        ''' Building the chain here means a new Intermediario already has IdentificacaoIntermediario
        ''' and, through its constructor, a CpfCnpj, so nested values can be set in one statement.
        ''' </summary>
        Public Sub New()
            IdentificacaoIntermediario = New IdentificacaoIntermediario
        End Sub

        <XmlElement("IdentificacaoIntermediario")> _
        Public Property IdentificacaoIntermediario() As IdentificacaoIntermediario
            Get
                Return _IdentificacaoIntermediario
            End Get
            Set(value As IdentificacaoIntermediario)
                _IdentificacaoIntermediario = value
            End Set
        End Property

        <XmlElement("RazaoSocial")> _
        Public Property RazaoSocial() As String
            Get
                Return _RazaoSocial
            End Get
            Set(value As String)
                _RazaoSocial = value
            End Set
        End Property
    End Class
End Namespace
