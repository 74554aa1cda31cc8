// Stand-in for the outside electronic-fiscal-documents library (CTe.Classes.Servicos.*), written
// from the program's callers: requests and answers of the CT-e web services (status, reception,
// receipt, situation, voiding) with the element names of the public CT-e 3.00 layout.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Classes.Assinatura;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;
using CTe.Classes.Protocolo;
using CTe.Classes.Servicos.Tipos;

namespace CTe.Classes
{
    /// <summary>What the CT-e answers also carry: the XML sent and the XML received.</summary>
    public abstract class RetornoBase
    {
        [XmlIgnore]
        public string EnvioXmlString { get; set; }

        [XmlIgnore]
        public string RetornoXmlString { get; set; }
    }
}

namespace CTe.Classes.Servicos.Status
{
    [XmlRoot("consStatServCte", Namespace = "http://www.portalfiscal.inf.br/cte")]
    public class consStatServCte
    {
        [XmlAttribute]
        public versao versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string xServ { get; set; } = "STATUS";
    }

    /// <summary>
    /// The layout's answer also carries tpAmb, verAplic, cUF, dhRecbto, tMed, dhRetorno and xObs.
    /// This stub reads only cStat and xMotivo, and XmlSerializer skips the rest of a received
    /// answer without error.
    /// </summary>
    [XmlRoot("retConsStatServCte", Namespace = "http://www.portalfiscal.inf.br/cte")]
    public class retConsStatServCte : RetornoBase
    {
        [XmlAttribute]
        public versao versao { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }
    }
}

namespace CTe.Classes.Servicos.Recepcao
{
    /// <summary>Batch of CT-e sent for authorization.</summary>
    [XmlRoot("enviCTe", Namespace = "http://www.portalfiscal.inf.br/cte")]
    public class enviCTe
    {
        [XmlAttribute]
        public versao versao { get; set; }

        public int idLote { get; set; }

        [XmlElement("CTe")]
        public List<CTe> CTe { get; set; }
    }

    [XmlRoot("retEnviCte", Namespace = "http://www.portalfiscal.inf.br/cte")]
    public class retEnviCte : RetornoBase
    {
        [XmlAttribute]
        public versao versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }

        public infRecLote infRec { get; set; }
    }

    /// <summary>Receipt of a batch.</summary>
    public class infRecLote
    {
        /// <summary>
        /// The layout's infRec also has dhRecbto and tMed (average time), which this stub does not
        /// keep.
        /// </summary>
        public string nRec { get; set; }
    }

    [XmlRoot("consReciCTe", Namespace = "http://www.portalfiscal.inf.br/cte")]
    public class consReciCTe
    {
        [XmlAttribute]
        public versao versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string nRec { get; set; }
    }
}

namespace CTe.Classes.Servicos.Recepcao.Retorno
{
    [XmlRoot("retConsReciCTe", Namespace = "http://www.portalfiscal.inf.br/cte")]
    public class retConsReciCTe : RetornoBase
    {
        [XmlAttribute]
        public versao versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string nRec { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }

        [XmlElement("protCTe")]
        public List<protCTe> protCTe { get; set; }
    }
}

namespace CTe.Classes.Servicos.Consulta
{
    [XmlRoot("consSitCTe", Namespace = "http://www.portalfiscal.inf.br/cte")]
    public class consSitCTe
    {
        [XmlAttribute]
        public versao versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string xServ { get; set; } = "CONSULTAR";

        public string chCTe { get; set; }
    }

    /// <summary>
    /// The layout's answer also has verAplic, cUF and the event records (procEventoCTe), and this
    /// stub has none of them.
    /// </summary>
    [XmlRoot("retConsSitCTe", Namespace = "http://www.portalfiscal.inf.br/cte")]
    public class retConsSitCTe : RetornoBase
    {
        [XmlAttribute]
        public versao versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }

        public protCTe protCTe { get; set; }
    }
}

namespace CTe.Classes.Servicos.Inutilizacao
{
    [XmlRoot("inutCTe", Namespace = "http://www.portalfiscal.inf.br/cte")]
    public class inutCTe
    {
        [XmlAttribute]
        public versao versao { get; set; }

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

        public int nCTIni { get; set; }

        public int nCTFin { get; set; }

        public string xJust { get; set; }
    }

    [XmlRoot("retInutCTe", Namespace = "http://www.portalfiscal.inf.br/cte")]
    public class retInutCTe : RetornoBase
    {
        [XmlAttribute]
        public versao versao { get; set; }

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

        [XmlIgnore]
        public DateTime? dhRecbto { get; set; }

        [XmlElement("dhRecbto")]
        public string ProxyDhRecbto { get => dhRecbto.HasValue ? XmlValor.DataHora(dhRecbto.Value) : null; set => dhRecbto = string.IsNullOrEmpty(value) ? (DateTime?)null : XmlValor.DataHoraLocal(value); }

        public string nProt { get; set; }
    }
}
