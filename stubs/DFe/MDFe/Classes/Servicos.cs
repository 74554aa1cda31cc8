// Stand-in for the outside electronic-fiscal-documents library (MDFe.Classes.Informacoes.* service
// requests, MDFe.Classes.Informacoes.Evento and MDFe.Classes.Retorno), written from the program's
// callers: requests and answers of the MDF-e web services with the element names of the public
// MDF-e 3.00 layout.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Classes.Assinatura;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;
using MDFe.Classes.Informacoes.Evento.Flags;
using MDFe.Classes.Retorno.MDFeEvento;
using MDFe.Classes.Retorno.MDFeRetRecepcao;
using VersaoServico = MDFe.Utils.Flags.VersaoServico;

namespace MDFe.Classes.Informacoes.StatusServico
{
    [XmlRoot("consStatServMDFe", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFeConsStatServMDFe
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("tpAmb")]
        public TipoAmbiente TpAmb { get; set; }

        [XmlElement("xServ")]
        public string XServ { get; set; }
    }
}

namespace MDFe.Classes.Informacoes.ConsultaProtocolo
{
    [XmlRoot("consSitMDFe", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFeConsSitMDFe
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("tpAmb")]
        public TipoAmbiente TpAmb { get; set; }

        [XmlElement("xServ")]
        public string XServ { get; set; }

        [XmlElement("chMDFe")]
        public string ChMDFe { get; set; }
    }
}

namespace MDFe.Classes.Informacoes.ConsultaNaoEncerrados
{
    [XmlRoot("consMDFeNaoEnc", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFeCosMDFeNaoEnc
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("tpAmb")]
        public TipoAmbiente TpAmb { get; set; }

        [XmlElement("xServ")]
        public string XServ { get; set; }

        public string CNPJ { get; set; }

        public string CPF { get; set; }
    }
}

namespace MDFe.Classes.Informacoes.Recepcao
{
    /// <summary>Batch that carries an MDF-e for authorization.</summary>
    [XmlRoot("enviMDFe", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFeEnviMDFe
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("idLote")]
        public string IdLote { get; set; }

        [XmlElement("MDFe")]
        public MDFe MDFe { get; set; }
    }

    [XmlRoot("consReciMDFe", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFeConsReciMDFe
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("tpAmb")]
        public TipoAmbiente TpAmb { get; set; }

        [XmlElement("nRec")]
        public string NRec { get; set; }
    }
}

namespace MDFe.Classes.Informacoes.Evento.Flags
{
    /// <summary>Event types; the numeric value is the layout code.</summary>
    public enum MDFeTipoEvento
    {
        /// <summary>
        /// This stub lists two event types, while the library's enum also holds others, such as the
        /// inclusion of a driver.
        /// </summary>
        [XmlEnum("110111")] Cancelamento = 110111,
        [XmlEnum("110112")] Encerramento = 110112
    }
}

namespace MDFe.Classes.Informacoes.Evento
{
    [XmlRoot("eventoMDFe", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFeEventoMDFe
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("infEvento")]
        public MDFeInfEvento InfEvento { get; set; }

        [XmlElement(Namespace = "http://www.w3.org/2000/09/xmldsig#")]
        public Signature Signature { get; set; }
    }

    public class MDFeInfEvento
    {
        [XmlAttribute]
        public string Id { get; set; }

        [XmlElement("cOrgao")]
        public Estado COrgao { get; set; }

        [XmlElement("tpAmb")]
        public TipoAmbiente TpAmb { get; set; }

        public string CNPJ { get; set; }

        [XmlElement("chMDFe")]
        public string ChMDFe { get; set; }

        [XmlIgnore]
        public DateTime DhEvento { get; set; }

        [XmlElement("dhEvento")]
        public string ProxyDhEvento { get => XmlValor.DataHora(DhEvento); set => DhEvento = XmlValor.DataHoraLocal(value); }

        [XmlElement("tpEvento")]
        public MDFeTipoEvento TpEvento { get; set; }

        [XmlElement("nSeqEvento")]
        public byte NSeqEvento { get; set; }

        [XmlElement("detEvento")]
        public MDFeDetEvento DetEvento { get; set; }
    }

    /// <summary>Details of the event: the group of its type.</summary>
    public class MDFeDetEvento
    {
        [XmlAttribute("versaoEvento")]
        public VersaoServico VersaoServico { get; set; }

        /// <summary>
        /// Only the cancellation body is mapped here, while the library maps one element for each
        /// event type. In this stub, any other body object, such as one for Encerramento, makes
        /// XmlSerializer throw when the event is written.
        /// </summary>
        [XmlElement("evCancMDFe", typeof(CorpoEvento.MDFeEvCancMDFe))]
        public object EventoContainer { get; set; }
    }
}

namespace MDFe.Classes.Informacoes.Evento.CorpoEvento
{
    public class MDFeEvCancMDFe
    {
        [XmlElement("descEvento")]
        public string DescEvento { get; set; }

        [XmlElement("nProt")]
        public string NProt { get; set; }

        [XmlElement("xJust")]
        public string XJust { get; set; }
    }
}

namespace MDFe.Classes.Retorno
{
    /// <summary>What the MDF-e answers also carry: the XML sent and the XML received.</summary>
    public class RetornoBase
    {
        [XmlIgnore]
        public string EnvioXmlString { get; set; }

