// Stand-in for the outside electronic-fiscal-documents library
// (NFe.Classes.Informacoes.Detalhe.Tributacao.Federal), written from the program's callers: the
// item's federal taxes (IPI, II, PIS, COFINS) with the element names and order of the public
// NF-e 4.00 layout.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Xml.Serialization;
using DFe.Utils;
using NFe.Classes.Informacoes.Detalhe.Tributacao.Federal.Tipos;

namespace NFe.Classes.Informacoes.Detalhe.Tributacao.Federal
{
    /// <summary>
    /// This stub's IPI holds only cEnq and the tax group. The public library class also carries the
    /// producer's CNPJ and the stamp code and count (CNPJProd, cSelo, qSelo) of the NF-e layout.
    /// </summary>
    public class IPI
    {
        public string cEnq { get; set; }

        [XmlElement("IPITrib", typeof(IPITrib))]
        [XmlElement("IPINT", typeof(IPINT))]
        public IPIBasico TipoIPI { get; set; }
    }

    /// <summary>Base of the IPI groups.</summary>
    public abstract class IPIBasico
    {
    }

    /// <summary>IPI charged (CST 00, 49, 50 and 99).</summary>
    public class IPITrib : IPIBasico
    {
        /// <summary>
        /// Only the rate form (vBC with pIPI) is modelled in this stub. The public library class
        /// and the layout also allow the per-unit form with qUnid and vUnid.
        /// </summary>
        public CSTIPI CST { get; set; }

        [XmlIgnore] public decimal? vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pIPI { get; set; }
        [XmlElement("pIPI")] public string ProxyPIPI { get => XmlValor.Dec(pIPI, 4); set => pIPI = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? vIPI { get; set; }
        [XmlElement("vIPI")] public string ProxyVIPI { get => XmlValor.Dec(vIPI, 2); set => vIPI = XmlValor.DecN(value); }
    }

    /// <summary>IPI not charged.</summary>
    public class IPINT : IPIBasico
    {
        public CSTIPI CST { get; set; }
    }

