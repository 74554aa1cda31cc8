// Stand-in for the outside electronic-fiscal-documents library (NFe.Classes.Servicos.Evento),
// written from the program's callers: the events of an NF-e (cancellation, correction letter,
// recipient's acknowledgement), the batch that carries them and the answer.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Classes.Assinatura;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;
using NFe.Classes.Servicos.Tipos;

namespace NFe.Classes.Servicos.Evento
{
    /// <summary>Batch of events.</summary>
    [XmlRoot("envEvento", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class envEvento
    {
        [XmlAttribute]
        public string versao { get; set; }

        public int idLote { get; set; }

        [XmlElement("evento")]
        public List<evento> evento { get; set; }
    }

    [XmlRoot("evento", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class evento
    {
        [XmlAttribute]
        public string versao { get; set; }

        public infEventoEnv infEvento { get; set; }

        [XmlElement(Namespace = "http://www.w3.org/2000/09/xmldsig#")]
        public Signature Signature { get; set; }
    }

    public class infEventoEnv
    {
        [XmlAttribute]
        public string Id { get; set; }

        public Estado cOrgao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string chNFe { get; set; }

        [XmlIgnore]
        public DateTimeOffset dhEvento { get; set; }

        [XmlElement("dhEvento")]
        public string ProxyDhEvento { get => XmlValor.DataHora(dhEvento); set => dhEvento = XmlValor.DataHoraOffset(value); }

        public NFeTipoEvento tpEvento { get; set; }

        public int nSeqEvento { get; set; }

        public string verEvento { get; set; }

        public detEvento detEvento { get; set; }
    }

    /// <summary>Details of the event; which fields go depends on the event type.</summary>
    public class detEvento
    {
        [XmlAttribute]
        public string versao { get; set; }

        public string descEvento { get; set; }

        public string nProt { get; set; }

        public string xJust { get; set; }

        public string xCorrecao { get; set; }

        public string xCondUso { get; set; }
    }

    [XmlRoot("retEnvEvento", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class retEnvEvento
    {
        [XmlAttribute]
        public string versao { get; set; }

        public int idLote { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string verAplic { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }

        [XmlElement("retEvento")]
        public List<retEvento> retEvento { get; set; }
    }

    [XmlRoot("retEvento", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class retEvento
    {
        [XmlAttribute]
        public string versao { get; set; }

        public infEventoRet infEvento { get; set; }
    }

    /// <summary>Registration of one event.</summary>
    public class infEventoRet
    {
        [XmlAttribute]
        public string Id { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string verAplic { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }

        public string chNFe { get; set; }

        /// <summary>Event code as the answer gives it.</summary>
        public string tpEvento { get; set; }

        /// <summary>
        /// The answer's other fields, such as nSeqEvento and dhRegEvento, have no property in this
        /// stub, so they are dropped when a retEvento is read, while the library's class keeps
        /// them.
        /// </summary>
        public string nProt { get; set; }
    }
}
