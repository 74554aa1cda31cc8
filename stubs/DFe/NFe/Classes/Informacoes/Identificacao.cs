// Stand-in for the outside electronic-fiscal-documents library (NFe.Classes.Informacoes.Identificacao),
// written from the program's callers: group "ide" of the public NF-e layout and its code lists.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Classes.Entidades;
using DFe.Classes.Flags;
using DFe.Utils;
using NFe.Classes.Informacoes.Identificacao.Tipos;

namespace NFe.Classes.Informacoes.Identificacao
{
    public class ide
    {
        public Estado cUF { get; set; }

        public string cNF { get; set; }

        public string natOp { get; set; }

        /// <summary>Payment indicator of the 3.10 layout; left out when not set.</summary>
        [XmlIgnore]
        public IndicadorPagamento? indPag { get; set; }

        [XmlElement("indPag")]
        public string ProxyIndPag { get => indPag.HasValue ? ((int)indPag.Value).ToString() : null; set => indPag = string.IsNullOrEmpty(value) ? (IndicadorPagamento?)null : (IndicadorPagamento)int.Parse(value); }

        public ModeloDocumento mod { get; set; }

        public int serie { get; set; }

        public long nNF { get; set; }

        /// <summary>Issue date of the 2.00 layout.</summary>
        [XmlIgnore]
        public DateTime dEmi { get; set; }

        [XmlElement("dEmi")]
        public string ProxyDEmi { get => dEmi == default(DateTime) ? null : XmlValor.Data(dEmi); set => dEmi = XmlValor.DataDe(value); }

        [XmlIgnore]
        public DateTimeOffset dhEmi { get; set; }

        [XmlElement("dhEmi")]
        public string ProxyDhEmi { get => dhEmi == default(DateTimeOffset) ? null : XmlValor.DataHora(dhEmi); set => dhEmi = XmlValor.DataHoraOffset(value); }

        [XmlIgnore]
        public DateTimeOffset? dhSaiEnt { get; set; }

        [XmlElement("dhSaiEnt")]
        public string ProxyDhSaiEnt { get => XmlValor.DataHora(dhSaiEnt); set => dhSaiEnt = XmlValor.DataHoraOffsetN(value); }

        public TipoNFe tpNF { get; set; }

        public DestinoOperacao idDest { get; set; }

        public long cMunFG { get; set; }

        public TipoImpressao tpImp { get; set; }

        public TipoEmissao tpEmis { get; set; }

        public int cDV { get; set; }

        public TipoAmbiente tpAmb { get; set; }

        public FinalidadeNFe finNFe { get; set; }

        public ConsumidorFinal indFinal { get; set; }

        public PresencaComprador indPres { get; set; }

        [XmlIgnore]
        public IndicadorIntermediador? indIntermed { get; set; }

        [XmlElement("indIntermed")]
        public string ProxyIndIntermed { get => indIntermed.HasValue ? ((int)indIntermed.Value).ToString() : null; set => indIntermed = string.IsNullOrEmpty(value) ? (IndicadorIntermediador?)null : (IndicadorIntermediador)int.Parse(value); }

        public ProcessoEmissao procEmi { get; set; }

        public string verProc { get; set; }

        [XmlIgnore]
        public DateTimeOffset? dhCont { get; set; }

        [XmlElement("dhCont")]
        public string ProxyDhCont { get => XmlValor.DataHora(dhCont); set => dhCont = XmlValor.DataHoraOffsetN(value); }

        public string xJust { get; set; }

        [XmlElement("NFref")]
        public List<NFref> NFref { get; set; }
    }

    /// <summary>A referenced document: an NF-e key, a model 1/1A note or a producer's note.</summary>
    public class NFref
    {
        /// <summary>
        /// This stub's referenced document has no refECF, the coupon reference of the layout, which
        /// the public library class has.
        /// </summary>
        public string refNFe { get; set; }

        public refNF refNF { get; set; }

        public refNFP refNFP { get; set; }