    /// <summary>Import tax.</summary>
    public class II
    {
        [XmlIgnore] public decimal vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vDespAdu { get; set; }
        [XmlElement("vDespAdu")] public string ProxyVDespAdu { get => XmlValor.Dec(vDespAdu, 2); set => vDespAdu = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vII { get; set; }
        [XmlElement("vII")] public string ProxyVII { get => XmlValor.Dec(vII, 2); set => vII = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vIOF { get; set; }
        [XmlElement("vIOF")] public string ProxyVIOF { get => XmlValor.Dec(vIOF, 2); set => vIOF = XmlValor.Dec(value); }
    }

    public class PIS
    {
        [XmlElement("PISAliq", typeof(PISAliq))]
        [XmlElement("PISQtde", typeof(PISQtde))]
        [XmlElement("PISNT", typeof(PISNT))]
        [XmlElement("PISOutr", typeof(PISOutr))]
        public PISBasico TipoPIS { get; set; }
    }

    /// <summary>Base of the PIS groups.</summary>
    public abstract class PISBasico
    {
    }

    public class PISAliq : PISBasico
    {
        public CSTPIS CST { get; set; }

        [XmlIgnore] public decimal vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pPIS { get; set; }
        [XmlElement("pPIS")] public string ProxyPPIS { get => XmlValor.Dec(pPIS, 4); set => pPIS = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vPIS { get; set; }
        [XmlElement("vPIS")] public string ProxyVPIS { get => XmlValor.Dec(vPIS, 2); set => vPIS = XmlValor.Dec(value); }
    }

    public class PISQtde : PISBasico
    {
        public CSTPIS CST { get; set; }

        [XmlIgnore] public decimal qBCProd { get; set; }
        [XmlElement("qBCProd")] public string ProxyQBCProd { get => XmlValor.Dec(qBCProd, 4); set => qBCProd = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vAliqProd { get; set; }
        [XmlElement("vAliqProd")] public string ProxyVAliqProd { get => XmlValor.Dec(vAliqProd, 4); set => vAliqProd = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vPIS { get; set; }
        [XmlElement("vPIS")] public string ProxyVPIS { get => XmlValor.Dec(vPIS, 2); set => vPIS = XmlValor.Dec(value); }
    }

    public class PISNT : PISBasico
    {
        public CSTPIS CST { get; set; }
    }

    public class PISOutr : PISBasico
    {
        public CSTPIS CST { get; set; }

        [XmlIgnore] public decimal? vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pPIS { get; set; }
        [XmlElement("pPIS")] public string ProxyPPIS { get => XmlValor.Dec(pPIS, 4); set => pPIS = XmlValor.DecN(value); }

        [XmlIgnore] public decimal vPIS { get; set; }
        [XmlElement("vPIS")] public string ProxyVPIS { get => XmlValor.Dec(vPIS, 2); set => vPIS = XmlValor.Dec(value); }
    }

    /// <summary>PIS charged by tax substitution.</summary>
    public class PISST : PISBasico
    {
        [XmlIgnore] public decimal vPIS { get; set; }
        [XmlElement("vPIS")] public string ProxyVPIS { get => XmlValor.Dec(vPIS, 2); set => vPIS = XmlValor.Dec(value); }
    }

    public class COFINS
    {
        [XmlElement("COFINSAliq", typeof(COFINSAliq))]
        [XmlElement("COFINSQtde", typeof(COFINSQtde))]
        [XmlElement("COFINSNT", typeof(COFINSNT))]
        [XmlElement("COFINSOutr", typeof(COFINSOutr))]
        public COFINSBasico TipoCOFINS { get; set; }
    }

    /// <summary>Base of the COFINS groups.</summary>
    public abstract class COFINSBasico
    {
    }

    public class COFINSAliq : COFINSBasico
    {
        public CSTCOFINS CST { get; set; }

        [XmlIgnore] public decimal vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pCOFINS { get; set; }
        [XmlElement("pCOFINS")] public string ProxyPCOFINS { get => XmlValor.Dec(pCOFINS, 4); set => pCOFINS = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vCOFINS { get; set; }
        [XmlElement("vCOFINS")] public string ProxyVCOFINS { get => XmlValor.Dec(vCOFINS, 2); set => vCOFINS = XmlValor.Dec(value); }
    }

    public class COFINSQtde : COFINSBasico
    {
        public CSTCOFINS CST { get; set; }

        [XmlIgnore] public decimal qBCProd { get; set; }
        [XmlElement("qBCProd")] public string ProxyQBCProd { get => XmlValor.Dec(qBCProd, 4); set => qBCProd = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vAliqProd { get; set; }
        [XmlElement("vAliqProd")] public string ProxyVAliqProd { get => XmlValor.Dec(vAliqProd, 4); set => vAliqProd = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vCOFINS { get; set; }
        [XmlElement("vCOFINS")] public string ProxyVCOFINS { get => XmlValor.Dec(vCOFINS, 2); set => vCOFINS = XmlValor.Dec(value); }
    }

    public class COFINSNT : COFINSBasico
    {
        public CSTCOFINS CST { get; set; }
    }

    public class COFINSOutr : COFINSBasico
    {
        public CSTCOFINS CST { get; set; }

        [XmlIgnore] public decimal? vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.DecN(value); }

        [XmlIgnore] public decimal? pCOFINS { get; set; }
        [XmlElement("pCOFINS")] public string ProxyPCOFINS { get => XmlValor.Dec(pCOFINS, 4); set => pCOFINS = XmlValor.DecN(value); }

        [XmlIgnore] public decimal vCOFINS { get; set; }
        [XmlElement("vCOFINS")] public string ProxyVCOFINS { get => XmlValor.Dec(vCOFINS, 2); set => vCOFINS = XmlValor.Dec(value); }
    }

    /// <summary>COFINS charged by tax substitution.</summary>
    public class COFINSST : COFINSBasico
    {
        [XmlIgnore] public decimal vCOFINS { get; set; }
        [XmlElement("vCOFINS")] public string ProxyVCOFINS { get => XmlValor.Dec(vCOFINS, 2); set => vCOFINS = XmlValor.Dec(value); }
    }
}

namespace NFe.Classes.Informacoes.Detalhe.Tributacao.Federal.Tipos
{
    /// <summary>CST of the IPI; the numeric value is the code.</summary>
    public enum CSTIPI
    {
        [XmlEnum("00")] ipi00 = 0,
        [XmlEnum("01")] ipi01 = 1,
        [XmlEnum("02")] ipi02 = 2,
        [XmlEnum("03")] ipi03 = 3,
        [XmlEnum("04")] ipi04 = 4,
        [XmlEnum("05")] ipi05 = 5,
        [XmlEnum("49")] ipi49 = 49,
        [XmlEnum("50")] ipi50 = 50,
        [XmlEnum("51")] ipi51 = 51,
        [XmlEnum("52")] ipi52 = 52,
        [XmlEnum("53")] ipi53 = 53,
        [XmlEnum("54")] ipi54 = 54,
        [XmlEnum("55")] ipi55 = 55,
        [XmlEnum("99")] ipi99 = 99
    }

    /// <summary>CST of the PIS; the numeric value is the code, so the code text converts to it.</summary>
    public enum CSTPIS
    {
        [XmlEnum("01")] pis01 = 1,
        [XmlEnum("02")] pis02 = 2,
        [XmlEnum("03")] pis03 = 3,
        [XmlEnum("04")] pis04 = 4,
        [XmlEnum("05")] pis05 = 5,
        [XmlEnum("06")] pis06 = 6,
        [XmlEnum("07")] pis07 = 7,
        [XmlEnum("08")] pis08 = 8,
        [XmlEnum("09")] pis09 = 9,
        [XmlEnum("49")] pis49 = 49,
        [XmlEnum("50")] pis50 = 50,
        [XmlEnum("51")] pis51 = 51,
        [XmlEnum("52")] pis52 = 52,
        [XmlEnum("53")] pis53 = 53,
        [XmlEnum("54")] pis54 = 54,
        [XmlEnum("55")] pis55 = 55,
        [XmlEnum("56")] pis56 = 56,
        [XmlEnum("60")] pis60 = 60,
        [XmlEnum("61")] pis61 = 61,
        [XmlEnum("62")] pis62 = 62,
        [XmlEnum("63")] pis63 = 63,
        [XmlEnum("64")] pis64 = 64,
        [XmlEnum("65")] pis65 = 65,
        [XmlEnum("66")] pis66 = 66,
        [XmlEnum("67")] pis67 = 67,
        [XmlEnum("70")] pis70 = 70,
        [XmlEnum("71")] pis71 = 71,
        [XmlEnum("72")] pis72 = 72,
        [XmlEnum("73")] pis73 = 73,
        [XmlEnum("74")] pis74 = 74,
        [XmlEnum("75")] pis75 = 75,
        [XmlEnum("98")] pis98 = 98,
        [XmlEnum("99")] pis99 = 99
    }

    /// <summary>CST of the COFINS; the numeric value is the code, so the code text converts to it.</summary>
    public enum CSTCOFINS
    {
        [XmlEnum("01")] cofins01 = 1,
        [XmlEnum("02")] cofins02 = 2,
        [XmlEnum("03")] cofins03 = 3,
        [XmlEnum("04")] cofins04 = 4,
        [XmlEnum("05")] cofins05 = 5,
        [XmlEnum("06")] cofins06 = 6,
        [XmlEnum("07")] cofins07 = 7,
        [XmlEnum("08")] cofins08 = 8,
        [XmlEnum("09")] cofins09 = 9,
        [XmlEnum("49")] cofins49 = 49,
        [XmlEnum("50")] cofins50 = 50,
        [XmlEnum("51")] cofins51 = 51,
        [XmlEnum("52")] cofins52 = 52,
        [XmlEnum("53")] cofins53 = 53,
        [XmlEnum("54")] cofins54 = 54,
        [XmlEnum("55")] cofins55 = 55,
        [XmlEnum("56")] cofins56 = 56,
        [XmlEnum("60")] cofins60 = 60,
        [XmlEnum("61")] cofins61 = 61,
        [XmlEnum("62")] cofins62 = 62,
        [XmlEnum("63")] cofins63 = 63,
        [XmlEnum("64")] cofins64 = 64,
        [XmlEnum("65")] cofins65 = 65,
        [XmlEnum("66")] cofins66 = 66,
        [XmlEnum("67")] cofins67 = 67,
        [XmlEnum("70")] cofins70 = 70,
        [XmlEnum("71")] cofins71 = 71,
        [XmlEnum("72")] cofins72 = 72,
        [XmlEnum("73")] cofins73 = 73,
        [XmlEnum("74")] cofins74 = 74,
        [XmlEnum("75")] cofins75 = 75,
        [XmlEnum("98")] cofins98 = 98,
        [XmlEnum("99")] cofins99 = 99
    }
}
