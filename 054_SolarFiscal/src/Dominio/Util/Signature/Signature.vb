' XmlSerializer classes shaped like an XML-DSig Signature element, with signed info, signature
' value and key info, for reading or writing a signature as objects. Constructors pre-create every
' nested object, so a new Signature already holds SignedInfo, its Reference with Transforms and
' DigestMethod, and KeyInfo with X509Data, leaving only the text values and algorithm URIs to
' fill.
Imports System.Xml.Serialization


Namespace Dominio.Util.Signature
    ''' <summary>
    ''' The XML-DSig namespace is set only on this root; the XmlRoot attributes of the other classes
    ''' take effect only when one of them is serialized on its own.
    ''' </summary>
    <XmlRoot("Signature", Namespace:="http://www.w3.org/2000/09/xmldsig#", IsNullable:=False)> _
    Public Class Signature

        <XmlElement("KeyInfo")> _
        Public Property KeyInfo As KeyInfo

        <XmlElement("SignatureValue")> _
        Public Property SignatureValue As String

        <XmlElement("SignedInfo")> _
        Public Property SignedInfo As SignedInfo

        Public Sub New()
            Me.SignedInfo = New SignedInfo
            Me.KeyInfo = New KeyInfo()
        End Sub

    End Class

    <XmlRoot("SignedInfo")> _
    Public Class SignedInfo


        Public Sub New()
            Me.CanonicalizationMethod = New Algorithm
            Me.SignatureMethod = New Algorithm
            Me.Reference = New Reference
        End Sub

        <XmlElement("CanonicalizationMethod")> _
        Public Property CanonicalizationMethod As Algorithm

        <XmlElement("Reference")> _
        Public Property Reference As Reference

        <XmlElement("SignatureMethod")> _
        Public Property SignatureMethod As Algorithm
    End Class

    ''' <summary>
    ''' One type serves every element that carries just an Algorithm attribute: the
    ''' canonicalization, signature and digest methods and each transform.
    ''' </summary>
    Public Class Algorithm
        <XmlAttribute("Algorithm")> _
        Public Property AlgorithmValue As String

        Public Sub New()

        End Sub
    End Class



    <XmlRoot("Reference")> _
    Public Class Reference

        Public Sub New()
            Me.Transforms = New Transforms
            Me.DigestMethod = New Algorithm()
        End Sub

        <XmlElement("DigestMethod")> _
        Public Property DigestMethod As Algorithm

        <XmlElement("DigestValue")> _
        Public Property DigestValue As String

        <XmlElement("Transforms")> _
        Public Property Transforms As Transforms

        ''' <summary>
        ''' Serialized as the URI attribute of Reference rather than as a child element.
        ''' </summary>
        <XmlAttribute("URI")> _
        Public Property URI As String
    End Class

    <XmlRoot("Transforms")> _
    Public Class Transforms
        Public Sub New()
            Me.Transform = New List(Of Algorithm)
        End Sub

        ''' <summary>
        ''' XmlElement on a list writes each item as its own Transform element directly inside
        ''' Transforms, with no extra wrapper.
        ''' </summary>
        <XmlElement("Transform")> _
        Public Property Transform As List(Of Algorithm)
    End Class

    <XmlRoot("KeyInfo")> _
    Public Class KeyInfo
        Public Sub New()
            Me.X509Data = New X509Data()
        End Sub

        <XmlElement("X509Data")> _
        Public Property X509Data As X509Data
    End Class

    <XmlRoot("X509Data")> _
    Public Class X509Data
        Public Sub New()

        End Sub

        <XmlElement("X509Certificate")> _
        Public Property X509Certificate As String
    End Class


End Namespace
