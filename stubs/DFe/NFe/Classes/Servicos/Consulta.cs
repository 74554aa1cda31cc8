// Stand-in for the outside electronic-fiscal-documents library (NFe.Classes.Servicos.Consulta),
// written from the program's callers: query of an NF-e's situation, its answer, and an event
// with its registration (procEventoNFe).
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Classes.Flags;
using NFe.Classes.Protocolo;
using NFe.Classes.Servicos.Evento;

namespace NFe.Classes.Servicos.Consulta
{
    [XmlRoot("consSitNFe", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class consSitNFe
    {
        [XmlAttribute]
        public string versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string xServ { get; set; } = "CONSULTAR";

        public string chNFe { get; set; }
    }

    [XmlRoot("retConsSitNFe", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class retConsSitNFe
    {
        [XmlAttribute]
        public string versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string verAplic { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }

        public string chNFe { get; set; }

        public protNFe protNFe { get; set; }

        [XmlElement("procEventoNFe")]
        public List<procEventoNFe> procEventoNFe { get; set; }
    }

    /// <summary>An event with its registration by the tax authority.</summary>
    [XmlRoot("procEventoNFe", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class procEventoNFe
    {
        [XmlAttribute]
        public string versao { get; set; }

        public evento evento { get; set; }

        public retEvento retEvento { get; set; }
    }
}
