// Stand-in for the outside electronic-fiscal-documents library (NFe.Classes), written from the
// program's callers: the NF-e document, its processed form and its protocol, serialized with the
// element names of the public NF-e 4.00 layout (namespace http://www.portalfiscal.inf.br/nfe).
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Xml.Serialization;
using DFe.Classes.Assinatura;
using DFe.Classes.Flags;
using DFe.Utils;
using NFe.Classes.Informacoes;
using NFe.Classes.Protocolo;

namespace NFe.Classes
{
    [XmlRoot("NFe", Namespace = Namespaces.NFe)]
    public class NFe
    {
        public infNFe infNFe { get; set; }

        public infNFeSupl infNFeSupl { get; set; }

        [XmlElement(Namespace = "http://www.w3.org/2000/09/xmldsig#")]
        public Signature Signature { get; set; }
    }

    /// <summary>Supplementary information of the NFC-e (QR code).</summary>
    public class infNFeSupl
    {
        public string qrCode { get; set; }

        public string urlChave { get; set; }
    }

    /// <summary>The NF-e with its authorization protocol.</summary>
    [XmlRoot("nfeProc", Namespace = Namespaces.NFe)]
    public class nfeProc
    {
        [XmlAttribute]
        public string versao { get; set; }

        public NFe NFe { get; set; }

        public protNFe protNFe { get; set; }
    }

    internal static class Namespaces
    {
        public const string NFe = "http://www.portalfiscal.inf.br/nfe";
    }
}

namespace NFe.Classes.Protocolo
{
    public class protNFe
    {
        [XmlAttribute]
        public string versao { get; set; }

        public infProt infProt { get; set; }
    }

    public class infProt
    {
        [XmlAttribute]
        public string Id { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string verAplic { get; set; }

        public string chNFe { get; set; }

        [XmlIgnore]
        public DateTimeOffset dhRecbto { get; set; }

        [XmlElement("dhRecbto")]
        public string ProxyDhRecbto { get => XmlValor.DataHora(dhRecbto); set => dhRecbto = XmlValor.DataHoraOffset(value); }

        public string nProt { get; set; }

        public string digVal { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }
    }
}
