// Stand-in for the outside electronic-fiscal-documents library (NFe.Utils.Assinatura), written
// from the program's callers: the XML digital signature of a document (the element whose Id
// attribute is given), made with System.Security.Cryptography.Xml and the certificate that the
// caller hands over.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Security.Cryptography.X509Certificates;
using DFe.Classes.Assinatura;
using DFe.Utils;

namespace NFe.Utils.Assinatura
{
    public static class Assinador
    {
        /// <summary>Signs <paramref name="objeto"/> serialized to XML and returns the signature of
        /// the element whose Id attribute is <paramref name="id"/>; no certificate is an error.</summary>
        public static Signature ObterAssinatura<T>(T objeto, string id, X509Certificate2 certificadoDigital,
            bool manterDadosEmCache = false,
            string signatureMethod = "http://www.w3.org/2000/09/xmldsig#rsa-sha1",
            string digestMethod = "http://www.w3.org/2000/09/xmldsig#sha1",
            bool cfgServicoRemoverAcentos = false) where T : class
            => AssinaturaXml.ObterAssinatura(objeto, id, certificadoDigital, manterDadosEmCache, signatureMethod, digestMethod, cfgServicoRemoverAcentos);
    }
}
