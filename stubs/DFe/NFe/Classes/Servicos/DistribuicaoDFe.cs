// Stand-in for the outside electronic-fiscal-documents library
// (NFe.Classes.Servicos.DistribuicaoDFe), written from the program's callers: the request for the
// documents of interest of a taxpayer, the answer with its zipped documents, and the summary
// schemas those documents come in.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;
using NFe.Classes.Servicos.Evento;

namespace NFe.Classes.Servicos.DistribuicaoDFe
{
    [XmlRoot("distDFeInt", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class distDFeInt
    {
        [XmlAttribute]
        public string versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public Estado cUFAutor { get; set; }

        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public distNSU distNSU { get; set; }

        public consNSU consNSU { get; set; }

        public consChNFe consChNFe { get; set; }
    }

    /// <summary>Documents after the last NSU received.</summary>
    public class distNSU
    {
        public string ultNSU { get; set; }
    }

    /// <summary>The document of one NSU.</summary>
    public class consNSU
    {
        public string NSU { get; set; }
    }

    /// <summary>The NF-e of one access key.</summary>
    public class consChNFe
    {
        public string chNFe { get; set; }
    }

    [XmlRoot("retDistDFeInt", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class retDistDFeInt
    {
        [XmlAttribute]
        public string versao { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public string verAplic { get; set; }

        public int cStat { get; set; }

        public string xMotivo { get; set; }

        public long ultNSU { get; set; }

        public long maxNSU { get; set; }

        [XmlArray("loteDistDFeInt")]
        [XmlArrayItem("docZip")]
        public List<docZip> loteDistDFeInt { get; set; }
    }

    /// <summary>One document of the answer, gzip-compressed and in base 64.</summary>
    public class docZip
    {
        [XmlAttribute]
        public long NSU { get; set; }

        [XmlAttribute]
        public string schema { get; set; }

        [XmlText(DataType = "base64Binary")]
        public byte[] XmlNfe { get; set; }
    }
}

namespace NFe.Classes.Servicos.DistribuicaoDFe.Schemas
{
    /// <summary>Summary of an NF-e of interest.</summary>
    [XmlRoot("resNFe", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class resNFe
    {
        [XmlAttribute]
        public string versao { get; set; }

        public string chNFe { get; set; }

        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string xNome { get; set; }

        public string IE { get; set; }

        [XmlIgnore]
        public DateTime dhEmi { get; set; }

        [XmlElement("dhEmi")]
        public string ProxyDhEmi { get => XmlValor.DataHora(dhEmi); set => dhEmi = XmlValor.DataHoraLocal(value); }

        [XmlIgnore]
        public decimal vNF { get; set; }

        [XmlElement("vNF")]
        public string ProxyVNF { get => XmlValor.Dec(vNF, 2); set => vNF = XmlValor.Dec(value); }

        public string cSitNFe { get; set; }
    }

    /// <summary>Summary of an event of interest.</summary>
    [XmlRoot("resEvento", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class resEvento
    {
        [XmlAttribute]
        public string versao { get; set; }

        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string chNFe { get; set; }

        [XmlIgnore]
        public DateTime dhEvento { get; set; }

        [XmlElement("dhEvento")]
        public string ProxyDhEvento { get => XmlValor.DataHora(dhEvento); set => dhEvento = XmlValor.DataHoraLocal(value); }
    }

    /// <summary>An event with its registration, as the distribution hands it.</summary>
    [XmlRoot("procEventoNFe", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    public class procEventoNFe
    {
        [XmlAttribute]
        public string versao { get; set; }

        public evento evento { get; set; }

        public retEvento retEvento { get; set; }
    }

    /// <summary>A processed NF-e, as the distribution hands it.</summary>
    [XmlRoot("nfeProc", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    [XmlType("nfeProcDistribuicao")]
    public class nfeProc : global::NFe.Classes.nfeProc
    {
    }

    /// <summary>The authorization protocol of an NF-e, read on its own.</summary>
    [XmlRoot("protNFe", Namespace = "http://www.portalfiscal.inf.br/nfe")]
    [XmlType("protNFeDistribuicao")]
    public class protNFe : global::NFe.Classes.Protocolo.protNFe
    {
    }
}
