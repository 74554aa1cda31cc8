// Stand-in for the outside electronic-fiscal-documents library (NFe.Classes.Servicos.Inutilizacao),
// written from the program's callers: voiding of a range of NF-e numbers and its answer.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Xml.Serialization;
using DFe.Classes.Assinatura;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;

namespace NFe.Classes.Servicos.Inutilizacao
{
    [XmlRoot("inutNFe", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class inutNFe
    {
        [XmlAttribute]
        public string versao { get; set; }

        public infInutEnv infInut { get; set; }

        [XmlElement(Namespace = "http://www.w3.org/2000/09/xmldsig#")]
        public Signature Signature { get; set; }
    }

    public class infInutEnv
    {
        [XmlAttribute]
        public string Id { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string xServ { get; set; } = "INUTILIZAR";

        public Estado cUF { get; set; }

        public int ano { get; set; }

        public string CNPJ { get; set; }

        public ModeloDocumento mod { get; set; }

        public int serie { get; set; }

        public int nNFIni { get; set; }

        public int nNFFin { get; set; }

        public string xJust { get; set; }
    }

    [XmlRoot("retInutNFe", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class retInutNFe
    {
        [XmlAttribute]
        public string versao { get; set; }

        public infInutRet infInut { get; set; }
    }

    public class infInutRet
    {
        [XmlAttribute]
        public string Id { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string verAplic { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }

        public Estado cUF { get; set; }

        [XmlIgnore]
        public DateTimeOffset dhRecbto { get; set; }

        [XmlElement("dhRecbto")]
        public string ProxyDhRecbto { get => dhRecbto == default(DateTimeOffset) ? null : XmlValor.DataHora(dhRecbto); set => dhRecbto = XmlValor.DataHoraOffset(value); }

        /// <summary>
        /// The answer's ano, CNPJ, mod, serie, nNFIni and nNFFin have no property in this stub, so
        /// they are dropped when the answer is read, while the library's class keeps them.
        /// </summary>
        public string nProt { get; set; }
    }
}
