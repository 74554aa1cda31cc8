// Stand-in for the outside electronic-fiscal-documents library (DFe.Classes.Assinatura), written
// from the program's callers: the XML digital signature of a document (element Signature of
// http://www.w3.org/2000/09/xmldsig#), kept as the signature element that the signer produced and
// written back as it is.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Xml;
using System.Xml.Schema;
using System.Xml.Serialization;

namespace DFe.Classes.Assinatura
{
    [XmlRoot("Signature", Namespace = Xmldsig)]
    public class Signature : IXmlSerializable
    {
        internal const string Xmldsig = "http://www.w3.org/2000/09/xmldsig#";

        private XmlElement _elemento;

        public Signature()
        {
        }

        internal Signature(XmlElement elemento)
        {
            _elemento = elemento;
        }

        XmlSchema IXmlSerializable.GetSchema() => null;

        void IXmlSerializable.ReadXml(XmlReader reader)
        {
            var doc = new XmlDocument { PreserveWhitespace = true };
            _elemento = (XmlElement)doc.ReadNode(reader);
        }

        void IXmlSerializable.WriteXml(XmlWriter writer)
        {
            if (_elemento == null) return;
            foreach (XmlNode filho in _elemento.ChildNodes)
            {
                if (filho.NodeType == XmlNodeType.Element) filho.WriteTo(writer);
            }
        }
    }
}
