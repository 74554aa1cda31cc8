// Stand-in for the outside electronic-fiscal-documents library (MDFe.Classes.Informacoes), written
// from the program's callers: the MDF-e document with the element names and order of the public
// MDF-e 3.00 layout (namespace http://www.portalfiscal.inf.br/mdfe). A new MDF-e comes with its
// groups created, as the callers fill them at once.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Classes.Assinatura;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;
using MDFe.Classes.Flags;
using VersaoServico = MDFe.Utils.Flags.VersaoServico;
using ModeloDocumento = MDFe.Classes.Flags.ModeloDocumento;

namespace MDFe.Classes.Informacoes
{
    [XmlRoot("MDFe", Namespace = "http://www.portalfiscal.inf.br/mdfe")]
    public class MDFe
    {
        public MDFe()
        {
            InfMDFe = new MDFeInfMDFe();
        }

        [XmlElement("infMDFe")]
        public MDFeInfMDFe InfMDFe { get; set; }

        /// <summary>QR code of the MDF-e, added on sending when the settings ask for it.</summary>
        [XmlElement("infMDFeSupl")]
        public MDFeInfMDFeSupl InfMDFeSupl { get; set; }

        [XmlElement(Namespace = "http://www.w3.org/2000/09/xmldsig#")]
        public Signature Signature { get; set; }
    }

    public class MDFeInfMDFeSupl
    {
        [XmlElement("qrCodMDFe")]
        public string QrCodMDFe { get; set; }
    }

    public class MDFeInfMDFe
    {
        public MDFeInfMDFe()
        {
            Ide = new MDFeIde();
            Emit = new MDFeEmit();
            InfModal = new MDFeInfModal();
            InfDoc = new MDFeInfDoc();
            Tot = new MDFeTot();
        }

        [XmlAttribute("versao")]
        public VersaoServico Versao { get; set; }

        [XmlAttribute]
        public string Id { get; set; }

        [XmlElement("ide")]
        public MDFeIde Ide { get; set; }

        [XmlElement("emit")]
        public MDFeEmit Emit { get; set; }

        [XmlElement("infModal")]
        public MDFeInfModal InfModal { get; set; }

        [XmlElement("infDoc")]
        public MDFeInfDoc InfDoc { get; set; }

        [XmlElement("seg")]
        public List<MDFeSeg> Seg { get; set; }

        public prodPred prodPred { get; set; }

        [XmlElement("tot")]
        public MDFeTot Tot { get; set; }

        [XmlElement("infAdic")]
        public MDFeInfAdic InfAdic { get; set; }
    }

    public class MDFeIde
    {
        public MDFeIde()
        {
            InfMunCarrega = new List<MDFeInfMunCarrega>();
            InfPercurso = new List<MDFeInfPercurso>();
        }

        [XmlElement("cUF")]
        public Estado CUF { get; set; }

        [XmlElement("tpAmb")]
        public TipoAmbiente TpAmb { get; set; }

        [XmlElement("tpEmit")]
        public MDFeTipoEmitente TpEmit { get; set; }

        [XmlIgnore]
        public MDFeTpTransp? TpTransp { get; set; }

        [XmlElement("tpTransp")]
        public string ProxyTpTransp { get => TpTransp.HasValue ? ((int)TpTransp.Value).ToString() : null; set => TpTransp = string.IsNullOrEmpty(value) ? (MDFeTpTransp?)null : (MDFeTpTransp)int.Parse(value); }

        [XmlElement("mod")]
        public ModeloDocumento Mod { get; set; } = ModeloDocumento.MDFe;

        [XmlElement("serie")]
        public short Serie { get; set; }

        [XmlElement("nMDF")]
        public long NMDF { get; set; }

        [XmlIgnore]
        public long CMDF { get; set; }

        [XmlElement("cMDF")]
        public string ProxyCMDF { get => CMDF.ToString("D8"); set => CMDF = long.Parse(value); }

        [XmlElement("cDV")]
        public byte CDV { get; set; }

        [XmlElement("modal")]
        public MDFeModal Modal { get; set; }

        [XmlIgnore]
        public DateTime DhEmi { get; set; }

        [XmlElement("dhEmi")]
        public string ProxyDhEmi { get => XmlValor.DataHora(DhEmi); set => DhEmi = XmlValor.DataHoraLocal(value); }

        [XmlElement("tpEmis")]
        public MDFeTipoEmissao TpEmis { get; set; }

        [XmlElement("procEmi")]
        public MDFeIdentificacaoProcessoEmissao ProcEmi { get; set; }

