// Stand-in for the outside electronic-fiscal-documents library (CTe.Classes.Informacoes.Impostos),
// written from the program's callers: the ICMS of a CT-e, one of the layout's choices (CST 00,
// 20, 40/41/51, 60, 90, Simples Nacional), with the element names of the public CT-e 3.00 layout.
// Web-service address setting of the stand-in: DFE_WEBSERVICE_URL (see DFe.Utils.ServicoWeb).
using System.Xml.Serialization;
using DFe.Utils;
using CTe.Classes.Informacoes.Impostos.ICMS;
using CTe.Classes.Informacoes.Tipos;

namespace CTe.Classes.Informacoes.Impostos
{
    public class imp
    {
        public Tributacao.ICMS ICMS { get; set; }
    }
}

namespace CTe.Classes.Informacoes.Impostos.Tributacao
{
    public class ICMS
    {
        /// <summary>
        /// The choices here are the five groups and ICMSSN, but the CT-e 3.00 layout also has
        /// ICMSOutraUF (ICMS due to another state). This stub can neither write nor read that
        /// group, so XmlSerializer skips it as an unknown element and TipoICMS stays null.
        /// </summary>
        [XmlElement("ICMS00", typeof(ICMS00))]
        [XmlElement("ICMS20", typeof(ICMS20))]
        [XmlElement("ICMS45", typeof(ICMS45))]
        [XmlElement("ICMS60", typeof(ICMS60))]
        [XmlElement("ICMS90", typeof(ICMS90))]
        [XmlElement("ICMSSN", typeof(ICMSSN))]
        public ICMSBasico TipoICMS { get; set; }
    }
}

namespace CTe.Classes.Informacoes.Impostos.ICMS
{
    /// <summary>Base of the ICMS groups of the CT-e.</summary>
    public abstract class ICMSBasico
    {
    }

    public class ICMS00 : ICMSBasico
    {
        public CST CST { get; set; }

        [XmlIgnore] public decimal vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMS { get; set; }
        [XmlElement("pICMS")] public string ProxyPICMS { get => XmlValor.Dec(pICMS, 2); set => pICMS = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMS { get; set; }
        [XmlElement("vICMS")] public string ProxyVICMS { get => XmlValor.Dec(vICMS, 2); set => vICMS = XmlValor.Dec(value); }
    }

    public class ICMS20 : ICMSBasico
    {
        public CST CST { get; set; }

        [XmlIgnore] public decimal pRedBC { get; set; }
        [XmlElement("pRedBC")] public string ProxyPRedBC { get => XmlValor.Dec(pRedBC, 2); set => pRedBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMS { get; set; }
        [XmlElement("pICMS")] public string ProxyPICMS { get => XmlValor.Dec(pICMS, 2); set => pICMS = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMS { get; set; }
        [XmlElement("vICMS")] public string ProxyVICMS { get => XmlValor.Dec(vICMS, 2); set => vICMS = XmlValor.Dec(value); }
    }

    /// <summary>CST 40, 41 and 51.</summary>
    public class ICMS45 : ICMSBasico
    {
        public CST CST { get; set; }
    }

    /// <summary>ICMS charged before by tax substitution.</summary>
    public class ICMS60 : ICMSBasico
    {
        /// <summary>
        /// The layout's ICMS60 ends with an optional vCred (credit granted) after pICMSSTRet, and
        /// this stub has no such element.
        /// </summary>
        public CST CST { get; set; }

        [XmlIgnore] public decimal vBCSTRet { get; set; }
        [XmlElement("vBCSTRet")] public string ProxyVBCSTRet { get => XmlValor.Dec(vBCSTRet, 2); set => vBCSTRet = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMSSTRet { get; set; }
        [XmlElement("vICMSSTRet")] public string ProxyVICMSSTRet { get => XmlValor.Dec(vICMSSTRet, 2); set => vICMSSTRet = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMSSTRet { get; set; }
        [XmlElement("pICMSSTRet")] public string ProxyPICMSSTRet { get => XmlValor.Dec(pICMSSTRet, 2); set => pICMSSTRet = XmlValor.Dec(value); }
    }

    /// <summary>Other situations; the reduction and the credit are optional.</summary>
    public class ICMS90 : ICMSBasico
    {
        public CST CST { get; set; }

        [XmlIgnore] public decimal? pRedBC { get; set; }
        [XmlElement("pRedBC")] public string ProxyPRedBC { get => XmlValor.Dec(pRedBC, 2); set => pRedBC = XmlValor.DecN(value); }

        [XmlIgnore] public decimal vBC { get; set; }
        [XmlElement("vBC")] public string ProxyVBC { get => XmlValor.Dec(vBC, 2); set => vBC = XmlValor.Dec(value); }

        [XmlIgnore] public decimal pICMS { get; set; }
        [XmlElement("pICMS")] public string ProxyPICMS { get => XmlValor.Dec(pICMS, 2); set => pICMS = XmlValor.Dec(value); }

        [XmlIgnore] public decimal vICMS { get; set; }
        [XmlElement("vICMS")] public string ProxyVICMS { get => XmlValor.Dec(vICMS, 2); set => vICMS = XmlValor.Dec(value); }

        [XmlIgnore] public decimal? vCred { get; set; }
        [XmlElement("vCred")] public string ProxyVCred { get => XmlValor.Dec(vCred, 2); set => vCred = XmlValor.DecN(value); }
    }

    /// <summary>Issuer in the Simples Nacional (CST 90 with indSN 1).</summary>
    public class ICMSSN : ICMSBasico
    {
        [XmlIgnore] public CST? CST { get; set; }
        [XmlElement("CST")] public string ProxyCST { get => CST.HasValue ? ((int)CST.Value).ToString("00") : null; set => CST = string.IsNullOrEmpty(value) ? (CST?)null : (CST)int.Parse(value); }

        /// <summary>Simples Nacional indicator; always 1.</summary>
        public int indSN { get; set; } = 1;
    }
}
