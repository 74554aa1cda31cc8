// Stand-in for the outside electronic-fiscal-documents library (NFe.Classes.Informacoes.Detalhe),
// written from the program's callers: the item group "det" of the public NF-e layout (product,
// specific product, import declaration, returned tax).
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Utils;
using NFe.Classes.Informacoes.Detalhe.DeclaracaoImportacao;
using NFe.Classes.Informacoes.Detalhe.ProdEspecifico;
using NFe.Classes.Informacoes.Detalhe.Tributacao;

namespace NFe.Classes.Informacoes.Detalhe
{
    /// <summary>
    /// The library's det also has infAdProd, the item's additional information. This stub leaves it
    /// out, so it is neither written nor read.
    /// </summary>
    public class det
    {
        [XmlAttribute]
        public int nItem { get; set; }

        public prod prod { get; set; }

        public imposto imposto { get; set; }

        public impostoDevol impostoDevol { get; set; }
    }

    /// <summary>
    /// ProdutoEspecifico maps only the fuel group here, while the library also maps the vehicle,
    /// medicine, weapon and RECOPI groups. In this stub, any of those objects makes XmlSerializer
    /// throw when the item is written.
    /// </summary>
    public class prod
    {
        public string cProd { get; set; }

        public string cEAN { get; set; }

        public string xProd { get; set; }

        public string NCM { get; set; }

        public string CEST { get; set; }

        public string cBenef { get; set; }

        public int CFOP { get; set; }

        public string uCom { get; set; }

        [XmlIgnore]
        public decimal qCom { get; set; }

        [XmlElement("qCom")]
        public string ProxyQCom { get => XmlValor.DecV(qCom, 4); set => qCom = XmlValor.Dec(value); }

        [XmlIgnore]
        public decimal vUnCom { get; set; }

        [XmlElement("vUnCom")]
        public string ProxyVUnCom { get => XmlValor.DecV(vUnCom, 10); set => vUnCom = XmlValor.Dec(value); }

        [XmlIgnore]
        public decimal vProd { get; set; }

        [XmlElement("vProd")]
        public string ProxyVProd { get => XmlValor.Dec(vProd, 2); set => vProd = XmlValor.Dec(value); }

        public string cEANTrib { get; set; }

        public string uTrib { get; set; }

        [XmlIgnore]
        public decimal qTrib { get; set; }

        [XmlElement("qTrib")]
        public string ProxyQTrib { get => XmlValor.DecV(qTrib, 4); set => qTrib = XmlValor.Dec(value); }

        [XmlIgnore]
        public decimal vUnTrib { get; set; }

        [XmlElement("vUnTrib")]
        public string ProxyVUnTrib { get => XmlValor.DecV(vUnTrib, 10); set => vUnTrib = XmlValor.Dec(value); }

        [XmlIgnore]
        public decimal? vFrete { get; set; }

        [XmlElement("vFrete")]
        public string ProxyVFrete { get => XmlValor.Dec(Positivo(vFrete), 2); set => vFrete = XmlValor.DecN(value); }

        [XmlIgnore]
        public decimal? vSeg { get; set; }

        [XmlElement("vSeg")]
        public string ProxyVSeg { get => XmlValor.Dec(Positivo(vSeg), 2); set => vSeg = XmlValor.DecN(value); }

        [XmlIgnore]
        public decimal? vDesc { get; set; }

        [XmlElement("vDesc")]
        public string ProxyVDesc { get => XmlValor.Dec(Positivo(vDesc), 2); set => vDesc = XmlValor.DecN(value); }

        [XmlIgnore]
        public decimal? vOutro { get; set; }

        [XmlElement("vOutro")]
        public string ProxyVOutro { get => XmlValor.Dec(Positivo(vOutro), 2); set => vOutro = XmlValor.DecN(value); }

        public IndicadorTotal indTot { get; set; }

        [XmlElement("DI")]
        public List<DI> DI { get; set; }

        public string xPed { get; set; }

        /// <summary>Specific product group (fuel ...), one of the layout's choices.</summary>
        [XmlElement("comb", typeof(comb))]
        public List<ProdutoEspecifico> ProdutoEspecifico { get; set; }

        /// <summary>The optional values vFrete, vSeg, vDesc and vOutro are left out when zero, as
        /// the layout asks for values greater than zero.</summary>
        private static decimal? Positivo(decimal? valor) => valor.HasValue && valor.Value > 0 ? valor : null;
    }

