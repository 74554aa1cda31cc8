// Stand-in for the outside electronic-fiscal-documents library (NFe.Classes.Servicos.Status),
// written from the program's callers: request and answer of the NF-e service-status service.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Xml.Serialization;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;

namespace NFe.Classes.Servicos.Status
{
    [XmlRoot("consStatServ", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class consStatServ
    {
        [XmlAttribute]
        public string versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public Estado cUF { get; set; }

        public string xServ { get; set; } = "STATUS";
    }

    [XmlRoot("retConsStatServ", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class retConsStatServ
    {
        [XmlAttribute]
        public string versao { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }
    }
}