        [XmlIgnore]
        public string RetornoXmlString { get; set; }
    }

    /// <summary>The MDF-e with its authorization protocol.</summary>
    [XmlRoot("mdfeProc", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFeProcMDFe
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        public Informacoes.MDFe MDFe { get; set; }

        [XmlElement("protMDFe")]
        public MDFeProtMDFe ProtMDFe { get; set; }
    }
}

namespace MDFe.Classes.Retorno.MDFeStatusServico
{
    /// <summary>
    /// This stub reads just versao, cStat and xMotivo, while the library's answer also carries
    /// elements such as tpAmb and verAplic. XmlSerializer skips them here.
    /// </summary>
    [XmlRoot("retConsStatServMDFe", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFeRetConsStatServ : RetornoBase
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("cStat")]
        public int CStat { get; set; }

        [XmlElement("xMotivo")]
        public string XMotivo { get; set; }
    }
}

namespace MDFe.Classes.Retorno.MDFeRecepcao
{
    [XmlRoot("retEnviMDFe", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFeRetEnviMDFe : RetornoBase
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("cStat")]
        public int CStat { get; set; }

        [XmlElement("xMotivo")]
        public string XMotivo { get; set; }

        [XmlElement("infRec")]
        public MDFeInfRecLote InfRec { get; set; }
    }

    /// <summary>Receipt of a batch.</summary>
    public class MDFeInfRecLote
    {
        [XmlElement("nRec")]
        public string NRec { get; set; }
    }
}

namespace MDFe.Classes.Retorno.MDFeRetRecepcao
{
    [XmlRoot("retConsReciMDFe", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFeRetConsReciMDFe : RetornoBase
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("cStat")]
        public int CStat { get; set; }

        [XmlElement("xMotivo")]
        public string XMotivo { get; set; }

        [XmlElement("protMDFe")]
        public MDFeProtMDFe ProtMdFe { get; set; }
    }

    public class MDFeProtMDFe
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("infProt")]
        public MDFeInfProtMDFe InfProt { get; set; }
    }

    public class MDFeInfProtMDFe
    {
        [XmlElement("tpAmb")]
        public TipoAmbiente TpAmb { get; set; }

        [XmlElement("verAplic")]
        public string VerAplic { get; set; }

        [XmlElement("chMDFe")]
        public string ChMDFe { get; set; }

        [XmlIgnore]
        public DateTime DhRecbto { get; set; }

        [XmlElement("dhRecbto")]
        public string ProxyDhRecbto { get => XmlValor.DataHora(DhRecbto); set => DhRecbto = XmlValor.DataHoraLocal(value); }

        [XmlElement("nProt")]
        public string NProt { get; set; }

        [XmlElement("digVal")]
        public string DigVal { get; set; }

        [XmlElement("cStat")]
        public string CStat { get; set; }

        [XmlElement("xMotivo")]
        public string XMotivo { get; set; }
    }
}

namespace MDFe.Classes.Retorno.MDFeConsultaProtocolo
{
    [XmlRoot("retConsSitMDFe", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFeRetConsSitMDFe : RetornoBase
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("cStat")]
        public int CStat { get; set; }

        [XmlElement("xMotivo")]
        public string XMotivo { get; set; }

        [XmlElement("protMDFe")]
        public MDFeProtMDFe ProtMDFe { get; set; }

        [XmlElement("procEventoMDFe")]
        public List<MDFeProcEventoMDFe> ProcEventoMDFe { get; set; }
    }

    /// <summary>An event with its registration.</summary>
    public class MDFeProcEventoMDFe
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("eventoMDFe")]
        public Informacoes.Evento.MDFeEventoMDFe EventoMDFe { get; set; }

        [XmlElement("retEventoMDFe")]
        public MDFeRetEventoMDFe RetEventoMDFe { get; set; }
    }
}

namespace MDFe.Classes.Retorno.MDFeConsultaNaoEncerrado
{
    /// <summary>
    /// Here the answer keeps only the status and the reason. The library's class also reads the
    /// list of MDF-e that are not closed, with the key and protocol of each. This stub drops that
    /// list, as XmlSerializer skips unknown elements.
    /// </summary>
    [XmlRoot("retConsMDFeNaoEnc", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFeRetConsMDFeNao : RetornoBase
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("cStat")]
        public int CStat { get; set; }

        [XmlElement("xMotivo")]
        public string XMotivo { get; set; }
    }
}

namespace MDFe.Classes.Retorno.MDFeEvento
{
    [XmlRoot("retEventoMDFe", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFeRetEventoMDFe : RetornoBase
    {
        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlElement("infEvento")]
        public MDFeRetInfEvento InfEvento { get; set; }
    }

    /// <summary>
    /// Only cStat, xMotivo, xEvento and nProt are read here. Elements of the library's class such
    /// as chMDFe, tpEvento and dhRegEvento are skipped in this stub.
    /// </summary>
    public class MDFeRetInfEvento
    {
        [XmlElement("cStat")]
        public int CStat { get; set; }

        [XmlElement("xMotivo")]
        public string XMotivo { get; set; }

        [XmlElement("xEvento")]
        public string XEvento { get; set; }

        [XmlElement("nProt")]
        public string NProt { get; set; }
    }
}
