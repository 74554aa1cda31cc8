' Signs an XML string with XML-DSig using the certificate's private key and returns the signed
' text, with the Signature element and the certificate placed inside the first element named
' tagAssinar.
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Xml

Namespace Dominio.Util
Public Class Assinatura
    Public Shared Function Assinar(ByVal xmlAssinar As String, ByVal uri As String, ByVal x509Cert As X509Certificate2, ByVal tagAssinar As String) As String

        Dim doc As New XmlDocument()
        doc.LoadXml(xmlAssinar)
        Dim signedXml As New SignedXml(doc)
        signedXml.SigningKey = x509Cert.PrivateKey
        Dim reference As New Reference()
        reference.Uri = uri
        ' The enveloped transform leaves the Signature element out of the digest, so appending it
        ' into the signed content afterwards does not break the signature.
        reference.AddTransform(New XmlDsigEnvelopedSignatureTransform())
        reference.AddTransform(New XmlDsigC14NTransform())
        signedXml.AddReference(reference)
        Dim keyInfo As New KeyInfo()
        keyInfo.AddClause(New KeyInfoX509Data(x509Cert))
        signedXml.KeyInfo = keyInfo
        signedXml.ComputeSignature()
        Dim xmlDigitalSignature As XmlElement = signedXml.GetXml()
        ' If no element has that name, Item(0) returns Nothing and this line throws.
        doc.GetElementsByTagName(tagAssinar).Item(0).AppendChild(xmlDigitalSignature)
        Return doc.InnerXml
    End Function

End Class
End Namespace