        public string refCTe { get; set; }
    }

    public class refNF
    {
        public Estado cUF { get; set; }

        public string AAMM { get; set; }

        public string CNPJ { get; set; }

        public string mod { get; set; }

        public int serie { get; set; }

        public int nNF { get; set; }
    }

    public class refNFP
    {
        public Estado cUF { get; set; }

        public string AAMM { get; set; }

        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string IE { get; set; }

        public string mod { get; set; }

        public int serie { get; set; }

        public int nNF { get; set; }
    }
}

namespace NFe.Classes.Informacoes.Identificacao.Tipos
{
    public enum TipoNFe
    {
        [XmlEnum("0")] tnEntrada = 0,
        [XmlEnum("1")] tnSaida = 1
    }

    public enum DestinoOperacao
    {
        [XmlEnum("1")] doInterna = 1,
        [XmlEnum("2")] doInterestadual = 2,
        [XmlEnum("3")] doExterior = 3
    }

    public enum TipoImpressao
    {
        [XmlEnum("0")] tiSemGeracao = 0,
        [XmlEnum("1")] tiRetrato = 1,
        [XmlEnum("2")] tiPaisagem = 2,
        [XmlEnum("3")] tiSimplificado = 3,
        [XmlEnum("4")] tiNFCe = 4,
        [XmlEnum("5")] tiMsgEletronica = 5
    }

    public enum TipoEmissao
    {
        [XmlEnum("1")] teNormal = 1,
        [XmlEnum("2")] teFSIA = 2,
        [XmlEnum("2")] teContingencia = 2,
        [XmlEnum("3")] teSCAN = 3,
        [XmlEnum("4")] teEPEC = 4,
        [XmlEnum("5")] teFSDA = 5,
        [XmlEnum("6")] teSVCAN = 6,
        [XmlEnum("7")] teSVCRS = 7,
        [XmlEnum("9")] teOffLine = 9
    }

    public enum FinalidadeNFe
    {
        [XmlEnum("1")] fnNormal = 1,
        [XmlEnum("2")] fnComplementar = 2,
        [XmlEnum("3")] fnAjuste = 3,
        [XmlEnum("4")] fnDevolucao = 4
    }

    public enum ConsumidorFinal
    {
        [XmlEnum("0")] cfNao = 0,
        [XmlEnum("1")] cfConsumidorFinal = 1
    }

    public enum PresencaComprador
    {
        [XmlEnum("0")] pcNao = 0,
        [XmlEnum("1")] pcPresencial = 1,
        [XmlEnum("2")] pcInternet = 2,
        [XmlEnum("3")] pcTeleatendimento = 3,
        [XmlEnum("4")] pcEntregaDomicilio = 4,
        [XmlEnum("5")] pcPresencialForaEstabelecimento = 5,
        [XmlEnum("9")] pcOutros = 9
    }

    public enum ProcessoEmissao
    {
        [XmlEnum("0")] peAplicativoContribuinte = 0,
        [XmlEnum("1")] peAvulsaFisco = 1,
        [XmlEnum("2")] peAvulsaContribuinteSiteFisco = 2,
        [XmlEnum("3")] peContribuinteAplicativoFisco = 3
    }

    /// <summary>Payment indicator of the 3.10 layout (ide/indPag).</summary>
    public enum IndicadorPagamento
    {
        [XmlEnum("0")] ipVista = 0,
        [XmlEnum("1")] ipPrazo = 1,
        [XmlEnum("2")] ipOutras = 2
    }

    /// <summary>Payment indicator of each payment (detPag/indPag).</summary>
    public enum IndicadorPagamentoDetalhePagamento
    {
        [XmlEnum("0")] ipDetPgVista = 0,
        [XmlEnum("1")] ipDetPgPrazo = 1
    }

    public enum IndicadorIntermediador
    {
        [XmlEnum("0")] iiSemIntermediador = 0,
        [XmlEnum("1")] iiOperacaoEmSiteTerceiros = 1
    }
}
