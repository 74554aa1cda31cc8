// Stand-in for the outside electronic-fiscal-documents library (NFe.Classes.Servicos.Recepcao),
// written from the program's callers: the batch sent for authorization, its answer, and the
// query of a batch receipt with its answer.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Classes.Flags;
using NFe.Classes.Protocolo;
using NFe.Classes.Servicos.Tipos;

namespace NFe.Classes.Servicos.Recepcao
{
    /// <summary>Batch of NF-e sent for authorization.</summary>
    [XmlRoot("enviNFe", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class enviNFe
    {
        [XmlAttribute]
        public string versao { get; set; }

        public int idLote { get; set; }

        public IndicadorSincronizacao indSinc { get; set; }

        [XmlElement("NFe")]
        public List<NFe> NFe { get; set; }
    }

    [XmlRoot("retEnviNFe", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class retEnviNFe
    {
        [XmlAttribute]
        public string versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string verAplic { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }

        public infRec infRec { get; set; }

        public protNFe protNFe { get; set; }
    }

    /// <summary>Receipt of a batch sent without waiting.</summary>
    public class infRec
    {
        public string nRec { get; set; }
    }

    /// <summary>Query of a batch receipt.</summary>
    [XmlRoot("consReciNFe", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class consReciNFe
    {
        [XmlAttribute]
        public string versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string nRec { get; set; }
    }
}

namespace NFe.Classes.Servicos.Recepcao.Retorno
{
    [XmlRoot("retConsReciNFe", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class retConsReciNFe
    {
        [XmlAttribute]
        public string versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string verAplic { get; set; }

        public string nRec { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }

        [XmlElement("protNFe")]
        public List<protNFe> protNFe { get; set; }
    }
}