    /// <summary>Whether the item's value makes up the total of the NF-e.</summary>
    public enum IndicadorTotal
    {
        [XmlEnum("0")] ValorDoItemNaoCompoeTotalNF = 0,
        [XmlEnum("1")] ValorDoItemCompoeTotalNF = 1
    }

    /// <summary>Tax returned on a devolution.</summary>
    public class impostoDevol
    {
        [XmlIgnore]
        public decimal pDevol { get; set; }

        [XmlElement("pDevol")]
        public string ProxyPDevol { get => XmlValor.Dec(pDevol, 2); set => pDevol = XmlValor.Dec(value); }

        public IPIDevolvido IPI { get; set; }
    }

    public class IPIDevolvido
    {
        [XmlIgnore]
        public decimal vIPIDevol { get; set; }

        [XmlElement("vIPIDevol")]
        public string ProxyVIPIDevol { get => XmlValor.Dec(vIPIDevol, 2); set => vIPIDevol = XmlValor.Dec(value); }
    }
}

namespace NFe.Classes.Informacoes.Detalhe.ProdEspecifico
{
    /// <summary>Base of the specific-product groups.</summary>
    public abstract class ProdutoEspecifico
    {
    }

    /// <summary>Fuel.</summary>
    public class comb : ProdutoEspecifico
    {
        public string cProdANP { get; set; }

        public string descANP { get; set; }

        [XmlIgnore]
        public decimal? pGLP { get; set; }

        [XmlElement("pGLP")]
        public string ProxyPGLP { get => XmlValor.Dec(pGLP, 4); set => pGLP = XmlValor.DecN(value); }

        [XmlIgnore]
        public decimal? pGNi { get; set; }

        [XmlElement("pGNi")]
        public string ProxyPGNi { get => XmlValor.Dec(pGNi, 4); set => pGNi = XmlValor.DecN(value); }

        [XmlIgnore]
        public decimal? vPart { get; set; }

        [XmlElement("vPart")]
        public string ProxyVPart { get => XmlValor.Dec(vPart, 2); set => vPart = XmlValor.DecN(value); }

        public string UFCons { get; set; }
    }
}

namespace NFe.Classes.Informacoes.Detalhe.DeclaracaoImportacao
{
    /// <summary>Import declaration.</summary>
    public class DI
    {
        public string nDI { get; set; }

        [XmlIgnore]
        public DateTime dDI { get; set; }

        [XmlElement("dDI")]
        public string ProxyDDI { get => XmlValor.Data(dDI); set => dDI = XmlValor.DataDe(value); }

        public string xLocDesemb { get; set; }

        public string UFDesemb { get; set; }

        [XmlIgnore]
        public DateTime dDesemb { get; set; }

        [XmlElement("dDesemb")]
        public string ProxyDDesemb { get => XmlValor.Data(dDesemb); set => dDesemb = XmlValor.DataDe(value); }

        public TipoTransporteInternacional tpViaTransp { get; set; }

        public TipoIntermediacao tpIntermedio { get; set; }

        public string cExportador { get; set; }

        [XmlElement("adi")]
        public List<adi> adi { get; set; }
    }

    /// <summary>Addition of an import declaration.</summary>
    public class adi
    {
        public int nAdicao { get; set; }

        public int nSeqAdic { get; set; }

        public string cFabricante { get; set; }
    }

    public enum TipoTransporteInternacional
    {
        [XmlEnum("1")] Maritima = 1,
        [XmlEnum("2")] Fluvial = 2,
        [XmlEnum("3")] Lacustre = 3,
        [XmlEnum("4")] Aerea = 4,
        [XmlEnum("5")] Postal = 5,
        [XmlEnum("6")] Ferroviaria = 6,
        [XmlEnum("7")] Rodoviaria = 7,
        [XmlEnum("8")] ConduteRedeTransmissao = 8,
        [XmlEnum("9")] MeiosProprios = 9,
        [XmlEnum("10")] EntradaSaidaFicta = 10,
        [XmlEnum("11")] Courier = 11,
        [XmlEnum("12")] EmMaos = 12,
        [XmlEnum("13")] PorReboque = 13
    }

    public enum TipoIntermediacao
    {
        [XmlEnum("1")] PorContaPropria = 1,
        [XmlEnum("2")] ContaEOrdem = 2,
        [XmlEnum("3")] PorEncomenda = 3
    }
}