        [XmlElement("verProc")]
        public string VerProc { get; set; }

        [XmlIgnore]
        public Estado UFIni { get; set; }

        [XmlElement("UFIni")]
        public string ProxyUFIni { get => UFIni.ToString(); set => UFIni = Sigla.Para(value); }

        [XmlIgnore]
        public Estado UFFim { get; set; }

        [XmlElement("UFFim")]
        public string ProxyUFFim { get => UFFim.ToString(); set => UFFim = Sigla.Para(value); }

        [XmlElement("infMunCarrega")]
        public List<MDFeInfMunCarrega> InfMunCarrega { get; set; }

        [XmlElement("infPercurso")]
        public List<MDFeInfPercurso> InfPercurso { get; set; }
    }

    public class MDFeInfMunCarrega
    {
        [XmlElement("cMunCarrega")]
        public long CMunCarrega { get; set; }

        [XmlElement("xMunCarrega")]
        public string XMunCarrega { get; set; }
    }

    public class MDFeInfPercurso
    {
        [XmlIgnore]
        public Estado UFPer { get; set; }

        [XmlElement("UFPer")]
        public string ProxyUFPer { get => UFPer.ToString(); set => UFPer = Sigla.Para(value); }
    }

    public class MDFeEmit
    {
        public MDFeEmit()
        {
            EnderEmit = new MDFeEnderEmit();
        }

        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string IE { get; set; }

        [XmlElement("xNome")]
        public string XNome { get; set; }

        [XmlElement("xFant")]
        public string XFant { get; set; }

        [XmlElement("enderEmit")]
        public MDFeEnderEmit EnderEmit { get; set; }
    }

    public class MDFeEnderEmit
    {
        [XmlElement("xLgr")]
        public string XLgr { get; set; }

        [XmlElement("nro")]
        public string Nro { get; set; }

        [XmlElement("xCpl")]
        public string XCpl { get; set; }

        [XmlElement("xBairro")]
        public string XBairro { get; set; }

        [XmlElement("cMun")]
        public long CMun { get; set; }

        [XmlElement("xMun")]
        public string XMun { get; set; }

        [XmlIgnore]
        public long? CEP { get; set; }

        [XmlElement("CEP")]
        public string ProxyCEP { get => CEP.HasValue ? CEP.Value.ToString("D8") : null; set => CEP = string.IsNullOrEmpty(value) ? (long?)null : long.Parse(value); }

        [XmlIgnore]
        public Estado UF { get; set; }

        [XmlElement("UF")]
        public string ProxyUF { get => UF.ToString(); set => UF = Sigla.Para(value); }

        [XmlElement("fone")]
        public string Fone { get; set; }
    }

    /// <summary>Modal information; the road group is written inside.</summary>
    public class MDFeInfModal
    {
        [XmlAttribute("versaoModal")]
        public MDFeVersaoModal VersaoModal { get; set; }

        [XmlElement("rodo", typeof(MDFeRodo))]
        public object Modal { get; set; }
    }

    /// <summary>Road modal.</summary>
    public class MDFeRodo
    {
        public MDFeInfANTT infANTT { get; set; }

        [XmlElement("veicTracao")]
        public MDFeVeicTracao VeicTracao { get; set; }
    }

    /// <summary>Information for the land transport agency (ANTT).</summary>
    public class MDFeInfANTT
    {
        public string RNTRC { get; set; }

        [XmlElement("infContratante")]
        public List<infContratante> infContratante { get; set; }
    }

    /// <summary>Who contracted the transport.</summary>
    public class infContratante
    {
        public string CPF { get; set; }

        public string CNPJ { get; set; }
    }

    /// <summary>Traction vehicle.</summary>
    public class MDFeVeicTracao
    {
        [XmlElement("placa")]
        public string Placa { get; set; }

        public string RENAVAM { get; set; }

        [XmlElement("tara")]
        public int Tara { get; set; }

        [XmlElement("capKG")]
        public int? CapKG { get; set; }

        public bool ShouldSerializeCapKG() => CapKG.HasValue;

        [XmlElement("capM3")]
        public int? CapM3 { get; set; }

        public bool ShouldSerializeCapM3() => CapM3.HasValue;

        [XmlElement("prop")]
        public MDFeProp Prop { get; set; }

        [XmlElement("condutor")]
        public List<MDFeCondutor> Condutor { get; set; }

        [XmlElement("tpRod")]
        public MDFeTpRod TpRod { get; set; }

        [XmlElement("tpCar")]
        public MDFeTpCar TpCar { get; set; }

        [XmlIgnore]
        public Estado? UF { get; set; }

