// Stand-in for the outside electronic-fiscal-documents library: the signer that the NF-e, CT-e and
// MDF-e parts use, written from the program's callers. It signs the element of a document that
// carries the given Id with System.Security.Cryptography.Xml (enveloped signature, C14N), using
// the certificate handed over. Not called by the program itself (see NFe.Utils.Assinatura).
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography.Xml;
using System.Xml;
using Signature = DFe.Classes.Assinatura.Signature;

namespace DFe.Utils
{
    internal static class AssinaturaXml
    {
        /// <summary>Signs <paramref name="objeto"/> serialized to XML and returns the signature of
        /// the element whose Id attribute is <paramref name="id"/>.</summary>
        internal static Signature ObterAssinatura<T>(T objeto, string id, X509Certificate2 certificadoDigital,
            bool manterDadosEmCache = false,
            string signatureMethod = "http://www.w3.org/2000/09/xmldsig#rsa-sha1",
            string digestMethod = "http://www.w3.org/2000/09/xmldsig#sha1",
            bool cfgServicoRemoverAcentos = false) where T : class
        {
            if (objeto == null) throw new ArgumentNullException(nameof(objeto));
            if (string.IsNullOrEmpty(id)) throw new ArgumentException("O Id do elemento a assinar não foi informado.", nameof(id));
            var xml = FuncoesXml.ClasseParaXmlString(objeto);
            if (cfgServicoRemoverAcentos) xml = Texto.RemoverAcentos(xml);
            return AssinarXml(xml, id, certificadoDigital, signatureMethod, digestMethod);
        }

        internal static Signature AssinarXml(string xml, string id, X509Certificate2 certificadoDigital,
            string signatureMethod = "http://www.w3.org/2000/09/xmldsig#rsa-sha1",
            string digestMethod = "http://www.w3.org/2000/09/xmldsig#sha1")
        {
            if (certificadoDigital == null)
                throw new InvalidOperationException("Nenhum certificado digital foi informado para a assinatura.");
            if (!certificadoDigital.HasPrivateKey)
                throw new InvalidOperationException("O certificado digital " + certificadoDigital.SerialNumber + " não tem chave privada.");

            var documento = new XmlDocument { PreserveWhitespace = true };
            documento.LoadXml(xml);

            var chave = (AsymmetricAlgorithm)certificadoDigital.GetRSAPrivateKey() ?? certificadoDigital.PrivateKey;
            var assinatura = new SignedXml(documento) { SigningKey = chave };
            assinatura.SignedInfo.SignatureMethod = signatureMethod;
            assinatura.SignedInfo.CanonicalizationMethod = SignedXml.XmlDsigC14NTransformUrl;

            var referencia = new Reference("#" + id) { DigestMethod = digestMethod };
            referencia.AddTransform(new XmlDsigEnvelopedSignatureTransform());
            referencia.AddTransform(new XmlDsigC14NTransform());
            assinatura.AddReference(referencia);

            var info = new KeyInfo();
            info.AddClause(new KeyInfoX509Data(certificadoDigital));
            assinatura.KeyInfo = info;

            assinatura.ComputeSignature();
            return new Signature(assinatura.GetXml());
        }
    }
}
