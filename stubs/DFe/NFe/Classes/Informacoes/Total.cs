// Stand-in for the outside electronic-fiscal-documents library (NFe.Classes.Informacoes.Total,
// .Transporte, .Cobranca, .Pagamento and .Observacoes), written from the program's callers: the
// totals, transport, billing, payment and additional-information groups of the public NF-e
// 4.00 layout.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using DFe.Utils;
using NFe.Classes.Informacoes.Identificacao.Tipos;

namespace NFe.Classes.Informacoes.Total
{
    public class total
    {
        public ICMSTot ICMSTot { get; set; }
    }

    /// <summary>ICMS totals of the document.</summary>
    public class ICMSTot
    {
        [XmlIgnore] public decimal vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMS { get; set; }
        [XmlElement("vICMS")] public string ProxyVICMS { get => XmlValor.Dec(vICMS, 2); set => vICMS = XmlValor.Dec(value); }

        [XmlIgnore] public decimal? vICMSDeson { get; set; }
        [XmlElement("vICMSDeson")] public string ProxyVICMSDeson { get => XmlValor.Dec(vICMSDeson, 2); set => vICMSDeson = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vFCPUFDest { get; set; }
        [XmlElement("vFCPUFDest")] public string ProxyVFCPUFDest { get => XmlValor.Dec(vFCPUFDest, 2); set => vFCPUFDest = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vICMSUFDest { get; set; }
        [XmlElement("vICMSUFDest")] public string ProxyVICMSUFDest { get => XmlValor.Dec(vICMSUFDest, 2); set => vICMSUFDest = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vICMSUFRemet { get; set; }
        [XmlElement("vICMSUFRemet")] public string ProxyVICMSUFRemet { get => XmlValor.Dec(vICMSUFRemet, 2); set => vICMSUFRemet = XmlValor.DecN(value); }

        /// <summary>4.00 layout only; left out when not set.</summary>
        [XmlIgnore] public decimal? vFCP { get; set; }
        [XmlElement("vFCP")] public string ProxyVFCP { get => XmlValor.Dec(vFCP, 2); set => vFCP = XmlValor.DecN(value); }

        [XmlIgnore] public decimal vBCST { get; set; }
        [XmlElement("vBCST")] public string ProxyVBCST { get => XmlValor.Dec(vBCST, 2); set => vBCST = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vST { get; set; }
        [XmlElement("vST")] public string ProxyVST { get => XmlValor.Dec(vST, 2); set => vST = XmlValor.Dec(value); }

        [XmlIgnore] public decimal? vFCPST { get; set; }
        [XmlElement("vFCPST")] public string ProxyVFCPST { get => XmlValor.Dec(vFCPST, 2); set => vFCPST = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vFCPSTRet { get; set; }
        [XmlElement("vFCPSTRet")] public string ProxyVFCPSTRet { get => XmlValor.Dec(vFCPSTRet, 2); set => vFCPSTRet = XmlValor.DecN(value); }

        [XmlIgnore] public decimal vProd { get; set; }
        [XmlElement("vProd")] public string ProxyVProd { get => XmlValor.Dec(vProd, 2); set => vProd = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vFrete { get; set; }
        [XmlElement("vFrete")] public string ProxyVFrete { get => XmlValor.Dec(vFrete, 2); set => vFrete = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vSeg { get; set; }
        [XmlElement("vSeg")] public string ProxyVSeg { get => XmlValor.Dec(vSeg, 2); set => vSeg = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vDesc { get; set; }
        [XmlElement("vDesc")] public string ProxyVDesc { get => XmlValor.Dec(vDesc, 2); set => vDesc = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vII { get; set; }
        [XmlElement("vII")] public string ProxyVII { get => XmlValor.Dec(vII, 2); set => vII = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vIPI { get; set; }
        [XmlElement("vIPI")] public string ProxyVIPI { get => XmlValor.Dec(vIPI, 2); set => vIPI = XmlValor.Dec(value); }

        /// <summary>4.00 layout only; left out when not set.</summary>
        [XmlIgnore] public decimal? vIPIDevol { get; set; }
        [XmlElement("vIPIDevol")] public string ProxyVIPIDevol { get => XmlValor.Dec(vIPIDevol, 2); set => vIPIDevol = XmlValor.DecN(value); }

        [XmlIgnore] public decimal vPIS { get; set; }
        [XmlElement("vPIS")] public string ProxyVPIS { get => XmlValor.Dec(vPIS, 2); set => vPIS = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vCOFINS { get; set; }
        [XmlElement("vCOFINS")] public string ProxyVCOFINS { get => XmlValor.Dec(vCOFINS, 2); set => vCOFINS = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vOutro { get; set; }
        [XmlElement("vOutro")] public string ProxyVOutro { get => XmlValor.Dec(vOutro, 2); set => vOutro = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vNF { get; set; }
        [XmlElement("vNF")] public string ProxyVNF { get => XmlValor.Dec(vNF, 2); set => vNF = XmlValor.Dec(value); }

        [XmlIgnore] public decimal? vTotTrib { get; set; }
        [XmlElement("vTotTrib")] public string ProxyVTotTrib { get => XmlValor.Dec(vTotTrib, 2); set => vTotTrib = XmlValor.DecN(value); }
    }
}

namespace NFe.Classes.Informacoes.Transporte
{
    /// <summary>
    /// This stub's transport group has no retTransp (retained ICMS on transport) and no reboque
    /// (trailers). The public library class and the NF-e layout have both.
    /// </summary>
    public class transp
    {
        public ModalidadeFrete modFrete { get; set; }

        public transporta transporta { get; set; }

        public veicTransp veicTransp { get; set; }

        [XmlElement("vol")]
        public List<vol> vol { get; set; }
    }

    /// <summary>Who pays the freight.</summary>
    public enum ModalidadeFrete
    {
        [XmlEnum("0")] mfContaEmitenteOumfContaRemetente = 0,
        [XmlEnum("0")] mfContaEmitente = 0,
        [XmlEnum("1")] mfContaDestinatario = 1,
        [XmlEnum("2")] mfContaTerceiros = 2,
        [XmlEnum("3")] mfProprioContaRemente = 3,
        [XmlEnum("4")] mfProprioContaDestinatario = 4,
        [XmlEnum("9")] mfSemFrete = 9
    }

    public class transporta
    {
        public string CNPJ { get; set; }

        public string CPF { get; set; }

        public string xNome { get; set; }

        public string IE { get; set; }

        public string xEnder { get; set; }

        public string xMun { get; set; }

        public string UF { get; set; }
    }

    public class veicTransp
    {
        public string placa { get; set; }

        public string UF { get; set; }
    }

    /// <summary>Volumes carried.</summary>
    public class vol
    {
        public int? qVol { get; set; }

        public bool ShouldSerializeqVol() => qVol.HasValue;

        public string esp { get; set; }

        public string marca { get; set; }

        public string nVol { get; set; }

        [XmlIgnore] public decimal? pesoL { get; set; }
        [XmlElement("pesoL")] public string ProxyPesoL { get => XmlValor.Dec(pesoL, 3); set => pesoL = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pesoB { get; set; }
        [XmlElement("pesoB")] public string ProxyPesoB { get => XmlValor.Dec(pesoB, 3); set => pesoB = XmlValor.DecN(value); }
    }
}

namespace NFe.Classes.Informacoes.Cobranca
{
    public class cobr
    {
        public fat fat { get; set; }

        [XmlElement("dup")]
        public List<dup> dup { get; set; }
    }

    /// <summary>Invoice.</summary>
    public class fat
    {
        public string nFat { get; set; }

        [XmlIgnore] public decimal? vOrig { get; set; }
        [XmlElement("vOrig")] public string ProxyVOrig { get => XmlValor.Dec(vOrig, 2); set => vOrig = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vDesc { get; set; }
        [XmlElement("vDesc")] public string ProxyVDesc { get => XmlValor.Dec(vDesc, 2); set => vDesc = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vLiq { get; set; }
        [XmlElement("vLiq")] public string ProxyVLiq { get => XmlValor.Dec(vLiq, 2); set => vLiq = XmlValor.DecN(value); }
    }

    /// <summary>Instalment.</summary>
    public class dup
    {
        public string nDup { get; set; }

        [XmlIgnore] public DateTime? dVenc { get; set; }
        [XmlElement("dVenc")] public string ProxyDVenc { get => XmlValor.Data(dVenc); set => dVenc = XmlValor.DataDeN(value); }

        [XmlIgnore] public decimal vDup { get; set; }
        [XmlElement("vDup")] public string ProxyVDup { get => XmlValor.Dec(vDup, 2); set => vDup = XmlValor.Dec(value); }
    }
}

namespace NFe.Classes.Informacoes.Pagamento
{
    /// <summary>Payment group: in the 4.00 layout the payments are in detPag and the change in
    /// vTroco; the 3.10 layout has tPag and vPag directly.</summary>
    public class pag
    {
        [XmlIgnore] public FormaPagamento? tPag { get; set; }
        [XmlElement("tPag")] public string ProxyTPag { get => tPag.HasValue ? ((int)tPag.Value).ToString("00") : null; set => tPag = string.IsNullOrEmpty(value) ? (FormaPagamento?)null : (FormaPagamento)int.Parse(value); }

        [XmlIgnore] public decimal? vPag { get; set; }
        [XmlElement("vPag")] public string ProxyVPag { get => XmlValor.Dec(vPag, 2); set => vPag = XmlValor.DecN(value); }

        [XmlElement("detPag")]
        public List<detPag> detPag { get; set; }

        [XmlIgnore] public decimal? vTroco { get; set; }
        [XmlElement("vTroco")] public string ProxyVTroco { get => XmlValor.Dec(vTroco, 2); set => vTroco = XmlValor.DecN(value); }
    }

    /// <summary>
    /// This stub's payment detail has no card group (card), which the public library class and the
    /// 4.00 layout have for card payments.
    /// </summary>
    public class detPag
    {
        [XmlIgnore] public IndicadorPagamentoDetalhePagamento? indPag { get; set; }
        [XmlElement("indPag")] public string ProxyIndPag { get => indPag.HasValue ? ((int)indPag.Value).ToString() : null; set => indPag = string.IsNullOrEmpty(value) ? (IndicadorPagamentoDetalhePagamento?)null : (IndicadorPagamentoDetalhePagamento)int.Parse(value); }

        public FormaPagamento tPag { get; set; }

        [XmlIgnore] public decimal vPag { get; set; }
        [XmlElement("vPag")] public string ProxyVPag { get => XmlValor.Dec(vPag, 2); set => vPag = XmlValor.Dec(value); }
    }

    /// <summary>Means of payment; the numeric value is the code.</summary>
    public enum FormaPagamento
    {
        [XmlEnum("01")] fpDinheiro = 1,
        [XmlEnum("02")] fpCheque = 2,
        [XmlEnum("03")] fpCartaoCredito = 3,
        [XmlEnum("04")] fpCartaoDebito = 4,
        [XmlEnum("05")] fpCreditoLoja = 5,
        [XmlEnum("10")] fpValeAlimentacao = 10,
        [XmlEnum("11")] fpValeRefeicao = 11,
        [XmlEnum("12")] fpValePresente = 12,
        [XmlEnum("13")] fpValeCombustivel = 13,
        [XmlEnum("14")] fpDuplicataMercantil = 14,
        [XmlEnum("15")] fpBoletoBancario = 15,
        [XmlEnum("16")] fpDepositoBancario = 16,
        [XmlEnum("17")] fpPagamentoInstantaneoPIX = 17,
        [XmlEnum("18")] fpTransferenciabancaria = 18,
        [XmlEnum("19")] fpProgramadefidelidade = 19,
        [XmlEnum("90")] fpSemPagamento = 90,
        [XmlEnum("99")] fpOutro = 99
    }
}

namespace NFe.Classes.Informacoes.Observacoes
{
    public class infAdic
    {
        public string infAdFisco { get; set; }

        public string infCpl { get; set; }

        [XmlElement("obsCont")]
        public List<obsCont> obsCont { get; set; }
    }

    /// <summary>Free-use field of the taxpayer.</summary>
    public class obsCont
    {
        [XmlAttribute]
        public string xCampo { get; set; }

        public string xTexto { get; set; }
    }
}