        [XmlElement("UF")]
        public string ProxyUF { get => UF.HasValue ? UF.Value.ToString() : null; set => UF = string.IsNullOrEmpty(value) ? (Estado?)null : Sigla.Para(value); }
    }

    /// <summary>Owner of the vehicle, when not the issuer.</summary>
    public class MDFeProp
    {
        public string CPF { get; set; }

        public string CNPJ { get; set; }

        public string RNTRC { get; set; }

        [XmlElement("xNome")]
        public string XNome { get; set; }

        public string IE { get; set; }

        [XmlIgnore]
        public Estado UF { get; set; }

        [XmlElement("UF")]
        public string ProxyUF { get => UF.ToString(); set => UF = Sigla.Para(value); }
    }

    public class MDFeCondutor
    {
        [XmlElement("xNome")]
        public string XNome { get; set; }

        public string CPF { get; set; }
    }

    /// <summary>Documents by unloading town.</summary>
    public class MDFeInfDoc
    {
        [XmlElement("infMunDescarga")]
        public List<MDFeInfMunDescarga> InfMunDescarga { get; set; }
    }

    public class MDFeInfMunDescarga
    {
        [XmlElement("cMunDescarga")]
        public long CMunDescarga { get; set; }

        [XmlElement("xMunDescarga")]
        public string XMunDescarga { get; set; }

        [XmlElement("infCTe")]
        public List<MDFeInfCTe> InfCTe { get; set; }

        [XmlElement("infNFe")]
        public List<MDFeInfNFe> InfNFe { get; set; }
    }

    public class MDFeInfCTe
    {
        [XmlElement("chCTe")]
        public string ChCTe { get; set; }
    }

    public class MDFeInfNFe
    {
        [XmlElement("chNFe")]
        public string ChNFe { get; set; }
    }

    /// <summary>Insurance of the cargo.</summary>
    public class MDFeSeg
    {
        [XmlElement("infResp")]
        public MDFeInfResp InfResp { get; set; }

        [XmlElement("infSeg")]
        public MDFeInfSeg InfSeg { get; set; }

        [XmlElement("nApol")]
        public string NApol { get; set; }

        [XmlElement("nAver")]
        public List<string> NAver { get; set; }
    }

    public class MDFeInfResp
    {
        [XmlElement("respSeg")]
        public MDFeRespSeg RespSeg { get; set; }

        public string CNPJ { get; set; }

        public string CPF { get; set; }
    }

    public class MDFeInfSeg
    {
        [XmlElement("xSeg")]
        public string XSeg { get; set; }

        public string CNPJ { get; set; }
    }

    /// <summary>Predominant product.</summary>
    public class prodPred
    {
        public tpCarga tpCarga { get; set; }

        public string xProd { get; set; }

        public infLotacao infLotacao { get; set; }
    }

    /// <summary>Loading and unloading places of a full load.</summary>
    public class infLotacao
    {
        public infLocalCarrega infLocalCarrega { get; set; }

        public infLocalDescarrega infLocalDescarrega { get; set; }
    }

    public class infLocalCarrega
    {
        public string CEP { get; set; }
    }

    public class infLocalDescarrega
    {
        public string CEP { get; set; }
    }

    /// <summary>Totals of the MDF-e.</summary>
    public class MDFeTot
    {
        [XmlElement("qCTe")]
        public int? QCTe { get; set; }

        public bool ShouldSerializeQCTe() => QCTe.HasValue && QCTe.Value > 0;

        [XmlElement("qNFe")]
        public int? QNFe { get; set; }

        public bool ShouldSerializeQNFe() => QNFe.HasValue && QNFe.Value > 0;

        [XmlIgnore]
        public decimal vCarga { get; set; }

        [XmlElement("vCarga")]
        public string ProxyVCarga { get => XmlValor.Dec(vCarga, 2); set => vCarga = XmlValor.Dec(value); }

        [XmlElement("cUnid")]
        public MDFeCUnid CUnid { get; set; }

        [XmlIgnore]
        public decimal QCarga { get; set; }

        [XmlElement("qCarga")]
        public string ProxyQCarga { get => XmlValor.Dec(QCarga, 4); set => QCarga = XmlValor.Dec(value); }
    }

    public class MDFeInfAdic
    {
        [XmlElement("infAdFisco")]
        public string InfAdFisco { get; set; }

        [XmlElement("infCpl")]
        public string InfCpl { get; set; }
    }

    internal static class Sigla
    {
        public static Estado Para(string sigla) => (Estado)Enum.Parse(typeof(Estado), sigla, true);
    }
}
